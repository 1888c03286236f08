<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class report_bug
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(report_bug))
        Me.btnsubmit = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.cmbos = New System.Windows.Forms.ComboBox()
        Me.txtoneliner = New System.Windows.Forms.TextBox()
        Me.rtxtrpsteps = New System.Windows.Forms.RichTextBox()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.rtxtnrpdetail = New System.Windows.Forms.RichTextBox()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.rtxtifeel = New System.Windows.Forms.RichTextBox()
        Me.btnclose = New System.Windows.Forms.Button()
        Me.bwbugreport = New System.ComponentModel.BackgroundWorker()
        Me.pbsending = New System.Windows.Forms.PictureBox()
        CType(Me.pbsending, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'btnsubmit
        '
        Me.btnsubmit.Location = New System.Drawing.Point(157, 669)
        Me.btnsubmit.Name = "btnsubmit"
        Me.btnsubmit.Size = New System.Drawing.Size(129, 27)
        Me.btnsubmit.TabIndex = 5
        Me.btnsubmit.Text = "Submit Bug Report"
        Me.btnsubmit.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(316, 23)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(79, 15)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Report a Bug"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(57, 63)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(110, 15)
        Me.Label2.TabIndex = 2
        Me.Label2.Text = "Operatiing System:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(57, 134)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(309, 15)
        Me.Label3.TabIndex = 3
        Me.Label3.Text = "Please enter a brief one-line description of the problem:"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(57, 177)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(389, 15)
        Me.Label4.TabIndex = 4
        Me.Label4.Text = "(example: ""Agent form doesn't respond to mouse-click on Main Form"")"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(57, 225)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(389, 30)
        Me.Label5.TabIndex = 5
        Me.Label5.Text = "If the problem is reproducible, please list the steps required to cause it," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "leaving a blank line " & _
    "between steps:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(57, 348)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(367, 15)
        Me.Label6.TabIndex = 6
        Me.Label6.Text = "(example: ""1. Click on Menuabar. 2. Open Agent. 3. Clik Add. 4. ..."")"
        '
        'cmbos
        '
        Me.cmbos.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbos.FormattingEnabled = True
        Me.cmbos.Items.AddRange(New Object() {"Windows XP", "Windows 7", "Windows 8"})
        Me.cmbos.Location = New System.Drawing.Point(60, 81)
        Me.cmbos.Name = "cmbos"
        Me.cmbos.Size = New System.Drawing.Size(146, 23)
        Me.cmbos.TabIndex = 0
        '
        'txtoneliner
        '
        Me.txtoneliner.Location = New System.Drawing.Point(60, 153)
        Me.txtoneliner.Name = "txtoneliner"
        Me.txtoneliner.Size = New System.Drawing.Size(498, 21)
        Me.txtoneliner.TabIndex = 1
        '
        'rtxtrpsteps
        '
        Me.rtxtrpsteps.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtxtrpsteps.Location = New System.Drawing.Point(60, 259)
        Me.rtxtrpsteps.Name = "rtxtrpsteps"
        Me.rtxtrpsteps.Size = New System.Drawing.Size(498, 86)
        Me.rtxtrpsteps.TabIndex = 2
        Me.rtxtrpsteps.Text = ""
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(57, 400)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(525, 30)
        Me.Label7.TabIndex = 10
        Me.Label7.Text = "If the problem is not reproducible (only happened once, or occasionally for no ap" & _
    "parent reason)," & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "please describe the circumstances in which it occurred and t" & _
    "he symptoms observed:"
        '
        'rtxtnrpdetail
        '
        Me.rtxtnrpdetail.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtxtnrpdetail.Location = New System.Drawing.Point(60, 433)
        Me.rtxtnrpdetail.Name = "rtxtnrpdetail"
        Me.rtxtnrpdetail.Size = New System.Drawing.Size(498, 86)
        Me.rtxtnrpdetail.TabIndex = 3
        Me.rtxtnrpdetail.Text = ""
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(57, 522)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(324, 15)
        Me.Label8.TabIndex = 12
        Me.Label8.Text = "(note: it is much harder for us to fix non-reproducible bugs)"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(60, 551)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(36, 15)
        Me.Label9.TabIndex = 13
        Me.Label9.Text = "I feel:"
        '
        'rtxtifeel
        '
        Me.rtxtifeel.ForeColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.rtxtifeel.Location = New System.Drawing.Point(60, 569)
        Me.rtxtifeel.Name = "rtxtifeel"
        Me.rtxtifeel.Size = New System.Drawing.Size(498, 61)
        Me.rtxtifeel.TabIndex = 4
        Me.rtxtifeel.Text = ""
        '
        'btnclose
        '
        Me.btnclose.Location = New System.Drawing.Point(349, 671)
        Me.btnclose.Name = "btnclose"
        Me.btnclose.Size = New System.Drawing.Size(108, 23)
        Me.btnclose.TabIndex = 6
        Me.btnclose.Text = "Close"
        Me.btnclose.UseVisualStyleBackColor = True
        '
        'bwbugreport
        '
        Me.bwbugreport.WorkerReportsProgress = True
        '
        'pbsending
        '
        Me.pbsending.BackgroundImage = Global.REMS.My.Resources.Resources.image_173004
        Me.pbsending.Location = New System.Drawing.Point(208, 671)
        Me.pbsending.Name = "pbsending"
        Me.pbsending.Size = New System.Drawing.Size(27, 27)
        Me.pbsending.TabIndex = 16
        Me.pbsending.TabStop = False
        '
        'report_bug
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(638, 708)
        Me.Controls.Add(Me.pbsending)
        Me.Controls.Add(Me.btnclose)
        Me.Controls.Add(Me.rtxtifeel)
        Me.Controls.Add(Me.Label9)
        Me.Controls.Add(Me.Label8)
        Me.Controls.Add(Me.rtxtnrpdetail)
        Me.Controls.Add(Me.Label7)
        Me.Controls.Add(Me.rtxtrpsteps)
        Me.Controls.Add(Me.txtoneliner)
        Me.Controls.Add(Me.cmbos)
        Me.Controls.Add(Me.Label6)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnsubmit)
        Me.DoubleBuffered = True
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.Name = "report_bug"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Report a Bug"
        CType(Me.pbsending, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents btnsubmit As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents cmbos As System.Windows.Forms.ComboBox
    Friend WithEvents txtoneliner As System.Windows.Forms.TextBox
    Friend WithEvents rtxtrpsteps As System.Windows.Forms.RichTextBox
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents rtxtnrpdetail As System.Windows.Forms.RichTextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents rtxtifeel As System.Windows.Forms.RichTextBox
    Friend WithEvents btnclose As System.Windows.Forms.Button
    Friend WithEvents bwbugreport As System.ComponentModel.BackgroundWorker
    Friend WithEvents pbsending As System.Windows.Forms.PictureBox
End Class
