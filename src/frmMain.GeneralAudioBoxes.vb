' Edits radio settings through rich text boxes and paired horizontal scroll bars, sends each
' committed value to the device, and mirrors it into currAlignmentData and the ChangesMade bit
' flags. The form-level OldValue and MyLength fields are shared by all the boxes. Enter handlers
' snapshot the text into OldValue, and rtb_KeyDown saves MaxLength into MyLength before KeyPress
' runs. KeyPress filters characters, reverts on Escape and commits on Enter, restoring MaxLength
' from MyLength. Leave handlers put back OldValue, so typing that was never committed is
' discarded. Scroll handlers commit at once and move focus to the matching text box.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Space is swallowed, Escape reverts, Backspace passes through untouched, and Enter commits.
    ''' Every other character is dropped unless it is a digit or a dot.
    ''' </summary>
    Private Sub rtbTXTimeOut_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXTimeOut.KeyPress


        Select Case e.KeyChar
            Case " "
                e.KeyChar = ""
            Case Chr(27) 'cancel changes
                e.KeyChar = ""
                ' OldValue was captured by rtb_Enter when the box gained focus, so Escape undoes
                ' everything typed since then.
                rtbTXTimeOut.Text = OldValue
            Case vbBack
                Exit Sub
            Case vbCr
                e.KeyChar = ""
                ' Undoes the temporary MaxLength that rtb_KeyDown set when Return went down.
                sender.MaxLength = MyLength
                e.Handled = True
                ' A zero or empty entry switches the timer off through the rbTXTimerOff radio
                ' button and blanks the box; nothing is sent to the device on this path.
                If Val(rtbTXTimeOut.Text) = 0 Or (rtbTXTimeOut.Text = "") Then
                    rbTXTimerOff.Checked = True
                    rtbTXTimeOut.Text = ""
                Else
                    ' An out-of-range entry is replaced with the last committed value and fully
                    ' reselected, so the user can type over it.
                    If CompareMinMaxRTB(rtbTXTimeOut) = False Then
                        rtbTXTimeOut.Text = OldValue
                        rtbTXTimeOut.Focus()
                        rtbTXTimeOut.Select(0, (rtbTXTimeOut.Text).Length)
                        rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center
                    Else
                        TX_TimeOut = rtbTXTimeOut.Text
                        ' Updating OldValue here means a later Leave or Escape keeps the newly
                        ' committed value rather than the earlier one.
                        OldValue = CStr(TX_TimeOut)
                        Cursor = Cursors.WaitCursor
                        ' The write command is "*02", then the 4-digit hex address Com_EETXTOUT,
                        ' then the value formatted by formattedHex to two characters, then "00"
                        ' and a carriage return.
                        Call SendCmd("*02" & formattedHexint(Com_EETXTOUT, 4) & formattedHex(rtbTXTimeOut.Text, 2) + "00" + vbCr, 1, 1)
                        Cursor = Cursors.Default
                        ' Bit 4 of ChangesMade marks the TX timeout as modified; other settings in
                        ' this file use 8, 16 and 512.
                        ChangesMade = ChangesMade Or 4
                    End If
                End If
            Case Else
                If InStr("0123456789.", e.KeyChar) <= 0 Then
                    e.KeyChar = ""
                End If
        End Select
    End Sub

    Private Sub rtbTXTimeOut_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXTimeOut.Leave

        ' Calling Focus inside Leave keeps the user in the box until its contents pass the range
        ' check.
        If CompareMinMaxRTB(rtbTXTimeOut) = False Then
            rtbTXTimeOut.Text = OldValue
            rtbTXTimeOut.Focus()
            rtbTXTimeOut.Select(0, (rtbTXTimeOut.Text).Length)
        End If
    End Sub

    ''' <summary>
    ''' Snapshots the length limit and the text of every listed box when it gains focus, so Escape
    ''' and failed validation can restore them.
    ''' </summary>
    Private Sub rtb_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCustID.Enter, rtbRX_RAN_2.Enter, rtbRX_Group_2.Enter, rtbTX_RAN_2.Enter, rtbDestID_2.Enter, _
                                                                          rtbGenUnitID.Enter, rtbRX_RAN_1.Enter, rtbRX_Group_1.Enter, rtbTX_RAN_1.Enter, rtbDestID_1.Enter, _
                                                                          rtbRX_RAN_4.Enter, rtbRX_Group_4.Enter, rtbTX_RAN_4.Enter, rtbDestID_4.Enter, _
                                                                          rtbRX_RAN_3.Enter, rtbRX_Group_3.Enter, rtbTX_RAN_3.Enter, rtbDestID_3.Enter, _
                                                                          rtbKeyTag.Enter, rtbTXFreq.Enter
        MyLength = CInt(sender.MaxLength)
        OldValue = CStr(sender.Text)
    End Sub


    ''' <summary>
    ''' KeyDown fires before KeyPress for the same key, so MyLength is always refreshed before the
    ''' KeyPress handlers read it.
    ''' </summary>
    Private Sub rtb_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbRXFreq_1.KeyDown, rtbRXFreq_2.KeyDown, rtbRXFreq_3.KeyDown, rtbRXFreq_4.KeyDown, _
                                                                          rtbTXFreq_1.KeyDown, rtbTXFreq_2.KeyDown, rtbTXFreq_3.KeyDown, rtbTXFreq_4.KeyDown, _
                                                                          rtbCustID.KeyDown, rtbTXTimeOut.KeyDown, rtbCOMNHIPWR.KeyDown, _
                                                                          rtbRX_RAN_2.KeyDown, rtbRX_Group_2.KeyDown, rtbTX_RAN_2.KeyDown, rtbDestID_2.KeyDown, rtbGenUnitID.KeyDown, _
                                                                          rtbRX_RAN_1.KeyDown, rtbRX_Group_1.KeyDown, rtbTX_RAN_1.KeyDown, rtbDestID_1.KeyDown, _
                                                                          rtbRX_RAN_4.KeyDown, rtbRX_Group_4.KeyDown, rtbTX_RAN_4.KeyDown, rtbDestID_4.KeyDown, _
                                                                          rtbRX_RAN_3.KeyDown, rtbRX_Group_3.KeyDown, rtbTX_RAN_3.KeyDown, rtbDestID_3.KeyDown, _
                                                                          rtbKeyTag.KeyDown, hsNXDNgain.KeyDown, rtbNXDNGain.KeyDown, hsAnalogGain.KeyDown, rtbAnalogGain.KeyDown, _
                                                                          rtbRXGN.KeyDown, rtbLoSqSet.KeyDown, rtbHiSq.KeyDown, _
                                                                          rtbDevACh1.KeyDown, rtbABALH.KeyDown, rtbADEVH.KeyDown, rtbADEVL.KeyDown, rtbABALL.KeyDown, _
                                                                          rtbTXFreq.KeyDown, rtbCD_CAL_LOW.KeyDown, rtbCD_CAL_HI.KeyDown
        ' Some senders, such as the hs scroll bars, are not text boxes, and the late-bound
        ' MaxLength read throws for them; MyLength then falls back to 0.
        Try : MyLength = sender.MaxLength : Catch : MyLength = 0 : End Try
        ' Capping MaxLength at the current length on Return stops the box from taking the newline
        ' as added text; the KeyPress handler later restores MyLength.
        If e.KeyCode = Keys.Return AndAlso TypeOf sender Is TextBoxBase Then sender.MaxLength = sender.TextLength
    End Sub

    Private Sub rtb_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbKeyTag.KeyPress
        Dim ks, data As String, temp As String
        data = ""
        ks = ""
        temp = ""
        ' Only rtbKeyTag is wired to this handler. Its Enter path validates the tag, pushes it to
        ' the grid, the preference array and the serial port, then refreshes DLP data.
        If sender.name = rtbKeyTag.Name Then
            Select Case e.KeyChar
                Case vbBack
                Case Chr(27) 'cancel changes
                    sender.text = OldValue
                Case vbCr
                    If CompareMinMaxRTB(sender) = True Then 'send Key data
                        Cursor = Cursors.WaitCursor
                        'set handled so that beep does not sound
                        e.Handled = True
                        ' A box that holds only a line break is treated as cleared and gets "0".
                        If sender.text = vbCr Or sender.text = vbLf Then
                            'if the user empties the entry put a zero in the textbox
                            sender.text = "0"
                        End If
                        e.KeyChar = ""
                        sender.MaxLength = MyLength
                        OldValue = sender.text
                        ' RTS is raised for 500 ms and then dropped for another 500 ms before the
                        ' key record is written straight to the port, bypassing SendCmd.
                        SerialPort1.RtsEnable = True
                        System.Threading.Thread.Sleep(500)
                        SerialPort1.RtsEnable = False
                        System.Threading.Thread.Sleep(500)
                        dgvKeyData.Rows.Item(KeyIndex).Cells(2).Value = rtbKeyTag.Text
                        ' The grid row is KeyIndex, but the array slot is shifted by one and wraps
                        ' at 64. For example, KeyIndex 0 goes to slot 1 and KeyIndex 63 goes to
                        ' slot 0.
                        RadioData.NXDNPrefs.chTXkeyDLP((KeyIndex + 1) Mod 64) = dgvKeyData.Rows.Item(KeyIndex).Cells(2).Value

                        ' Builds "*52", the tag padded to its last 10 digits, "k", the key number
                        ' KeyIndex+1 as two digits, and CR. For example, tag 123 with KeyIndex 4
                        ' gives "*520000000123k05". Tags longer than 10 digits lose their leading
                        ' digits.
                        data = "*52" & ("0000000000" & rtbKeyTag.Text).Substring(Len((("0000000000" & rtbKeyTag.Text))) - 10, 10) & "k" & _
                        ("00" & LTrim(Str(KeyIndex + 1))).Substring(Len(("00" & LTrim(Str(KeyIndex + 1)))) - 2, 2) & Chr(13)
                        SerialPort1.Write(data)
                        ' Gives the device 100 ms to take the write before UpdateDLP runs.
                        System.Threading.Thread.Sleep(100)
                        Call UpdateDLP()
                        Cursor = Cursors.Default
                    Else
                        ' On a failed range check the Enter key is suppressed and the text
                        ' reverts, so nothing is sent.
                        e.Handled = True
                        sender.MaxLength = MyLength
                        sender.text = OldValue
                    End If

                Case Else
                    ' Only digits are accepted; Backspace, Escape and Enter were already handled
                    ' by the cases above.
                    If Char.IsDigit(e.KeyChar) = False Then
                        e.Handled = True
                    End If
            End Select
            sender.SelectionAlignment = HorizontalAlignment.Center
        Else
            ' Same key filtering as the tag path, but Enter commits by calling rtb_Leave directly
            ' instead of sending anything here.
            Select Case e.KeyChar
                Case vbBack
                Case Chr(27) 'cancel changes
                    sender.text = OldValue
                Case vbCr
                    'set handled so that beep does not sound
                    e.Handled = True
                    If sender.text = vbCr Or sender.text = vbLf Then
                        'if the user empties the entry put a zero in the textbox
                        sender.text = "0"
                    End If
                    e.KeyChar = ""
                    sender.MaxLength = MyLength
                    rtb_Leave(sender, New System.EventArgs())
                Case Else
                    If Char.IsDigit(e.KeyChar) = False Then
                        e.Handled = True
                    End If
            End Select
            sender.SelectionAlignment = HorizontalAlignment.Center
        End If
    End Sub

    Private Sub rtbCOMNHIPWR_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCOMNHIPWR.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbCOMNHIPWR_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCOMNHIPWR.KeyPress
        ' Work happens only when EnterKeypress returns True and the key is Enter; other keys are
        ' left to EnterKeypress.
        If EnterKeypress(rtbCOMNHIPWR, e) = True Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                ' The box holds a decimal figure and the scroll bar holds hundredths, so "2.5"
                ' sets the bar to 250. Setting Value in code does not raise Scroll, so the value
                ' is not sent twice.
                hsCOMNHIPWR.Value = rtbCOMNHIPWR.Text * 100
                Cursor = Cursors.WaitCursor
                OldValue = rtbCOMNHIPWR.Text
                UpdateCOMNHIPWR()
                ChangesMade = ChangesMade Or 512
                ' The table is reloaded after UpdateCOMNHIPWR, so it reflects the values just
                ' written.
                LoadHiPowerTable()
                Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub rtbCOMNHIPWR_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCOMNHIPWR.Leave
        ' OldValue changes only on commit, so leaving the box throws away any uncommitted typing.
        If rtbCOMNHIPWR.Text <> OldValue Then rtbCOMNHIPWR.Text = OldValue
        rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsCOMNHIPWR_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsCOMNHIPWR.Enter
        OldValue = rtbCOMNHIPWR.Text
    End Sub

    Private Sub hsCOMNHIPWR_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsCOMNHIPWR.Scroll
        If rtbCOMNHIPWR.Focused = False Then rtbCOMNHIPWR.Focus()
        If e.NewValue = e.OldValue Then
            'Don't update
        Else
            ' Converts the bar's hundredths back to the displayed figure rounded to one decimal;
            ' for example, 250 shows as "2.5".
            rtbCOMNHIPWR.Text = CStr(Math.Round((e.NewValue / 100), 1))
            rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbCOMNHIPWR.Text
            Cursor = Cursors.WaitCursor
            UpdateCOMNHIPWR()
            ChangesMade = ChangesMade Or 512
            LoadHiPowerTable()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the common high power (text times 100) as a byte-swapped word to RAM. It then sends a
    ''' "*17" table entry for indexes 0 to 3 and a final "*17" with no index. The value is also
    ''' stored in currAlignmentData.
    ''' </summary>
    Private Sub UpdateCOMNHIPWR()
        Dim HEXSTRIngHI As String
        Dim IntHi As Short
        Dim HiPower As Integer
        Dim CommHi As String
        HEXSTRIngHI = HexFormat(CInt(rtbCOMNHIPWR.Text * 100), "0000")
        ' These two Mid calls swap the byte pairs of the 4-digit hex string; for example, "01F4"
        ' becomes "F401".
        CommHi = Mid(HEXSTRIngHI, Len(HEXSTRIngHI) - 1, 2)
        CommHi = CommHi + Mid(HEXSTRIngHI, Len(HEXSTRIngHI) - 3, 2)

        Call SendCmd("*02" & formattedHexint(Com_Ram_u16CommonPwrHigh, 4) & CommHi & vbCr, 1, 1)

        CommHi = formattedString((rtbCOMNHIPWR.Text * 100), 4)
        'Send hi power table
        For IntHi = 0 To 3
            ' The loop counter is appended as a single digit, so the entries sent end in 0, 1, 2
            ' and 3.
            Call SendCmd("*17" & CommHi & IntHi & vbCr, 2, 2)
            ' Hex characters 3 and 4 are the low byte and go to column 0; characters 1 and 2 are
            ' the high byte and go to column 1.
            currAlignmentData.PWRH(IntHi, 0) = CByte(hex2num(Mid(formattedHexint(CInt(Val(rtbCOMNHIPWR.Text) * 100), 4), 3, 2)))
            currAlignmentData.PWRH(IntHi, 1) = CByte(hex2num(Mid(formattedHexint(CInt(Val(rtbCOMNHIPWR.Text) * 100), 4), 1, 2)))
        Next
        Call SendCmd("*17" & CommHi & vbCr, 2, 2)
        HiPower = 100 * Val(rtbCOMNHIPWR.Text)

        ' COMNHIPWR uses the opposite order to PWRH: index 1 gets the low byte and index 0 the
        ' high byte. For example, 500 gives 244 and 1, because Int floors the Double result of 500
        ' / 256.
        currAlignmentData.COMNHIPWR(1) = Int(HiPower And &HFF)
        currAlignmentData.COMNHIPWR(0) = Int(HiPower / 256)


    End Sub

    Private Sub rtbRXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXGN.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbRXGN_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXGN.KeyPress
        If EnterKeypress(rtbRXGN, e) = True Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                ' The bar takes the raw typed value, and OldValue is saved before reformatting, so
                ' OldValue can differ from the displayed text (for example "07" against "7").
                hsRXGN.Value = rtbRXGN.Text
                OldValue = rtbRXGN.Text
                ' A zero is left untouched because the "###" format renders 0 as an empty string.
                If Val(rtbRXGN.Text) = 0 Then
                Else
                    rtbRXGN.Text = Format(Val(rtbRXGN.Text), "###")
                End If
                rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
                Cursor = Cursors.WaitCursor
                UpdateRXGN()
                ChangesMade = ChangesMade Or 8
                Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub rtbRXGN_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXGN.Leave
        ' Reverts using "##0" so that a stored zero displays as "0" rather than blank.
        If sender.Text <> OldValue Then sender.Text = Format(Val(OldValue), "##0")
        rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsRXGN_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsRXGN.Enter
        OldValue = rtbRXGN.Text
    End Sub

    Private Sub hsRXGN_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsRXGN.Scroll
        If rtbRXGN.Focused = False Then rtbRXGN.Focus()
        If e.NewValue = e.OldValue Then
            'Don't update
        Else
            ' The integer bar position becomes the new committed text; Val(0) goes through the
            ' branch that writes "0" explicitly.
            OldValue = e.NewValue
            If Val(e.NewValue) = 0 Then
                rtbRXGN.Text = "0"
            Else
                rtbRXGN.Text = Format(Val(e.NewValue), "###")
            End If
            rtbRXGN.SelectionAlignment = HorizontalAlignment.Center
            Cursor = Cursors.WaitCursor
            UpdateRXGN()
            ChangesMade = ChangesMade Or 8
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub UpdateRXGN()
        Dim GDstr As String
        ' Zero is sent as "000" explicitly; any other value is formatted to three characters by
        ' formattedString. CByte needs the value to lie between 0 and 255.
        If Val(rtbRXGN.Text) = 0 Then
            GDstr = "000"
        Else
            GDstr = formattedString(rtbRXGN.Text, 3)
        End If
        Call SendCmd("*10" & GDstr & vbCr, 1, 1)
        currAlignmentData.AuxOutGNArray(0, 0) = CByte(Val(rtbRXGN.Text))
        ' Both rows of AuxOutGNArray get the same gain byte.
        currAlignmentData.AuxOutGNArray(1, 0) = currAlignmentData.AuxOutGNArray(0, 0)

    End Sub

    Private Sub rtbHiSq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHiSq.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbHiSq_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbHiSq.KeyPress
        If EnterKeypress(rtbHiSq, e) = True Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                hsHiSq.Value = rtbHiSq.Text
                ' The "###.0" format forces one decimal place; for example, 5 becomes "5.0" and 0
                ' becomes ".0".
                rtbHiSq.Text = Format(Val(rtbHiSq.Text), "###.0")
                rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbHiSq.Text
                Cursor = Cursors.WaitCursor
                UpdateHiSq()
                ' HiSq and LoSqSet share bit 16 of ChangesMade.
                ChangesMade = ChangesMade Or 16
                Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub rtbHiSq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbHiSq.Leave
        If sender.text <> OldValue Then sender.text = Format(Val(OldValue), "###.0")
        rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsHiSq_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsHiSq.Enter
        OldValue = rtbHiSq.Text
    End Sub

    Private Sub hsHiSq_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsHiSq.Scroll
        If rtbHiSq.Focused = False Then rtbHiSq.Focus()
        If e.NewValue = e.OldValue Then
            'Don't update
        Else
            ' Bar positions are whole numbers, so dragging only yields values such as "12.0".
            rtbHiSq.Text = Format(e.NewValue, "###.0")
            rtbHiSq.SelectionAlignment = HorizontalAlignment.Center
            OldValue = Format(e.NewValue, "###.0")
            Cursor = Cursors.WaitCursor
            UpdateHiSq()
            ChangesMade = ChangesMade Or 16
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub UpdateHiSq()
        Dim i As Integer
        Dim HiSqStr As String
        Dim ValueUS As Integer
        HiSqStr = formattedString(CStr(Math.Abs(Val(rtbHiSq.Text))), 4)
        ' The command sends the absolute value in tenths after "*11", so the sign is not carried;
        ' for example, -12.5 is sent as 125.
        Call SendCmd("*11" & formattedString(CStr(Math.Abs(Val(rtbHiSq.Text) * 10)), 4) & vbCr, 1, 1)

        ' Adding 65536 turns a negative value in tenths into its 16-bit two's complement. For
        ' example, -12.5 gives 65411, which splits into high byte 255 and low byte 131. A value of
        ' 12.5 gives 65661, which splits into high byte 0 and low byte 125.
        ValueUS = 65536 + (rtbHiSq.Text * 10)
        For i = 0 To 1
            ' Column 1 gets the high byte and column 0 the low byte, in both rows.
            currAlignmentData.CarDetOnSet(i, 1) = Int(ValueUS / 256) And 255
            currAlignmentData.CarDetOnSet(i, 0) = Int(ValueUS And 255)
        Next i
    End Sub

    Private Sub rtbLoSqSet_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbLoSqSet.Enter
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Same commit flow as rtbHiSq, with the low-squelch value sent through UpdateLoSqSet.
    ''' </summary>
    Private Sub rtbLoSqSet_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbLoSqSet.KeyPress
        If EnterKeypress(rtbLoSqSet, e) = True Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ""
                sender.MaxLength = MyLength
                hsLoSqSet.Value = rtbLoSqSet.Text
                rtbLoSqSet.Text = Format(Val(rtbLoSqSet.Text), "###.0")
                rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
                OldValue = rtbLoSqSet.Text
                Cursor = Cursors.WaitCursor
                UpdateLoSqSet()
                ChangesMade = ChangesMade Or 16
                Cursor = Cursors.Default
            End If
        End If
    End Sub

    Private Sub rtbLoSqSet_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbLoSqSet.Leave
        If sender.text <> OldValue Then sender.text = Format(Val(OldValue), "###.0")
        rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub hsLoSqSet_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsLoSqSet.Enter
        OldValue = rtbLoSqSet.Text
    End Sub

    ''' <summary>
    ''' Mirrors hsHiSq_Scroll: a whole-number bar position is shown with one decimal, stored as
    ''' OldValue and sent at once.
    ''' </summary>
    Private Sub hsLoSqSet_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsLoSqSet.Scroll
        If rtbLoSqSet.Focused = False Then rtbLoSqSet.Focus()
        If e.NewValue = e.OldValue Then
            'Don't update
        Else
            rtbLoSqSet.Text = Format(e.NewValue, "###.0")
            rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center
            OldValue = Format(e.NewValue, "###.0")
            Cursor = Cursors.WaitCursor
            UpdateLoSqSet()
            ChangesMade = ChangesMade Or 16
            Cursor = Cursors.Default
        End If
    End Sub

End Class
