<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class sale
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(sale))
        Me.Label9 = New System.Windows.Forms.Label
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.txtsid = New System.Windows.Forms.TextBox
        Me.txtpid = New System.Windows.Forms.TextBox
        Me.txtcid = New System.Windows.Forms.TextBox
        Me.dtpsale = New System.Windows.Forms.DateTimePicker
        Me.btnsave = New System.Windows.Forms.Button
        Me.btncancel = New System.Windows.Forms.Button
        Me.btnbrowsecid = New System.Windows.Forms.Button
        Me.btnbrowsepid = New System.Windows.Forms.Button
        Me.bwerror_sale = New System.ComponentModel.BackgroundWorker
        Me.SuspendLayout()
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(21, 51)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(57, 16)
        Me.Label9.TabIndex = 22
        Me.Label9.Text = "Sale ID*"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(108, 16)
        Me.Label1.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(88, 21)
        Me.Label1.TabIndex = 23
        Me.Label1.Text = "Sale Detail"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(21, 82)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(86, 16)
        Me.Label2.TabIndex = 24
        Me.Label2.Text = "Customer ID*"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(21, 116)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "Property ID*"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(21, 149)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(73, 16)
        Me.Label4.TabIndex = 26
        Me.Label4.Text = "Sale Date*"
        '
        'txtsid
        '
        Me.txtsid.Location = New System.Drawing.Point(120, 48)
        Me.txtsid.Name = "txtsid"
        Me.txtsid.ReadOnly = True
        Me.txtsid.Size = New System.Drawing.Size(57, 22)
        Me.txtsid.TabIndex = 27
        '
        'txtpid
        '
        Me.txtpid.Location = New System.Drawing.Point(120, 114)
        Me.txtpid.Name = "txtpid"
        Me.txtpid.ReadOnly = True
        Me.txtpid.Size = New System.Drawing.Size(57, 22)
        Me.txtpid.TabIndex = 28
        '
        'txtcid
        '
        Me.txtcid.Location = New System.Drawing.Point(120, 79)
        Me.txtcid.Name = "txtcid"
        Me.txtcid.ReadOnly = True
        Me.txtcid.Size = New System.Drawing.Size(57, 22)
        Me.txtcid.TabIndex = 29
        '
        'dtpsale
        '
        Me.dtpsale.CustomFormat = "dd/MM/yyyy"
        Me.dtpsale.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.dtpsale.Location = New System.Drawing.Point(120, 144)
        Me.dtpsale.Name = "dtpsale"
        Me.dtpsale.Size = New System.Drawing.Size(84, 22)
        Me.dtpsale.TabIndex = 2
        Me.dtpsale.Value = New Date(2012, 12, 14, 0, 0, 0, 0)
        '
        'btnsave
        '
        Me.btnsave.Location = New System.Drawing.Point(40, 205)
        Me.btnsave.Name = "btnsave"
        Me.btnsave.Size = New System.Drawing.Size(67, 25)
        Me.btnsave.TabIndex = 3
        Me.btnsave.Text = "Save"
        Me.btnsave.UseVisualStyleBackColor = True
        '
        'btncancel
        '
        Me.btncancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btncancel.Location = New System.Drawing.Point(160, 205)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(67, 25)
        Me.btncancel.TabIndex = 4
        Me.btncancel.Text = "Cancel"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'btnbrowsecid
        '
        Me.btnbrowsecid.Location = New System.Drawing.Point(203, 80)
        Me.btnbrowsecid.Name = "btnbrowsecid"
        Me.btnbrowsecid.Size = New System.Drawing.Size(67, 21)
        Me.btnbrowsecid.TabIndex = 0
        Me.btnbrowsecid.Text = "Browse"
        Me.btnbrowsecid.UseVisualStyleBackColor = True
        '
        'btnbrowsepid
        '
        Me.btnbrowsepid.Location = New System.Drawing.Point(203, 114)
        Me.btnbrowsepid.Name = "btnbrowsepid"
        Me.btnbrowsepid.Size = New System.Drawing.Size(67, 22)
        Me.btnbrowsepid.TabIndex = 1
        Me.btnbrowsepid.Text = "Browse"
        Me.btnbrowsepid.UseVisualStyleBackColor = True
        '
        'bwerror_sale
        '
        '
        'sale
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.btncancel
        Me.ClientSize = New System.Drawing.Size(289, 254)
        Me.Controls.Add(Me.btnbrowsepid)
        Me.Controls.Add(Me.btnbrowsecid)
        Me.Controls.Add(Me.btncancel)
        Me.Controls.Add(Me.btnsave)
        Me.Controls.Add(Me.dtpsale)
        Me.Controls.Add(Me.txtcid)
        Me.Controls.Add(Me.txtpid)
        Me.Controls.Add(Me.txtsid)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Label9)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Margin = New System.Windows.Forms.Padding(4, 3, 4, 3)
        Me.MaximizeBox = False
        Me.Name = "sale"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Sale Detail"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents txtsid As System.Windows.Forms.TextBox
    Friend WithEvents txtpid As System.Windows.Forms.TextBox
    Friend WithEvents txtcid As System.Windows.Forms.TextBox
    Friend WithEvents dtpsale As System.Windows.Forms.DateTimePicker
    Friend WithEvents btnsave As System.Windows.Forms.Button
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents btnbrowsecid As System.Windows.Forms.Button
    Friend WithEvents btnbrowsepid As System.Windows.Forms.Button
    Friend WithEvents bwerror_sale As System.ComponentModel.BackgroundWorker
End Class
