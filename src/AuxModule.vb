''' <summary>
''' Shared helpers and global state for a GUI that drives a device through a UART driver: a
''' timer-based wait that keeps pumping UI messages, hex and binary string formatting and bit
''' editing, text-to-hex conversions, validation of numeric strings and text boxes, a
''' channel-to-frequency table, a file dialog wrapper, and report lines appended to a log form.
''' AuxMain must run once before either delay routine, because it attaches the Tick handler that
''' ends every wait; both delay routines share the one timer and its flag. Most hex helpers rely on
''' FormatHexInBytes to pad to whole bytes, and FormatRegister pads or trims to a register width.
''' The public fields hold adapter state read by CheckAdapter and multiplexer tables that must be
''' sized by DVMUXIn_Struct.Initialize before use.
''' </summary>
Module AuxModule
    Public Declare Function timeGetTime Lib "winmm.dll" () As Long
    ''' <summary>
    ''' One-shot wait timer shared by InsertDelay and PlaceDelayHidden; its Tick is delivered on the
    ''' UI thread only while messages are pumped, which is why the wait loops call DoEvents.
    ''' </summary>
    Private TD As New Timer
    ''' <summary>
    ''' Set to False when a wait starts and to True by DelayEvent; the wait loops spin until it
    ''' turns True.
    ''' </summary>
    Private TDFlag As Boolean
    Public Tmsec As Long

    Public strActiveBlock As String = ""
    'UARTClass Interface
    Public UARTDriver As UARTClass

    Public strQuery As String
    Public strResponse As String
    Public strGUIMODE As String

    Public strAdapterName As String = ""
    Public strComPortName As String = ""
    ''' <summary>
    ''' CheckAdapter demands that both this flag and the next one are True before any transaction.
    ''' </summary>
    Public booCommAdapterClassIsOpen As Boolean = False
    Public booCommAdapterIsConfigured As Boolean = False
    'DVMUX
    Public DVMUXIn(5) As DVMUXIn_Struct
    Public DVMUXOut As DVMUXOut_Struct

    Public DVCommParam As DVBLOCKCommParams
    Public booCancelAction As Boolean
    Public DVSATLastLock As Boolean

    Structure DVMUXIn_Struct
        Public strProgNo() As String
        Public strProgNameOrig() As String
        Public strProgName() As String
        Public strProvName() As String
        Public strProgBWEst() As String
        Public booProgPass() As Boolean
        Public strProgEncrypt() As String
        Public intProgType() As Integer

        Public lonCHBRIn As Long
        Public sglCHNULLEst As Single
        Public sglCHOtherEst As Single
        Public intCHProgQty As Integer
        Public intCHLock188 As Integer
        Public intCHLock204 As Integer
        Public intCHTSFlag As Integer

        ''' <summary>
        ''' Sizes every per-programme array to 71 slots, indices 0 to 70, with strings Nothing,
        ''' Booleans False and integers 0.
        ''' </summary>
        Public Sub Initialize()
            ReDim strProgNo(70)
            strProgNo.Initialize()
            ReDim strProgNameOrig(70)
            strProgNameOrig.Initialize()
            ReDim strProgName(70)
            strProgName.Initialize()
            ReDim strProvName(70)
            strProvName.Initialize()
            ReDim strProgBWEst(70)
            strProgBWEst.Initialize()
            ReDim booProgPass(70)
            booProgPass.Initialize()
            ReDim strProgEncrypt(70)
            strProgEncrypt.Initialize()
            ReDim intProgType(70)
            intProgType.Initialize()
        End Sub
    End Structure

    ''' <summary>
    ''' Timing and addressing settings for device commands, with separate loop counts and delays for
    ''' the I2C path and the serial path.
    ''' </summary>
    Structure DVBLOCKCommParams
        Public DVBLOCKCommandLoopCyclesI2C As Integer
        Public DVBLOCKCommandLoopCyclesSerial As Integer
        Public DVBLOCKCommandLoopDelayI2C As Integer
        Public DVBLOCKCommandLoopDelaySerial As Integer
        Public DVBLOCKResponseDelayI2C As Integer
        Public DVBLOCKResponseDelaySerial As Integer
        Public DVBLOCKResponseLoopCyclesI2C As Integer
        Public DVBLOCKResponseLoopCyclesSerial As Integer
        Public DVBLOCKResponseLoopDelayI2C As Integer
        Public DVBLOCKResponseLoopDelaySerial As Integer
        Public DVBLOCKInterCommandDelay As Integer
        Public DVBLOCKAddr7bitHex As String
        Public DVBLOCKDebugFlag As Boolean
        Public DVBLOCKCustomPacket As String
        Public DVBLOCKCustomI2CReadBytes As Long
    End Structure

    Structure DVMUXOut_Struct
        Public lonBROutPL As Long
        Public lonBROutTot As Long
        Public lonFIFOLevel As Long
        Public lonFIFOPickLevel As Long

    End Structure

    Structure TunerRegisters
        Public regVCO1 As String
        Public regVCO2 As String
        Public regNI As String
        Public regNF As String
        Public regK As String
        Public regG As String
        Public regF As String
        Public regDLB As String
        Public regTEST1 As String
        Public regFCCK1 As String
        Public regFCCK2 As String
        Public regLPEN1 As String
        Public regLPEN2 As String
        Public regTEST3 As String

    End Structure


    ''' <summary>
    ''' Must be called once before the first delay. Each further call attaches DelayEvent again, so
    ''' it then runs once per attachment on every Tick.
    ''' </summary>
    Public Sub AuxMain()

        TD.Enabled = False
        TDFlag = False
        AddHandler TD.Tick, AddressOf DelayEvent
    End Sub

    ''' <summary>
    ''' Disabling the timer on its first Tick makes it fire once per wait instead of repeating at
    ''' the same interval.
    ''' </summary>
    Private Sub DelayEvent(ByVal myObject As Object, ByVal myEventArgs As System.EventArgs)
        TD.Enabled = False
        TDFlag = True
    End Sub

    'This routine inserts an inteligent delay
    '----------------------------------------------------
    Public Function InsertDelay(ByVal lonmSEC As Long) As Boolean
        ' A timer interval must be positive, so a zero wait returns at once instead of starting
        ' the timer.
        If lonmSEC = 0 Then Return True
        ' The flag is cleared before enabling the timer so that a Tick left over from an earlier
        ' wait cannot end this one early.
        TDFlag = False
        TD.Interval = lonmSEC
        TD.Enabled = True
        ' DoEvents lets the Tick through and keeps the window responsive, but it also runs other
        ' UI events. A handler that starts its own delay resets the shared flag and interval, so
        ' the outer wait ends when the inner one does.
        Do While Not TDFlag
            Application.DoEvents()
        Loop
        Debug.Print("Delay " & lonmSEC & " msec") '                 Debug Last Change
        Return True
    End Function

    'This routine inserts an inteligent delay while keeping the UI responsive
    '-------------------------------------------------------
    Public Function PlaceDelayHidden(ByVal lonmSEC As Long) As Boolean

        ' Same body as InsertDelay and the same shared timer and flag, so the two cannot overlap
        ' independently.
        If lonmSEC = 0 Then Return True
        TDFlag = False
        TD.Interval = lonmSEC
        TD.Enabled = True
        Do While Not TDFlag
            Application.DoEvents()
        Loop
        Debug.Print("Delay " & lonmSEC & " msec") '                 Debug Last Change
        Return True
    End Function

    ''' <summary>
    ''' Reverses the byte order of a hex string, two digits at a time. For "ABC": it is padded to
    ''' "0ABC", then the pairs "0A" and "BC" are prepended in turn, giving "BC0A".
    ''' </summary>
    Public Function ChangeEndian(ByVal Data As String) As String
        Dim Result As String = ""
        Dim strTemp As String
        strTemp = Data
        If Len(strTemp) Mod 2 Then strTemp = "0" & strTemp
        Dim lonLen As Long = Len(strTemp), i As Long
        ' The division is floating point, but the length is always even after the padding, so it
        ' is exact.
        For i = 1 To lonLen / 2
            Result = Mid(strTemp, 2 * i - 1, 2) & Result
        Next
        Return Result
    End Function

    'Format a string with register value to return a string with truncated or 0 padded string in the specified register length and base
    Public Function FormatRegister(ByVal RegData As String, ByVal BaseN As String, ByVal RegLenInBytes As Short) As String
        Dim NumberByteLen As Short
        Dim TargetRegLen As Short

        ' Base names are matched in three spellings only. Any other base shows an error and leaves
        ' NumberByteLen at 0, so non-empty data then takes the trim branch and returns "".
        Select Case BaseN
            Case "Bin", "bin", "BIN"
                NumberByteLen = 8
            Case "Hex", "hex", "HEX"
                NumberByteLen = 2
            Case Else
                MsgBox("Internal Error on Format Register")
        End Select

        ' Digits still missing from the register width. For "1F", "Hex", 2 bytes: 2*2-2 = 2,
        ' giving "001F". For "101", "Bin", 1 byte: 8-3 = 5, giving "00000101".
        TargetRegLen = RegLenInBytes * NumberByteLen - Len(RegData)
        If TargetRegLen < 0 Then
            MsgBox("The lenght of the provided Data: " & RegData & " is bigger than the lenght of the target register." & vbCr & _
                "Data Bytes have been left trimmed.", MsgBoxStyle.Information)
            ' Too many digits keeps only the rightmost ones: "12345" as a two-byte hex register
            ' becomes "2345" after the message.
            Return Right(RegData, RegLenInBytes * NumberByteLen)
        End If

        If TargetRegLen = 0 Then Return RegData
        Return New String("0", TargetRegLen) & RegData
    End Function

    ''' <summary>
    ''' Returns True only when every character belongs to the set allowed for the mode. The result
    ''' stays False for empty input and for an unknown mode, whose empty set rejects every
    ''' character.
    ''' </summary>
    Public Function CheckNumericString(ByVal strData As String, ByRef strModeN As String, ByRef MsgEN As Boolean) As Boolean
        Dim strManifest As String
        Dim intIndex As Short
        Dim strSymbol As String
        Dim lonStringLen As Long
        Dim booReturnFlag As Boolean
        booReturnFlag = False
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Select Case strModeN
            Case "Bin", "bin", "BIN"
                strManifest = "01"
                'Only 0s and 1s are admitted in Binary Numbers
            Case "Hex", "hex", "HEX"
                strManifest = "0123456789ABCDEFabcdef"
                'Only Hex digits are admitted in Hexadecimal Numbers
            Case "Int", "int", "INT"
                strManifest = "+-01234567890"
                'Only Decimal digits and symbols are allowed in Integer Numbers
            Case "IntNoSign"
                strManifest = "0123456789"
                'Only Decimal digits are allowed in Integer Numbers
            Case "Dec", "dec", "DEC"
                strManifest = "-01234567890.,"
                'Only Decimal digits and symbols are allowed in Decimal Numbers
            Case "DecNoSign"
                strManifest = "01234567890.,"
                'Only Decimal digits are allowed in Decimal Numbers
            Case Else
                strManifest = ""
        End Select
        'Parse throgh the character string of the Numeric control
        lonStringLen = Len(strData)
        ' An empty string returns False without showing a message.
        If lonStringLen = 0 Then Exit Function
        For intIndex = 1 To lonStringLen
            strSymbol = Mid(strData, intIndex, 1)
            ' After the first position, a plus or minus sign is rejected, so in "Int" and "Dec" a
            ' sign is allowed only first.
            If InStr(1, strManifest, strSymbol) = 0 Or _
               ((UCase(strModeN) = "INT" Or UCase(strModeN) = "DEC") And (InStr(1, "+-", strSymbol) > 0 And intIndex > 1)) Then
                booReturnFlag = False
                If MsgEN Then UserErrMSG("Invalid Entry")
                Exit Function
            End If
        Next intIndex
        ' Reached only after every character has passed the check.
        booReturnFlag = True
        Return booReturnFlag
    End Function

    ''' <summary>
    ''' Checks a text box and normalises it in place: empty text becomes "0" and passes, letters are
    ''' upper-cased, and "Dec" text is reformatted at the end. Mode names here match one exact
    ''' spelling only.
    ''' </summary>
    Public Function CheckNumericControl(ByRef NC As TextBox, ByRef strModeN As String, ByRef MsgEN As Boolean) As Boolean
        Dim strManifest As String
        Dim ichar As Short
        Dim strSymbol As String
        Dim lonStringLen As Long
        'Handle Empty Caption Condition
        If NC.Text = "" Then
            NC.Text = 0
            CheckNumericControl = True
            Exit Function
        End If
        Dim ICursor As Short
        ' Assigning Text moves the caret, so its position is saved before upper-casing and
        ' restored afterwards, letting the user keep typing where they were.
        ICursor = NC.SelectionStart
        NC.Text = UCase(NC.Text)
        'Parse throgh the character string of the Numeric control
        NC.SelectionStart = ICursor
        '+++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++++
        Select Case strModeN
            Case "Bin"
                strManifest = "01"
                'Only 0s and 1s are admitted in Binary Numbers
            Case "Int", "Dec"
                'Only Decimal digits and symbols are allowed in numbers
                If NC.Text = "-" Then
                    CheckNumericControl = False
                    Exit Function
                Else
                    ' Only "-" reaches the Else from this branch because the lone "-" was rejected
                    ' above, without a message. The minus sign is the first character of both
                    ' sets, which the position check below depends on.
                    strManifest = IIf(strModeN = "Dec", "-01234567890.,", "-01234567890")
                End If
            Case "IntNoSign"
                'Only Decimal digits are allowed in Integer Numbers
                strManifest = "0123456789"
            Case "Hex"
                'Only Hex digits are admitted in Hexadecimal Numbers
                strManifest = "0123456789ABCDEF"
            Case "Dec"
                'Only Decimal digits and symbols are allowed in Decimal Numbers
                strManifest = "-01234567890.,"
            Case Else
                strManifest = ""
        End Select
        lonStringLen = Len(NC.Text)
        For ichar = 1 To lonStringLen
            strSymbol = Mid(NC.Text, ichar, 1)
            ' For Int and Dec, InStr = 1 means the character is the minus sign, so "-5" passes but
            ' "5-" fails.
            If InStr(1, strManifest, strSymbol) = 0 Or _
               ((strModeN = "Int" Or strModeN = "Dec") And (InStr(1, strManifest, strSymbol) = 1 And ichar > 1)) Then
                CheckNumericControl = False
                If MsgEN Then UserErrMSG("Invalid Entry")
                Exit Function
            End If
        Next ichar
        ' The text is rewritten through CDbl, so "007.50" comes back as "7.5" under a culture that
        ' uses a period as the decimal separator.
        If strModeN = "Dec" Then NC.Text = CDbl(NC.Text)
        CheckNumericControl = True
    End Function

    'Changes the forecolor property od the control depending on whether the entry has changed
    Public Sub ControlChanged(ByRef FC As Control, ByRef En As Boolean)
        ' OLE colour 255 is pure red and 0 is black. The Tag "Changed" lets other code find edited
        ' controls.
        FC.ForeColor = System.Drawing.ColorTranslator.FromOle(IIf(En, 255, 0))
        FC.Tag = IIf(En, "Changed", "")
    End Sub

    Public Function FormatHexInBytes(ByVal HexValue As String) As String
        'Formats a string containing an Hexadecimal Number N with an even number of characters
        Dim lonHexLen As Long
        Dim sglHalfLength As Single
        lonHexLen = Len(HexValue)
        ' An empty value stays empty instead of becoming "0".
        If lonHexLen = 0 Then Return ""
        sglHalfLength = lonHexLen / 2
        ' An odd length leaves a fractional half length, so a zero is prepended: "ABC" becomes
        ' "0ABC" and "f" becomes "0F".
        If sglHalfLength > Int(sglHalfLength) Then HexValue = "0" & HexValue
        Return UCase(HexValue)

    End Function

    'Returns a string containing Lsb and Msb
    Public Function PickByteFromHex(ByVal HexValue As String, ByVal ByteWeight As Short) As String

        ' ByteWeight 0 is the least significant byte.
        HexValue = FormatHexInBytes(HexValue)
        Dim hexLen As Long = Len(HexValue)
        If hexLen = 0 Or hexLen < (ByteWeight + 1) * 2 Then Return ""
        ' The start is counted back from the end. For "12345678": weight 0 starts at 8-1 = 7,
        ' giving "78"; weight 1 starts at 8-3 = 5, giving "56". A weight beyond the data returns
        ' "".
        Return Mid(HexValue, hexLen - ((2 * ByteWeight) + 1), 2)

    End Function

    Public Function PickBitFromHex(ByVal strValue As String, ByVal intBitWeight As Integer) As Integer
        ' The shift binds tighter than And, so this masks a single bit. For "80" and bit 7: 128
        ' And 128 is non-zero, giving 1.
        PickBitFromHex = IIf((CLng(Val("&H" & strValue)) And 1 << intBitWeight) = 0, 0, 1)
    End Function

    Public Function ChangeBitInHex(ByVal strValue As String, ByVal intBitWeight As Integer, ByVal intBitValue As Integer) As String

        Dim LH As String
        Dim LM As String
        Dim SeqPos As Integer
        Dim SubSeq As Byte
        Dim NumberBitLen As Long
        Dim lonStringLen As Long

        lonStringLen = Len(strValue)
        NumberBitLen = lonStringLen * 4

        ' SeqPos counts hex digits from the right, starting at 1, and intSubBitPos is the bit
        ' inside that digit. For "A5" and bit 5: digit 2 from the right, which is "A" at position
        ' 1, and bit 1 inside it.
        SeqPos = Fix(intBitWeight / 4 + 1)
        Dim intPosition As Integer = lonStringLen - SeqPos + 1
        Dim intSubBitPos As Integer = intBitWeight Mod 4
        ' The digit is parsed on its own, so Hex of the edited value is always a single digit and
        ' the string length does not change.
        SubSeq = CType("&H" & Mid(strValue, intPosition, 1), Byte)

        LH = Left(strValue, intPosition - 1)
        LM = Right(strValue, SeqPos - 1)
        Dim strNewMidDigit As String
        Select Case intBitValue
            Case 0
                ' Clearing bit 1 of A (1010) gives 8, so "A5" with bit 5 set to 0 becomes "85".
                strNewMidDigit = Hex(SubSeq And (Not (1 << (intSubBitPos))))

            ' Any non-zero bit value sets the bit. For "05", bit 7: 0 Or 8 gives 8, producing
            ' "85".
            Case Else
                strNewMidDigit = Hex(SubSeq Or 1 << (intSubBitPos))
        End Select
        Return LH & strNewMidDigit & LM
    End Function

    ''' <summary>
    ''' Encodes each character's code as two upper-case hex digits, so "A1" becomes "4131".
    ''' ChangeSHEXtoHex reverses this.
    ''' </summary>
    Public Function ChangeHEXtoSHEX(ByVal hexString As String) As String
        Dim i As Long
        Dim SHEXString As String = ""
        For i = 1 To Len(hexString)
            SHEXString = SHEXString & (FormatHexInBytes(Hex(Asc(Mid(hexString, i, 1)))))
        Next
        Return SHEXString
    End Function

    ''' <summary>
    ''' Reads two hex digits at a time and turns each pair into a character: "4131" becomes "A1". A
    ''' trailing single digit is read as a one-digit code.
    ''' </summary>
    Public Function ChangeSHEXtoHex(ByVal shexString As String) As String

        Dim SHex As String = ""
        Dim partHex As Integer
        Dim i As Long
        For i = 1 To Len(shexString) Step 2
            partHex = CType("&H" & Mid(shexString, i, 2), Integer)
            SHex = SHex _
                 & Chr(partHex)
            Debug.Print(partHex)
        Next
        Return SHex
    End Function

    Public Function ChangeStringToASCII(ByVal strString As String, ByVal intFormat As Integer) As String
        'intFormat: -1 Hexadecimal Value, 0 Char value, 100 UTF-16 value 
        ChangeStringToASCII = ""
        Dim lonStringLen As Long
        Dim strChar As String
        lonStringLen = Len(strString)
        If lonStringLen > 0 Then
            Dim i As Long
            For i = 1 To lonStringLen
                strChar = Mid(strString, i, 1)
                Select Case intFormat
                    Case -1
                        ' Codes below &H10 get a leading zero, so every character gives two digits.
                        ChangeStringToASCII = ChangeStringToASCII & FormatHexInBytes(Hex(Asc(strChar)))
                    Case 0
                        ChangeStringToASCII = ChangeStringToASCII & Asc(strChar).ToString
                    Case 100
                        ChangeStringToASCII = ChangeStringToASCII & FormatHexInBytes(Hex(Asc(strChar))) & "00"
                End Select
            Next i
        Else
            ChangeStringToASCII = ""
        End If
    End Function

    Public Function ChangeASCII2String(ByVal strASCII As String, ByVal intFormat As Integer) As String
        'intFormat: -1 Hexadecimal Value, 0 Char Decimal value, 100 UTF-16 value 
        ChangeASCII2String = ""
        Dim lonStringLen As Long
        Dim strSymbol As String
        lonStringLen = Len(strASCII)
        If lonStringLen > 0 Then
            Dim i As Long
            ' Input is consumed two characters at a time in every format. In format 0 each pair is
            ' read as a decimal code, so only codes 10 to 99 map back: "65" gives "A".
            For i = 1 To lonStringLen Step 2
                strSymbol = Mid(strASCII, i, 2)
                Select Case intFormat
                    Case -1
                        ChangeASCII2String = ChangeASCII2String & Chr(CType("&H" & strSymbol, Integer))
                    Case 0
                        ChangeASCII2String = ChangeASCII2String & Chr(strSymbol)
                    Case 100
                        ChangeASCII2String = ChangeASCII2String & Chr(CType("&H" & strSymbol, Integer))
                        ' Together with Step 2 this advances four characters per symbol, skipping
                        ' the "00" high byte written by ChangeStringToASCII: "4100" becomes "A".
                        i = i + 2
                End Select
            Next i
        Else
            ChangeASCII2String = ""
        End If
    End Function
    ' This function detect if the calibre file is in SPS format and converts to text file that DVGUI can use

    Public Function ChangeFileFormat(ByVal strCalibreFileName As String, ByVal strDVGUIFileName As String) As Boolean
        Dim objReader As System.IO.StreamReader
        Dim objWrite As System.IO.StreamWriter
        Dim str1 As String
        Dim NumDataBytes As String
        Dim strData As String
        Dim lonStringLen As Long
        Dim i As Long
        Dim lonStart As Long

        objReader = My.Computer.FileSystem.OpenTextFileReader(strCalibreFileName)
        ' The output file is overwritten, not appended to.
        objWrite = My.Computer.FileSystem.OpenTextFileWriter(strDVGUIFileName, False)
        Try
        Do While objReader.EndOfStream <> True
            ' Input file is an unformated file converted from an SPS file. It em
            str1 = objReader.ReadLine
            lonStringLen = Len(str1)
            ' InStr returns a position, and comparing it with False means "SaD1" was not found.
            ' Only lines longer than 19 characters without that marker are converted; all others
            ' are dropped.
            If lonStringLen > 19 And InStr(str1, "SaD1") = False Then
                ' Everything from "STOP" onwards is cut off before the line is split into fields.
                lonStart = InStr(str1, "STOP")
                str1 = Left(str1, lonStart - 1)
                lonStringLen = Len(str1)
                strData = ""
                ' Reoves the extraneous empy spaces and the SaD1 and XX sequences
                For i = 1 To lonStringLen / 5
                    strData = strData & Mid(str1, (i - 1) * 5 + 3, 2) & " "
                Next i
                strData = strData & "S"
                ' The first kept pair is read as hex, halved and written back in hex. For "1A": 26
                ' / 2 = 13, giving "D".
                NumDataBytes = "&H" & Left(strData, 2)
                NumDataBytes = Hex(CInt(NumDataBytes) / 2)
                ' Dropping the first two characters removes the old count but keeps its trailing
                ' space, so the new count is still separated from the data.
                strData = Mid(strData, 3)
                strData = NumDataBytes & strData
                objWrite.WriteLine(strData)
            End If
        Loop
        Finally
            ' Both files are closed even when a line throws; the message and the True result are
            ' reached only when no exception occurs.
            objReader.Close()
            objWrite.Close()
        End Try
        MsgBox("Change Format Completed")
        ChangeFileFormat = True
    End Function

    Public Function TwoComplByteToDec(ByVal strTwoComplByte As String) As Integer
        ' This routine is a legacy and writen on the mindset of 8bits processors only. 
        ' For more versatility use the TwoComplWord2Dec funtion
        Dim DecByte As Byte
        ' Reads one byte of two's complement. For "FF": bit 7 is set, 255 Xor 255 = 0, giving
        ' -(0+1) = -1. For "80" the result is -128; for "7F" it is 127.
        DecByte = Val("&H" & strTwoComplByte)
        If PickBitFromHex(strTwoComplByte, 7) Then
            DecByte = DecByte Xor &HFF
            Return -1 * (DecByte + 1)
        Else
            Return DecByte
        End If
    End Function

    Public Function TwoComplWord2Dec(ByVal strTwoComplByte As String) As Integer
        ' Val reads a four-digit hex literal as a signed 16-bit value, so "FFFF" gives -1 and
        ' "8000" gives -32768.
        Return Val("&H" & strTwoComplByte)
    End Function

    Public Function TwoComplDec2Word(ByVal intDec As Integer) As String
        Dim IntWord As Integer
        If intDec < 0 Then
            ' A negative value is inverted within 16 bits and incremented. For -1: 1 Xor FFFF =
            ' FFFE, plus 1 gives FFFF. A positive 10 gives "A", which is padded to "000A".
            IntWord = ((-1 * intDec Xor &HFFFF) + 1)
        Else
            IntWord = intDec
        End If
        Return FormatRegister(Hex(IntWord), "Hex", 2)
    End Function

    Public Function Channel2Frequency(ByVal intChannel As Integer) As Double
        Dim strChannelsFrequency As String
        Dim intChannelorigin As Integer
        ' Channels 5 to 12 and 21 to 69 have fixed entries; any other channel returns 0.
        If (intChannel >= 5 And intChannel <= 12) Then
            strChannelsFrequency = "177.5 184.5 191.5 198.5 205.5 212.5 219.5 226.5"
            ' Channel 5 to 12
            intChannelorigin = 5
        ElseIf (intChannel >= 21 And intChannel <= 69) Then
            ' Every entry is five characters plus one separator. The tab between the two halves is
            ' also one character, so the six-character stride holds across the join.
            strChannelsFrequency = "474.0 482.0 490.0 498.0 506.0 514.0 522.0 530.0 538.0 546.0 554.0 562.0 570.0 578.0 586.0 594.0 602.0 610.0 618.0 626.0 634.0 642.0 650.0 658.0 666.0 674.0 682.0 690.0 698.0" & vbTab & _
            "706.0 714.0 722.0 730.0 738.0 746.0 754.0 762.0 770.0 778.0 786.0 794.0 802.0 810.0 818.0 826.0 834.0 842.0 850.0 858.0"
            intChannelorigin = 21
        Else
            Return 0
        End If
        ' For channel 22 the start is (22-21)*6+1 = 7, which reads "482.0". For channel 5 it reads
        ' "177.5".
        Return Val(Mid(strChannelsFrequency, (intChannel - intChannelorigin) * 6 + 1, 5))

    End Function

    Public Function GetOpenFile(ByVal strFilter As String) As String
        ' Static keeps the folder of the last returned file between calls. A cancelled dialog
        ' returns "", and the next call opens on the Desktop.
        Static strLastPath As String
        Dim file As New OpenFileDialog
        'Initialize with previous path
        If strLastPath <> "" Then
            file.InitialDirectory = strLastPath
        Else
            file.InitialDirectory = System.Environment.GetFolderPath(Environment.SpecialFolder.Desktop)
        End If
        'Common file dialog box properties
        file.CheckPathExists = True
        ' The dialog accepts only files that already exist.
        file.CheckFileExists = True
        file.Filter = strFilter
        file.Multiselect = False
        'OpenFileDialog-Only properties
        file.AddExtension = True
        file.ValidateNames = True
        file.ShowDialog()
        strLastPath = file.FileName
        If strLastPath <> "" Then strLastPath = System.IO.Path.GetDirectoryName(strLastPath)
        Return file.FileName
    End Function

    'Append strings to Report
    Public Sub ReportActionHeader(ByVal Action As String)
        ' All of the report routines go through ReportLine, so every entry reaches both the debug
        ' output and the log window.
        ReportLine("")
        ReportLine(">>> " & Action & " <<<")
        ReportLine("")
    End Sub

    Public Sub ReportAction(ByVal strAction As String)
        If strAction = "" Then Exit Sub
        ReportLine("")
        ReportLine("--- " & strAction & " ---")
    End Sub

    Public Sub ReportNotes(ByVal strText As String)
        If strText = "" Then Exit Sub
        ReportLine("(" & strText & ")")
    End Sub

    Public Sub ReportTransactionError(ByVal strErrorMessage As String)
        ReportLine("")
        ReportLine("!!! " & strErrorMessage & " !!!")
        ReportLine("")
    End Sub

    Public Sub ReportLine(ByVal strLineText As String)

        Debug.Print(strLineText)
        ' Uses the log form's default instance, so the text is appended to that form's text box.
        With LogForm.txtLogBox
            .AppendText(strLineText & vbCrLf)
        End With
        ' Moving the caret to the end and scrolling to it keeps the newest line visible.
        LogForm.txtLogBox.SelectionStart = LogForm.txtLogBox.Text.Length
        LogForm.txtLogBox.ScrollToCaret()
    End Sub

    Public Sub UserErrMSG(ByVal ErrMessage As String)
        MsgBox(ErrMessage, MsgBoxStyle.Critical, "Invalid Parameter Entry")
    End Sub

    Public Sub AppErrMSG(ByRef ErrorText As String)

        MsgBox(ErrorText, MsgBoxStyle.Critical, "Error Report")

    End Sub

    Public Function CheckAdapter() As Boolean
        ' Returns True only when the adapter is both open and configured; otherwise it shows the
        ' error and returns False.
        CheckAdapter = booCommAdapterClassIsOpen And booCommAdapterIsConfigured
        If Not CheckAdapter Then
            AppErrMSG("Please enter communication port first.")
        End If

    End Function


End Module
