''' <summary>
''' Holds one whole number as a 32-bit Integer and lets callers read or write it as decimal, binary
''' or hexadecimal text. All three properties read or write the same field, so setting one form
''' changes what the others return. The binary getter goes through Hex and expands each hex digit to
''' four bits with HexToBinChart. The binary and hex setters add up digit weights in a Long, then
''' fold sums above Integer.MaxValue back into the negative range. HexToDecChart supplies each hex
''' digit's value to the hex setter.
''' </summary>
Class AnyNumBase

    ''' <summary>
    ''' The only state; each property is a view of this one value.
    ''' </summary>
    Private mlNumber As Integer      'Its in decimal

    Public Property DeciNum() As Integer
        Get
            DeciNum = mlNumber
        End Get
        Set(ByVal Value As Integer)
            mlNumber = Value
        End Set
    End Property

    Public Property BinNum() As String
        Get
            Dim lsTempStr1, lsTempStr2 As String
            Dim liCounter, liStrLength As Integer

            ' Building from Hex keeps negative numbers in two's complement: -1 gives FFFFFFFF and
            ' so 32 ones. Each hex digit yields four bits, so 5 gives "0101" with leading zeros,
            ' and 0 gives "0000".
            lsTempStr1 = Hex(mlNumber)
            liStrLength = Len(lsTempStr1)
            lsTempStr2 = ""
            For liCounter = 1 To liStrLength
                lsTempStr2 = lsTempStr2 + HexToBinChart(Mid(lsTempStr1, liCounter, 1))
            Next

            BinNum = lsTempStr2

        End Get
        Set(ByVal Value As String)
            Dim liCounter, liStrLength As Integer
            ' A Long holds the sum because a full 32-bit pattern can reach 4294967295 before the
            ' range check folds it.
            Dim liTemInt As Long
            liStrLength = Len(Value)
            liTemInt = 0
            ' Rightmost character has weight 2^0; "101" gives 1*4 + 0*2 + 1*1 = 5. An empty string
            ' leaves 0. A 32nd bit set gives the negative number, as the getter writes it.
            For liCounter = liStrLength To 1 Step -1
                liTemInt = liTemInt + CInt(Mid(Value, liCounter, 1)) * (2 ^ (liStrLength - liCounter))
            Next
            ' Subtracting 2^32 turns the unsigned sum into the matching signed value, so
            ' 4294967295 becomes -1.
            If liTemInt > Integer.MaxValue Then liTemInt = liTemInt - 4294967296
            mlNumber = liTemInt
        End Set
    End Property

    Public Property HexNum() As String
        Get
            ' Hex writes uppercase digits without leading zeros, so 31 gives "1F", while a
            ' negative value always gives eight digits.
            HexNum = Hex(mlNumber)
        End Get
        Set(ByVal Value As String)
            Dim liCounter, liStrLength As Integer
            Dim liTemInt As Long
            liStrLength = Len(Value)
            liTemInt = 0
            ' Same right-to-left walk with powers of 16; "1F" gives 15*1 + 1*16 = 31. Lowercase
            ' works because the chart upper-cases. A top digit of 8 or more in eight digits gives
            ' the negative number, as the getter writes it: "FFFFFFFF" gives -1.
            For liCounter = liStrLength To 1 Step -1
                liTemInt = liTemInt + HexToDecChart(Mid(Value, liCounter, 1)) * (16 ^ (liStrLength - liCounter))
            Next
            If liTemInt > Integer.MaxValue Then liTemInt = liTemInt - 4294967296
            mlNumber = liTemInt
        End Set
    End Property

    ''' <summary>
    ''' Maps one hex digit, in either case, to its four-bit string. The BinNum getter only passes
    ''' characters produced by Hex, and each of those has a case.
    ''' </summary>
    Private Function HexToBinChart(ByRef HexCode As String) As String
        Select Case UCase(HexCode)
            Case "0"
                HexToBinChart = "0000"
            Case "1"
                HexToBinChart = "0001"
            Case "2"
                HexToBinChart = "0010"
            Case "3"
                HexToBinChart = "0011"
            Case "4"
                HexToBinChart = "0100"
            Case "5"
                HexToBinChart = "0101"
            Case "6"
                HexToBinChart = "0110"
            Case "7"
                HexToBinChart = "0111"
            Case "8"
                HexToBinChart = "1000"
            Case "9"
                HexToBinChart = "1001"
            Case "A"
                HexToBinChart = "1010"
            Case "B"
                HexToBinChart = "1011"
            Case "C"
                HexToBinChart = "1100"
            Case "D"
                HexToBinChart = "1101"
            Case "E"
                HexToBinChart = "1110"
            Case "F"
                HexToBinChart = "1111"
            Case Else       'Should'nt  go here
                HexToBinChart = "0000"
        End Select
    End Function

    ''' <summary>
    ''' Gives a hex digit's value, in either case, for the HexNum setter. A character outside 0-9
    ''' and A-F matches no case, so the function returns Integer's default of 0.
    ''' </summary>
    Private Function HexToDecChart(ByRef HexCode As String) As Integer

        Select Case UCase(HexCode)
            Case "0"
                HexToDecChart = 0
            Case "1"
                HexToDecChart = 1
            Case "2"
                HexToDecChart = 2
            Case "3"
                HexToDecChart = 3
            Case "4"
                HexToDecChart = 4
            Case "5"
                HexToDecChart = 5
            Case "6"
                HexToDecChart = 6
            Case "7"
                HexToDecChart = 7
            Case "8"
                HexToDecChart = 8
            Case "9"
                HexToDecChart = 9
            Case "A"
                HexToDecChart = 10
            Case "B"
                HexToDecChart = 11
            Case "C"
                HexToDecChart = 12
            Case "D"
                HexToDecChart = 13
            Case "E"
                HexToDecChart = 14
            Case "F"
                HexToDecChart = 15
        End Select

    End Function

End Class
