' Packs a month, day and four-digit year into one 32-bit value and writes it to the radio as the
' date of programming. The value goes into the outBuf image at Com_Ram_u32dop and is also sent as
' a "*72" command. UpdateDOP takes the date from the system clock. btnSetDOP_Click takes it from
' the three text boxes and then also sends "*04". Both show the date on the summary label.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
#Region "NEW 1.0.2.0"

    Sub UpdateDOP()
        'update Date of programming
        Dim yy2, yy1, yy0, temp As Integer
        Dim temp2 As Double
        Dim DateStr As String

        ' DateString is MM-dd-yyyy, so characters 1–2 give the month, 4–5 the day and 7–10 the
        ' year.
        mo = Val(Mid(DateString, 1, 2))
        day = Val(Mid(DateString, 4, 2))
        year = Val(Mid(DateString, 7, 4))

        lblSUM_DateLastProgrammed.Text = mo & "/" & day & "/" & year

        'mo 1-12
        'day 1-31
        temp2 = mo * 1000000
        temp2 = temp2 + (day * 10000)
        temp2 = temp2 + (year)

        ' Worked example: 3/15/2024 packs to 3,152,024. Dividing by 2^24, 2^16 and 2^8 gives the
        ' bytes 0, 48, 24 and 152. They are stored low byte first at offsets 0 to 3 and sent in
        ' that same order. With month ≤ 12, day ≤ 31 and year ≤ 9999 the value stays under 2^24,
        ' so the top byte is zero.
        yy2 = Fix(temp2 / 2 ^ 24)
        yy1 = Fix((temp2 - (yy2 * 2 ^ 24)) / 2 ^ 16)
        temp = Fix((temp2 - (yy2 * 2 ^ 24) - (yy1 * 2 ^ 16)) / 2 ^ 8)
        yy0 = Fix(temp2 - (yy2 * 2 ^ 24) - (yy1 * 2 ^ 16) - (temp * 2 ^ 8))

        outBuf(Com_Ram_u32dop + 3) = CByte(yy2)
        outBuf(Com_Ram_u32dop + 2) = CByte(yy1)
        outBuf(Com_Ram_u32dop + 1) = CByte(temp)
        outBuf(Com_Ram_u32dop + 0) = CByte(yy0)

        DateStr = "*72" & formattedHexint(CInt(yy0), 2) & formattedHexint(CInt(temp), 2) & _
                formattedHexint(CInt(yy1), 2) & formattedHexint(CInt(yy2), 2)
        SendCmd(DateStr & vbCr, 12, 1)

    End Sub


    Private Sub btnSetDOP_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSetDOP.Click
        Dim yy2, yy1, yy0, temp As Integer
        Dim temp2 As Double
        Dim DateStr As String

        day = Val(rtbDOPday.Text)
        mo = Val(rtbDOPmo.Text)
        year = Val(rtbDOPyear.Text)

        lblSUM_DateLastProgrammed.Text = mo & "/" & day & "/" & year

        'mo 1-12
        'day 1-31
        temp2 = (mo * 1000000)
        temp2 = temp2 + (day * 10000)
        temp2 = temp2 + (year)

        ' This is the same byte split as UpdateDOP. CByte raises OverflowException if typed values
        ' push any part outside 0 to 255.
        yy2 = Fix(temp2 / (2 ^ 24))
        yy1 = Fix((temp2 - (yy2 * (2 ^ 24))) / (2 ^ 16))
        temp = Fix((temp2 - (yy2 * (2 ^ 24)) - (yy1 * (2 ^ 16))) / (2 ^ 8))
        yy0 = Fix(temp2 - (yy2 * (2 ^ 24)) - (yy1 * (2 ^ 16)) - (temp * (2 ^ 8)))


        outBuf(Com_Ram_u32dop + 3) = CByte(yy2)
        outBuf(Com_Ram_u32dop + 2) = CByte(yy1)
        outBuf(Com_Ram_u32dop + 1) = CByte(temp)
        outBuf(Com_Ram_u32dop + 0) = CByte(yy0)

        DateStr = "*72" & formattedHexint(CInt(yy0), 2) & formattedHexint(CInt(temp), 2) & _
                formattedHexint(CInt(yy1), 2) & formattedHexint(CInt(yy2), 2)
        SendCmd(DateStr & vbCr, 1, 1)

        SendCmd("*04" & vbCr, 1, 1)
        Me.Cursor = Cursors.Default
    End Sub

#End Region
End Class
