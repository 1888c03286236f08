<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class View_Rent_Payment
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(View_Rent_Payment))
        Me.dgrent_pay = New System.Windows.Forms.DataGridView()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.cbcsearch = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.txtcid = New System.Windows.Forms.TextBox()
        Me.lblviewrentpayment = New System.Windows.Forms.Label()
        Me.bwerror_view_rent_payment = New System.ComponentModel.BackgroundWorker()
        CType(Me.dgrent_pay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'dgrent_pay
        '
        Me.dgrent_pay.AllowUserToAddRows = False
        Me.dgrent_pay.AllowUserToDeleteRows = False
        Me.dgrent_pay.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgrent_pay.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgrent_pay.Location = New System.Drawing.Point(1, 78)
        Me.dgrent_pay.Name = "dgrent_pay"
        Me.dgrent_pay.ReadOnly = True
        Me.dgrent_pay.ShowEditingIcon = False
        Me.dgrent_pay.Size = New System.Drawing.Size(609, 364)
        Me.dgrent_pay.TabIndex = 1
        '
        'btnclose
        '
        Me.btnclose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnclose.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnclose.Location = New System.Drawing.Point(523, 451)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(75, 32)
        Me.btnclose.TabIndex = 2
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'cbcsearch
        '
        Me.cbcsearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcsearch.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cbcsearch.FormattingEnabled = True
        Me.cbcsearch.Location = New System.Drawing.Point(155, 25)
        Me.cbcsearch.Name = "cbcsearch"
        Me.cbcsearch.Size = New System.Drawing.Size(197, 25)
        Me.cbcsearch.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(51, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 19)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "Search By:"
        '
        'txtcid
        '
        Me.txtcid.Location = New System.Drawing.Point(441, 26)
        Me.txtcid.Name = "txtcid"
        Me.txtcid.ReadOnly = True
        Me.txtcid.Size = New System.Drawing.Size(54, 21)
        Me.txtcid.TabIndex = 22
        '
        'lblviewrentpayment
        '
        Me.lblviewrentpayment.AutoSize = True
        Me.lblviewrentpayment.ForeColor = System.Drawing.Color.Red
        Me.lblviewrentpayment.Location = New System.Drawing.Point(161, 60)
        Me.lblviewrentpayment.Name = "lblviewrentpayment"
        Me.lblviewrentpayment.Size = New System.Drawing.Size(0, 15)
        Me.lblviewrentpayment.TabIndex = 23
        '
        'View_Rent_Payment
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(610, 495)
        Me.Controls.Add(Me.lblviewrentpayment)
        Me.Controls.Add(Me.txtcid)
        Me.Controls.Add(Me.cbcsearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.dgrent_pay)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "View_Rent_Payment"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Rent Payment"
        CType(Me.dgrent_pay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents dgrent_pay As System.Windows.Forms.DataGridView
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents cbcsearch As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtcid As System.Windows.Forms.TextBox
    Friend WithEvents lblviewrentpayment As System.Windows.Forms.Label
    Friend WithEvents bwerror_view_rent_payment As System.ComponentModel.BackgroundWorker
End Class
