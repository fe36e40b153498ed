' Writes individual model fields to a connected radio over the TuningComm command link, fills the
' analog and NXDN option tabs from the shared RadioData structure, and starts calibration and
' firmware-upgrade actions. Each model field (sub-band, channel bandwidth, connector, maximum
' power) follows the same path: a fixed two-digit hex code or a typed value is appended to "*02"
' and a field constant, sent with SendCmd, and only on success followed by UpdateDOP and a "*04"
' command. Preset radio buttons send at once, while the matching "Other" button only readies a
' text box, and that box sends when Return is pressed. The load routines copy RadioData into
' controls and may change RadioData while doing so.
Imports OBVOMEX.TuningComm

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "General"
    ''' <summary>
    ''' Sends the typed sub-band value when Return is pressed; any other key just reaches the box
    ''' and leaves the device untouched.
    ''' </summary>
    Private Sub rtbSubBand_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSubBand.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            ' The Return character is replaced so it is not added to the box's text before that
            ' text is sent.
            e.KeyChar = ""

            ' sender is an Object, so MaxLength and text are reached through late binding on the
            ' rich text box that raised the event.
            sender.MaxLength = MyLength
            ' On a true result the code calls UpdateDOP and then sends "*04"; on false neither
            ' runs and only the error box appears, so "*04" never follows a failed write.
            If SendCmd("*02" & Com_EEModelSubBand & sender.text & vbCr, 2, 1) = True Then
                UpdateDOP()
                SendCmd("*04" & vbCr, 1, 1)
                lbl_SubBand.Visible = True
                ' The label shows Chr of hex2num applied to the entered text, so the text must be
                ' a value hex2num accepts.
                lbl_SubBand.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
            End If

            rtbSubBand.SelectionAlignment = HorizontalAlignment.Center
        End If
        ' Runs whether or not a write took place, so the cursor always ends at the default after
        ' any key.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Shared Click handler for the three bandwidth presets; the checked button picks one fixed
    ''' two-digit hex code. If none is checked, chb stays empty and the write goes out with only the
    ''' field constant.
    ''' </summary>
    Private Sub rbBandwidth(sender As System.Object, e As System.EventArgs) Handles rbBW_S.Click, rbBW_N.Click, rbBW_W.Click
        Dim chb As String = ""
        If rbBW_S.Checked Then
            chb = "53"
        ElseIf rbBW_N.Checked Then
            chb = "4E"
        ElseIf rbBW_W.Checked Then
            chb = "57"
        End If

        ' A preset replaces any custom entry, so the box is locked and the custom-value label
        ' hidden before the code is shown and sent.
        rtbBandwidth.Enabled = False
        lbl_Bandwidth.Visible = False
        rtbBandwidth.Text = chb
        rtbBandwidth.SelectionAlignment = HorizontalAlignment.Center

        ' The write happens right after the box is updated, so the box shows the preset even when
        ' the write fails.
        If SendCmd("*02" & Com_EEModelChBw & chb & vbCr, 2, 1) = True Then
            UpdateDOP()
            SendCmd("*04" & vbCr, 1, 1)
        Else
            MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Only clears and unlocks the bandwidth box; nothing is sent until Return is pressed in it, in
    ''' rtbBandwidth_KeyPress.
    ''' </summary>
    Private Sub rbBW_Other_Click(sender As System.Object, e As System.EventArgs) Handles rbBW_Other.Click
        rtbBandwidth.Text = ""
        rtbBandwidth.Enabled = True
        rtbBandwidth.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' Same flow as the sub-band box but for the bandwidth field; here the alignment is set through
    ''' sender rather than the named control.
    ''' </summary>
    Private Sub rtbBandwidth_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbBandwidth.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.KeyChar = ""

            sender.MaxLength = MyLength
            If SendCmd("*02" & Com_EEModelChBw & sender.text & vbCr, 2, 1) = True Then
                UpdateDOP()
                SendCmd("*04" & vbCr, 1, 1)
                lbl_Bandwidth.Visible = True
                ' The label becomes visible only on a successful custom write; preset clicks hide
                ' it again.
                lbl_Bandwidth.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
            End If

            sender.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Connector presets follow the bandwidth pattern: the checked button picks its fixed hex code,
    ''' the box is locked and updated, then the code is written to the connector field.
    ''' </summary>
    Private Sub rbCon_B_Click(sender As System.Object, e As System.EventArgs) Handles rbCon_B.Click, rbCon_M.Click, rbCon_S.Click
        Dim chb As String = ""
        If rbCon_B.Checked Then
            chb = "42"
        ElseIf rbCon_M.Checked Then
            chb = "4D"
        ElseIf rbCon_S.Checked Then
            chb = "53"
        End If

        rtbConnector.Enabled = False
        lbl_Connector.Visible = False
        rtbConnector.Text = chb
        rtbConnector.SelectionAlignment = HorizontalAlignment.Center

        If SendCmd("*02" & Com_EEModelConn & chb & vbCr, 2, 1) = True Then
            UpdateDOP()
            SendCmd("*04" & vbCr, 1, 1)
        Else
            MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Prepares the connector box for a custom value; rtbConnector_KeyPress does the sending.
    ''' </summary>
    Private Sub rbCon_Other_Click(sender As System.Object, e As System.EventArgs) Handles rbCon_Other.Click
        rtbConnector.Text = ""
        rtbConnector.Enabled = True
        rtbConnector.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' Sends the typed connector value on Return, with the same success sequence and label update
    ''' as the other custom boxes.
    ''' </summary>
    Private Sub rtbConnector_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbConnector.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.KeyChar = ""

            sender.MaxLength = MyLength
            If SendCmd("*02" & Com_EEModelConn & sender.text & vbCr, 2, 1) = True Then
                UpdateDOP()
                SendCmd("*04" & vbCr, 1, 1)
                lbl_Connector.Visible = True
                lbl_Connector.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
            End If

            rtbConnector.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Power presets write one of three fixed hex codes to the maximum-power field through the same
    ''' locked-box, write, UpdateDOP, "*04" sequence.
    ''' </summary>
    Private Sub rbPwr(sender As System.Object, e As System.EventArgs) Handles rbPwr_3.Click, rbPwr_6.Click, rbPwr_9.Click
        Dim chb As String = ""
        If rbPwr_3.Checked Then
            chb = "33"
        ElseIf rbPwr_6.Checked Then
            chb = "36"
        ElseIf rbPwr_9.Checked Then
            chb = "39"
        End If

        rtbPower.Enabled = False
        lbl_Power.Visible = False
        rtbPower.Text = chb
        rtbPower.SelectionAlignment = HorizontalAlignment.Center

        If SendCmd("*02" & Com_EEModelMaxPwr_Reg & chb & vbCr, 2, 1) = True Then
            UpdateDOP()
            SendCmd("*04" & vbCr, 1, 1)
        Else
            MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
        End If
        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Prepares the power box for a custom value, which rtbPower_KeyPress writes on Return.
    ''' </summary>
    Private Sub rbPwr_Other_Click(sender As System.Object, e As System.EventArgs) Handles rbPwr_Other.Click
        rtbPower.Text = ""
        rtbPower.Enabled = True
        rtbPower.Focus()
        Refresh()
    End Sub

    ''' <summary>
    ''' Sends the typed power value on Return and shows the matching label only if the write
    ''' succeeds.
    ''' </summary>
    Private Sub rtbPower_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbPower.KeyPress
        If e.KeyChar = ChrW(Keys.Return) Then
            e.KeyChar = ""

            sender.MaxLength = MyLength
            If SendCmd("*02" & Com_EEModelMaxPwr_Reg & sender.text & vbCr, 2, 1) = True Then
                UpdateDOP()
                SendCmd("*04" & vbCr, 1, 1)
                lbl_Power.Visible = True
                lbl_Power.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", vbCritical, "Data Write Error!")
            End If

            rtbPower.SelectionAlignment = HorizontalAlignment.Center
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Copies the four-entry analog preference arrays into checkboxes, index 0 to 3 matching CH1 to
    ''' CH4. Only RadioData is read here; nothing is sent to the device.
    ''' </summary>
    Public Sub LoadANALOG_Data()

        ' Zero unchecks the box and any other value checks it, so a stored 2 shows the same as a
        ' stored 1.
        If RadioData.ANALOGPrefs.bt300HzHPF(0) = 0 Then
            chk300HzHPF_CH1.CheckState = CheckState.Unchecked
        Else
            chk300HzHPF_CH1.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.bt300HzHPF(1) = 0 Then
            chk300HzHPF_CH2.CheckState = CheckState.Unchecked
        Else
            chk300HzHPF_CH2.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.bt300HzHPF(2) = 0 Then
            chk300HzHPF_CH3.CheckState = CheckState.Unchecked
        Else
            chk300HzHPF_CH3.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.bt300HzHPF(3) = 0 Then
            chk300HzHPF_CH4.CheckState = CheckState.Unchecked
        Else
            chk300HzHPF_CH4.CheckState = CheckState.Checked
        End If

        'Transmit Settings
        If RadioData.ANALOGPrefs.btTx300HzHPF(0) = 0 Then
            chkTx300HzHPF_CH1.CheckState = CheckState.Unchecked
        Else
            chkTx300HzHPF_CH1.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTx300HzHPF(1) = 0 Then
            chkTx300HzHPF_CH2.CheckState = CheckState.Unchecked
        Else
            chkTx300HzHPF_CH2.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTx300HzHPF(2) = 0 Then
            chkTx300HzHPF_CH3.CheckState = CheckState.Unchecked
        Else
            chkTx300HzHPF_CH3.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTx300HzHPF(3) = 0 Then
            chkTx300HzHPF_CH4.CheckState = CheckState.Unchecked
        Else
            chkTx300HzHPF_CH4.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTxCTT(0) = 0 Then
            chkTxClearToTalkEnaCH1.CheckState = CheckState.Unchecked
        Else
            chkTxClearToTalkEnaCH1.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTxCTT(1) = 0 Then
            chkTxClearToTalkEnaCH2.CheckState = CheckState.Unchecked
        Else
            chkTxClearToTalkEnaCH2.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTxCTT(2) = 0 Then
            chkTxClearToTalkEnaCH3.CheckState = CheckState.Unchecked
        Else
            chkTxClearToTalkEnaCH3.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTxCTT(3) = 0 Then
            chkTxClearToTalkEnaCH4.CheckState = CheckState.Unchecked
        Else
            chkTxClearToTalkEnaCH4.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTxBCL(0) = 0 Then
            chkBCLTxInhibitCH1.CheckState = CheckState.Unchecked
        Else
            chkBCLTxInhibitCH1.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTxBCL(1) = 0 Then
            chkBCLTxInhibitCH2.CheckState = CheckState.Unchecked
        Else
            chkBCLTxInhibitCH2.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTxBCL(2) = 0 Then
            chkBCLTxInhibitCH3.CheckState = CheckState.Unchecked
        Else
            chkBCLTxInhibitCH3.CheckState = CheckState.Checked
        End If

        If RadioData.ANALOGPrefs.btTxBCL(3) = 0 Then
            chkBCLTxInhibitCH4.CheckState = CheckState.Unchecked
        Else
            chkBCLTxInhibitCH4.CheckState = CheckState.Checked
        End If

    End Sub

    ''' <summary>
    ''' Fills the NXDN tab from RadioData for four channels. Out-of-range call and squelch types are
    ''' reset in RadioData itself, so those corrections stay in the shared data after the tab is
    ''' shown.
    ''' </summary>
    Public Sub LoadNXDN_Data()
        'General Settings Tab

        rtbGenUnitID.Text = RadioData.NXDNPrefs.SUID
        rtbGenUnitID.SelectionAlignment = HorizontalAlignment.Center

        ' 65535 is shown as the text "All Call"; any other ID is shown as its number through
        ' implicit conversion to text.
        If RadioData.NXDNPrefs.DestID(0) = 65535 Then
            rtbDestID_1.Text = "All Call"
        Else
            rtbDestID_1.Text = RadioData.NXDNPrefs.DestID(0)
        End If

        If RadioData.NXDNPrefs.DestID(1) = 65535 Then
            rtbDestID_2.Text = "All Call"
        Else
            rtbDestID_2.Text = RadioData.NXDNPrefs.DestID(1)
        End If

        If RadioData.NXDNPrefs.DestID(2) = 65535 Then
            rtbDestID_3.Text = "All Call"
        Else
            rtbDestID_3.Text = RadioData.NXDNPrefs.DestID(2)
        End If

        If RadioData.NXDNPrefs.DestID(3) = 65535 Then
            rtbDestID_4.Text = "All Call"
        Else
            rtbDestID_4.Text = RadioData.NXDNPrefs.DestID(3)
        End If

        rtbDestID_1.SelectionAlignment = HorizontalAlignment.Center
        rtbDestID_2.SelectionAlignment = HorizontalAlignment.Center
        rtbDestID_3.SelectionAlignment = HorizontalAlignment.Center
        rtbDestID_4.SelectionAlignment = HorizontalAlignment.Center

        ' Numeric values are assigned to Text directly and rely on implicit conversion to a
        ' string.
        rtbRX_Group_1.Text = RadioData.NXDNPrefs.RXGroupVoice(0)
        rtbRX_Group_2.Text = RadioData.NXDNPrefs.RXGroupVoice(1)
        rtbRX_Group_3.Text = RadioData.NXDNPrefs.RXGroupVoice(2)
        rtbRX_Group_4.Text = RadioData.NXDNPrefs.RXGroupVoice(3)

        rtbRX_Group_1.SelectionAlignment = HorizontalAlignment.Center
        rtbRX_Group_2.SelectionAlignment = HorizontalAlignment.Center
        rtbRX_Group_3.SelectionAlignment = HorizontalAlignment.Center
        rtbRX_Group_4.SelectionAlignment = HorizontalAlignment.Center

        ' Only call types 0, 1 and 4 are accepted; any other value, for example 7, resets both the
        ' call type and that channel's destination ID to 0 in RadioData.
        If RadioData.NXDNPrefs.TXCallType(0) <> 0 And RadioData.NXDNPrefs.TXCallType(0) <> 1 And RadioData.NXDNPrefs.TXCallType(0) <> 4 Then
            RadioData.NXDNPrefs.TXCallType(0) = 0
            RadioData.NXDNPrefs.DestID(0) = 0
        End If

        ' The combo index is not the stored value: 0 maps to index 0 with the destination box
        ' disabled, 1 to index 1, and 4 to index 2, both enabling it. After the reset above, one
        ' of these three branches always matches.
        If RadioData.NXDNPrefs.TXCallType(0) = 0 Then
            cmbTXCallType_1.SelectedIndex = 0
            rtbDestID_1.Enabled = False
        ElseIf RadioData.NXDNPrefs.TXCallType(0) = 1 Then
            cmbTXCallType_1.SelectedIndex = 1
            rtbDestID_1.Enabled = True
        ElseIf RadioData.NXDNPrefs.TXCallType(0) = 4 Then
            cmbTXCallType_1.SelectedIndex = 2
            rtbDestID_1.Enabled = True
        End If

        If RadioData.NXDNPrefs.TXCallType(1) <> 0 And RadioData.NXDNPrefs.TXCallType(1) <> 1 And RadioData.NXDNPrefs.TXCallType(1) <> 4 Then
            RadioData.NXDNPrefs.TXCallType(1) = 0
            RadioData.NXDNPrefs.DestID(1) = 0
        End If

        If RadioData.NXDNPrefs.TXCallType(1) = 0 Then
            cmbTXCallType_2.SelectedIndex = 0
            rtbDestID_2.Enabled = False
        ElseIf RadioData.NXDNPrefs.TXCallType(1) = 1 Then
            cmbTXCallType_2.SelectedIndex = 1
            rtbDestID_2.Enabled = True
        ElseIf RadioData.NXDNPrefs.TXCallType(1) = 4 Then
            cmbTXCallType_2.SelectedIndex = 2
            rtbDestID_2.Enabled = True
        End If

        If RadioData.NXDNPrefs.TXCallType(2) <> 0 And RadioData.NXDNPrefs.TXCallType(2) <> 1 And RadioData.NXDNPrefs.TXCallType(2) <> 4 Then
            RadioData.NXDNPrefs.TXCallType(2) = 0
            RadioData.NXDNPrefs.DestID(2) = 0
        End If

        If RadioData.NXDNPrefs.TXCallType(2) = 0 Then
            cmbTXCallType_3.SelectedIndex = 0
            rtbDestID_3.Enabled = False
        ElseIf RadioData.NXDNPrefs.TXCallType(2) = 1 Then
            cmbTXCallType_3.SelectedIndex = 1
            rtbDestID_3.Enabled = True
        ElseIf RadioData.NXDNPrefs.TXCallType(2) = 4 Then
            cmbTXCallType_3.SelectedIndex = 2
            rtbDestID_3.Enabled = True
        End If

        If RadioData.NXDNPrefs.TXCallType(3) <> 0 And RadioData.NXDNPrefs.TXCallType(3) <> 1 And RadioData.NXDNPrefs.TXCallType(3) <> 4 Then
            RadioData.NXDNPrefs.TXCallType(3) = 0
            RadioData.NXDNPrefs.DestID(3) = 0
        End If

        If RadioData.NXDNPrefs.TXCallType(3) = 0 Then
            cmbTXCallType_4.SelectedIndex = 0
            rtbDestID_4.Enabled = False
        ElseIf RadioData.NXDNPrefs.TXCallType(3) = 1 Then
            cmbTXCallType_4.SelectedIndex = 1
            rtbDestID_4.Enabled = True
        ElseIf RadioData.NXDNPrefs.TXCallType(3) = 4 Then
            cmbTXCallType_4.SelectedIndex = 2
            rtbDestID_4.Enabled = True
        End If


        ' A stored value above 3 is reset to 0 before use, so SelectedIndex only receives 0 to 3;
        ' for example 5 becomes 0 and selects the first entry.
        If RadioData.NXDNPrefs.SQType(0) > 3 Then RadioData.NXDNPrefs.SQType(0) = 0
        cmbSQType_1.SelectedIndex = RadioData.NXDNPrefs.SQType(0)
        If RadioData.NXDNPrefs.SQType(1) > 3 Then RadioData.NXDNPrefs.SQType(1) = 0
        cmbSQType_2.SelectedIndex = RadioData.NXDNPrefs.SQType(1)
        If RadioData.NXDNPrefs.SQType(2) > 3 Then RadioData.NXDNPrefs.SQType(2) = 0
        cmbSQType_3.SelectedIndex = RadioData.NXDNPrefs.SQType(2)
        If RadioData.NXDNPrefs.SQType(3) > 3 Then RadioData.NXDNPrefs.SQType(3) = 0
        cmbSQType_4.SelectedIndex = RadioData.NXDNPrefs.SQType(3)

        ' RX and TX RAN values are shown as stored, with no range check, unlike the call and
        ' squelch types.
        rtbRX_RAN_1.Text = RadioData.NXDNPrefs.RXRAN(0)
        rtbRX_RAN_2.Text = RadioData.NXDNPrefs.RXRAN(1)
        rtbRX_RAN_3.Text = RadioData.NXDNPrefs.RXRAN(2)
        rtbRX_RAN_4.Text = RadioData.NXDNPrefs.RXRAN(3)

        rtbRX_RAN_1.SelectionAlignment = HorizontalAlignment.Center
        rtbRX_RAN_2.SelectionAlignment = HorizontalAlignment.Center
        rtbRX_RAN_3.SelectionAlignment = HorizontalAlignment.Center
        rtbRX_RAN_4.SelectionAlignment = HorizontalAlignment.Center

        rtbTX_RAN_1.Text = RadioData.NXDNPrefs.TXRAN(0)
        rtbTX_RAN_2.Text = RadioData.NXDNPrefs.TXRAN(1)
        rtbTX_RAN_3.Text = RadioData.NXDNPrefs.TXRAN(2)
        rtbTX_RAN_4.Text = RadioData.NXDNPrefs.TXRAN(3)

        rtbTX_RAN_1.SelectionAlignment = HorizontalAlignment.Center
        rtbTX_RAN_2.SelectionAlignment = HorizontalAlignment.Center
        rtbTX_RAN_3.SelectionAlignment = HorizontalAlignment.Center
        rtbTX_RAN_4.SelectionAlignment = HorizontalAlignment.Center


    End Sub

    ''' <summary>
    ''' Sends the low calibration point: Val(-110) * 10 is -1100, Math.Abs makes it 1100, and
    ''' formattedString gets 1100 with 4 before the text is appended to "*45".
    ''' </summary>
    Private Sub btCD_CAL_LOW_Click(sender As System.Object, e As System.EventArgs) Handles btCD_CAL_LOW.Click
        SendCmd("*45" & formattedString(Math.Abs(Val(-110) * 10), 4) & vbCr, 1, 1)
        Cursor = Cursors.Default
    End Sub


    ''' <summary>
    ''' Sends the high calibration point: -80 * 10 is -800, made 800 by Math.Abs, formatted with 4
    ''' and sent after "*44".
    ''' </summary>
    Private Sub btCD_CAL_HI_Click(sender As System.Object, e As System.EventArgs) Handles btCD_CAL_HI.Click
        SendCmd("*44" & formattedString(Math.Abs(Val(-80) * 10), 4) & vbCr, 1, 1)
        Cursor = Cursors.Default
    End Sub

#End Region '(General)

#Region "Firmware Update from file"
    ''' <summary>
    ''' Repaints the form, then runs one of two upgrade routines. Both receive identical arguments,
    ''' so the NewBoot flag alone decides whether the encrypted variant is used.
    ''' </summary>
    Private Sub UpgradeFirmwareToolStripMenuItem_Click(sender As System.Object, e As System.EventArgs) Handles UpgradeFirmwareToolStripMenuItem.Click

        Refresh()
        If NewBoot = True Then
            UpgradeFirmwareMK10FX512Encrypt("")
        Else
            UpgradeFirmwareMK10FX512("")
        End If
    End Sub

#End Region 'Firmware Update from file


End Class
