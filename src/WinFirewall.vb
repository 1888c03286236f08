''' <summary>
''' Adds a program to Windows Firewall's authorized applications through the firewall's COM
''' objects. A failure is written to the error log and does not stop the caller.
''' </summary>
Public Class WinFirewall
    Public Shared Sub Authorize(ByVal name As String, ByVal path As String)
        Try
            Dim fwMgr As Object = CreateObject("HNetCfg.FwMgr")
            Dim app As Object = CreateObject("HNetCfg.FwAuthorizedApplication")
            app.Name = name
            app.ProcessImageFileName = path
            app.Enabled = True
            fwMgr.LocalPolicy.CurrentProfile.AuthorizedApplications.Add(app)
        Catch ex As Exception
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
        End Try
    End Sub
End Class
