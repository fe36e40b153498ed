' Validates and writes NXDN RAN and group-voice values that the user types into rich text boxes on
' the main form, sending each accepted value to the radio over the serial link. All three KeyPress
' handlers follow the same path. Space is swallowed, Escape restores the form-level OldValue, and
' Backspace and digits pass through. Enter validates the text with CompareMinMaxRTB, stores the
' number in the matching types.RadioData.NXDNPrefs array slot, and sends it with SendChar as a
' "*02" command: a 4-digit address, a 2-digit data byte and a carriage return. OldValue, MyLength
' and the ChangesMade bit flags are shared with the rest of frmMain.
Imports OBVOMEX.TuningComm
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Captions & Forecolors"

#Region "NXDN"
    ''' <summary>
    ''' One handler serves the four receive RAN boxes, and sender.Name picks which array slot and
    ''' RAM address are written. sender is typed Object, so its Text, Name and Focus members are
    ''' resolved late, at run time.
    ''' </summary>
    Private Sub rtb_Rx_RAN_KeyPress(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles rtbRX_RAN_1.KeyPress, _
            rtbRX_RAN_2.KeyPress, _
            rtbRX_RAN_3.KeyPress, _
            rtbRX_RAN_4.KeyPress
        Dim Value As Integer
        Dim Address As Integer

        ' Setting KeyChar to the null character means the box inserts nothing, so spaces can never
        ' get into the numeric text.
        If e.KeyChar = Chr(Keys.Space) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        ' Escape puts back OldValue, the last accepted value shared at form level, so an edit in
        ' progress is discarded without touching the radio.
        If e.KeyChar = Chr(Keys.Escape) Then
            'return to original value
            e.KeyChar = Chr(0)
            sender.Text = OldValue
            sender.SelectionAlignment = HorizontalAlignment.Center
        Else
            ' Backspace skips this whole block and is left to the box's normal editing.
            If e.KeyChar <> Chr(Keys.Back) Then
                If e.KeyChar = Chr(Keys.Enter) Then
                    e.KeyChar = Chr(0)
                    ' The box's length limit is set from the shared MyLength before the value is
                    ' checked.
                    sender.MaxLength = MyLength

                    ' If CompareMinMaxRTB rejects the text, the old value is restored and selected
                    ' so the user can retype it, and nothing is sent.
                    If Not CompareMinMaxRTB(sender) Then
                        sender.Text = OldValue
                        sender.Focus()
                        sender.SelectionAlignment = HorizontalAlignment.Center
                        sender.SelectAll()
                    Else
                        ' Converting to Integer and back normalizes the text, for example "007"
                        ' becomes "7". The normalized text then becomes the new OldValue.
                        Value = CInt(sender.Text)
                        sender.Text = CStr(Value)
                        OldValue = sender.text
                        sender.SelectionAlignment = HorizontalAlignment.Center
                        ' The wait cursor stays up for the duration of the blocking serial send
                        ' below.
                        Cursor = Cursors.WaitCursor

                        'set the address offset
                        Select Case sender.name
                            ' Each RAN entry takes an 8-byte stride in radio RAM, so box n maps to
                            ' Com_Ram_RXRAN + 8*(n-1) and to array index n-1. For example,
                            ' rtbRX_RAN_3 gives offset 16 and index 2.
                            Case "rtbRX_RAN_1"
                                Address = Com_Ram_RXRAN + 0
                                types.RadioData.NXDNPrefs.RXRAN(0) = CInt(sender.Text)
                            Case "rtbRX_RAN_2"
                                Address = Com_Ram_RXRAN + 8
                                types.RadioData.NXDNPrefs.RXRAN(1) = CInt(sender.Text)
                            Case "rtbRX_RAN_3"
                                Address = Com_Ram_RXRAN + 16
                                types.RadioData.NXDNPrefs.RXRAN(2) = CInt(sender.Text)
                            Case "rtbRX_RAN_4"
                                Address = Com_Ram_RXRAN + 24
                                types.RadioData.NXDNPrefs.RXRAN(3) = CInt(sender.Text)
                        End Select

                        'only altered the rx_ran values. Tx_ran will remain the same.
                        ' send the rx_ran data
                        SendChar("*02" & formattedHexint(Address, 4) & _
                                formattedHex(CByte(sender.Text), 2) & vbCr, 300, 1)

                        ' CByte in the send above raises an error for text above 255, so a RAN
                        ' value has to fit in one byte.
                        Cursor = Cursors.Default

                        ' Bit 2048 of ChangesMade records that NXDN settings were changed, while
                        ' the OR leaves any other flags already set. All three handlers in this
                        ' file set the same bit.
                        ChangesMade = ChangesMade Or 2048
                    End If
                    ' If Enter left the box empty while an earlier value exists, that value is
                    ' shown again rather than leaving a blank field.
                    If sender.Text = "" And OldValue <> "" Then
                        sender.Text = OldValue
                        sender.focus()
                    End If
                Else
                    ' Digits are allowed and the text is re-centred. Any other key is marked
                    ' Handled, so the box ignores it.
                    If Char.IsDigit(e.KeyChar) Then
                        sender.SelectionAlignment = HorizontalAlignment.Center
                    Else
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Transmit RAN handler, the same flow as the receive handler but writing to the TXRAN array
    ''' and Com_Ram_TXRAN. Only the low-level bytes differ: one data byte per entry at an 8-byte
    ''' stride.
    ''' </summary>
    Private Sub rtb_Tx_RAN_KeyPress(ByVal sender As Object, _
                             ByVal e As System.Windows.Forms.KeyPressEventArgs) _
            Handles rtbTX_RAN_1.KeyPress, _
            rtbTX_RAN_2.KeyPress, _
            rtbTX_RAN_3.KeyPress, _
            rtbTX_RAN_4.KeyPress
        ' The name is read once here and reused by the Select Case below.
        Dim Name As String = sender.name
        Dim Value As Integer
        Dim Address As Integer

        If e.KeyChar = Chr(Keys.Space) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        If e.KeyChar = Chr(Keys.Escape) Then
            e.KeyChar = Chr(0)
            sender.Text = OldValue
            sender.SelectionAlignment = HorizontalAlignment.Center
        Else
            If e.KeyChar <> Chr(Keys.Back) Then
                If e.KeyChar = Chr(Keys.Enter) Then
                    e.KeyChar = Chr(0)
                    sender.MaxLength = MyLength

                    ' Validation failure restores OldValue and reselects the text, and no command
                    ' is sent.
                    If Not CompareMinMaxRTB(sender) Then
                        sender.Text = OldValue
                        sender.Focus()
                        sender.SelectionAlignment = HorizontalAlignment.Center
                        sender.SelectAll()
                    Else
                        Value = CInt(sender.Text)
                        sender.Text = CStr(Value)
                        OldValue = sender.text
                        sender.SelectionAlignment = HorizontalAlignment.Center
                        Cursor = Cursors.WaitCursor

                        'set the address offset
                        Select Case Name
                            ' The offset is 8*(n-1) from Com_Ram_TXRAN and the array index is n-1.
                            ' For example, rtbTX_RAN_2 gives offset 8 and TXRAN(1).
                            Case "rtbTX_RAN_1"
                                Address = Com_Ram_TXRAN + 0
                                types.RadioData.NXDNPrefs.TXRAN(0) = CInt(sender.Text)
                            Case "rtbTX_RAN_2"
                                Address = Com_Ram_TXRAN + 8
                                types.RadioData.NXDNPrefs.TXRAN(1) = CInt(sender.Text)
                            Case "rtbTX_RAN_3"
                                Address = Com_Ram_TXRAN + 16
                                types.RadioData.NXDNPrefs.TXRAN(2) = CInt(sender.Text)
                            Case "rtbTX_RAN_4"
                                Address = Com_Ram_TXRAN + 24
                                types.RadioData.NXDNPrefs.TXRAN(3) = CInt(sender.Text)
                            Case "rtbTX_RAN_5"
                                Address = Com_Ram_TXRAN + 32
                                types.RadioData.NXDNPrefs.TXRAN(4) = CInt(sender.Text)
                            Case "rtbTX_RAN_6"
                                Address = Com_Ram_TXRAN + 40
                                types.RadioData.NXDNPrefs.TXRAN(5) = CInt(sender.Text)
                            Case "rtbTX_RAN_7"
                                Address = Com_Ram_TXRAN + 48
                                types.RadioData.NXDNPrefs.TXRAN(6) = CInt(sender.Text)
                            Case "rtbTX_RAN_8"
                                Address = Com_Ram_TXRAN + 56
                                types.RadioData.NXDNPrefs.TXRAN(7) = CInt(sender.Text)
                        End Select

                        ' send the tx_ran data
                        SendChar("*02" & formattedHexint(Address, 4) & _
                                formattedHex(CByte(sender.Text), 2) & vbCr, 300, 1)

                        Cursor = Cursors.Default

                        ' Marks the same NXDN change flag as the receive RAN handler does.
                        ChangesMade = ChangesMade Or 2048
                    End If
                    If sender.Text = "" And OldValue <> "" Then
                        sender.Text = OldValue
                        sender.focus()
                    End If
                Else
                    If Char.IsDigit(e.KeyChar) Then
                        sender.SelectionAlignment = HorizontalAlignment.Center
                    Else
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Receive group-voice handler. Unlike the RAN handlers, each value is 16 bits wide, so it is
    ''' written as two single-byte "*02" commands. The high byte goes to Address + 1 and is sent
    ''' first, then the low byte goes to Address. For example, 1000 gives Int(1000/256) = 3, sent as
    ''' "03", and 1000 And 255 = 232, sent as "E8". A value above 65535 makes the high-byte CByte
    ''' conversion fail.
    ''' </summary>
    Private Sub rtbRX_Group_KeyPress(ByVal sender As Object, _
                         ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles rtbRX_Group_1.KeyPress, _
                rtbRX_Group_2.KeyPress, _
                rtbRX_Group_3.KeyPress, _
                rtbRX_Group_4.KeyPress
        Dim Value As Integer
        Dim Address As Integer

        If e.KeyChar = Chr(Keys.Space) Then
            e.KeyChar = Chr(0)
            Exit Sub
        End If

        If e.KeyChar = Chr(Keys.Escape) Then
            'return to original value
            e.KeyChar = Chr(0)
            sender.Text = OldValue
            sender.SelectionAlignment = HorizontalAlignment.Center
        Else
            If e.KeyChar <> Chr(Keys.Back) Then
                If e.KeyChar = Chr(Keys.Enter) Then
                    e.KeyChar = Chr(0)
                    ' Enter resets the length limit from MyLength before the min/max check, as the
                    ' RAN handlers do.
                    sender.MaxLength = MyLength

                    If Not CompareMinMaxRTB(sender) Then
                        sender.Text = OldValue
                        sender.Focus()
                        sender.SelectionAlignment = HorizontalAlignment.Center
                        sender.SelectAll()
                    Else
                        ' The integer round-trip strips leading zeros before the number is stored
                        ' and split into bytes.
                        Value = CInt(sender.Text)
                        sender.Text = CStr(Value)
                        OldValue = sender.text
                        sender.SelectionAlignment = HorizontalAlignment.Center
                        Cursor = Cursors.WaitCursor

                        'set the address offset
                        Select Case sender.name
                            ' Group entries also use an 8-byte stride from Com_Ram_RXGroupVoice.
                            ' For example, rtbRX_Group_4 gives offset 24 and RXGroupVoice(3).
                            Case "rtbRX_Group_1"
                                Address = Com_Ram_RXGroupVoice + 0
                                types.RadioData.NXDNPrefs.RXGroupVoice(0) = CInt(sender.Text)
                            Case "rtbRX_Group_2"
                                Address = Com_Ram_RXGroupVoice + 8
                                types.RadioData.NXDNPrefs.RXGroupVoice(1) = CInt(sender.Text)
                            Case "rtbRX_Group_3"
                                Address = Com_Ram_RXGroupVoice + 16
                                types.RadioData.NXDNPrefs.RXGroupVoice(2) = CInt(sender.Text)
                            Case "rtbRX_Group_4"
                                Address = Com_Ram_RXGroupVoice + 24
                                types.RadioData.NXDNPrefs.RXGroupVoice(3) = CInt(sender.Text)
                            Case "rtbRX_Group_5"
                                Address = Com_Ram_RXGroupVoice + 32
                                types.RadioData.NXDNPrefs.RXGroupVoice(4) = CInt(sender.Text)
                            Case "rtbRX_Group_6"
                                Address = Com_Ram_RXGroupVoice + 40
                                types.RadioData.NXDNPrefs.RXGroupVoice(5) = CInt(sender.Text)
                            Case "rtbRX_Group_7"
                                Address = Com_Ram_RXGroupVoice + 48
                                types.RadioData.NXDNPrefs.RXGroupVoice(6) = CInt(sender.Text)
                            Case "rtbRX_Group_8"
                                Address = Com_Ram_RXGroupVoice + 56
                                types.RadioData.NXDNPrefs.RXGroupVoice(7) = CInt(sender.Text)
                        End Select
                        'send hi byte
                        'NOTE: the address is the HI byte address
                        SendChar("*02" & formattedHexint(Address + 1, 4) & formattedHex(CByte(Int(sender.Text / 256)), 2) & vbCr, 300, 1)
                        'send the lo byte
                        SendChar("*02" & formattedHexint(Address, 4) & formattedHex(CByte(sender.Text And 255), 2) & vbCr, 300, 1)

                        ' The cursor is restored only after both byte writes have been sent.
                        Cursor = Cursors.Default

                        ChangesMade = ChangesMade Or 2048
                    End If
                    ' An empty box after Enter reverts to the previous group value, if one exists.
                    If sender.Text = "" And OldValue <> "" Then
                        sender.Text = OldValue
                        sender.focus()
                    End If
                Else
                    If Char.IsDigit(e.KeyChar) Then
                        sender.SelectionAlignment = HorizontalAlignment.Center
                    Else
                        e.Handled = True
                    End If
                End If
            End If
        End If
    End Sub

#End Region

#End Region

End Class
