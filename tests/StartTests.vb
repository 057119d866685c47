Imports DorviRia

Public Class StartTests

    <Fact>
    Public Sub StartOpensMainWindowWithModeLedKeyPreviewAndTimers()
        OnUiThread(Sub()
                       ' Set before the default instance is created on this fresh thread, so the
                       ' window lights the mode-2 LED from this value when it opens.
                       Module1.intMode = 2
                       Dim main As frmMain = Global.DorviRia.My.Forms.frmMain
                       main.Show()
                       Assert.False(main.ledMode1Active.Value)
                       Assert.True(main.ledMode2Active.Value)
                       Assert.False(main.ledMode3Active.Value)
                       Assert.True(main.KeyPreview)
                       Assert.True(Module1.booKeyboardHIDPreview)
                       Assert.True(main.tmrSliderKeyDown.Enabled)
                       Assert.True(main.tmrStartup.Enabled)
                       Assert.Equal(1000, main.tmrStartup.Interval)
                       ' Stopped before the thread ends, so the one-second startup query does not
                       ' tick while the forms are being disposed.
                       main.tmrStartup.Enabled = False
                   End Sub)
    End Sub

End Class
