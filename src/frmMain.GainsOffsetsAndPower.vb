' Lets the user edit receiver frequency, RX gain and offset, transmit gain levels and steps,
' per-channel high power, and a customer ID on the main form. Each edit is written to the
' connected device with a SendCmd text command and copied into currAlignmentData. The text-box
' handlers share the form-level OldValue: Enter records the current text, a commit through Enter
' or a scrollbar refreshes it, and Leave puts it back, so typed text that was never committed is
' dropped. Most commits also set a bit in ChangesMade. Both transmit gain groups go out as one
' combined packet from UpdateTXGN, which skips a packet identical to the last one.
Option Strict Off
Option Explicit On

Imports OBVOMEX.Comm

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "RX Frequency"
    ''' <summary>
    ''' Runs when the frequency box loses focus. It clears AdjRXFreq and forces the channel selector
    ''' back to index 4.
    ''' </summary>
    Private Sub rtbRXFreq_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq.Leave

        AdjRXFreq = False '2.39
        ' Index 4 must exist in cmbSelectChan.Items, or this assignment throws before the rest
        ' runs.
        cmbSelectChan.SelectedIndex = 4 '2.39; select RF frequency which opens most of the controls
        If cmbSelectChan.SelectedIndex = 4 Then
            cmbSelectChan.Text = "Channel Controlled by Hardware" '2.39
            ' Calls the handler directly because assigning the index it already has raises no
            ' SelectedIndexChanged, and that handler's work must still run.
            cmbSelectChan_SelectedIndexChanged(cmbSelectChan, New System.EventArgs()) '2.39
        Else
            cmbSelectChan.SelectedIndex = 4 '2.39
        End If

    End Sub

    Private Sub hsRXFreq_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsRXFreq.Scroll

        'UPGRADE_WARNING: Event hsRXFreq.Change may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
        If Not AdjRXFreq Then rtbRXFreq.Focus()

        ' Scroll can fire with the position unchanged, for example at either end of the bar. This
        ' check keeps such events from resending the frequency or setting ChangesMade.
        If eventArgs.NewValue <> eventArgs.OldValue Then
            'Display new channel #
            rtbRXFreq.Text = CStr(eventArgs.NewValue)
            Me.Cursor = Cursors.WaitCursor
            UpdateRXFreq()
            ' Records the value just sent as the last committed text.
            OldValue = rtbRXFreq.Text
            rtbRXFreq.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
            'UPGRADE_WARNING: Couldn't resolve default property of object hsRXFreq.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            ChangesMade = ChangesMade Or 1024
            Me.Cursor = Cursors.Default
            ' Sets the bar from the box after UpdateRXFreq has run, so the bar matches whatever
            ' the box holds at that point. CInt throws if the box is not numeric.
            hsRXFreq.Value = CInt(rtbRXFreq.Text) '2.40
        End If

    End Sub
#End Region

#Region "RX Gain"
    ''' <summary>
    ''' The scrollbar path for RX gain. It copies the new position into rtbRX_Gain, sends it at once
    ''' and marks the change.
    ''' </summary>
    Private Sub hsRX_Gain_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsRX_Gain.Scroll

        'UPGRADE_WARNING: Event hsRX_Gain.Change may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
        If Not rtbRX_Gain.Focused Then rtbRX_Gain.Focus()

        If eventArgs.NewValue <> eventArgs.OldValue Then
            ' Must come before UpdateData_RX_Gain, because that method reads the value from this
            ' text box rather than from the bar.
            rtbRX_Gain.Text = CStr(eventArgs.NewValue)
            ' OldValue must follow the bar, because rtbRX_Gain_Leave restores OldValue. Without
            ' this, leaving the box would show the old gain even though the device already holds
            ' the new one.
            OldValue = CStr(eventArgs.NewValue)
            rtbRX_Gain.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
            'UPGRADE_WARNING: Couldn't resolve default property of object hsRX_Gain.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            Me.Cursor = Cursors.WaitCursor
            UpdateData_RX_Gain()
            ' Bit 8 is shared by the RX gain and RX offset paths.
            ChangesMade = ChangesMade Or 8
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Baseline that rtbRX_Gain_Leave restores if the user types without pressing Enter.
    ''' </summary>
    Private Sub rtbRX_Gain_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbRX_Gain.Enter
        OldValue = rtbRX_Gain.Text
    End Sub

    ''' <summary>
    ''' Typing only changes the box. The gain is committed only when EnterKeypress returns True and
    ''' the key is a carriage return.
    ''' </summary>
    Private Sub rtbRX_Gain_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles rtbRX_Gain.KeyPress

        If EnterKeypress(rtbRX_Gain, eventArgs) And eventArgs.KeyChar = vbCr Then

            ' Replacing the key with Chr(0) keeps the carriage return out of the box.
            eventArgs.KeyChar = Chr(0)

            ' eventSender is typed Object, so this MaxLength assignment is late-bound and depends
            ' on Option Strict Off.
            eventSender.MaxLength = MyLength

            'UPGRADE_WARNING: Couldn't resolve default property of object hsRX_Gain.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            hsRX_Gain.Value = CInt(rtbRX_Gain.Text)
            ' Assigning ScrollBar.Value in code does not raise Scroll, so the command is sent only
            ' once, below. Values outside the bar's Minimum to Maximum throw before anything is
            ' sent.
            OldValue = rtbRX_Gain.Text
            rtbRX_Gain.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

            Me.Cursor = Cursors.WaitCursor
            UpdateData_RX_Gain()
            ChangesMade = ChangesMade Or 8
            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Example: the box shows 20 on Enter, the user types 25 and tabs away without Enter, and the
    ''' box reverts to 20. Committed values match OldValue and stay.
    ''' </summary>
    Private Sub rtbRX_Gain_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbRX_Gain.Leave

        If Not (OldValue = eventSender.Text) Then eventSender.Text = OldValue
        eventSender.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Focusing the bar also takes the box's current text as the baseline for the next Leave.
    ''' </summary>
    Private Sub hsRX_Gain_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hsRX_Gain.Enter

        OldValue = rtbRX_Gain.Text

    End Sub

    ''' <summary>
    ''' Writes one byte to a device address with the "*02" command: the address from
    ''' Com_Ram_Data_u8rx_gain as four hex digits, the gain as two, then a carriage return. CByte
    ''' throws for text outside 0 to 255.
    ''' </summary>
    Private Sub UpdateData_RX_Gain()

        SendCmd("*02" & formattedHexint(Com_Ram_Data_u8rx_gain, 4) & formattedHex(CByte(rtbRX_Gain.Text), 2) & vbCr, 1, 1)

        ' Updated after the send, so the alignment record holds the gain last written.
        currAlignmentData.Data_RX_Gain = CByte(rtbRX_Gain.Text) 'undo

    End Sub
#End Region

#Region "RX Offset"
    ''' <summary>
    ''' Same flow as the RX gain bar, applied to rtbRX_Offset and UpdateData_RX_Offset.
    ''' </summary>
    Private Sub hsRX_Offset_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsRX_Offset.Scroll

        If Not rtbRX_Offset.Focused Then rtbRX_Offset.Focus()

        ' Skips events where the position did not move, so nothing is resent.
        If eventArgs.NewValue <> eventArgs.OldValue Then
            rtbRX_Offset.Text = CStr(eventArgs.NewValue)
            ' Keeps rtbRX_Offset_Leave from reverting the box to the value from before the scroll.
            OldValue = CStr(eventArgs.NewValue)
            rtbRX_Offset.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor
            ' Reads rtbRX_Offset.Text, which was set just above.
            UpdateData_RX_Offset()
            ChangesMade = ChangesMade Or 8
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Baseline for rtbRX_Offset_Leave.
    ''' </summary>
    Private Sub rtbRX_Offset_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbRX_Offset.Enter
        OldValue = rtbRX_Offset.Text
    End Sub

    ''' <summary>
    ''' Commits a typed offset only on Enter, in the same way as the RX gain box.
    ''' </summary>
    Private Sub rtbRX_Offset_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles rtbRX_Offset.KeyPress

        If EnterKeypress(rtbRX_Offset, eventArgs) And eventArgs.KeyChar = vbCr Then

            eventArgs.KeyChar = Chr(0)

            eventSender.MaxLength = MyLength

            'UPGRADE_WARNING: Couldn't resolve default property of object hsRX_Offset.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            hsRX_Offset.Value = CInt(rtbRX_Offset.Text)
            ' Setting the bar above raises no Scroll, so the single send happens below.
            OldValue = rtbRX_Offset.Text
            rtbRX_Offset.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

            Me.Cursor = Cursors.WaitCursor
            UpdateData_RX_Offset()
            ChangesMade = ChangesMade Or 8
            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Discards an offset that was typed but never committed with Enter.
    ''' </summary>
    Private Sub rtbRX_Offset_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbRX_Offset.Leave

        If Not (OldValue = eventSender.Text) Then eventSender.Text = OldValue
        eventSender.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

    End Sub

    Private Sub hsRX_Offset_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles hsRX_Offset.Enter

        OldValue = rtbRX_Offset.Text

    End Sub

    ''' <summary>
    ''' Same "*02" single-byte write as UpdateData_RX_Gain, aimed at the Com_Ram_Data_u8rx_offset
    ''' address.
    ''' </summary>
    Private Sub UpdateData_RX_Offset()

        SendCmd("*02" & formattedHexint(Com_Ram_Data_u8rx_offset, 4) & formattedHex(CByte(rtbRX_Offset.Text), 2) & vbCr, 1, 1)

        currAlignmentData.Data_RX_Offset = CByte(rtbRX_Offset.Text) 'undo

    End Sub
#End Region


    ''' <summary>
    ''' CheckedChanged fires both for the button turned off and for the one turned on. The
    ''' duplicate-packet check in UpdateTXGN makes a repeated call with the same settings send
    ''' nothing.
    ''' </summary>
    Private Sub rbNXDNgain_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
       rbNXDNgain0dB.CheckedChanged, rbNXDNgain3dB.CheckedChanged, rbNXDNgain6dB.CheckedChanged, rbNXDNgain9dB.CheckedChanged, rbNXDNgain12dB.CheckedChanged, _
       rbNXDNgain16dB.CheckedChanged, rbNXDNgain19dB.CheckedChanged, rbNXDNgain22dB.CheckedChanged

        ' Stops sends while the form is being filled from stored data.
        If LoadingFormData Then Exit Sub

        UpdateTXGN()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' The analog step group, handled in the same way as the NXDN step group.
    ''' </summary>
    Private Sub rbAnalog_gainB_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles _
      rbAnalog_gain0dB.CheckedChanged, rbAnalog_gain3dB.CheckedChanged, rbAnalog_gain6dB.CheckedChanged, rbAnalog_gain9dB.CheckedChanged, _
      rbAnalog_gain12dB.CheckedChanged, rbAnalog_gain16dB.CheckedChanged, rbAnalog_gain19dB.CheckedChanged, rbAnalog_gain22dB.CheckedChanged

        If LoadingFormData Then Exit Sub

        UpdateTXGN()
        Me.Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Unlike the RX bars, this one focuses itself rather than its text box.
    ''' </summary>
    Private Sub hsAnalogGain_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsAnalogGain.Scroll

        'UPGRADE_WARNING: Event hsAnalogGain.Change may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
        If Not hsAnalogGain.Focused Then hsAnalogGain.Focus()

        If eventArgs.NewValue <> eventArgs.OldValue Then
            ' Must precede UpdateTXGN, which reads the level from rtbAnalogGain.Text.
            rtbAnalogGain.Text = CStr(eventArgs.NewValue)
            OldValue = CStr(eventArgs.NewValue)
            rtbAnalogGain.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

            ' Repaints so the new number shows before the send holds the UI thread.
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            UpdateTXGN()
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub rtbAnalogGain_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbAnalogGain.Enter

        OldValue = rtbAnalogGain.Text

    End Sub

    ''' <summary>
    ''' Commits a typed analog level on Enter and sends the whole transmit gain packet.
    ''' </summary>
    Private Sub rtbAnalogGain_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles rtbAnalogGain.KeyPress

        If EnterKeypress(rtbAnalogGain, eventArgs) And eventArgs.KeyChar = vbCr Then

            eventArgs.KeyChar = Chr(0)

            eventSender.MaxLength = MyLength

            'UPGRADE_WARNING: Couldn't resolve default property of object hsAnalogGain.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            hsAnalogGain.Value = CInt(rtbAnalogGain.Text)
            ' Writing the bar's value back normalises the text. For example, "007" becomes 7
            ' through CInt and is shown as "7".
            rtbAnalogGain.Text = CStr(hsAnalogGain.Value)
            OldValue = rtbAnalogGain.Text
            rtbAnalogGain.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            UpdateTXGN()
            Me.Cursor = Cursors.Default
        End If

    End Sub

    ''' <summary>
    ''' Drops an analog level that was typed but not committed.
    ''' </summary>
    Private Sub rtbAnalogGain_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbAnalogGain.Leave

        If Not (OldValue = eventSender.Text) Then eventSender.Text = OldValue
        eventSender.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Same flow as hsAnalogGain_Scroll, for the NXDN level.
    ''' </summary>
    Private Sub hsNXDNgain_Scroll(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.ScrollEventArgs) Handles hsNXDNgain.Scroll

        'UPGRADE_WARNING: Event hsNXDNGain.Change may fire when form is initialized. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="88B12AE1-6DE0-48A0-86F1-60C0686C026A"'
        If Not hsNXDNgain.Focused Then hsNXDNgain.Focus()

        If eventArgs.NewValue <> eventArgs.OldValue Then
            rtbNXDNGain.Text = CStr(eventArgs.NewValue)
            OldValue = CStr(eventArgs.NewValue)
            rtbNXDNGain.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            UpdateTXGN()
            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub rtbNXDNgain_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbNXDNGain.Enter

        OldValue = rtbNXDNGain.Text

    End Sub

    Private Sub rtbNXDNgain_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles rtbNXDNGain.KeyPress

        If EnterKeypress(rtbNXDNGain, eventArgs) And eventArgs.KeyChar = vbCr Then

            eventArgs.KeyChar = Chr(0)

            eventSender.MaxLength = MyLength

            'UPGRADE_WARNING: Couldn't resolve default property of object hsNXDNGain.Value. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
            hsNXDNgain.Value = CInt(rtbNXDNGain.Text)
            ' Normalises the typed text through the bar value, as in the analog box.
            rtbNXDNGain.Text = CStr(hsNXDNgain.Value)
            OldValue = rtbNXDNGain.Text
            rtbNXDNGain.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

            Me.Refresh()
            Me.Cursor = Cursors.WaitCursor
            UpdateTXGN()
            Me.Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Drops an NXDN level that was typed but not committed.
    ''' </summary>
    Private Sub rtbNXDNgain_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbNXDNGain.Leave


        If Not (OldValue = eventSender.Text) Then eventSender.Text = OldValue
        eventSender.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Builds the "*15" packet from four two-character fields: NXDN level, analog level, a fixed
    ''' "00" field and a packed step byte.
    ''' </summary>
    Private Sub UpdateTXGN()

        ' Static, so it keeps the last packet across calls. An identical packet skips both the
        ' send and the record update.
        Static temp As String = ""
        'value to hold params to make a param packet for change in data
        Dim f As String
        Dim new_txgn As Integer
        Dim i As Integer

        ' The 0dB buttons have no line below, so they leave their part of the byte at 0.
        new_txgn = 0

        ' The NXDN step index 0 to 7 is multiplied by 8, which places it above the low three bits.
        If rbNXDNgain3dB.Checked Then new_txgn = 1 * 8
        If rbNXDNgain6dB.Checked Then new_txgn = 2 * 8
        If rbNXDNgain9dB.Checked Then new_txgn = 3 * 8
        If rbNXDNgain12dB.Checked Then new_txgn = 4 * 8
        If rbNXDNgain16dB.Checked Then new_txgn = 5 * 8
        If rbNXDNgain19dB.Checked Then new_txgn = 6 * 8
        If rbNXDNgain22dB.Checked Then new_txgn = 7 * 8

        ' The analog step index 0 to 7 goes into the low three bits. Example: NXDN 9dB (3) with
        ' analog 16dB (5) gives 3*8+5 = 29; the largest value is 7*8+7 = 63.
        If rbAnalog_gain3dB.Checked Then new_txgn = new_txgn + 1
        If rbAnalog_gain6dB.Checked Then new_txgn = new_txgn + 2
        If rbAnalog_gain9dB.Checked Then new_txgn = new_txgn + 3
        If rbAnalog_gain12dB.Checked Then new_txgn = new_txgn + 4
        If rbAnalog_gain16dB.Checked Then new_txgn = new_txgn + 5
        If rbAnalog_gain19dB.Checked Then new_txgn = new_txgn + 6
        If rbAnalog_gain22dB.Checked Then new_txgn = new_txgn + 7

        ' CByte throws if either level box holds text outside 0 to 255, before anything is sent.
        f = formattedHex(CByte(rtbNXDNGain.Text), 2)
        f = f & formattedHex(CByte(rtbAnalogGain.Text), 2)
        f = f & "00"
        f = f & formattedHex(CByte(new_txgn), 2)

        ' Identical settings produce an identical string, so repeated calls end here.
        If temp = f Then Exit Sub

        temp = f

        SendCmd("*15" & f & vbCr, 1, 1)

        ' The same values are stored in all four rows of AuxInGNArray: column 3 holds the packed
        ' step byte, column 0 the NXDN level and column 1 the analog level.
        For i = 0 To 3

            currAlignmentData.AuxInGNArray(i, 3) = CByte(new_txgn) 'undo

            'Resend either changed AnalogGain or NXDNGain so both keep current value
            currAlignmentData.AuxInGNArray(i, 0) = CByte(Val(rtbNXDNGain.Text)) 'undo
            currAlignmentData.AuxInGNArray(i, 1) = CByte(Val(rtbAnalogGain.Text)) 'undo

        Next i

    End Sub

#Region "PWR_H Power"
    ''' <summary>
    ''' One handler for the four channel boxes; it records the text that a failed range check
    ''' restores.
    ''' </summary>
    Private Sub rtbPWRHCh_Enter(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbPWRHCh2.Enter, rtbPWRHCh1.Enter, rtbPWRHCh3.Enter, rtbPWRHCh4.Enter

        OldValue = eventSender.Text

    End Sub

    ''' <summary>
    ''' Maps the sending box to channel index 0 to 3 by control name. Any other name leaves index 0.
    ''' </summary>
    Private Sub rtbPWRHCh_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles rtbPWRHCh2.KeyPress, rtbPWRHCh1.KeyPress, rtbPWRHCh3.KeyPress, rtbPWRHCh4.KeyPress
        Dim i, iTemp As Integer
        Dim PowerValue As Double

        i = 0

        If eventSender.name = "rtbPWRHCh1" Then i = 0
        If eventSender.name = "rtbPWRHCh2" Then i = 1
        If eventSender.name = "rtbPWRHCh3" Then i = 2
        If eventSender.name = "rtbPWRHCh4" Then i = 3

        If eventArgs.KeyChar = vbCr Then

            ' Val reads the leading number and ignores what follows, so "12.5W" gives 12.5 and
            ' non-numeric text gives 0. The box is rewritten with that number.
            PowerValue = Val(eventSender.Text)
            eventSender.Text = PowerValue

            ' When CompareMinMaxRTB returns False, the previous text is restored and nothing is
            ' sent.
            If Not CompareMinMaxRTB(eventSender) Then
                eventSender.Text = OldValue
                eventSender.MaxLength = MyLength
                eventSender.Focus()
                eventSender.Select(i, eventSender.Text.Length)
            Else
                ' Power is sent in hundredths with the channel index last. LTrim removes the
                ' leading space that Str adds to non-negative numbers, so Str(1) = " 1" becomes
                ' "1".
                SendCmd("*17" & formattedString(eventSender.Text * 100, 4) & LTrim(Str(i)) & vbCr, 1, 1)
                ChangesMade = ChangesMade Or 512
                ' Assigning the Double to an Integer rounds it. For example, 12.5 gives 1250
                ' (&H04E2).
                iTemp = 100.0# * PowerValue
                ' The value is stored as two bytes, high byte in column 1 and low byte in column
                ' 0. For 1250 this gives column 1 = 4 and column 0 = 226. Values of 655.36 or more
                ' overflow CByte here.
                currAlignmentData.PWRH(i, 1) = CByte(Int(iTemp / 256.0#)) 'undo
                currAlignmentData.PWRH(i, 0) = CByte(Int(iTemp And 255)) 'undo
                Me.Cursor = Cursors.Default
            End If

        End If

        eventSender.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center

    End Sub
#End Region

#Region "Customer ID"
    ''' <summary>
    ''' Accepts keys while the text is shorter than MaxLength, and always accepts Backspace. Any
    ''' other key is dropped by setting it to 0.
    ''' </summary>
    Private Sub rtbCustID_KeyPress(ByVal eventSender As System.Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles rtbCustID.KeyPress

        Dim KeyAscii As Short = Asc(eventArgs.KeyChar)
        Const MaxLength As Integer = 36

        'UPGRADE_WARNING: Couldn't resolve default property of object Len(). Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6B35FFD2-3DC6-47BB-9272-ACB05230FEF7"'
        If Len(rtbCustID.Text) < MaxLength Or KeyAscii = System.Windows.Forms.Keys.Back Then

            ' Keys.Return and Keys.Back are 13 and 8, the same as the carriage return and
            ' backspace character codes, so comparing them with KeyAscii works.
            If KeyAscii = System.Windows.Forms.Keys.Return Then
                eventArgs.Handled = True
                eventArgs.KeyChar = Chr(0)
                'UPGRADE_WARNING: Couldn't resolve default property of object eventSender.MaxLength. Click for more: 'ms-help://MS.VSCC.v90/dv_commoner/local/redirect.htm?keyword="6A50421D-15FE-4896-8A1B-2EC21E9037B2"'
                eventSender.MaxLength = MyLength
                KeyAscii = 0
                ' Setting bit 4096 is what lets rtbCustID_Leave actually send. Calling Leave
                ' directly sends the ID without moving focus.
                ChangesMade = ChangesMade Or 4096
                rtbCustID_Leave(eventSender, eventArgs)
            End If

        Else
            KeyAscii = 0
        End If

        ' KeyPress runs before the key reaches the box, so this copy does not yet include the key
        ' being typed. rtbCustID_Leave re-reads the text before sending.
        types.RadioData.ProductID.CustomerIDNum = rtbCustID.Text
        eventArgs.KeyChar = Chr(KeyAscii)
        ' A zeroed key is marked handled, so it never reaches the box.
        If KeyAscii = 0 Then eventArgs.Handled = True

    End Sub

    ''' <summary>
    ''' Sends the customer ID only when bit 4096 is set. The bit is not cleared in this method, so
    ''' once it is set, each later Leave sends the ID again.
    ''' </summary>
    Private Sub rtbCustID_Leave(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles rtbCustID.Leave

        Dim CmdStr As String
        Dim CustID As String
        Dim i As Integer

        ' Cut to 35 characters, the number of byte positions the loop below sends.
        rtbCustID.Text = Microsoft.VisualBasic.Left(rtbCustID.Text, 35) ' Truncate string to 35 chars
        types.RadioData.ProductID.CustomerIDNum = rtbCustID.Text
        If (ChangesMade And 4096) = 4096 Then
            CustID = ""
            ' Each position becomes the hex of its character code, and positions past the end
            ' become "00". For example, "AB" gives "4142" followed by 33 pairs of "00".
            For i = 0 To 34
                If i + 1 <= Len(types.RadioData.ProductID.CustomerIDNum) And Len(types.RadioData.ProductID.CustomerIDNum) <> 0 Then
                    CustID = CustID & Hex(Asc(Mid(types.RadioData.ProductID.CustomerIDNum, i + 1, 1)))
                Else
                    CustID = CustID & "00"
                End If
            Next i
            ' Same "*02" write format as the gain values, but carrying the whole 35-position ID
            ' starting at Com_u8CustomerIDNum.
            CmdStr = "*02" & formattedHexint(Com_u8CustomerIDNum, 4) & CustID & vbCr
            SendCmd(CmdStr, 73, 3)
            Me.Cursor = Cursors.Default
        End If

    End Sub



#End Region

End Class
