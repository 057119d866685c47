Imports System.IO
Imports DorviRia

''' <summary>View | Keyboard HID Preview, File | Exit, Help | About Software.</summary>
Public Class MenuTests

    ''' <summary>
    ''' Starting from the preview on, as the main window opens it, the first click turns it off, so
    ''' a W key must leave Button2 unlit. The second click turns it back on, and the same key then
    ''' lights Button2 lime.
    ''' </summary>
    <Fact>
    Public Sub KeyboardHidPreviewFollowsTheMenuCheck()
        OnUiThread(Sub()
                       Dim main As frmMain = ShowMain(1)
                       main.KeyboardHIDPreviewToolStripMenuItem.PerformClick()
                       Assert.False(main.KeyboardHIDPreviewToolStripMenuItem.Checked)
                       Assert.False(Module1.booKeyboardHIDPreview)
                       ' KeyDown raises the form's own protected OnKeyDown, so the key reaches the
                       ' form's handler as a keypress would, without needing focus.
                       KeyDown(main, Keys.W)
                       Assert.NotEqual(Color.Lime, main.Button2.BackColor)
                       main.KeyboardHIDPreviewToolStripMenuItem.PerformClick()
                       Assert.True(Module1.booKeyboardHIDPreview)
                       KeyDown(main, Keys.W)
                       Assert.Equal(Color.Lime, main.Button2.BackColor)
                   End Sub)
    End Sub

    <Fact>
    Public Sub FileExitEndsTheProgram()
        ' Runs this test assembly under mono as a separate process whose entry point is
        ' ExitProcess.Main. File | Exit ends the whole process, and here that is not the test
        ' runner.
        Dim child As Process = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(PadFixture.AppFolder, "DorviRia.Tests.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardOutput = True})
        Assert.True(child.WaitForExit(60000))
        Assert.Equal(0, child.ExitCode)
        ' Empty output shows the click ended the process before the line after it could print.
        Assert.Equal("", child.StandardOutput.ReadToEnd())
    End Sub

    <Fact>
    Public Sub AboutSoftwareShowsTheProgramsDetailsAndOkClosesIt()
        OnUiThread(Sub()
                       Dim about As frmAbout = Nothing
                       ' The watcher hands over the About dialog once it opens modally and presses
                       ' OK from the message queue, so the ShowDialog inside the menu click can
                       ' return.
                       Using dialogs As New DialogWatcher(Sub(dialog)
                                                              about = DirectCast(dialog, frmAbout)
                                                              about.cmdOK.PerformClick()
                                                          End Sub)
                           Dim main As frmMain = ShowMain(1)
                           main.AboutSoftwareToolStripMenuItem.PerformClick()
                       End Using
                       ' These are read after the dialog has closed. The form object can still be
                       ' read, and Visible being False confirms that OK closed it.
                       Assert.Equal("DorviRia", about.lblTitle.Text)
                       Assert.Equal("Version 1.0.0.0", about.lblVersion.Text)
                       Assert.Contains("response pad", about.lblDescription.Text)
                       Assert.False(about.Visible)
                   End Sub)
    End Sub

End Class

''' <summary>
''' The child process of FileExitEndsTheProgram: File | Exit ends the whole process, so it runs in
''' one of its own. It prints a line only if the program is still running after the click.
''' </summary>
Friend Module ExitProcess

    Sub Main()
        Dim main As frmMain = Global.DorviRia.My.Forms.frmMain
        main.Show()
        ' Stops the startup query before it ticks, and DoEvents lets the window finish showing
        ' before the click.
        main.tmrStartup.Enabled = False
        Application.DoEvents()
        main.ExitToolStripMenuItem.PerformClick()
        Console.WriteLine("still running after File | Exit")
    End Sub

End Module
