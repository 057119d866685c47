Imports System.Threading
Imports System.IO.Ports
Imports System.Runtime.InteropServices
Imports System.Text.RegularExpressions
Imports NationalInstruments
Imports System.Drawing.Drawing2D
Partial Public Class frmMain
    Inherits Form

    ''' <summary>
    ''' KeyDown event for form. Used to read the HID keycode and trigger all events (TRMC, TTL etc...)
    ''' Note this event is also used to populate the Keyboard HID Preview window.
    ''' </summary>
    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Focus moves on every key, before the preview flag is checked. Mode 2 reads the slider
        ' position from txtKeyBoardHID.Text, so the characters of a reading must land in that box.
        txtKeyBoardHID.Focus() 'when a key is pressed, focus is redirected to the hidden txtHID textbox. This ensures we always listen to to key presses
        ' The key's character goes in at the caret, which Mono can leave at the start after a message
        ' box. Mode 2 reads the last four characters, so the caret is put at the end.
        txtKeyBoardHID.SelectionStart = txtKeyBoardHID.TextLength
        ' With the preview flag off, this handler only moves focus and marks the key handled.
        If booKeyboardHIDPreview = True Then    'If the KEYBOARD HID PREVIEW window is being used
            'The following block of code responds to when <CTRL><SHIFT><ALT><D> is pressed. These triggers actions which make debugging the application easier
            If e.Control = True AndAlso e.Shift = True AndAlso e.Alt = True AndAlso e.KeyCode = Keys.D Then
                ' Both branches set the same 1366 by 768 size and centre the window; only the flag
                ' differs. The flag becomes True only when the width is exactly 684. After the
                ' first press the width is 1366, so every later press sets the flag back to False.
                If Me.Width = 684 Then 'when i press CTRL, SHIFT, ALT + D...
                    booDebugging = True 'set the global flag to TRUE
                    'Open the window in DEBUGGING mode
                    '----------------------------------
                    Me.Width = 1366                                                         'set the frmMain.WIDTH to the STANDARD value 
                    Me.Height = 768                                                         'set the frmMain.HEIGHT to the STANDARD value 
                    ' The / operator gives a Double, which is rounded (half to even) when assigned
                    ' to the Integer property. For a 1920 by 1040 working area, Left is (1920 -
                    ' 1366) / 2 = 277 and Top is (1040 - 768) / 2 = 136. A working area smaller
                    ' than 1366 by 768 gives negative values and places the window partly off
                    ' screen.
                    Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2       'Center the window horizontally on the screen
                    Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2      'Center the window vertically on the screen
                Else    'What i press CTRL, SHIFT, ALT + D at any other time (i.e. when booDebugging = TRUE)
                    booDebugging = False 'set the global flag to FALSE
                    'Keep the window at the STANDARD size and centre it on the screen
                    '----------------------------------------------------------------
                    Me.Width = 1366                                                         'set the frmMain.WIDTH to the STANDARD value 
                    Me.Height = 768                                                         'set the frmMain.HEIGHT to the STANDARD value 
                    ' Same centring rule as the other branch, for the same 1366 by 768 size.
                    Me.Left = (Screen.PrimaryScreen.WorkingArea.Width - Me.Width) / 2       'Center the window horizontally on the screen
                    Me.Top = (Screen.PrimaryScreen.WorkingArea.Height - Me.Height) / 2      'Center the window vertically on the screen
                End If
            End If

            ' The key code is shown as its number, for example 65 for A and 13 for Enter. KeyCode
            ' carries no modifier bits, so Ctrl+Shift+Alt+D shows the same code as D alone.
            lblCurrentKey.Text = e.KeyCode          'Update on-screen label to display KEY CODE that was sent
            ' Modes 1 and 3 share this key table and mode 2 has its own below. Any other intMode
            ' value only updates the label.
            If intMode = 1 Or intMode = 3 Then      'If window in displayed in TTL mode (4 buttons) or MIXED (CH0) mode...
                ' The switch tests only KeyCode, so the debug combination also runs through it. In
                ' modes 1 and 3 it moves the slider to position 3 through the Keys.D case, and in
                ' mode 2 it lights button 3.
                Select Case e.KeyCode 'For every key that is pressed
                    Case Keys.Left              'Left-arrow
                        Button94.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard (note, D-PAD 'left' button is used for the LEFT ARROW)
                    Case Keys.Right             'Right-arrow
                        Button96.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard (note, D-PAD 'right' button is used for the RIGHT ARROW)
                    Case Keys.Up                'Up-arrow
                        Button93.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard (note, D-PAD 'up' button is used for the UP ARROW)
                    Case Keys.Down              'Down-arrow
                        Button95.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard (note, D-PAD 'down' button is used for the DOWN ARROW)
                    Case Keys.Enter             'ENTER key
                        Button104.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.CapsLock          'CAPS LOCK key
                        Button82.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D0
                        Button37.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D1
                        Button28.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        ' In modes 1 and 3 the digit keys 1 to 4 stand for buttons 1 to 4. This
                        ' handler only turns these indicators on; no key here turns them off.
                        swiButton1.Value = True     'On GUI, in Manual Control mode => Positive-turn on LED next to button
                        ledTTLBut1.Value = True     'On GUI, in TTL GROUP => Positive-turn on LED next to button
                    Case Keys.D2
                        Button29.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        swiButton2.Value = True     'On GUI, in Manual Control mode => Positive-turn on LED next to button
                        ledTTLBut2.Value = True     'On GUI, in TTL GROUP => Positive-turn on LED next to button
                    Case Keys.D3
                        Button30.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        swiButton3.Value = True     'On GUI, in Manual Control mode => Positive-turn on LED next to button
                        ledTTLBut3.Value = True     'On GUI, in TTL GROUP => Positive-turn on LED next to button
                    Case Keys.D4
                        Button31.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        swiButton4.Value = True     'On GUI, in Manual Control mode => Positive-turn on LED next to button
                        ledTTLBut4.Value = True     'On GUI, in TTL GROUP => Positive-turn on LED next to button
                    Case Keys.D5
                        Button32.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D6
                        Button33.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D7
                        Button34.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D8
                        Button35.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D9
                        Button36.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad0
                        Button47.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad1
                        Button44.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad2
                        Button45.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad3
                        Button46.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad4
                        Button41.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad5
                        Button42.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad6
                        Button43.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad7
                        Button38.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad8
                        Button39.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad9
                        Button40.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Q
                        Button106.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        ' Each slider key sets one fixed position from 0 to 31, and the mapping
                        ' exists only in these cases. Letters map in alphabet order, A to 0
                        ' through Z to 25, and [, ], /, ;, ` and comma follow with 26 to 31.
                        sliSlider.Value = 16                                        'Mode1: Set slider to that position
                        ' The label, not the slider, feeds the LED block below, so both must be
                        ' set together for the bit LEDs to match the slider.
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        ' Only keys that move the slider update this value; every other key leaves
                        ' it at the last slider key.
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.W
                        Button2.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 22                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.E
                        Button3.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 4                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.R
                        Button4.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 17                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.T
                        Button5.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 19                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.Y
                        Button6.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 24                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.U
                        Button7.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 20                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.I
                        Button8.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 8                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.O
                        Button9.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 14                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.P
                        Button10.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 15                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value                       'Mode1: Set slider label to that position
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.A
                        Button11.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        ' Position 0 lights no bit LED below, so A leaves all five slider LEDs
                        ' off.
                        sliSlider.Value = 0                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.S
                        Button12.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 18                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.D
                        Button13.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 3                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.F
                        Button14.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 5                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.G
                        Button15.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 6                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.H
                        Button16.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 7                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.J
                        Button17.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 9                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.K
                        Button18.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 10                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.L
                        Button19.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 11                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.Z
                        Button20.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 25                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.X
                        Button21.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 23                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.C
                        Button22.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 2                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.V
                        Button23.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 21                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.B
                        Button24.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 1                                         'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.N
                        Button25.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 13                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.M
                        Button26.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 12                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.Space
                        Button27.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.OemOpenBrackets
                        Button48.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 26                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.OemCloseBrackets
                        Button49.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 27                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.Back
                        Button52.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.OemMinus
                        Button50.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Oemplus
                        Button51.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.OemSemicolon
                        Button53.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 29                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.Oemtilde
                        Button54.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 30                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.OemQuotes
                        Button55.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Oemcomma
                        Button56.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 31                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.OemPeriod
                        Button57.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 31                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.OemQuestion
                        Button58.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        sliSlider.Value = 28                                        'Mode1: Set slider to that position
                        lblSliderValue.Text = sliSlider.Value
                        intLastSliderKeyCode = e.KeyCode                                'Store the key that was last pressed
                    Case Keys.ShiftKey
                        ' KeyCode reports ShiftKey for either Shift key, so both on-screen Shift
                        ' keys are lit.
                        Button59.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        Button83.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Menu
                        ' Keys.Menu is the Alt key, and KeyCode does not tell left from right, so
                        ' both on-screen Alt keys are lit.
                        Button60.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        Button86.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.RWin
                        Button61.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Apps
                        Button62.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.ControlKey
                        ' KeyCode reports ControlKey for either Ctrl key, so both on-screen Ctrl
                        ' keys are lit.
                        Button63.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        Button84.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Escape
                        Button65.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F1
                        Button66.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F2
                        Button67.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F3
                        Button68.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F4
                        Button69.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F5
                        Button70.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F6
                        Button71.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F7
                        Button72.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F8
                        Button73.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F9
                        Button74.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F10
                        Button75.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F11
                        Button76.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F12
                        Button77.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Oem8
                        Button64.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case 999                            'MAGICKEYCODE - RIGHT MENU KEY
                        Button81.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F9
                        Button82.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.LWin
                        Button85.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Scroll
                        Button79.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Pause
                        Button80.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Insert
                        Button87.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Home
                        Button88.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.PageUp
                        Button89.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Decimal
                        Button103.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.End
                        Button91.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.PageDown
                        Button92.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumLock
                        Button97.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Multiply
                        Button99.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Subtract
                        Button100.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Add
                        Button101.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Delete
                        Button90.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.OemPipe
                        Button105.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                End Select

                ' All five bit LEDs are cleared first because the cases below only turn LEDs on.
                ' Without this, bits from the previous position would stay lit. The block runs for
                ' every key in modes 1 and 3, not just slider keys, so a non-slider key relights
                ' the same pattern from the unchanged label.
                ledTTLSli1.Value = False    'On GUI, in TTL GROUP => cleanup - turn off LED next to button for SLIDER BITs
                ledTTLSli2.Value = False    'On GUI, in TTL GROUP => cleanup - turn off LED next to button for SLIDER BITs
                ledTTLSli3.Value = False    'On GUI, in TTL GROUP => cleanup - turn off LED next to button for SLIDER BITs
                ledTTLSli4.Value = False    'On GUI, in TTL GROUP => cleanup - turn off LED next to button for SLIDER BITs
                ledTTLSli5.Value = False    'On GUI, in TTL GROUP => cleanup - turn off LED next to button for SLIDER BITs

                'Check if MODE1 (NUMERIC SLIDER) was adjusted with the SLIDER keys. If set, we need to manually set the TTL GROUP SLIDER BITS
                '-----------------------------------------------------------------------------------------------
                Select Case Val(lblSliderValue.Text)                 'Mode1: Set slider buttons based on change
                    ' Val gives 0 for an empty or non-numeric label, which leaves all five LEDs
                    ' off. Any value outside 0 to 31 matches no case and also leaves them all off.
                    Case 0
                    Case 1
                        ' ledTTLSli1 to ledTTLSli5 carry the binary weights 1, 2, 4, 8 and 16 of
                        ' the position. For example, 22 = 16 + 4 + 2 lights Sli5, Sli3 and Sli2,
                        ' and 31 lights all five.
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 2
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                    Case 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                    Case 5
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 6
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                    Case 7
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 8
                        ' From here each group of eight repeats the 0 to 7 pattern with the higher
                        ' bits added. For example, 13 = 8 + 4 + 1 lights Sli4, Sli3 and Sli1.
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                    Case 9
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 10
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                    Case 11
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 12
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                    Case 13
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 14
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                    Case 15
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 16
                        ' Positions 16 to 31 repeat the 0 to 15 pattern with Sli5 added. For
                        ' example, 17 = 16 + 1 lights Sli5 and Sli1.
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                    Case 17
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 18
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                    Case 19
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 20
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                    Case 21
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 22
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                    Case 23
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 24
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                    Case 25
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 26
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                    Case 27
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 28
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                    Case 29
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                    Case 30
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                    Case 31
                        ledTTLSli5.Value = 1                        'turn on led above slider bit 5
                        ledTTLSli4.Value = 1                        'turn on led above slider bit 4
                        ledTTLSli3.Value = 1                        'turn on led above slider bit 3
                        ledTTLSli2.Value = 1                        'turn on led above slider bit 2
                        ledTTLSli1.Value = 1                        'turn on led above slider bit 1
                End Select
            End If
            ' In mode 2 the slider position comes from text typed into txtKeyBoardHID and ended by
            ' a terminating key, not from fixed letter keys. Letters here only highlight, except
            ' A, S, D and F. Nothing in this branch clears or sets the slider bit LEDs.
            If intMode = 2 Then
                Select Case e.KeyCode 'For every key that is pressed
                    Case Keys.Left              'Left-arrow
                        Button94.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard (note, D-PAD 'left' button is used for the LEFT ARROW)
                    Case Keys.Right             'Right-arrow
                        Button96.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard (note, D-PAD 'right' button is used for the RIGHT ARROW)
                    Case Keys.Up                'Up-arrow
                        Button93.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard (note, D-PAD 'up' button is used for the UP ARROW)
                    Case Keys.Down              'Down-arrow
                        Button95.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard (note, D-PAD 'down' button is used for the DOWN ARROW)
                    ' The Case value is Keys.Enter combined by And with the Boolean test intTRMC =
                    ' 40, and the comparison binds first. True converts to all bits set and False
                    ' to zero, so the value is the Enter code itself when intTRMC is 40 and zero
                    ' otherwise. Enter therefore only matches here in that state; in any other
                    ' state it lights nothing and reads no position in this mode.
                    Case Keys.Enter And intTRMC = 40  'ENTER key
                        Button104.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        ' The text is read during KeyDown, before this key's own character is
                        ' delivered to the box, so the characters examined are the ones typed
                        ' before the terminating key.
                        strKeyBoardHID = txtKeyBoardHID.Text
                        ' Mid counts from 1, so starting at Length - 3 and taking 4 characters
                        ' gives the last four characters of the text. For example, "AB0123" has
                        ' length 6, so Mid starts at 3 and returns "0123". With three characters or
                        ' fewer the start is held at 1, since Mid throws on a start below 1, and
                        ' the whole text is read; an empty box reads "" and the slider gets 0.
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        ' The label keeps the four characters exactly as read, leading zeros
                        ' included, while the slider gets the number Val parses from them. For
                        ' "0123" the label shows "0123" and the slider gets 123. Val stops at the
                        ' first character that is not part of a number and gives 0 when no digit
                        ' leads, so "12a4" gives 12 and "abcd" gives 0.
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    Case Keys.CapsLock          'CAPS LOCK key
                        Button82.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D0
                        Button37.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D1
                        Button28.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D2
                        Button29.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D3
                        Button30.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D4
                        Button31.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D5
                        Button32.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D6
                        Button33.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D7
                        Button34.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D8
                        Button35.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.D9
                        Button36.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad0
                        Button47.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad1
                        Button44.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad2
                        Button45.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad3
                        Button46.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad4
                        Button41.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad5
                        Button42.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad6
                        Button43.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad7
                        Button38.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad8
                        Button39.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumPad9
                        Button40.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Q
                        Button106.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.W
                        Button2.BackColor = Color.Lime  'Highlight the key in the on-screen keyboard 
                    Case Keys.E
                        Button3.BackColor = Color.Lime  'Highlight the key in the on-screen keyboard 
                    Case Keys.R
                        Button4.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.T
                        Button5.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Y
                        Button6.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.U
                        Button7.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.I
                        Button8.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.O
                        Button9.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.P
                        Button10.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.A
                        Button11.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        ' In mode 2, A, S, D and F stand for buttons 1 to 4, the role the digit
                        ' keys 1 to 4 have in modes 1 and 3. As there, this handler only turns the
                        ' indicators on.
                        swiButton1.Value = True     'On GUI, in Manual Control mode => Positive-turn on LED next to button
                        ledTTLBut1.Value = True     'On GUI, in TTL GROUP => Positive-turn on LED next to button
                    Case Keys.S
                        Button12.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        swiButton2.Value = True     'On GUI, in Manual Control mode => Positive-turn on LED next to button
                        ledTTLBut2.Value = True     'On GUI, in TTL GROUP => Positive-turn on LED next to button
                    Case Keys.D
                        Button13.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        swiButton3.Value = True     'On GUI, in Manual Control mode => Positive-turn on LED next to button
                        ledTTLBut3.Value = True     'On GUI, in TTL GROUP => Positive-turn on LED next to button
                    Case Keys.F
                        Button14.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        swiButton4.Value = True     'On GUI, in Manual Control mode => Positive-turn on LED next to button
                        ledTTLBut4.Value = True     'On GUI, in TTL GROUP => Positive-turn on LED next to button
                    Case Keys.G
                        Button15.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.H
                        Button16.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.J
                        Button17.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.K
                        Button18.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.L
                        Button19.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Z
                        Button20.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.X
                        Button21.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.C
                        Button22.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.V
                        Button23.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.B
                        Button24.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.N
                        Button25.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.M
                        Button26.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    ' Same And rule as the Enter case: Space only matches when intTRMC is 44. In
                    ' any other state Space lights nothing in this mode, unlike modes 1 and 3,
                    ' where it always lights.
                    Case Keys.Space And intTRMC = 44
                        Button27.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    Case Keys.OemOpenBrackets
                        Button48.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.OemCloseBrackets
                        Button49.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Back
                        Button52.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    ' Minus only matches when intTRMC is 45. Each terminating key below likewise
                    ' pairs with one intTRMC value and reads the same last four characters.
                    Case Keys.OemMinus And intTRMC = 45
                        Button50.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    ' Plus only matches when intTRMC is 46.
                    Case Keys.Oemplus And intTRMC = 46
                        Button51.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    ' Semicolon only matches when intTRMC is 51.
                    Case Keys.OemSemicolon And intTRMC = 51
                        Button53.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    Case Keys.Oemtilde
                        Button54.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    ' Quote only matches when intTRMC is 50.
                    Case Keys.OemQuotes And intTRMC = 50
                        Button55.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    ' Comma only matches when intTRMC is 54.
                    Case Keys.Oemcomma And intTRMC = 54
                        Button56.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    ' Period only matches when intTRMC is 55.
                    Case Keys.OemPeriod And intTRMC = 55
                        Button57.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    ' Question-mark key only matches when intTRMC is 56.
                    Case Keys.OemQuestion And intTRMC = 56
                        Button58.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                    Case Keys.ShiftKey
                        Button59.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        Button83.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Menu
                        Button60.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        Button86.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.RWin
                        Button61.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Apps
                        Button62.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.ControlKey
                        Button63.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        Button84.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Escape
                        Button65.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F1
                        Button66.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F2
                        Button67.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F3
                        Button68.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F4
                        Button69.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F5
                        Button70.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F6
                        Button71.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F7
                        Button72.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F8
                        Button73.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F9
                        Button74.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F10
                        Button75.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F11
                        Button76.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.F12
                        Button77.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Oem8
                        Button64.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    ' 9 is the Tab key code. The same And rule as the Enter case applies: the
                    ' value is 9 when intTRMC is 43 and zero otherwise, so Tab is only taken as a
                    ' terminating key in that state.
                    Case 9 And intTRMC = 43
                        ' This is the only case that sets SuppressKeyPress; every other key still
                        ' has its key press delivered.
                        e.SuppressKeyPress = True           'turn off the default KeyBoardHID behaviour, which is move the cursor focus to the next button
                        Button81.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                        strKeyBoardHID = txtKeyBoardHID.Text
                        strLastMode2SliderPosition = Mid(strKeyBoardHID, Math.Max(strKeyBoardHID.Length - 3, 1), 4)
                        lblSliderValue.Text = strLastMode2SliderPosition
                        sliSlider.Value = Val(strLastMode2SliderPosition)
                        ' Handled is also set for every key at the end of the handler.
                        e.Handled = True                    'turn off the default KeyBoardHID behaviour, for good measure
                    Case Keys.F9
                        Button82.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.LWin
                        Button85.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Scroll
                        Button79.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Pause
                        Button80.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Insert
                        Button87.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Home
                        Button88.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.PageUp
                        Button89.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Decimal
                        Button103.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.End
                        Button91.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.PageDown
                        Button92.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.NumLock
                        Button97.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Multiply
                        Button99.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Subtract
                        Button100.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Add
                        Button101.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.Delete
                        Button90.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 
                    Case Keys.OemPipe
                        Button105.BackColor = Color.Lime 'Highlight the key in the on-screen keyboard 

                End Select
            End If
        End If
        ' This is set for every key, in every mode, and with the preview flag off. Only the Tab
        ' case above also sets SuppressKeyPress.
        e.Handled = True    'turn off the default KeyBoardHID behaviour, for good measure
    End Sub

End Class
