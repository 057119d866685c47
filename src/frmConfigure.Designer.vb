<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmConfigure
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmConfigure))
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.radOpMode3 = New System.Windows.Forms.RadioButton()
        Me.radOpMode2 = New System.Windows.Forms.RadioButton()
        Me.radOpMode1 = New System.Windows.Forms.RadioButton()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.cmdDone = New System.Windows.Forms.Button()
        Me.cmdCancel = New System.Windows.Forms.Button()
        Me.cmdApply = New System.Windows.Forms.Button()
        Me.cboSliderSegments = New System.Windows.Forms.ComboBox()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.numSliderWindowDelay = New System.Windows.Forms.NumericUpDown()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.cmdRestoreToDefaults = New System.Windows.Forms.Button()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.cboTermChar = New System.Windows.Forms.ComboBox()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.txtAppPath = New System.Windows.Forms.TextBox()
        Me.txtTermChar = New System.Windows.Forms.TextBox()
        Me.txtDelay = New System.Windows.Forms.TextBox()
        Me.txtSegments = New System.Windows.Forms.TextBox()
        Me.txtMode = New System.Windows.Forms.TextBox()
        Me.rtfDefaultHexFile = New System.Windows.Forms.RichTextBox()
        Me.rtfNewHexFile = New System.Windows.Forms.RichTextBox()
        Me.rtfRight = New System.Windows.Forms.RichTextBox()
        Me.rtfLeft = New System.Windows.Forms.RichTextBox()
        Me.lblChecksum = New System.Windows.Forms.Label()
        Me.txtChecksum = New System.Windows.Forms.RichTextBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.numSliderWindowDelay, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.radOpMode3)
        Me.GroupBox1.Controls.Add(Me.radOpMode2)
        Me.GroupBox1.Controls.Add(Me.radOpMode1)
        Me.GroupBox1.Controls.Add(Me.Label22)
        Me.GroupBox1.Controls.Add(Me.Label21)
        Me.GroupBox1.Controls.Add(Me.Label13)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 12)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(862, 170)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Default Mode When Plugged in"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(585, 31)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(45, 13)
        Me.Label5.TabIndex = 10
        Me.Label5.Text = "(default)"
        '
        'radOpMode3
        '
        Me.radOpMode3.AutoSize = True
        Me.radOpMode3.Location = New System.Drawing.Point(14, 119)
        Me.radOpMode3.Name = "radOpMode3"
        Me.radOpMode3.Size = New System.Drawing.Size(61, 17)
        Me.radOpMode3.TabIndex = 241
        Me.radOpMode3.Text = "Mode 3"
        Me.radOpMode3.UseVisualStyleBackColor = True
        '
        'radOpMode2
        '
        Me.radOpMode2.AutoSize = True
        Me.radOpMode2.Location = New System.Drawing.Point(14, 74)
        Me.radOpMode2.Name = "radOpMode2"
        Me.radOpMode2.Size = New System.Drawing.Size(61, 17)
        Me.radOpMode2.TabIndex = 240
        Me.radOpMode2.Text = "Mode 2"
        Me.radOpMode2.UseVisualStyleBackColor = True
        '
        'radOpMode1
        '
        Me.radOpMode1.AutoSize = True
        Me.radOpMode1.Location = New System.Drawing.Point(14, 29)
        Me.radOpMode1.Name = "radOpMode1"
        Me.radOpMode1.Size = New System.Drawing.Size(61, 17)
        Me.radOpMode1.TabIndex = 239
        Me.radOpMode1.Text = "Mode 1"
        Me.radOpMode1.UseVisualStyleBackColor = True
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(80, 119)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(499, 29)
        Me.Label22.TabIndex = 238
        Me.Label22.Text = "Buttons produce keystrokes, 1, 2, 3 && 4. Slider movement produces a keypress onc" & _
    "e stationary:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(left) abcdefghijklmnopqrstuvwxyz[]/;'. (right)"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(80, 74)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(496, 29)
        Me.Label21.TabIndex = 237
        Me.Label21.Text = resources.GetString("Label21.Text")
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(80, 29)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(459, 29)
        Me.Label13.TabIndex = 236
        Me.Label13.Text = "Buttons produce keystrokes, 1, 2, 3 && 4. Slider movement produces continuous key" & _
    "presses:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(left) abcdefghijklmnopqrstuvwxyz[]/;'. (righ" & _
    "t)."
        '
        'cmdDone
        '
        Me.cmdDone.Location = New System.Drawing.Point(799, 466)
        Me.cmdDone.Name = "cmdDone"
        Me.cmdDone.Size = New System.Drawing.Size(75, 23)
        Me.cmdDone.TabIndex = 1
        Me.cmdDone.Text = "Done"
        Me.cmdDone.UseVisualStyleBackColor = True
        '
        'cmdCancel
        '
        Me.cmdCancel.Location = New System.Drawing.Point(637, 466)
        Me.cmdCancel.Name = "cmdCancel"
        Me.cmdCancel.Size = New System.Drawing.Size(75, 23)
        Me.cmdCancel.TabIndex = 2
        Me.cmdCancel.Text = "Cancel"
        Me.cmdCancel.UseVisualStyleBackColor = True
        '
        'cmdApply
        '
        Me.cmdApply.Location = New System.Drawing.Point(718, 466)
        Me.cmdApply.Name = "cmdApply"
        Me.cmdApply.Size = New System.Drawing.Size(75, 23)
        Me.cmdApply.TabIndex = 3
        Me.cmdApply.Text = "Update"
        Me.cmdApply.UseVisualStyleBackColor = True
        '
        'cboSliderSegments
        '
        Me.cboSliderSegments.FormattingEnabled = True
        Me.cboSliderSegments.Location = New System.Drawing.Point(478, 19)
        Me.cboSliderSegments.Name = "cboSliderSegments"
        Me.cboSliderSegments.Size = New System.Drawing.Size(101, 21)
        Me.cboSliderSegments.TabIndex = 4
        Me.cboSliderSegments.Text = "32"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.cboSliderSegments)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 188)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(862, 68)
        Me.GroupBox2.TabIndex = 5
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Slider Segments"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(585, 22)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(60, 13)
        Me.Label4.TabIndex = 9
        Me.Label4.Text = "(32 default)"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(11, 22)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(450, 33)
        Me.Label1.TabIndex = 6
        Me.Label1.Text = "In modes 1 && 3 how many segments should the slider be divided into? Options range" & _
    " between 2 to 32."
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.numSliderWindowDelay)
        Me.GroupBox3.Controls.Add(Me.Label3)
        Me.GroupBox3.Controls.Add(Me.Label2)
        Me.GroupBox3.Location = New System.Drawing.Point(12, 262)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(862, 68)
        Me.GroupBox3.TabIndex = 6
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Slider Window Delay"
        '
        'numSliderWindowDelay
        '
        Me.numSliderWindowDelay.Location = New System.Drawing.Point(478, 22)
        Me.numSliderWindowDelay.Maximum = New Decimal(New Integer() {2000, 0, 0, 0})
        Me.numSliderWindowDelay.Minimum = New Decimal(New Integer() {100, 0, 0, 0})
        Me.numSliderWindowDelay.Name = "numSliderWindowDelay"
        Me.numSliderWindowDelay.Size = New System.Drawing.Size(101, 20)
        Me.numSliderWindowDelay.TabIndex = 9
        Me.numSliderWindowDelay.Value = New Decimal(New Integer() {500, 0, 0, 0})
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(585, 25)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(84, 13)
        Me.Label3.TabIndex = 8
        Me.Label3.Text = "(500 mS default)"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(11, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(450, 40)
        Me.Label2.TabIndex = 0
        Me.Label2.Text = "In modes 2 && 3 how long in milliseconds (mS) should the slider be stationary bef" & _
    "ore the current position is reported? Delays can range between 100 and 2000 mS."
        '
        'cmdRestoreToDefaults
        '
        Me.cmdRestoreToDefaults.Location = New System.Drawing.Point(12, 466)
        Me.cmdRestoreToDefaults.Name = "cmdRestoreToDefaults"
        Me.cmdRestoreToDefaults.Size = New System.Drawing.Size(156, 23)
        Me.cmdRestoreToDefaults.TabIndex = 7
        Me.cmdRestoreToDefaults.Text = "Restore To Defaults"
        Me.cmdRestoreToDefaults.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.cboTermChar)
        Me.GroupBox4.Controls.Add(Me.Label6)
        Me.GroupBox4.Controls.Add(Me.Label7)
        Me.GroupBox4.Location = New System.Drawing.Point(12, 336)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(862, 68)
        Me.GroupBox4.TabIndex = 9
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Slider Terminating Character in Mode 2"
        '
        'cboTermChar
        '
        Me.cboTermChar.FormattingEnabled = True
        Me.cboTermChar.Location = New System.Drawing.Point(478, 25)
        Me.cboTermChar.Name = "cboTermChar"
        Me.cboTermChar.Size = New System.Drawing.Size(101, 21)
        Me.cboTermChar.TabIndex = 10
        Me.cboTermChar.Text = "CR"
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(585, 25)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(206, 13)
        Me.Label6.TabIndex = 8
        Me.Label6.Text = "(CR default), i.e. a new line in a text editor."
        '
        'Label7
        '
        Me.Label7.Location = New System.Drawing.Point(11, 28)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(450, 18)
        Me.Label7.TabIndex = 0
        Me.Label7.Text = "In mode 2 what character should be sent after the 4 digit slider location has bee" & _
    "n typed?"
        '
        'txtAppPath
        '
        Me.txtAppPath.Location = New System.Drawing.Point(905, 435)
        Me.txtAppPath.Name = "txtAppPath"
        Me.txtAppPath.Size = New System.Drawing.Size(332, 20)
        Me.txtAppPath.TabIndex = 31
        '
        'txtTermChar
        '
        Me.txtTermChar.Location = New System.Drawing.Point(1093, 400)
        Me.txtTermChar.Name = "txtTermChar"
        Me.txtTermChar.Size = New System.Drawing.Size(43, 20)
        Me.txtTermChar.TabIndex = 30
        '
        'txtDelay
        '
        Me.txtDelay.Location = New System.Drawing.Point(1029, 400)
        Me.txtDelay.Name = "txtDelay"
        Me.txtDelay.Size = New System.Drawing.Size(43, 20)
        Me.txtDelay.TabIndex = 29
        '
        'txtSegments
        '
        Me.txtSegments.Location = New System.Drawing.Point(965, 400)
        Me.txtSegments.Name = "txtSegments"
        Me.txtSegments.Size = New System.Drawing.Size(43, 20)
        Me.txtSegments.TabIndex = 28
        '
        'txtMode
        '
        Me.txtMode.Location = New System.Drawing.Point(905, 400)
        Me.txtMode.Name = "txtMode"
        Me.txtMode.Size = New System.Drawing.Size(43, 20)
        Me.txtMode.TabIndex = 27
        '
        'rtfDefaultHexFile
        '
        Me.rtfDefaultHexFile.Location = New System.Drawing.Point(905, 330)
        Me.rtfDefaultHexFile.Name = "rtfDefaultHexFile"
        Me.rtfDefaultHexFile.Size = New System.Drawing.Size(335, 51)
        Me.rtfDefaultHexFile.TabIndex = 26
        Me.rtfDefaultHexFile.Text = ""
        '
        'rtfNewHexFile
        '
        Me.rtfNewHexFile.Location = New System.Drawing.Point(902, 265)
        Me.rtfNewHexFile.Name = "rtfNewHexFile"
        Me.rtfNewHexFile.Size = New System.Drawing.Size(335, 51)
        Me.rtfNewHexFile.TabIndex = 25
        Me.rtfNewHexFile.Text = ""
        '
        'rtfRight
        '
        Me.rtfRight.Location = New System.Drawing.Point(902, 194)
        Me.rtfRight.Name = "rtfRight"
        Me.rtfRight.Size = New System.Drawing.Size(335, 51)
        Me.rtfRight.TabIndex = 24
        Me.rtfRight.Text = ""
        '
        'rtfLeft
        '
        Me.rtfLeft.Location = New System.Drawing.Point(902, 126)
        Me.rtfLeft.Name = "rtfLeft"
        Me.rtfLeft.Size = New System.Drawing.Size(335, 51)
        Me.rtfLeft.TabIndex = 23
        Me.rtfLeft.Text = ""
        '
        'lblChecksum
        '
        Me.lblChecksum.AutoSize = True
        Me.lblChecksum.Location = New System.Drawing.Point(902, 22)
        Me.lblChecksum.Name = "lblChecksum"
        Me.lblChecksum.Size = New System.Drawing.Size(0, 13)
        Me.lblChecksum.TabIndex = 22
        '
        'txtChecksum
        '
        Me.txtChecksum.Location = New System.Drawing.Point(902, 52)
        Me.txtChecksum.Name = "txtChecksum"
        Me.txtChecksum.Size = New System.Drawing.Size(335, 51)
        Me.txtChecksum.TabIndex = 21
        Me.txtChecksum.Text = ""
        '
        'frmConfigure
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(886, 499)
        Me.Controls.Add(Me.txtAppPath)
        Me.Controls.Add(Me.txtTermChar)
        Me.Controls.Add(Me.txtDelay)
        Me.Controls.Add(Me.txtSegments)
        Me.Controls.Add(Me.txtMode)
        Me.Controls.Add(Me.rtfDefaultHexFile)
        Me.Controls.Add(Me.rtfNewHexFile)
        Me.Controls.Add(Me.rtfRight)
        Me.Controls.Add(Me.rtfLeft)
        Me.Controls.Add(Me.lblChecksum)
        Me.Controls.Add(Me.txtChecksum)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.cmdRestoreToDefaults)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.cmdApply)
        Me.Controls.Add(Me.cmdCancel)
        Me.Controls.Add(Me.cmdDone)
        Me.Controls.Add(Me.GroupBox1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmConfigure"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Tag = "Was 902, 540"
        Me.Text = "Startup Options"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.numSliderWindowDelay, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents radOpMode3 As System.Windows.Forms.RadioButton
    Friend WithEvents radOpMode2 As System.Windows.Forms.RadioButton
    Friend WithEvents radOpMode1 As System.Windows.Forms.RadioButton
    Friend WithEvents cmdDone As System.Windows.Forms.Button
    Friend WithEvents cmdCancel As System.Windows.Forms.Button
    Friend WithEvents cmdApply As System.Windows.Forms.Button
    Friend WithEvents cboSliderSegments As System.Windows.Forms.ComboBox
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cmdRestoreToDefaults As System.Windows.Forms.Button
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents cboTermChar As System.Windows.Forms.ComboBox
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents numSliderWindowDelay As System.Windows.Forms.NumericUpDown
    Friend WithEvents txtAppPath As System.Windows.Forms.TextBox
    Friend WithEvents txtTermChar As System.Windows.Forms.TextBox
    Friend WithEvents txtDelay As System.Windows.Forms.TextBox
    Friend WithEvents txtSegments As System.Windows.Forms.TextBox
    Friend WithEvents txtMode As System.Windows.Forms.TextBox
    Friend WithEvents rtfDefaultHexFile As System.Windows.Forms.RichTextBox
    Friend WithEvents rtfNewHexFile As System.Windows.Forms.RichTextBox
    Friend WithEvents rtfRight As System.Windows.Forms.RichTextBox
    Friend WithEvents rtfLeft As System.Windows.Forms.RichTextBox
    Friend WithEvents lblChecksum As System.Windows.Forms.Label
    Friend WithEvents txtChecksum As System.Windows.Forms.RichTextBox
End Class
