Imports System.IO
Imports DorviRia

''' <summary>Tools | Startup Options: the dialog, Update, Restore to Defaults, Cancel and Done.</summary>
<Collection("pad")>
Public Class StartupOptionsTests

    ''' <summary>
    ''' The file that Update writes. Each test deletes it first, so any assertion on it sees only
    ''' that test's output.
    ''' </summary>
    Private Shared ReadOnly NewHex As String = Path.Combine(PadFixture.AppFolder, "HEX Files", "new.hex")
    ''' <summary>
    ''' The first message box of both Update and Restore to Defaults, compared as messages(0).
    ''' </summary>
    Private Const Instruction As String = "Startup Options: Unplug the response pads USB lead from the PC and re-connect whilst holding down button 1 (usually the left most button)."
    Private ReadOnly pad As PadFixture

    ''' <summary>
    ''' Every test starts from the default image in the shared fixture and with no new.hex left from
    ''' an earlier test.
    ''' </summary>
    Public Sub New(pad As PadFixture)
        Me.pad = pad
        pad.Flash(PadFixture.DefaultHex)
        File.Delete(NewHex)
    End Sub

    ''' <summary>Opens Startup Options from the main window and hands the dialog to the test.</summary>
    Private Shared Function OpenStartupOptions(main As frmMain, use As Action(Of frmConfigure)) As List(Of String)
        ' The watcher passes the frmConfigure to use from the message queue while the menu click
        ' is still inside ShowDialog. use must close the dialog, or the click never returns. The
        ' message boxes collected up to then are returned.
        Using dialogs As New DialogWatcher(Sub(dialog) use(DirectCast(dialog, frmConfigure)))
            main.ConfigureToolStripMenuItem.PerformClick()
            Return dialogs.Messages
        End Using
    End Function

    ''' <summary>
    ''' Values unlike ShowMain's presets of 32, 500 and 40, so a test can tell the values the dialog
    ''' is preset from.
    ''' </summary>
    Private Shared Sub PadReportedLastTime()
        Module1.intMode = 2
        Module1.intSegs = 16
        Module1.intWait = 1200
        Module1.intTRMC = 51
    End Sub

    <Fact>
    Public Sub OpensPresetToThePadsSettingsAndCancelAndDoneCloseWithoutWriting()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       ' Called after ShowMain, because ShowMain resets these four values.
                       PadReportedLastTime()
                       Dim shown As String = Nothing
                       Dim messages = OpenStartupOptions(main, Sub(dialog)
                                                                   shown = String.Join(" ", dialog.radOpMode2.Checked, dialog.cboSliderSegments.Text,
                                                                                       dialog.numSliderWindowDelay.Value, dialog.cboTermChar.Text)
                                                                   dialog.cmdCancel.PerformClick()
                                                               End Sub)
                       ' Mode 2 checked, 16 segments and 1200 ms, with intTRMC 51 shown as ";" in
                       ' the terminating-character box.
                       Assert.Equal("True 16 1200 ;", shown)
                       Dim reopened As Boolean = False
                       messages.AddRange(OpenStartupOptions(main, Sub(dialog)
                                                                      reopened = dialog.radOpMode2.Checked
                                                                      dialog.cmdDone.PerformClick()
                                                                  End Sub))
                       ' Cancel wrote nothing, so the second opening still presets from the same
                       ' module values.
                       Assert.True(reopened)
                       ' Done leaves the main window enabled again.
                       Assert.True(main.Enabled)
                       ' Neither Cancel nor Done raised a message box, wrote new.hex or touched
                       ' the pad image.
                       Assert.Empty(messages)
                       Assert.False(File.Exists(NewHex))
                       Assert.Equal(File.ReadAllText(PadFixture.DefaultHex), File.ReadAllText(pad.Image))
                   End Sub)
    End Sub

    <Fact>
    Public Sub UpdateWritesTheSettingsIntoNewHexAndFlashesItAndThePadReportsThem()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       Dim messages = OpenStartupOptions(main, Sub(dialog)
                                                                   ' Sets every field to the same values
                                                                   ' PadReportedLastTime uses, then Update writes them
                                                                   ' and Done closes the dialog.
                                                                   dialog.radOpMode2.Checked = True
                                                                   dialog.cboSliderSegments.SelectedItem = "16"
                                                                   dialog.numSliderWindowDelay.Value = 1200
                                                                   dialog.cboTermChar.SelectedItem = ";"
                                                                   dialog.cmdApply.PerformClick()
                                                                   dialog.cmdDone.PerformClick()
                                                               End Sub)
                       ' The instruction to replug the pad, then the confirmation.
                       Assert.Equal(2, messages.Count)
                       Assert.Equal(Instruction, messages(0))
                       Assert.StartsWith("Startup Options: Your startup options should now have been updated.", messages(1))

                       Dim written As String = File.ReadAllText(NewHex)
                       ' Each Intel HEX record is a colon followed by hex byte pairs whose sum is
                       ' 0 mod 256, and starting at index 1 skips the colon. For example,
                       ' ":00000001FF" gives 0 + 0 + 0 + 1 + 255 = 256.
                       For Each record As String In written.Split({ControlChars.Cr, ControlChars.Lf}, StringSplitOptions.RemoveEmptyEntries)
                           Dim sum As Integer = 0
                           For i As Integer = 1 To record.Length - 1 Step 2
                               sum += Convert.ToInt32(record.Substring(i, 2), 16)
                           Next
                           Assert.True(sum Mod 256 = 0, "bad checksum: " & record)
                       Next
                       ' Picks the characters at the given positions of the written text and joins
                       ' them into one string.
                       Dim setting = Function(offsets As Integer()) New String(offsets.Select(Function(offset) written(offset)).ToArray())
                       ' Each setting's digits sit at fixed character positions in new.hex, and a
                       ' multi-digit value is spread across several positions, as 1200 is across
                       ' four.
                       Assert.Equal("2", setting({38032}))
                       Assert.Equal("16", setting({38026, 38028}))
                       Assert.Equal("1200", setting({37989, 37991, 37993, 38008}))
                       Assert.Equal("51", setting({38020, 38022}))
                       ' Update flashed exactly the text it wrote into the pad's image.
                       Assert.Equal(File.ReadAllLines(NewHex), File.ReadAllLines(pad.Image))

                       Assert.Equal(2, Module1.intMode)
                       Assert.True(main.ledMode2Active.Value)
                       Assert.False(main.ledMode1Active.Value)
                       ' In mode 2, the slider shows the raw reading 0 to 1023 instead of
                       ' segments.
                       Assert.Equal(1023, main.sliSlider.Range.Maximum)
                       Assert.Equal({16, 1200, 51}, {Module1.intSegs, Module1.intWait, Module1.intTRMC})

                       Using dialogs As New DialogWatcher()
                           main.AboutHardwareToolStripMenuItem.PerformClick()
                           ' The pad's own answer now carries the new settings, which shows that
                           ' it is running from the flashed image.
                           Assert.Equal("About Hardware: Model: URP-SIM" & vbCrLf & "Firmware rev: 12" & vbCrLf & "Mode: 2" & vbCrLf &
                                        "Segments slider divided into: 16" & vbCrLf &
                                        "Wait in mS before returning slider position in Mode 2: 1200" & vbCrLf &
                                        "Terminating character returned in Mode 2: 51" & vbCrLf, dialogs.Messages.Single())
                       End Using
                       ' Now in mode 2, the pad sends four digits and ";" once its slider has stood 1200 ms.
                       pad.Send("slide 700")
                       ' The slider takes the raw reading 700, and the label keeps the four digits
                       ' as the pad sent them.
                       Assert.True(PumpUntil(Function() main.sliSlider.Value = 700, 4000), "slider at " & main.lblSliderValue.Text)
                       Assert.Equal("0700", main.lblSliderValue.Text)
                   End Sub)
    End Sub

    <Fact>
    Public Sub RestoreToDefaultsFlashesDefaultHexAndResetsTheDialogAndMainWindow()
        ' Restore works with no pad answering, and it recreates the deleted image.
        pad.Unplug()
        OnUiThread(Sub()
                       ' Opened in mode 2 with non-default values, so every field of the reset can
                       ' be seen to change.
                       Dim main As frmMain = ShowMain(2)
                       PadReportedLastTime()
                       Dim shown As String = Nothing
                       Dim messages = OpenStartupOptions(main, Sub(dialog)
                                                                   dialog.cmdRestoreToDefaults.PerformClick()
                                                                   shown = String.Join(" ", dialog.radOpMode1.Checked, dialog.cboSliderSegments.Text,
                                                                                       dialog.numSliderWindowDelay.Value, dialog.cboTermChar.Text)
                                                                   dialog.cmdDone.PerformClick()
                                                               End Sub)
                       ' Restore to Defaults brings back mode 1, 32 segments and 500 ms, with the
                       ' terminating character shown as "CR". These are the values ShowMain
                       ' presets as 32, 500 and 40.
                       Assert.Equal("True 32 500 CR", shown)
                       ' Two messages. Only the first, the instruction, is checked exactly.
                       Assert.Equal(2, messages.Count)
                       Assert.Equal(Instruction, messages(0))
                       Assert.Equal(File.ReadAllLines(PadFixture.DefaultHex), File.ReadAllLines(pad.Image))
                       Assert.Equal(1, Module1.intMode)
                       Assert.True(main.ledMode1Active.Value)
                       Assert.False(main.ledMode2Active.Value)
                       ' Back in mode 1, 32 segments give a slider from 0 to 31 again.
                       Assert.Equal(31, main.sliSlider.Range.Maximum)
                       ' The module values follow the defaults even though no pad reported them.
                       Assert.Equal({32, 500, 40}, {Module1.intSegs, Module1.intWait, Module1.intTRMC})
                   End Sub)
    End Sub

    <Fact>
    Public Sub UpdateWithoutDefaultHexWarnsAndFlashesNothing()
        ' The pad is silent and default.hex is moved aside, so Update has no file to build new.hex
        ' from.
        pad.Unplug()
        File.Move(PadFixture.DefaultHex, PadFixture.DefaultHex & ".away")
        ' Finally restores default.hex even if an assertion fails, because the fixture and the
        ' later tests flash it.
        Try
            OnUiThread(Sub()
                           Dim main As frmMain = ShowMain(1)
                           Dim messages = OpenStartupOptions(main, Sub(dialog)
                                                                       dialog.cmdApply.PerformClick()
                                                                       dialog.cmdDone.PerformClick()
                                                                   End Sub)
                           ' A warning replaces the confirmation after the instruction.
                           Assert.Equal({Instruction, "Startup Options: Warning: An error has occurred, please try again!"}, messages)
                       End Sub)
        Finally
            File.Move(PadFixture.DefaultHex & ".away", PadFixture.DefaultHex)
        End Try
        ' Nothing was written: there is no new.hex, and the image deleted by Unplug is still
        ' absent.
        Assert.False(File.Exists(NewHex))
        Assert.False(File.Exists(pad.Image))
    End Sub

End Class
