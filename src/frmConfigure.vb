''' <summary>
''' Patches fixed character positions of HEX Files\default.hex with the chosen startup settings,
''' recomputes the checksums of the two records touched, saves HEX Files\new.hex and runs the HID
''' bootloader on it. Every offset assumes that exact default.hex layout, with two characters (CRLF)
''' counted per line break.
''' </summary>
Public Class frmConfigure

    Private intSliderDivisions As Integer   'Slider segments
    Private intOpMode As Integer            'Response pads operating mode
    Private intSegDivisor As Integer
    Private intSliderWindow As Integer
    Private strTermChar As String           'Mode 2 terminating character
    Private strTermCharHex As String
    ''' <summary>
    ''' Entry n belongs to cboTermChar item n-1; element 0 is never set, so items and entries must
    ''' be added in the same order.
    ''' </summary>
    Private strHexTermChars(10) As String   'Array of hex terminating characters indexed by cboTermChar.SelectedItem
    Private strDefaultHexFile As String
    Private strNewHexFile As String
    Private appPath As String
    ''' <summary>
    ''' One Process object serves both Update and Restore.
    ''' </summary>
    Private cmdExe As New Process()

    ''' <summary>
    ''' Replaces the single character at 0-based index lngKeyStrokeOffset with strKeyStrokeHex. The
    ''' right half also stops two characters before the end, which drops the trailing CRLF that
    ''' LoadDefaultHexFile leaves; SaveNewFile's WriteLine puts a line end back. Call it only once
    ''' per loaded text, or real characters of the last line are cut.
    ''' </summary>
    Sub InjectKeyStroke1(lngKeyStrokeOffset As Long, strKeyStrokeHex As String)
        'Replaces the 4th. byte of a double byte hex keystroke, and since the right halfs don't change (obviously) I may
        'as well do both additions (left & right) in this subroutine. The byte to be changed is lngKeyStrokeOffset.
        Dim strLeftHalf As String
        Dim strRightHalf As String

        'Display and extract left part of the HEX
        strLeftHalf = Mid(strDefaultHexFile, 1, lngKeyStrokeOffset)
        rtfLeft.Text = strLeftHalf
        'Display and extract right part of the HEX
        strRightHalf = Mid(strDefaultHexFile, lngKeyStrokeOffset + 2, Len(strDefaultHexFile) - Len(strLeftHalf) - 3)
        rtfRight.Text = strRightHalf
        'Insert new keystroke
        strNewHexFile = strLeftHalf & strKeyStrokeHex & strRightHalf
        rtfLeft.Text = strNewHexFile
        'Copy new hex file to old hex file, so we can do edits on it
        strDefaultHexFile = strNewHexFile
    End Sub

    ''' <summary>
    ''' Same single-character replacement, but here the right half runs to the end, so the length
    ''' never changes. strKeyStrokeHex must be exactly one character: an empty or longer string
    ''' shifts every later fixed offset.
    ''' </summary>
    Sub InjectKeyStroke2(lngKeyStrokeOffset As Long, strKeyStrokeHex As String)
        'Replaces the 5th. byte of a double byte hex keystroke, and since the right halfs don't change (obviously) I may
        'as well do both additions (left & right) in this subroutine. The byte to be changed is lngKeyStrokeOffset.
        Dim strLeftHalf As String
        Dim strRightHalf As String

        'Display and extract left part of the HEX
        strLeftHalf = Mid(strDefaultHexFile, 1, lngKeyStrokeOffset)
        rtfLeft.Text = strLeftHalf
        'Display and extract right part of the HEX
        strRightHalf = Mid(strDefaultHexFile, lngKeyStrokeOffset + 2, Len(strDefaultHexFile) - Len(strLeftHalf) - 1)
        rtfRight.Text = strRightHalf
        'Insert new keystroke
        strNewHexFile = strLeftHalf & strKeyStrokeHex & strRightHalf
        rtfLeft.Text = strNewHexFile
        'Copy new hex file to old hex file, so we can do edits on it
        strDefaultHexFile = strNewHexFile
    End Sub

    ''' <summary>
    ''' Writes the Intel HEX checksum of the 28 hex characters (14 bytes) that start at 0-based
    ''' index lngChecksumStart into the two characters right after them. lngChecksumEnd must be at
    ''' least lngChecksumStart + 30, or the block is read short.
    ''' </summary>
    Sub Checksum3_28(lngChecksumStart As Long, lngChecksumEnd As Long)
        'Calculates HEX file checksum for structures containing 28 characters between lngChecksumStart and lngChecksumEnd
        Dim cSum As Long = 0
        Dim strBLOCK As String
        Dim strTEMP As String
        Dim strFILEBEFORE As String
        Dim strFILEAFTER As String

        'Extract the hex file before and after the structure defined by lngChecksumStart & lngChecksumEnd
        strFILEBEFORE = Mid(strDefaultHexFile, 1, lngChecksumEnd - 2)
        strBLOCK = Mid(strFILEBEFORE, lngChecksumStart + 1, 28)
        txtChecksum.Text = strBLOCK
        'Now add each byte to the accumulator cSum
        cSum += Val("&H" & Mid(strBLOCK, 1, 2))
        cSum += Val("&H" & Mid(strBLOCK, 3, 2))
        cSum += Val("&H" & Mid(strBLOCK, 5, 2))
        cSum += Val("&H" & Mid(strBLOCK, 7, 2))
        cSum += Val("&H" & Mid(strBLOCK, 9, 2))
        cSum += Val("&H" & Mid(strBLOCK, 11, 2))
        cSum += Val("&H" & Mid(strBLOCK, 13, 2))
        cSum += Val("&H" & Mid(strBLOCK, 15, 2))
        cSum += Val("&H" & Mid(strBLOCK, 17, 2))
        cSum += Val("&H" & Mid(strBLOCK, 19, 2))
        cSum += Val("&H" & Mid(strBLOCK, 21, 2))
        cSum += Val("&H" & Mid(strBLOCK, 23, 2))
        cSum += Val("&H" & Mid(strBLOCK, 25, 2))
        cSum += Val("&H" & Mid(strBLOCK, 27, 2))
        ' Example: bytes summing to &H3A4 give (&H100 - &H3A4) And &HFF = &H5C. &H3A4 + &H5C =
        ' &H400, whose low byte is 0, as the record format requires.
        'Take 2's complement and get back the LSByte
        cSum = (&H100 - cSum) And &HFF
        'Convert to "HEX" string and pad with 0 if necessary
        strTEMP = Hex(cSum)
        ' Hex drops leading zeros, so a value below &H10 needs this pad to keep the record length
        ' and all later offsets fixed.
        If strTEMP.Length = 1 Then strTEMP = "0" & strTEMP
        lblChecksum.Text = strTEMP
        'Update strDefaultHexFile with new checksum
        strFILEBEFORE = Mid(strDefaultHexFile, 1, lngChecksumStart + 28)
        rtfLeft.Text = strFILEBEFORE
        ' Starts at 1-based lngChecksumStart + 31, skipping exactly the two old checksum
        ' characters.
        strFILEAFTER = Mid(strDefaultHexFile, lngChecksumStart + 31, Len(strDefaultHexFile) - Len(strFILEBEFORE) - 2)
        rtfRight.Text = strFILEAFTER
        'Produce strNewHexFile, the string that will be writen to the internal Flash
        strNewHexFile = strFILEBEFORE & strTEMP & strFILEAFTER
        rtfNewHexFile.Text = strNewHexFile
        'Make the new hex file appear to be the default hex file
        strDefaultHexFile = strNewHexFile
    End Sub

    ''' <summary>
    ''' As Checksum3_28, but for 38 characters (19 bytes); lngChecksumEnd must be at least
    ''' lngChecksumStart + 40, as in Checksum3_38(37999, 38039).
    ''' </summary>
    Sub Checksum3_38(lngChecksumStart As Long, lngChecksumEnd As Long)
        'Calculates HEX file checksum for structures containing 38 characters between lngChecksumStart and lngChecksumEnd
        Dim cSum As Long = 0
        Dim strBLOCK As String
        Dim strTEMP As String
        Dim strFILEBEFORE As String
        Dim strFILEAFTER As String

        'Extract the hex file before and after the structure defined by lngChecksumStart & lngChecksumEnd
        strFILEBEFORE = Mid(strDefaultHexFile, 1, lngChecksumEnd - 2)
        strBLOCK = Mid(strFILEBEFORE, lngChecksumStart + 1, 38)
        txtChecksum.Text = strBLOCK
        'Now add each byte to the accumulator cSum
        cSum += Val("&H" & Mid(strBLOCK, 1, 2))
        cSum += Val("&H" & Mid(strBLOCK, 3, 2))
        cSum += Val("&H" & Mid(strBLOCK, 5, 2))
        cSum += Val("&H" & Mid(strBLOCK, 7, 2))
        cSum += Val("&H" & Mid(strBLOCK, 9, 2))
        cSum += Val("&H" & Mid(strBLOCK, 11, 2))
        cSum += Val("&H" & Mid(strBLOCK, 13, 2))
        cSum += Val("&H" & Mid(strBLOCK, 15, 2))
        cSum += Val("&H" & Mid(strBLOCK, 17, 2))
        cSum += Val("&H" & Mid(strBLOCK, 19, 2))
        cSum += Val("&H" & Mid(strBLOCK, 21, 2))
        cSum += Val("&H" & Mid(strBLOCK, 23, 2))
        cSum += Val("&H" & Mid(strBLOCK, 25, 2))
        cSum += Val("&H" & Mid(strBLOCK, 27, 2))
        cSum += Val("&H" & Mid(strBLOCK, 29, 2))
        cSum += Val("&H" & Mid(strBLOCK, 31, 2))
        cSum += Val("&H" & Mid(strBLOCK, 33, 2))
        cSum += Val("&H" & Mid(strBLOCK, 35, 2))
        cSum += Val("&H" & Mid(strBLOCK, 37, 2))
        'Take 2's complement and get back the LSByte
        cSum = (&H100 - cSum) And &HFF
        'Convert to "HEX" string and pad with 0 if necessary
        strTEMP = Hex(cSum)
        If strTEMP.Length = 1 Then strTEMP = "0" & strTEMP
        lblChecksum.Text = strTEMP
        'Update strDefaultHexFile with new checksum
        strFILEBEFORE = Mid(strDefaultHexFile, 1, lngChecksumStart + 38)
        rtfLeft.Text = strFILEBEFORE
        strFILEAFTER = Mid(strDefaultHexFile, lngChecksumStart + 41, Len(strDefaultHexFile) - Len(strFILEBEFORE) - 2)
        rtfRight.Text = strFILEAFTER
        'Produce strNewHexFile, the string that will be writen to the internal Flash
        strNewHexFile = strFILEBEFORE & strTEMP & strFILEAFTER
        rtfNewHexFile.Text = strNewHexFile
        'Make the new hex file appear to be the default hex file
        strDefaultHexFile = strNewHexFile
    End Sub

    ''' <summary>
    ''' As Checksum3_28, but for 40 characters (20 bytes); lngChecksumEnd must be at least
    ''' lngChecksumStart + 42, as in Checksum3_40(37954, 37996).
    ''' </summary>
    Sub Checksum3_40(lngChecksumStart As Long, lngChecksumEnd As Long)
        'Calculates HEX file checksum for structures containing 40 characters between lngChecksumStart and lngChecksumEnd
        Dim cSum As Long = 0
        Dim strBLOCK As String
        Dim strTEMP As String
        Dim strFILEBEFORE As String
        Dim strFILEAFTER As String

        'Extract the hex file before and after the structure defined by lngChecksumStart & lngChecksumEnd
        strFILEBEFORE = Mid(strDefaultHexFile, 1, lngChecksumEnd - 2)
        strBLOCK = Mid(strFILEBEFORE, lngChecksumStart + 1, 40)
        txtChecksum.Text = strBLOCK
        'Now add each byte to the accumulator cSum
        cSum += Val("&H" & Mid(strBLOCK, 1, 2))
        cSum += Val("&H" & Mid(strBLOCK, 3, 2))
        cSum += Val("&H" & Mid(strBLOCK, 5, 2))
        cSum += Val("&H" & Mid(strBLOCK, 7, 2))
        cSum += Val("&H" & Mid(strBLOCK, 9, 2))
        cSum += Val("&H" & Mid(strBLOCK, 11, 2))
        cSum += Val("&H" & Mid(strBLOCK, 13, 2))
        cSum += Val("&H" & Mid(strBLOCK, 15, 2))
        cSum += Val("&H" & Mid(strBLOCK, 17, 2))
        cSum += Val("&H" & Mid(strBLOCK, 19, 2))
        cSum += Val("&H" & Mid(strBLOCK, 21, 2))
        cSum += Val("&H" & Mid(strBLOCK, 23, 2))
        cSum += Val("&H" & Mid(strBLOCK, 25, 2))
        cSum += Val("&H" & Mid(strBLOCK, 27, 2))
        cSum += Val("&H" & Mid(strBLOCK, 29, 2))
        cSum += Val("&H" & Mid(strBLOCK, 31, 2))
        cSum += Val("&H" & Mid(strBLOCK, 33, 2))
        cSum += Val("&H" & Mid(strBLOCK, 35, 2))
        cSum += Val("&H" & Mid(strBLOCK, 37, 2))
        cSum += Val("&H" & Mid(strBLOCK, 39, 2))
        'Take 2's complement and get back the LSByte
        cSum = (&H100 - cSum) And &HFF
        'Convert to "HEX" string and pad with 0 if necessary
        strTEMP = Hex(cSum)
        If strTEMP.Length = 1 Then strTEMP = "0" & strTEMP
        lblChecksum.Text = strTEMP
        'Update strDefaultHexFile with new checksum
        strFILEBEFORE = Mid(strDefaultHexFile, 1, lngChecksumStart + 40)
        rtfLeft.Text = strFILEBEFORE
        strFILEAFTER = Mid(strDefaultHexFile, lngChecksumStart + 43, Len(strDefaultHexFile) - Len(strFILEBEFORE) - 2)
        rtfRight.Text = strFILEAFTER
        'Produce strNewHexFile, the string that will be writen to the internal Flash
        strNewHexFile = strFILEBEFORE & strTEMP & strFILEAFTER
        rtfNewHexFile.Text = strNewHexFile
        'Make the new hex file appear to be the default hex file
        strDefaultHexFile = strNewHexFile
    End Sub

    ''' <summary>
    ''' Cancel and Done both close without writing; only Update and Restore flash the pads.
    ''' </summary>
    Private Sub cmdCancel_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdCancel.Click
        'Unload the animated gui
        Me.Close()
    End Sub

    Private Sub cmdDone_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdDone.Click
        'Unload the animated gui
        Me.Close()
    End Sub

    ''' <summary>
    ''' Click fires only on user clicks.
    ''' </summary>
    Private Sub radOpMode1_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radOpMode1.Click
        intOpMode = 1
    End Sub

    Private Sub radOpMode2_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radOpMode2.Click
        intOpMode = 2
    End Sub

    Private Sub radOpMode3_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles radOpMode3.Click
        intOpMode = 3
    End Sub

    ''' <summary>
    ''' Lines are rebuilt with vbCrLf whatever the file used, which is what the fixed offsets count
    ''' on. The first line read also starts the string, so no line is dropped.
    ''' </summary>
    Private Sub LoadDefaultHexFile()
        'Load current firmware HEX file
        'Open the HEX file
        Dim textFileReader As System.IO.StreamReader = New System.IO.StreamReader(appPath & "HEX Files\default.hex")
        Dim aLine As String = ""
        strDefaultHexFile = ""

        aLine = textFileReader.ReadLine             'Skip first line (it doesn't do much)
        'Read the Whole file line by line and add <CR><LF> to the end of each line
        strDefaultHexFile = aLine & vbCrLf
        ' The last pass reads Nothing and still appends a CRLF, so the text ends with two; the
        ' trim below removes one.
        Do While aLine IsNot Nothing
            aLine = textFileReader.ReadLine
            strDefaultHexFile = strDefaultHexFile & aLine & vbCrLf
        Loop
        textFileReader.Close()
        textFileReader.Dispose()
        'Remove the last <CR><LF>
        strDefaultHexFile = Mid(strDefaultHexFile, 1, Len(strDefaultHexFile) - 2)
        ' An empty file leaves a zero-length string, so this Mid gets a negative length and
        ' throws; cmdApply catches it.
        rtfDefaultHexFile.Text = Mid(strDefaultHexFile, 1, Len(strDefaultHexFile) - 2)
    End Sub

    Private Sub SaveNewFile()
        ' FileMode.Create replaces any earlier new.hex.
        Dim fs = New System.IO.FileStream(appPath & "HEX Files\new.hex", System.IO.FileMode.Create, System.IO.FileAccess.Write)
        Dim sw = New System.IO.StreamWriter(fs)
        sw.WriteLine(strNewHexFile)
        sw.Close()
        fs.Close()
    End Sub

    ''' <summary>
    ''' Returns at most length characters; a shorter str comes back whole.
    ''' </summary>
    Function LeftS(str As String, length As Integer) As String
        LeftS = str.Substring(0, Math.Min(str.Length, length))
    End Function

    Private Sub frmConfigure_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Current running application's directory
        appPath = My.Application.Info.DirectoryPath & "\"

        For intSliderDivisions = 2 To 32
            cboSliderSegments.Items.Add("" & intSliderDivisions)
        Next

        'fill array strHexTermChars with Hex values (indexed starting from 1 for compatibility with cboTermChar.SelectedItem)
        cboTermChar.Items.Add("CR")

        ' Every code is decimal digits only, which lets Val turn it back into the matching Case
        ' label in frmConfigure_Load.
        strHexTermChars(1) = "40"
        cboTermChar.Items.Add("TAB")

        strHexTermChars(2) = "43"
        cboTermChar.Items.Add("SPACE")

        strHexTermChars(3) = "44"
        cboTermChar.Items.Add("-")

        strHexTermChars(4) = "45"
        cboTermChar.Items.Add("=")

        strHexTermChars(5) = "46"
        cboTermChar.Items.Add("#")

        strHexTermChars(6) = "50"
        cboTermChar.Items.Add(";")

        strHexTermChars(7) = "51"
        cboTermChar.Items.Add(",")

        strHexTermChars(8) = "54"
        cboTermChar.Items.Add(".")

        strHexTermChars(9) = "55"
        cboTermChar.Items.Add("/")

        strHexTermChars(10) = "56"

        'Set defaults
        intOpMode = 1
        intSegDivisor = 32
        intSliderWindow = 500
        strTermChar = "CR"
        strTermCharHex = "40"
        txtMode.Text = intOpMode
        txtSegments.Text = intSegDivisor
        txtDelay.Text = intSliderWindow
        txtTermChar.Text = strTermCharHex

        'Adjust gui settings to match actual response pad mode, segments, delay, and terminating character
        radOpMode1.Checked = True
        radOpMode2.Checked = False
        radOpMode3.Checked = False

        Select Case intMode
            Case 1
                radOpMode1.Checked = True
            Case 2
                radOpMode2.Checked = True
            Case 3
                radOpMode3.Checked = True
        End Select

        ' Out-of-range values keep the designer defaults; NumericUpDown throws on a value outside
        ' 100..2000.
        If intSegs > 1 And intSegs < 33 Then cboSliderSegments.Text = "" & intSegs
        If intWait > 99 And intWait < 2001 Then numSliderWindowDelay.Value = intWait

        Select Case intTRMC
            Case 40
                cboTermChar.Text = "CR"
            Case 43
                cboTermChar.Text = "TAB"
            Case 44
                cboTermChar.Text = "SPACE"
            Case 45
                cboTermChar.Text = "-"
            Case 46
                cboTermChar.Text = "="
            Case 50
                cboTermChar.Text = "#"
            Case 51
                cboTermChar.Text = ";"
            Case 54
                cboTermChar.Text = ","
            Case 55
                cboTermChar.Text = "."
            Case 56
                cboTermChar.Text = "/"
        End Select

    End Sub

    Private Sub cmdApply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdApply.Click

        MessageBox.Show("Unplug the response pads USB lead from the PC and re-connect whilst holding down button 1 (usually the left most button).", "Startup Options", MessageBoxButtons.OK, MessageBoxIcon.Information)

        ' Reloading makes every Update start from the untouched default.hex, since the edits below
        ' overwrite strDefaultHexFile.
        Try
            LoadDefaultHexFile()
        Catch myerror As Exception
            MessageBox.Show("Warning: An error has occurred, please try again!", "Startup Options", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        '
        '   Inject settings in the local HEX file
        '
        'Inject operation mode
        InjectKeyStroke1(38032, txtMode.Text)
        'Inject number of segments
        txtSegments.Text = intSegDivisor
        ' Segments run 2..32, so one zero is enough: 5 becomes "05" and 32 stays "32". The digits
        ' go in as characters, one per call. Only a pick from the list changes intSegDivisor; text
        ' typed into the combo does not.
        If txtSegments.Text.Length < 2 Then txtSegments.Text = "0" & txtSegments.Text
        InjectKeyStroke2(38026, Mid(txtSegments.Text, 1, 1))
        InjectKeyStroke2(38028, Mid(txtSegments.Text, 2, 1))
        'Inject Terminating character
        txtTermChar.Text = strTermCharHex
        ' The code from strHexTermChars is always two characters; "40" puts "4" at 38020 and "0"
        ' at 38022.
        InjectKeyStroke2(38020, Mid(txtTermChar.Text, 1, 1))
        InjectKeyStroke2(38022, Mid(txtTermChar.Text, 2, 1))
        'Inject slider delay before activating timeout
        txtDelay.Text = numSliderWindowDelay.Value
        ' Delays run 100..2000, so one zero pads to four digits: 500 becomes "0500".
        If txtDelay.Text.Length < 4 Then txtDelay.Text = "0" & txtDelay.Text
        ' The fourth delay digit sits in the record checked from 37999, and the first three sit in
        ' the record checked from 37954. Each record gets its checksum only after all of its own
        ' edits. The two blocks and their checksum characters do not overlap.
        InjectKeyStroke2(38008, Mid(txtDelay.Text, 4, 1))
        Checksum3_38(37999, 38039)
        InjectKeyStroke2(37989, Mid(txtDelay.Text, 1, 1))
        InjectKeyStroke2(37991, Mid(txtDelay.Text, 2, 1))
        InjectKeyStroke2(37993, Mid(txtDelay.Text, 3, 1))
        Checksum3_40(37954, 37996)
        '
        '   Save modified HEX file in the HEX File folder as new.hex
        '
        Try
            ' A failed save stops before the bootloader, so this click never flashes a stale
            ' new.hex.
            SaveNewFile()
        Catch myerror As Exception
            MessageBox.Show("Warning: An error has occurred, please try again!", "Startup Options", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        '
        '   Call Boot Loader
        '
        Try
            cmdExe.StartInfo.WorkingDirectory = appPath & "HID Bootloader"
            cmdExe.StartInfo.FileName = "HIDBootloader.exe"
            cmdExe.StartInfo.Arguments = "0x04D8 0x003C """ & appPath & "HEX Files\new.hex"""
            txtAppPath.Text = cmdExe.StartInfo.Arguments
            ' Start returns without waiting for the bootloader to exit.
            cmdExe.Start()
            Wait(4000)
        Catch myerror As Exception
            MessageBox.Show("Warning: An error has occurred, please try again!", "Startup Options", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try

        ' frmMain is updated once the bootloader has started; the pads themselves are not read
        ' back.
        intWait = intSliderWindow
        Select Case intOpMode
            Case 1
                intMode = 1
                intSegs = intSegDivisor
                intTRMC = Val(strTermCharHex)
                frmMain.sliSlider.Range = New NationalInstruments.UI.Range(0, intSegDivisor - 1)
                ' All three LEDs are cleared first, so exactly one ends up lit.
                frmMain.ledMode1Active.Value = False          'Make program show that the response pads default to mode 1
                frmMain.ledMode2Active.Value = False          '   by painting mode 1 led green in the main unit
                frmMain.ledMode3Active.Value = False
                If intMode = 1 Then frmMain.ledMode1Active.Value = True
                If intMode = 2 Then frmMain.ledMode2Active.Value = True
                If intMode = 3 Then frmMain.ledMode3Active.Value = True
                frmMain.txtKeyBoardHID.Focus()
            Case 2
                intMode = 2
                ' Mode 2 uses a fixed 0..1023 slider range instead of the segment count.
                frmMain.sliSlider.Range = New NationalInstruments.UI.Range(0, 1023)
                ' Val reads "40" as decimal 40, the form the Select Case in frmConfigure_Load
                ' matches.
                intTRMC = Val(strTermCharHex)
                intSegs = intSegDivisor
                frmMain.ledMode1Active.Value = False          'Make program show that the response pads default to mode 1
                frmMain.ledMode2Active.Value = False          '   by painting mode 1 led green in the main unit
                frmMain.ledMode3Active.Value = False
                If intMode = 1 Then frmMain.ledMode1Active.Value = True
                If intMode = 2 Then
                    frmMain.ledMode2Active.Value = True
                    frmMain.ledTTLSli1.Value = False
                    frmMain.ledTTLSli2.Value = False
                    frmMain.ledTTLSli3.Value = False
                    frmMain.ledTTLSli4.Value = False
                    frmMain.ledTTLSli5.Value = False
                End If
                If intMode = 3 Then frmMain.ledMode3Active.Value = True
                frmMain.txtKeyBoardHID.Focus()
            Case 3
                intMode = 3
                intSegs = intSegDivisor
                intTRMC = Val(strTermCharHex)
                frmMain.sliSlider.Range = New NationalInstruments.UI.Range(0, intSegDivisor - 1)
                frmMain.ledMode1Active.Value = False          'Make program show that the response pads default to mode 1
                frmMain.ledMode2Active.Value = False          '   by painting mode 1 led green in the main unit
                frmMain.ledMode3Active.Value = False
                If intMode = 1 Then frmMain.ledMode1Active.Value = True
                If intMode = 2 Then frmMain.ledMode2Active.Value = True
                If intMode = 3 Then frmMain.ledMode3Active.Value = True
                frmMain.txtKeyBoardHID.Focus()
        End Select

        MessageBox.Show("Your startup options should now have been updated." & vbCrLf & vbCrLf & _
                        "If your options have not been saved then you should repeat the update after unplugging the response pads USB lead from the PC and re-connect whilst holding down button 1 (usually the left most button).", "Startup Options", MessageBoxButtons.OK, MessageBoxIcon.Information)

    End Sub

    Private Sub cboSliderSegments_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboSliderSegments.SelectedIndexChanged
        ' SelectedItem is a string such as "32"; the assignment converts it to Integer.
        intSegDivisor = cboSliderSegments.SelectedItem
        txtSegments.Text = intSegDivisor
    End Sub

    Private Sub numSliderWindowDelay_ValueChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles numSliderWindowDelay.ValueChanged
        intSliderWindow = numSliderWindowDelay.Value
        txtDelay.Text = intSliderWindow
    End Sub

    Private Sub cboTermChar_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboTermChar.SelectedIndexChanged
        strTermChar = cboTermChar.SelectedItem
        ' +1 because the table starts at 1; a SelectedIndex of -1 reads element 0, which is never
        ' filled.
        strTermCharHex = strHexTermChars(cboTermChar.SelectedIndex + 1)
        txtTermChar.Text = strTermCharHex
    End Sub

    ''' <summary>
    ''' Flashes default.hex unmodified; the values set here only bring the form in line with it and
    ''' are not written into any file.
    ''' </summary>
    Private Sub cmdRestoreToDefaults_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdRestoreToDefaults.Click

        'Set gui options and vars to defualt values
        radOpMode1.Checked = True
        cboSliderSegments.Text = "32"
        numSliderWindowDelay.Value = 500
        cboTermChar.Text = "CR"
        strTermCharHex = "40"
        intOpMode = 1
        intSegDivisor = 32
        intSliderWindow = 500
        strTermChar = "CR"

        MessageBox.Show("Unplug the response pads USB lead from the PC and re-connect whilst holding down button 1 (usually the left most button).", "Startup Options", MessageBoxButtons.OK, MessageBoxIcon.Information)

        '->Load default HEX file to original
        '->Disconnect wire from the PC, insert new wire to the PC and hold down button 1, press done, wait until application finishes and close gui window
        '
        '   Call Boot Loader
        '
        Try
            cmdExe.StartInfo.WorkingDirectory = appPath & "HID Bootloader"
            cmdExe.StartInfo.FileName = "HIDBootloader.exe"
            cmdExe.StartInfo.Arguments = "0x04D8 0x003C """ & appPath & "HEX Files\default.hex"""
            txtAppPath.Text = cmdExe.StartInfo.Arguments
            cmdExe.Start()
            Wait(4000)
        Catch myerror As Exception
            MessageBox.Show("Warning: An error has occurred, please try again!", "Startup Options", MessageBoxButtons.OK, MessageBoxIcon.Error)
            Exit Sub
        End Try
        '->Tell frmMain that the HEX file has changed after the restore to defaults
        Select Case intOpMode
            Case 1
                intMode = 1
                intSegs = intSegDivisor
                intWait = intSliderWindow
                intTRMC = Val(strTermCharHex)
                frmMain.sliSlider.Range = New NationalInstruments.UI.Range(0, intSegDivisor - 1)
                frmMain.ledMode1Active.Value = False          'Make program show that the response pads default to mode 1
                frmMain.ledMode2Active.Value = False          '   by painting mode 1 led green in the main unit
                frmMain.ledMode3Active.Value = False
                If intMode = 1 Then frmMain.ledMode1Active.Value = True
                If intMode = 2 Then frmMain.ledMode2Active.Value = True
                If intMode = 3 Then frmMain.ledMode3Active.Value = True
                frmMain.txtKeyBoardHID.Focus()
            Case 2
                intMode = 2
                frmMain.sliSlider.Range = New NationalInstruments.UI.Range(0, 1023)
                intTRMC = Val(strTermCharHex)
                frmMain.ledMode1Active.Value = False          'Make program show that the response pads default to mode 1
                frmMain.ledMode2Active.Value = False          '   by painting mode 1 led green in the main unit
                frmMain.ledMode3Active.Value = False
                If intMode = 1 Then frmMain.ledMode1Active.Value = True
                If intMode = 2 Then frmMain.ledMode2Active.Value = True
                If intMode = 3 Then frmMain.ledMode3Active.Value = True
                frmMain.txtKeyBoardHID.Focus()
            Case 3
                intMode = 3
                frmMain.sliSlider.Range = New NationalInstruments.UI.Range(0, intSegDivisor - 1)
                frmMain.ledMode1Active.Value = False          'Make program show that the response pads default to mode 1
                frmMain.ledMode2Active.Value = False          '   by painting mode 1 led green in the main unit
                frmMain.ledMode3Active.Value = False
                If intMode = 1 Then frmMain.ledMode1Active.Value = True
                If intMode = 2 Then frmMain.ledMode2Active.Value = True
                If intMode = 3 Then frmMain.ledMode3Active.Value = True
                frmMain.txtKeyBoardHID.Focus()
        End Select


        MessageBox.Show("Your startup options should now have been updated." & vbCrLf & vbCrLf & _
                        "If your options have not been saved then you should repeat the update after unplugging the response pads USB lead from the PC and re-connect whilst holding down button 1 (usually the left most button).", "Startup Options", MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

    ''' <summary>
    ''' Also fires when code sets Checked, keeping txtMode, the value InjectKeyStroke1 writes, in
    ''' step with the radio buttons.
    ''' </summary>
    Private Sub radOpMode1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radOpMode1.CheckedChanged
        If radOpMode1.Checked Then
            intOpMode = 1
            txtMode.Text = intOpMode
        End If
    End Sub

    Private Sub radOpMode2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radOpMode2.CheckedChanged
        If radOpMode2.Checked Then
            intOpMode = 2
            txtMode.Text = intOpMode
        End If
    End Sub

    Private Sub radOpMode3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles radOpMode3.CheckedChanged
        If radOpMode3.Checked Then
            intOpMode = 3
            txtMode.Text = intOpMode
        End If
    End Sub

End Class
