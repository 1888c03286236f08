<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Class checking_updates
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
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
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.btncancel = New System.Windows.Forms.Button()
        Me.pbupdates = New System.Windows.Forms.PictureBox()
        CType(Me.pbupdates, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btncancel
        '
        Me.btncancel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btncancel.Location = New System.Drawing.Point(92, 76)
        Me.btncancel.Margin = New System.Windows.Forms.Padding(4)
        Me.btncancel.Name = "btncancel"
        Me.btncancel.Size = New System.Drawing.Size(145, 28)
        Me.btncancel.TabIndex = 0
        Me.btncancel.Text = "Cancel  Update"
        Me.btncancel.UseVisualStyleBackColor = True
        '
        'pbupdates
        '
        Me.pbupdates.BackgroundImage = My.Resources.Resources.image_173004
        Me.pbupdates.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.pbupdates.Location = New System.Drawing.Point(143, 26)
        Me.pbupdates.Margin = New System.Windows.Forms.Padding(4)
        Me.pbupdates.Name = "pbupdates"
        Me.pbupdates.Size = New System.Drawing.Size(43, 36)
        Me.pbupdates.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.pbupdates.TabIndex = 9
        Me.pbupdates.TabStop = False
        '
        'checking_updates
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(295, 109)
        Me.ControlBox = False
        Me.Controls.Add(Me.pbupdates)
        Me.Controls.Add(Me.btncancel)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(4)
        Me.Name = "checking_updates"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.SizeGripStyle = System.Windows.Forms.SizeGripStyle.Hide
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Checking for Updates"
        CType(Me.pbupdates, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents btncancel As System.Windows.Forms.Button
    Friend WithEvents pbupdates As System.Windows.Forms.PictureBox
End Class
