' Polls the attached response pad at startup on each tick of tmrStartup. Each tick presses NumLock
' with input handling switched off, then switches handling back on and reads whatever text reached
' txtKeyBoardHID. Up to six lines of that text are parsed by position into the module-level
' globals (model, firmware, mode, segment count, wait time, terminating character). Those globals
' then set the mode LEDs and the slider range, and a summary dialog is shown. A tick that finds no
' text counts a failed attempt, and the timer stops after the fifth failure or after the first
' reply.
Option Explicit On

Imports NationalInstruments.UI

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub tmrStartup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles tmrStartup.Tick

        ' Reset on every tick because each tick re-parses the whole text box from its first line.
        intCounter = 0      'Counts Carriage Returns.
        intStopCharPos = 0
        strMessage = ""

        ' Both branches do the same work. The attached-debugger branch presses keys with SendKeys,
        ' while the other uses keybd_event press and release pairs and also switches input off
        ' around its ScrollLock press.
        If Debugger.IsAttached Then

            Me.KeyPreview = False           'Turns keydown event OFF.
            Windows.Forms.Application.DoEvents()
            booKeyboardHIDPreview = False   'Turns Hardware I/O OFF.
            Windows.Forms.Application.DoEvents()
            tmrSliderKeyDown.Enabled = False   'Turns keydown timer OFF.
            Windows.Forms.Application.DoEvents()

            txtKeyBoardHID.Text = ""        'Clear text box.
            Windows.Forms.Application.DoEvents()
            txtKeyBoardHID.Focus()          'Gives text box focus.
            Windows.Forms.Application.DoEvents()
            Windows.Forms.SendKeys.Flush()  'Flush the keyboard buffer.
            Windows.Forms.Application.DoEvents()
            Windows.Forms.SendKeys.SendWait("{NUMLOCK}")    'Turn NumLock ON.
            Windows.Forms.Application.DoEvents()
            ' Wait pumps messages with DoEvents, so characters arriving during these 600 ms are
            ' typed into the focused text box.
            Wait(600)                      'Give 600 mS for a possible NumLock keyboard click.
            Windows.Forms.SendKeys.Flush()  'Flush the keyboard buffer.
            Windows.Forms.Application.DoEvents()

            Me.KeyPreview = True        'Turn keydown ON.
            Windows.Forms.Application.DoEvents()
            booKeyboardHIDPreview = True    'Turn Hardware I/O ON.
            Windows.Forms.Application.DoEvents()
            tmrSliderKeyDown.Enabled = True 'Turns keydown timer ON.
            Windows.Forms.Application.DoEvents()

            ' Any text at all is treated as the reply; an empty box is counted as a failed attempt
            ' below.
            If Len(txtKeyBoardHID.Text) > 0 Then
                ' Stopped first because a Windows Forms timer keeps ticking while MessageBox runs
                ' its modal loop, which would re-enter this handler.
                tmrStartup.Enabled = False
                Windows.Forms.Application.DoEvents()

                strarr = txtKeyBoardHID.Text.Split(Chr(13), Chr(10))
                For Each Extracted As String In strarr
                    If Extracted.Length > 1 Then
                        intCounter = intCounter + 1

                        If intCounter = 1 Then
                            strModelRev = Extracted
                            strMessage = "Model: " & strModelRev & vbCrLf
                        End If

                        If intCounter = 2 Then
                            ' The string is converted to Integer implicitly, since this file does
                            ' not set Option Strict. Text that is not numeric raises an
                            ' InvalidCastException here.
                            intFirmwareRev = Extracted
                            strMessage = strMessage & "Firmware rev: " & intFirmwareRev & vbCrLf
                        End If

                        If intCounter = 3 Then
                            ' InStr is 1-based, so Mid starts just after the "=" and takes the
                            ' rest. For "MODE=2", InStr gives 5, Mid(s, 6, 1) gives "2", and Val
                            ' gives 2. With no "=", InStr gives 0, so the whole line goes to Val,
                            ' which reads leading digits or yields 0.
                            intStopCharPos = InStr(Extracted, "=")
                            intMode = Val(Mid(Extracted, intStopCharPos + 1, Len(Extracted) - intStopCharPos))
                            strMessage = strMessage & "Mode: " & intMode & vbCrLf
                        End If

                        If intCounter = 4 Then
                            intStopCharPos = InStr(Extracted, "=")
                            ' Sets the slider's top value below. For example, 32 segments give a
                            ' range of 0 to 31.
                            intSegs = Val(Mid(Extracted, intStopCharPos + 1, Len(Extracted) - intStopCharPos))
                            strMessage = strMessage & "Segments slider divided into: " & intSegs & vbCrLf
                        End If

                        If intCounter = 5 Then
                            intStopCharPos = InStr(Extracted, "=")
                            intWait = Val(Mid(Extracted, intStopCharPos + 1, Len(Extracted) - intStopCharPos))
                            strMessage = strMessage & "Wait in mS before returning slider position in Mode 2: " & intWait & vbCrLf
                        End If

                        If intCounter = 6 Then
                            intStopCharPos = InStr(Extracted, "=")
                            intTRMC = Val(Mid(Extracted, intStopCharPos + 1, Len(Extracted) - intStopCharPos))
                            strMessage = strMessage & "Terminating character returned in Mode 2: " & intTRMC & vbCrLf
                        End If

                    End If
                Next

                ' Clearing all three first means a mode other than 1, 2 or 3 leaves every LED dark
                ' and the slider range unchanged.
                ledMode1Active.Value = False
                ledMode2Active.Value = False
                ledMode3Active.Value = False
                Select Case intMode
                    Case 1
                        ledMode1Active.Value = False
                        ledMode2Active.Value = False
                        ledMode3Active.Value = False
                        ledMode1Active.Value = True
                        ' Segments are numbered from 0, hence the range ends at intSegs - 1.
                        sliSlider.Range = New Range(0, intSegs - 1)
                        txtKeyBoardHID.Focus()
                    Case 2
                        ledMode1Active.Value = False
                        ledMode2Active.Value = False
                        ledMode3Active.Value = False
                        ledMode2Active.Value = True
                        sliSlider.Range = New Range(0, 1023)   '10 bit A/D converter Range.
                        txtKeyBoardHID.Focus()
                    Case 3
                        ledMode1Active.Value = False
                        ledMode2Active.Value = False
                        ledMode3Active.Value = False
                        ledMode3Active.Value = True
                        sliSlider.Range = New Range(0, intSegs - 1)
                        txtKeyBoardHID.Focus()
                End Select

                ShowCursor()
                MessageBox.Show(strMessage, "About Hardware", MessageBoxButtons.OK, MessageBoxIcon.Information)

                txtKeyBoardHID.Focus()
                Windows.Forms.SendKeys.SendWait("{SCROLLLOCK}")
                Wait(50)

            Else            'If no carriage returns.

                ' intStartUpQueryCount is module-level and never reset here, so the limit is five
                ' empty ticks in total, not five in a row.
                intStartUpQueryCount = intStartUpQueryCount + 1
                ' Disabling the timer before the dialog means this failure message appears only
                ' once.
                If intStartUpQueryCount >= 5 Then
                    tmrStartup.Enabled = False
                    Windows.Forms.Application.DoEvents()
                    ShowCursor()
                    MessageBox.Show("Cannot determine URP with Slider startup options.  Please ensure the response pad is plugged in and select Help | About Hardware....", "About Hardware", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If

        Else                'NOT debugging. 

            Me.KeyPreview = False                              'Turns keydown event OFF.
            Windows.Forms.Application.DoEvents()
            booKeyboardHIDPreview = False                   'Turns Hardware I/O OFF.
            Windows.Forms.Application.DoEvents()
            tmrSliderKeyDown.Enabled = False                      'Turns keydown timer OFF.
            Windows.Forms.Application.DoEvents()

            txtKeyBoardHID.Text = ""                           'Clear text box.
            Windows.Forms.Application.DoEvents()
            txtKeyBoardHID.Focus()                             'Gives text box focus.
            Windows.Forms.Application.DoEvents()

            ' A flag of 0 presses the key and KEYEVENTF_KEYUP releases it. The 600 ms
            ' message-pumping Wait sits between the two, so the key is held down for that time.
            keybd_event(VK_NUM, 0, 0, 0)                       'PRESS the NumLock key
            Wait(600)                                       'give 600 MS for a possible NumLock keyboard click
            keybd_event(VK_NUM, 0, KEYEVENTF_KEYUP, 0)            'RELEASE the NumLock key

            Me.KeyPreview = True                               'Turn keydown ON.
            Windows.Forms.Application.DoEvents()
            booKeyboardHIDPreview = True                    'Turn Hardware I/O ON.
            Windows.Forms.Application.DoEvents()
            tmrSliderKeyDown.Enabled = True                       'Turns keydown timer ON.
            Windows.Forms.Application.DoEvents()

            ' Same reply handling as the debugger branch; the only difference is the ScrollLock
            ' step after the dialog.
            If Len(txtKeyBoardHID.Text) > 0 Then
                tmrStartup.Enabled = False
                Windows.Forms.Application.DoEvents()

                strarr = txtKeyBoardHID.Text.Split(Chr(13), Chr(10))
                For Each Extracted As String In strarr
                    If Extracted.Length > 1 Then
                        intCounter = intCounter + 1

                        If intCounter = 1 Then
                            strModelRev = Extracted
                            strMessage = "Model: " & strModelRev & vbCrLf
                        End If

                        If intCounter = 2 Then
                            intFirmwareRev = Extracted
                            strMessage = strMessage & "Firmware rev: " & intFirmwareRev & vbCrLf
                        End If

                        If intCounter = 3 Then
                            intStopCharPos = InStr(Extracted, "=")
                            intMode = Val(Mid(Extracted, intStopCharPos + 1, Len(Extracted) - intStopCharPos))
                            strMessage = strMessage & "Mode: " & intMode & vbCrLf
                        End If

                        If intCounter = 4 Then
                            intStopCharPos = InStr(Extracted, "=")
                            intSegs = Val(Mid(Extracted, intStopCharPos + 1, Len(Extracted) - intStopCharPos))
                            strMessage = strMessage & "Segments slider divided into: " & intSegs & vbCrLf
                        End If

                        If intCounter = 5 Then
                            intStopCharPos = InStr(Extracted, "=")
                            intWait = Val(Mid(Extracted, intStopCharPos + 1, Len(Extracted) - intStopCharPos))
                            strMessage = strMessage & "Wait in mS before returning slider position in Mode 2: " & intWait & vbCrLf
                        End If

                        If intCounter = 6 Then
                            intStopCharPos = InStr(Extracted, "=")
                            intTRMC = Val(Mid(Extracted, intStopCharPos + 1, Len(Extracted) - intStopCharPos))
                            strMessage = strMessage & "Terminating character returned in Mode 2: " & intTRMC & vbCrLf
                        End If

                    End If
                Next

                ledMode1Active.Value = False
                ledMode2Active.Value = False
                ledMode3Active.Value = False
                Select Case intMode
                    Case 1
                        ledMode1Active.Value = False
                        ledMode2Active.Value = False
                        ledMode3Active.Value = False
                        ledMode1Active.Value = True
                        sliSlider.Range = New Range(0, intSegs - 1)
                        txtKeyBoardHID.Focus()
                    Case 2
                        ledMode1Active.Value = False
                        ledMode2Active.Value = False
                        ledMode3Active.Value = False
                        ledMode2Active.Value = True
                        sliSlider.Range = New Range(0, 1023)   '10 bit A/D converter Range.
                        txtKeyBoardHID.Focus()
                    Case 3
                        ledMode1Active.Value = False
                        ledMode2Active.Value = False
                        ledMode3Active.Value = False
                        ledMode3Active.Value = True
                        sliSlider.Range = New Range(0, intSegs - 1)
                        txtKeyBoardHID.Focus()
                End Select

                ' The dialog is shown after the LEDs and slider are already updated, so the form
                ' reflects the parsed settings while it is open.
                ShowCursor()
                MessageBox.Show(strMessage, "About Hardware", MessageBoxButtons.OK, MessageBoxIcon.Information)

                Me.KeyPreview = False                              'Turns keydown event OFF.
                Windows.Forms.Application.DoEvents()
                booKeyboardHIDPreview = False                   'Turns Hardware I/O OFF.
                Windows.Forms.Application.DoEvents()
                tmrSliderKeyDown.Enabled = False                      'Turns keydown timer OFF.
                Windows.Forms.Application.DoEvents()

                txtKeyBoardHID.Focus()
                Windows.Forms.Application.DoEvents()
                txtKeyBoardHID.Focus()                             'Gives text box focus.
                Windows.Forms.Application.DoEvents()
                keybd_event(VK_SCROLL, 0, 0, 0)                 'PRESS the ScrollLock key
                ' The 100 ms Wait also pumps messages between the ScrollLock press and release.
                Wait(100)                                   'give 100 MS for a possible scroll keyboard click
                keybd_event(VK_SCROLL, 0, KEYEVENTF_KEYUP, 0)        'RELEASE the ScrollLock key
                Me.KeyPreview = True                           'Turn keydown ON.
                Windows.Forms.Application.DoEvents()
                booKeyboardHIDPreview = True                'Turn Hardware I/O ON.
                Windows.Forms.Application.DoEvents()
                tmrSliderKeyDown.Enabled = True                   'Turns keydown timer ON.
                Windows.Forms.Application.DoEvents()

            Else            'If no carriage returns.

                intStartUpQueryCount = intStartUpQueryCount + 1
                If intStartUpQueryCount >= 5 Then
                    tmrStartup.Enabled = False
                    Windows.Forms.Application.DoEvents()
                    ShowCursor()
                    MessageBox.Show("Cannot determine URP with Slider startup options.  Please ensure the response pad is plugged in and select Help | About Hardware....", "About Hardware", MessageBoxButtons.OK, MessageBoxIcon.Information)
                End If
            End If
        End If

    End Sub

    Private Sub txtKeyBoardHID_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles txtKeyBoardHID.KeyDown

    End Sub

    ''' <summary>
    ''' Copies the menu item's Checked state into the global flag. Each startup tick also sets the
    ''' flag directly, so after startup the flag and the checkmark can disagree until the menu is
    ''' clicked again.
    ''' </summary>
    Private Sub KeyboardHIDPreviewToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles KeyboardHIDPreviewToolStripMenuItem.Click
        booKeyboardHIDPreview = KeyboardHIDPreviewToolStripMenuItem.Checked
    End Sub

End Class
