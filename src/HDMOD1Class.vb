' Drives a modulator device through hex-string command transactions, using helpers inherited from
' DVBLOCKClass such as DeviceAccess, FormatRegister and ReportAction. The Get methods send a read
' command, check that the reply has a fixed hex length, and decode bytes at fixed character
' positions into TxSettings, MediaSettings, TSSettings or SYSSettings. ApplyTxSettings,
' ApplyMediaSettings and ApplyTSSettings each read their block fresh and copy it. They then
' overwrite chosen bytes from the matching 2Apply structure with ReplaceBytesInshexString, send
' the patched block under a write command, wait, collect a one-byte status and reboot with
' ApplyReboot(1). On a failed step a method jumps to ExitLabel and ends without a Return, so its
' Boolean result is the default False.
Imports System.IO.Ports
Public Class HDMOD1Class
    Inherits DVBLOCKClass
#Region " ====== Variables ====== "
    ''' <summary>
    ''' User-facing note text. ApplyTSSettings sets it to the list of validation failures and also
    ''' shows it in MainForm. GetTxSettings sets it when it reads an out-of-range code. It is
    ''' overwritten rather than appended, so only the last such note survives.
    ''' </summary>
    Public strMessages As String
    Public Const strAdapterType = "UART"
    ''' <summary>
    ''' Baud rate that SetAdapter passes to SetUART; SetAdapter38400 passes 38400 instead.
    ''' </summary>
    Private Const intBaudRate = 57600
    Private Const intStopBits = 1
    ''' <summary>
    ''' Waits passed to InsertDelay between the call that submits a block and the call that collects
    ''' its status: Tx, media and transport-stream applies use 5000, serial number and calibration
    ''' use 200.
    ''' </summary>
    Private Const ApplyTxResponseDelay = 5000
    Private Const ApplyMediaResponseDelay = 5000
    Private Const ApplyTSResponseDelay = 5000
    Private Const ApplySNResponseDelay = 200
    Private Const ApplyCalibrationResponseDelay = 200

    ''' <summary>
    ''' Zero wait used between steps in ApplyFactoryDefaults and ApplyTxSettings; raising it slows
    ''' those sequences without changing their order.
    ''' </summary>
    Private Const IntercommandDelay = 0
    ''' <summary>
    ''' ApplyReboot picks one of these by reboot mode 0, 1 or 2 before it polls the device again.
    ''' </summary>
    Private Const RebootResponseDelay0 = 2500
    Private Const RebootResponseDelay1 = 8000
    Private Const RebootResponseDelay2 = 8000
    ''' <summary>
    ''' Wait used by ApplyReset after the reset command, before it asks for the status.
    ''' </summary>
    Private Const ResetResponseDelay = 16000


    ''' <summary>
    ''' ApplyFactoryDefaults waits this long after sending its command; UpLoadTable waits
    ''' UploadTableResponseDelay after sending the table.
    ''' </summary>
    Private Const ApplyFactoryDefaultsResponseDelay = 15000
    Private Const UploadTableResponseDelay = 2000
    Dim MyNumber As New AnyNumBase

#Region "Public Structures"
    ''' <summary>
    ''' Four integer calibration slots held in CalibrSettings; ResetCalibrStruct sets all of them to
    ''' zero.
    ''' </summary>
    Public Structure Calibration_Struct
        Public DC_I As Integer
        Public DC_Q As Integer
        Public PH_I As Integer
        Public PH_Q As Integer
    End Structure

    ''' <summary>
    ''' Transmitter settings in the text form that GetTxSettings produces and ApplyTxSettings
    ''' accepts. The string fields must hold exactly the labels used in their Select Case blocks,
    ''' such as "QAM-64" or "1/8". Any other label makes ApplyTxSettings stop before writing.
    ''' </summary>
    Public Structure DVBSettings_Struct
        Public Gain As Integer
        Public FrequencyMHz As Double
        Public Channel As Integer
        Public Modulation As String
        Public Mode As String
        Public SymbolRate As Double
        Public CodeRate As String
        Public GuardInterval As String
        Public Bandwidth As String
    End Structure

    ''' <summary>
    ''' Encoder settings decoded by GetMediaSettings. ApplyMediaSettings writes back only Source,
    ''' AudioBR, MaxVideoBR, HDCP_EN and AudioMode from MediaSettings2Apply. The other fields keep
    ''' the device's current bytes, because the command starts as a copy of the reply.
    ''' </summary>
    Public Structure MediaSettings_Struct
        Public Source As String
        Public AvrVideoBR As Integer
        Public AspectRatio As String
        Public AudioBR As Integer
        Public AudioGain As Integer
        Public Details As String
        Public EncMode As String
        Public MaxVideoBR As Integer
        Public HDCP_EN As Integer
        Public AudioMode As String

    End Structure

    ''' <summary>
    ''' System identity filled piecewise: GetSysStatus sets FWVer1, FWVer2, Model and CurrentMode,
    ''' GetSWVersion sets SWVer, and GetSerialNumber sets SerialNumber. ApplySerialNumber reads
    ''' SerialNumber from here, so set it before calling that method.
    ''' </summary>
    Public Structure SYSSettings_Struct
        Public Model As String
        Public SerialNumber As String
        Public FWVer1 As String
        Public FWVer2 As String
        Public SWVer As String
        Public HWVer As String
        Public CurrentMode As String
        Public Details As String

    End Structure

    ''' <summary>
    ''' Transport-stream settings kept as strings. GetTSSettings stores Int values decoded from hex.
    ''' ApplyTSSettings requires the ID, LCN and PID fields to pass IsNumeric and a range check, so
    ''' a blank field is rejected rather than sent.
    ''' </summary>
    Public Structure TSSettings_Struct
        Public ONETIDdec As String
        Public NETIDdec As String
        Public TSIDdec As String
        Public NETName As String
        Public LCN As String
        Public LCNEN As String
        Public LCNProvider As String
        Public ServiceIDdec As String
        Public ServiceName As String
        Public ProviderName As String
        Public PMTPIDdec As String
        Public VideoPIDdec As String
        Public AudioPIDdec As String
        Public Details As String

    End Structure

#End Region

#Region "Settings Variables"
    ''' <summary>
    ''' Each pair separates what was last read (TxSettings, MediaSettings, TSSettings) from what the
    ''' next apply writes (the 2Apply copies). The Get methods never touch the 2Apply copies, so the
    ''' caller must fill those before an Apply call.
    ''' </summary>
    Public TxSettings As New DVBSettings_Struct
    Public TxSettings2Apply As New DVBSettings_Struct
    Public MediaSettings As New MediaSettings_Struct
    Public MediaSettings2Apply As New MediaSettings_Struct
    Public TSSettings As New TSSettings_Struct
    Public TSSettings2Apply As New TSSettings_Struct
    Public SYSSettings As New SYSSettings_Struct

    Public CalibrSettings As Calibration_Struct
    ''' <summary>
    ''' Resets every settings structure except CalibrSettings, so their string fields start as empty
    ''' strings instead of Nothing before any Get or Apply runs.
    ''' </summary>
    Public Sub New()
        ResetTxStruct(TxSettings)
        ResetTxStruct(TxSettings2Apply)
        ResetMediaStruct(MediaSettings)
        ResetMediaStruct(MediaSettings2Apply)
        ResetTSStruct(TSSettings)
        ResetTSStruct(TSSettings2Apply)
        ResetSYSStruct(SYSSettings)
    End Sub

#End Region

#End Region

    ''' <summary>
    ''' Writes three fixed hex messages straight through UARTDriver, with a 250 wait before each
    ''' read, and compares each reply with fixed expected text. A failed write or read leaves
    ''' through Exit Function and yields False, with whatever responses were already filled. The
    ''' comparisons only log a mismatch through ReportLine. Once all three reads succeed the result
    ''' is True, whatever the replies were. ErrorCode is not assigned.
    ''' </summary>
    Public Function Monitor38400(ByRef Resp1 As String, ByRef Resp2 As String, ByRef Resp3 As String, ByRef ErrorCode As String) As Boolean
        Dim blnError As Boolean
        blnError = Not UARTDriver.WriteUART("2304000400080D", "")
        If blnError = True Then Exit Function

        InsertDelay(250)
        blnError = Not UARTDriver.ReadUART(Resp1, "")
        If blnError = True Then Exit Function

        blnError = Not UARTDriver.WriteUART("230E00030000000000000000F75206600D", "")
        If blnError = True Then Exit Function

        InsertDelay(250)
        blnError = Not UARTDriver.ReadUART(Resp2, "")
        If blnError = True Then Exit Function

        blnError = Not UARTDriver.WriteUART("2304000000040D", "")
        If blnError = True Then Exit Function

        InsertDelay(250)
        blnError = Not UARTDriver.ReadUART(Resp3, "")
        If blnError = True Then Exit Function


        ' Resp1 is accepted if it equals either of two expected strings; Resp2 and Resp3 each have
        ' a single expected value.
        blnError = (Resp1 <> "232D0084000000000014430300010000000000000000495439393139000001750000000000000000000000000000FB0D") And (Resp1 <> "232D0084000000000014430300020000000000000000495439393139000001750000000000000000000000000000FC0D")
        If blnError Then ReportLine("Resp1 = " & Resp1)

        blnError = (Resp2 <> "230F0083000000000006830229007F02C70D")
        If blnError Then ReportLine("Resp2 = " & Resp2)

        blnError = (Resp3 <> "23240080000800075AD0020102020200001600000000000195070000000000000000000000990D")
        If blnError Then ReportLine("Resp3 = " & Resp3)

        Return True
    End Function

    ''' <summary>
    ''' Reconfigures the port at 38400 baud, 8 data bits, one stop bit and no parity, using the same
    ''' disable-configure-enable sequence as SetAdapter.
    ''' </summary>
    Public Function SetAdapter38400() As Boolean
        On Error GoTo ErrorHandler

        ' VB's And does not short-circuit, so all three UART calls run even if an earlier one
        ' returns False. The result is True only if all three succeed. An exception jumps to
        ' ErrorHandler, which returns False. Normal flow never reaches that label because the
        ' Return comes first.
        Return UARTDriver.EnableUART(False) And UARTDriver.SetUART(strComPortName, 38400, 8, StopBits.One, Parity.None) And UARTDriver.EnableUART(True)
ErrorHandler:
        ' User-defined error handling goes here.
        Return False
    End Function

    Public Function SetAdapter() As Boolean
        On Error GoTo ErrorHandler

        ' Same sequence as SetAdapter38400 but at intBaudRate (57600). The port must be disabled
        ' before SetUART and re-enabled afterwards.
        Return UARTDriver.EnableUART(False) And UARTDriver.SetUART(strComPortName, intBaudRate, 8, StopBits.One, Parity.None) And UARTDriver.EnableUART(True)
ErrorHandler:
        ' User-defined error handling goes here.
        Return False
    End Function

#Region " ====== Structure Resets ====== "
    ''' <summary>
    ''' Blanks every transmitter field. GetTxSettings calls it on a channel/frequency mismatch so
    ''' that half-decoded values are not left behind.
    ''' </summary>
    Private Sub ResetTxStruct(ByRef Struct2Reset As DVBSettings_Struct)
        Struct2Reset.Gain = 0
        Struct2Reset.FrequencyMHz = 0
        Struct2Reset.Channel = 0
        Struct2Reset.Modulation = ""
        Struct2Reset.Mode = ""
        Struct2Reset.SymbolRate = 0
        Struct2Reset.CodeRate = ""
        Struct2Reset.GuardInterval = ""
        Struct2Reset.Bandwidth = ""
    End Sub
    ''' <summary>
    ''' Clears the media fields except HDCP_EN and AudioMode, which keep their previous values.
    ''' </summary>
    Private Sub ResetMediaStruct(ByRef Struct2Reset As MediaSettings_Struct)
        Struct2Reset.AspectRatio = ""
        Struct2Reset.AudioBR = 0
        Struct2Reset.AudioGain = 0
        Struct2Reset.Details = ""
        Struct2Reset.Source = ""
        Struct2Reset.AvrVideoBR = 0
        Struct2Reset.EncMode = ""
        Struct2Reset.MaxVideoBR = 0
    End Sub
    Private Sub ResetTSStruct(ByRef Struct2Reset As TSSettings_Struct)
        Struct2Reset.AudioPIDdec = ""
        Struct2Reset.Details = ""
        Struct2Reset.LCN = ""
        Struct2Reset.LCNEN = ""
        Struct2Reset.LCNProvider = ""
        Struct2Reset.NETIDdec = ""
        Struct2Reset.NETName = ""
        Struct2Reset.ONETIDdec = ""
        Struct2Reset.PMTPIDdec = ""
        Struct2Reset.ProviderName = ""
        Struct2Reset.ServiceIDdec = ""
        Struct2Reset.ServiceName = ""
        Struct2Reset.TSIDdec = ""
        Struct2Reset.VideoPIDdec = ""
    End Sub
    ''' <summary>
    ''' SerialNumber is not cleared here, so a value prepared for ApplySerialNumber survives the
    ''' constructor's later resets only if set after construction.
    ''' </summary>
    Private Sub ResetSYSStruct(ByRef Struct2Reset As SYSSettings_Struct)
        Struct2Reset.Model = ""
        Struct2Reset.CurrentMode = ""
        Struct2Reset.Details = ""

        Struct2Reset.FWVer1 = ""
        Struct2Reset.FWVer2 = ""
        Struct2Reset.HWVer = ""
        Struct2Reset.SWVer = ""
    End Sub
    Private Sub ResetCalibrStruct(ByRef Struct2Reset As Calibration_Struct)
        Struct2Reset.DC_I = 0
        Struct2Reset.DC_Q = 0
        Struct2Reset.PH_I = 0
        Struct2Reset.PH_Q = 0
    End Sub
#End Region

#Region "System Resets"
    ''' <summary>
    ''' Sends command 82 with empty arguments (mode -1), waits ResetResponseDelay, then calls again
    ''' with mode 100 to obtain the reply. A reply other than two hex characters, one byte, fails
    ''' the method.
    ''' </summary>
    Public Function ApplyReset() As Boolean

        Dim blnError As Boolean
        Dim intErrorCode As Integer
        Dim shexCommand As String = ""
        Dim shexResponse As String = ""

        ReportAction("Apply System Reset")

        blnError = Not DeviceAccess("82", shexCommand, shexResponse, -1)
        If blnError Then GoTo ExitLabel

        '' System Reset command is not responded immediately and should be followed by a delay
        InsertDelay(ResetResponseDelay)

        ' Retrying to check if unit is on (assuming No Response only and Error Code is 1 byte only thus ignored)
        shexResponse = ""
        shexCommand = ""
        blnError = Not DeviceAccess("82", shexCommand, shexResponse, 100)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 2)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If


        blnError = (intErrorCode > 0)
        If blnError Then GoTo ExitLabel

        Return True
ExitLabel:
        ' User-defined error handling goes here.
    End Function
    ''' <summary>
    ''' Sends command 45 with the mode packed into six argument bytes. It waits a mode-dependent
    ''' time, then polls again with mode 100 and requires a one-byte reply. ApplyFactoryDefaults
    ''' uses mode 2 first and mode 1 last. The three settings applies finish with mode 1.
    ''' </summary>
    Public Function ApplyReboot(ByVal intRebootMode As Integer) As Boolean

        Dim blnError As Boolean
        Dim intErrorCode As Integer
        Dim intResponseDelay As Integer

        Dim shexRebootMode As String
        Dim shexBlockResponse As String = ""
        Dim shexBlockArgs As String = ""

        ReportAction("Reboot " & intRebootMode)
        shexRebootMode = FormatRegister(Hex(intRebootMode), "Hex", 1)
        ' With mode 2, and assuming FormatRegister yields "02" for one byte, the arguments are
        ' "00" & "02" & "00000000" = "000200000000": the mode sits in the second of six bytes.
        shexBlockArgs = "00" & shexRebootMode & "00000000"
        blnError = Not DeviceAccess("45", shexBlockArgs, shexBlockResponse, -1)

        If blnError Then GoTo ExitLabel

        ' Modes 0, 1 and 2 select their delay constants. Any other mode raises AppErrMSG and
        ' continues with intResponseDelay at its default of 0, so the second poll follows with no
        ' wait.
        Select Case intRebootMode
            Case 0
                intResponseDelay = RebootResponseDelay0
            Case 1
                intResponseDelay = RebootResponseDelay1
            Case 2
                intResponseDelay = RebootResponseDelay2
            Case Else
                AppErrMSG("Invalid Reboot Mode")
        End Select
        InsertDelay(intResponseDelay)

        shexBlockArgs = ""
        blnError = Not DeviceAccess("45", shexBlockArgs, shexBlockResponse, 100)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexBlockResponse) <> 2)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        blnError = (intErrorCode > 0)
        If blnError Then GoTo ExitLabel

        '' No more arguments on response - Completed approproately

        Return True
ExitLabel:
        ' User-defined error handling goes here.
    End Function
    ''' <summary>
    ''' Sequence: reboot in mode 2, send command 83, wait ApplyFactoryDefaultsResponseDelay, and
    ''' collect a one-byte status that must be zero. Only then does it reboot in mode 1. A failure
    ''' before the final reboot leaves the device in the state that the mode-2 reboot produced.
    ''' </summary>
    Public Function ApplyFactoryDefaults() As Boolean

        Dim blnError As Boolean
        Dim intErrorCode As Integer

        Dim shexBlockCommand As String = ""
        Dim shexBlockResponse As String = ""

        ReportAction("Apply Factory Defaults")

        ' Reboot to bootloader
        blnError = Not ApplyReboot(2)
        If blnError Then GoTo ExitLabel

        InsertDelay(IntercommandDelay)
        ReportLine("Send Factory Defaults")
        ' Send F/D commnad
        blnError = Not DeviceAccess("83", shexBlockCommand, shexBlockResponse, -1)
        If blnError Then GoTo ExitLabel

        InsertDelay(ApplyFactoryDefaultsResponseDelay)
        blnError = Not DeviceAccess("83", shexBlockCommand, shexBlockResponse, 100)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexBlockResponse) <> 2) ' Response is of one byte length
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        ' The whole reply byte is read as hex, so "00" gives 0 and passes, while "03" gives 3 and
        ' is reported as the return code.
        intErrorCode = Int("&H" & Left(shexBlockResponse, 2))
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        InsertDelay(IntercommandDelay)
        ReportLine("Apply Reboot and Update")
        ' The Boolean from this reboot is discarded; the method's result rests on the
        ' factory-defaults status checked above.
        ApplyReboot(1)

        Return True
ExitLabel:
        ' User-defined error handling goes here.
    End Function

    ''' <summary>
    ''' Reads command 04 with argument "00" and expects 84 hex characters (42 bytes). Firmware
    ''' version, model name and run-state are taken from fixed character positions.
    ''' </summary>
    Public Function GetSysStatus() As Boolean
        Dim blnError As Boolean
        Dim intErrorCode As Integer

        Dim shexBlockCommand As String = ""
        Dim shexBlockResponse As String = ""

        ReportAction("Get the System Details")

        shexBlockCommand = "00"
        blnError = Not DeviceAccess("04", shexBlockCommand, shexBlockResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexBlockResponse) <> 84)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        ' Only the first hex character of the reply is tested, so a nonzero high nibble of the
        ' first byte counts as an error code.
        intErrorCode = Int("&H" & Left(shexBlockResponse, 1))
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        ' Characters 11, 12 and 13-14 are read as decimal digits, not hex: for "1205" there,
        ' FWVer1 becomes "1.2.5", since Int("05") is 5. A letter in those positions makes the
        ' conversion fail. FWVer2 keeps characters 53-56 as text, for example "0102" becomes
        ' "01.02".
        SYSSettings.FWVer1 = Int(Mid(shexBlockResponse, 11, 1)) & "." & Int(Mid(shexBlockResponse, 12, 1)) & "." & Int(Mid(shexBlockResponse, 13, 2))
        SYSSettings.FWVer2 = Mid(shexBlockResponse, 53, 2) & "." & Mid(shexBlockResponse, 55, 2)
        ' Characters 37-52 are eight bytes of name data, converted to text by ChangeASCII2String.
        SYSSettings.Model = ChangeASCII2String(Mid(shexBlockResponse, 37, 16), -1)
        ' intErrorCode is reused here for the run-state byte at characters 19-20. Codes 0, 1, 2
        ' and 9 map to fixed labels; anything else is shown as "Unknown Status".
        intErrorCode = Int("&H" & Mid(shexBlockResponse, 19, 2))
        Select Case intErrorCode
            Case 0
                SYSSettings.CurrentMode = "Initialize..."
            Case 1
                SYSSettings.CurrentMode = "No Video Input!"
            Case 2
                SYSSettings.CurrentMode = "Playing..."
            Case 9
                SYSSettings.CurrentMode = "System Error!"
            Case Else
                SYSSettings.CurrentMode = "Unknown Status"
        End Select

        '' No more arguments on response - Completed approproately


        Return True
ExitLabel:
        ' User-defined error handling goes here.
    End Function
    ''' <summary>
    ''' Sends command 80 with no arguments. Any reply of at least four hex characters is converted
    ''' whole to text and stored as SWVer. Shorter replies fail.
    ''' </summary>
    Public Function GetSWVersion() As Boolean
        Dim blnError As Boolean
        Dim shexResponse As String
        Dim shexCommand As String

        ReportAction("Get the Software Version")

        shexCommand = ""
        shexResponse = ""

        blnError = Not DeviceAccess("80", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) < 4)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        SYSSettings.SWVer = ChangeASCII2String(shexResponse, -1)
        '' No more arguments on response - Completed approproately

        Return True

ExitLabel:

    End Function
    ''' <summary>
    ''' Reads command 85 and stores the reply converted to text. Unlike the other readers it applies
    ''' no length check, so an empty reply gives whatever ChangeASCII2String returns for empty
    ''' input.
    ''' </summary>
    Public Function GetSerialNumber() As Boolean

        Dim blnError As Boolean
        Dim shexResponse As String
        Dim shexCommand As String
        shexCommand = ""
        shexResponse = ""

        ReportAction("Get the Serial Number")

        blnError = Not DeviceAccess("85", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        SYSSettings.SerialNumber = ChangeASCII2String(shexResponse, -1)
        Return True
ExitLabel:

    End Function
    ''' <summary>
    ''' Converts SYSSettings.SerialNumber to hex and left-pads it to 12 bytes. It sends that under
    ''' command 85, waits ApplySNResponseDelay, then polls command 85 again with empty arguments.
    ''' Success depends only on the two DeviceAccess calls; the reply's content is not checked.
    ''' </summary>
    Public Function ApplySerialNumber() As Boolean

        Dim blnError As Boolean
        Dim shexCommand As String = ""
        Dim shexResponse As String = ""

        Dim shexSerialNumber As String = ChangeStringToASCII(SYSSettings.SerialNumber, -1)

        ' Prepends the pair "30" until the string is longer than 23 characters. A 20-character
        ' result gets two pairs and reaches 24; an 18-character one gets three. Input already 24
        ' characters or longer is left as is.
        Do Until Len(shexSerialNumber) > 23
            shexSerialNumber = "30" & shexSerialNumber
        Loop
        ' Twelve bytes is 24 hex characters, the length the padding loop above reaches for shorter
        ' input.
        shexSerialNumber = FormatRegister(shexSerialNumber, "Hex", 12)

        ReportAction("Apply the Serial Number")

        blnError = Not DeviceAccess("85", shexSerialNumber, shexResponse, -1)
        If blnError Then GoTo ExitLabel

        InsertDelay(ApplySNResponseDelay)

        shexSerialNumber = ""
        shexResponse = ""
        blnError = Not DeviceAccess("85", shexSerialNumber, shexResponse, 100)
        If blnError Then GoTo ExitLabel

        Return True
ExitLabel:
    End Function
    Public Function GetHWVersion() As Boolean

        SYSSettings.HWVer = ""
        MsgBox("GetHWVersion under dvelopment")
        Return True

    End Function

#End Region

#Region "Public Transport Stream Functions"
    ''' <summary>
    ''' Validates TSSettings2Apply first: names at most 16 characters, IDs 1-65535, LCN 0-999, PIDs
    ''' 31-8100. Any failure puts the collected messages in strMessages and MainForm and returns
    ''' False before the device is touched. It then reads block 02, patches it, and writes it under
    ''' command 42. After a zero status it reboots in mode 1.
    ''' </summary>
    Public Function ApplyTSSettings() As Boolean

        Dim blnError As Boolean
        Dim blnResult As Boolean
        Dim intErrorCode As Integer

        Dim shexCommand As String = ""
        Dim shexResponse As String = ""
        Dim strMessage As String = ""

        Dim shXX_SubCommand As String
        Dim shXX_Argument As String

        Dim shnNETName As String
        Dim intNameLength As Integer
        Dim Count As Integer
        Dim intExtraChars As Integer
        Dim shnServiceName As String
        Dim shnProviderName As String

        ' These three checks only add messages; blnError is reassigned by each following check, so
        ' nothing here stops the method except the combined test of strMessage further down.
        blnError = Len(TSSettings2Apply.NETName) > 16
        If blnError Then
            strMessage = strMessage & "Network Name too long." & vbNewLine
        End If
        blnError = Len(TSSettings2Apply.ServiceName) > 16
        If blnError Then
            strMessage = strMessage & "Program Name too long." & vbNewLine
        End If
        blnError = Len(TSSettings2Apply.ProviderName) > 16
        If blnError Then
            strMessage = strMessage & "Provider Name too long." & vbNewLine
        End If

        ' In the numeric checks blnError means "valid so far". IsNumeric gates the Int conversion,
        ' so text such as "abc" is reported instead of raising. "70000" passes IsNumeric but fails
        ' the range and is reported.
        blnError = IsNumeric(TSSettings2Apply.NETIDdec)
        If blnError Then
            blnError = (Int(TSSettings2Apply.NETIDdec) >= 1) And (Int(TSSettings2Apply.NETIDdec) <= 65535)
        End If
        If Not blnError Then
            strMessage = strMessage & "Invalid Network ID." & vbNewLine
        End If

        blnError = IsNumeric(TSSettings2Apply.ONETIDdec)
        If blnError Then
            blnError = (Int(TSSettings2Apply.ONETIDdec) >= 1) And (Int(TSSettings2Apply.ONETIDdec) <= 65535)
        End If
        If Not blnError Then
            strMessage = strMessage & "Invalid Orig. Network ID." & vbNewLine
        End If

        blnError = IsNumeric(TSSettings2Apply.TSIDdec)
        If blnError Then
            blnError = (Int(TSSettings2Apply.TSIDdec) >= 1) And (Int(TSSettings2Apply.TSIDdec) <= 65535)
        End If
        If Not blnError Then
            strMessage = strMessage & "Invalid TS ID." & vbNewLine
        End If

        blnError = IsNumeric(TSSettings2Apply.ServiceIDdec)
        If blnError Then
            blnError = (Int(TSSettings2Apply.ServiceIDdec) >= 1) And (Int(TSSettings2Apply.ServiceIDdec) <= 65535)
        End If
        If Not blnError Then
            strMessage = strMessage & "Invalid Program ID." & vbNewLine
        End If

        blnError = IsNumeric(TSSettings2Apply.LCN)
        If blnError Then
            blnError = (Int(TSSettings2Apply.LCN) >= 0) And (Int(TSSettings2Apply.LCN) <= 999)
        End If
        If Not blnError Then
            strMessage = strMessage & "Invalid LCN." & vbNewLine
        End If

        blnError = IsNumeric(TSSettings2Apply.PMTPIDdec)
        If blnError Then
            blnError = (Int(TSSettings2Apply.PMTPIDdec) >= 31) And (Int(TSSettings2Apply.PMTPIDdec) <= 8100)
        End If
        If Not blnError Then
            strMessage = strMessage & "Invalid PMT PID." & vbNewLine
        End If

        blnError = IsNumeric(TSSettings2Apply.VideoPIDdec)
        If blnError Then
            blnError = (Int(TSSettings2Apply.VideoPIDdec) >= 31) And (Int(TSSettings2Apply.VideoPIDdec) <= 8100)
        End If
        If Not blnError Then
            strMessage = strMessage & "Invalid Video PID." & vbNewLine
        End If

        blnError = IsNumeric(TSSettings2Apply.AudioPIDdec)
        If blnError Then
            blnError = (Int(TSSettings2Apply.AudioPIDdec) >= 31) And (Int(TSSettings2Apply.AudioPIDdec) <= 8100)
        End If
        If Not blnError Then
            strMessage = strMessage & "Invalid Audio PID." & vbNewLine
        End If

        ' Every failed check has appended a line, so a non-empty strMessage means at least one
        ' field is invalid. All of them are shown together rather than one per attempt.
        If strMessage <> "" Then
            strMessages = "Please Note! " & vbNewLine & vbNewLine & strMessage
            MainForm.txtHDMOD1Messages.Text = strMessages
            Exit Function
        End If

        TSSettings.Details = ""

        ReportAction("Apply the Transport Stream Settings")

        ' The current 139-byte (278-character) block is read so that bytes this method does not
        ' set are written back exactly as the device reported them.
        blnError = Not DeviceAccess("02", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 278)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & Left(shexResponse, 1))
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If
        InsertDelay(2000)
        '' No more arguments on response - Completed approproately

        ' modify the MyXXMessage accordingly with active new values
        ' Modification is done wihtin the response well and applied later on the Same size command
        shexCommand = shexResponse

        '' OEM Network ID (2 bytes)
        shXX_SubCommand = "00"
        ' ReplaceBytesInshexString counts offsets in bytes from 0: byte offset 125 is characters
        ' 251-252, set to zero here.
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 125)
        ' Hex converts the numeric string, for example "1000" gives "3E8". FormatRegister is then
        ' given the two-byte width of the slot at byte offset 1, characters 3-6, where
        ' GetTSSettings reads the same value.
        shXX_Argument = FormatRegister(Hex(TSSettings2Apply.ONETIDdec), "Hex", 2)
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_Argument, 1)


        ''NID 
        shXX_SubCommand = FormatRegister(Hex(TSSettings2Apply.NETIDdec), "Hex", 2)
        ' Byte offset 3 is characters 7-10 and offset 5 is characters 11-14, matching
        ' GetTSSettings. A replacement of the wrong width would overwrite the neighbouring field,
        ' since the total length is kept.
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 3)

        '' TS ID (2 bytes)
        shXX_SubCommand = FormatRegister(Hex(TSSettings2Apply.TSIDdec), "Hex", 2)
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 5)

        '' Service ID (2 bytes)
        shXX_SubCommand = FormatRegister(Hex(TSSettings2Apply.ServiceIDdec), "Hex", 2)
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 39)

        '' LCN (2 bytes)
        shXX_SubCommand = FormatRegister(Hex(TSSettings2Apply.LCN), "Hex", 2)
        ' Byte offset 42 is characters 85-88, the LCN slot; 999, the upper limit, becomes hex
        ' "3E7".
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 42)

        '' LCN Detection (1 byte)
        Select Case TSSettings2Apply.LCNEN
            Case "Disable"
                shXX_SubCommand = "00"
            Case "Enable"
                shXX_SubCommand = "01"
            Case Else
                ' The device's own byte, as read above, is written back unchanged.
                shXX_SubCommand = Mid(shexCommand, 83, 2)
                TSSettings.Details = "Unknown LCN status"
        End Select
        ' Byte offset 41 is characters 83-84, the same byte GetTSSettings decodes for LCNEN.
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 41)

        '' LCN Provider (4 bytes)
        Select Case TSSettings2Apply.LCNProvider
            Case "Disable"
                shXX_SubCommand = "00000000"
            Case "Nordig"
                shXX_SubCommand = "00000029"
            Case "ITC/UK"
                shXX_SubCommand = "0000233A"
            Case "EICTA/Europe"
                shXX_SubCommand = "00000028"
            Case "New Zealand"
                shXX_SubCommand = "00000027"
            Case Else
                ' An unrecognised label, including the "Unknown" that GetTSSettings stores for an
                ' unlisted code, keeps the device's current four bytes at characters 237-244 and
                ' records the label in Details.
                shXX_SubCommand = Mid(shexCommand, 237, 8)
                TSSettings.Details = "Unknown LCN Provider " & TSSettings2Apply.LCNProvider
        End Select
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 118)

        '' PMT PID (2 bytes)
        shXX_SubCommand = FormatRegister(Hex(TSSettings2Apply.PMTPIDdec), "Hex", 2)
        ' PMT, video and audio PIDs occupy byte offsets 108, 110 and 112, characters 217-228, two
        ' bytes each in the order GetTSSettings reads them.
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 108)

        '' Video PID (2 bytes)
        shXX_SubCommand = FormatRegister(Hex(TSSettings2Apply.VideoPIDdec), "Hex", 2)
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 110)

        '' Audio (2 bytes)
        shXX_SubCommand = FormatRegister(Hex(TSSettings2Apply.AudioPIDdec), "Hex", 2)
        shexCommand = ReplaceBytesInshexString(shexCommand, shXX_SubCommand, 112)

        '' Fill in ServiceName (64 bytes)
        shnServiceName = ChangeStringToASCII(TSSettings2Apply.ServiceName, 100)
        ' The name's hex text is right-padded with "0" to 64 characters, filling the 32-byte slot.
        ' If the conversion yields 6 characters, 58 zeros follow. More than 64 raises AppErrMSG
        ' and leaves the method with False, after the earlier 16-character check has already
        ' passed.
        intNameLength = Len(shnServiceName)
        If intNameLength > 64 Then
            strMessage = "Program Name too Long"
            AppErrMSG(strMessage)
            Exit Function
        End If
        intExtraChars = 64 - intNameLength
        For Count = 1 To intExtraChars
            shnServiceName = shnServiceName & "0"
        Next
        ' Byte offset 44 is characters 89-152 for the service name; the provider name goes to
        ' offset 76 (characters 153-216) and the network name to offset 7 (characters 15-78).
        shexCommand = ReplaceBytesInshexString(shexCommand, shnServiceName, 44)

        '' Fill in ProviderName
        shnProviderName = ChangeStringToASCII(TSSettings2Apply.ProviderName, 100)
        intNameLength = Len(shnProviderName)
        If intNameLength > 64 Then
            strMessage = "Provider Name too Long"
            AppErrMSG(strMessage)
            Exit Function
        End If
        intExtraChars = 64 - intNameLength
        For Count = 1 To intExtraChars
            shnProviderName = shnProviderName & "0"
        Next
        shexCommand = ReplaceBytesInshexString(shexCommand, shnProviderName, 76)

        '' Fill In Network Name
        shnNETName = ChangeStringToASCII(TSSettings2Apply.NETName, 100)
        intNameLength = Len(shnNETName)
        If intNameLength > 64 Then
            strMessage = "Provider Name too Long"
            AppErrMSG(strMessage)
            Exit Function
        End If
        intExtraChars = 64 - intNameLength
        For Count = 1 To intExtraChars
            shnNETName = shnNETName & "0"
        Next
        shexCommand = ReplaceBytesInshexString(shexCommand, shnNETName, 7)

        ' The patched block keeps the read length of 278 characters, because every replacement
        ' preserves length. It is submitted under command 42, followed by ApplyTSResponseDelay and
        ' a second call with mode 100.
        blnError = Not DeviceAccess("42", shexCommand, shexResponse, -1)
        If blnError Then GoTo ExitLabel

        InsertDelay(ApplyTSResponseDelay)

        shexCommand = ""
        blnError = Not DeviceAccess("42", shexCommand, shexResponse, 100)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 2)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        ' The whole one-byte reply is read as hex; any nonzero value is reported and the reboot is
        ' skipped.
        intErrorCode = Int("&H" & shexResponse)
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        ' The new settings are followed by a mode-1 reboot. A failed reboot makes the whole apply
        ' return False even though the write was accepted.
        blnResult = ApplyReboot(1)
        If blnResult = False Then GoTo ExitLabel

        '' No more arguments on response - Completed approproately 
        Return True
ExitLabel:
        ' User-defined error handling goes here.
    End Function
    ''' <summary>
    ''' Reads block 02 with argument "00" and expects 278 hex characters. Decodes the IDs, PIDs and
    ''' LCN as hex into decimal strings, maps the LCN enable byte and four-byte provider code to
    ''' labels, and converts three 32-byte name fields to text.
    ''' </summary>
    Public Function GetTSSettings() As Boolean

        Dim blnError As Boolean
        Dim shexCommand As String = ""
        Dim shexResponse As String = ""
        Dim intErrorCode As Integer
        Dim shnLCNProvider As String


        ReportAction("Get the TS Settings")

        shexCommand = "00"
        blnError = Not DeviceAccess("02", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 278)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & Left(shexResponse, 1))
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        ' process here the successful response message
        TSSettings.ONETIDdec = Int("&H" & Mid(shexResponse, 3, 4))
        TSSettings.NETIDdec = Int("&H" & Mid(shexResponse, 7, 4))
        TSSettings.TSIDdec = Int("&H" & Mid(shexResponse, 11, 4))
        TSSettings.ServiceIDdec = Int("&H" & Mid(shexResponse, 79, 4))
        TSSettings.LCN = Int("&H" & Mid(shexResponse, 85, 4))
        ' For a code other than 0 or 1, LCNEN keeps its previous value and only Details records
        ' the problem.
        intErrorCode = Int("&H" & Mid(shexResponse, 83, 2))
        Select Case intErrorCode
            Case 0
                TSSettings.LCNEN = "Disable"
            Case 1
                TSSettings.LCNEN = "Enable"
            Case Else
                TSSettings.Details = "Unknown LCN status"
        End Select
        ' The provider code is compared as text, so the hex letters must match the case used in
        ' the Case labels, for example "0000233A".
        shnLCNProvider = Mid(shexResponse, 237, 8)

        Select Case shnLCNProvider
            Case "00000000"
                TSSettings.LCNProvider = "Disable"
            Case "00000029"
                TSSettings.LCNProvider = "Nordig"
            Case "0000233A"
                TSSettings.LCNProvider = "ITC/UK"
            Case "00000028"
                TSSettings.LCNProvider = "EICTA/Europe"
            Case "00000027"
                TSSettings.LCNProvider = "New Zealand"
            Case Else
                TSSettings.LCNProvider = "Unknown"
                TSSettings.Details = "Unknown LCN Provider " & shnLCNProvider
        End Select
        TSSettings.PMTPIDdec = Int("&H" & Mid(shexResponse, 217, 4))
        TSSettings.VideoPIDdec = Int("&H" & Mid(shexResponse, 221, 4))
        TSSettings.AudioPIDdec = Int("&H" & Mid(shexResponse, 225, 4))
        ' The three names sit back to back in 64-character slots starting at characters 15, 89 and
        ' 153. These are the slots ApplyTSSettings pads and writes.
        TSSettings.NETName = ChangeASCII2String(Mid(shexResponse, 15, 64), 100)
        TSSettings.ServiceName = ChangeASCII2String(Mid(shexResponse, 89, 64), 100)
        TSSettings.ProviderName = ChangeASCII2String(Mid(shexResponse, 153, 64), 100)

        '' No more arguments on response - Completed approproately
        Return True

ExitLabel:
        ' User-defined error handling goes here.
    End Function

#End Region

#Region "Public Media Functions"


    ''' <summary>
    ''' Reads block 01 with argument "00" and expects 92 hex characters. The first byte is not
    ''' checked as a status here. Unknown codes set Details, while an unknown HDCP or audio mode
    ''' shows a message box instead.
    ''' </summary>
    Public Function GetMediaSettings() As Boolean
        Dim blnError As Boolean
        Dim shexCommand As String
        Dim shexResponse As String
        Dim intErrorCode As Integer

        ReportAction("Get the Media Settings")

        shexCommand = "00"
        shexResponse = ""
        blnError = Not DeviceAccess("01", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 92)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        ' Characters 29-30 hold the aspect code; intErrorCode is reused as a scratch value for
        ' every field below.
        intErrorCode = Int("&H" & Mid(shexResponse, 29, 2))
        Select Case intErrorCode
            Case 0
                MediaSettings.AspectRatio = "16:9"
            Case 1
                MediaSettings.AspectRatio = "4:3"
            Case Else
                MediaSettings.Details = "Invalid Aspect Ratio"
        End Select
        ' AudioBR comes from characters 73-76 and AvrVideoBR from 23-26, two bytes each, read as
        ' unsigned hex: "00C0" gives 192.
        intErrorCode = Int("&H" & Mid(shexResponse, 73, 4))
        MediaSettings.AudioBR = intErrorCode

        intErrorCode = Int("&H" & Mid(shexResponse, 77, 2))
        MediaSettings.AudioGain = intErrorCode

        intErrorCode = Int("&H" & Mid(shexResponse, 3, 2))
        Select Case intErrorCode
            Case 0
                MediaSettings.Source = "Auto"
            Case 1
                MediaSettings.Source = "HDMI"
            Case 2
                MediaSettings.Source = "CVBS"
            Case Else
                MediaSettings.Details = "Invalid Source"
        End Select
        intErrorCode = Int("&H" & Mid(shexResponse, 23, 4))
        MediaSettings.AvrVideoBR = intErrorCode

        intErrorCode = Int("&H" & Mid(shexResponse, 17, 2))
        Select Case intErrorCode
            Case 0
                MediaSettings.EncMode = "CBR"
            Case 1
                MediaSettings.EncMode = "VBR"
            Case 2
                MediaSettings.EncMode = "Fixed QP"
            Case 3
                MediaSettings.EncMode = "CVBR"
            Case Else
                MediaSettings.Details = "Invalid Enc Mode"
        End Select

        intErrorCode = Int("&H" & Mid(shexResponse, 19, 4))
        MediaSettings.MaxVideoBR = intErrorCode

        ' An HDCP value other than 0 or 1 is stored as 0, so a following ApplyMediaSettings built
        ' from these values would write 0.
        intErrorCode = Int("&H" & Mid(shexResponse, 51, 2))
        Select Case intErrorCode
            Case 0, 1
                MediaSettings.HDCP_EN = intErrorCode
            Case Else
                MediaSettings.HDCP_EN = 0
                MsgBox("Not a valid HDCP status returned")
        End Select

        intErrorCode = Int("&H" & Mid(shexResponse, 71, 2))
        Select Case intErrorCode
            Case 0
                MediaSettings.AudioMode = "AAC"
            Case 1
                MediaSettings.AudioMode = "AC3"
            Case 2
                MediaSettings.AudioMode = "MPEG2"
            Case Else
                MediaSettings.AudioMode = "Invalid"
                MsgBox("Not a valid Audio Mode returned")
        End Select


        '' No more arguments on response - Completed approproately

        Return True
ExitLabel:
        ' User-defined error handling goes here.
    End Function
    ''' <summary>
    ''' Reads block 01, copies it, and overwrites source (byte offset 1), HDCP (25), audio mode
    ''' (35), audio bit rate (36) and maximum video bit rate (9). It submits the block under command
    ''' 41, waits ApplyMediaResponseDelay, requires a zero status byte, then reboots in mode 1. An
    ''' unrecognised label stops the method before anything is written.
    ''' </summary>
    Public Function ApplyMediaSettings() As Boolean

        Dim blnError As Boolean
        Dim shexCommand As String = ""
        Dim shexResponse As String = ""
        Dim shexSubCommand As String
        Dim intErrorCode As Integer

        ReportAction("Apply the Encoder Settings")

        blnError = Not DeviceAccess("01", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 92)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & Left(shexResponse, 1))
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        InsertDelay(2000)
        ' modify the MyXXMessage accordingly with active new values
        ' Modification is done wihtin the response well and applied later on the Same size command

        shexCommand = shexResponse

        '' source 
        Select Case MediaSettings2Apply.Source
            Case "Auto"
                shexSubCommand = "00"
            Case "HDMI"
                shexSubCommand = "01"
            Case "CVBS"
                shexSubCommand = "02"
            Case Else
                ReportLine("Invalid Source")
                GoTo ExitLabel
        End Select
        ' Byte offset 1 is characters 3-4, the byte GetMediaSettings maps to "Auto", "HDMI" or
        ' "CVBS".
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 1)


        ''AudioBR
        shexSubCommand = FormatRegister(Hex(MediaSettings2Apply.AudioBR), "Hex", 2)
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 36)

        ''Video BR
        shexSubCommand = FormatRegister(Hex(MediaSettings2Apply.MaxVideoBR), "Hex", 2)
        ' Offset 9 covers characters 19-22, where GetMediaSettings reads MaxVideoBR; AvrVideoBR at
        ' characters 23-26 is left as read.
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 9)

        ''HDCP enable
        Select Case MediaSettings2Apply.HDCP_EN
            ' Only 0 and 1 are written, as one byte at characters 51-52; other values stop the
            ' apply.
            Case 0, 1
                shexSubCommand = FormatRegister(Hex(MediaSettings2Apply.HDCP_EN), "Hex", 1)
            Case Else
                ReportLine("Invalid HDCP Mode")
                GoTo ExitLabel
        End Select
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 25)

        '' Audio Mode
        Select Case MediaSettings2Apply.AudioMode
            Case "AAC"
                shexSubCommand = "00"
            Case "AC3"
                shexSubCommand = "01"
            Case "MPEG2"
                shexSubCommand = "02"
            Case Else
                ReportLine("Invalid Audio Mode")
                GoTo ExitLabel
        End Select
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 35)

        blnError = Not DeviceAccess("41", shexCommand, shexResponse, -1)
        If blnError Then GoTo ExitLabel

        InsertDelay(ApplyMediaResponseDelay)

        shexCommand = ""
        blnError = Not DeviceAccess("41", shexCommand, shexResponse, 100)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 2)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & shexResponse)
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If
        blnError = Not ApplyReboot(1)
        If blnError Then GoTo ExitLabel

        '' No more arguments on response - Completed approproately
        Return True
ExitLabel:

    End Function
#End Region

#Region "Public DVB Functions"
    ''' <summary>
    ''' Reads block 00 and expects 66 hex characters. Frequency (derived from the channel), channel,
    ''' bandwidth, mode, modulation, guard interval, code rate and gain are written at the byte
    ''' offsets GetTxSettings decodes. The block goes out under command 40, then the method waits
    ''' ApplyTxResponseDelay, requires a zero status byte and reboots in mode 1.
    ''' </summary>
    Public Function ApplyTxSettings() As Boolean

        Dim blnError As Boolean
        Dim shexCommand As String = ""
        Dim shexResponse As String = ""
        Dim shexSubCommand As String
        Dim intErrorCode As Integer

        ReportAction("Apply the Tx Settings")

        blnError = Not DeviceAccess("00", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 66)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & Left(shexResponse, 1))
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        InsertDelay(IntercommandDelay)

        ' modify the MyXXMessage accordingly with active new values
        ' Modification is done wihtin the response well and applied later on the Same size command

        shexCommand = shexResponse
        '' Frequency
        shexSubCommand = FormatRegister(Hex(1000 * Channel2Frequency(TxSettings2Apply.Channel)), "Hex", 4)
        ' The frequency is never taken from FrequencyMHz; it is recomputed from the channel and
        ' sent in kHz as four bytes at characters 5-12. For 474 MHz: 474000, hex "73B90", placed
        ' in the four-byte slot. GetTxSettings later checks this against the channel.
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 2)

        '' Channel
        shexSubCommand = FormatRegister(Hex(TxSettings2Apply.Channel), "Hex", 1)
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 13)

        '' Bandwidth                                    
        Select Case TxSettings2Apply.Bandwidth
            Case "7 / 8MHz"
                shexSubCommand = "00"
            Case "1MHz"
                shexSubCommand = "01"
            Case "2MHz"
                shexSubCommand = "02"
            Case "3MHz"
                shexSubCommand = "03"
            Case "4MHz"
                shexSubCommand = "04"
            Case "5MHz"
                shexSubCommand = "05"
            Case "6MHz"
                shexSubCommand = "06"
            Case "7MHz"
                shexSubCommand = "07"
            Case "8MHz"
                shexSubCommand = "08"
            Case Else
                ReportLine("Invalid Bandwidth")
                GoTo ExitLabel
        End Select
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 1)

        '' Mode                                    
        Select Case TxSettings2Apply.Mode
            ' The codes are not in label order: "8k" is 01 and "4k" is 02. GetTxSettings decodes
            ' them the same way, so a read followed by an apply keeps the mode.
            Case "2k"
                shexSubCommand = "00"
            Case "4k"
                shexSubCommand = "02"
            Case "8k"
                shexSubCommand = "01"
            Case Else
                ReportLine("Invalid Mode")
                GoTo ExitLabel
        End Select
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 7)

        '' Modulation 
        Select Case TxSettings2Apply.Modulation
            Case "QPSK"
                shexSubCommand = "00"
            Case "QAM-16"
                shexSubCommand = "01"
            Case "QAM-64"
                shexSubCommand = "02"
            Case Else
                ReportLine("Invalid Modulation")
                GoTo ExitLabel
        End Select
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 6)

        '' Guard Interval                                  
        Select Case TxSettings2Apply.GuardInterval
            Case "1/32"
                shexSubCommand = "00"
            Case "1/16"
                shexSubCommand = "01"
            Case "1/8"
                shexSubCommand = "02"
            Case "1/4"
                shexSubCommand = "03"
            Case Else
                ReportLine("Invalid Guard Interval")
                GoTo ExitLabel
        End Select
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 9)

        '' Code Rate
        Select Case TxSettings2Apply.CodeRate
            Case "1/2"
                shexSubCommand = "00"
            Case "2/3"
                shexSubCommand = "01"
            Case "3/4"
                shexSubCommand = "02"
            Case "5/6"
                shexSubCommand = "03"
            Case "7/8"
                shexSubCommand = "04"
            Case Else
                ReportLine("Invalid Code Rate")
                GoTo ExitLabel
        End Select
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 8)

        '' Gain
        If TxSettings2Apply.Gain >= 0 Then
            shexSubCommand = FormatRegister(Hex(TxSettings2Apply.Gain), "Hex", 1)
        Else
            shexSubCommand = FormatRegister(Hex(256 + TxSettings2Apply.Gain), "Hex", 1)
        End If
        shexCommand = ReplaceBytesInshexString(shexCommand, shexSubCommand, 10)


        blnError = Not DeviceAccess("40", shexCommand, shexResponse, -1)
        If blnError Then GoTo ExitLabel

        InsertDelay(ApplyTxResponseDelay)

        shexCommand = ""
        blnError = Not DeviceAccess("40", shexCommand, shexResponse, 100)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 2)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & shexResponse)
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        blnError = Not ApplyReboot(1)
        If blnError Then GoTo ExitLabel

        '' No more arguments on response - Completed approproately
        Return True
ExitLabel:

    End Function
    ''' <summary>
    ''' Reads block 00 with argument "00" and expects 66 hex characters. It checks that the stored
    ''' frequency agrees with the channel before decoding the other fields. Unknown codes become
    ''' "Invalid", and for bandwidth, modulation, code rate and guard interval a note is also put in
    ''' strMessages.
    ''' </summary>
    Public Function GetTxSettings() As Boolean
        Dim blnError As Boolean
        Dim shexCommand As String = ""
        Dim shexResponse As String = ""
        Dim strMessage As String = ""
        Dim intErrorCode, intLocalFrequencykHz As Integer
        Dim dblLocalFrequencyMhz As Double

        ReportAction("Get the Tx Settings")

        shexCommand = "00"
        blnError = Not DeviceAccess("00", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 66)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        TxSettings.Channel = Int("&H" & Mid(shexResponse, 27, 2))

        ' Get the frequency using the Channel and checking with returned frequency
        intLocalFrequencykHz = Int("&H" & Mid(shexResponse, 5, 8))
        dblLocalFrequencyMhz = Channel2Frequency(TxSettings.Channel)
        blnError = (dblLocalFrequencyMhz = intLocalFrequencykHz / 1000)
        If blnError Then
            TxSettings.FrequencyMHz = dblLocalFrequencyMhz
        Else
            ReportLine("Channel / Frequency Mismatch")
            ResetTxStruct(TxSettings)
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & Mid(shexResponse, 3, 2))
        Select Case intErrorCode
            Case 0
                TxSettings.Bandwidth = "7 / 8MHz"
            Case 1
                TxSettings.Bandwidth = "1MHz"
            Case 2
                TxSettings.Bandwidth = "2MHz"
            Case 3
                TxSettings.Bandwidth = "3MHz"
            Case 4
                TxSettings.Bandwidth = "4MHz"
            Case 5
                TxSettings.Bandwidth = "5MHz"
            Case 6
                TxSettings.Bandwidth = "6MHz"
            Case 7
                TxSettings.Bandwidth = "7MHz"
            Case 8
                TxSettings.Bandwidth = "8MHz"
            Case Else
                TxSettings.Bandwidth = "Invalid"
                strMessages = "Please Note!" & vbNewLine & "An invalid bandwidth has been aquired from the device."
        End Select

        ' Reverses the encoding in ApplyTxSettings: 0-127 are kept, so "05" gives 5, and 128-255
        ' are negative, so "FD" gives -(256 - 253) = -3.
        intErrorCode = Int("&H" & Mid(shexResponse, 21, 2))
        If intErrorCode <= 127 Then
            TxSettings.Gain = intErrorCode
        Else
            TxSettings.Gain = -(256 - intErrorCode)
        End If

        intErrorCode = Int("&H" & Mid(shexResponse, 13, 2))
        Select Case intErrorCode
            Case 0
                TxSettings.Modulation = "QPSK"
            Case 1
                TxSettings.Modulation = "QAM-16"
            Case 2
                TxSettings.Modulation = "QAM-64"
            Case Else
                TxSettings.Modulation = "Invalid"
                strMessages = "Please Note!" & vbNewLine & "An invalid Modulation (constellation) has been aquired from the device."
        End Select

        intErrorCode = Int("&H" & Mid(shexResponse, 15, 2))
        Select Case intErrorCode
            Case 0
                TxSettings.Mode = "2k"
            Case 1
                TxSettings.Mode = "8k"
            Case 2
                TxSettings.Mode = "4k"
            Case Else
                TxSettings.Mode = "Invalid"
        End Select

        intErrorCode = Int("&H" & Mid(shexResponse, 17, 2))
        Select Case intErrorCode
            Case 0
                TxSettings.CodeRate = "1/2"
            Case 1
                TxSettings.CodeRate = "2/3"
            Case 2
                TxSettings.CodeRate = "3/4"
            Case 3
                TxSettings.CodeRate = "5/6"
            Case 4
                TxSettings.CodeRate = "7/8"
            Case Else
                TxSettings.CodeRate = "Invalid"
                strMessages = "Please Note!" & vbNewLine & "An invalid Code Rate has been aquired from the device."
        End Select

        intErrorCode = Int("&H" & Mid(shexResponse, 19, 2))
        Select Case intErrorCode
            Case 0
                TxSettings.GuardInterval = "1/32"
            Case 1
                TxSettings.GuardInterval = "1/16"
            Case 2
                TxSettings.GuardInterval = "1/8"
            Case 3
                TxSettings.GuardInterval = "1/4"
            Case Else
                TxSettings.GuardInterval = "Invalid"
                strMessages = "Please Note!" & vbNewLine & "An invalid Guard Interval has been aquired from the device."
        End Select

        '' No more arguments on response - Completed approproately
        GetTxSettings = True
        Exit Function

ExitLabel:
        ' User-defined error handling goes here.
    End Function

#End Region

#Region "Public Calibration Functions"
    ''' <summary>
    ''' Sends command 90 with empty arguments, waits ApplyCalibrationResponseDelay and polls again
    ''' with mode 100. Only the reply length is checked (one byte); its value is not tested as a
    ''' status.
    ''' </summary>
    Public Function SetCalibrationData() As Boolean

        Dim blnError As Boolean
        Dim shexCommand As String = ""
        Dim shexResponse As String = ""

        ReportAction("Set Calibration Data")

        blnError = Not DeviceAccess("90", shexCommand, shexResponse, -1)
        If blnError Then GoTo ExitLabel

        InsertDelay(ApplyCalibrationResponseDelay)

        shexCommand = ""
        shexResponse = ""
        blnError = Not DeviceAccess("90", shexCommand, shexResponse, 100)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 2)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        '' No more arguments on response - Completed approproately
        SetCalibrationData = True
        Exit Function
ExitLabel:
        ' User-defined error handling goes here.
    End Function
#End Region

#Region "Public Modulator Register R/W Functions"
    ''' <summary>
    ''' Builds the read arguments from six zero bytes, the four-byte register address and a trailing
    ''' "02", and sends them under command 03. The 16-character reply's first character is tested as
    ''' a status. Characters 13-16 (two bytes) are passed through ChangeEndian into shexRegValue,
    ''' which is cleared first so a failure leaves it empty.
    ''' </summary>
    Public Function ReadModRegister(ByVal shexRegAddress As String, ByRef shexRegValue As String) As Boolean
        Dim blnError As Boolean
        Dim shexCommand As String
        Dim shexResponse As String
        Dim intErrorCode As Integer
        Dim shexBlockAddress As String
        shexCommand = ""
        shexResponse = ""
        shexRegValue = ""

        shexBlockAddress = FormatRegister(shexRegAddress, "Hex", 4)

        shexCommand = "000000000000" & shexBlockAddress & "02"

        ReportAction("Read a Mod Register")

        blnError = Not DeviceAccess("03", shexCommand, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 16)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & Left(shexResponse, 1))
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        '' Beware the data is returned in reverse order of bytes and hence requires endian change

        shexRegValue = ChangeEndian(Mid(shexResponse, 13, 4))

        '' No more arguments on response - Completed approproately
        ReadModRegister = True
        Exit Function
ExitLabel:
        ' User-defined error handling goes here.
    End Function
    ''' <summary>
    ''' Uses the same address layout and trailing "02" as ReadModRegister, followed by the two-byte
    ''' value passed through ChangeEndian like the read path. It sends this under command 43 and
    ''' requires a one-byte reply of zero.
    ''' </summary>
    Public Function WriteModRegister(ByVal shexRegAddress As String, ByVal shexRegValue As String) As Boolean

        Dim blnError As Boolean
        Dim shexCommand As String
        Dim shexResponse As String
        Dim intErrorCode As Integer
        Dim shexBlockAddress As String
        Dim shexBlockData As String
        Dim shexBlockArgs As String
        shexCommand = ""
        shexResponse = ""

        shexBlockAddress = FormatRegister(shexRegAddress, "Hex", 4)
        shexBlockData = ChangeEndian(FormatRegister(shexRegValue, "Hex", 2))

        shexBlockArgs = "000000000000" & shexBlockAddress & "02" & shexBlockData

        ReportAction("Write a Mod Register")

        blnError = Not DeviceAccess("43", shexBlockArgs, shexResponse, 0)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 2)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & shexResponse)
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        '' No more arguments on response - Completed approproately
        WriteModRegister = True
        Exit Function
ExitLabel:
        ' User-defined error handling goes here.
    End Function
#End Region

#Region "Public Modulator Table Data Functions"
    ''' <summary>
    ''' Sends the caller's hex table under command 88, waits UploadTableResponseDelay and polls
    ''' command 88 with empty arguments. The one-byte reply must be zero.
    ''' </summary>
    Public Function UpLoadTable(ByVal shexTableData As String) As Boolean

        Dim blnError As Boolean
        Dim intErrorCode As Integer
        Dim shexResponse As String

        shexResponse = ""

        ReportAction("UpLoadTable")

        blnError = Not DeviceAccess("88", shexTableData, shexResponse, -1)
        If blnError Then GoTo ExitLabel

        InsertDelay(UploadTableResponseDelay)
        blnError = Not DeviceAccess("88", "", shexResponse, 100)
        If blnError Then GoTo ExitLabel

        blnError = (Len(shexResponse) <> 2)
        If blnError Then
            ReportTransactionError("Wrong Number of Arguments in the Response")
            GoTo ExitLabel
        End If

        intErrorCode = Int("&H" & Left(shexResponse, 2))
        blnError = (intErrorCode > 0)
        If blnError Then
            ReportLine("Error! Return Code = " & intErrorCode)
            GoTo ExitLabel
        End If

        '' No more arguments on response - Completed approproately
        UpLoadTable = True
        Exit Function
ExitLabel:
        ' User-defined error handling goes here.
    End Function
#End Region

#Region "Private Helper Functions"
    ''' <summary>
    ''' Overwrites part of a hex string without changing its length. intWeight is a 0-based byte
    ''' offset (two characters per byte) and the replaced span is as long as shexBytes. Apply
    ''' methods depend on this to patch a read block in place.
    ''' </summary>
    Private Function ReplaceBytesInshexString(ByVal shexData As String, ByVal shexBytes As String, ByVal intWeight As Integer) As String
        Dim intNoOfChars As Integer
        Dim intBytesLength As Integer
        Dim shexFirstPart, shexSecondPart As String

        intNoOfChars = Len(shexData)
        intBytesLength = Len(shexBytes)

        ' An odd length in either string means a half byte, so nothing is replaced: the result is
        ' an empty string and AppErrMSG is raised. A caller would then send an empty block.
        If (intBytesLength Mod 2 <> 0) Or (intNoOfChars Mod 2 <> 0) Then
            ReplaceBytesInshexString = ""

            AppErrMSG("Replace Bytes in String Error")

            Exit Function
        End If
        ' Example: data "AABBCCDD" (8 characters), bytes "11" at weight 1. The first part is Left
        ' 2 = "AA" and the second part is Right(8 - 2 - 2 = 4) = "CCDD", giving "AA11CCDD". A span
        ' that runs past the end makes the Right count negative, which the Right function does not
        ' accept.
        shexFirstPart = Left(shexData, 2 * intWeight)
        shexSecondPart = Right(shexData, intNoOfChars - intBytesLength - 2 * intWeight)
        ReplaceBytesInshexString = shexFirstPart & shexBytes & shexSecondPart
    End Function
#End Region

End Class

'' Commands Supported by the device
'C ~ Response (from TV) + Response delay
'------------------------------------------
'General / Block Commands               Applicable for State
'-----------------------                                                                 
'82 ~ System Reset                      -
'83 ~ System Factory Defaults           Boot + Application
'45 ~ Reboot                            -
'90 ~ Set Calibrations Data             - 

'04 ~ Get System Status                 -
'80 ~ Get Software Version              -
'88 ~ Upload Table                      -
'85 ~ Set Serial Number                 -

'Miscellaneous
'--------------
'03 ~ Read Modulator register           Boot + Application
'43 ~ Write Modulator register          Boot + Application
'------------------------------------------------------------------------
