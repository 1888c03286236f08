' Decides at startup whether the program runs as a registered copy or as a 30-day trial, using
' values kept under HKEY_LOCAL_MACHINE and a remaining-day count kept in an INI file. The Load
' handler first makes sure the registry keys exist, then branches on the rtier "reg" value.
' Unregistered copies get a trial countdown from remtime and a choice between activating and
' continuing. Registered copies are checked against the stored machine ID, then pass through a
' timed progress bar to the login form. Closing this form ends the whole application, so it is
' hidden, not closed, when handing over to another form.
Imports Microsoft.Win32
Public Class Registration
    Dim sdate, bdate, Rreg, pid, rpid, tact, Rmid, sno, rsno As String
    Dim remday As String
    ''' <summary>
    ''' Days left in the trial, set by remtime; Load compares it with the saved remday and writes it
    ''' back.
    ''' </summary>
    Dim noofdays As Integer
    Dim fromflag As String
    ''' <summary>
    ''' Set by Load and remtime; when True, the later button ends the process instead of opening the
    ''' login form.
    ''' </summary>
    Dim expired As Boolean
    Private Sub Registration_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        createRegistry()
        ProgressBar1.Hide()
        regnow.Hide()
        reglater.Hide()
        Try
            ' The count saved on an earlier run; it is empty until the first trial run writes it.
            remday = ReadIni(strfilepath, "REMS", "remday", "")
            sdate = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS", "Date", "")
            getcpuid()
            pid = cpuid
            tact = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "reg", "")
            ' An empty "reg" value means the copy is not activated, so the trial path runs.
            If tact = "" Then
                If sdate = "" Then
                    ' The first run stores the install time as a DateTime.ToBinary string, which
                    ' fromBinary turns back into a Date. It is read above under the same name,
                    ' "Date": value names keep their case on Mono.
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS", "Date", DateTime.Now.ToBinary.ToString, RegistryValueKind.String)
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS", "ver", "1.1.0", RegistryValueKind.String)
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS", "InstallDir", Application.StartupPath.ToString, RegistryValueKind.String)
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", pid, RegistryValueKind.String)
                    sdate = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS", "Date", "")
                Else
                End If
                ' Decodes the stored install time; remtime then fills noofdays and the status
                ' label from it.
                insdate = fromBinary(sdate)
                remtime(insdate)
                regnow.Show()
                reglater.Show()
                ProgressBar1.Hide()
                registered = False
                If remday <> "" Then
                    ' A saved count smaller than today's means the remaining days went up since
                    ' the last run, as happens when the clock is set back. For example, with 20
                    ' saved and 25 computed now, the form shows the date warning and turns the
                    ' later button into Exit.
                    If remday < noofdays Then
                        Label3.Location = New Point(34, 95)
                        Label3.Text = "There is a change in your Date Setting. Please correct it" & vbCrLf & "If you believe this is an error then please contact " & vbCrLf & " the supplier Immediately! at support@supplier.example"
                        Label2.Hide()
                        reglater.Location = New Point(178, 161)
                        reglater.Text = "Exit"
                        regnow.Hide()
                        ProgressBar1.Hide()
                        expired = True
                    Else
                        ' Saving the newer count makes the next run compare against today's value.
                        writeIni(strfilepath, "REMS", "remday", noofdays)
                    End If
                Else
                    writeIni(strfilepath, "REMS", "remday", noofdays)
                End If

            Else
                ' On the first registered run with no MachineID stored, the current CPU ID is
                ' recorded, so the comparison below passes.
                rpid = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", "")
                If rpid = "" Then
                    My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", pid, RegistryValueKind.String)
                    rpid = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", "")
                End If
                ' A mismatch ends the process at once with End, without raising any form events.
                If pid <> rpid Then
                    MessageBox.Show("We have noticed that your Machine has Changed" & vbCrLf & "Please contact the supplier", "RealEstate Management", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End
                End If
                regnow.Hide()
                reglater.Hide()
                ' Timer1_Tick advances this bar and opens the login form when it is full.
                ProgressBar1.Show()
                Timer1.Enabled = True
                Label2.Hide()
                Label3.Hide()
                Label1.Text = "Real Estate Management System"
                registered = True
            End If
            ' Read on both paths, since it runs after the If block.
            installdir = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS", "InstallDir", "")
        Catch ex As Exception
            ' Errors are shown and logged, and a report is sent on the background worker only if
            ' the user agrees.
            MessageBox.Show("Error in get registration info " & ex.ToString)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                bwerror_registration.RunWorkerAsync()
            End If
        End Try
    End Sub

    Function fromBinary(ByVal bdate As Long) As Date
        Return Date.FromBinary(bdate)
    End Function

    ''' <summary>
    ''' Counts whole days since install, then converts them to days left. Installed 5 days ago gives
    ''' 31 - 5 - 1 = 25 remaining. Installed 30 days ago gives 0, the last day, and 31 days gives
    ''' -1, which counts as expired.
    ''' </summary>
    Function remtime(ByVal insdate As Date) As Integer
        Dim decrement As Long = DateDiff(DateInterval.Day, insdate, DateTime.Now)
        noofdays = 31 - decrement - 1
        ' This value exceeds 30 only when the install date lies after today. For example, one day
        ' ahead gives 31 - (-1) - 1 = 31, which is treated as expired.
        If noofdays > 30 Then
            Label2.Hide()
            Label3.Location = New Point(44, 105)
            Label3.Text = "Your 30 Days Trial for REMS has Expired" & vbCrLf & "Please Register Now! to use REMS"
            expired = True
            Return noofdays

        ElseIf noofdays <= 30 And noofdays > 0 Then
            Label3.Text = noofdays & " Days Remaining"
            expired = False
            Return noofdays
        ElseIf noofdays = 0 Then
            Label3.Text = "Last day of your trial period" & vbCrLf & "Please Register Now!"
            expired = False
            Return noofdays
        ElseIf noofdays < 0 Then
            Label2.Hide()
            Label3.Location = New Point(44, 105)
            Label3.Text = "Your 30 Days Trial for REMS has Expired" & vbCrLf & "Please Register Now!"
            expired = True
            Return noofdays
        Else
            Return noofdays
        End If
    End Function


    ''' <summary>
    ''' Hides rather than closes, because closing this form runs FormClosing, which ends the
    ''' application.
    ''' </summary>
    Private Sub reglater_Click_1(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles reglater.Click
        Dim login As New Login
        If expired Then
            End
        Else
            Me.Hide()
            login.Show()
        End If
    End Sub
    Private Sub Button2_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Any close of this form, including the window's close button, terminates the whole process.
    ''' </summary>
    Private Sub Registration_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles MyBase.FormClosing
        End
    End Sub

    Private Sub regnow_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles regnow.Click
        ' A button caption of "Close" ends the program; otherwise the activation form takes over.
        If regnow.Text = "Close" Then
            End
        Else
            Dim act As New Activate
            act.Show()
            Me.Hide()
        End If

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        ' Starting from zero, ten ticks of 10 reach exactly 100, so the equality test below is
        ' met.
        ProgressBar1.Value += 10
        If ProgressBar1.Value = 100 Then
            Timer1.Enabled = False
            Dim login As New Login
            login.Show()
            Me.Hide()
        End If
    End Sub

    ''' <summary>
    ''' Builds the three nested keys one level at a time, since each OpenSubKey call needs its
    ''' parent to exist. CreateSubKey also opens a key that is already present, so repeated runs do
    ''' not fail here.
    ''' </summary>
    Public Sub createRegistry()
        Try
            Dim rkeySubKey As RegistryKey
            rkeySubKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\application\regkey", True)
            If rkeySubKey Is Nothing Then
                rkeySubKey = Registry.LocalMachine.OpenSubKey("SOFTWARE", True)
                rkeySubKey.CreateSubKey("LanneRen")
                rkeySubKey.Close()
                rkeySubKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\LanneRen", True)
                rkeySubKey.CreateSubKey("REMS")
                rkeySubKey.Close()
                rkeySubKey = Registry.LocalMachine.OpenSubKey("SOFTWARE\LanneRen\REMS", True)
                rkeySubKey.CreateSubKey("rtier")
                rkeySubKey.Close()
            Else
            End If
        Catch ex As Exception
            MessageBox.Show("Error in creating registry Error:" & ex.Message.ToString)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = DialogResult.Yes Then
                bwerror_registration.RunWorkerAsync()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Runs on the worker's thread, keeping the report from blocking the form.
    ''' </summary>
    Private Sub bwerror_registration_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_registration.DoWork
        sendErrorReport()
    End Sub
End Class
