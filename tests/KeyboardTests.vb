Imports DorviRia
Imports NationalInstruments.UI.WindowsForms

''' <summary>The keyboard HID preview: keys down and up, the slider-key timer, the mode LEDs.</summary>
Public Class KeyboardTests

    ''' <summary>
    ''' Index equals bit number, ledTTLSli1 being bit 0. The loop in the slider-bit test depends on
    ''' this order, and position 22 (binary 10110) reads as {False, True, True, False, True}.
    ''' </summary>
    Private Shared Function SliderBits(main As frmMain) As Led()
        Return {main.ledTTLSli1, main.ledTTLSli2, main.ledTTLSli3, main.ledTTLSli4, main.ledTTLSli5}
    End Function

    ''' <summary>
    ''' Keys count as lit when their BackColor is Lime. Names come back in control order, so a test
    ''' expecting two names sorts them first.
    ''' </summary>
    Private Shared Function LitKeys(main As frmMain) As String()
        Return (From key In main.grpKeyboard.Controls.OfType(Of Button)() Where key.BackColor = Color.Lime Select key.Name).ToArray()
    End Function

    <Fact>
    Public Sub ModeOneKeysLightTheKeyTheButtonAndTheSlider()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       ' In mode 1 W is the slider key of segment 22, the 23rd letter counted from
                       ' A as 0. The label shows 87, the value of Keys.W.
                       KeyDown(main, Keys.W)
                       Assert.Equal(Color.Lime, main.Button2.BackColor)
                       Assert.Equal("87", main.lblCurrentKey.Text)
                       Assert.Equal(22, main.sliSlider.Value)
                       Assert.Equal("22", main.lblSliderValue.Text)
                       Assert.Equal({False, True, True, False, True}, SliderBits(main).Select(Function(led) led.Value))
                       ' D2 is button 2 in mode 1. Pressing it lights its key Button29, the switch
                       ' and the TTL LED, and releasing it puts all three back to
                       ' Control.DefaultBackColor or False.
                       KeyDown(main, Keys.D2)
                       Assert.Equal(Color.Lime, main.Button29.BackColor)
                       Assert.True(main.swiButton2.Value)
                       Assert.True(main.ledTTLBut2.Value)
                       Assert.False(main.swiButton1.Value)
                       KeyUp(main, Keys.D2)
                       Assert.Equal(Control.DefaultBackColor, main.Button29.BackColor)
                       Assert.False(main.swiButton2.Value)
                       Assert.False(main.ledTTLBut2.Value)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ModeTwoButtonsAreASDFAndTheTerminatingKeyReadsTheLastFourDigits()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(2)
                       ' In mode 2 the buttons are A S D F, so S is button 2. A button key leaves
                       ' the slider at its starting 0.
                       KeyDown(main, Keys.S)
                       Assert.True(main.swiButton2.Value)
                       Assert.True(main.ledTTLBut2.Value)
                       Assert.Equal(0, main.sliSlider.Value)
                       KeyUp(main, Keys.S)
                       Assert.False(main.swiButton2.Value)
                       Assert.Equal(Control.DefaultBackColor, main.Button12.BackColor)
                       ' Two readings are separated by a line feed, and Enter takes only the last
                       ' four characters, "0512", giving 512. An empty box afterwards gives a
                       ' blank label and a slider at 0 rather than an error.
                       main.txtKeyBoardHID.Text = "0700" & vbLf & "0512"
                       KeyDown(main, Keys.Enter)
                       Assert.Equal("0512", main.lblSliderValue.Text)
                       Assert.Equal(512, main.sliSlider.Value)
                       Assert.Equal(Color.Lime, main.Button104.BackColor)
                       main.txtKeyBoardHID.Text = ""
                       KeyDown(main, Keys.Enter)
                       Assert.Equal("", main.lblSliderValue.Text)
                       Assert.Equal(0, main.sliSlider.Value)
                   End Sub)
    End Sub

    <Fact>
    Public Sub ModeTwoReadsOnlyOnTheKeyPairedWithTheTerminatingCode()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(2)
                       ' Code 51 pairs with the semicolon key, so Enter stops reading the text and
                       ' only OemSemicolon sets the slider to 300.
                       Module1.intTRMC = 51
                       main.txtKeyBoardHID.Text = "0300"
                       KeyDown(main, Keys.Enter)
                       Assert.Equal(0, main.sliSlider.Value)
                       Assert.NotEqual(Color.Lime, main.Button104.BackColor)
                       KeyDown(main, Keys.OemSemicolon)
                       Assert.Equal(300, main.sliSlider.Value)
                       Module1.intTRMC = 43
                       main.txtKeyBoardHID.Text = "0301"
                       ' The KeyEventArgs is built here so that SuppressKeyPress can be read after
                       ' the handler runs. With code 43 the Tab key both reads the text and is
                       ' marked suppressed.
                       Dim tab As New KeyEventArgs(Keys.Tab)
                       Raise(main, "OnKeyDown", tab)
                       Assert.Equal(301, main.sliSlider.Value)
                       Assert.True(tab.SuppressKeyPress)
                   End Sub)
    End Sub

    <Fact>
    Public Sub SliderBitLedsShowThePositionOfEverySliderKeyInBinary()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(3)
                       ' The 32 slider keys are listed in segment order 0 to 31. Each press must
                       ' set the slider to its position and store the key's code in
                       ' intLastSliderKeyCode.
                       Dim sliderKeys As Keys() = {Keys.A, Keys.B, Keys.C, Keys.D, Keys.E, Keys.F, Keys.G, Keys.H, Keys.I, Keys.J, Keys.K,
                           Keys.L, Keys.M, Keys.N, Keys.O, Keys.P, Keys.Q, Keys.R, Keys.S, Keys.T, Keys.U, Keys.V, Keys.W, Keys.X,
                           Keys.Y, Keys.Z, Keys.OemOpenBrackets, Keys.OemCloseBrackets, Keys.OemQuestion, Keys.OemSemicolon,
                           Keys.Oemtilde, Keys.Oemcomma}
                       For position As Integer = 0 To 31
                           KeyDown(main, sliderKeys(position))
                           Assert.Equal(position, main.sliSlider.Value)
                           Assert.Equal(CInt(sliderKeys(position)), Module1.intLastSliderKeyCode)
                           For bit As Integer = 0 To 4
                               Assert.Equal((position >> bit And 1) = 1, SliderBits(main)(bit).Value)
                           Next
                       Next
                       ' OemPeriod also gives segment 31, the same as Oemcomma, the last key in
                       ' the list.
                       KeyDown(main, Keys.OemPeriod)
                       Assert.Equal(31, main.sliSlider.Value)
                   End Sub)
    End Sub

    <Fact>
    Public Sub AKeyWithNoCaseLightsNothingAndKeepsTheSlider()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       ' E is segment 4, binary 100, so only ledTTLSli3 (bit 2) is lit. F13, value
                       ' 124, is shown in the label but has no case, so Button3 stays the only lit
                       ' key and the slider stays at 4.
                       KeyDown(main, Keys.E)
                       KeyDown(main, Keys.F13)
                       Assert.Equal("124", main.lblCurrentKey.Text)
                       Assert.Equal({"Button3"}, LitKeys(main))
                       Assert.Equal(4, main.sliSlider.Value)
                       Assert.True(main.ledTTLSli3.Value)
                       ' Modes 1 and 3 have no release case for slider keys: the timer clears them.
                       KeyUp(main, Keys.E)
                       Assert.Equal({"Button3"}, LitKeys(main))
                   End Sub)
    End Sub

    <Fact>
    Public Sub SliderKeyTimerRelightsTheLastSliderKeyInModesOneAndThree()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       ' W, E and then D1 are pressed, and the last slider key is set back to W.
                       ' In modes 1 and 3 a tick clears the slider keys and relights only that
                       ' one: E's Button3 goes dark, W's Button2 comes back, and the button key
                       ' Button28 stays lit.
                       KeyDown(main, Keys.W)
                       KeyDown(main, Keys.E)
                       KeyDown(main, Keys.D1)
                       Module1.intLastSliderKeyCode = Keys.W
                       Tick(main.tmrSliderKeyDown)
                       Assert.Equal({"Button2", "Button28"}, LitKeys(main).OrderBy(Function(name) name))
                       ' In mode 2 the tick clears the slider keys without relighting any, leaving
                       ' only Button28.
                       Module1.intMode = 2
                       Tick(main.tmrSliderKeyDown)
                       Assert.Equal({"Button28"}, LitKeys(main))
                   End Sub)
    End Sub

    <Fact>
    Public Sub ModeLedsSwitchTheModeAndTheSliderRange()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       ' Clicks go in the order 2, 3, 1, so every click changes the mode. Each
                       ' click must light only its own LED and set the slider maximum: 1023 for
                       ' mode 2's 10-bit reading, 31 for the 32 segments of modes 1 and 3.
                       Dim leds As Led() = {main.ledMode1Active, main.ledMode2Active, main.ledMode3Active}
                       For Each clicked As Integer In {2, 3, 1}
                           Click(leds(clicked - 1))
                           Assert.Equal(clicked, Module1.intMode)
                           Assert.Equal({clicked = 1, clicked = 2, clicked = 3}, leds.Select(Function(led) led.Value))
                           Assert.Equal(If(clicked = 2, 1023, 31), main.sliSlider.Range.Maximum)
                       Next
                   End Sub)
    End Sub

    <Fact>
    Public Sub CtrlShiftAltDSizesTheWindowTo1366By768Centred()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       ' The modifiers are combined into one Keys value, as KeyData carries them.
                       ' On a 1920 by 1040 working area the window must land at Left 277 and Top
                       ' 136, and CInt rounds an odd difference to even.
                       KeyDown(main, Keys.D Or Keys.Control Or Keys.Shift Or Keys.Alt)
                       Assert.Equal(New Size(1366, 768), main.Size)
                       Dim area As Rectangle = Screen.PrimaryScreen.WorkingArea
                       Assert.Equal(CInt((area.Width - 1366) / 2), main.Left)
                       Assert.Equal(CInt((area.Height - 768) / 2), main.Top)
                   End Sub)
    End Sub

End Class
