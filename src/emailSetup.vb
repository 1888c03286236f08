Imports System.Windows.Forms
Imports System.IO
Imports System.Drawing.Color
Imports System.Configuration

''' <summary>
''' Collects the SMTP settings for a named email profile, can send a test message, and saves the
''' profile. Picking a provider fills in the server, port and SSL fields. Leaving the sender and
''' test-address boxes sets two validity flags, and both the test and save buttons require those
''' flags. The test runs on a BackgroundWorker, and its completion handler can call the save handler
''' directly. Saving inserts a database row first, and only when exactly one row is affected does it
''' write the settings into an INI section named after the profile.
''' </summary>
Public Class emailSetup
    ''' <summary>
    ''' Built in Load as "E" plus autogen's result, then inserted as the profile id by
    ''' btnsave_Click.
    ''' </summary>
    Dim eid As String
    ''' <summary>
    ''' ename receives each active profile name in turn while txtname_Leave compares it with the
    ''' typed name.
    ''' </summary>
    Dim ename, emailini As String
    ''' <summary>
    ''' Assigned only by the four-argument constructor.
    ''' </summary>
    Dim provider, email, comname, fromflag As String
    ''' <summary>
    ''' Affected-row count from the last ExecuteNonQuery; btnsave_Click treats exactly 1 as a
    ''' successful insert.
    ''' </summary>
    Dim retval As Integer
    ''' <summary>
    ''' Both start False and change only in the matching Leave handler, which skips empty text, so
    ''' clearing a box keeps the flag's last value.
    ''' </summary>
    Dim fromemailCheck, testemailCheck As Boolean
   
    ''' <summary>
    ''' Leaves provider, email, comname and fromflag as Nothing.
    ''' </summary>
    Sub New()

        InitializeComponent()

    End Sub
    ''' <summary>
    ''' Stores the caller's values after the designer controls exist.
    ''' </summary>
    Sub New(ByVal fromflag As String, ByVal provider As String, ByVal email As String, ByVal comname As String)

        InitializeComponent()
        Me.fromflag = fromflag
        Me.provider = provider
        Me.email = email
        Me.comname = comname

    End Sub
    ''' <summary>
    ''' Each branch compares the selected item with a fixed label and sets server, port and SSL
    ''' together; an item matching no label leaves the fields as they were, and "Other" empties
    ''' server and port so the user types them.
    ''' </summary>
    Private Sub cmbprovider_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbprovider.SelectedIndexChanged
        If cmbprovider.SelectedItem = "AOL" Then
            txtsmtp.Text = "smtp.aol.com"
            txtport.Text = "25"
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "AT&T (Broadband)" Then
            txtsmtp.Text = "mail.attbi.com"
            txtport.Text = "25"
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "AT&T (Dialup)" Then
            txtsmtp.Text = "smtp1.attglobal.net"
            txtport.Text = "25"
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "AT&T (Worldnet1)" Then
            txtsmtp.Text = "mailhost.worldnet.att.net"
            txtport.Text = "25"
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "AT&T (Worldnet2)" Then
            txtsmtp.Text = "imailhost.worldnet.att.net"
            txtport.Text = "25"
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "Atlantic Broadband" Then
            txtsmtp.Text = "smtp.atlanticbb.net"
            txtport.Text = "25"
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "Gmail" Then
            txtsmtp.Text = "smtp.gmail.com"
            txtport.Text = "587"
            cbssl.Checked = True
        ElseIf cmbprovider.SelectedItem = "Hotmail" Then
            txtsmtp.Text = "smtp.live.com"
            txtport.Text = "587"
            cbssl.Checked = True
        ElseIf cmbprovider.SelectedItem = "Lycos" Then
            txtsmtp.Text = "smtp.mail.lycos.com"
            txtport.Text = "25"
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "MSN" Then
            txtsmtp.Text = "smtp.email.msn.com"
            txtport.Text = "25"
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "Netscape" Then
            txtsmtp.Text = "smtp.isp.netscape.com"
            txtport.Text = "25"
            cbssl.Checked = True
        ElseIf cmbprovider.SelectedItem = "Other" Then
            txtsmtp.Text = ""
            txtport.Text = ""
            cbssl.Checked = False
        ElseIf cmbprovider.SelectedItem = "Outlook" Then
            txtsmtp.Text = "smtp.live.com"
            txtport.Text = "587"
            cbssl.Checked = True
        ElseIf cmbprovider.SelectedItem = "Yahoo! Mail" Then
            txtsmtp.Text = "smtp.mail.yahoo.com"
            txtport.Text = "465"
            cbssl.Checked = True
        ElseIf cmbprovider.SelectedItem = "Yahoo! Mail Plus" Then
            txtsmtp.Text = "plus.smtp.mail.yahoo.com"
            txtport.Text = "465"
            cbssl.Checked = True
        End If
    End Sub

    ''' <summary>
    ''' Runs off the UI thread; CInt throws on a non-numeric port, and any exception here arrives in
    ''' RunWorkerCompleted as e.Error.
    ''' </summary>
    Private Sub bwtest_email_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwtest_email.DoWork
        REMS.RealEstate.SendTestMail(txtemailfrom.Text, txttest_email.Text, "Test Email", "Email send from Real Estate Management System in order to test the setting on new email setup", txtsmtp.Text, False, CInt(txtport.Text), Nothing, txtusername.Text, txtpassword.Text)
    End Sub

    ''' <summary>
    ''' Checks run in order: five non-empty fields, then the sender flag, then the test-address
    ''' flag. Username and password are not required to test. Both buttons are disabled so a second
    ''' RunWorkerAsync cannot start while the worker is busy, which would throw.
    ''' </summary>
    Private Sub btntest_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btntest.Click
        If (txtemailfrom.Text <> "" And txtname.Text <> "" And txtsmtp.Text <> "" And txtport.Text <> "" And txttest_email.Text <> "") Then
            If fromemailCheck = True Then
                If testemailCheck = True Then
                    ProgressBar1.Show()
                    btntest.Enabled = False
                    btnsave.Enabled = False
                    bwtest_email.RunWorkerAsync()
                    
                Else
                    MessageBox.Show("Please enter a valid test Email Address to test the setting" & vbNewLine & _
                                    "e.g: abc@xyz.com", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show("Please enter a valid Email From" & vbNewLine & _
                                    "e.g: abc@xyz.com", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If

        Else
            MessageBox.Show("Please Enter all feileds", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
        
    End Sub
    Private Sub bwtest_email_ProgressChanged(ByVal sender As Object, ByVal e As System.ComponentModel.ProgressChangedEventArgs) Handles bwtest_email.ProgressChanged
        ProgressBar1.Value = 10
        If ProgressBar1.Value = 100 Then
            ProgressBar1.Hide()
        End If
    End Sub

    Private Sub btnclose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Success needs both testMailSent and no exception from DoWork; every path hides the bar and
    ''' re-enables the buttons, and a failure without an exception shows no message.
    ''' </summary>
    Private Sub bwtest_email_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles bwtest_email.RunWorkerCompleted
        If testMailSent = True And e.Error Is Nothing Then
            ProgressBar1.Hide()
            btntest.Enabled = True
            btnsave.Enabled = True
            
            If MessageBox.Show("Test mail sent successfully!" & vbNewLine & _
                            "Do you want to save the setting for" & cmbprovider.SelectedItem & "?", "REMS", _
                             MessageBoxButtons.YesNo, MessageBoxIcon.Information, MessageBoxDefaultButton.Button1) = Windows.Forms.DialogResult.Yes Then
                ' Calls the save handler directly with the completion args, so the same validation
                ' and insert run as for a click.
                btnsave_Click(sender, e)
            Else
            End If
        Else
            ProgressBar1.Hide()
            btntest.Enabled = True
            btnsave.Enabled = True
            If e.Error IsNot Nothing Then
                MessageBox.Show(e.Error.Message, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If
        End If
    End Sub

    

    ''' <summary>
    ''' Requires name, server, sender, username and password but not port, and also requires
    ''' testemailCheck, so a valid test address must have been entered even when saving without
    ''' testing.
    ''' </summary>
    Private Sub btnsave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnsave.Click
        If (txtname.Text <> "" And txtsmtp.Text <> "" And txtemailfrom.Text <> "" And txtusername.Text <> "" And txtpassword.Text <> "") Then
            If fromemailCheck = True Then
                If testemailCheck = True Then

                    ' The connection is opened only if closed and is not closed again by this
                    ' method.
                    If con.State = ConnectionState.Closed Then
                        con.Open()
                    End If
                    Try
                        ' Values are added in order: id, profile name, and the flag "No", which is
                        ' what txtname_Leave's query treats as an active profile.
                        sql = "insert into email values(?,?,?)"
                        cmd = New SqlServerCe.SqlCeCommand(sql, con)
                        cmd.Parameters.AddWithValue("@eid", eid)
                        cmd.Parameters.AddWithValue("@ename", txtname.Text)
                        cmd.Parameters.AddWithValue("@delete", "No")
                        retval = cmd.ExecuteNonQuery
                    Catch ex As Exception
                        MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    End Try

                    ' INI sections are keyed by the profile name, so they are written only after
                    ' the row holding that name was inserted.
                    If retval = 1 Then
                        writeIni(strEmailFilePath, txtname.Text, "emailprovider", cmbprovider.Text)
                        writeIni(strEmailFilePath, txtname.Text, "smtp", txtsmtp.Text)
                        writeIni(strEmailFilePath, txtname.Text, "port", txtport.Text)
                        writeIni(strEmailFilePath, txtname.Text, "emailfrom", txtemailfrom.Text)
                        writeIni(strEmailFilePath, txtname.Text, "username", txtusername.Text)
                        ' Encrypted with Windows DPAPI under CurrentUser scope and no extra
                        ' entropy, so only the same Windows user account can decrypt it; the bytes
                        ' are stored as Base64 text.
                        writeIni(strEmailFilePath, txtname.Text, "password", Convert.ToBase64String(ProtectedData.Protect(System.Text.Encoding.UTF8.GetBytes(txtpassword.Text), Nothing, DataProtectionScope.CurrentUser)))
                        ' CheckState is an enum, Checked being 1 and Unchecked 0, so one of those
                        ' numbers ends up in the file.
                        writeIni(strEmailFilePath, txtname.Text, "ssl", cbssl.CheckState)


                        MessageBox.Show("Email setting saved successfully.", "REMS", _
                                    MessageBoxButtons.OK, MessageBoxIcon.Information)

                        Me.Close()

                    Else
                        MessageBox.Show("Setting not saved. Please try again", "REMS", _
                        MessageBoxButtons.OK, MessageBoxIcon.Information)
                    End If
                Else
                    MessageBox.Show("Please enter a valid test Email Address to test the setting" & vbNewLine & _
                                    "e.g: abc@xyz.com", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                End If
            Else
                MessageBox.Show("Please enter a valid  Email From" & vbNewLine & _
                                    "e.g: abc@xyz.com", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            End If


        Else
            MessageBox.Show("Please fill all required feilds", "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
        End If
    End Sub

    ''' <summary>
    ''' My.Settings.emailini records that the INI file has existed once. First run: create the file
    ''' if absent and record that. Later runs: a missing file is recreated empty and every database
    ''' profile is flagged deleted, since their settings are gone.
    ''' </summary>
    Private Sub emailSetup_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        If My.Settings.emailini <> "CREATED" Then
            If File.Exists(strEmailFilePath) = True Then
                My.Settings.emailini = "CREATED"
                My.Settings.Save()
            Else
                ' Relative to the current working directory; CreateDirectory does nothing if the
                ' folder exists.
                Directory.CreateDirectory("Company")
                ' File.Create returns an open stream, and closing it releases the handle so later
                ' INI writes can open the file.
                File.Create("Company\email.ini").Close()
                My.Settings.emailini = "CREATED"
                My.Settings.Save()
            End If
        Else
            If File.Exists(strEmailFilePath) = True Then
            Else
                MessageBox.Show("Email file is missing." & vbNewLine & _
                "Application will create a new file but you will loose all the previous email profiles.", _
                "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                Directory.CreateDirectory("Company")
                File.Create("Company\email.ini").Close()
                My.Settings.emailini = "CREATED"
                My.Settings.Save()
                If con.State = ConnectionState.Closed Then
                    con.Open()
                End If
                Try
                    ' No WHERE clause, so every profile row is marked deleted.
                    sql = "update email set [delete]='Yes'"
                    cmd = New SqlServerCe.SqlCeCommand(sql, con)
                    retval = cmd.ExecuteNonQuery
                Catch ex As Exception
                    MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
                    If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                        ' IsBusy guard because RunWorkerAsync throws while a previous report is
                        ' still running.
                        If Not bwerror_setupEmail.IsBusy Then bwerror_setupEmail.RunWorkerAsync()
                    End If
                End Try
            End If


        End If
        
        ' Recomputed on every load, so each opening of the form prepares a fresh id; if autogen
        ' returned 5, eid would be "E5".
        eid = "E" & autogen("eid", "email", 1)
       
    End Sub

    ''' <summary>
    ''' Duplicate-name check when focus leaves the box, ignoring case: "Home" and "home" collide,
    ''' and the box is cleared on a match.
    ''' </summary>
    Private Sub txtname_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtname.Leave
        Dim rs As SqlServerCe.SqlCeDataReader

        If con.State = ConnectionState.Closed Then
            con.Open()
        End If

        Try
            sql = "select ename from email where [delete]='No'"
            cmd = New SqlServerCe.SqlCeCommand(sql, con)
            ' The scrollable result set only answers HasRows; it is closed and the same command is
            ' re-run as a forward reader for the loop, so an empty table skips the loop entirely.
            rs = cmd.ExecuteResultSet(SqlServerCe.ResultSetOptions.Scrollable)
            If rs.HasRows = True Then
                rs.Close()
                rs = cmd.ExecuteReader
                While rs.Read
                    ename = rs.GetString(0)
                    If txtname.Text.ToLower = ename.ToLower Then
                        MessageBox.Show("This name already exist please use a different name for Email profile.", "REMS", _
                        MessageBoxButtons.OK, MessageBoxIcon.Warning)
                        txtname.Clear()
                        Exit While
                    End If
                End While
                rs.Close()

            End If

        Catch ex As Exception
            MessageBox.Show("Error " & ex.Message.ToString, "REMS", MessageBoxButtons.OK, MessageBoxIcon.Error)
            WriteToErrorLog(ex.Message, ex.StackTrace, "Error")
            If MessageBox.Show("Send an error report to the developer?", "Error reporting", MessageBoxButtons.YesNo, MessageBoxIcon.Question) = Windows.Forms.DialogResult.Yes Then
                If Not bwerror_setupEmail.IsBusy Then bwerror_setupEmail.RunWorkerAsync()
            End If
        Finally
            ' Closes the connection on every path, including after a successful check.
            con.Close()
            cmd.Dispose()
        End Try
    End Sub

    ''' <summary>
    ''' Sends the error report off the UI thread.
    ''' </summary>
    Private Sub bwerror_setupEmail_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles bwerror_setupEmail.DoWork
        REMS.RealEstate.sendErrorReport()
    End Sub

    ''' <summary>
    ''' Empty text leaves fromemailCheck unchanged; otherwise it mirrors EmailAddressCheck's result.
    ''' </summary>
    Private Sub txtemailfrom_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txtemailfrom.Leave
        If txtemailfrom.Text <> "" Then
            If REMS.RealEstate.EmailAddressCheck(txtemailfrom.Text) = True Then
                fromemailCheck = True
            Else
                fromemailCheck = False
            End If
        Else
        End If
    End Sub

    ''' <summary>
    ''' Same rule as the sender box, for testemailCheck.
    ''' </summary>
    Private Sub txttest_email_Leave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles txttest_email.Leave
        If txttest_email.Text <> "" Then
            If REMS.RealEstate.EmailAddressCheck(txttest_email.Text) = True Then
                testemailCheck = True
            Else
                testemailCheck = False
            End If
        End If
    End Sub

  
End Class
