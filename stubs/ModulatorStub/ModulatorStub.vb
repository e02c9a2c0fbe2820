' Stand-in for the HD DVB-T modulator, not the real device: it serves the modulator's serial
' frames on one end of a pseudo-terminal pair from a device state that it holds and changes.
Imports System.Collections.Generic
Imports System.IO.Ports

Public Class ModulatorStub

    ' Starting state of a plausible device (the block sizes and field offsets of HDMOD1Class).
    ' Tx: 8MHz, 482 MHz on channel 22, QAM-64, 8k, 3/4, 1/8, gain 2.
    Public Const shexStartTx As String = "000800075AD0020102020200001600000000000195070000000000000000000000"
    ' Encoder: HDMI, CBR, max 16000, average 8000, 16:9, HDCP off, AAC at 192 kbps, gain 50.
    Public Const shexStartEncoder As String = "0001000000000000003E801F40000000000000000000000000000000000000000000000000C03200000000000000"
    ' Status: FW 1.4.43 - 01.75, playing, model IT9919.
    Public Const shexStartStatus As String = "000000000014430300020000000000000000495439393139000001750000000000000000000000000000"

    Public shexTx, shexEncoder, shexMux, shexStatus As String
    Public strSWVersion As String = "2.10"
    Public strSerialNumber As String = "000000012345"
    Public shexTable As String = ""
    ' The one-byte result of a register write; a test sets a nonzero code for a refused write.
    Public shexRegisterWriteResult As String = "00"
    ' Modulator registers by address; C1 to C3 at F752, F754 and F756.
    Public Registers As New Dictionary(Of Integer, Integer)

    Private Port As SerialPort

    Public Shared Sub Main(ByVal Args() As String)
        Dim Device As New ModulatorStub
        Device.Serve(Args(0))
    End Sub

    Public Sub New()
        FactoryDefaults()
    End Sub

    Public Sub FactoryDefaults()
        shexTx = shexStartTx
        shexEncoder = shexStartEncoder
        shexStatus = shexStartStatus
        ' Multiplexer: IDs 1, 1, 1, names in UTF-16, program ID 1, LCN 1 enabled, PIDs 256, 257, 258,
        ' LCN provider EICTA/Europe.
        shexMux = "00000100010001" & Name16("DVProbe NET") & "0001" & "01" & "0001" & Name16("DVProbe") & Name16("Stand-in") _
                  & "010001010102" & New String("0", 8) & "00000028" & New String("0", 34)
        Registers(&HF752) = &H283
        Registers(&HF754) = &H29
        Registers(&HF756) = &H27F
    End Sub

    Private Shared Function Name16(ByVal strName As String) As String
        Name16 = ""
        For Each c As Char In strName
            Name16 = Name16 & Hex(AscW(c)).PadLeft(2, "0") & "00"
        Next
        Return Name16.PadRight(64, "0")
    End Function

    ''' <summary>
    ''' Opens the port and answers every frame that arrives, until the port is closed.
    ''' </summary>
    Public Sub Serve(ByVal strPortName As String)
        Dim Buffer As New List(Of Byte)
        Dim Chunk(1023) As Byte
        Dim intCount As Integer, intFrameLen As Integer
        Port = New SerialPort(strPortName, 57600, Parity.None, 8, StopBits.One)
        Port.Open()
        Do
            Try
                intCount = Port.Read(Chunk, 0, Chunk.Length)
            Catch
                Exit Do
            End Try
            If intCount = 0 Then Exit Do
            For i As Integer = 0 To intCount - 1
                Buffer.Add(Chunk(i))
            Next
            Do While Buffer.Count > 0
                ' 02, length (2 bytes), command, data, 03; or 23, length, payload, checksum, 0D.
                If Buffer(0) = &H2 And Buffer.Count >= 3 Then
                    intFrameLen = Buffer(1) * 256 + Buffer(2) + 5
                ElseIf Buffer(0) = &H23 And Buffer.Count >= 2 Then
                    intFrameLen = Buffer(1) + 3
                ElseIf Buffer(0) <> &H2 And Buffer(0) <> &H23 Then
                    Buffer.RemoveAt(0)
                    Continue Do
                Else
                    Exit Do
                End If
                If Buffer.Count < intFrameLen Then Exit Do
                Dim shexFrame As String = BitConverter.ToString(Buffer.GetRange(0, intFrameLen).ToArray()).Replace("-", "")
                Buffer.RemoveRange(0, intFrameLen)
                Dim shexReply As String
                If shexFrame.StartsWith("02") Then
                    shexReply = Answer(Mid(shexFrame, 7, 2), Mid(shexFrame, 9, Len(shexFrame) - 10))
                    shexReply = "02" & Hex(Len(shexReply) / 2 - 1).PadLeft(4, "0") & shexReply & "03"
                Else
                    shexReply = Answer38400(Mid(shexFrame, 5, Len(shexFrame) - 8))
                End If
                Dim bytReply(Len(shexReply) / 2 - 1) As Byte
                For i As Integer = 0 To bytReply.Length - 1
                    bytReply(i) = CByte("&H" & Mid(shexReply, 2 * i + 1, 2))
                Next
                Port.Write(bytReply, 0, bytReply.Length)
            Loop
        Loop
    End Sub

    Public Sub Close()
        If Port IsNot Nothing Then Port.Close()
    End Sub

    ''' <summary>
    ''' Returns the echoed command and the reply's data for one 02 frame. A write stores its data
    ''' and answers the one-byte result 00.
    ''' </summary>
    Private Function Answer(ByVal shexCMD As String, ByVal shexData As String) As String
        Select Case shexCMD
            Case "00" : Return shexCMD & shexTx
            Case "01" : Return shexCMD & shexEncoder
            Case "02" : Return shexCMD & shexMux
            Case "04" : Return shexCMD & shexStatus
            Case "40" : shexTx = shexData
            Case "41" : shexEncoder = shexData
            Case "42" : shexMux = shexData
            Case "80" : Return shexCMD & AsciiHex(strSWVersion)
            Case "85"
                If shexData = "" Then Return shexCMD & AsciiHex(strSerialNumber)
                strSerialNumber = ""
                For i As Integer = 1 To Len(shexData) Step 2
                    strSerialNumber = strSerialNumber & Chr(CInt("&H" & Mid(shexData, i, 2)))
                Next
            Case "03" : Return shexCMD & ReadRegisters(shexData)
            Case "43"
                If shexRegisterWriteResult <> "00" Then Return shexCMD & shexRegisterWriteResult
                ' 6 zero bytes, the 4-byte address, the length, then each 2-byte value low byte first.
                Dim intAddress As Integer = CInt("&H" & Mid(shexData, 13, 8))
                For i As Integer = 0 To CInt("&H" & Mid(shexData, 21, 2)) \ 2 - 1
                    Registers(intAddress + 2 * i) = CInt("&H" & Mid(shexData, 25 + 4 * i, 2) & Mid(shexData, 23 + 4 * i, 2))
                Next
            Case "83" : FactoryDefaults()
            Case "88"
                ' Three header words and 70 rows of three words.
                If Len(shexData) <> 2 * (6 + 70 * 6) Then Return shexCMD & "01"
                shexTable = shexData
        End Select
        ' 45 reboot, 82 reset and 90 set calibration need nothing stored.
        Return shexCMD & "00"
    End Function

    Private Shared Function AsciiHex(ByVal strText As String) As String
        AsciiHex = ""
        For Each c As Char In strText
            AsciiHex = AsciiHex & Hex(Asc(c))
        Next
    End Function

    Private Function ReadRegisters(ByVal shexData As String) As String
        Dim intAddress As Integer = CInt("&H" & Mid(shexData, 13, 8))
        Dim intLen As Integer = CInt("&H" & Mid(shexData, 21, 2))
        Dim intValue As Integer
        ReadRegisters = "0000000000" & Hex(intLen).PadLeft(2, "0")
        For i As Integer = 0 To intLen \ 2 - 1
            intValue = 0
            Registers.TryGetValue(intAddress + 2 * i, intValue)
            ReadRegisters = ReadRegisters & Hex(intValue And &HFF).PadLeft(2, "0") & Hex(intValue \ 256).PadLeft(2, "0")
        Next
    End Function

    ''' <summary>
    ''' Answers a '#' query: its payload is an echoed byte, the command and the same arguments as in
    ''' an 02 frame. The reply sets the command's top bit and is framed and summed the same way.
    ''' </summary>
    Private Function Answer38400(ByVal shexPayload As String) As String
        Dim shexCMD As String = Mid(shexPayload, 3, 2)
        Dim shexReply As String = Answer(shexCMD, Mid(shexPayload, 5))
        shexReply = Left(shexPayload, 2) & Hex(CInt("&H" & shexCMD) Or &H80) & Mid(shexReply, 3)
        Dim intSum As Integer = Len(shexReply) / 2 + 1
        For i As Integer = 1 To Len(shexReply) Step 2
            intSum += CInt("&H" & Mid(shexReply, i, 2))
        Next
        Return "23" & Hex(Len(shexReply) / 2 + 1).PadLeft(2, "0") & shexReply & Hex(intSum And &HFF).PadLeft(2, "0") & "0D"
    End Function

End Class
