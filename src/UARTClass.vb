Imports Microsoft.VisualBasic
Imports System
Imports System.IO.Ports

Public Class UARTClass

    Dim UART As New SerialPort()


    Public Function SetUART(ByVal strPortName As String, ByVal intBR As Integer, _
                            ByVal intDataBits As Integer, ByVal STB As StopBits, _
                            ByVal Par As Parity) As Boolean
        ' sets the UART to given parameters.
        On Error GoTo ErrorHandler
        UART.PortName = strPortName
        UART.BaudRate = intBR
        UART.DataBits = intDataBits
        UART.StopBits = STB
        UART.Parity = Par
        SetUART = True
        Exit Function
ErrorHandler:
    End Function

    Public Function EnableUART(ByVal booEn As Boolean) As Boolean
        ' Opens or closes the UART.
        If booEn Then UART.Open() Else UART.Close()
        EnableUART = True
    End Function

    Public Sub ClearRxBuff()
        UART.DiscardInBuffer()
    End Sub

    Public Function WriteUART(ByVal strData As String, ByVal strType As String) As Boolean
        ' writes a string to the serial port.
        '   strData = string to write.
        '   strType = type: Str for strings.
        '                   '' empty means Bytes.

        On Error GoTo ErrorHandler
        ' Holds at most 1001 bytes; a longer hex string raises an error and the function returns
        ' False.
        Dim SerialDataOut() As Byte = New Byte(1000) {} ' Buffer for write data.
        Dim l As Long, B As Byte, intDataLen As Long

        ' strType is case-sensitive. Only "" and "str" send anything; other values send nothing
        ' but still return True.
        Select Case strType

            Case ""     ' Hex Data in Bytes.

                intDataLen = Len(strData)
                For l = 0 To intDataLen / 2 - 1
                    B = CByte("&H" & Mid(strData, 2 * l + 1, 2))
                    SerialDataOut(l) = B
                Next l
                ' After the loop, l is one past the last index, which equals the byte count.
                ' "0AFF" runs l = 0 and 1 and writes 2 bytes; an empty string writes none.
                UART.Write(SerialDataOut, 0, l)

            Case "str"

                UART.Write(strData)

            Case Else


        End Select
        WriteUART = True
        Exit Function
ErrorHandler:
    End Function

    Public Function ReadUART(ByRef strData As String, ByVal strType As String) As Boolean
        ' Read from the data buffer in the UART.
        ' It appends the data read to the existing string.
        ' receives:
        '   ByRef strData = string that contains read data.
        '   strType = Read Method.

        On Error GoTo ErrorHandler
        Dim SerialDataIn() As Byte = New Byte(1000) {}
        Dim l As Long, k As Long

        Select Case strType

            Case ""     ' reading as Bytes
                SerialDataIn.Initialize()

                ' Takes only the bytes already received, without waiting, at most what the buffer
                ' holds, and appends them as hex text. The rest stays for the next read.
                k = Math.Min(UART.BytesToRead, SerialDataIn.Length)
                If k > 0 Then UART.Read(SerialDataIn, 0, k)
                For l = 0 To k - 1
                    strData = strData & FormatHexInBytes(Hex(SerialDataIn(l)))
                Next l
            Case "str"  ' Read as string 
                strData = strData & UART.ReadExisting
            Case Else

        End Select
        ReadUART = True
        Exit Function
ErrorHandler:
    End Function

    Public Function FlushUart() As Boolean

        ' Makes sure that all the content is clean.
        On Error GoTo ErrorHandler
        ' Reads and drops whatever is buffered. Returns False if the read fails, for example when
        ' the port is closed.
        If UART.BytesToRead > 0 Then UART.ReadExisting()
        FlushUart = True
        Exit Function
ErrorHandler:
        FlushUart = False
    End Function
End Class
