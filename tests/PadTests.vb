Imports DorviRia

''' <summary>The jobs that ask the pad: the startup query, About Hardware, the slider report.</summary>
<Collection("pad")>
Public Class PadTests

    Private ReadOnly pad As PadFixture

    ''' <summary>
    ''' xUnit gives every class in the "pad" collection the same fixture. Each test therefore
    ''' reflashes the default image, which undoes an earlier test's Unplug or flash.
    ''' </summary>
    Public Sub New(pad As PadFixture)
        Me.pad = pad
        pad.Flash(PadFixture.DefaultHex)
    End Sub

    <Fact>
    Public Sub StartupTickParsesThePadsDetailsAndAsksForTheSlider()
        OnUiThread(Sub()
                       Module1.intSegs = 0
                       Using dialogs As New DialogWatcher()
                           ' startupQuery leaves tmrStartup running, so its tick asks the pad, and
                           ' the pad's details arrive as an About Hardware message box.
                           Dim main As frmMain = ShowMain(2, startupQuery:=True)
                           Assert.True(PumpUntil(Function() dialogs.Messages.Count > 0, 5000))
                           ' The timer turns itself off once the pad has answered.
                           Assert.False(main.tmrStartup.Enabled)
                           Assert.StartsWith("About Hardware: Model: URP-SIM", dialogs.Messages(0))
                           Assert.Equal(1, Module1.intMode)
                           Assert.Equal(32, Module1.intSegs)
                           Assert.Equal(500, Module1.intWait)
                           Assert.Equal(40, Module1.intTRMC)
                           Assert.True(main.ledMode1Active.Value)
                           Assert.False(main.ledMode2Active.Value)
                           ' With 32 segments, the slider runs from 0 to 31.
                           Assert.Equal(31, main.sliSlider.Range.Maximum)
                           ' Scroll Lock: the pad answers with its reading, 512 of 1023, segment 16.
                           Assert.True(PumpUntil(Function() main.sliSlider.Value = 16, 3000))
                           ' The label shows the segment number, not the raw reading.
                           Assert.Equal("16", main.lblSliderValue.Text)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub AboutHardwareShowsThePadsDetails()
        OnUiThread(Sub()
                       Using dialogs As New DialogWatcher()
                           Dim main As frmMain = ShowMain(3)
                           ' Zeroed after ShowMain has preset 32, so a 32 in the message can only
                           ' come from the pad's reply.
                           Module1.intSegs = 0
                           main.AboutHardwareToolStripMenuItem.PerformClick()
                           Assert.Equal(1, dialogs.Messages.Count)
                           Assert.Contains("Segments slider divided into: 32", dialogs.Messages(0))
                           Assert.Equal(1, Module1.intMode)
                           Assert.True(main.ledMode1Active.Value)
                           Assert.False(main.ledMode3Active.Value)
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub WithNoPadAboutHardwareAndFiveStartupTicksSayCannotDetermine()
        ' Deleting the image silences the pad for this test. The next test's constructor flashes
        ' it back.
        pad.Unplug()
        OnUiThread(Sub()
                       Using dialogs As New DialogWatcher()
                           Dim main As frmMain = ShowMain(1)
                           main.AboutHardwareToolStripMenuItem.PerformClick()
                           ' Exactly one message, from the single About Hardware click with no
                           ' reply.
                           Assert.Equal({"About Hardware: Cannot determine URP with Slider hardware details.  Please ensure the response pad is plugged in and select Help | About Hardware...."}, dialogs.Messages)
                           ' ShowMain reset the query count to 0. Four ticks without an answer add
                           ' no message, and only the fifth gives up.
                           For tick As Integer = 1 To 4
                               Ui.Tick(main.tmrStartup)
                           Next
                           Assert.Equal(1, dialogs.Messages.Count)
                           ' Re-enabled only so that the next assertion can show the fifth tick
                           ' switching the timer off.
                           main.tmrStartup.Enabled = True
                           Ui.Tick(main.tmrStartup)
                           Assert.False(main.tmrStartup.Enabled)
                           Assert.StartsWith("About Hardware: Cannot determine URP with Slider startup options.", dialogs.Messages(1))
                       End Using
                   End Sub)
    End Sub

    <Fact>
    Public Sub SliderAndButtonsOfThePadReachThePreviewAndReportBringsTheReadingBack()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       ' In mode 1, a reading of 700 out of 1023 falls in segment 21 of 32 (700 ×
                       ' 32 / 1023 ≈ 21.9, taken down to 21).
                       pad.Send("slide 700")
                       Assert.True(PumpUntil(Function() main.sliSlider.Value = 21, 3000))
                       pad.Send("button 2 down")
                       ' A button-down report sets both the switch and the TTL LED for button 2.
                       ' Button up clears the switch.
                       Assert.True(PumpUntil(Function() main.swiButton2.Value, 3000))
                       Assert.True(main.ledTTLBut2.Value)
                       pad.Send("button 2 up")
                       Assert.True(PumpUntil(Function() Not main.swiButton2.Value, 3000))
                       ' Reset to 0, so only the report's reply can bring the slider back to 21.
                       main.sliSlider.Value = 0
                       main.cmdCurrentSliderPosReport.PerformClick()
                       Assert.True(PumpUntil(Function() main.sliSlider.Value = 21, 3000))
                       Assert.Equal("21", main.lblSliderValue.Text)
                   End Sub)
    End Sub

End Class
