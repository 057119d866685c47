' Stand-in for the HID bootloader program that frmConfigure runs as
' HIDBootloader.exe <vendor id> <product id> "<path of the .hex>". There is no pad on a USB port
' here: it checks every record of the file and, when all are sound, writes the image into the pad
' stand-in's flash (see stubs/urp/Flash.vb). A bad file is refused and nothing is flashed.

Imports System.IO

Module HIDBootloader

    Function Main(args As String()) As Integer
        If args.Length < 3 Then
            Console.Error.WriteLine("usage: HIDBootloader.exe <vendor id> <product id> <file.hex>")
            Return 2
        End If
        Try
            Dim lines As String() = File.ReadAllLines(args(2))
            Flash.ParseHex(lines)
            Dim target As String = Flash.ImagePath()
            File.WriteAllLines(target & ".new", lines)
            If File.Exists(target) Then File.Delete(target)
            File.Move(target & ".new", target)
            Console.WriteLine("Flashed " & args(2) & " into pad " & args(0) & ":" & args(1))
            Return 0
        Catch ex As Exception
            Console.Error.WriteLine("Not flashed: " & ex.Message)
            Return 1
        End Try
    End Function

End Module
