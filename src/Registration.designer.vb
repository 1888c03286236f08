<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Registration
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Registration))
        Me.preg = New System.Windows.Forms.Panel()
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar()
        Me.reglater = New System.Windows.Forms.Button()
        Me.regnow = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.bwerror_registration = New System.ComponentModel.BackgroundWorker()
        Me.preg.SuspendLayout()
        Me.SuspendLayout()
        '
        'preg
        '
        Me.preg.Controls.Add(Me.ProgressBar1)
        Me.preg.Controls.Add(Me.reglater)
        Me.preg.Controls.Add(Me.regnow)
        Me.preg.Controls.Add(Me.Label3)
        Me.preg.Controls.Add(Me.Label2)
        Me.preg.Controls.Add(Me.Label1)
        Me.preg.Location = New System.Drawing.Point(3, 2)
        Me.preg.Name = "preg"
        Me.preg.Size = New System.Drawing.Size(507, 215)
        Me.preg.TabIndex = 0
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Location = New System.Drawing.Point(65, 168)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(349, 23)
        Me.ProgressBar1.TabIndex = 10
        '
        'reglater
        '
        Me.reglater.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.reglater.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.reglater.Location = New System.Drawing.Point(286, 168)
        Me.reglater.Name = "reglater"
        Me.reglater.Size = New System.Drawing.Size(115, 30)
        Me.reglater.TabIndex = 1
        Me.reglater.Text = "Register Later"
        Me.reglater.UseVisualStyleBackColor = True
        '
        'regnow
        '
        Me.regnow.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.regnow.Location = New System.Drawing.Point(92, 168)
        Me.regnow.Name = "regnow"
        Me.regnow.Size = New System.Drawing.Size(113, 30)
        Me.regnow.TabIndex = 0
        Me.regnow.Text = "Register Now"
        Me.regnow.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(107, 107)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(0, 20)
        Me.Label3.TabIndex = 7
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(10, 107)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(91, 20)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Trial Period:"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 20.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(8, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(427, 62)
        Me.Label1.TabIndex = 5
        Me.Label1.Text = "Thanks for trying Real Estate" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Management System 30 Days trial"
        '
        'Timer1
        '
        Me.Timer1.Interval = 5
        '
        'Registration
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(505, 215)
        Me.ControlBox = False
        Me.Controls.Add(Me.preg)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Registration"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Registration"
        Me.preg.ResumeLayout(False)
        Me.preg.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents preg As System.Windows.Forms.Panel
    Friend WithEvents reglater As System.Windows.Forms.Button
    Friend WithEvents regnow As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProgressBar1 As System.Windows.Forms.ProgressBar
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents bwerror_registration As System.ComponentModel.BackgroundWorker
End Class
