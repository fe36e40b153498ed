' Converts integers to fixed-width hexadecimal text, pads strings to a length, and parses hex
' strings back to numbers; each function stands alone with no shared state.
Option Strict Off
Option Explicit On


Module TuningComm
    Public Function HexFormat(RawValue As Integer, Style As String) As String
        Dim ob As String

        ob = Hex(RawValue)

        ' Short hex is padded with the front of Style, so 26 with "0000" gives "001A"; longer hex
        ' keeps only its rightmost Len(Style) characters.
        If Len(ob) < Len(Style) Then
            HexFormat = Left$(Style, Len(Style) - Len(ob)) & ob
        Else
            HexFormat = Right$(ob, Len(Style))
        End If

    End Function
    Public Function formattedHex(dataIn As Byte, Optional length As Byte = 2) As String
        Dim a As String

        a = Hex(dataIn)
        ' Only pads with leading zeros and never truncates, so 10 gives "0A".
        Do While Len(a) < length
            a = "0" & a
        Loop

        Return a
    End Function
    Public Function formattedHexint(dataIn As Integer, Optional length As Byte = 2) As String
        Dim a As String

        a = Hex(dataIn)
        Do While Len(a) < length
            a = "0" & a
        Loop

        Return a
    End Function
    Public Function formattedString(dataIn As String, length As Byte) As String
        Dim i As String

        i = dataIn
        Do While Len(i) < length
            i = "0" & i
        Loop

        formattedString = i

    End Function
    Public Function formattedString2(dataIn As String, length As Byte) As String
        Dim i As String

        i = dataIn
        Do While Len(i) < length
            ' Pads on the right, so "12" with length 4 becomes "1200".
            i = i & "0"
        Loop

        formattedString2 = i

    End Function
    Public Function hex2num(hexn As String) As Integer
        Dim i As Short

        On Error Resume Next
        If hexn = "" Then
            hex2num = 0
            Exit Function
        End If
        For i = 1 To Len(hexn)
            ' Only uppercase hex digits pass; lowercase or any other character returns 0.
            If InStr("0123456789ABCDEF", Mid$(hexn, i, 1)) = 0 Then
                hex2num = 0
                Exit Function
            End If
        Next i
        ' Input over eight digits overflows, and On Error Resume Next leaves the result 0.
        hex2num = Integer.Parse(hexn, Globalization.NumberStyles.HexNumber)
    End Function
    Public Function hex2numDbl(hexn As String) As Double

        On Error Resume Next
        If hexn = "" Then
            hex2numDbl = 0
            Exit Function
        End If
        ' Skips the digit check, and the Integer result widens, so "FFFFFFFF" gives -1.
        hex2numDbl = Integer.Parse(hexn, Globalization.NumberStyles.HexNumber)
    End Function

End Module
