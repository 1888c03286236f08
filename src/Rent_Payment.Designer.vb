<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Rent_Payment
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.txtrpid = New System.Windows.Forms.TextBox()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtrent_id = New System.Windows.Forms.TextBox()
        Me.btnbrowse = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.cbcmonth = New System.Windows.Forms.ComboBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.dtpdate_pay = New System.Windows.Forms.DateTimePicker()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.txtamount_paid = New System.Windows.Forms.TextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtbalance = New System.Windows.Forms.TextBox()
        Me.btnsave = New System.Windows.Forms.Button()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.lblmessage = New System.Windows.Forms.Label()
        Me.bwerror_rent_payment = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(100, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(118, 21)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Rent Payment"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 51)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(83, 16)
        Me.Label2.TabIndex = 21
        Me.Label2.Text = "Payment ID*"
        '
        'txtrpid
        '
        Me.txtrpid.Location = New System.Drawing.Point(165, 48)
        Me.txtrpid.Name = "txtrpid"
        Me.txtrpid.ReadOnly = True
        Me.txtrpid.Size = New System.Drawing.Size(70, 22)
        Me.txtrpid.TabIndex = 22
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 82)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(106, 16)
        Me.Label3.TabIndex = 23
        Me.Label3.Text = "Rent Detail ID*"
        '
        'txtrent_id
        '
        Me.txtrent_id.Location = New System.Drawing.Point(165, 79)
        Me.txtrent_id.Name = "txtrent_id"
        Me.txtrent_id.ReadOnly = True
        Me.txtrent_id.Size = New System.Drawing.Size(70, 22)
        Me.txtrent_id.TabIndex = 24
        '
        'btnbrowse
        '
        Me.btnbrowse.Location = New System.Drawing.Point(248, 78)
        Me.btnbrowse.Name = "btnbrowse"
        Me.btnbrowse.Size = New System.Drawing.Size(67, 25)
        Me.btnbrowse.TabIndex = 0
        Me.btnbrowse.Text = "Browse"
        Me.btnbrowse.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 114)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(118, 16)
        Me.Label4.TabIndex = 25
        Me.Label4.Text = "Payment for Month*"
        '
        'cbcmonth
        '
        Me.cbcmonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcmonth.FormattingEnabled = True
        Me.cbcmonth.Items.AddRange(New Object() {"January", "February", "March", "April", "May", "June", "July", "August", "September", "October", "November", "December"})
        Me.cbcmonth.Location = New System.Drawing.Point(165, 111)
        Me.cbcmonth.Name = "cbcmonth"
        Me.cbcmonth.Size = New System.Drawing.Size(150, 24)
        Me.cbcmonth.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(21, 147)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(115, 16)
        Me.Label5.TabIndex = 26
        Me.Label5.Text = "Date of Payment*"
        '
        'dtpdate_pay
        '
        Me.dtpdate_pay.CustomFormat = "dd/MM/yyyy"
        Me.dtpdate_pay.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpdate_pay.Location = New System.Drawing.Point(165, 143)
        Me.dtpdate_pay.Name = "dtpdate_pay"
        Me.dtpdate_pay.Size = New System.Drawing.Size(100, 22)
        Me.dtpdate_pay.TabIndex = 2
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(21, 179)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(91, 16)
        Me.Label6.TabIndex = 27
        Me.Label6.Text = "Amount Paid*"
        '
        'txtamount_paid
        '
        Me.txtamount_paid.Location = New System.Drawing.Point(165, 176)
        Me.txtamount_paid.Name = "txtamount_paid"
        Me.txtamount_paid.Size = New System.Drawing.Size(100, 22)
        Me.txtamount_paid.TabIndex = 3
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(21, 211)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(59, 16)
        Me.Label7.TabIndex = 28
        Me.Label7.Text = "Balance"
        '
        'txtbalance
        '
        Me.txtbalance.Location = New System.Drawing.Point(165, 208)
        Me.txtbalance.Name = "txtbalance"
        Me.txtbalance.ReadOnly = True
        Me.txtbalance.Size = New System.Drawing.Size(100, 22)
        Me.txtbalance.TabIndex = 29
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(60, 270)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(67, 25)
        Me.btnsave.TabIndex = 4
        Me.btnsave.Text = "Save"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(190, 270)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(67, 25)
        Me.btnclose.TabIndex = 5
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'lblmessage
        '
        Me.lblmessage.AutoSize = True
        Me.lblmessage.ForeColor = System.Drawing.Color.Red
        Me.lblmessage.Location = New System.Drawing.Point(21, 241)
        Me.lblmessage.Name = "lblmessage"
        Me.lblmessage.Size = New System.Drawing.Size(0, 16)
        Me.lblmessage.TabIndex = 30
        '
        'Rent_Payment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(335, 315)
        Me.Controls.Add(Me.lblmessage)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.txtbalance)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.txtamount_paid)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.dtpdate_pay)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.cbcmonth)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.btnbrowse)
        Me.Controls.Add(Me.txtrent_id)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.txtrpid)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Rent_Payment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Rent Payment"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents txtrpid As System.Windows.Forms.TextBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtrent_id As System.Windows.Forms.TextBox
    Friend WithEvents btnbrowse As System.Windows.Forms.Button
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents cbcmonth As System.Windows.Forms.ComboBox
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents dtpdate_pay As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents txtamount_paid As System.Windows.Forms.TextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents txtbalance As System.Windows.Forms.TextBox
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents lblmessage As System.Windows.Forms.Label
    Friend WithEvents bwerror_rent_payment As System.ComponentModel.BackgroundWorker

End Class
