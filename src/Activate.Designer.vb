<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Activate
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
        Me.txtkey = New System.Windows.Forms.TextBox()
        Me.btnactivate = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.txtemail = New System.Windows.Forms.TextBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.rtxtremark = New System.Windows.Forms.RichTextBox()
        Me.btnsend = New System.Windows.Forms.Button()
        Me.bwerror_activate = New System.ComponentModel.BackgroundWorker()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(21, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Activation Key*"
        '
        'txtkey
        '
        Me.txtkey.Location = New System.Drawing.Point(130, 21)
        Me.txtkey.Name = "txtkey"
        Me.txtkey.Size = New System.Drawing.Size(200, 22)
        Me.txtkey.TabIndex = 0
        '
        'btnactivate
        '
        Me.btnactivate.Location = New System.Drawing.Point(240, 55)
        Me.btnactivate.Name = "btnactivate"
        Me.btnactivate.Size = New System.Drawing.Size(90, 25)
        Me.btnactivate.TabIndex = 1
        Me.btnactivate.Text = "Activate"
        Me.btnactivate.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 100)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(226, 16)
        Me.Label2.TabIndex = 11
        Me.Label2.Text = "No key yet? Send a purchase request:"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 130)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(60, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Email ID*"
        '
        'txtemail
        '
        Me.txtemail.Location = New System.Drawing.Point(130, 127)
        Me.txtemail.Name = "txtemail"
        Me.txtemail.Size = New System.Drawing.Size(200, 22)
        Me.txtemail.TabIndex = 2
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 160)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 13
        Me.Label4.Text = "Remark"
        '
        'rtxtremark
        '
        Me.rtxtremark.Location = New System.Drawing.Point(130, 157)
        Me.rtxtremark.Name = "rtxtremark"
        Me.rtxtremark.Size = New System.Drawing.Size(200, 60)
        Me.rtxtremark.TabIndex = 3
        Me.rtxtremark.Text = ""
        '
        'btnsend
        '
        Me.btnsend.Location = New System.Drawing.Point(200, 228)
        Me.btnsend.Name = "btnsend"
        Me.btnsend.Size = New System.Drawing.Size(130, 25)
        Me.btnsend.TabIndex = 4
        Me.btnsend.Text = "Send Request"
        Me.btnsend.UseVisualStyleBackColor = True
        '
        'Activate
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(352, 270)
        Me.Controls.Add(Me.btnsend)
        Me.Controls.Add(Me.rtxtremark)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtemail)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnactivate)
        Me.Controls.Add(Me.txtkey)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.MaximizeBox = False
        Me.Name = "Activate"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Activate REMS"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtkey As System.Windows.Forms.TextBox
    Friend WithEvents btnactivate As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents txtemail As System.Windows.Forms.TextBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents rtxtremark As System.Windows.Forms.RichTextBox
    Friend WithEvents btnsend As System.Windows.Forms.Button
    Friend WithEvents bwerror_activate As System.ComponentModel.BackgroundWorker

End Class
