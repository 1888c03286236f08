<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class emailSetup
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(emailSetup))
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.cmbprovider = New System.Windows.Forms.ComboBox
        Me.txtsmtp = New System.Windows.Forms.TextBox
        Me.txtport = New System.Windows.Forms.TextBox
        Me.txtemailfrom = New System.Windows.Forms.TextBox
        Me.cbssl = New System.Windows.Forms.CheckBox
        Me.Label6 = New System.Windows.Forms.Label
        Me.Label7 = New System.Windows.Forms.Label
        Me.txtusername = New System.Windows.Forms.TextBox
        Me.txtpassword = New System.Windows.Forms.TextBox
        Me.Label8 = New System.Windows.Forms.Label
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label10 = New System.Windows.Forms.Label
        Me.txttest_email = New System.Windows.Forms.TextBox
        Me.btntest = New System.Windows.Forms.Button
        Me.btnsave = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.btnclose = New System.Windows.Forms.Button
        Me.bwtest_email = New System.ComponentModel.BackgroundWorker
        Me.txtname = New System.Windows.Forms.TextBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.bwerror_setupEmail = New System.ComponentModel.BackgroundWorker
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(26, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Define SMTP Server"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(28, 91)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(93, 15)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Email Provider :"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(28, 129)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(85, 15)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "SMTP Server :"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(28, 165)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(35, 15)
        Me.Label4.TabIndex = 3
        Me.Label4.Text = "Port :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(28, 201)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(77, 15)
        Me.Label5.TabIndex = 4
        Me.Label5.Text = "Email From :"
        '
        'cmbprovider
        '
        Me.cmbprovider.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbprovider.FormattingEnabled = True
        Me.cmbprovider.Items.AddRange(New Object() {"AOL", "AT&T (Broadband)", "AT&T (Dialup)", "AT&T (Worldnet1)", "AT&T (Worldnet2)", "Atlantic Broadband", "Gmail", "Hotmail", "Lycos", "MSN", "Netscape", "Other", "Outlook", "Yahoo! Mail", "Yahoo! Mail Plus"})
        Me.cmbprovider.Location = New System.Drawing.Point(151, 88)
        Me.cmbprovider.Name = "cmbprovider"
        Me.cmbprovider.Size = New System.Drawing.Size(246, 23)
        Me.cmbprovider.TabIndex = 1
        '
        'txtsmtp
        '
        Me.txtsmtp.Location = New System.Drawing.Point(151, 126)
        Me.txtsmtp.Name = "txtsmtp"
        Me.txtsmtp.Size = New System.Drawing.Size(246, 21)
        Me.txtsmtp.TabIndex = 2
        '
        'txtport
        '
        Me.txtport.Location = New System.Drawing.Point(151, 162)
        Me.txtport.Name = "txtport"
        Me.txtport.Size = New System.Drawing.Size(246, 21)
        Me.txtport.TabIndex = 3
        '
        'txtemailfrom
        '
        Me.txtemailfrom.Location = New System.Drawing.Point(151, 198)
        Me.txtemailfrom.Name = "txtemailfrom"
        Me.txtemailfrom.Size = New System.Drawing.Size(246, 21)
        Me.txtemailfrom.TabIndex = 4
        '
        'cbssl
        '
        Me.cbssl.AutoSize = True
        Me.cbssl.Location = New System.Drawing.Point(31, 242)
        Me.cbssl.Name = "cbssl"
        Me.cbssl.Size = New System.Drawing.Size(99, 19)
        Me.cbssl.TabIndex = 5
        Me.cbssl.Text = "Use SSL/TLS"
        Me.cbssl.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(28, 337)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(67, 15)
        Me.Label6.TabIndex = 10
        Me.Label6.Text = "Password :"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(28, 301)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(73, 15)
        Me.Label7.TabIndex = 11
        Me.Label7.Text = "UserName :"
        '
        'txtusername
        '
        Me.txtusername.Location = New System.Drawing.Point(151, 298)
        Me.txtusername.Name = "txtusername"
        Me.txtusername.Size = New System.Drawing.Size(246, 21)
        Me.txtusername.TabIndex = 5
        '
        'txtpassword
        '
        Me.txtpassword.Location = New System.Drawing.Point(151, 334)
        Me.txtpassword.Name = "txtpassword"
        Me.txtpassword.Size = New System.Drawing.Size(246, 21)
        Me.txtpassword.TabIndex = 6
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(28, 358)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(376, 30)
        Me.Label8.TabIndex = 14
        Me.Label8.Text = "Please contact your ISP (Intenet Service Provider), if you are not sure" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "about the above" & _
            " information"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(2, 10)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(267, 15)
        Me.Label9.TabIndex = 15
        Me.Label9.Text = "Send a Test Email using the above information :" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(2, 42)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(62, 15)
        Me.Label10.TabIndex = 16
        Me.Label10.Text = "Email To :"
        '
        'txttest_email
        '
        Me.txttest_email.Location = New System.Drawing.Point(75, 39)
        Me.txttest_email.Name = "txttest_email"
        Me.txttest_email.Size = New System.Drawing.Size(209, 21)
        Me.txttest_email.TabIndex = 0
        '
        'btntest
        '
        Me.btntest.Location = New System.Drawing.Point(290, 39)
        Me.btntest.Name = "btntest"
        Me.btntest.Size = New System.Drawing.Size(62, 23)
        Me.btntest.TabIndex = 1
        Me.btntest.Text = "Test Now"
        Me.btntest.UseVisualStyleBackColor = True
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(96, 529)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(75, 23)
        Me.btnsave.TabIndex = 8
        Me.btnsave.Text = "Save"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'Panel1
        '
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.ProgressBar1)
        Me.Panel1.Controls.Add(Me.btntest)
        Me.Panel1.Controls.Add(Me.Label9)
        Me.Panel1.Controls.Add(Me.Label10)
        Me.Panel1.Controls.Add(Me.txttest_email)
        Me.Panel1.Location = New System.Drawing.Point(31, 406)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(373, 102)
        Me.Panel1.TabIndex = 7
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(75, 66)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.ProgressBar1.Size = New System.Drawing.Size(161, 14)
        Me.ProgressBar1.Style = System.Windows.Forms.ProgressBarStyle.Marquee
        Me.ProgressBar1.TabIndex = 19
        Me.ProgressBar1.Visible = False
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(226, 529)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 23)
        Me.btnclose.TabIndex = 9
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'bwtest_email
        '
        Me.bwtest_email.WorkerReportsProgress = True
        Me.bwtest_email.WorkerSupportsCancellation = True
        '
        'txtname
        '
        Me.txtname.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.txtname.Location = New System.Drawing.Point(151, 50)
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(246, 21)
        Me.txtname.TabIndex = 0
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(26, 53)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(47, 15)
        Me.Label11.TabIndex = 22
        Me.Label11.Text = "Name :"
        '
        'bwerror_setupEmail
        '
        '
        'emailSetup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(446, 573)
        Me.Controls.Add(Me.txtname)
        Me.Controls.Add(Me.Label11)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.txtpassword)
        Me.Controls.Add(Me.txtusername)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.cbssl)
        Me.Controls.Add(Me.txtemailfrom)
        Me.Controls.Add(Me.txtport)
        Me.Controls.Add(Me.txtsmtp)
        Me.Controls.Add(Me.cmbprovider)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.HelpButton = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "emailSetup"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Setup your Email"
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents cmbprovider As System.Windows.Forms.ComboBox
    Friend WithEvents txtsmtp As System.Windows.Forms.TextBox
    Friend WithEvents txtport As System.Windows.Forms.TextBox
    Friend WithEvents txtemailfrom As System.Windows.Forms.TextBox
    Friend WithEvents cbssl As System.Windows.Forms.CheckBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtusername As System.Windows.Forms.TextBox
    Friend WithEvents txtpassword As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents txttest_email As System.Windows.Forms.TextBox
    Friend WithEvents btntest As System.Windows.Forms.Button
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents bwtest_email As System.ComponentModel.BackgroundWorker
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents bwerror_setupEmail As System.ComponentModel.BackgroundWorker
End Class
