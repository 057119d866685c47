' Handles the main form's slider key highlighting, slider mode selection and menu commands. On
' each timer tick, the code clears the key preview and, in modes 1 and 3, turns the button for the
' last slider key code lime. Three LED controls each set intMode and the slider range, and light
' only their own LED. The About Hardware command turns key preview and the timer off and toggles
' Num Lock. It then parses the reply that has appeared in txtKeyBoardHID into the model, firmware,
' mode, segment, wait and terminator fields, resizes the slider and lights the matching mode LED.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Runs on each tick of tmrSliderKeyDown; AboutHardwareToolStripMenuItem_Click disables this
    ''' timer while it reads a device reply, so no highlighting happens during that read.
    ''' </summary>
    Private Sub tmrSliderKeyDown_Tick(ByVal sender As System.Object, _
                    ByVal e As System.EventArgs) Handles tmrSliderKeyDown.Tick
        ' Called before the mode check, so it runs on every tick whatever the value of intMode.
        Call Clear_Slider_Key_Preview()

        ' Highlighting happens only in modes 1 and 3, the two modes whose slider range the LED
        ' handlers set to 0 to 31; in mode 2 or any other value, the tick ends after the clear
        ' call.
        If intMode = 1 Or intMode = 3 Then

            ' Each case maps one recorded key code to exactly one button; a code not listed
            ' matches no case, so no button changes colour on this tick.
            Select Case intLastSliderKeyCode
                Case 81
                    Button106.BackColor = Color.Lime
                Case 87
                    Button2.BackColor = Color.Lime
                Case 69
                    Button3.BackColor = Color.Lime
                Case 82
                    Button4.BackColor = Color.Lime
                Case 84
                    Button5.BackColor = Color.Lime
                Case 89
                    Button6.BackColor = Color.Lime
                Case 85
                    Button7.BackColor = Color.Lime
                Case 73
                    Button8.BackColor = Color.Lime
                Case 79
                    Button9.BackColor = Color.Lime
                Case 80
                    Button10.BackColor = Color.Lime

                Case 65
                    Button11.BackColor = Color.Lime
                Case 83
                    Button12.BackColor = Color.Lime
                Case 68
                    Button13.BackColor = Color.Lime
                Case 70
                    Button14.BackColor = Color.Lime
                Case 71
                    Button15.BackColor = Color.Lime
                Case 72
                    Button16.BackColor = Color.Lime
                Case 74
                    Button17.BackColor = Color.Lime
                Case 75
                    Button18.BackColor = Color.Lime
                Case 76
                    Button19.BackColor = Color.Lime

                Case 90
                    Button20.BackColor = Color.Lime
                Case 88
                    Button21.BackColor = Color.Lime
                Case 67
                    Button22.BackColor = Color.Lime
                Case 86
                    Button23.BackColor = Color.Lime
                Case 66
                    Button24.BackColor = Color.Lime
                Case 78
                    Button25.BackColor = Color.Lime
                Case 77
                    Button26.BackColor = Color.Lime

                ' The last group uses codes above 185 and maps them to buttons numbered 48 to 58,
                ' in neither code order nor button order.
                Case 219
                    Button48.BackColor = Color.Lime
                Case 221
                    Button49.BackColor = Color.Lime
                Case 191
                    Button58.BackColor = Color.Lime
                Case 186
                    Button53.BackColor = Color.Lime
                Case 192
                    Button54.BackColor = Color.Lime
                Case 188
                    Button56.BackColor = Color.Lime
                Case 190
                    Button57.BackColor = Color.Lime

            End Select
        End If

    End Sub

    ''' <summary>
    ''' The report comes from Show_Slider_Position; the MouseDown and MouseUp handlers below do
    ''' nothing.
    ''' </summary>
    Private Sub cmdCurrentSliderPosReport_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCurrentSliderPosReport.Click
        Call Show_Slider_Position()
    End Sub

    Private Sub cmdCurrentSliderPosReport_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdCurrentSliderPosReport.MouseDown
        'sleep request not required
    End Sub

    Private Sub cmdCurrentSliderPosReport_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles cmdCurrentSliderPosReport.MouseUp
        'sleep request not required
    End Sub

    ''' <summary>
    ''' Sets mode 1 with a slider range of 0 to 31, the same range mode 3 uses.
    ''' </summary>
    Private Sub ledMode1Active_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ledMode1Active.Click
        intMode = 1
        sliSlider.Range = New NationalInstruments.UI.Range(0.0, 31.0)   'select min 0 and max 31 pending actual model

        ' All three LEDs are cleared and then only the one matching intMode is set, so exactly one
        ' stays lit; because intMode was assigned just above, only the first If can fire here.
        ledMode1Active.Value = False
        ledMode2Active.Value = False
        ledMode3Active.Value = False

        If intMode = 1 Then ledMode1Active.Value = True
        If intMode = 2 Then ledMode2Active.Value = True
        If intMode = 3 Then ledMode3Active.Value = True

        ' Clicking the LED takes the focus, so it is handed back to txtKeyBoardHID, the box the
        ' About Hardware command reads device replies from.
        txtKeyBoardHID.Focus() 'Ensure that mode operates correctly
    End Sub

    ''' <summary>
    ''' Mode 2 uses a range of 0 to 1023, much wider than the 0 to 31 of modes 1 and 3.
    ''' </summary>
    Private Sub ledMode2Active_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ledMode2Active.Click
        intMode = 2
        sliSlider.Range = New NationalInstruments.UI.Range(0.0, 1023.0)   'select min 0 and max 1023 pending actual model

        ledMode1Active.Value = False
        ledMode2Active.Value = False
        ledMode3Active.Value = False

        If intMode = 1 Then ledMode1Active.Value = True
        If intMode = 2 Then ledMode2Active.Value = True
        If intMode = 3 Then ledMode3Active.Value = True

        txtKeyBoardHID.Focus() 'Ensure that mode operates correctly
    End Sub

    ''' <summary>
    ''' Mode 3 sets the same range as mode 1; the two differ here only in the value stored in
    ''' intMode and the LED that lights.
    ''' </summary>
    Private Sub ledMode3Active_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ledMode3Active.Click
        intMode = 3
        sliSlider.Range = New NationalInstruments.UI.Range(0.0, 31.0)   'select min 0 and max 31 pending actual model

        ledMode1Active.Value = False
        ledMode2Active.Value = False
        ledMode3Active.Value = False

        If intMode = 1 Then ledMode1Active.Value = True
        If intMode = 2 Then ledMode2Active.Value = True
        If intMode = 3 Then ledMode3Active.Value = True

        txtKeyBoardHID.Focus() 'Ensure that mode operates correctly
    End Sub

    ''' <summary>
    ''' ShowDialog blocks this handler until frmConfigure is closed.
    ''' </summary>
    Private Sub ConfigureToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ConfigureToolStripMenuItem.Click
        frmConfigure.ShowDialog()
    End Sub

    ''' <summary>
    ''' Close runs the form's closing events first; End then ends the process at once, so nothing
    ''' after it runs.
    ''' </summary>
    Private Sub ExitToolStripMenuItem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ExitToolStripMenuItem.Click
        Me.Close()
        End
    End Sub

    ''' <summary>
    ''' intCounter and strMessage are form fields and must be reset here; otherwise a second call
    ''' would keep counting from the previous total and no line would match fields 1 to 6.
    ''' </summary>
    Private Sub AboutHardwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutHardwareToolStripMenuItem.Click
        intCounter = 0
        intStopCharPos = 0
        strMessage = ""

        ' The wait cursor stays until the ShowCursor call placed just before each message box.
        ShowWaitCursor()
        ' With a debugger attached, Num Lock is sent through SendKeys.SendWait. Otherwise
        ' keybd_event sends a key down (flag 0) and, after the wait, a key up (KEYEVENTF_KEYUP). Both paths
        ' parse the reply the same way.
        If System.Diagnostics.Debugger.IsAttached Then

            ' Key preview, the HID preview flag and the slider timer are all switched off before
            ' Num Lock is toggled, so keystrokes arriving during the wait reach only
            ' txtKeyBoardHID; all three are switched back on before the text is parsed.
            Me.KeyPreview = False
            Application.DoEvents()

            booKeyboardHIDPreview = False
            Application.DoEvents()

            tmrSliderKeyDown.Enabled = False
            Application.DoEvents()

            ' The box is emptied and focused because everything found in it after the wait is
            ' treated as the device reply.
            txtKeyBoardHID.Text = ""
            Application.DoEvents()

            txtKeyBoardHID.Focus() 'Ensure that mode operates correctly
            Application.DoEvents()

            ' Flush processes pending keystrokes before Num Lock is sent, so earlier input does
            ' not land in the freshly cleared box.
            SendKeys.Flush()
            Application.DoEvents()

            'check the NumLock state
            SendKeys.SendWait("{NUMLOCK}")
            Application.DoEvents()

            ' This wait is the only time the reply has to arrive; text typed after it is not read
            ' by this call.
            Call Wait(600)

            SendKeys.Flush()
            Application.DoEvents()

            'restore preview
            Me.KeyPreview = True
            Application.DoEvents()

            booKeyboardHIDPreview = True
            Application.DoEvents()

            tmrSliderKeyDown.Enabled = True
            Application.DoEvents()

            ' An empty box means no reply arrived, and the else branch shows the plugged-in
            ' message instead.
            If Len(txtKeyBoardHID.Text) > 0 Then

                Dim d As String
                Dim strData As String

                ' Parsed with the same field numbering as the non-debugger branch below.
                strarr = txtKeyBoardHID.Text.Split(Chr(13), Chr(10))
                For Each d In strarr

                    If d.Length > 1 Then
                        intCounter = intCounter + 1

                        If intCounter = 1 Then
                            strModelRev = d
                            strMessage = "Model: " & strModelRev & vbCrLf
                        End If

                        If intCounter = 2 Then
                            ' The second field must be plain numeric text, because CInt is applied
                            ' to the whole line with no search for an equals sign.
                            intFirmwareRev = CInt(d)
                            strMessage = strMessage & "Firmware rev: " & intFirmwareRev & vbCrLf
                        End If

                        If intCounter = 3 Then
                            ' InStr gives the 1-based position of "=" (0 when absent), and Mid
                            ' takes everything after it; for "Mode=2" the position is 5 and Mid(d,
                            ' 6, 1) gives "2". With no "=", the whole line is kept, and Val
                            ' returns 0 unless the line starts with a number.
                            intStopCharPos = InStr(d, "=")
                            strData = Mid(d, intStopCharPos + 1, Len(d) - intStopCharPos)
                            intMode = CInt(Val(strData))
                            strMessage = strMessage & "Mode: " & intMode & vbCrLf
                        End If

                        If intCounter = 4 Then
                            intStopCharPos = InStr(d, "=")
                            strData = Mid(d, intStopCharPos + 1, Len(d) - intStopCharPos)
                            intSegs = CInt(Val(strData))
                            strMessage = strMessage & "Segments slider divided into: " & intSegs & vbCrLf
                        End If

                        If intCounter = 5 Then
                            intStopCharPos = InStr(d, "=")
                            strData = Mid(d, intStopCharPos + 1, Len(d) - intStopCharPos)
                            intWait = CInt(Val(strData))
                            strMessage = strMessage & "Wait in mS before returning slider position in Mode 2: " & intWait & vbCrLf
                        End If

                        If intCounter = 6 Then
                            intStopCharPos = InStr(d, "=")
                            strData = Mid(d, intStopCharPos + 1, Len(d) - intStopCharPos)
                            intTRMC = CInt(Val(strData))
                            strMessage = strMessage & "Terminating character returned in Mode 2: " & intTRMC & vbCrLf
                        End If
                    End If
                Next

                ' For intSegs of 32 the range becomes 0 to 31; if the reply has fewer than four
                ' fields, intSegs keeps whatever value it held before this call.
                sliSlider.Range = New NationalInstruments.UI.Range(0.0, intSegs - 1)   'select min 0 and max pending model

                ledMode1Active.Value = False
                ledMode2Active.Value = False
                ledMode3Active.Value = False

                ' A mode outside 1 to 3 leaves all three LEDs dark, since they were all cleared
                ' just above.
                Select Case intMode
                    Case 1
                        ledMode1Active.Value = True
                    Case 2
                        ledMode2Active.Value = True
                    Case 3
                        ledMode3Active.Value = True
                End Select

                ShowCursor()

                ' strMessage lists only the fields that arrived, in reply order, each ending with
                ' a line break.
                MessageBox.Show(strMessage, "About Hardware", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            Else
                ShowCursor()
                MessageBox.Show("Cannot determine URP with Slider hardware details.  Please ensure the response pad is plugged in and select Help | About Hardware....", "About Hardware", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If

        Else
            ' Same setup as the debugger branch, but without the SendKeys.Flush calls around the
            ' Num Lock key.
            Me.KeyPreview = False
            Application.DoEvents()

            booKeyboardHIDPreview = False
            Application.DoEvents()

            tmrSliderKeyDown.Enabled = False
            Application.DoEvents()

            txtKeyBoardHID.Text = ""
            Application.DoEvents()

            txtKeyBoardHID.Focus() 'Ensure that mode operates correctly
            Application.DoEvents()

            'check the NumLock state
            keybd_event(VK_NUM, 0, &H0, 0)

            'wait and reset
            Call Wait(600)

            'setup for release of the NumLock key
            keybd_event(VK_NUM, 0, KEYEVENTF_KEYUP, 0)

            'restore preview
            Me.KeyPreview = True
            ' Preview and the timer come back on in the same order as in the debugger branch,
            ' before the reply is read.
            Application.DoEvents()

            booKeyboardHIDPreview = True
            Application.DoEvents()

            tmrSliderKeyDown.Enabled = True
            Application.DoEvents()

            If Len(txtKeyBoardHID.Text) > 0 Then

                Dim d As String
                Dim strData As String

                ' The reply holds one field per line, ended by CR, LF or both. Pieces of 0 or 1
                ' characters, such as the empty piece after a line end, are skipped and do not advance
                ' intCounter. The longer pieces are numbered in order: 1 model, 2 firmware, 3
                ' mode, 4 segments, 5 wait, 6 terminator. Any later pieces are ignored.
                strarr = txtKeyBoardHID.Text.Split(Chr(13), Chr(10))

                For Each d In strarr
                    If d.Length > 1 Then
                        intCounter = intCounter + 1

                        If intCounter = 1 Then
                            strModelRev = d
                            strMessage = "Model: " & strModelRev & vbCrLf
                        End If

                        If intCounter = 2 Then
                            intFirmwareRev = CInt(d)
                            strMessage = strMessage & "Firmware rev: " & intFirmwareRev & vbCrLf
                        End If

                        If intCounter = 3 Then
                            intStopCharPos = InStr(d, "=")
                            strData = Mid(d, intStopCharPos + 1, Len(d) - intStopCharPos)
                            ' The reply's mode overwrites intMode, which the timer tick and the
                            ' LED handlers also use.
                            intMode = CInt(Val(strData))
                            strMessage = strMessage & "Mode: " & intMode & vbCrLf
                        End If

                        If intCounter = 4 Then
                            intStopCharPos = InStr(d, "=")
                            strData = Mid(d, intStopCharPos + 1, Len(d) - intStopCharPos)
                            intSegs = CInt(Val(strData))
                            strMessage = strMessage & "Segments slider divided into: " & intSegs & vbCrLf
                        End If

                        If intCounter = 5 Then
                            intStopCharPos = InStr(d, "=")
                            strData = Mid(d, intStopCharPos + 1, Len(d) - intStopCharPos)
                            intWait = CInt(Val(strData))
                            strMessage = strMessage & "Wait in mS before returning slider position in Mode 2: " & intWait & vbCrLf
                        End If

                        If intCounter = 6 Then
                            intStopCharPos = InStr(d, "=")
                            strData = Mid(d, intStopCharPos + 1, Len(d) - intStopCharPos)
                            intTRMC = CInt(Val(strData))
                            strMessage = strMessage & "Terminating character returned in Mode 2: " & intTRMC & vbCrLf
                        End If

                    End If
                Next

                ' The range comes from the reported segment count, not from the fixed per-mode
                ' ranges the LED handlers set.
                sliSlider.Range = New NationalInstruments.UI.Range(0.0, intSegs - 1)   'select min 0 and max taken from firmware

                ledMode1Active.Value = False
                ledMode2Active.Value = False
                ledMode3Active.Value = False

                Select Case intMode
                    Case 1
                        ledMode1Active.Value = True
                    Case 2
                        ledMode2Active.Value = True
                    Case 3
                        ledMode3Active.Value = True
                End Select

                ShowCursor()

                MessageBox.Show(strMessage, "About Hardware", MessageBoxButtons.OK, MessageBoxIcon.Information)
                ' Every outcome of this handler ends with Exit Sub right after its message box.
                Exit Sub
            Else
                ShowCursor()
                MessageBox.Show("Cannot determine URP with Slider hardware details.  Please ensure the response pad is plugged in and select Help | About Hardware....", "About Hardware", MessageBoxButtons.OK, MessageBoxIcon.Information)
                Exit Sub
            End If


        End If

    End Sub

    ''' <summary>
    ''' ShowDialog keeps frmAbout modal over this form until it is closed.
    ''' </summary>
    Private Sub AboutSoftwareToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AboutSoftwareToolStripMenuItem.Click
        frmAbout.ShowDialog()
    End Sub

End Class
