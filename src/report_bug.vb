' Collects a bug report from the form's controls, writes it to a local file and appends that file
' to a file on an FTP server. The submit click copies the control text into fields on the UI
' thread, then starts the background worker, whose DoWork calls sendBugReport; getreport builds
' the file from those fields before the upload. The progress indicator stays shown and the submit
' button disabled until RunWorkerCompleted fires, or until the no-connection message is shown.
Imports System.IO
Imports System.Net

Public Class report_bug

    ''' <summary>
    ''' These fields hold input copied by the click handler, so the worker thread reads plain
    ''' strings instead of controls.
    ''' </summary>
    Dim os As String
    Dim oneliner As String
    Dim rpdesc As String
    Dim nrpprob As String
    Dim ifeel As String
    Dim machineid As String

    Private Sub sendBugReport()
        Try
            ' getreport must run first, since it creates the local file read below.
            getreport()
            Dim ftp As FtpWebRequest = DirectCast(WebRequest.Create("ftp://ftp.bugreports.example/Bug Report/bugReport.dat"), FtpWebRequest)
            ftp.Credentials = New NetworkCredential("FTP_USER", "FTP_PASSWORD")
            ' Appended, so that each report is kept beside the earlier ones
            ftp.Method = WebRequestMethods.Ftp.AppendFile
            Dim b As Byte() = System.IO.File.ReadAllBytes("bugreport.dat")
            Dim s As Stream = ftp.GetRequestStream()
            s.Write(b, 0, b.Length)
            s.Close()
            s.Dispose()
            MessageBox.Show("Thank You! for your report. We will surely solve the bug.", "Bug Report Submitted", MessageBoxButtons.OK, MessageBoxIcon.Information)
            ' The local file is deleted only after the upload and the message both succeed; any
            ' exception skips straight to the error message.
            File.Delete("bugreport.dat")
        Catch ex As Exception
            MessageBox.Show(ex.Message.ToString)
        End Try
    End Sub

    Private Sub btnsubmit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsubmit.Click
        os = cmbos.Text
        oneliner = txtoneliner.Text
        rpdesc = rtxtrpsteps.Text
        nrpprob = rtxtnrpdetail.Text
        ifeel = rtxtifeel.Text
        ' Kept disabled while the worker runs, because calling RunWorkerAsync on a busy worker
        ' throws.
        btnsubmit.Enabled = False
        pbsending.Show()
        If RealEstate.IsConnectionAvailable() Then
            bwbugreport.RunWorkerAsync()
        Else
            MessageBox.Show("No internet connection found", "No connectivity", MessageBoxButtons.OK, MessageBoxIcon.Warning)
            pbsending.Hide()
            btnsubmit.Enabled = True
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    Private Sub bwbugreport_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwbugreport.DoWork
        sendBugReport()
    End Sub

    Private Sub report_bug_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        pbsending.Hide()
    End Sub

    Private Sub bwbugreport_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwbugreport.RunWorkerCompleted
        pbsending.Hide()
        ' Runs whether the send succeeded or failed, since sendBugReport catches its own
        ' exceptions.
        btnsubmit.Enabled = True
    End Sub

    Private Sub getreport()
        ' A missing value gives an empty Machine ID line rather than an error.
        machineid = CStr(My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\Software\LanneRen\REMS\rtier", "MachineID", ""))
        ' FileMode.Create truncates any earlier bugReport.txt, so each report starts fresh.
        Dim fs As New FileStream("bugReport.txt", FileMode.Create, FileAccess.ReadWrite, FileShare.ReadWrite)
        Dim sw As New StreamWriter(fs)
        sw.Write("******************Bug report***************************************************" & vbCrLf)
        sw.Write("Operating System: " & os & vbCrLf)
        sw.Write("One liner: " & oneliner & vbCrLf)
        sw.Write("Reproducible problem: " & rpdesc & vbCrLf)
        sw.Write("Non-Reproducible Problem: " & nrpprob & vbCrLf)
        sw.Write("I Feel: " & ifeel & vbCrLf)
        sw.Write("Machine ID: " & machineid & vbCrLf)
        sw.Close()
        fs.Close()
        ' File.Move throws if the destination exists, so an old bugReport.dat is removed first.
        If (System.IO.File.Exists("bugReport.dat")) Then
            System.IO.File.Delete("bugReport.dat")
            System.IO.File.Move("bugReport.txt", "bugReport.dat")
        Else
            System.IO.File.Move("bugReport.txt", "bugReport.dat")
        End If
    End Sub
End Class
