' The pad stand-in's flash memory: one Intel HEX file that the bootloader stand-in writes and the
' pad stand-in reads. It lies in the folder named by URP_FLASH_DIR, or the temp folder.

Imports System.Collections.Generic
Imports System.IO

Public Module Flash

    Public Function ImagePath() As String
        Dim folder As String = Environment.GetEnvironmentVariable("URP_FLASH_DIR")
        If String.IsNullOrEmpty(folder) Then folder = Path.GetTempPath()
        Return Path.Combine(folder, "urp-firmware.hex")
    End Function

    ''' <summary>
    ''' Reads Intel HEX text into a map of address to byte. Throws InvalidDataException on a record
    ''' that is not well formed or whose checksum is wrong.
    ''' </summary>
    Public Function ParseHex(lines As IEnumerable(Of String)) As Dictionary(Of Integer, Byte)
        Dim memory As New Dictionary(Of Integer, Byte)
        Dim upper As Integer = 0
        Dim number As Integer = 0
        For Each line As String In lines
            number += 1
            line = line.Trim()
            If line.Length = 0 Then Continue For
            If Not line.StartsWith(":") OrElse line.Length < 11 OrElse line.Length Mod 2 = 0 Then
                Throw New InvalidDataException("line " & number & " is not an Intel HEX record")
            End If
            Dim bytes(line.Length \ 2 - 1) As Byte
            Dim sum As Integer = 0
            For i As Integer = 0 To bytes.Length - 1
                bytes(i) = Convert.ToByte(line.Substring(1 + 2 * i, 2), 16)
                sum += bytes(i)
            Next
            If bytes(0) <> bytes.Length - 5 Then Throw New InvalidDataException("line " & number & " has the wrong length")
            If (sum And &HFF) <> 0 Then Throw New InvalidDataException("line " & number & " has a bad checksum")
            Dim address As Integer = bytes(1) * 256 + bytes(2)
            Select Case bytes(3)
                Case 0
                    For i As Integer = 0 To bytes(0) - 1
                        memory(upper + address + i) = bytes(4 + i)
                    Next
                Case 1
                    Exit For
                Case 4
                    upper = (bytes(4) * 256 + bytes(5)) << 16
            End Select
        Next
        Return memory
    End Function

End Module
