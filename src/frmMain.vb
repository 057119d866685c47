' Declares the controls of the main window so their events can be handled: standard buttons,
' labels, text boxes and group boxes, a menu, two timers, and LED, switch and slide controls from
' the National Instruments UI library. It also imports the Win32 keybd_event function and the flag
' and virtual-key constants it takes, which lets the form inject synthetic keystrokes at system
' level. A few private string, array and integer fields hold working state shared by the class's
' methods. The constructor runs InitializeComponent before anything else, and Dispose releases the
' component container before the base form tears down its window and child controls.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Fields declared WithEvents stay Nothing until assigned, so any code that reads them must run
    ''' after InitializeComponent has been called from New.
    ''' </summary>
    Friend WithEvents ledTTLBut1 As Global.NationalInstruments.UI.WindowsForms.Led
    ''' <summary>
    ''' The text box is the only TextBox field here, while the label and group box beside it are
    ''' plain display containers.
    ''' </summary>
    Friend WithEvents txtKeyBoardHID As System.Windows.Forms.TextBox
    Friend WithEvents Label82 As System.Windows.Forms.Label
    Friend WithEvents grpKeyboard As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' Assigning a new control to a WithEvents field makes Visual Basic detach Handles-clause
    ''' handlers from the old control and attach them to the new one, so replacing these buttons at
    ''' run time keeps their click handling.
    ''' </summary>
    Friend WithEvents Button105 As System.Windows.Forms.Button
    Friend WithEvents Button104 As System.Windows.Forms.Button
    Friend WithEvents Button103 As System.Windows.Forms.Button
    Friend WithEvents Button102 As System.Windows.Forms.Button
    Friend WithEvents Button101 As System.Windows.Forms.Button
    Friend WithEvents Button100 As System.Windows.Forms.Button
    Friend WithEvents Button99 As System.Windows.Forms.Button
    Friend WithEvents Button98 As System.Windows.Forms.Button
    Friend WithEvents Button97 As System.Windows.Forms.Button
    Friend WithEvents Button96 As System.Windows.Forms.Button
    Friend WithEvents Button95 As System.Windows.Forms.Button
    Friend WithEvents Button94 As System.Windows.Forms.Button
    Friend WithEvents Button93 As System.Windows.Forms.Button
    Friend WithEvents Button92 As System.Windows.Forms.Button
    Friend WithEvents Button91 As System.Windows.Forms.Button
    Friend WithEvents Button90 As System.Windows.Forms.Button
    Friend WithEvents Button89 As System.Windows.Forms.Button
    Friend WithEvents Button88 As System.Windows.Forms.Button
    Friend WithEvents Button87 As System.Windows.Forms.Button
    Friend WithEvents lblKey As System.Windows.Forms.Label
    Friend WithEvents Button86 As System.Windows.Forms.Button
    Friend WithEvents Button85 As System.Windows.Forms.Button
    Friend WithEvents Button84 As System.Windows.Forms.Button
    Friend WithEvents Button83 As System.Windows.Forms.Button
    Friend WithEvents Button82 As System.Windows.Forms.Button
    Friend WithEvents Button81 As System.Windows.Forms.Button
    Friend WithEvents Button80 As System.Windows.Forms.Button
    Friend WithEvents Button79 As System.Windows.Forms.Button
    Friend WithEvents Button78 As System.Windows.Forms.Button
    Friend WithEvents Button77 As System.Windows.Forms.Button
    Friend WithEvents Button76 As System.Windows.Forms.Button
    Friend WithEvents Button75 As System.Windows.Forms.Button
    Friend WithEvents Button74 As System.Windows.Forms.Button
    Friend WithEvents Button73 As System.Windows.Forms.Button
    Friend WithEvents Button72 As System.Windows.Forms.Button
    Friend WithEvents Button71 As System.Windows.Forms.Button
    Friend WithEvents Button70 As System.Windows.Forms.Button
    Friend WithEvents Button69 As System.Windows.Forms.Button
    Friend WithEvents Button68 As System.Windows.Forms.Button
    Friend WithEvents Button67 As System.Windows.Forms.Button
    Friend WithEvents Button66 As System.Windows.Forms.Button
    Friend WithEvents Button65 As System.Windows.Forms.Button
    Friend WithEvents Button64 As System.Windows.Forms.Button
    Friend WithEvents Button63 As System.Windows.Forms.Button
    Friend WithEvents Button62 As System.Windows.Forms.Button
    Friend WithEvents Button61 As System.Windows.Forms.Button
    Friend WithEvents Button60 As System.Windows.Forms.Button
    Friend WithEvents Button59 As System.Windows.Forms.Button
    Friend WithEvents Button58 As System.Windows.Forms.Button
    Friend WithEvents Button57 As System.Windows.Forms.Button
    Friend WithEvents Button56 As System.Windows.Forms.Button
    Friend WithEvents Button55 As System.Windows.Forms.Button
    Friend WithEvents Button54 As System.Windows.Forms.Button
    Friend WithEvents Button53 As System.Windows.Forms.Button
    Friend WithEvents Button52 As System.Windows.Forms.Button
    Friend WithEvents Button51 As System.Windows.Forms.Button
    Friend WithEvents Button50 As System.Windows.Forms.Button
    Friend WithEvents Button49 As System.Windows.Forms.Button
    Friend WithEvents Button48 As System.Windows.Forms.Button
    Friend WithEvents Button47 As System.Windows.Forms.Button
    Friend WithEvents Button46 As System.Windows.Forms.Button
    Friend WithEvents Button45 As System.Windows.Forms.Button
    Friend WithEvents Button44 As System.Windows.Forms.Button
    Friend WithEvents Button43 As System.Windows.Forms.Button
    Friend WithEvents Button42 As System.Windows.Forms.Button
    Friend WithEvents Button41 As System.Windows.Forms.Button
    Friend WithEvents Button40 As System.Windows.Forms.Button
    Friend WithEvents Button39 As System.Windows.Forms.Button
    Friend WithEvents Button38 As System.Windows.Forms.Button
    Friend WithEvents Button37 As System.Windows.Forms.Button
    Friend WithEvents Button36 As System.Windows.Forms.Button
    Friend WithEvents Button35 As System.Windows.Forms.Button
    Friend WithEvents Button34 As System.Windows.Forms.Button
    Friend WithEvents Button33 As System.Windows.Forms.Button
    Friend WithEvents Button32 As System.Windows.Forms.Button
    Friend WithEvents Button31 As System.Windows.Forms.Button
    Friend WithEvents Button30 As System.Windows.Forms.Button
    Friend WithEvents Button29 As System.Windows.Forms.Button
    Friend WithEvents Button28 As System.Windows.Forms.Button
    Friend WithEvents Button27 As System.Windows.Forms.Button
    Friend WithEvents Button26 As System.Windows.Forms.Button
    Friend WithEvents Button25 As System.Windows.Forms.Button
    Friend WithEvents Button24 As System.Windows.Forms.Button
    Friend WithEvents Button23 As System.Windows.Forms.Button
    Friend WithEvents Button22 As System.Windows.Forms.Button
    Friend WithEvents Button21 As System.Windows.Forms.Button
    Friend WithEvents Button20 As System.Windows.Forms.Button
    Friend WithEvents Button19 As System.Windows.Forms.Button
    Friend WithEvents Button18 As System.Windows.Forms.Button
    Friend WithEvents Button17 As System.Windows.Forms.Button
    Friend WithEvents Button16 As System.Windows.Forms.Button
    Friend WithEvents Button15 As System.Windows.Forms.Button
    Friend WithEvents Button14 As System.Windows.Forms.Button
    Friend WithEvents Button13 As System.Windows.Forms.Button
    Friend WithEvents Button12 As System.Windows.Forms.Button
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Button106 As System.Windows.Forms.Button
    ''' <summary>
    ''' The menu items form a hierarchy only through the MenuStrip's item collections, not through
    ''' these flat field declarations.
    ''' </summary>
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents FileToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents KeyboardHIDPreviewToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' A System.Windows.Forms.Timer raises Tick on the UI thread, so its handler can update
    ''' controls directly without Invoke; it raises nothing until Enabled is True or Start is
    ''' called.
    ''' </summary>
    Friend WithEvents tmrSliderKeyDown As System.Windows.Forms.Timer
    Friend WithEvents lblInstructions As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents grpMode3 As System.Windows.Forms.GroupBox
    ''' <summary>
    ''' These mode LEDs and the TTL LEDs below come from the National Instruments library, not
    ''' System.Windows.Forms, and need that assembly referenced for the form to build.
    ''' </summary>
    Friend WithEvents ledMode3Active As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents grpMode2 As System.Windows.Forms.GroupBox
    Friend WithEvents ledMode2Active As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents grpMode1 As System.Windows.Forms.GroupBox
    Friend WithEvents ledMode1Active As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents grpResponsePad As System.Windows.Forms.GroupBox
    Friend WithEvents lblSliderValue As System.Windows.Forms.Label
    ''' <summary>
    ''' The slide and the four switches also come from the National Instruments library, so their
    ''' value and state-change events follow that library's API rather than the standard TrackBar or
    ''' CheckBox events.
    ''' </summary>
    Friend WithEvents sliSlider As Global.NationalInstruments.UI.WindowsForms.Slide
    Friend WithEvents swiButton1 As Global.NationalInstruments.UI.WindowsForms.Switch
    Friend WithEvents swiButton2 As Global.NationalInstruments.UI.WindowsForms.Switch
    Friend WithEvents swiButton3 As Global.NationalInstruments.UI.WindowsForms.Switch
    Friend WithEvents swiButton4 As Global.NationalInstruments.UI.WindowsForms.Switch
    Friend WithEvents grpSliderTTL As System.Windows.Forms.GroupBox
    Friend WithEvents grpTTLOut As System.Windows.Forms.GroupBox
    Friend WithEvents ledTTLBut4 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents ledTTLBut3 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents ledTTLBut2 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents lblBut4 As System.Windows.Forms.Label
    Friend WithEvents lblBut3 As System.Windows.Forms.Label
    Friend WithEvents lblBut2 As System.Windows.Forms.Label
    Friend WithEvents lblBut1 As System.Windows.Forms.Label
    Friend WithEvents cmdCurrentSliderPosReport As System.Windows.Forms.Button
    Friend WithEvents lblSliderPosition As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ledTTLSli1 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents Label15 As System.Windows.Forms.Label
    Friend WithEvents ledTTLSli2 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents Label16 As System.Windows.Forms.Label
    Friend WithEvents ledTTLSli3 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents Label17 As System.Windows.Forms.Label
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents Label19 As System.Windows.Forms.Label
    Friend WithEvents Label20 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents ledTTLSli4 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents ledTTLSli5 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents ledTTLIn1 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents ledTTLIn2 As Global.NationalInstruments.UI.WindowsForms.Led
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents label999 As System.Windows.Forms.Label
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents lblCurrentKey As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents Label21 As System.Windows.Forms.Label
    Friend WithEvents DEBUGToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ConfigureToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ExitToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents HelpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutHardwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AboutSoftwareToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    ''' <summary>
    ''' Like the other timer, this one ticks on the UI thread and stays idle until it is enabled.
    ''' </summary>
    Friend WithEvents tmrStartup As System.Windows.Forms.Timer

    ''' <summary>
    ''' These are Win32 dwFlags bits for keybd_event; they combine with Or, so releasing an extended
    ''' key passes &amp;H1 Or &amp;H2 = &amp;H3, while a press passes flags without the &amp;H2 bit.
    ''' </summary>
    Public Const KEYEVENTF_EXTENDEDKEY As Integer = &H1 'Key down flag
    Public Const KEYEVENTF_KEYUP As Integer = &H2 'Key up flag
    ''' <summary>
    ''' Virtual-key codes go in the bVk argument, which is a Byte; the largest here, &amp;H91 (145),
    ''' fits below 256, so the conversion cannot overflow.
    ''' </summary>
    Public Const VK_CONTROL As Integer = &H11 'Virtual Key Code For The Ctrl Key
    Public Const VK_SHIFT As Integer = &H10 'Virtual Key Code For The Shift Key
    Public Const VK_F6 As Integer = &H75 'Virtual Key Code For The F6 Key
    ''' <summary>
    ''' Scroll Lock and Num Lock are toggle keys, so each synthetic press-and-release pair flips
    ''' their state rather than holding a level.
    ''' </summary>
    Public Const VK_SCROLL As Integer = &H91 'Virtual Key Code For The Scroll Lock Key
    Public Const VK_NUM As Integer = &H90 'Virtual Key Code For The Num Lock Key

    ''' <summary>
    ''' Declared without initializers, so both strings start as Nothing, unlike strMessage, which is
    ''' given a starting value.
    ''' </summary>
    Private strKeyBoardHID, strLastMode2SliderPosition As String
    ''' <summary>
    ''' A dynamic array with no bounds is Nothing until it is assigned or given a size with ReDim,
    ''' so reading its Length before then raises NullReferenceException.
    ''' </summary>
    Private strarr() As String
    ''' <summary>
    ''' Integer fields start at 0 when the form is constructed and keep their values across calls
    ''' until reassigned.
    ''' </summary>
    Private intStopCharPos As Integer
    Private intCounter As Integer
    Private strMessage As String = ""

    ''' <summary>
    ''' The call places a synthetic key event in the system input stream, which goes to whatever
    ''' window has keyboard focus, not necessarily this form; every key-down sent needs a matching
    ''' call with KEYEVENTF_KEYUP, or the key stays logically held. bScan is the hardware scan code,
    ''' and dwExtraInfo is extra data attached to the event.
    ''' </summary>
    Private Declare Sub keybd_event Lib "user32" (ByVal bVk As Byte, ByVal bScan As Byte, ByVal dwFlags As Integer, ByVal dwExtraInfo As IntPtr) 'Import The Keybd_event API

    ''' <summary>
    ''' InitializeComponent must stay the first statement, because any setup added after it depends
    ''' on the control fields being assigned.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Try/Finally makes sure the base form's Dispose still runs if disposing the component
        ' container throws.
        Try
            ' When disposing is False the call comes from the finalizer, and managed objects such
            ' as the container must not be touched. The container can be Nothing when no component
            ' needing it was created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' The base Form.Dispose releases the window handle and disposes the child controls, so
            ' it has to run whether or not the container was disposed.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
