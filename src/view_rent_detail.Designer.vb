<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class view_rent_detail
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(view_rent_detail))
        Me.dgrent_detail = New System.Windows.Forms.DataGridView()
        Me.txtsearch = New System.Windows.Forms.TextBox()
        Me.cbcsearch = New System.Windows.Forms.ComboBox()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.lblviewrentdetail = New System.Windows.Forms.Label()
        Me.bwerror_view_rent_detail = New System.ComponentModel.BackgroundWorker()
        CType(Me.dgrent_detail,System.ComponentModel.ISupportInitialize).BeginInit
        Me.SuspendLayout
        '
        'dgrent_detail
        '
        Me.dgrent_detail.AllowUserToAddRows = false
        Me.dgrent_detail.AllowUserToDeleteRows = false
        Me.dgrent_detail.BackgroundColor = System.Drawing.SystemColors.ButtonFace
        Me.dgrent_detail.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgrent_detail.Location = New System.Drawing.Point(0, 115)
        Me.dgrent_detail.Name = "dgrent_detail"
        Me.dgrent_detail.ReadOnly = true
        Me.dgrent_detail.ShowEditingIcon = false
        Me.dgrent_detail.Size = New System.Drawing.Size(704, 388)
        Me.dgrent_detail.TabIndex = 2
        '
        'txtsearch
        '
        Me.txtsearch.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.txtsearch.Location = New System.Drawing.Point(303, 42)
        Me.txtsearch.Name = "txtsearch"
        Me.txtsearch.Size = New System.Drawing.Size(318, 26)
        Me.txtsearch.TabIndex = 1
        '
        'cbcsearch
        '
        Me.cbcsearch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cbcsearch.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.cbcsearch.FormattingEnabled = true
        Me.cbcsearch.Items.AddRange(New Object() {"Deposit", "Rent"})
        Me.cbcsearch.Location = New System.Drawing.Point(119, 44)
        Me.cbcsearch.Name = "cbcsearch"
        Me.cbcsearch.Size = New System.Drawing.Size(139, 25)
        Me.cbcsearch.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = true
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.Label1.Location = New System.Drawing.Point(14, 45)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(75, 19)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = "Search By:"
        '
        'btnclose
        '
        Me.btnclose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom or System.Windows.Forms.AnchorStyles.Right),System.Windows.Forms.AnchorStyles)
        Me.btnclose.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.btnclose.ImageAlign = System.Drawing.ContentAlignment.BottomRight
        Me.btnclose.Location = New System.Drawing.Point(605, 510)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(86, 34)
        Me.btnclose.TabIndex = 3
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = true
        '
        'Label2
        '
        Me.Label2.AutoSize = true
        Me.Label2.Location = New System.Drawing.Point(33, 96)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(308, 16)
        Me.Label2.TabIndex = 19
        Me.Label2.Text = "Click of Customer ID or Property ID to view its detail"
        '
        'lblviewrentdetail
        '
        Me.lblviewrentdetail.AutoSize = true
        Me.lblviewrentdetail.ForeColor = System.Drawing.Color.Red
        Me.lblviewrentdetail.Location = New System.Drawing.Point(303, 77)
        Me.lblviewrentdetail.Name = "lblviewrentdetail"
        Me.lblviewrentdetail.Size = New System.Drawing.Size(0, 16)
        Me.lblviewrentdetail.TabIndex = 20
        '
        'view_rent_detail
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8!, 16!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(704, 549)
        Me.Controls.Add(Me.lblviewrentdetail)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.txtsearch)
        Me.Controls.Add(Me.cbcsearch)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.dgrent_detail)
        Me.DoubleBuffered = true
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0,Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"),System.Drawing.Icon)
        Me.MaximizeBox = false
        Me.Name = "view_rent_detail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "View Rent Detail"
        CType(Me.dgrent_detail,System.ComponentModel.ISupportInitialize).EndInit
        Me.ResumeLayout(false)
        Me.PerformLayout

End Sub
    Friend WithEvents dgrent_detail As System.Windows.Forms.DataGridView
    Friend WithEvents txtsearch As System.Windows.Forms.TextBox
    Friend WithEvents cbcsearch As System.Windows.Forms.ComboBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents lblviewrentdetail As System.Windows.Forms.Label
    Friend WithEvents bwerror_view_rent_detail As System.ComponentModel.BackgroundWorker
End Class
