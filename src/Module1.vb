Option Explicit On
Option Strict On

Module Module1
    'Functions used by the DorviRia project.
    Public booDebugging As Boolean = False                            'If true, send out status info via serial to hyper-terminal.

    ''' <summary>
    ''' The startup tick turns this off during its query and back on afterwards.
    ''' </summary>
    Public booKeyboardHIDPreview As Boolean = False                   'Not enabled at startup.
    Public intLastSliderKeyCode As Integer

    Public intMode As Integer = 0           'Mode 1 = 32 segments.  Slider returns number for which segment it is on (0 - 31).
    'Mode 2 = 0 - 1023.  Slider returns "Segment" from 0 to 1023 (based on A/D converter's digitized value in this mode).
    'Mode 3 = 32 segments with wait time as defined in the ini file.
    'Mode 2 is for potentiometer and has no 32 segments at all as this is an analog form. 
    'It needs to be unique from the 3 segments or boxes - maybe to notify end user something about the recorded 
    'trial response difference between potentiometer and segments.  To turn collected data back into segment-related form.

    Public intSegs As Integer = 32
    Public intWait As Integer = 500        'Milliseconds of time to wait before returning slider position 
    'when slider has been moved.  Otherwise there are too many responses 
    'that rapidly change.  Similar to CMS key debounce time.
    Public intTRMC As Integer = 40                     'Terminating character.  As last carriage return from Mode 2 before
    'Mode 1 or others ending may be too long and Cedrus may not recognize
    'it as the last CR or STX/ETX.

    Public strModelRev As String
    Public intFirmwareRev As Integer
    ''' <summary>
    ''' Counts startup ticks with no reply. At 5 the startup query stops.
    ''' </summary>
    Public intStartUpQueryCount As Integer

    'PURPOSE:                        Wait for X ms.
    '   X                               Number of milliseconds to wait.
    Public Sub Wait(ByVal interval As Integer)
        ' DoEvents runs throughout, so timer ticks and other handlers can run before Wait returns.
        ' This includes another startup tick while tmrStartup is still enabled. An interval of
        ' zero or less returns at once.
        Dim sw As New Stopwatch
        sw.Start()
        Do While sw.ElapsedMilliseconds < interval
            Windows.Forms.Application.DoEvents()
        Loop
        sw.Stop()
    End Sub

    Function ToBinary(ByVal dec As Integer) As String
        'PURPOSE: Convert a decimal integer to binary base

        'ARGUMENT:
        'dec As Integer - Decimal integer to be converted

        'RETURN:
        'Returns a string of the converted decimal integer

        'EXAMPLE:
        'ToBinary(5)         Returns 101

        Dim intBin As Integer
        ToBinary = ""
        ' Digits are built from the lowest bit up and prepended, so 6 gives 0, then 1, then 1, and
        ' returns "110". For a negative value, Mod gives -1 on odd steps and \ truncates toward
        ' zero. The digits of its magnitude are returned without a sign.
        Do While dec <> 0
            If dec Mod 2 = 0 Then
                intBin = 0
            Else
                intBin = 1
            End If
            dec = dec \ 2
            ToBinary = Convert.ToString(intBin) & ToBinary
        Loop

        ' Zero never enters the loop, so "0" is set here.
        If ToBinary = "" Then ToBinary = "0"

    End Function

End Module
