Imports System.IO

''' <summary>
''' The pad stand-in, running with default.hex in a flash folder of its own (URP_FLASH_DIR, which
''' the bootloader that frmConfigure starts inherits too).
''' </summary>
Public Class PadFixture
    Implements IDisposable

    Public Shared ReadOnly AppFolder As String = AppDomain.CurrentDomain.BaseDirectory
    Public Shared ReadOnly DefaultHex As String = Path.Combine(AppFolder, "HEX Files", "default.hex")
    Public ReadOnly Image As String
    Private ReadOnly flashFolder As String
    Private ReadOnly pad As Process

    Public Sub New()
        flashFolder = Path.Combine(Path.GetTempPath(), "urp-tests-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(flashFolder)
        Image = Path.Combine(flashFolder, "urp-firmware.hex")
        Environment.SetEnvironmentVariable("URP_FLASH_DIR", flashFolder)
        Flash(DefaultHex)
        pad = Process.Start(New ProcessStartInfo("mono", """" & Path.Combine(AppFolder, "urp.exe") & """") With {
            .UseShellExecute = False, .RedirectStandardInput = True, .RedirectStandardOutput = True})
        pad.StandardOutput.ReadLine()
    End Sub

    Public Sub Flash(hexFile As String)
        File.Copy(hexFile, Image, True)
    End Sub

    ''' <summary>With no image the pad is silent, as if unplugged.</summary>
    Public Sub Unplug()
        File.Delete(Image)
    End Sub

    Public Sub Send(command As String)
        pad.StandardInput.WriteLine(command)
        pad.StandardInput.Flush()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        pad.Kill()
        pad.WaitForExit()
        Directory.Delete(flashFolder, True)
    End Sub

End Class

<CollectionDefinition("pad")>
Public Class PadCollection
    Implements ICollectionFixture(Of PadFixture)
End Class
