' Shows a progress splash while a background worker reads the user's name, email and country from
' config.ini beside the executable. If the worker finds no name, the timer stops and Enter_info
' opens; otherwise the timer runs until the bar reaches 100 and Registration opens.
Imports System.IO

Public Class Splash
    Private Sub Splash_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        strfilepath = Application.StartupPath + "\config.ini"
        ' The check comes before the timer and worker start, so a missing file ends the
        ' application before either runs.
        If File.Exists(strfilepath) = False Then
            Me.Hide()
            MessageBox.Show("An initialization file is missing please reinstall the application.", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End
        End If
        timersplash.Enabled = True
        ' Work on the worker thread only reads the ini file, and form changes are left to
        ' RunWorkerCompleted.
        bwcheck_user_info.RunWorkerAsync()
    End Sub

    Private Sub timersplash_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles timersplash.Tick
        progresssplash.Value += 2

        ' The test is for equality, so steps of 2 must land exactly on 100.
        If progresssplash.Value = 100 Then
            timersplash.Enabled = False
            Dim objRegistration As Registration
            objRegistration = New Registration
            Me.Hide()
            objRegistration.Show()
        End If
    End Sub


    Private Sub bwcheck_user_info_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwcheck_user_info.DoWork
        checkUserInfo()
    End Sub
    Private Sub checkUserInfo()
        registeredname = ReadIni(strfilepath, "UserInfo", "Name", "")
        registeredemail = ReadIni(strfilepath, "UserInfo", "Email", "")
        registeredcountry = ReadIni(strfilepath, "userInfo", "Country", "")


    End Sub

    Private Sub bwcheck_user_info_RunWorkerCompleted(ByVal sender As System.Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwcheck_user_info.RunWorkerCompleted
        ' An empty name, the ReadIni default, leads to Enter_info, and disabling the timer keeps
        ' Registration from also opening.
        If registeredname = "" Then
            Dim objEnter_info As Enter_info
            objEnter_info = New Enter_info
            objEnter_info.Show()
            timersplash.Enabled = False
            Me.Hide()
        Else

        End If
    End Sub
End Class
