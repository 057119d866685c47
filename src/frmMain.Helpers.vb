' Form helpers that switch between wait and normal cursors, simulate a Scroll Lock press aimed at
' the txtKeyBoardHID box, and reset the back color of a fixed group of buttons. ShowWaitCursor and
' ShowCursor work as a pair around busy work, and each pumps messages so the cursor change shows
' at once. Show_Slider_Position turns off form key preview, the module's booKeyboardHIDPreview
' flag and the tmrSliderKeyDown timer around the synthetic keypress, then turns them back on.
Imports Microsoft
Imports Microsoft.VisualBasic
Imports System.Threading
Imports System.Threading.Thread
Imports Microsoft.Win32
Imports NationalInstruments.UI

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Program general initialization Code "

    ''' <summary>
    ''' Setting both UseWaitCursor and Cursor and then pumping messages makes the wait cursor appear
    ''' before long work blocks the UI thread; ShowCursor undoes it.
    ''' </summary>
    Public Sub ShowWaitCursor()
        Me.UseWaitCursor = True
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Application.DoEvents()
    End Sub 'ShowWaitCursor

    Public Sub Show_Slider_Position()
        ' Under a debugger the keypress goes through SendKeys with no preview, flag or timer
        ' changes; otherwise a raw keybd_event press is sent with those three switched off.
        If System.Diagnostics.Debugger.IsAttached Then
            txtKeyBoardHID.Focus()
            SendKeys.SendWait("{SCROLLLOCK}")
            Module1.Wait(50)
        Else
            ' Key preview, the module flag and the slider timer are turned off before the
            ' synthetic press and switched back on in the same order after the release.
            KeyPreview = False
            Application.DoEvents()
            Module1.booKeyboardHIDPreview = False
            Application.DoEvents()
            tmrSliderKeyDown.Enabled = False
            Application.DoEvents()
            ' Keyboard input goes to the focused control, so focus is placed on txtKeyBoardHID,
            ' with messages pumped, before the key events are sent.
            txtKeyBoardHID.Focus()
            Application.DoEvents()
            txtKeyBoardHID.Focus()
            Application.DoEvents()
            ' Flag 0 is key down and KEYEVENTF_KEYUP is key up. The 100 ms wait between them makes one full
            ' press and release.
            keybd_event(VK_SCROLL, 0, 0, 0)
            Module1.Wait(100)
            keybd_event(VK_SCROLL, 0, KEYEVENTF_KEYUP, 0)
            KeyPreview = True
            Application.DoEvents()
            Module1.booKeyboardHIDPreview = True
            Application.DoEvents()
            tmrSliderKeyDown.Enabled = True
            Application.DoEvents()
        End If
    End Sub 'Show_Slider_Position

    Public Sub ShowCursor()
        Me.UseWaitCursor = False
        Me.Cursor = System.Windows.Forms.Cursors.Default
        Application.DoEvents()
    End Sub 'ShowCursor

    Public Sub Clear_Slider_Key_Preview()
        ' Only the buttons listed here return to the default color; any other button keeps
        ' whatever back color it was given.
        Button106.BackColor = Control.DefaultBackColor
        Button2.BackColor = Control.DefaultBackColor
        Button3.BackColor = Control.DefaultBackColor
        Button4.BackColor = Control.DefaultBackColor
        Button5.BackColor = Control.DefaultBackColor
        Button6.BackColor = Control.DefaultBackColor
        Button7.BackColor = Control.DefaultBackColor
        Button8.BackColor = Control.DefaultBackColor
        Button9.BackColor = Control.DefaultBackColor
        Button10.BackColor = Control.DefaultBackColor
        Button11.BackColor = Control.DefaultBackColor
        Button12.BackColor = Control.DefaultBackColor
        Button13.BackColor = Control.DefaultBackColor
        Button14.BackColor = Control.DefaultBackColor
        Button15.BackColor = Control.DefaultBackColor
        Button16.BackColor = Control.DefaultBackColor
        Button17.BackColor = Control.DefaultBackColor
        Button18.BackColor = Control.DefaultBackColor
        Button19.BackColor = Control.DefaultBackColor
        Button20.BackColor = Control.DefaultBackColor
        Button21.BackColor = Control.DefaultBackColor
        Button22.BackColor = Control.DefaultBackColor
        Button23.BackColor = Control.DefaultBackColor
        Button24.BackColor = Control.DefaultBackColor
        Button25.BackColor = Control.DefaultBackColor
        Button26.BackColor = Control.DefaultBackColor
        Button48.BackColor = Control.DefaultBackColor
        Button49.BackColor = Control.DefaultBackColor
        Button53.BackColor = Control.DefaultBackColor
        Button54.BackColor = Control.DefaultBackColor
        Button56.BackColor = Control.DefaultBackColor
        Button57.BackColor = Control.DefaultBackColor
        Button58.BackColor = Control.DefaultBackColor
    End Sub 'Clear_Slider_Key_Preview

#End Region


End Class 'frmMain
