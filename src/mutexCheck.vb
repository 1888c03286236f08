Imports System.Threading

''' <summary>
''' Acts as the startup guard. If a "/u=path" argument is present, the constructor launches msiexec
''' with /i on that path and ends the process before the form is built. Otherwise the load handler
''' authorizes REMS.exe with WinFirewall, then tries a named mutex. If another process holds it, the
''' handler reports this and exits; if not, it shows Splash and hides itself, keeping objMutex for
''' the form's lifetime.
''' </summary>
Public Class mutexCheck

    Private objMutex As Mutex
    Sub New()
        For Each arg In Environment.GetCommandLineArgs
            ' "/U=setup.msi" splits into "/u" and "setup.msi". A path that contains another "=" is
            ' cut off at that sign.
            If (arg.Split("=")(0).ToLower = "/u") Then
                Dim msiPath As String = arg.Split("=")(1)
                Dim sPath As String = Environment.GetFolderPath(Environment.SpecialFolder.System)
                Dim startInfo = New ProcessStartInfo(sPath & "\msiexec.exe", "/i """ & msiPath & """")
                Process.Start(startInfo)
                Me.Close()
                Application.Exit()
                End
            End If
        Next

        ' This call is required by the designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.

    End Sub

    Private Sub mutexCheck_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WinFirewall.Authorize("REMS", Application.StartupPath & "\REMS.exe")
        Try
            objMutex = New Mutex(False, "MyApplicationName")
            'If the mutex is already locked by another instance, exit out.
            If (objMutex.WaitOne(0, False) = False) Then
                ' WaitOne(0) tests the mutex without waiting.
                objMutex.Close()
                objMutex = Nothing
                MessageBox.Show("Another instance of REMS is already running!", "RealEstate Management System", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Application.Exit()
            Else


                Dim splashForm As New Splash
                splashForm.Show()
                Me.Visible = False
            End If
        Catch ex As Exception
            MessageBox.Show("An Error Occured Please contatct the supplier" & ex.Message.ToString)
            RealEstate.WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            Application.Exit()
        End Try

    End Sub
End Class
