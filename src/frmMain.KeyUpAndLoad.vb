Imports System
Imports System.Threading.Thread
Imports System.Globalization.CultureInfo
Imports System.Threading.Timer
Imports Microsoft.Win32
Imports System.Drawing.Color
Imports System.Drawing.SystemColors
Imports System.Math
Imports System.Convert


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Clears the on-screen highlight of a key when it is released, and for the four device-button
    ''' keys also resets that button's switch and TTL LED. It does nothing unless the keyboard HID
    ''' preview is on, and it only knows modes 1, 2 and 3. With any other intMode value nothing is
    ''' cleared, but the key is still marked handled below.
    ''' </summary>
    Private Sub frmMain_KeyUp(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        ' The preview flag is turned on at load together with the menu check, and the two must be
        ' kept in step when the menu toggles it.
        If booKeyboardHIDPreview = True Then
            ' Modes 1 and 3 share this table. It has no letter keys and none of the bracket,
            ' semicolon, tilde, comma, period, question or Divide keys. A key with no case here
            ' keeps whatever highlight it has.
            If intMode = 1 Or intMode = 3 Then
                ' e.KeyCode holds only the key, with the Shift, Ctrl and Alt bits stripped off. A
                ' release of Shift+1 still matches the D1 case. Select Case runs at most one
                ' branch for each release, so each key code here clears at most one group of
                ' buttons.
                Select Case e.KeyCode
                    ' The four arrows map to Button93 to Button96 in the order Up, Left, Down,
                    ' Right. The mode 2 table keeps the same pairing, so an arrow clears the same
                    ' on-screen key in every mode.
                    Case System.Windows.Forms.Keys.Left
                        ' Every branch writes Control.DefaultBackColor, the shared default control
                        ' colour, not a colour saved before the highlight. So the button returns
                        ' to that standard colour whatever BackColor it had earlier.
                        Button94.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Right
                        Button96.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Up
                        Button93.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Down
                        Button95.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Enter
                        ' Keys.Enter has the same value as Keys.Return, and the keypad Enter
                        ' reports that same KeyCode. Releasing either Enter key clears Button104.
                        Button104.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.CapsLock
                        Button82.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D0
                        ' The digit row is numbered in keyboard order rather than numeric order,
                        ' with Button28 for 1 through Button36 for 9 and 0 last at Button37. The
                        ' mode 2 table below uses the same buttons for the digits.
                        Button37.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    ' In modes 1 and 3 the digit keys 1 to 4 stand for device buttons 1 to 4.
                    ' Releasing one clears its key highlight and also sets the matching swiButton
                    ' and ledTTLBut back to 0, so both indicators show the button as up.
                    Case System.Windows.Forms.Keys.D1
                        Button28.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        ' The switch and the LED are written to 0 on every release of 1, even when
                        ' they already read 0. A release that arrives with no press before it just
                        ' leaves them at 0.
                        swiButton1.Value = 0
                        ledTTLBut1.Value = 0
                    Case System.Windows.Forms.Keys.D2
                        Button29.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        ' These are the same three writes as for 1, aimed at the second switch and
                        ' LED. The three assignments touch separate controls, so their order
                        ' within the case does not matter.
                        swiButton2.Value = 0
                        ledTTLBut2.Value = 0
                    Case System.Windows.Forms.Keys.D3
                        Button30.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        swiButton3.Value = 0
                        ledTTLBut3.Value = 0
                    Case System.Windows.Forms.Keys.D4
                        Button31.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        swiButton4.Value = 0
                        ledTTLBut4.Value = 0
                    ' D4 is the last digit tied to a device button. Releasing D5 to D9 or D0 only
                    ' clears that key's highlight and leaves every switch and LED as it was.
                    Case System.Windows.Forms.Keys.D5
                        Button32.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D6
                        Button33.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D7
                        Button34.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D8
                        Button35.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D9
                        Button36.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad0
                        ' Keypad digits arrive as NumPad0 to NumPad9 only while Num Lock is on.
                        ' With it off, the same physical keys report Insert, End, Down, Next and
                        ' so on, and the navigation cases further down clear those buttons
                        ' instead.
                        Button47.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad1
                        ' The keypad buttons are numbered row by row from the top: 7 8 9 are
                        ' Button38 to Button40, 4 5 6 are Button41 to Button43, 1 2 3 are Button44
                        ' to Button46, and 0 is Button47. The key digit and the button number
                        ' therefore do not rise together.
                        Button44.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad2
                        Button45.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad3
                        Button46.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad4
                        Button41.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad5
                        Button42.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad6
                        Button43.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad7
                        Button38.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad8
                        Button39.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad9
                        Button40.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Space
                        ' Space clears Button27, the number just before the digit row that starts
                        ' at Button28. The mode 2 table clears the same button for Space.
                        Button27.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Back
                        ' Keys.Back is the Backspace key.
                        Button52.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemMinus
                        ' OemMinus and Oemplus are the minus and equals keys on the main row of a
                        ' US layout. The keypad minus and plus report Subtract and Add instead,
                        ' and those cases clear Button100 and Button101.
                        Button50.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Oemplus
                        Button51.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemQuotes
                        ' OemQuotes is the apostrophe key on a US layout, and it clears Button55.
                        ' This key and number stay the same in the mode 2 table.
                        Button55.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    ' KeyCode reports Keys.ShiftKey for both the left and the right Shift, so the
                    ' release cannot tell the sides apart. Both on-screen Shift keys are cleared
                    ' together.
                    Case System.Windows.Forms.Keys.ShiftKey
                        Button59.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        Button83.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    ' Left and right Alt both arrive as Keys.Menu, so both Alt buttons are
                    ' cleared.
                    Case System.Windows.Forms.Keys.Menu
                        Button60.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        Button86.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    ' The Windows keys have separate codes, RWin here and LWin further down, so
                    ' each clears only its own button.
                    Case System.Windows.Forms.Keys.RWin
                        Button61.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    ' Keys.Apps is the context menu key. It clears Button62, separate from both
                    ' Windows key buttons.
                    Case System.Windows.Forms.Keys.Apps
                        Button62.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    ' Left and right Ctrl both arrive as Keys.ControlKey, so both Ctrl buttons are
                    ' cleared.
                    Case System.Windows.Forms.Keys.ControlKey
                        Button63.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        Button84.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Escape
                        ' Escape clears Button65, the number just before the function keys begin.
                        Button65.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F1
                        ' F1 to F12 map in sequence to Button66 to Button77, so the button number
                        ' is the function key number plus 65. For example, F5 gives 5 + 65 = 70,
                        ' which is Button70.
                        Button66.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F2
                        Button67.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F3
                        Button68.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F4
                        Button69.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F5
                        Button70.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F6
                        Button71.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F7
                        Button72.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F8
                        Button73.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F9
                        Button74.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F10
                        Button75.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F11
                        Button76.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F12
                        Button77.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Oem8
                        Button64.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case 999
                        Button81.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F9
                        Button82.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.LWin
                        ' LWin clears only Button85, while the RWin case above clears Button61.
                        ' Holding one Windows key and releasing the other leaves the held key's
                        ' highlight in place.
                        Button85.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Scroll
                        ' Keys.Scroll is the Scroll Lock key and Keys.Pause is the Pause/Break
                        ' key. They clear Button79 and Button80.
                        Button79.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Pause
                        Button80.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Insert
                        Button87.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Home
                        Button88.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Prior
                        ' In the Keys enum, Prior is Page Up and Next is Page Down. The six-key
                        ' block is numbered Insert, Home, Page Up as Button87 to Button89, then
                        ' Delete, End, Page Down as Button90 to Button92.
                        Button89.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Decimal
                        ' Keys.Decimal is the keypad point with Num Lock on. With Num Lock off,
                        ' the same key reports Delete and clears Button90 through the Delete case
                        ' instead.
                        Button103.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.End
                        Button91.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Next
                        Button92.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumLock
                        ' Releasing Num Lock only clears its own highlight. The Num Lock state is
                        ' not read anywhere in this handler.
                        Button97.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Multiply
                        ' Multiply, Subtract and Add are the keypad operator codes, separate from
                        ' the main-row keys, and they clear Button99 to Button101.
                        Button99.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Subtract
                        Button100.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Add
                        Button101.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Delete
                        Button90.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemPipe
                        ' OemPipe is the backslash and pipe key on a US layout, and it clears
                        ' Button105.
                        Button105.BackColor = System.Windows.Forms.Control.DefaultBackColor
                End Select
            End If
            ' This is a separate If, not an ElseIf, but intMode can match only one of the two
            ' tests, so exactly one table runs. This mode 2 table is a superset of the one above.
            ' It adds the letters, the punctuation keys and Divide.
            If intMode = 2 Then
                ' The match is on KeyCode, the same as in the mode 1 table. Every key the two
                ' tables share clears the same button, so a change to a shared mapping has to be
                ' made in both tables to keep the modes in step.
                Select Case e.KeyCode
                    Case System.Windows.Forms.Keys.Left
                        Button94.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Right
                        Button96.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Up
                        Button93.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Down
                        Button95.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Enter
                        Button104.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.CapsLock
                        Button82.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D0
                        Button37.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D1
                        ' A device button in mode 2 is released only through its letter. For
                        ' example, with A held, releasing 1 clears Button28 but leaves swiButton1
                        ' and ledTTLBut1 as they are until A comes up.
                        Button28.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D2
                        Button29.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D3
                        Button30.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D4
                        Button31.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D5
                        Button32.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D6
                        Button33.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D7
                        Button34.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D8
                        Button35.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.D9
                        Button36.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad0
                        Button47.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad1
                        Button44.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad2
                        Button45.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad3
                        Button46.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad4
                        Button41.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad5
                        Button42.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad6
                        Button43.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad7
                        Button38.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad8
                        Button39.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumPad9
                        Button40.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Q
                        ' Letters arrive as Keys.A to Keys.Z whatever the Shift or Caps Lock
                        ' state, because KeyCode carries no case. The top letter row starts at
                        ' Button106 for Q, then runs Button2 to Button10 for W to P.
                        Button106.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.W
                        Button2.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.E
                        Button3.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.R
                        Button4.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.T
                        Button5.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Y
                        Button6.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.U
                        Button7.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.I
                        Button8.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.O
                        Button9.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.P
                        Button10.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    ' In mode 2 the device buttons come in as A, S, D and F instead of the digits.
                    ' A to F here reset swiButton1 to 4 and ledTTLBut1 to 4, and D1 to D4 in this
                    ' table only clear the key highlight.
                    Case System.Windows.Forms.Keys.A
                        ' The home row continues the letter numbering after P's Button10. A to F
                        ' are Button11 to Button14, and G to L are Button15 to Button19.
                        Button11.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        swiButton1.Value = 0
                        ledTTLBut1.Value = 0
                    Case System.Windows.Forms.Keys.S
                        Button12.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        swiButton2.Value = 0
                        ledTTLBut2.Value = 0
                    Case System.Windows.Forms.Keys.D
                        Button13.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        swiButton3.Value = 0
                        ledTTLBut3.Value = 0
                    Case System.Windows.Forms.Keys.F
                        Button14.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        swiButton4.Value = 0
                        ledTTLBut4.Value = 0
                    Case System.Windows.Forms.Keys.G
                        Button15.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.H
                        Button16.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.J
                        Button17.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.K
                        Button18.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.L
                        Button19.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Z
                        ' The bottom letter row, Z to M, clears Button20 to Button26 in keyboard
                        ' order, which brings the numbering right up to Space at Button27.
                        Button20.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.X
                        Button21.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.C
                        Button22.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.V
                        Button23.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.B
                        Button24.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.N
                        Button25.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.M
                        Button26.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Space
                        Button27.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemOpenBrackets
                        ' OemOpenBrackets and OemCloseBrackets are the [ and ] keys on a US
                        ' layout. They clear Button48 and Button49.
                        Button48.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemCloseBrackets
                        Button49.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Back
                        Button52.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemMinus
                        Button50.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Oemplus
                        Button51.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemSemicolon
                        ' Semicolon, tilde, quote, comma, period and question mark clear Button53
                        ' to Button58 in that order. Oemtilde is the backtick key on a US layout,
                        ' and OemQuestion is the slash key on the main row.
                        Button53.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Oemtilde
                        Button54.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemQuotes
                        Button55.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Oemcomma
                        Button56.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemPeriod
                        Button57.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemQuestion
                        Button58.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    ' Both Shift keys arrive as Keys.ShiftKey here too, so both buttons are
                    ' cleared.
                    Case System.Windows.Forms.Keys.ShiftKey
                        Button59.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        Button83.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Menu
                        ' As in the mode 1 table, one Keys.Menu release clears Button60 and
                        ' Button86 together. In the same way, the ControlKey case below clears
                        ' Button63 and Button84 together.
                        Button60.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        Button86.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.RWin
                        Button61.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Apps
                        Button62.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.ControlKey
                        Button63.BackColor = System.Windows.Forms.Control.DefaultBackColor
                        Button84.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Escape
                        Button65.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F1
                        Button66.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F2
                        Button67.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F3
                        Button68.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F4
                        Button69.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F5
                        Button70.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F6
                        Button71.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F7
                        Button72.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F8
                        Button73.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F9
                        Button74.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F10
                        Button75.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F11
                        Button76.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F12
                        Button77.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Oem8
                        Button64.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case 999
                        Button81.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.F9
                        Button82.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.ControlKey
                        'Do Nothing
                    Case System.Windows.Forms.Keys.LWin
                        Button85.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Menu
                        'Do nothing
                    Case System.Windows.Forms.Keys.Scroll
                        Button79.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Pause
                        Button80.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Insert
                        Button87.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Home
                        Button88.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Prior
                        Button89.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Decimal
                        ' The keypad point clears Button103 here too. With Num Lock off, it
                        ' arrives as Delete and clears Button90 instead.
                        Button103.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.End
                        Button91.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Next
                        Button92.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.NumLock
                        Button97.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Divide
                        ' Keys.Divide is the keypad slash, distinct from OemQuestion on the main
                        ' row, which clears Button58 above. It clears Button98.
                        Button98.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Multiply
                        Button99.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Subtract
                        Button100.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Add
                        Button101.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.Delete
                        Button90.BackColor = System.Windows.Forms.Control.DefaultBackColor
                    Case System.Windows.Forms.Keys.OemPipe
                        Button105.BackColor = System.Windows.Forms.Control.DefaultBackColor
                End Select
            End If
        End If
        ' Runs on every release, whatever the mode and even with the preview off. With KeyPreview
        ' on, this form handler runs before the focused text box sees the key, so the release
        ' counts as handled here.
        e.Handled = True
    End Sub

    ''' <summary>
    ''' Runs when the form loads, before it is first shown. In order, it fixes the culture, turns on
    ''' key preview, lights the LED for intMode, turns the HID preview on with its menu check,
    ''' focuses the input text box and then starts both timers. Load reads intMode without setting
    ''' it, so the mode must already be held there when Load runs.
    ''' </summary>
    Private Sub frmMain_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Fixes number and date formatting to en-US for this UI thread, whatever the Windows
        ' regional settings are. For example, 1.5 is then parsed and shown with a point rather
        ' than a comma. This comes first so that everything done after it in Load uses that
        ' culture.
        System.Windows.Forms.Application.CurrentCulture = New System.Globalization.CultureInfo("EN-US")

        ' Lets the form's key handlers see every key before the focused control does. Without it,
        ' keys typed into txtKeyBoardHID would never reach frmMain_KeyUp and highlights would
        ' never clear.
        Me.KeyPreview = True

        ShowWaitCursor()

        ' Only the LED for the current mode lights. An intMode outside 1 to 3 lights none.
        If intMode = 1 Then ledMode1Active.Value = True
        ' These are three separate If lines rather than ElseIf, and at most one of them matches.
        ' None of the LEDs is set to False here, so an LED that does not match keeps whatever
        ' Value it already had. For example, intMode 2 sets only ledMode2Active.
        If intMode = 2 Then ledMode2Active.Value = True
        If intMode = 3 Then ledMode3Active.Value = True

        ' The menu check and booKeyboardHIDPreview are set together so the menu shows the real
        ' preview state from the start.
        KeyboardHIDPreviewToolStripMenuItem.CheckState = CheckState.Checked
        ' From here on, frmMain_KeyUp clears highlights for the current mode on each key release.
        ' If this were set False, releases would only be marked handled.
        booKeyboardHIDPreview = True
        ' Keys sent by the device go to this text box. Because of KeyPreview, the form handlers
        ' still see them first.
        txtKeyBoardHID.Focus()

        ' 50 ms, so the slider key timer ticks about 20 times a second once enabled.
        tmrSliderKeyDown.Interval = 50
        ' Interval is set before Enabled, so the timer starts with the 50 ms period already in
        ' place.
        tmrSliderKeyDown.Enabled = True

        ' 1000 ms, so the first startup tick comes about one second after Load. It is started
        ' last, after the mode LEDs and preview flag are already set.
        tmrStartup.Interval = 1000
        ' With 1000 ms here and 50 ms on the slider timer, about 1000 / 50 = 20 slider intervals
        ' pass before the first startup tick.
        tmrStartup.Enabled = True

    End Sub

End Class
