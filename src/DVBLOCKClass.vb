''' <summary>
''' Sends one command frame, written as hex text, over the serial adapter and, depending on the
''' access mode, reads back and checks the reply frame. DeviceAccess builds the frame and runs whole
''' attempts up to a configured count. After every read it passes the growing receive buffer to
''' AnalyseResponse. AnalyseResponse either returns 0 with the payload or returns a numeric code
''' that tells DeviceAccess to keep reading, start a new attempt, or give up. Delays, loop counts
''' and the debug switch all come from DVCommParam, and both the success and the failure returns
''' wait the inter-command delay.
''' </summary>
Public Class DVBLOCKClass
    Dim MyNumber As New AnyNumBase

    Public Function DeviceAccess(ByVal shexCMD As String, ByVal shexDataOut As String, ByRef shexDataIn As String, ByVal intAccessMode As Integer) As Boolean

        Dim strResponse As String = ""
        Dim strResponseStream As String = ""
        Dim intIndex As Integer
        Dim lonRespDataLen As Long = 0
        Dim intRetVal As Integer
        Dim strStdCommandLen As String
        Dim strStdCommand As String
        Dim UARTBuffer As String
        Dim booRetVal As Boolean = False
        Dim strRWFlag As String
        Dim intIndex2 As Integer
        ' These codes are declared again in AnalyseResponse and must keep the same values, because
        ' the Select below matches on them.
        Const ERR_RESP_BLOCK_TOO_SHORT As Integer = 4
        Const ERR_RESP_WRONG_SOP_FIELD As Integer = 1
        Const ERR_RESP_DATALEN_FIELD_MISMATCH As Integer = 5
        Const ERR_RESP_WRONG_EOP_FIELD As Integer = 3
        Const ERR_CMD_ECHO_MISMATCH As Integer = 2

        ' Only 0 reads back after writing and only 100 reads without writing; any other value,
        ' negative ones included, writes without reading.
        Select Case intAccessMode
            Case 0 'read and write
                strRWFlag = "WR"
            Case 100 'read only
                strRWFlag = "R"
            Case Else 'write only
                strRWFlag = "W"
        End Select

        intIndex2 = 0

        If Not DVCommParam.DVBLOCKDebugFlag Then
            ' The length field counts bytes, two hex characters each, so a payload of "0A0B" gives
            ' Len 4, then 2, then Hex "2" before FormatRegister pads it.
            strStdCommandLen = Hex(Len(shexDataOut) / 2)
            strStdCommandLen = FormatRegister(strStdCommandLen, "Hex", 2)
            strStdCommand = "02" & strStdCommandLen & shexCMD & shexDataOut & "03"
        Else
            ' In debug mode the configured packet is sent exactly as given, and shexCMD and
            ' shexDataOut are not used to build it.
            strStdCommand = DVCommParam.DVBLOCKCustomPacket
        End If

        Select Case strAdapterName
            Case "UART"

                booRetVal = False

                Do

                    intIndex2 = intIndex2 + 1

                    ' Each pass of the Do is one attempt; if the configured cycle count is zero or
                    ' less, nothing is sent and the call fails.
                    If intIndex2 > DVCommParam.DVBLOCKCommandLoopCyclesSerial Then Exit Do

                    If InStr(strRWFlag, "W") > 0 Then

                        ' The serial loop delay is applied only before a retry, never before the
                        ' first send.
                        If intIndex2 > 1 Then
                            ReportLine("Command Loop Delay for Serial Targets = " & DVCommParam.DVBLOCKCommandLoopDelaySerial & "msec")
                            InsertDelay(DVCommParam.DVBLOCKCommandLoopDelaySerial)
                        End If

                        If Not UARTDriver.FlushUart Then
                            ' A driver failure jumps past the retry loop and the inter-command
                            ' delay, and because DeviceAccess is never assigned the function
                            ' returns False.
                            GoTo UART_COMM_ERROR
                        End If

                        ReportLine("Command to " & strComPortName & ": " & strStdCommand)

                        If Not UARTDriver.WriteUART(strStdCommand, "") Then
                            GoTo UART_COMM_ERROR
                        End If

                        booRetVal = True

                    Else
                        ' In read-only mode nothing is sent, so the attempt goes straight to
                        ' reading.
                        booRetVal = True
                    End If

                    If Not booRetVal Then Exit Do

                    'write only: no response to read

                    If InStr(strRWFlag, "R") = 0 Then Exit Do

                    booRetVal = False
                    ' Each attempt starts from an empty buffer, so fragments from a failed attempt
                    ' are never parsed again.
                    strResponse = ""

                    ReportLine("Inserted Response Delay = " & DVCommParam.DVBLOCKResponseDelaySerial & "msec")
                    InsertDelay(DVCommParam.DVBLOCKResponseDelaySerial)

                    If DVCommParam.DVBLOCKDebugFlag Then

                        If Not UARTDriver.ReadUART(strResponse, "") Then
                            GoTo UART_COMM_ERROR
                        End If

                        ' In debug mode any non-empty read counts as success, no frame check is
                        ' made and shexDataIn is left unchanged.
                        booRetVal = Len(strResponse) > 0

                        ReportLine("Response: " & strResponse)


                        Exit Do

                    End If

                    ' Each read is appended to the buffer, and AnalyseResponse parses the whole
                    ' buffer again from its first character.
                    For intIndex = 1 To DVCommParam.DVBLOCKResponseLoopCyclesSerial

                        UARTBuffer = ""
                        If Not UARTDriver.ReadUART(UARTBuffer, "") Then
                            GoTo UART_COMM_ERROR
                        End If

                        strResponse = strResponse & UARTBuffer

                        intRetVal = AnalyseResponse(shexCMD, strResponse, lonRespDataLen, shexDataIn)

                        Select Case intRetVal

                            Case 0
                                'ok
                                ReportLine("Response: " & strResponse)
                                booRetVal = True
                                Exit For

                            Case ERR_RESP_WRONG_SOP_FIELD

                                ReportTransactionError("Wrong Header in the Response: " & strResponse)
                                strResponse = ""
                                InsertDelay(DVCommParam.DVBLOCKInterCommandDelay * 10)
                                ReportLine("InterCommand Delay x10 = " & DVCommParam.DVBLOCKInterCommandDelay * 10 & "msec")
                                ' Continue Do starts the next attempt, which sends the command
                                ' again in write modes but only reads again in read-only mode.
                                Continue Do

                            Case ERR_CMD_ECHO_MISMATCH

                                ReportTransactionError("Command Echo Mismatch in the Response: " & strResponse)
                                strResponse = ""
                                InsertDelay(DVCommParam.DVBLOCKInterCommandDelay * 10)
                                ReportLine("InterCommand Delay x10 = " & DVCommParam.DVBLOCKInterCommandDelay * 10 & "msec")
                                Continue Do

                            Case ERR_RESP_WRONG_EOP_FIELD

                                ReportTransactionError("Wrong footer in the response: " & strResponse)
                                strResponse = ""
                                InsertDelay(DVCommParam.DVBLOCKInterCommandDelay * 10)
                                ReportLine("InterCommand Delay x10 = " & DVCommParam.DVBLOCKInterCommandDelay * 10 & "msec")

                                Continue Do

                            ' A short frame or a data length beyond what arrived means the frame is
                            ' not complete yet, so keep reading into the same buffer.
                            Case ERR_RESP_BLOCK_TOO_SHORT, ERR_RESP_DATALEN_FIELD_MISMATCH

                                ReportLine("Response Loop Delay for Serial Targets = " & DVCommParam.DVBLOCKResponseLoopDelaySerial & "msec")
                                InsertDelay(DVCommParam.DVBLOCKResponseLoopDelaySerial)

                                Continue For

                            ' An exception packet ends all attempts, and the failure path then
                            ' clears the FE or FF code that AnalyseResponse placed in shexDataIn.
                            Case 254, 255
                                ReportTransactionError("Exception Packet Received: " & strResponse)
                                strResponse = ""

                                Exit Do
                        End Select

                    Next intIndex

                    ' If the reads run out before a complete frame arrives, booRetVal is still
                    ' False and another attempt begins.
                    If booRetVal Then Exit Do

                Loop

            Case Else

                ' Any other adapter name performs no I/O and falls through to the failure return.
                MsgBox("Unknown Adapter")

        End Select

        If booRetVal Then
            DeviceAccess = True
            InsertDelay(DVCommParam.DVBLOCKInterCommandDelay)
            ReportLine("InterCommand Delay = " & DVCommParam.DVBLOCKInterCommandDelay & "msec")
            Exit Function
        End If


        ReportTransactionError("Transaction Failed!")
        ' The data is cleared so that a failed call never hands back a partial or exception
        ' payload.
        shexDataIn = ""
        DeviceAccess = False

        InsertDelay(DVCommParam.DVBLOCKInterCommandDelay)
        ReportLine("InterCommand Delay = " & DVCommParam.DVBLOCKInterCommandDelay & "msec")

        Exit Function

UART_COMM_ERROR:

        AppErrMSG("The communication engine failed to communicate with the target, please check and reset the USB connection.")

    End Function


    ''' <summary>
    ''' Parses a hex-text frame laid out as "02", a four-digit byte count n, a two-character command
    ''' echo, 2n data characters and "03"; for example "0200011A5503" gives n = 1, echo "1A" and
    ''' data "55", and returns 0.
    ''' </summary>
    Private Function AnalyseResponse(ByVal shexCMD As String, ByVal shexRespStream As String, ByRef lonRespDataLen As Long, ByRef shexReturnedData As String) As Integer

        Dim strRespCMD As String = ""
        Dim booFlag As Boolean
        Dim SOP As String
        Dim EOP As String
        Dim lonRespStreamLength As Long
        Dim lonRespDataStreamLength As Long

        Const ERR_RESP_BLOCK_TOO_SHORT As Integer = 4
        Const ERR_RESP_WRONG_SOP_FIELD As Integer = 1
        Const ERR_RESP_DATALEN_FIELD_MISMATCH As Integer = 5
        Const ERR_RESP_WRONG_EOP_FIELD As Integer = 3
        Const ERR_CMD_ECHO_MISMATCH As Integer = 2

        lonRespStreamLength = Len(shexRespStream)

        ' Fewer than 8 characters means the SOP, length and echo fields have not all arrived yet.
        If lonRespStreamLength < 8 Then

            lonRespDataLen = 0
            shexReturnedData = ""
            AnalyseResponse = ERR_RESP_BLOCK_TOO_SHORT
            Exit Function

        End If

        SOP = Left(shexRespStream, 2)

        If Not SOP = "02" Then

            lonRespDataLen = 0
            shexReturnedData = ""
            AnalyseResponse = ERR_RESP_WRONG_SOP_FIELD
            Exit Function

        End If

        ' A length field that is not hex makes CLng raise an error, which nothing in this class
        ' catches.
        lonRespDataLen = CLng("&H" & Mid(shexRespStream, 3, 4))

        lonRespDataStreamLength = Len(shexRespStream)

        ' A full frame needs 10 + 2n characters, so with n = 1 at least 12 characters must have
        ' arrived; a longer buffer is accepted and the extra characters are ignored.
        If lonRespDataStreamLength < (10 + (2 * lonRespDataLen)) Then

            shexReturnedData = ""
            AnalyseResponse = ERR_RESP_DATALEN_FIELD_MISMATCH
            Exit Function

        End If

        ' The footer starts right after the data, at position 9 + 2n, which is 11 for n = 1.
        EOP = Mid(shexRespStream, 9 + (2 * lonRespDataLen), 2)

        If Not EOP = "03" Then

            shexReturnedData = ""
            AnalyseResponse = ERR_RESP_WRONG_EOP_FIELD
            Exit Function

        End If

        ' With an empty command the echo is not checked and FE or FF packets are not detected
        ' either, so they return 0 with their data.
        If shexCMD = "" Then
            'don't check the echoed command code
            'just keep going

        Else

            strRespCMD = UCase(Mid(shexRespStream, 7, 2))

            booFlag = strRespCMD = "FF" Or strRespCMD = "FE" 'exception packet

            If booFlag Then

                ' An exception packet is accepted only when it carries exactly one data byte and
                ' that byte equals the command that was sent, compared without regard to case.
                If Not lonRespDataLen = 1 Then

                    lonRespDataLen = 0
                    shexReturnedData = ""
                    AnalyseResponse = ERR_CMD_ECHO_MISMATCH
                    Exit Function

                End If

                If Not UCase(Mid(shexRespStream, 9, 2 * lonRespDataLen)) = UCase(shexCMD) Then

                    lonRespDataLen = 0
                    shexReturnedData = ""
                    AnalyseResponse = ERR_CMD_ECHO_MISMATCH
                    Exit Function

                End If

                shexReturnedData = strRespCMD

                ' Val turns "FF" into 255 and "FE" into 254, which are the codes DeviceAccess
                ' treats as an exception packet.
                AnalyseResponse = Val("&H" & strRespCMD)

                Exit Function

            End If

            If Not UCase(strRespCMD) = UCase(shexCMD) Then

                lonRespDataLen = 0
                shexReturnedData = ""
                AnalyseResponse = ERR_CMD_ECHO_MISMATCH
                Exit Function

            End If

        End If

        'if we reach this point then all fields match - let's extract and return the data

        shexReturnedData = Mid(shexRespStream, 9, 2 * lonRespDataLen)
        ' Success leaves lonRespDataLen at n and returns only the data characters, without the
        ' header, echo or footer.
        AnalyseResponse = 0

    End Function

End Class
