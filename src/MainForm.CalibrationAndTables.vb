' Handles the modulator's calibration, mode and table-upload buttons on the main form. Each group
' of buttons shares one click handler, and that handler picks its register, text box or file from
' the clicked button's Name. The Get handler reads a calibration register through HDMOD1 and turns
' its raw hex into a signed value. The Apply handler takes the typed value, may step it up or
' down, then clamps it, encodes it the reverse way and writes it. The mode handler writes one
' register, and the upload handler checks a fixed-format text table, packs it into one hex string
' and hands that to HDMOD1.UpLoadTable.
Partial Public Class MainForm
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared by the five Get buttons. The button Name picks the register address and the
    ''' full-scale value that sets the signed range, and the same Name later picks which text box
    ''' gets the result.
    ''' </summary>
    Private Sub cmdHDMOD1_Calibration_Get_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_DC_I_Get.Click _
        , cmdHDMOD1_DC_Q_Get.Click, cmdHDMOD1_C1_Get.Click, cmdHDMOD1_C2_Get.Click, cmdHDMOD1_C3_Get.Click
        Dim cmdButton As Button
        Dim intFullScale As Integer, intRegData As Integer
        Dim strCalibRegister As String, strCalibData As String
        Dim strButtonName As String
        strCalibData = ""

        ' When CheckAdapter returns False, the handler leaves before any status message or
        ' register access.
        If Not CheckAdapter() Then Exit Sub

        MSG(strWait, "Reading a MOD Register.", Color.Coral, True)
        cmdButton = CType(sender, Button)
        strButtonName = cmdButton.Name
        ' The code treats raw values from 0 to 2*FullScale-1 as signed values from -FullScale to
        ' FullScale-1, so 8-bit registers span -256 to 255 and 10-bit ones span -1024 to 1023.
        Select Case strButtonName
            Case "cmdHDMOD1_DC_I_Get"
                strCalibRegister = "0F763"
                intFullScale = 256   '2^8, 8 bits
            Case "cmdHDMOD1_DC_Q_Get"
                strCalibRegister = "0F765"
                intFullScale = 256   '2^8, 8 bits
            Case "cmdHDMOD1_C1_Get"
                strCalibRegister = "0F752"
                intFullScale = 1024   '2^10, 10 bits
            Case "cmdHDMOD1_C2_Get"
                strCalibRegister = "0F754"
                intFullScale = 1024   '2^10, 10 bits
            Case "cmdHDMOD1_C3_Get"
                strCalibRegister = "0F756"
                intFullScale = 1024   '2^10, 10 bits
            Case Else
                AppErrMSG("Unknown sender in DC calibration")
                Exit Sub
        End Select

        ' A False return skips the conversion, and the text boxes keep their old values; otherwise
        ' strCalibData is parsed as hex.
        If Not HDMOD1.ReadModRegister(strCalibRegister, strCalibData) Then GoTo CommErr

        'Pridevel returns two hex bytes. This presents two option to represent negatives numbers.
        'This code makes sure it gets represented as negatives as the registers is simulating 2-complement representation.
        intRegData = Int("&H" & strCalibData)
        ' Example with full scale 256: raw hex 1F0 is 496, which is at least 256, so it becomes
        ' 496 - 512 = -16, while raw 7F stays 127.
        If intRegData >= intFullScale Then intRegData = intRegData - (2 * intFullScale)

        ' Uses the same button names as the first Select, so a new Get button needs an entry in
        ' both.
        Select Case strButtonName
            Case "cmdHDMOD1_DC_I_Get"
                txtHDMOD1_DC_I.Text = CStr(intRegData)
            Case "cmdHDMOD1_DC_Q_Get"
                txtHDMOD1_DC_Q.Text = CStr(intRegData)
            Case "cmdHDMOD1_C1_Get"
                txtHDMOD1_C1.Text = CStr(intRegData)
            Case "cmdHDMOD1_C2_Get"
                txtHDMOD1_C2.Text = CStr(intRegData)
            Case "cmdHDMOD1_C3_Get"
                txtHDMOD1_C3.Text = CStr(intRegData)
        End Select

        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub
CommErr:
        MSG(strFailed, "", Color.Coral, False)
    End Sub

    ''' <summary>
    ''' Serves Apply, Up and Down for all five calibration registers. Every path starts from the
    ''' value currently typed in the matching text box, not from the register.
    ''' </summary>
    Private Sub cmdHDMOD1_Calibration_Apply_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_DC_I_Apply.Click _
        , cmdHDMOD1_DC_Q_Apply.Click, cmdHDMOD1_C1_Apply.Click, cmdHDMOD1_C2_Apply.Click, cmdHDMOD1_C3_Apply.Click _
        , cmdHDMOD1_DC_I_Up.Click, cmdHDMOD1_DC_Q_Up.Click, cmdHDMOD1_C1_Up.Click, cmdHDMOD1_C2_Up.Click, cmdHDMOD1_C3_Up.Click _
        , cmdHDMOD1_DC_I_Down.Click, cmdHDMOD1_DC_Q_Down.Click, cmdHDMOD1_C1_Down.Click, cmdHDMOD1_C2_Down.Click _
        , cmdHDMOD1_C3_Down.Click
        Dim cmdButton As Button
        Dim intFullScale As Integer, intData As Integer
        Dim strCalibRegister As String, strCalibData As String
        Dim strButtonName As String

        If Not CheckAdapter() Then Exit Sub

        MSG(strWait, "Writing a MOD Register.", Color.Coral, True)
        cmdButton = CType(sender, Button)
        strButtonName = cmdButton.Name
        Select Case strButtonName
            Case "cmdHDMOD1_DC_I_Apply", "cmdHDMOD1_DC_I_Down", "cmdHDMOD1_DC_I_Up"
                strCalibRegister = "0F763"
                intFullScale = 256   '2^8, 8 bits
                intData = Int(txtHDMOD1_DC_I.Text)
            Case "cmdHDMOD1_DC_Q_Apply", "cmdHDMOD1_DC_Q_Down", "cmdHDMOD1_DC_Q_Up"
                strCalibRegister = "0F765"
                intFullScale = 256   '2^8, 8 bits
                intData = Int(txtHDMOD1_DC_Q.Text)
            Case "cmdHDMOD1_C1_Apply", "cmdHDMOD1_C1_Down", "cmdHDMOD1_C1_Up"
                strCalibRegister = "0F752"
                intFullScale = 1024   '2^10, 10 bits
                intData = Int(txtHDMOD1_C1.Text)
            Case "cmdHDMOD1_C2_Apply", "cmdHDMOD1_C2_Down", "cmdHDMOD1_C2_Up"
                strCalibRegister = "0F754"
                intFullScale = 1024   '2^10, 10 bits
                intData = Int(txtHDMOD1_C2.Text)
            Case "cmdHDMOD1_C3_Apply", "cmdHDMOD1_C3_Down", "cmdHDMOD1_C3_Up"
                strCalibRegister = "0F756"
                intFullScale = 1024   '2^10, 10 bits
                intData = Int(txtHDMOD1_C3.Text)
            Case Else
                AppErrMSG("Unknown sender in DC calibration")
                Exit Sub
        End Select

        'Increment or decrement in steps or apply value on the UI
        ' Apply buttons match no case here, so the typed value is written unchanged.
        Select Case strButtonName
            ' DC registers step by the DC combo box and C1 to C3 by the Cx combo box; both combo
            ' texts are read at click time.
            Case "cmdHDMOD1_DC_I_Down", "cmdHDMOD1_DC_Q_Down"
                intData = intData - Int(cmbHDMOD1_DC_Step.Text)
            Case "cmdHDMOD1_DC_I_Up", "cmdHDMOD1_DC_Q_Up"
                intData = intData + Int(cmbHDMOD1_DC_Step.Text)
            Case "cmdHDMOD1_C1_Down", "cmdHDMOD1_C2_Down", "cmdHDMOD1_C3_Down"
                intData = intData - Int(cmbHDMOD1_Cx_Step.Text)
            Case "cmdHDMOD1_C1_Up", "cmdHDMOD1_C2_Up", "cmdHDMOD1_C3_Up"
                intData = intData + Int(cmbHDMOD1_Cx_Step.Text)
        End Select

        ' The register holds -FullScale to FullScale-1, as the Get handler reads it back.
        If intData >= intFullScale Then intData = intFullScale - 1
        If intData < -intFullScale Then intData = -intFullScale
        If intData >= 0 Then
            strCalibData = FormatRegister(Hex(intData), "Hex", 2)
        Else
            ' Negatives are stored as 2*FullScale plus the value, mirroring the Get handler: -5 at
            ' full scale 1024 becomes 2043 (hex 7FB), and -1 at full scale 256 becomes 511 (hex
            ' 1FF).
            strCalibData = FormatRegister(Hex(2 * intFullScale + intData), "Hex", 2)
        End If

        'Update UI before write to register is attempted.
        ' The text box takes the new value even if the write below fails. A further Up or Down
        ' click then steps from the displayed value, not from the register.
        Select Case strButtonName
            Case "cmdHDMOD1_DC_I_Apply", "cmdHDMOD1_DC_I_Down", "cmdHDMOD1_DC_I_Up"
                txtHDMOD1_DC_I.Text = CStr(intData)
            Case "cmdHDMOD1_DC_Q_Apply", "cmdHDMOD1_DC_Q_Down", "cmdHDMOD1_DC_Q_Up"
                txtHDMOD1_DC_Q.Text = CStr(intData)
            Case "cmdHDMOD1_C1_Apply", "cmdHDMOD1_C1_Down", "cmdHDMOD1_C1_Up"
                txtHDMOD1_C1.Text = CStr(intData)
            Case "cmdHDMOD1_C2_Apply", "cmdHDMOD1_C2_Down", "cmdHDMOD1_C2_Up"
                txtHDMOD1_C2.Text = CStr(intData)
            Case "cmdHDMOD1_C3_Apply", "cmdHDMOD1_C3_Down", "cmdHDMOD1_C3_Up"
                txtHDMOD1_C3.Text = CStr(intData)
        End Select
        ' Refresh repaints the form at once, so the stepped or clamped value is visible while the
        ' write runs.
        Refresh()

        If Not HDMOD1.WriteModRegister(strCalibRegister, strCalibData) Then GoTo CommErr

        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub
CommErr:
        MSG(strFailed, "", Color.Coral, False)
    End Sub

    ''' <summary>
    ''' Writes the mode register directly, without the CheckAdapter test or the wait message that
    ''' the other handlers use.
    ''' </summary>
    Private Sub cmdHDMOD1_ModMode_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdHDMOD1_SineMode.Click, cmdHDMOD1_COFDMMode.Click
        Dim cmdButton As Button = CType(sender, Button)
        Dim strModeHexData As String
        Dim strButtonName As String

        strButtonName = cmdButton.Name
        Select Case strButtonName
            'Register is written in reverse order, complies to Pridevel's strange way of doing it.
            Case "cmdHDMOD1_SineMode"
                strModeHexData = "0001"
                If Not HDMOD1.WriteModRegister("F751", strModeHexData) Then GoTo CommErr
            Case "cmdHDMOD1_COFDMMode"
                strModeHexData = "0000"
                ' Calibration data is reloaded only after the COFDM mode write succeeds; a failed
                ' mode write jumps to CommErr and skips the reload.
                If Not HDMOD1.WriteModRegister("F751", strModeHexData) Then GoTo CommErr
                ' When returning to COFDM Mode, reload the calibration data
                If Not HDMOD1.SetCalibrationData() Then GoTo CommErr
            Case Else
                AppErrMSG("Unknown Mod Mode")
                Exit Sub
        End Select

        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub
CommErr:
        MSG(strFailed, "", Color.Coral, False)
    End Sub

    ''' <summary>
    ''' Loads the table file picked by the button and checks its layout line by line while building
    ''' one hex string. The string is uploaded only after all 72 lines have passed.
    ''' </summary>
    Private Sub cmdHDMOD1_Upload_Table_Click(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles cmdHDMOD1_Upload_Table_1.Click, cmdHDMOD1_Upload_Table_2.Click _
        , cmdHDMOD1_Upload_Table_x.Click, cmdHDMOD1_Upload_Table_7.Click _
        , cmdHDMOD1_Upload_Table_3.Click, cmdHDMOD1_Upload_Table_4.Click _
        , cmdHDMOD1_Upload_Table_5.Click, cmdHDMOD1_Upload_Table_6.Click
        Dim strFileName As String, strMsg As String = ""
        Dim iFile As System.IO.StreamReader, strLine As String, strRF1 As String, strRF2 As String, strRF3 As String
        Dim intRF1 As Integer, intRF2 As Integer, intRF3 As Integer
        Dim intCounter As Integer = 0, strWord As String = ""

        If Not CheckAdapter() Then Exit Sub

        MSG(strWait, "Uploading RF Calibration Data.", Color.Coral, True)
        Select Case sender.Name
            ' Fixed tables are opened by file name alone, so they are resolved relative to the
            ' process's current directory.
            Case "cmdHDMOD1_Upload_Table_1" : strFileName = "HDMOD1 Table 1.txt"
            Case "cmdHDMOD1_Upload_Table_2" : strFileName = "HDMOD1 Table 2.txt"
            Case "cmdHDMOD1_Upload_Table_3" : strFileName = "HDMOD1 Table 3.txt"
            Case "cmdHDMOD1_Upload_Table_4" : strFileName = "HDMOD1 Table 4.txt"
            Case "cmdHDMOD1_Upload_Table_5" : strFileName = "HDMOD1 Table 5.txt"
            Case "cmdHDMOD1_Upload_Table_6" : strFileName = "HDMOD1 Table 6.txt"
            Case "cmdHDMOD1_Upload_Table_7" : strFileName = "HDMOD1 Table 7.txt"
            ' The x button asks for any text file; an empty name from the dialog ends the handler.
            Case "cmdHDMOD1_Upload_Table_x" : strFileName = GetOpenFile("*.txt|*.txt")
                If strFileName = "" Then Exit Sub
            Case Else : Exit Sub
        End Select

        ' This error handler stays active to the end of the method, so a runtime error in a later
        ' step also reports under the File not found message.
        On Error GoTo FileNotFound
        iFile = My.Computer.FileSystem.OpenTextFileReader(strFileName)
        ' A table is exactly 72 lines of 22 characters: a header, 70 data lines and an end marker.
        ' More or fewer lines, or any other line length, is rejected.
        Do While iFile.EndOfStream = False
            strLine = iFile.ReadLine()
            intCounter = intCounter + 1
            If intCounter > 72 Then GoTo TableError
            If Len(strLine) <> 22 Then GoTo TableError
            If intCounter = 1 Then
                'Should start with "Table Ver: x.x"
                If InStr(strLine, "Table Ver: ") <> 1 Then GoTo TableError
                ' Header layout: "Table Ver: " fills columns 1 to 11, and three 3-digit numbers
                ' sit at columns 12, 16 and 20 with single separator characters between them.
                strRF1 = Mid(strLine, 12, 3)    ' Canal#
                strRF2 = Mid(strLine, 16, 3)    ' Frequency#
                strRF3 = Mid(strLine, 20, 3)    ' SAW#
                If Not (CheckNumericString(strRF1, "int", False) And _
                        CheckNumericString(strRF2, "int", False) And _
                        CheckNumericString(strRF3, "int", False)) Then GoTo TableError
                ' These strings have already passed the integer check before the implicit
                ' conversion.
                intRF1 = strRF1
                intRF2 = strRF2
                intRF3 = strRF3
                ' The header starts the output word with its three numbers, each formatted by
                ' FormatRegister with a width argument of 2; data lines append after them.
                strWord = FormatRegister(Hex(intRF1), "hex", 2) & _
                          FormatRegister(Hex(intRF2), "hex", 2) & _
                          FormatRegister(Hex(intRF3), "hex", 2)
            End If
            ' The end marker is itself 22 characters long, so it also passes the length check
            ' above.
            If (intCounter = 72) AndAlso (InStr(strLine, "**** End of Table ****") = 0) Then GoTo TableError
            If (intCounter > 1) And (intCounter < 72) Then
                ' Data lines carry three 4-character numbers at columns 7, 13 and 19, each
                ' converted by TwoComplDec2Word, so the 70 data lines add 210 values after the
                ' header.
                strRF1 = Mid(strLine, 7, 4)     ' LCD
                strRF2 = Mid(strLine, 13, 4)     ' PLL
                strRF3 = Mid(strLine, 19, 4)     ' RF
                If Not (CheckNumericString(strRF1, "int", False) And _
                    CheckNumericString(strRF2, "int", False) And _
                    CheckNumericString(strRF3, "int", False)) Then GoTo TableError
                intRF1 = strRF1
                intRF2 = strRF2
                intRF3 = strRF3
                strWord = strWord & _
                           TwoComplDec2Word(intRF1) & _
                           TwoComplDec2Word(intRF2) & _
                           TwoComplDec2Word(intRF3)
            End If
        Loop
        ' A table that ends before its 72nd line has no end marker.
        If intCounter < 72 Then GoTo TableError
        iFile.Close()

        ' A False upload goes straight to ReportFailure, so strMsg stays empty and only the failed
        ' status is shown.
        If Not HDMOD1.UpLoadTable(strWord) Then GoTo ReportFailure
        MSG(strDone, "", Color.YellowGreen, True)
        Exit Sub
FileNotFound:
        strMsg = "File not found: " & strFileName
        GoTo ReportFailure
TableError:
        ' Closes the reader opened above; intCounter and strLine name the offending line in the
        ' message.
        iFile.Close()
        strMsg = "Table Error in line " & CStr(intCounter) & ": " & strLine
' All failure paths meet here, and a message box appears only when a label above has set strMsg.
ReportFailure:
        If strMsg <> "" Then MsgBox(strMsg)
        MSG(strFailed, "", Color.Coral, False)
    End Sub

End Class
