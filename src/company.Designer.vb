<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class company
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(company))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtname = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtlicenseno = New System.Windows.Forms.TextBox()
        Me.btnnext = New System.Windows.Forms.Button()
        Me.panel_info = New System.Windows.Forms.Panel()
        Me.panel_logo = New System.Windows.Forms.Panel()
        Me.CheckBox1 = New System.Windows.Forms.CheckBox()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.pbimage = New System.Windows.Forms.PictureBox()
        Me.btnbrowse = New System.Windows.Forms.Button()
        Me.txtimage = New System.Windows.Forms.TextBox()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.panel_contact = New System.Windows.Forms.Panel()
        Me.txtwebsite = New System.Windows.Forms.TextBox()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.txtfax = New System.Windows.Forms.TextBox()
        Me.txtphone = New System.Windows.Forms.TextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.panel_address = New System.Windows.Forms.Panel()
        Me.rtxtaddress = New System.Windows.Forms.RichTextBox()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.lblcompany = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.bwerror_company = New System.ComponentModel.BackgroundWorker()
        Me.panel_info.SuspendLayout()
        Me.panel_logo.SuspendLayout()
        CType(Me.pbimage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.panel_contact.SuspendLayout()
        Me.panel_address.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(14, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Company Info"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(14, 38)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(114, 16)
        Me.Label2.TabIndex = 1
        Me.Label2.Text = "Company Name*:"
        '
        'txtname
        '
        Me.txtname.Location = New System.Drawing.Point(126, 36)
        Me.txtname.MaxLength = 20
        Me.txtname.Name = "txtname"
        Me.txtname.Size = New System.Drawing.Size(222, 22)
        Me.txtname.TabIndex = 0
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(14, 73)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(82, 16)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Licence No.:"
        '
        'txtlicenseno
        '
        Me.txtlicenseno.Location = New System.Drawing.Point(126, 73)
        Me.txtlicenseno.MaxLength = 10
        Me.txtlicenseno.Name = "txtlicenseno"
        Me.txtlicenseno.Size = New System.Drawing.Size(222, 22)
        Me.txtlicenseno.TabIndex = 1
        '
        'btnnext
        '
        Me.btnnext.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.btnnext.Location = New System.Drawing.Point(269, 396)
        Me.btnnext.Name = "btnnext"
        Me.btnnext.Size = New System.Drawing.Size(67, 27)
        Me.btnnext.TabIndex = 4
        Me.btnnext.Text = "Save"
        Me.btnnext.UseVisualStyleBackColor = True
        '
        'panel_info
        '
        Me.panel_info.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel_info.Controls.Add(Me.txtname)
        Me.panel_info.Controls.Add(Me.Label2)
        Me.panel_info.Controls.Add(Me.Label3)
        Me.panel_info.Controls.Add(Me.txtlicenseno)
        Me.panel_info.Controls.Add(Me.Label1)
        Me.panel_info.Location = New System.Drawing.Point(9, 3)
        Me.panel_info.Name = "panel_info"
        Me.panel_info.Size = New System.Drawing.Size(373, 123)
        Me.panel_info.TabIndex = 0
        '
        'panel_logo
        '
        Me.panel_logo.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel_logo.Controls.Add(Me.CheckBox1)
        Me.panel_logo.Controls.Add(Me.Label11)
        Me.panel_logo.Controls.Add(Me.pbimage)
        Me.panel_logo.Controls.Add(Me.btnbrowse)
        Me.panel_logo.Controls.Add(Me.txtimage)
        Me.panel_logo.Controls.Add(Me.Label10)
        Me.panel_logo.Location = New System.Drawing.Point(403, 166)
        Me.panel_logo.Name = "panel_logo"
        Me.panel_logo.Size = New System.Drawing.Size(368, 208)
        Me.panel_logo.TabIndex = 3
        '
        'CheckBox1
        '
        Me.CheckBox1.AutoSize = True
        Me.CheckBox1.Location = New System.Drawing.Point(20, 57)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(147, 20)
        Me.CheckBox1.TabIndex = 0
        Me.CheckBox1.Text = "Use Company Logo"
        Me.CheckBox1.UseVisualStyleBackColor = True
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Location = New System.Drawing.Point(19, 102)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 19
        Me.Label11.Text = "Preview"
        '
        'pbimage
        '
        Me.pbimage.Location = New System.Drawing.Point(96, 101)
        Me.pbimage.Name = "pbimage"
        Me.pbimage.Size = New System.Drawing.Size(160, 100)
        Me.pbimage.TabIndex = 18
        Me.pbimage.TabStop = False
        '
        'btnbrowse
        '
        Me.btnbrowse.Enabled = False
        Me.btnbrowse.Location = New System.Drawing.Point(269, 54)
        Me.btnbrowse.Name = "btnbrowse"
        Me.btnbrowse.Size = New System.Drawing.Size(78, 23)
        Me.btnbrowse.TabIndex = 1
        Me.btnbrowse.Text = "Browse"
        Me.btnbrowse.UseVisualStyleBackColor = True
        '
        'txtimage
        '
        Me.txtimage.Enabled = False
        Me.txtimage.Location = New System.Drawing.Point(20, 28)
        Me.txtimage.Name = "txtimage"
        Me.txtimage.ReadOnly = True
        Me.txtimage.Size = New System.Drawing.Size(328, 22)
        Me.txtimage.TabIndex = 16
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(9, 4)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(39, 16)
        Me.Label10.TabIndex = 15
        Me.Label10.Text = "Logo"
        '
        'panel_contact
        '
        Me.panel_contact.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel_contact.Controls.Add(Me.txtwebsite)
        Me.panel_contact.Controls.Add(Me.txtemail)
        Me.panel_contact.Controls.Add(Me.txtfax)
        Me.panel_contact.Controls.Add(Me.txtphone)
        Me.panel_contact.Controls.Add(Me.Label8)
        Me.panel_contact.Controls.Add(Me.Label7)
        Me.panel_contact.Controls.Add(Me.Label6)
        Me.panel_contact.Controls.Add(Me.Label5)
        Me.panel_contact.Controls.Add(Me.Label4)
        Me.panel_contact.Location = New System.Drawing.Point(398, 3)
        Me.panel_contact.Name = "panel_contact"
        Me.panel_contact.Size = New System.Drawing.Size(373, 149)
        Me.panel_contact.TabIndex = 2
        '
        'txtwebsite
        '
        Me.txtwebsite.Location = New System.Drawing.Point(82, 115)
        Me.txtwebsite.Name = "txtwebsite"
        Me.txtwebsite.Size = New System.Drawing.Size(212, 22)
        Me.txtwebsite.TabIndex = 3
        '
        'txtemail
        '
        Me.txtemail.Location = New System.Drawing.Point(82, 88)
        Me.txtemail.MaxLength = 20
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(212, 22)
        Me.txtemail.TabIndex = 2
        '
        'txtfax
        '
        Me.txtfax.Location = New System.Drawing.Point(82, 60)
        Me.txtfax.MaxLength = 12
        Me.txtfax.Name = "txtfax"
        Me.txtfax.Size = New System.Drawing.Size(212, 22)
        Me.txtfax.TabIndex = 1
        '
        'txtphone
        '
        Me.txtphone.Location = New System.Drawing.Point(82, 32)
        Me.txtphone.MaxLength = 10
        Me.txtphone.Name = "txtphone"
        Me.txtphone.Size = New System.Drawing.Size(212, 22)
        Me.txtphone.TabIndex = 0
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(17, 61)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(33, 16)
        Me.Label8.TabIndex = 18
        Me.Label8.Text = "Fax:"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(17, 116)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(61, 16)
        Me.Label7.TabIndex = 17
        Me.Label7.Text = "Website:"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(17, 36)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(58, 16)
        Me.Label6.TabIndex = 16
        Me.Label6.Text = "Phone* :"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(17, 91)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(50, 16)
        Me.Label5.TabIndex = 15
        Me.Label5.Text = "Email*:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(17, 9)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(53, 16)
        Me.Label4.TabIndex = 14
        Me.Label4.Text = "Contact"
        '
        'panel_address
        '
        Me.panel_address.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.panel_address.Controls.Add(Me.rtxtaddress)
        Me.panel_address.Controls.Add(Me.Label9)
        Me.panel_address.Location = New System.Drawing.Point(9, 172)
        Me.panel_address.Name = "panel_address"
        Me.panel_address.Size = New System.Drawing.Size(373, 161)
        Me.panel_address.TabIndex = 1
        '
        'rtxtaddress
        '
        Me.rtxtaddress.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtxtaddress.Location = New System.Drawing.Point(82, 14)
        Me.rtxtaddress.Name = "rtxtaddress"
        Me.rtxtaddress.Size = New System.Drawing.Size(266, 116)
        Me.rtxtaddress.TabIndex = 0
        Me.rtxtaddress.Text = ""
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(17, 14)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(59, 16)
        Me.Label9.TabIndex = 16
        Me.Label9.Text = "Address"
        '
        'lblcompany
        '
        Me.lblcompany.AutoSize = True
        Me.lblcompany.ForeColor = System.Drawing.Color.Red
        Me.lblcompany.Location = New System.Drawing.Point(15, 646)
        Me.lblcompany.Name = "lblcompany"
        Me.lblcompany.Size = New System.Drawing.Size(0, 16)
        Me.lblcompany.TabIndex = 26
        '
        'Button1
        '
        Me.Button1.Location = New System.Drawing.Point(360, 396)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(75, 27)
        Me.Button1.TabIndex = 5
        Me.Button1.Text = "Cancel"
        Me.Button1.UseVisualStyleBackColor = True
        '
        'company
        '
        Me.AcceptButton = Me.btnnext
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(777, 435)
        Me.Controls.Add(Me.Button1)
        Me.Controls.Add(Me.lblcompany)
        Me.Controls.Add(Me.panel_logo)
        Me.Controls.Add(Me.panel_address)
        Me.Controls.Add(Me.panel_contact)
        Me.Controls.Add(Me.panel_info)
        Me.Controls.Add(Me.btnnext)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.MaximizeBox = False
        Me.Name = "company"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Company Details"
        Me.panel_info.ResumeLayout(False)
        Me.panel_info.PerformLayout()
        Me.panel_logo.ResumeLayout(False)
        Me.panel_logo.PerformLayout()
        CType(Me.pbimage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.panel_contact.ResumeLayout(False)
        Me.panel_contact.PerformLayout()
        Me.panel_address.ResumeLayout(False)
        Me.panel_address.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtname As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtlicenseno As System.Windows.Forms.TextBox
    Friend WithEvents btnnext As System.Windows.Forms.Button
    Friend WithEvents panel_info As System.Windows.Forms.Panel
    Friend WithEvents panel_contact As System.Windows.Forms.Panel
    Friend WithEvents txtwebsite As System.Windows.Forms.TextBox
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents txtfax As System.Windows.Forms.TextBox
    Friend WithEvents txtphone As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents panel_address As System.Windows.Forms.Panel
    Friend WithEvents rtxtaddress As System.Windows.Forms.RichTextBox
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents panel_logo As System.Windows.Forms.Panel
    Friend WithEvents btnbrowse As System.Windows.Forms.Button
    Friend WithEvents txtimage As System.Windows.Forms.TextBox
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pbimage As System.Windows.Forms.PictureBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents lblcompany As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents bwerror_company As System.ComponentModel.BackgroundWorker
End Class
