''' <summary>
''' The start: Enter_info and Splash, the trial in Registration, Activate, Login, new_user and Loading.
''' </summary>
Public Class StartupTests
    ''' <summary>
    ''' Reset deletes the parent of this key, so each test starts with no stored trial date, machine
    ''' id or registration.
    ''' </summary>
    Private Const Rems As String = "HKEY_LOCAL_MACHINE\Software\LanneRen\REMS"

    <Fact>
    Public Sub TheStartAuthorizesREMSInTheFirewallAndShowsTheSplash()
        Run(Sub()
                ' The last authorized firewall application must be REMS. Its path is under
                ' Application.StartupPath, which UI points at the test folder.
                Dim start As New mutexCheck
                start.Show()
                Opened(Of Splash)()
                Dim app As HNetCfg.FwAuthorizedApplication = New HNetCfg.FwProfile().AuthorizedApplications.Last()
                Assert.Equal({"REMS", Application.StartupPath & "\REMS.exe"}, {app.Name, app.ProcessImageFileName})
                Assert.True(app.Enabled)
            End Sub)
    End Sub

    <Fact>
    Public Sub EnterInfoSavesTheDetailsThatSplashReadsBackThenOneRegistrationOpens()
        Run(Sub()
                ' config.ini is emptied, so the details that Splash reads back can only come from
                ' what Enter_info saves.
                File.WriteAllText("config.ini", "")
                Dim info As New Enter_info
                info.Show()
                info.txtname.Text = "Jane Doe"
                info.txtemail.Text = "jane@example.com"
                ' Choosing "Others" makes the typed country the stored one, as the "Narnia"
                ' assertion shows.
                info.cbccountry.SelectedItem = "Others"
                info.txtcountry.Text = "Narnia"
                Leave(info.txtemail, info.txtname)
                info.Button1.PerformClick()
                ' The registered globals are filled only after Splash reads the details back, so
                ' the test waits for them.
                WaitFor(Function() registeredname <> "")
                Assert.Equal({"Jane Doe", "jane@example.com", "Narnia"}, {registeredname, registeredemail, registeredcountry})
                Opened(Of Registration)()
                ' The half-second wait and one message pump give time for any second Registration
                ' to open. Assert.Single then checks that exactly one is open.
                Threading.Thread.Sleep(500)
                Application.DoEvents()
                Assert.Single(Application.OpenForms.OfType(Of Registration)())
            End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationOnANewMachineStartsTheTrialAndStoresTheDate()
        ' With no stored date, the trial starts at 30 days. Today is stored as DateTime.ToBinary
        ' text, a 16-digit upper-case hex machine id is stored, and remday 30 is written to
        ' config.ini.
        Run(Sub()
                Dim reg As New Registration
                reg.Show()
                Assert.Equal("30 Days Remaining", reg.Label3.Text)
                Assert.Equal(Today, Date.FromBinary(CLng(Registry.GetValue(Rems, "Date", ""))).Date)
                Assert.Matches("^[0-9A-F]{16}$", CStr(Registry.GetValue(Rems & "\rtier", "MachineID", "")))
                Assert.Equal("30", ReadIni(strfilepath, "REMS", "remday", ""))
            End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationReadsTheStoredDateAndEndsTheTrialAfter30Days()
        Run(Sub()
                ' A start date 31 days back is past the 30-day trial, so the screen shows the
                ' expiry and offers to register later.
                Registry.SetValue(Rems, "Date", Now.AddDays(-31).ToBinary.ToString)
                Dim reg As New Registration
                reg.Show()
                Assert.StartsWith("Your 30 Days Trial for REMS has Expired", reg.Label3.Text)
                Assert.True(reg.reglater.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub RegistrationLocksTheTrialWhenTheClockWentBack()
        Run(Sub()
                ' Five days back leaves 25 days, more than the 20 stored in remday. Registration
                ' treats that as the clock going back: it shows Exit, hides regnow and leaves
                ' remday at 20.
                Registry.SetValue(Rems, "Date", Now.AddDays(-5).ToBinary.ToString)
                writeIni(strfilepath, "REMS", "remday", "20")
                Dim reg As New Registration
                reg.Show()
                Assert.StartsWith("There is a change in your Date Setting", reg.Label3.Text)
                Assert.Equal("Exit", reg.reglater.Text)
                Assert.False(reg.regnow.Visible)
                Assert.Equal("20", ReadIni(strfilepath, "REMS", "remday", ""))
            End Sub)
    End Sub

    <Fact>
    Public Sub ActivateRefusesAWrongKeyAndStoresNothing()
        Run(Sub()
                ' A machine id is stored so the key is checked against it. The wrong key shows one
                ' box, writes no reg value and leaves registered False.
                Registry.SetValue(Rems & "\rtier", "MachineID", "178BFBFF00B00F21")
                Dim act As New Activate
                act.Show()
                act.txtkey.Text = "1234-5678-9012"
                act.btnactivate.PerformClick()
                Assert.Equal({"REMS: Invalid activation key"}, Boxes)
                Assert.Null(Registry.GetValue(Rems & "\rtier", "reg", Nothing))
                Assert.False(registered)
            End Sub)
    End Sub

    <Fact>
    Public Sub LoginWithNoAdminCreatesTheFirstUserThenListsIt()
        Run(Sub()
                ' With no users stored, Login opens new_user. The first user gets U1, type Admin
                ' and [delete] 'No', and then appears in Login's combo.
                Dim login As New Login
                login.Show()
                Dim nu As new_user = Opened(Of new_user)()
                Assert.Equal("U1", nu.txtuid.Text)
                nu.txtusername.Text = "admin"
                nu.txtpassword.Text = "secret"
                nu.btnsave.PerformClick()
                Assert.Equal("admin|secret|Admin|No", Sql("select username||'|'||password||'|'||utype||'|'||[delete] from login where userid='U1'"))
                Assert.Equal({"U1"}, login.cbcuid.Items.Cast(Of String)())
                Assert.False(nu.Visible)
            End Sub)
    End Sub

    <Fact>
    Public Sub TheRightPasswordRecordsTheLoginAndOpensTheMainWindow()
        Run(Sub()
                ' The right password opens Loading and then the main window. It also records one
                ' login_det row with the user, the type and today's date.
                Sql("insert into login values('U1','admin','secret','Admin','No')")
                Dim login As New Login
                login.Show()
                login.cbcuid.SelectedItem = "U1"
                Assert.Equal("admin", login.txtusername.Text)
                login.txtpassword.Text = "secret"
                login.btnlogin.PerformClick()
                Opened(Of Loading)()
                WaitFor(Function() m.Visible)
                Assert.Equal("admin|Admin", Sql("select [user]||'|'||utype from login_det"))
                Assert.Equal(Today, CDate(Sql("select ldate from login_det")).Date)
            End Sub)
    End Sub

    <Fact>
    Public Sub AWrongPasswordIsRefused()
        Run(Sub()
                ' A wrong password shows the error box, records no login and keeps the login
                ' screen open.
                Sql("insert into login values('U1','admin','secret','Admin','No')")
                Dim login As New Login
                login.Show()
                login.cbcuid.SelectedItem = "U1"
                login.txtpassword.Text = "guess"
                login.btnlogin.PerformClick()
                Assert.Equal({"Error: Invalid Username or Password"}, Boxes)
                Assert.Equal(0L, Sql("select count(*) from login_det"))
                Assert.True(login.Visible)
            End Sub)
    End Sub
End Class
