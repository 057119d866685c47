Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.ledTTLBut1 = New NationalInstruments.UI.WindowsForms.Led()
        Me.txtKeyBoardHID = New System.Windows.Forms.TextBox()
        Me.Label82 = New System.Windows.Forms.Label()
        Me.grpKeyboard = New System.Windows.Forms.GroupBox()
        Me.Button105 = New System.Windows.Forms.Button()
        Me.Button104 = New System.Windows.Forms.Button()
        Me.Button103 = New System.Windows.Forms.Button()
        Me.Button102 = New System.Windows.Forms.Button()
        Me.Button101 = New System.Windows.Forms.Button()
        Me.Button100 = New System.Windows.Forms.Button()
        Me.Button99 = New System.Windows.Forms.Button()
        Me.Button98 = New System.Windows.Forms.Button()
        Me.Button97 = New System.Windows.Forms.Button()
        Me.Button96 = New System.Windows.Forms.Button()
        Me.Button95 = New System.Windows.Forms.Button()
        Me.Button94 = New System.Windows.Forms.Button()
        Me.Button93 = New System.Windows.Forms.Button()
        Me.Button92 = New System.Windows.Forms.Button()
        Me.Button91 = New System.Windows.Forms.Button()
        Me.Button90 = New System.Windows.Forms.Button()
        Me.Button89 = New System.Windows.Forms.Button()
        Me.Button88 = New System.Windows.Forms.Button()
        Me.Button87 = New System.Windows.Forms.Button()
        Me.lblKey = New System.Windows.Forms.Label()
        Me.Button86 = New System.Windows.Forms.Button()
        Me.Button85 = New System.Windows.Forms.Button()
        Me.Button84 = New System.Windows.Forms.Button()
        Me.Button83 = New System.Windows.Forms.Button()
        Me.Button82 = New System.Windows.Forms.Button()
        Me.Button81 = New System.Windows.Forms.Button()
        Me.Button80 = New System.Windows.Forms.Button()
        Me.Button79 = New System.Windows.Forms.Button()
        Me.Button78 = New System.Windows.Forms.Button()
        Me.Button77 = New System.Windows.Forms.Button()
        Me.Button76 = New System.Windows.Forms.Button()
        Me.Button75 = New System.Windows.Forms.Button()
        Me.Button74 = New System.Windows.Forms.Button()
        Me.Button73 = New System.Windows.Forms.Button()
        Me.Button72 = New System.Windows.Forms.Button()
        Me.Button71 = New System.Windows.Forms.Button()
        Me.Button70 = New System.Windows.Forms.Button()
        Me.Button69 = New System.Windows.Forms.Button()
        Me.Button68 = New System.Windows.Forms.Button()
        Me.Button67 = New System.Windows.Forms.Button()
        Me.Button66 = New System.Windows.Forms.Button()
        Me.Button65 = New System.Windows.Forms.Button()
        Me.Button64 = New System.Windows.Forms.Button()
        Me.Button63 = New System.Windows.Forms.Button()
        Me.Button62 = New System.Windows.Forms.Button()
        Me.Button61 = New System.Windows.Forms.Button()
        Me.Button60 = New System.Windows.Forms.Button()
        Me.Button59 = New System.Windows.Forms.Button()
        Me.Button58 = New System.Windows.Forms.Button()
        Me.Button57 = New System.Windows.Forms.Button()
        Me.Button56 = New System.Windows.Forms.Button()
        Me.Button55 = New System.Windows.Forms.Button()
        Me.Button54 = New System.Windows.Forms.Button()
        Me.Button53 = New System.Windows.Forms.Button()
        Me.Button52 = New System.Windows.Forms.Button()
        Me.Button51 = New System.Windows.Forms.Button()
        Me.Button50 = New System.Windows.Forms.Button()
        Me.Button49 = New System.Windows.Forms.Button()
        Me.Button48 = New System.Windows.Forms.Button()
        Me.Button47 = New System.Windows.Forms.Button()
        Me.Button46 = New System.Windows.Forms.Button()
        Me.Button45 = New System.Windows.Forms.Button()
        Me.Button44 = New System.Windows.Forms.Button()
        Me.Button43 = New System.Windows.Forms.Button()
        Me.Button42 = New System.Windows.Forms.Button()
        Me.Button41 = New System.Windows.Forms.Button()
        Me.Button40 = New System.Windows.Forms.Button()
        Me.Button39 = New System.Windows.Forms.Button()
        Me.Button38 = New System.Windows.Forms.Button()
        Me.Button37 = New System.Windows.Forms.Button()
        Me.Button36 = New System.Windows.Forms.Button()
        Me.Button35 = New System.Windows.Forms.Button()
        Me.Button34 = New System.Windows.Forms.Button()
        Me.Button33 = New System.Windows.Forms.Button()
        Me.Button32 = New System.Windows.Forms.Button()
        Me.Button31 = New System.Windows.Forms.Button()
        Me.Button30 = New System.Windows.Forms.Button()
        Me.Button29 = New System.Windows.Forms.Button()
        Me.Button28 = New System.Windows.Forms.Button()
        Me.Button27 = New System.Windows.Forms.Button()
        Me.Button26 = New System.Windows.Forms.Button()
        Me.Button25 = New System.Windows.Forms.Button()
        Me.Button24 = New System.Windows.Forms.Button()
        Me.Button23 = New System.Windows.Forms.Button()
        Me.Button22 = New System.Windows.Forms.Button()
        Me.Button21 = New System.Windows.Forms.Button()
        Me.Button20 = New System.Windows.Forms.Button()
        Me.Button19 = New System.Windows.Forms.Button()
        Me.Button18 = New System.Windows.Forms.Button()
        Me.Button17 = New System.Windows.Forms.Button()
        Me.Button16 = New System.Windows.Forms.Button()
        Me.Button15 = New System.Windows.Forms.Button()
        Me.Button14 = New System.Windows.Forms.Button()
        Me.Button13 = New System.Windows.Forms.Button()
        Me.Button12 = New System.Windows.Forms.Button()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Button106 = New System.Windows.Forms.Button()
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ExitToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ViewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.KeyboardHIDPreviewToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.ConfigureToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutHardwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutSoftwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.DEBUGToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tmrSliderKeyDown = New System.Windows.Forms.Timer(Me.components)
        Me.lblInstructions = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.cmdCurrentSliderPosReport = New System.Windows.Forms.Button()
        Me.grpSliderTTL = New System.Windows.Forms.GroupBox()
        Me.ledTTLSli1 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.ledTTLSli2 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.ledTTLSli3 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.ledTTLSli4 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.ledTTLSli5 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.ledTTLIn1 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.ledTTLIn2 = New NationalInstruments.UI.WindowsForms.Led()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.label999 = New System.Windows.Forms.Label()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.grpTTLOut = New System.Windows.Forms.GroupBox()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.lblBut4 = New System.Windows.Forms.Label()
        Me.lblBut3 = New System.Windows.Forms.Label()
        Me.lblBut2 = New System.Windows.Forms.Label()
        Me.lblBut1 = New System.Windows.Forms.Label()
        Me.ledTTLBut4 = New NationalInstruments.UI.WindowsForms.Led()
        Me.ledTTLBut3 = New NationalInstruments.UI.WindowsForms.Led()
        Me.ledTTLBut2 = New NationalInstruments.UI.WindowsForms.Led()
        Me.grpMode3 = New System.Windows.Forms.GroupBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.ledMode3Active = New NationalInstruments.UI.WindowsForms.Led()
        Me.grpMode2 = New System.Windows.Forms.GroupBox()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.ledMode2Active = New NationalInstruments.UI.WindowsForms.Led()
        Me.grpMode1 = New System.Windows.Forms.GroupBox()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.ledMode1Active = New NationalInstruments.UI.WindowsForms.Led()
        Me.grpResponsePad = New System.Windows.Forms.GroupBox()
        Me.lblSliderPosition = New System.Windows.Forms.Label()
        Me.lblSliderValue = New System.Windows.Forms.Label()
        Me.sliSlider = New NationalInstruments.UI.WindowsForms.Slide()
        Me.swiButton1 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.swiButton2 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.swiButton3 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.swiButton4 = New NationalInstruments.UI.WindowsForms.Switch()
        Me.lblCurrentKey = New System.Windows.Forms.Label()
        Me.tmrStartup = New System.Windows.Forms.Timer(Me.components)
        CType(Me.ledTTLBut1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpKeyboard.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.grpSliderTTL.SuspendLayout()
        CType(Me.ledTTLSli1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledTTLSli2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledTTLSli3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledTTLSli4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledTTLSli5, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledTTLIn1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledTTLIn2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpTTLOut.SuspendLayout()
        CType(Me.ledTTLBut4, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledTTLBut3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ledTTLBut2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMode3.SuspendLayout()
        CType(Me.ledMode3Active, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMode2.SuspendLayout()
        CType(Me.ledMode2Active, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpMode1.SuspendLayout()
        CType(Me.ledMode1Active, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.grpResponsePad.SuspendLayout()
        CType(Me.sliSlider, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swiButton1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swiButton2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swiButton3, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.swiButton4, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ledTTLBut1
        '
        Me.ledTTLBut1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLBut1.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLBut1.Location = New System.Drawing.Point(150, 47)
        Me.ledTTLBut1.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLBut1.Name = "ledTTLBut1"
        Me.ledTTLBut1.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLBut1.OnColor = System.Drawing.Color.Red
        Me.ledTTLBut1.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLBut1.TabIndex = 183
        '
        'txtKeyBoardHID
        '
        Me.txtKeyBoardHID.Location = New System.Drawing.Point(991, 60)
        Me.txtKeyBoardHID.Multiline = True
        Me.txtKeyBoardHID.Name = "txtKeyBoardHID"
        Me.txtKeyBoardHID.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.txtKeyBoardHID.Size = New System.Drawing.Size(350, 521)
        Me.txtKeyBoardHID.TabIndex = 0
        '
        'Label82
        '
        Me.Label82.ForeColor = System.Drawing.SystemColors.ControlText
        Me.Label82.Location = New System.Drawing.Point(989, 40)
        Me.Label82.Name = "Label82"
        Me.Label82.Size = New System.Drawing.Size(150, 17)
        Me.Label82.TabIndex = 230
        Me.Label82.Text = "Keyboard HID preview"
        '
        'grpKeyboard
        '
        Me.grpKeyboard.BackColor = System.Drawing.Color.DimGray
        Me.grpKeyboard.Controls.Add(Me.Button105)
        Me.grpKeyboard.Controls.Add(Me.Button104)
        Me.grpKeyboard.Controls.Add(Me.Button103)
        Me.grpKeyboard.Controls.Add(Me.Button102)
        Me.grpKeyboard.Controls.Add(Me.Button101)
        Me.grpKeyboard.Controls.Add(Me.Button100)
        Me.grpKeyboard.Controls.Add(Me.Button99)
        Me.grpKeyboard.Controls.Add(Me.Button98)
        Me.grpKeyboard.Controls.Add(Me.Button97)
        Me.grpKeyboard.Controls.Add(Me.Button96)
        Me.grpKeyboard.Controls.Add(Me.Button95)
        Me.grpKeyboard.Controls.Add(Me.Button94)
        Me.grpKeyboard.Controls.Add(Me.Button93)
        Me.grpKeyboard.Controls.Add(Me.Button92)
        Me.grpKeyboard.Controls.Add(Me.Button91)
        Me.grpKeyboard.Controls.Add(Me.Button90)
        Me.grpKeyboard.Controls.Add(Me.Button89)
        Me.grpKeyboard.Controls.Add(Me.Button88)
        Me.grpKeyboard.Controls.Add(Me.Button87)
        Me.grpKeyboard.Controls.Add(Me.lblKey)
        Me.grpKeyboard.Controls.Add(Me.Button86)
        Me.grpKeyboard.Controls.Add(Me.Button85)
        Me.grpKeyboard.Controls.Add(Me.Button84)
        Me.grpKeyboard.Controls.Add(Me.Button83)
        Me.grpKeyboard.Controls.Add(Me.Button82)
        Me.grpKeyboard.Controls.Add(Me.Button81)
        Me.grpKeyboard.Controls.Add(Me.Button80)
        Me.grpKeyboard.Controls.Add(Me.Button79)
        Me.grpKeyboard.Controls.Add(Me.Button78)
        Me.grpKeyboard.Controls.Add(Me.Button77)
        Me.grpKeyboard.Controls.Add(Me.Button76)
        Me.grpKeyboard.Controls.Add(Me.Button75)
        Me.grpKeyboard.Controls.Add(Me.Button74)
        Me.grpKeyboard.Controls.Add(Me.Button73)
        Me.grpKeyboard.Controls.Add(Me.Button72)
        Me.grpKeyboard.Controls.Add(Me.Button71)
        Me.grpKeyboard.Controls.Add(Me.Button70)
        Me.grpKeyboard.Controls.Add(Me.Button69)
        Me.grpKeyboard.Controls.Add(Me.Button68)
        Me.grpKeyboard.Controls.Add(Me.Button67)
        Me.grpKeyboard.Controls.Add(Me.Button66)
        Me.grpKeyboard.Controls.Add(Me.Button65)
        Me.grpKeyboard.Controls.Add(Me.Button64)
        Me.grpKeyboard.Controls.Add(Me.Button63)
        Me.grpKeyboard.Controls.Add(Me.Button62)
        Me.grpKeyboard.Controls.Add(Me.Button61)
        Me.grpKeyboard.Controls.Add(Me.Button60)
        Me.grpKeyboard.Controls.Add(Me.Button59)
        Me.grpKeyboard.Controls.Add(Me.Button58)
        Me.grpKeyboard.Controls.Add(Me.Button57)
        Me.grpKeyboard.Controls.Add(Me.Button56)
        Me.grpKeyboard.Controls.Add(Me.Button55)
        Me.grpKeyboard.Controls.Add(Me.Button54)
        Me.grpKeyboard.Controls.Add(Me.Button53)
        Me.grpKeyboard.Controls.Add(Me.Button52)
        Me.grpKeyboard.Controls.Add(Me.Button51)
        Me.grpKeyboard.Controls.Add(Me.Button50)
        Me.grpKeyboard.Controls.Add(Me.Button49)
        Me.grpKeyboard.Controls.Add(Me.Button48)
        Me.grpKeyboard.Controls.Add(Me.Button47)
        Me.grpKeyboard.Controls.Add(Me.Button46)
        Me.grpKeyboard.Controls.Add(Me.Button45)
        Me.grpKeyboard.Controls.Add(Me.Button44)
        Me.grpKeyboard.Controls.Add(Me.Button43)
        Me.grpKeyboard.Controls.Add(Me.Button42)
        Me.grpKeyboard.Controls.Add(Me.Button41)
        Me.grpKeyboard.Controls.Add(Me.Button40)
        Me.grpKeyboard.Controls.Add(Me.Button39)
        Me.grpKeyboard.Controls.Add(Me.Button38)
        Me.grpKeyboard.Controls.Add(Me.Button37)
        Me.grpKeyboard.Controls.Add(Me.Button36)
        Me.grpKeyboard.Controls.Add(Me.Button35)
        Me.grpKeyboard.Controls.Add(Me.Button34)
        Me.grpKeyboard.Controls.Add(Me.Button33)
        Me.grpKeyboard.Controls.Add(Me.Button32)
        Me.grpKeyboard.Controls.Add(Me.Button31)
        Me.grpKeyboard.Controls.Add(Me.Button30)
        Me.grpKeyboard.Controls.Add(Me.Button29)
        Me.grpKeyboard.Controls.Add(Me.Button28)
        Me.grpKeyboard.Controls.Add(Me.Button27)
        Me.grpKeyboard.Controls.Add(Me.Button26)
        Me.grpKeyboard.Controls.Add(Me.Button25)
        Me.grpKeyboard.Controls.Add(Me.Button24)
        Me.grpKeyboard.Controls.Add(Me.Button23)
        Me.grpKeyboard.Controls.Add(Me.Button22)
        Me.grpKeyboard.Controls.Add(Me.Button21)
        Me.grpKeyboard.Controls.Add(Me.Button20)
        Me.grpKeyboard.Controls.Add(Me.Button19)
        Me.grpKeyboard.Controls.Add(Me.Button18)
        Me.grpKeyboard.Controls.Add(Me.Button17)
        Me.grpKeyboard.Controls.Add(Me.Button16)
        Me.grpKeyboard.Controls.Add(Me.Button15)
        Me.grpKeyboard.Controls.Add(Me.Button14)
        Me.grpKeyboard.Controls.Add(Me.Button13)
        Me.grpKeyboard.Controls.Add(Me.Button12)
        Me.grpKeyboard.Controls.Add(Me.Button11)
        Me.grpKeyboard.Controls.Add(Me.Button10)
        Me.grpKeyboard.Controls.Add(Me.Button9)
        Me.grpKeyboard.Controls.Add(Me.Button8)
        Me.grpKeyboard.Controls.Add(Me.Button7)
        Me.grpKeyboard.Controls.Add(Me.Button6)
        Me.grpKeyboard.Controls.Add(Me.Button5)
        Me.grpKeyboard.Controls.Add(Me.Button4)
        Me.grpKeyboard.Controls.Add(Me.Button3)
        Me.grpKeyboard.Controls.Add(Me.Button2)
        Me.grpKeyboard.Controls.Add(Me.Button106)
        Me.grpKeyboard.Location = New System.Drawing.Point(991, 587)
        Me.grpKeyboard.Name = "grpKeyboard"
        Me.grpKeyboard.Size = New System.Drawing.Size(352, 130)
        Me.grpKeyboard.TabIndex = 229
        Me.grpKeyboard.TabStop = False
        '
        'Button105
        '
        Me.Button105.Location = New System.Drawing.Point(40, 80)
        Me.Button105.Name = "Button105"
        Me.Button105.Size = New System.Drawing.Size(20, 20)
        Me.Button105.TabIndex = 140
        Me.Button105.Text = "\"
        Me.Button105.UseVisualStyleBackColor = True
        '
        'Button104
        '
        Me.Button104.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button104.Location = New System.Drawing.Point(316, 36)
        Me.Button104.Name = "Button104"
        Me.Button104.Size = New System.Drawing.Size(28, 42)
        Me.Button104.TabIndex = 139
        Me.Button104.Text = "Ret"
        Me.Button104.UseVisualStyleBackColor = True
        '
        'Button103
        '
        Me.Button103.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button103.Location = New System.Drawing.Point(462, 278)
        Me.Button103.Name = "Button103"
        Me.Button103.Size = New System.Drawing.Size(20, 20)
        Me.Button103.TabIndex = 138
        Me.Button103.Text = "."
        Me.Button103.UseVisualStyleBackColor = True
        '
        'Button102
        '
        Me.Button102.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button102.Location = New System.Drawing.Point(483, 256)
        Me.Button102.Name = "Button102"
        Me.Button102.Size = New System.Drawing.Size(20, 42)
        Me.Button102.TabIndex = 137
        Me.Button102.Text = "E"
        Me.Button102.UseVisualStyleBackColor = True
        '
        'Button101
        '
        Me.Button101.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button101.Location = New System.Drawing.Point(483, 212)
        Me.Button101.Name = "Button101"
        Me.Button101.Size = New System.Drawing.Size(20, 42)
        Me.Button101.TabIndex = 136
        Me.Button101.Text = "+"
        Me.Button101.UseVisualStyleBackColor = True
        '
        'Button100
        '
        Me.Button100.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button100.Location = New System.Drawing.Point(483, 190)
        Me.Button100.Name = "Button100"
        Me.Button100.Size = New System.Drawing.Size(20, 20)
        Me.Button100.TabIndex = 135
        Me.Button100.Text = "-"
        Me.Button100.UseVisualStyleBackColor = True
        '
        'Button99
        '
        Me.Button99.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button99.Location = New System.Drawing.Point(462, 190)
        Me.Button99.Name = "Button99"
        Me.Button99.Size = New System.Drawing.Size(20, 20)
        Me.Button99.TabIndex = 134
        Me.Button99.Text = "*"
        Me.Button99.UseVisualStyleBackColor = True
        '
        'Button98
        '
        Me.Button98.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button98.Location = New System.Drawing.Point(441, 190)
        Me.Button98.Name = "Button98"
        Me.Button98.Size = New System.Drawing.Size(20, 20)
        Me.Button98.TabIndex = 133
        Me.Button98.Text = "/"
        Me.Button98.UseVisualStyleBackColor = True
        '
        'Button97
        '
        Me.Button97.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button97.Location = New System.Drawing.Point(419, 190)
        Me.Button97.Name = "Button97"
        Me.Button97.Size = New System.Drawing.Size(20, 20)
        Me.Button97.TabIndex = 132
        Me.Button97.Text = "N"
        Me.Button97.UseVisualStyleBackColor = True
        '
        'Button96
        '
        Me.Button96.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button96.Location = New System.Drawing.Point(394, 279)
        Me.Button96.Name = "Button96"
        Me.Button96.Size = New System.Drawing.Size(20, 20)
        Me.Button96.TabIndex = 131
        Me.Button96.Text = "R"
        Me.Button96.UseVisualStyleBackColor = True
        '
        'Button95
        '
        Me.Button95.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button95.Location = New System.Drawing.Point(372, 279)
        Me.Button95.Name = "Button95"
        Me.Button95.Size = New System.Drawing.Size(20, 20)
        Me.Button95.TabIndex = 130
        Me.Button95.Text = "D"
        Me.Button95.UseVisualStyleBackColor = True
        '
        'Button94
        '
        Me.Button94.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button94.Location = New System.Drawing.Point(350, 279)
        Me.Button94.Name = "Button94"
        Me.Button94.Size = New System.Drawing.Size(20, 20)
        Me.Button94.TabIndex = 129
        Me.Button94.Text = "L"
        Me.Button94.UseVisualStyleBackColor = True
        '
        'Button93
        '
        Me.Button93.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button93.Location = New System.Drawing.Point(372, 257)
        Me.Button93.Name = "Button93"
        Me.Button93.Size = New System.Drawing.Size(20, 20)
        Me.Button93.TabIndex = 128
        Me.Button93.Text = "U"
        Me.Button93.UseVisualStyleBackColor = True
        '
        'Button92
        '
        Me.Button92.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button92.Location = New System.Drawing.Point(394, 212)
        Me.Button92.Name = "Button92"
        Me.Button92.Size = New System.Drawing.Size(20, 20)
        Me.Button92.TabIndex = 127
        Me.Button92.Text = "D"
        Me.Button92.UseVisualStyleBackColor = True
        '
        'Button91
        '
        Me.Button91.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button91.Location = New System.Drawing.Point(372, 212)
        Me.Button91.Name = "Button91"
        Me.Button91.Size = New System.Drawing.Size(20, 20)
        Me.Button91.TabIndex = 126
        Me.Button91.Text = "E"
        Me.Button91.UseVisualStyleBackColor = True
        '
        'Button90
        '
        Me.Button90.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button90.Location = New System.Drawing.Point(350, 212)
        Me.Button90.Name = "Button90"
        Me.Button90.Size = New System.Drawing.Size(20, 20)
        Me.Button90.TabIndex = 125
        Me.Button90.Text = "D"
        Me.Button90.UseVisualStyleBackColor = True
        '
        'Button89
        '
        Me.Button89.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button89.Location = New System.Drawing.Point(394, 190)
        Me.Button89.Name = "Button89"
        Me.Button89.Size = New System.Drawing.Size(20, 20)
        Me.Button89.TabIndex = 124
        Me.Button89.Text = "U"
        Me.Button89.UseVisualStyleBackColor = True
        '
        'Button88
        '
        Me.Button88.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button88.Location = New System.Drawing.Point(372, 190)
        Me.Button88.Name = "Button88"
        Me.Button88.Size = New System.Drawing.Size(20, 20)
        Me.Button88.TabIndex = 123
        Me.Button88.Text = "H"
        Me.Button88.UseVisualStyleBackColor = True
        '
        'Button87
        '
        Me.Button87.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button87.Location = New System.Drawing.Point(350, 190)
        Me.Button87.Name = "Button87"
        Me.Button87.Size = New System.Drawing.Size(20, 20)
        Me.Button87.TabIndex = 122
        Me.Button87.Text = "In"
        Me.Button87.UseVisualStyleBackColor = True
        '
        'lblKey
        '
        Me.lblKey.AutoSize = True
        Me.lblKey.BackColor = System.Drawing.SystemColors.Control
        Me.lblKey.Location = New System.Drawing.Point(478, 169)
        Me.lblKey.Name = "lblKey"
        Me.lblKey.Size = New System.Drawing.Size(25, 13)
        Me.lblKey.TabIndex = 52
        Me.lblKey.Text = "000"
        Me.lblKey.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Button86
        '
        Me.Button86.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button86.Location = New System.Drawing.Point(72, 103)
        Me.Button86.Name = "Button86"
        Me.Button86.Size = New System.Drawing.Size(30, 20)
        Me.Button86.TabIndex = 121
        Me.Button86.Text = "AG"
        Me.Button86.UseVisualStyleBackColor = True
        '
        'Button85
        '
        Me.Button85.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button85.Location = New System.Drawing.Point(37, 103)
        Me.Button85.Name = "Button85"
        Me.Button85.Size = New System.Drawing.Size(34, 20)
        Me.Button85.TabIndex = 120
        Me.Button85.Text = "LW"
        Me.Button85.UseVisualStyleBackColor = True
        '
        'Button84
        '
        Me.Button84.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button84.Location = New System.Drawing.Point(6, 103)
        Me.Button84.Name = "Button84"
        Me.Button84.Size = New System.Drawing.Size(30, 20)
        Me.Button84.TabIndex = 119
        Me.Button84.Text = "LC"
        Me.Button84.UseVisualStyleBackColor = True
        '
        'Button83
        '
        Me.Button83.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button83.Location = New System.Drawing.Point(6, 81)
        Me.Button83.Name = "Button83"
        Me.Button83.Size = New System.Drawing.Size(30, 20)
        Me.Button83.TabIndex = 118
        Me.Button83.Text = "LS"
        Me.Button83.UseVisualStyleBackColor = True
        '
        'Button82
        '
        Me.Button82.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button82.Location = New System.Drawing.Point(6, 57)
        Me.Button82.Name = "Button82"
        Me.Button82.Size = New System.Drawing.Size(38, 20)
        Me.Button82.TabIndex = 117
        Me.Button82.Text = "Caps"
        Me.Button82.UseVisualStyleBackColor = True
        '
        'Button81
        '
        Me.Button81.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button81.Location = New System.Drawing.Point(6, 36)
        Me.Button81.Name = "Button81"
        Me.Button81.Size = New System.Drawing.Size(30, 20)
        Me.Button81.TabIndex = 116
        Me.Button81.Text = "Tab"
        Me.Button81.UseVisualStyleBackColor = True
        '
        'Button80
        '
        Me.Button80.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button80.Location = New System.Drawing.Point(394, 167)
        Me.Button80.Name = "Button80"
        Me.Button80.Size = New System.Drawing.Size(20, 20)
        Me.Button80.TabIndex = 115
        Me.Button80.Text = "Br"
        Me.Button80.UseVisualStyleBackColor = True
        '
        'Button79
        '
        Me.Button79.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button79.Location = New System.Drawing.Point(372, 167)
        Me.Button79.Name = "Button79"
        Me.Button79.Size = New System.Drawing.Size(20, 20)
        Me.Button79.TabIndex = 114
        Me.Button79.Text = "Sl"
        Me.Button79.UseVisualStyleBackColor = True
        '
        'Button78
        '
        Me.Button78.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button78.Location = New System.Drawing.Point(350, 167)
        Me.Button78.Name = "Button78"
        Me.Button78.Size = New System.Drawing.Size(20, 20)
        Me.Button78.TabIndex = 113
        Me.Button78.Text = "P"
        Me.Button78.UseVisualStyleBackColor = True
        '
        'Button77
        '
        Me.Button77.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button77.Location = New System.Drawing.Point(319, 167)
        Me.Button77.Name = "Button77"
        Me.Button77.Size = New System.Drawing.Size(25, 20)
        Me.Button77.TabIndex = 112
        Me.Button77.Text = "F12"
        Me.Button77.UseVisualStyleBackColor = True
        '
        'Button76
        '
        Me.Button76.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button76.Location = New System.Drawing.Point(294, 167)
        Me.Button76.Name = "Button76"
        Me.Button76.Size = New System.Drawing.Size(25, 20)
        Me.Button76.TabIndex = 111
        Me.Button76.Text = "F11"
        Me.Button76.UseVisualStyleBackColor = True
        '
        'Button75
        '
        Me.Button75.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button75.Location = New System.Drawing.Point(268, 167)
        Me.Button75.Name = "Button75"
        Me.Button75.Size = New System.Drawing.Size(25, 20)
        Me.Button75.TabIndex = 110
        Me.Button75.Text = "F10"
        Me.Button75.UseVisualStyleBackColor = True
        '
        'Button74
        '
        Me.Button74.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button74.Location = New System.Drawing.Point(246, 167)
        Me.Button74.Name = "Button74"
        Me.Button74.Size = New System.Drawing.Size(20, 20)
        Me.Button74.TabIndex = 109
        Me.Button74.Text = "F9"
        Me.Button74.UseVisualStyleBackColor = True
        '
        'Button73
        '
        Me.Button73.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button73.Location = New System.Drawing.Point(205, 167)
        Me.Button73.Name = "Button73"
        Me.Button73.Size = New System.Drawing.Size(20, 20)
        Me.Button73.TabIndex = 108
        Me.Button73.Text = "F8"
        Me.Button73.UseVisualStyleBackColor = True
        '
        'Button72
        '
        Me.Button72.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button72.Location = New System.Drawing.Point(183, 167)
        Me.Button72.Name = "Button72"
        Me.Button72.Size = New System.Drawing.Size(20, 20)
        Me.Button72.TabIndex = 107
        Me.Button72.Text = "F7"
        Me.Button72.UseVisualStyleBackColor = True
        '
        'Button71
        '
        Me.Button71.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button71.Location = New System.Drawing.Point(161, 167)
        Me.Button71.Name = "Button71"
        Me.Button71.Size = New System.Drawing.Size(20, 20)
        Me.Button71.TabIndex = 106
        Me.Button71.Text = "F6"
        Me.Button71.UseVisualStyleBackColor = True
        '
        'Button70
        '
        Me.Button70.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button70.Location = New System.Drawing.Point(139, 167)
        Me.Button70.Name = "Button70"
        Me.Button70.Size = New System.Drawing.Size(20, 20)
        Me.Button70.TabIndex = 105
        Me.Button70.Text = "F5"
        Me.Button70.UseVisualStyleBackColor = True
        '
        'Button69
        '
        Me.Button69.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button69.Location = New System.Drawing.Point(94, 167)
        Me.Button69.Name = "Button69"
        Me.Button69.Size = New System.Drawing.Size(20, 20)
        Me.Button69.TabIndex = 104
        Me.Button69.Text = "F4"
        Me.Button69.UseVisualStyleBackColor = True
        '
        'Button68
        '
        Me.Button68.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button68.Location = New System.Drawing.Point(72, 167)
        Me.Button68.Name = "Button68"
        Me.Button68.Size = New System.Drawing.Size(20, 20)
        Me.Button68.TabIndex = 103
        Me.Button68.Text = "F3"
        Me.Button68.UseVisualStyleBackColor = True
        '
        'Button67
        '
        Me.Button67.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button67.Location = New System.Drawing.Point(50, 167)
        Me.Button67.Name = "Button67"
        Me.Button67.Size = New System.Drawing.Size(20, 20)
        Me.Button67.TabIndex = 102
        Me.Button67.Text = "F2"
        Me.Button67.UseVisualStyleBackColor = True
        '
        'Button66
        '
        Me.Button66.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button66.Location = New System.Drawing.Point(29, 167)
        Me.Button66.Name = "Button66"
        Me.Button66.Size = New System.Drawing.Size(20, 20)
        Me.Button66.TabIndex = 101
        Me.Button66.Text = "F1"
        Me.Button66.UseVisualStyleBackColor = True
        '
        'Button65
        '
        Me.Button65.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button65.Location = New System.Drawing.Point(6, 167)
        Me.Button65.Name = "Button65"
        Me.Button65.Size = New System.Drawing.Size(20, 20)
        Me.Button65.TabIndex = 100
        Me.Button65.Text = "E"
        Me.Button65.UseVisualStyleBackColor = True
        '
        'Button64
        '
        Me.Button64.Location = New System.Drawing.Point(6, 14)
        Me.Button64.Name = "Button64"
        Me.Button64.Size = New System.Drawing.Size(20, 20)
        Me.Button64.TabIndex = 99
        Me.Button64.Text = "`"
        Me.Button64.UseVisualStyleBackColor = True
        '
        'Button63
        '
        Me.Button63.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button63.Location = New System.Drawing.Point(316, 103)
        Me.Button63.Name = "Button63"
        Me.Button63.Size = New System.Drawing.Size(30, 20)
        Me.Button63.TabIndex = 98
        Me.Button63.Text = "RC"
        Me.Button63.UseVisualStyleBackColor = True
        '
        'Button62
        '
        Me.Button62.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button62.Location = New System.Drawing.Point(283, 103)
        Me.Button62.Name = "Button62"
        Me.Button62.Size = New System.Drawing.Size(32, 20)
        Me.Button62.TabIndex = 97
        Me.Button62.Text = "MN"
        Me.Button62.UseVisualStyleBackColor = True
        '
        'Button61
        '
        Me.Button61.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button61.Location = New System.Drawing.Point(248, 103)
        Me.Button61.Name = "Button61"
        Me.Button61.Size = New System.Drawing.Size(34, 20)
        Me.Button61.TabIndex = 96
        Me.Button61.Text = "RW"
        Me.Button61.UseVisualStyleBackColor = True
        '
        'Button60
        '
        Me.Button60.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button60.Location = New System.Drawing.Point(217, 103)
        Me.Button60.Name = "Button60"
        Me.Button60.Size = New System.Drawing.Size(30, 20)
        Me.Button60.TabIndex = 95
        Me.Button60.Text = "AG"
        Me.Button60.UseVisualStyleBackColor = True
        '
        'Button59
        '
        Me.Button59.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button59.Location = New System.Drawing.Point(281, 80)
        Me.Button59.Name = "Button59"
        Me.Button59.Size = New System.Drawing.Size(63, 20)
        Me.Button59.TabIndex = 94
        Me.Button59.Text = "RS"
        Me.Button59.UseVisualStyleBackColor = True
        '
        'Button58
        '
        Me.Button58.Location = New System.Drawing.Point(260, 80)
        Me.Button58.Name = "Button58"
        Me.Button58.Size = New System.Drawing.Size(20, 20)
        Me.Button58.TabIndex = 93
        Me.Button58.Text = "/"
        Me.Button58.UseVisualStyleBackColor = True
        '
        'Button57
        '
        Me.Button57.Location = New System.Drawing.Point(238, 80)
        Me.Button57.Name = "Button57"
        Me.Button57.Size = New System.Drawing.Size(20, 20)
        Me.Button57.TabIndex = 92
        Me.Button57.Text = "."
        Me.Button57.UseVisualStyleBackColor = True
        '
        'Button56
        '
        Me.Button56.Location = New System.Drawing.Point(216, 80)
        Me.Button56.Name = "Button56"
        Me.Button56.Size = New System.Drawing.Size(20, 20)
        Me.Button56.TabIndex = 91
        Me.Button56.Text = ","
        Me.Button56.UseVisualStyleBackColor = True
        '
        'Button55
        '
        Me.Button55.Location = New System.Drawing.Point(294, 58)
        Me.Button55.Name = "Button55"
        Me.Button55.Size = New System.Drawing.Size(20, 20)
        Me.Button55.TabIndex = 90
        Me.Button55.Text = "#"
        Me.Button55.UseVisualStyleBackColor = True
        '
        'Button54
        '
        Me.Button54.Location = New System.Drawing.Point(271, 58)
        Me.Button54.Name = "Button54"
        Me.Button54.Size = New System.Drawing.Size(20, 20)
        Me.Button54.TabIndex = 89
        Me.Button54.Text = "'"
        Me.Button54.UseVisualStyleBackColor = True
        '
        'Button53
        '
        Me.Button53.Location = New System.Drawing.Point(249, 58)
        Me.Button53.Name = "Button53"
        Me.Button53.Size = New System.Drawing.Size(20, 20)
        Me.Button53.TabIndex = 88
        Me.Button53.Text = ";"
        Me.Button53.UseVisualStyleBackColor = True
        '
        'Button52
        '
        Me.Button52.Font = New System.Drawing.Font("Microsoft Sans Serif", 5.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button52.Location = New System.Drawing.Point(294, 14)
        Me.Button52.Name = "Button52"
        Me.Button52.Size = New System.Drawing.Size(50, 20)
        Me.Button52.TabIndex = 87
        Me.Button52.Text = "Back"
        Me.Button52.UseVisualStyleBackColor = True
        '
        'Button51
        '
        Me.Button51.Location = New System.Drawing.Point(271, 14)
        Me.Button51.Name = "Button51"
        Me.Button51.Size = New System.Drawing.Size(20, 20)
        Me.Button51.TabIndex = 86
        Me.Button51.Text = "+"
        Me.Button51.UseVisualStyleBackColor = True
        '
        'Button50
        '
        Me.Button50.Location = New System.Drawing.Point(249, 14)
        Me.Button50.Name = "Button50"
        Me.Button50.Size = New System.Drawing.Size(20, 20)
        Me.Button50.TabIndex = 85
        Me.Button50.Text = "-"
        Me.Button50.UseVisualStyleBackColor = True
        '
        'Button49
        '
        Me.Button49.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!)
        Me.Button49.Location = New System.Drawing.Point(281, 36)
        Me.Button49.Name = "Button49"
        Me.Button49.Size = New System.Drawing.Size(20, 20)
        Me.Button49.TabIndex = 84
        Me.Button49.Text = "]"
        Me.Button49.UseVisualStyleBackColor = True
        '
        'Button48
        '
        Me.Button48.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.25!)
        Me.Button48.Location = New System.Drawing.Point(260, 36)
        Me.Button48.Name = "Button48"
        Me.Button48.Size = New System.Drawing.Size(20, 20)
        Me.Button48.TabIndex = 83
        Me.Button48.Text = "["
        Me.Button48.UseVisualStyleBackColor = True
        '
        'Button47
        '
        Me.Button47.Location = New System.Drawing.Point(419, 278)
        Me.Button47.Name = "Button47"
        Me.Button47.Size = New System.Drawing.Size(41, 20)
        Me.Button47.TabIndex = 82
        Me.Button47.Text = "0"
        Me.Button47.UseVisualStyleBackColor = True
        '
        'Button46
        '
        Me.Button46.Location = New System.Drawing.Point(462, 257)
        Me.Button46.Name = "Button46"
        Me.Button46.Size = New System.Drawing.Size(20, 20)
        Me.Button46.TabIndex = 81
        Me.Button46.Text = "3"
        Me.Button46.UseVisualStyleBackColor = True
        '
        'Button45
        '
        Me.Button45.Location = New System.Drawing.Point(440, 257)
        Me.Button45.Name = "Button45"
        Me.Button45.Size = New System.Drawing.Size(20, 20)
        Me.Button45.TabIndex = 80
        Me.Button45.Text = "2"
        Me.Button45.UseVisualStyleBackColor = True
        '
        'Button44
        '
        Me.Button44.Location = New System.Drawing.Point(419, 257)
        Me.Button44.Name = "Button44"
        Me.Button44.Size = New System.Drawing.Size(20, 20)
        Me.Button44.TabIndex = 79
        Me.Button44.Text = "1"
        Me.Button44.UseVisualStyleBackColor = True
        '
        'Button43
        '
        Me.Button43.Location = New System.Drawing.Point(462, 234)
        Me.Button43.Name = "Button43"
        Me.Button43.Size = New System.Drawing.Size(20, 20)
        Me.Button43.TabIndex = 78
        Me.Button43.Text = "6"
        Me.Button43.UseVisualStyleBackColor = True
        '
        'Button42
        '
        Me.Button42.Location = New System.Drawing.Point(441, 234)
        Me.Button42.Name = "Button42"
        Me.Button42.Size = New System.Drawing.Size(20, 20)
        Me.Button42.TabIndex = 77
        Me.Button42.Text = "5"
        Me.Button42.UseVisualStyleBackColor = True
        '
        'Button41
        '
        Me.Button41.Location = New System.Drawing.Point(419, 234)
        Me.Button41.Name = "Button41"
        Me.Button41.Size = New System.Drawing.Size(20, 20)
        Me.Button41.TabIndex = 76
        Me.Button41.Text = "4"
        Me.Button41.UseVisualStyleBackColor = True
        '
        'Button40
        '
        Me.Button40.Location = New System.Drawing.Point(462, 212)
        Me.Button40.Name = "Button40"
        Me.Button40.Size = New System.Drawing.Size(20, 20)
        Me.Button40.TabIndex = 75
        Me.Button40.Text = "9"
        Me.Button40.UseVisualStyleBackColor = True
        '
        'Button39
        '
        Me.Button39.Location = New System.Drawing.Point(441, 212)
        Me.Button39.Name = "Button39"
        Me.Button39.Size = New System.Drawing.Size(20, 20)
        Me.Button39.TabIndex = 74
        Me.Button39.Text = "8"
        Me.Button39.UseVisualStyleBackColor = True
        '
        'Button38
        '
        Me.Button38.Location = New System.Drawing.Point(419, 212)
        Me.Button38.Name = "Button38"
        Me.Button38.Size = New System.Drawing.Size(20, 20)
        Me.Button38.TabIndex = 73
        Me.Button38.Text = "7"
        Me.Button38.UseVisualStyleBackColor = True
        '
        'Button37
        '
        Me.Button37.Location = New System.Drawing.Point(227, 14)
        Me.Button37.Name = "Button37"
        Me.Button37.Size = New System.Drawing.Size(20, 20)
        Me.Button37.TabIndex = 72
        Me.Button37.Text = "0"
        Me.Button37.UseVisualStyleBackColor = True
        '
        'Button36
        '
        Me.Button36.Location = New System.Drawing.Point(205, 14)
        Me.Button36.Name = "Button36"
        Me.Button36.Size = New System.Drawing.Size(20, 20)
        Me.Button36.TabIndex = 71
        Me.Button36.Text = "9"
        Me.Button36.UseVisualStyleBackColor = True
        '
        'Button35
        '
        Me.Button35.Location = New System.Drawing.Point(183, 14)
        Me.Button35.Name = "Button35"
        Me.Button35.Size = New System.Drawing.Size(20, 20)
        Me.Button35.TabIndex = 70
        Me.Button35.Text = "8"
        Me.Button35.UseVisualStyleBackColor = True
        '
        'Button34
        '
        Me.Button34.Location = New System.Drawing.Point(161, 14)
        Me.Button34.Name = "Button34"
        Me.Button34.Size = New System.Drawing.Size(20, 20)
        Me.Button34.TabIndex = 69
        Me.Button34.Text = "7"
        Me.Button34.UseVisualStyleBackColor = True
        '
        'Button33
        '
        Me.Button33.Location = New System.Drawing.Point(139, 14)
        Me.Button33.Name = "Button33"
        Me.Button33.Size = New System.Drawing.Size(20, 20)
        Me.Button33.TabIndex = 68
        Me.Button33.Text = "6"
        Me.Button33.UseVisualStyleBackColor = True
        '
        'Button32
        '
        Me.Button32.Location = New System.Drawing.Point(117, 14)
        Me.Button32.Name = "Button32"
        Me.Button32.Size = New System.Drawing.Size(20, 20)
        Me.Button32.TabIndex = 67
        Me.Button32.Text = "5"
        Me.Button32.UseVisualStyleBackColor = True
        '
        'Button31
        '
        Me.Button31.Location = New System.Drawing.Point(95, 14)
        Me.Button31.Name = "Button31"
        Me.Button31.Size = New System.Drawing.Size(20, 20)
        Me.Button31.TabIndex = 66
        Me.Button31.Text = "4"
        Me.Button31.UseVisualStyleBackColor = True
        '
        'Button30
        '
        Me.Button30.Location = New System.Drawing.Point(73, 14)
        Me.Button30.Name = "Button30"
        Me.Button30.Size = New System.Drawing.Size(20, 20)
        Me.Button30.TabIndex = 65
        Me.Button30.Text = "3"
        Me.Button30.UseVisualStyleBackColor = True
        '
        'Button29
        '
        Me.Button29.Location = New System.Drawing.Point(51, 14)
        Me.Button29.Name = "Button29"
        Me.Button29.Size = New System.Drawing.Size(20, 20)
        Me.Button29.TabIndex = 64
        Me.Button29.Text = "2"
        Me.Button29.UseVisualStyleBackColor = True
        '
        'Button28
        '
        Me.Button28.Location = New System.Drawing.Point(29, 14)
        Me.Button28.Name = "Button28"
        Me.Button28.Size = New System.Drawing.Size(20, 20)
        Me.Button28.TabIndex = 63
        Me.Button28.Text = "1"
        Me.Button28.UseVisualStyleBackColor = True
        '
        'Button27
        '
        Me.Button27.Location = New System.Drawing.Point(105, 103)
        Me.Button27.Name = "Button27"
        Me.Button27.Size = New System.Drawing.Size(109, 20)
        Me.Button27.TabIndex = 62
        Me.Button27.Text = "SPACE"
        Me.Button27.UseVisualStyleBackColor = True
        '
        'Button26
        '
        Me.Button26.Location = New System.Drawing.Point(195, 80)
        Me.Button26.Name = "Button26"
        Me.Button26.Size = New System.Drawing.Size(20, 20)
        Me.Button26.TabIndex = 25
        Me.Button26.Text = "M"
        Me.Button26.UseVisualStyleBackColor = True
        '
        'Button25
        '
        Me.Button25.Location = New System.Drawing.Point(173, 80)
        Me.Button25.Name = "Button25"
        Me.Button25.Size = New System.Drawing.Size(20, 20)
        Me.Button25.TabIndex = 24
        Me.Button25.Text = "N"
        Me.Button25.UseVisualStyleBackColor = True
        '
        'Button24
        '
        Me.Button24.Location = New System.Drawing.Point(150, 80)
        Me.Button24.Name = "Button24"
        Me.Button24.Size = New System.Drawing.Size(20, 20)
        Me.Button24.TabIndex = 23
        Me.Button24.Text = "B"
        Me.Button24.UseVisualStyleBackColor = True
        '
        'Button23
        '
        Me.Button23.Location = New System.Drawing.Point(127, 80)
        Me.Button23.Name = "Button23"
        Me.Button23.Size = New System.Drawing.Size(20, 20)
        Me.Button23.TabIndex = 22
        Me.Button23.Text = "V"
        Me.Button23.UseVisualStyleBackColor = True
        '
        'Button22
        '
        Me.Button22.Location = New System.Drawing.Point(105, 80)
        Me.Button22.Name = "Button22"
        Me.Button22.Size = New System.Drawing.Size(20, 20)
        Me.Button22.TabIndex = 21
        Me.Button22.Text = "C"
        Me.Button22.UseVisualStyleBackColor = True
        '
        'Button21
        '
        Me.Button21.Location = New System.Drawing.Point(83, 80)
        Me.Button21.Name = "Button21"
        Me.Button21.Size = New System.Drawing.Size(20, 20)
        Me.Button21.TabIndex = 20
        Me.Button21.Text = "X"
        Me.Button21.UseVisualStyleBackColor = True
        '
        'Button20
        '
        Me.Button20.Location = New System.Drawing.Point(61, 80)
        Me.Button20.Name = "Button20"
        Me.Button20.Size = New System.Drawing.Size(20, 20)
        Me.Button20.TabIndex = 19
        Me.Button20.Text = "Z"
        Me.Button20.UseVisualStyleBackColor = True
        '
        'Button19
        '
        Me.Button19.Location = New System.Drawing.Point(227, 58)
        Me.Button19.Name = "Button19"
        Me.Button19.Size = New System.Drawing.Size(20, 20)
        Me.Button19.TabIndex = 18
        Me.Button19.Text = "L"
        Me.Button19.UseVisualStyleBackColor = True
        '
        'Button18
        '
        Me.Button18.Location = New System.Drawing.Point(205, 58)
        Me.Button18.Name = "Button18"
        Me.Button18.Size = New System.Drawing.Size(20, 20)
        Me.Button18.TabIndex = 17
        Me.Button18.Text = "K"
        Me.Button18.UseVisualStyleBackColor = True
        '
        'Button17
        '
        Me.Button17.Location = New System.Drawing.Point(182, 58)
        Me.Button17.Name = "Button17"
        Me.Button17.Size = New System.Drawing.Size(20, 20)
        Me.Button17.TabIndex = 16
        Me.Button17.Text = "J"
        Me.Button17.UseVisualStyleBackColor = True
        '
        'Button16
        '
        Me.Button16.Location = New System.Drawing.Point(160, 58)
        Me.Button16.Name = "Button16"
        Me.Button16.Size = New System.Drawing.Size(20, 20)
        Me.Button16.TabIndex = 15
        Me.Button16.Text = "H"
        Me.Button16.UseVisualStyleBackColor = True
        '
        'Button15
        '
        Me.Button15.Location = New System.Drawing.Point(138, 58)
        Me.Button15.Name = "Button15"
        Me.Button15.Size = New System.Drawing.Size(20, 20)
        Me.Button15.TabIndex = 14
        Me.Button15.Text = "G"
        Me.Button15.UseVisualStyleBackColor = True
        '
        'Button14
        '
        Me.Button14.Location = New System.Drawing.Point(116, 58)
        Me.Button14.Name = "Button14"
        Me.Button14.Size = New System.Drawing.Size(20, 20)
        Me.Button14.TabIndex = 13
        Me.Button14.Text = "F"
        Me.Button14.UseVisualStyleBackColor = True
        '
        'Button13
        '
        Me.Button13.Location = New System.Drawing.Point(94, 58)
        Me.Button13.Name = "Button13"
        Me.Button13.Size = New System.Drawing.Size(20, 20)
        Me.Button13.TabIndex = 12
        Me.Button13.Text = "D"
        Me.Button13.UseVisualStyleBackColor = True
        '
        'Button12
        '
        Me.Button12.Location = New System.Drawing.Point(72, 58)
        Me.Button12.Name = "Button12"
        Me.Button12.Size = New System.Drawing.Size(20, 20)
        Me.Button12.TabIndex = 11
        Me.Button12.Text = "S"
        Me.Button12.UseVisualStyleBackColor = True
        '
        'Button11
        '
        Me.Button11.Location = New System.Drawing.Point(50, 58)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(20, 20)
        Me.Button11.TabIndex = 10
        Me.Button11.Text = "A"
        Me.Button11.UseVisualStyleBackColor = True
        '
        'Button10
        '
        Me.Button10.Location = New System.Drawing.Point(238, 36)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(20, 20)
        Me.Button10.TabIndex = 9
        Me.Button10.Text = "P"
        Me.Button10.UseVisualStyleBackColor = True
        '
        'Button9
        '
        Me.Button9.Location = New System.Drawing.Point(216, 36)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(20, 20)
        Me.Button9.TabIndex = 8
        Me.Button9.Text = "O"
        Me.Button9.UseVisualStyleBackColor = True
        '
        'Button8
        '
        Me.Button8.Location = New System.Drawing.Point(194, 36)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(20, 20)
        Me.Button8.TabIndex = 7
        Me.Button8.Text = "I"
        Me.Button8.UseVisualStyleBackColor = True
        '
        'Button7
        '
        Me.Button7.Location = New System.Drawing.Point(172, 36)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(20, 20)
        Me.Button7.TabIndex = 6
        Me.Button7.Text = "U"
        Me.Button7.UseVisualStyleBackColor = True
        '
        'Button6
        '
        Me.Button6.Location = New System.Drawing.Point(150, 36)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(20, 20)
        Me.Button6.TabIndex = 5
        Me.Button6.Text = "Y"
        Me.Button6.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Location = New System.Drawing.Point(128, 36)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(20, 20)
        Me.Button5.TabIndex = 4
        Me.Button5.Text = "T"
        Me.Button5.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Location = New System.Drawing.Point(106, 36)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(20, 20)
        Me.Button4.TabIndex = 3
        Me.Button4.Text = "R"
        Me.Button4.UseVisualStyleBackColor = True
        '
        'Button3
        '
        Me.Button3.Location = New System.Drawing.Point(84, 36)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(20, 20)
        Me.Button3.TabIndex = 2
        Me.Button3.Text = "E"
        Me.Button3.UseVisualStyleBackColor = True
        '
        'Button2
        '
        Me.Button2.Location = New System.Drawing.Point(62, 36)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(20, 20)
        Me.Button2.TabIndex = 1
        Me.Button2.Text = "W"
        Me.Button2.UseVisualStyleBackColor = True
        '
        'Button106
        '
        Me.Button106.Location = New System.Drawing.Point(40, 36)
        Me.Button106.Name = "Button106"
        Me.Button106.Size = New System.Drawing.Size(20, 20)
        Me.Button106.TabIndex = 0
        Me.Button106.Text = "Q"
        Me.Button106.UseVisualStyleBackColor = True
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.ViewToolStripMenuItem, Me.ToolsToolStripMenuItem, Me.HelpToolStripMenuItem, Me.DEBUGToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(1350, 24)
        Me.MenuStrip1.TabIndex = 231
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ExitToolStripMenuItem})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.FileToolStripMenuItem.Text = "File"
        '
        'ExitToolStripMenuItem
        '
        Me.ExitToolStripMenuItem.Image = CType(resources.GetObject("ExitToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ExitToolStripMenuItem.Name = "ExitToolStripMenuItem"
        Me.ExitToolStripMenuItem.Size = New System.Drawing.Size(93, 22)
        Me.ExitToolStripMenuItem.Text = "Exit"
        '
        'ViewToolStripMenuItem
        '
        Me.ViewToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.KeyboardHIDPreviewToolStripMenuItem})
        Me.ViewToolStripMenuItem.Name = "ViewToolStripMenuItem"
        Me.ViewToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.ViewToolStripMenuItem.Text = "View"
        Me.ViewToolStripMenuItem.Visible = False
        '
        'KeyboardHIDPreviewToolStripMenuItem
        '
        Me.KeyboardHIDPreviewToolStripMenuItem.Checked = True
        Me.KeyboardHIDPreviewToolStripMenuItem.CheckOnClick = True
        Me.KeyboardHIDPreviewToolStripMenuItem.CheckState = System.Windows.Forms.CheckState.Checked
        Me.KeyboardHIDPreviewToolStripMenuItem.Name = "KeyboardHIDPreviewToolStripMenuItem"
        Me.KeyboardHIDPreviewToolStripMenuItem.Size = New System.Drawing.Size(191, 22)
        Me.KeyboardHIDPreviewToolStripMenuItem.Text = "Keyboard HID Preview"
        '
        'ToolsToolStripMenuItem
        '
        Me.ToolsToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ConfigureToolStripMenuItem})
        Me.ToolsToolStripMenuItem.Name = "ToolsToolStripMenuItem"
        Me.ToolsToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.ToolsToolStripMenuItem.Text = "Tools"
        '
        'ConfigureToolStripMenuItem
        '
        Me.ConfigureToolStripMenuItem.Image = CType(resources.GetObject("ConfigureToolStripMenuItem.Image"), System.Drawing.Image)
        Me.ConfigureToolStripMenuItem.Name = "ConfigureToolStripMenuItem"
        Me.ConfigureToolStripMenuItem.Size = New System.Drawing.Size(166, 22)
        Me.ConfigureToolStripMenuItem.Text = "Startup Options..."
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AboutHardwareToolStripMenuItem, Me.AboutSoftwareToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(44, 20)
        Me.HelpToolStripMenuItem.Text = "Help"
        '
        'AboutHardwareToolStripMenuItem
        '
        Me.AboutHardwareToolStripMenuItem.Image = CType(resources.GetObject("AboutHardwareToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutHardwareToolStripMenuItem.Name = "AboutHardwareToolStripMenuItem"
        Me.AboutHardwareToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AboutHardwareToolStripMenuItem.Text = "About Hardware"
        '
        'AboutSoftwareToolStripMenuItem
        '
        Me.AboutSoftwareToolStripMenuItem.Image = CType(resources.GetObject("AboutSoftwareToolStripMenuItem.Image"), System.Drawing.Image)
        Me.AboutSoftwareToolStripMenuItem.ImageTransparentColor = System.Drawing.Color.Fuchsia
        Me.AboutSoftwareToolStripMenuItem.Name = "AboutSoftwareToolStripMenuItem"
        Me.AboutSoftwareToolStripMenuItem.Size = New System.Drawing.Size(161, 22)
        Me.AboutSoftwareToolStripMenuItem.Text = "About Software"
        '
        'DEBUGToolStripMenuItem
        '
        Me.DEBUGToolStripMenuItem.Name = "DEBUGToolStripMenuItem"
        Me.DEBUGToolStripMenuItem.Size = New System.Drawing.Size(56, 20)
        Me.DEBUGToolStripMenuItem.Text = "DEBUG"
        Me.DEBUGToolStripMenuItem.Visible = False
        '
        'lblInstructions
        '
        Me.lblInstructions.BackColor = System.Drawing.Color.White
        Me.lblInstructions.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.lblInstructions.Location = New System.Drawing.Point(12, 33)
        Me.lblInstructions.Name = "lblInstructions"
        Me.lblInstructions.Size = New System.Drawing.Size(406, 687)
        Me.lblInstructions.TabIndex = 232
        Me.lblInstructions.Text = resources.GetString("lblInstructions.Text")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.cmdCurrentSliderPosReport)
        Me.GroupBox1.Controls.Add(Me.grpSliderTTL)
        Me.GroupBox1.Controls.Add(Me.grpTTLOut)
        Me.GroupBox1.Controls.Add(Me.grpMode3)
        Me.GroupBox1.Controls.Add(Me.grpMode2)
        Me.GroupBox1.Controls.Add(Me.grpMode1)
        Me.GroupBox1.Controls.Add(Me.grpResponsePad)
        Me.GroupBox1.Location = New System.Drawing.Point(424, 27)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(557, 693)
        Me.GroupBox1.TabIndex = 233
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Preview && Current Mode Selection"
        '
        'cmdCurrentSliderPosReport
        '
        Me.cmdCurrentSliderPosReport.Location = New System.Drawing.Point(490, 411)
        Me.cmdCurrentSliderPosReport.Name = "cmdCurrentSliderPosReport"
        Me.cmdCurrentSliderPosReport.Size = New System.Drawing.Size(58, 99)
        Me.cmdCurrentSliderPosReport.TabIndex = 187
        Me.cmdCurrentSliderPosReport.Text = "Report Current Slider Position"
        Me.cmdCurrentSliderPosReport.UseVisualStyleBackColor = True
        '
        'grpSliderTTL
        '
        Me.grpSliderTTL.Controls.Add(Me.ledTTLSli1)
        Me.grpSliderTTL.Controls.Add(Me.Label15)
        Me.grpSliderTTL.Controls.Add(Me.ledTTLSli2)
        Me.grpSliderTTL.Controls.Add(Me.Label16)
        Me.grpSliderTTL.Controls.Add(Me.ledTTLSli3)
        Me.grpSliderTTL.Controls.Add(Me.Label17)
        Me.grpSliderTTL.Controls.Add(Me.Label18)
        Me.grpSliderTTL.Controls.Add(Me.Label19)
        Me.grpSliderTTL.Controls.Add(Me.Label20)
        Me.grpSliderTTL.Controls.Add(Me.Label6)
        Me.grpSliderTTL.Controls.Add(Me.ledTTLSli4)
        Me.grpSliderTTL.Controls.Add(Me.Label7)
        Me.grpSliderTTL.Controls.Add(Me.ledTTLSli5)
        Me.grpSliderTTL.Controls.Add(Me.Label8)
        Me.grpSliderTTL.Controls.Add(Me.ledTTLIn1)
        Me.grpSliderTTL.Controls.Add(Me.Label9)
        Me.grpSliderTTL.Controls.Add(Me.ledTTLIn2)
        Me.grpSliderTTL.Controls.Add(Me.Label10)
        Me.grpSliderTTL.Controls.Add(Me.Label14)
        Me.grpSliderTTL.Controls.Add(Me.Label11)
        Me.grpSliderTTL.Controls.Add(Me.label999)
        Me.grpSliderTTL.Controls.Add(Me.Label12)
        Me.grpSliderTTL.Location = New System.Drawing.Point(203, 407)
        Me.grpSliderTTL.Name = "grpSliderTTL"
        Me.grpSliderTTL.Size = New System.Drawing.Size(281, 103)
        Me.grpSliderTTL.TabIndex = 186
        Me.grpSliderTTL.TabStop = False
        Me.grpSliderTTL.Text = "Slider TTL Out (modes 1 && 3) / 2x In RJ45 port"
        '
        'ledTTLSli1
        '
        Me.ledTTLSli1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLSli1.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLSli1.Location = New System.Drawing.Point(245, 47)
        Me.ledTTLSli1.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLSli1.Name = "ledTTLSli1"
        Me.ledTTLSli1.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLSli1.OnColor = System.Drawing.Color.Red
        Me.ledTTLSli1.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLSli1.TabIndex = 211
        '
        'Label15
        '
        Me.Label15.AutoSize = True
        Me.Label15.Location = New System.Drawing.Point(185, 75)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(13, 13)
        Me.Label15.TabIndex = 219
        Me.Label15.Text = "3"
        '
        'ledTTLSli2
        '
        Me.ledTTLSli2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLSli2.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLSli2.Location = New System.Drawing.Point(211, 47)
        Me.ledTTLSli2.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLSli2.Name = "ledTTLSli2"
        Me.ledTTLSli2.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLSli2.OnColor = System.Drawing.Color.Red
        Me.ledTTLSli2.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLSli2.TabIndex = 213
        '
        'Label16
        '
        Me.Label16.AutoSize = True
        Me.Label16.Location = New System.Drawing.Point(219, 75)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(13, 13)
        Me.Label16.TabIndex = 218
        Me.Label16.Text = "2"
        '
        'ledTTLSli3
        '
        Me.ledTTLSli3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLSli3.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLSli3.Location = New System.Drawing.Point(177, 47)
        Me.ledTTLSli3.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLSli3.Name = "ledTTLSli3"
        Me.ledTTLSli3.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLSli3.OnColor = System.Drawing.Color.Red
        Me.ledTTLSli3.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLSli3.TabIndex = 214
        '
        'Label17
        '
        Me.Label17.AutoSize = True
        Me.Label17.Location = New System.Drawing.Point(252, 75)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(13, 13)
        Me.Label17.TabIndex = 217
        Me.Label17.Text = "1"
        '
        'Label18
        '
        Me.Label18.Location = New System.Drawing.Point(243, 34)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(32, 13)
        Me.Label18.TabIndex = 212
        Me.Label18.Text = "Sli 1"
        Me.Label18.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label19
        '
        Me.Label19.Location = New System.Drawing.Point(208, 34)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(32, 13)
        Me.Label19.TabIndex = 215
        Me.Label19.Text = "Sli 2"
        Me.Label19.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label20
        '
        Me.Label20.Location = New System.Drawing.Point(175, 34)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(32, 13)
        Me.Label20.TabIndex = 216
        Me.Label20.Text = "Sli 3"
        Me.Label20.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label6
        '
        Me.Label6.AutoSize = True
        Me.Label6.Location = New System.Drawing.Point(53, 75)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(13, 13)
        Me.Label6.TabIndex = 210
        Me.Label6.Text = "7"
        '
        'ledTTLSli4
        '
        Me.ledTTLSli4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLSli4.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLSli4.Location = New System.Drawing.Point(VK_NUM, 47)
        Me.ledTTLSli4.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLSli4.Name = "ledTTLSli4"
        Me.ledTTLSli4.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLSli4.OnColor = System.Drawing.Color.Red
        Me.ledTTLSli4.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLSli4.TabIndex = 198
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Location = New System.Drawing.Point(86, 75)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(13, 13)
        Me.Label7.TabIndex = 209
        Me.Label7.Text = "6"
        '
        'ledTTLSli5
        '
        Me.ledTTLSli5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLSli5.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLSli5.Location = New System.Drawing.Point(111, 47)
        Me.ledTTLSli5.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLSli5.Name = "ledTTLSli5"
        Me.ledTTLSli5.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLSli5.OnColor = System.Drawing.Color.Red
        Me.ledTTLSli5.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLSli5.TabIndex = 200
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(119, 75)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(13, 13)
        Me.Label8.TabIndex = 208
        Me.Label8.Text = "5"
        '
        'ledTTLIn1
        '
        Me.ledTTLIn1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLIn1.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLIn1.Location = New System.Drawing.Point(78, 47)
        Me.ledTTLIn1.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLIn1.Name = "ledTTLIn1"
        Me.ledTTLIn1.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLIn1.OnColor = System.Drawing.Color.Red
        Me.ledTTLIn1.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLIn1.TabIndex = 201
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(151, 75)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(13, 13)
        Me.Label9.TabIndex = 207
        Me.Label9.Text = "4"
        '
        'ledTTLIn2
        '
        Me.ledTTLIn2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLIn2.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLIn2.Location = New System.Drawing.Point(45, 47)
        Me.ledTTLIn2.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLIn2.Name = "ledTTLIn2"
        Me.ledTTLIn2.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLIn2.OnColor = System.Drawing.Color.Red
        Me.ledTTLIn2.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLIn2.TabIndex = 202
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Location = New System.Drawing.Point(6, 75)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(25, 13)
        Me.Label10.TabIndex = 206
        Me.Label10.Text = "Pin:"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(142, 34)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(32, 13)
        Me.Label14.TabIndex = 199
        Me.Label14.Text = "Sli 4"
        Me.Label14.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(43, 18)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(32, 32)
        Me.Label11.TabIndex = 205
        Me.Label11.Text = "TTL In 2"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'label999
        '
        Me.label999.Location = New System.Drawing.Point(108, 34)
        Me.label999.Name = "label999"
        Me.label999.Size = New System.Drawing.Size(32, 13)
        Me.label999.TabIndex = 203
        Me.label999.Text = "Sli 5"
        Me.label999.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(76, 18)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(32, 32)
        Me.Label12.TabIndex = 204
        Me.Label12.Text = "TTL In 1"
        Me.Label12.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'grpTTLOut
        '
        Me.grpTTLOut.Controls.Add(Me.Label5)
        Me.grpTTLOut.Controls.Add(Me.Label4)
        Me.grpTTLOut.Controls.Add(Me.Label3)
        Me.grpTTLOut.Controls.Add(Me.Label2)
        Me.grpTTLOut.Controls.Add(Me.Label1)
        Me.grpTTLOut.Controls.Add(Me.lblBut4)
        Me.grpTTLOut.Controls.Add(Me.lblBut3)
        Me.grpTTLOut.Controls.Add(Me.lblBut2)
        Me.grpTTLOut.Controls.Add(Me.lblBut1)
        Me.grpTTLOut.Controls.Add(Me.ledTTLBut4)
        Me.grpTTLOut.Controls.Add(Me.ledTTLBut1)
        Me.grpTTLOut.Controls.Add(Me.ledTTLBut3)
        Me.grpTTLOut.Controls.Add(Me.ledTTLBut2)
        Me.grpTTLOut.Location = New System.Drawing.Point(10, 407)
        Me.grpTTLOut.Name = "grpTTLOut"
        Me.grpTTLOut.Size = New System.Drawing.Size(187, 103)
        Me.grpTTLOut.TabIndex = 185
        Me.grpTTLOut.TabStop = False
        Me.grpTTLOut.Text = "Buttons 4x TTL Out RJ45 port"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(42, 75)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(13, 13)
        Me.Label5.TabIndex = 197
        Me.Label5.Text = "4"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(81, 75)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(13, 13)
        Me.Label4.TabIndex = 196
        Me.Label4.Text = "3"
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(120, 75)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(13, 13)
        Me.Label3.TabIndex = 195
        Me.Label3.Text = "2"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(157, 75)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(13, 13)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "1"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(6, 76)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(25, 13)
        Me.Label1.TabIndex = 193
        Me.Label1.Text = "Pin:"
        '
        'lblBut4
        '
        Me.lblBut4.AutoSize = True
        Me.lblBut4.Location = New System.Drawing.Point(31, 34)
        Me.lblBut4.Name = "lblBut4"
        Me.lblBut4.Size = New System.Drawing.Size(32, 13)
        Me.lblBut4.TabIndex = 192
        Me.lblBut4.Text = "But 4"
        '
        'lblBut3
        '
        Me.lblBut3.AutoSize = True
        Me.lblBut3.Location = New System.Drawing.Point(71, 34)
        Me.lblBut3.Name = "lblBut3"
        Me.lblBut3.Size = New System.Drawing.Size(32, 13)
        Me.lblBut3.TabIndex = 191
        Me.lblBut3.Text = "But 3"
        '
        'lblBut2
        '
        Me.lblBut2.AutoSize = True
        Me.lblBut2.Location = New System.Drawing.Point(108, 34)
        Me.lblBut2.Name = "lblBut2"
        Me.lblBut2.Size = New System.Drawing.Size(32, 13)
        Me.lblBut2.TabIndex = 190
        Me.lblBut2.Text = "But 2"
        '
        'lblBut1
        '
        Me.lblBut1.AutoSize = True
        Me.lblBut1.Location = New System.Drawing.Point(147, 34)
        Me.lblBut1.Name = "lblBut1"
        Me.lblBut1.Size = New System.Drawing.Size(32, 13)
        Me.lblBut1.TabIndex = 187
        Me.lblBut1.Text = "But 1"
        '
        'ledTTLBut4
        '
        Me.ledTTLBut4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLBut4.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLBut4.Location = New System.Drawing.Point(34, 47)
        Me.ledTTLBut4.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLBut4.Name = "ledTTLBut4"
        Me.ledTTLBut4.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLBut4.OnColor = System.Drawing.Color.Red
        Me.ledTTLBut4.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLBut4.TabIndex = 189
        '
        'ledTTLBut3
        '
        Me.ledTTLBut3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLBut3.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLBut3.Location = New System.Drawing.Point(73, 47)
        Me.ledTTLBut3.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLBut3.Name = "ledTTLBut3"
        Me.ledTTLBut3.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLBut3.OnColor = System.Drawing.Color.Red
        Me.ledTTLBut3.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLBut3.TabIndex = 188
        '
        'ledTTLBut2
        '
        Me.ledTTLBut2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.ledTTLBut2.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledTTLBut2.Location = New System.Drawing.Point(112, 47)
        Me.ledTTLBut2.Margin = New System.Windows.Forms.Padding(0)
        Me.ledTTLBut2.Name = "ledTTLBut2"
        Me.ledTTLBut2.OffColor = System.Drawing.Color.DarkRed
        Me.ledTTLBut2.OnColor = System.Drawing.Color.Red
        Me.ledTTLBut2.Size = New System.Drawing.Size(28, 28)
        Me.ledTTLBut2.TabIndex = 187
        '
        'grpMode3
        '
        Me.grpMode3.Controls.Add(Me.Label22)
        Me.grpMode3.Controls.Add(Me.ledMode3Active)
        Me.grpMode3.Location = New System.Drawing.Point(10, 635)
        Me.grpMode3.Name = "grpMode3"
        Me.grpMode3.Size = New System.Drawing.Size(538, 48)
        Me.grpMode3.TabIndex = 181
        Me.grpMode3.TabStop = False
        Me.grpMode3.Text = "Mode 3"
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(7, 16)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(499, 29)
        Me.Label22.TabIndex = 237
        Me.Label22.Text = "Buttons produce keystrokes, 1, 2, 3 && 4. Slider movement produces a keypress onc" & _
    "e stationary:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(left) abcdefghijklmnopqrstuvwxyz[]/;'. (right)"
        '
        'ledMode3Active
        '
        Me.ledMode3Active.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledMode3Active.Location = New System.Drawing.Point(506, 14)
        Me.ledMode3Active.Name = "ledMode3Active"
        Me.ledMode3Active.Size = New System.Drawing.Size(28, 28)
        Me.ledMode3Active.TabIndex = 185
        '
        'grpMode2
        '
        Me.grpMode2.Controls.Add(Me.Label21)
        Me.grpMode2.Controls.Add(Me.ledMode2Active)
        Me.grpMode2.Location = New System.Drawing.Point(10, 581)
        Me.grpMode2.Name = "grpMode2"
        Me.grpMode2.Size = New System.Drawing.Size(538, 48)
        Me.grpMode2.TabIndex = 180
        Me.grpMode2.TabStop = False
        Me.grpMode2.Text = "Mode 2"
        '
        'Label21
        '
        Me.Label21.Location = New System.Drawing.Point(7, 16)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(496, 29)
        Me.Label21.TabIndex = 236
        Me.Label21.Text = resources.GetString("Label21.Text")
        '
        'ledMode2Active
        '
        Me.ledMode2Active.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledMode2Active.Location = New System.Drawing.Point(506, 14)
        Me.ledMode2Active.Name = "ledMode2Active"
        Me.ledMode2Active.Size = New System.Drawing.Size(28, 28)
        Me.ledMode2Active.TabIndex = 185
        '
        'grpMode1
        '
        Me.grpMode1.Controls.Add(Me.Label13)
        Me.grpMode1.Controls.Add(Me.ledMode1Active)
        Me.grpMode1.Location = New System.Drawing.Point(10, 527)
        Me.grpMode1.Name = "grpMode1"
        Me.grpMode1.Size = New System.Drawing.Size(538, 48)
        Me.grpMode1.TabIndex = 179
        Me.grpMode1.TabStop = False
        Me.grpMode1.Text = "Mode 1"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(7, 16)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(459, 29)
        Me.Label13.TabIndex = 235
        Me.Label13.Text = "Buttons produce keystrokes, 1, 2, 3 && 4. Slider movement produces continuous ke" & _
    "ypresses:" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(left) abcdefghijklmnopqrstuvwxyz[]/;'. (r" & _
    "ight)."
        '
        'ledMode1Active
        '
        Me.ledMode1Active.LedStyle = NationalInstruments.UI.LedStyle.Round3D
        Me.ledMode1Active.Location = New System.Drawing.Point(506, 14)
        Me.ledMode1Active.Name = "ledMode1Active"
        Me.ledMode1Active.Size = New System.Drawing.Size(28, 28)
        Me.ledMode1Active.TabIndex = 184
        '
        'grpResponsePad
        '
        Me.grpResponsePad.BackColor = System.Drawing.Color.DimGray
        Me.grpResponsePad.Controls.Add(Me.lblSliderPosition)
        Me.grpResponsePad.Controls.Add(Me.lblSliderValue)
        Me.grpResponsePad.Controls.Add(Me.sliSlider)
        Me.grpResponsePad.Controls.Add(Me.swiButton1)
        Me.grpResponsePad.Controls.Add(Me.swiButton2)
        Me.grpResponsePad.Controls.Add(Me.swiButton3)
        Me.grpResponsePad.Controls.Add(Me.swiButton4)
        Me.grpResponsePad.ForeColor = System.Drawing.Color.White
        Me.grpResponsePad.Location = New System.Drawing.Point(21, 33)
        Me.grpResponsePad.Name = "grpResponsePad"
        Me.grpResponsePad.Size = New System.Drawing.Size(514, 348)
        Me.grpResponsePad.TabIndex = 178
        Me.grpResponsePad.TabStop = False
        Me.grpResponsePad.Text = "Response Pad"
        '
        'lblSliderPosition
        '
        Me.lblSliderPosition.ForeColor = System.Drawing.Color.White
        Me.lblSliderPosition.Location = New System.Drawing.Point(178, 195)
        Me.lblSliderPosition.Name = "lblSliderPosition"
        Me.lblSliderPosition.Size = New System.Drawing.Size(170, 23)
        Me.lblSliderPosition.TabIndex = 186
        Me.lblSliderPosition.Text = "Current Slider Position"
        Me.lblSliderPosition.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblSliderValue
        '
        Me.lblSliderValue.Font = New System.Drawing.Font("Microsoft Sans Serif", 36.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSliderValue.ForeColor = System.Drawing.Color.White
        Me.lblSliderValue.Location = New System.Drawing.Point(181, 218)
        Me.lblSliderValue.Name = "lblSliderValue"
        Me.lblSliderValue.Size = New System.Drawing.Size(167, 68)
        Me.lblSliderValue.TabIndex = 232
        Me.lblSliderValue.Text = "-"
        Me.lblSliderValue.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'sliSlider
        '
        Me.sliSlider.BackColor = System.Drawing.Color.DimGray
        Me.sliSlider.FillStyle = NationalInstruments.UI.FillStyle.None
        Me.sliSlider.InteractionMode = CType(0, NationalInstruments.UI.LinearNumericPointerInteractionModes)
        Me.sliSlider.Location = New System.Drawing.Point(74, 302)
        Me.sliSlider.Name = "sliSlider"
        Me.sliSlider.Range = New NationalInstruments.UI.Range(0R, 31R)
        Me.sliSlider.ScalePosition = CType(1, NationalInstruments.UI.NumericScalePosition)
        Me.sliSlider.ScaleVisible = False
        Me.sliSlider.Size = New System.Drawing.Size(369, 24)
        Me.sliSlider.SlideStyle = NationalInstruments.UI.SlideStyle.SunkenWithGrip
        Me.sliSlider.TabIndex = 177
        '
        'swiButton1
        '
        Me.swiButton1.Caption = "But 1"
        Me.swiButton1.InteractionMode = CType(1, NationalInstruments.UI.BooleanInteractionMode)
        Me.swiButton1.Location = New System.Drawing.Point(17, 27)
        Me.swiButton1.Name = "swiButton1"
        Me.swiButton1.Size = New System.Drawing.Size(100, 122)
        Me.swiButton1.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton1.TabIndex = 176
        '
        'swiButton2
        '
        Me.swiButton2.Caption = "But 2"
        Me.swiButton2.InteractionMode = CType(1, NationalInstruments.UI.BooleanInteractionMode)
        Me.swiButton2.Location = New System.Drawing.Point(78, 155)
        Me.swiButton2.Name = "swiButton2"
        Me.swiButton2.Size = New System.Drawing.Size(100, 122)
        Me.swiButton2.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton2.TabIndex = 175
        '
        'swiButton3
        '
        Me.swiButton3.Caption = "But 3"
        Me.swiButton3.InteractionMode = CType(1, NationalInstruments.UI.BooleanInteractionMode)
        Me.swiButton3.Location = New System.Drawing.Point(347, 155)
        Me.swiButton3.Name = "swiButton3"
        Me.swiButton3.Size = New System.Drawing.Size(100, 122)
        Me.swiButton3.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton3.TabIndex = 174
        '
        'swiButton4
        '
        Me.swiButton4.Caption = "But 4"
        Me.swiButton4.InteractionMode = CType(1, NationalInstruments.UI.BooleanInteractionMode)
        Me.swiButton4.Location = New System.Drawing.Point(396, 27)
        Me.swiButton4.Name = "swiButton4"
        Me.swiButton4.Size = New System.Drawing.Size(100, 122)
        Me.swiButton4.SwitchStyle = NationalInstruments.UI.SwitchStyle.PushButton
        Me.swiButton4.TabIndex = 173
        '
        'lblCurrentKey
        '
        Me.lblCurrentKey.AutoSize = True
        Me.lblCurrentKey.Location = New System.Drawing.Point(997, 584)
        Me.lblCurrentKey.Name = "lblCurrentKey"
        Me.lblCurrentKey.Size = New System.Drawing.Size(19, 13)
        Me.lblCurrentKey.TabIndex = 234
        Me.lblCurrentKey.Text = "00"
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(1350, 729)
        Me.Controls.Add(Me.lblCurrentKey)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.lblInstructions)
        Me.Controls.Add(Me.txtKeyBoardHID)
        Me.Controls.Add(Me.Label82)
        Me.Controls.Add(Me.grpKeyboard)
        Me.Controls.Add(Me.MenuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.MenuStrip1
        Me.Name = "frmMain"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "JALROTEC USB Response Pad with Slider Configuration & Test Utility (20230620)"
        CType(Me.ledTTLBut1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpKeyboard.ResumeLayout(False)
        Me.grpKeyboard.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        Me.grpSliderTTL.ResumeLayout(False)
        Me.grpSliderTTL.PerformLayout()
        CType(Me.ledTTLSli1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledTTLSli2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledTTLSli3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledTTLSli4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledTTLSli5, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledTTLIn1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledTTLIn2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpTTLOut.ResumeLayout(False)
        Me.grpTTLOut.PerformLayout()
        CType(Me.ledTTLBut4, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledTTLBut3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ledTTLBut2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMode3.ResumeLayout(False)
        CType(Me.ledMode3Active, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMode2.ResumeLayout(False)
        CType(Me.ledMode2Active, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpMode1.ResumeLayout(False)
        CType(Me.ledMode1Active, System.ComponentModel.ISupportInitialize).EndInit()
        Me.grpResponsePad.ResumeLayout(False)
        CType(Me.sliSlider, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swiButton1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swiButton2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swiButton3, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.swiButton4, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
