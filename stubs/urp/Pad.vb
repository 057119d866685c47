' Stand-in for the USB response pad with slider, a keyboard HID device, on an X display. It
' watches the keyboard (XQueryKeymap) and types through XTest into the focused window:
' - Num Lock pressed: its details, a line each: model, firmware revision, Mode=, Segments=,
'   Wait= (ms) and TRMC=, the settings read from the firmware image last flashed (Flash.vb);
' - Scroll Lock released: after Wait ms, its slider reading, as its mode sends it.
' The person at the pad types commands: slide N (N the 10-bit reading, 0-1023), button B down,
' button B up. With no firmware flashed it stays silent, like an unplugged pad.

Imports System.Collections.Generic
Imports System.IO
Imports System.Threading

Module Pad

    Const Model As String = "URP-SIM"
    Const FirmwareRevision As Integer = 12     ' two digits at least: frmMain skips one-character lines

    ' Where the settings lie in flash: the low hex digit of each byte is one decimal digit.
    Const WaitAddress As Integer = &H34B7       ' 4 digits, ms
    Const TRMCAddress As Integer = &H34C0       ' 2 digits, the code of the terminating key
    Const SegmentsAddress As Integer = &H34C3   ' 2 digits
    Const ModeAddress As Integer = &H34C6       ' 1 digit

    ' Modes 1 and 3: the key of each slider segment, 0 to 31.
    Const SegmentKeys As String = "abcdefghijklmnopqrstuvwxyz[]/;`."

    Declare Function XOpenDisplay Lib "libX11.so.6" (name As IntPtr) As IntPtr
    Declare Function XQueryKeymap Lib "libX11.so.6" (display As IntPtr, keys As Byte()) As Integer
    Declare Function XStringToKeysym Lib "libX11.so.6" (name As String) As IntPtr
    Declare Function XKeysymToKeycode Lib "libX11.so.6" (display As IntPtr, keysym As IntPtr) As Byte
    Declare Function XFlush Lib "libX11.so.6" (display As IntPtr) As Integer
    Declare Function XTestFakeKeyEvent Lib "libXtst.so.6" (display As IntPtr, keycode As UInteger, isPress As Boolean, delay As ULong) As Integer

    Private display As IntPtr
    Private ReadOnly xLock As New Object
    Private sliderReading As Integer = 512

    Private Class Settings
        Public Mode, Segments, Wait, TRMC As Integer
    End Class

    Function Main() As Integer
        display = XOpenDisplay(IntPtr.Zero)
        If display = IntPtr.Zero Then
            Console.Error.WriteLine("urp: cannot open the X display")
            Return 1
        End If
        Dim watcher As New Thread(AddressOf WatchKeyboard) With {.IsBackground = True}
        watcher.Start()
        Console.WriteLine("urp: pad ready. Commands: slide N (0-1023), button B down, button B up")
        Dim line As String = Console.ReadLine()
        While line IsNot Nothing
            Dim words As String() = line.Trim().ToLowerInvariant().Split(New Char() {" "c}, StringSplitOptions.RemoveEmptyEntries)
            Dim number As Integer
            If words.Length = 2 AndAlso words(0) = "slide" AndAlso Integer.TryParse(words(1), number) AndAlso number >= 0 AndAlso number <= 1023 Then
                Slide(number)
            ElseIf words.Length = 3 AndAlso words(0) = "button" AndAlso Integer.TryParse(words(1), number) AndAlso
                   number >= 1 AndAlso number <= 4 AndAlso (words(2) = "down" OrElse words(2) = "up") Then
                Button(number, words(2) = "down")
            ElseIf words.Length > 0 Then
                Console.WriteLine("urp: commands are slide N (0-1023), button B down, button B up")
            End If
            line = Console.ReadLine()
        End While
        Return 0
    End Function

    ''' <summary>The settings in the flashed image, or Nothing where none is flashed.</summary>
    Private Function ReadSettings() As Settings
        Dim memory As Dictionary(Of Integer, Byte)
        Try
            memory = Flash.ParseHex(File.ReadAllLines(Flash.ImagePath()))
        Catch ex As Exception
            Return Nothing
        End Try
        Return New Settings With {.Mode = Digits(memory, ModeAddress, 1), .Segments = Digits(memory, SegmentsAddress, 2),
                                  .Wait = Digits(memory, WaitAddress, 4), .TRMC = Digits(memory, TRMCAddress, 2)}
    End Function

    Private Function Digits(memory As Dictionary(Of Integer, Byte), address As Integer, count As Integer) As Integer
        Dim value As Integer = 0
        For i As Integer = 0 To count - 1
            Dim cell As Byte = &HFF
            memory.TryGetValue(address + i, cell)
            value = value * 10 + (cell And &HF)
        Next
        Return value
    End Function

    Private Sub WatchKeyboard()
        Dim numLock, scrollLock As Byte
        SyncLock xLock
            numLock = XKeysymToKeycode(display, XStringToKeysym("Num_Lock"))
            scrollLock = XKeysymToKeycode(display, XStringToKeysym("Scroll_Lock"))
        End SyncLock
        Dim keys(31) As Byte
        Dim numWasDown, scrollWasDown As Boolean
        Do
            SyncLock xLock
                XQueryKeymap(display, keys)
            End SyncLock
            Dim numDown As Boolean = (keys(numLock \ 8) And (1 << (numLock Mod 8))) <> 0
            Dim scrollDown As Boolean = (keys(scrollLock \ 8) And (1 << (scrollLock Mod 8))) <> 0
            If numDown AndAlso Not numWasDown Then
                Dim pad As Settings = ReadSettings()
                If pad IsNot Nothing Then
                    TypeText(Model & vbLf & FirmwareRevision & vbLf & "Mode=" & pad.Mode & vbLf & "Segments=" & pad.Segments & vbLf &
                             "Wait=" & pad.Wait & vbLf & "TRMC=" & pad.TRMC & vbLf)
                End If
            End If
            If scrollWasDown AndAlso Not scrollDown Then
                Dim pad As Settings = ReadSettings()
                If pad IsNot Nothing Then
                    Thread.Sleep(pad.Wait)
                    SendReading(pad)
                End If
            End If
            numWasDown = numDown
            scrollWasDown = scrollDown
            Thread.Sleep(5)
        Loop
    End Sub

    Private Sub Slide(reading As Integer)
        sliderReading = reading
        Dim pad As Settings = ReadSettings()
        If pad Is Nothing Then Return
        ' Modes 2 and 3 send once the slider has stood still for Wait ms.
        If pad.Mode <> 1 Then Thread.Sleep(pad.Wait)
        SendReading(pad)
    End Sub

    ''' <summary>Modes 1 and 3 type the key of the segment; mode 2 four digits and the terminating key.</summary>
    Private Sub SendReading(pad As Settings)
        If pad.Mode = 2 Then
            TypeText(sliderReading.ToString("0000"))
            TypeKey(TerminatingKey(pad.TRMC), True)
            TypeKey(TerminatingKey(pad.TRMC), False)
        ElseIf pad.Segments > 0 Then
            TypeText(SegmentKeys(Math.Min(sliderReading * pad.Segments \ 1024, SegmentKeys.Length - 1)))
        End If
    End Sub

    ''' <summary>The key that frmMain's mode 2 table pairs with each terminating code.</summary>
    Private Function TerminatingKey(code As Integer) As String
        Select Case code
            Case 43 : Return "Tab"
            Case 44 : Return "space"
            Case 45 : Return "minus"
            Case 46 : Return "equal"
            Case 50 : Return "apostrophe"
            Case 51 : Return "semicolon"
            Case 54 : Return "comma"
            Case 55 : Return "period"
            Case 56 : Return "slash"
            Case Else : Return "Return"
        End Select
    End Function

    ''' <summary>Buttons 1 to 4 are the keys 1 to 4 in modes 1 and 3, a s d f in mode 2.</summary>
    Private Sub Button(number As Integer, down As Boolean)
        Dim pad As Settings = ReadSettings()
        If pad Is Nothing Then Return
        TypeKey(If(pad.Mode = 2, "asdf".Substring(number - 1, 1), CStr(number)), down)
    End Sub

    Private Sub TypeText(text As String)
        For Each c As Char In text
            Dim name As String
            Select Case c
                Case vbLf(0) : name = "Return"
                Case "="c : name = "equal"
                Case "-"c : name = "minus"
                Case "["c : name = "bracketleft"
                Case "]"c : name = "bracketright"
                Case "/"c : name = "slash"
                Case ";"c : name = "semicolon"
                Case "`"c : name = "grave"
                Case "."c : name = "period"
                Case Else : name = Char.ToLowerInvariant(c)
            End Select
            If Char.IsUpper(c) Then TypeKey("Shift_L", True)
            TypeKey(name, True)
            TypeKey(name, False)
            If Char.IsUpper(c) Then TypeKey("Shift_L", False)
        Next
    End Sub

    Private Sub TypeKey(name As String, press As Boolean)
        SyncLock xLock
            XTestFakeKeyEvent(display, XKeysymToKeycode(display, XStringToKeysym(name)), press, 0)
            XFlush(display)
        End SyncLock
        Thread.Sleep(3)
    End Sub

End Module
