Option Strict Off
Option Explicit On
Imports System
Imports System.Threading
Imports VB = Microsoft.VisualBasic

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Public Sub Init_AnalogInfo()
        Dim myts As String
        On Error GoTo NXDNErr

        '************************
        'Analog Alarm Tone Freq 0
        '************************
        myts = "*02" & formattedHexint(Com_st2wayAnalog0_stFlags, 4) & formattedHex(outBuf(Com_st2wayAnalog0_stFlags), 2) & vbCr

        Comm.SendChar(myts, 300, 1)
        UpdateProgressBar(ProgressBar1, ProgBar1Num)
        '************************
        'Analog Alarm Tone Freq 1
        '************************
        myts = "*02" & formattedHexint(Com_st2wayAnalog1_stFlags, 4) & formattedHex(outBuf(Com_st2wayAnalog1_stFlags), 2) & vbCr
        Comm.SendChar(myts, 300, 1)
        '************************
        'Analog Alarm Tone Freq 2
        '************************
        myts = "*02" & formattedHexint(Com_st2wayAnalog2_stFlags, 4) & formattedHex(outBuf(Com_st2wayAnalog2_stFlags), 2) & vbCr
        Comm.SendChar(myts, 300, 1)
        UpdateProgressBar(ProgressBar1, ProgBar1Num)
        '************************
        'Analog Alarm Tone Freq 3
        '************************
        myts = "*02" & formattedHexint(Com_st2wayAnalog3_stFlags, 4) & formattedHex(outBuf(Com_st2wayAnalog3_stFlags), 2) & vbCr
        Comm.SendChar(myts, 300, 1)

        On Error GoTo 0
        Exit Sub
NXDNErr:

        MsgBox("NXDN Error!", , "NXDN Error")

        ' Resume Next continues after the failed statement, so the remaining tones are still sent
        ' after the message.
        Resume Next

    End Sub


    Sub InitTuneInfo()

        Dim loopindex As Integer 'Index to loop through power levels
        Dim thisNum As String

        If full_restore = True Then 'Only restore fresh power settings if a full restore has been done

            For loopindex = 0 To 3 'For each power level

                '00 needs to be inserted ahead of the low order volt during the write process
                thisNum = hex2num(formattedHex(outBuf((loopindex * 80) + Com_EEChanStart + Com_EE_PowHiOffset + 1), 2) & formattedHex(outBuf((loopindex * 80) + Com_EEChanStart + Com_EE_PowHiOffset), 2))
                SendCmd("*17" & formattedString(thisNum, 4) & loopindex & vbCr, 2, 1)

                ' The bar wraps to 0 first, because a Value above Maximum throws.
                If ProgressBar1.Value + ProgBar1Num > ProgressBar1.Maximum Then ProgressBar1.Value = 0
                ProgressBar1.Value += ProgBar1Num
                ProgressBar1.Refresh()

            Next 'next loopindex

            'Set power back to high as it has been stepping during loop
            thisNum = formattedHex(outBuf(Com_Ram_u16CommonPwrHigh), 2) & formattedHex(outBuf(Com_Ram_u16CommonPwrHigh + 1), 2)
            SendCmd("*02" & formattedHexint(Com_Ram_u16CommonPwrHigh, 4) & thisNum & vbCr, 1, 1)
            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()
        End If

        '****************
        'UpdateDOP
        UpdateDOP()

        SendCmd("*04" & vbCr, 1, 1)

    End Sub

    Sub InitAudioInfo()

        Dim AuxGain As Byte

        ' AuxGain is a Byte, so the formatted string is converted back to a number. Any
        ' leading-zero padding is lost, and a gain of 7 is sent as "*107". The value must fit in 0
        ' to 255.
        AuxGain = formattedString(outBuf(Com_EEChanStart + Com_EE_AuxOutGainOffset + 3).ToString, 3) 'Get the AuxgainOffet Value from the 3rd position

        SendCmd("*10" & AuxGain & vbCr, 1, 1)

    End Sub


    Sub InitEncryptInfo()

    End Sub

    Private Sub CommitROM()

        ' A running transmission is stopped before anything is written.
        If cmdTX_RX.Text = "Transmitting" Then
            Dim s As New Object
            Dim e As New EventArgs
            cmdTX_RX_Click(s, e)
        End If
        Cursor = Cursors.WaitCursor

        ' Index 4 on both channel selectors is the state the alignment code sets to leave TX mode.
        If cmbSelectChan.SelectedIndex <> 4 Then
            cmbSelectChan.SelectedIndex = 4
        End If

        If cmbSelectChan2.SelectedIndex <> 4 Then
            cmbSelectChan2.SelectedIndex = 4
        End If

        UpdateDOP()

        Call SendCmd("*04" & vbCr, 1, 1)

        ' All change flags are cleared once the commit command is sent.
        ChangesMade = 0
        Cursor = Cursors.Default


    End Sub

    Private Sub WritePwrTblFreq()

        'Write power table settings to CPS
        Dim i As Short
        Dim scratch As String

        'Write frequencies to modem
        For i = 0 To 4 Step 1
            ' "*60" selects the table slot that the following "*64" writes, so the two commands
            ' must stay paired and in this order.
            SendCmd("*60" & formattedHexint(i, 2) & vbCr, 7, 1)
            ' Frequencies are right-padded with zeros to 9 characters and cut at 9, so "4500" is
            ' sent as "450000000".
            scratch = Mid(PwrTblFreq(i) & "0000000000", 1, 9)
            SendCmd("*64" & scratch & vbCr, 13, 1)
        Next i

    End Sub

    Private Sub WritePwrTblLvl()

        'Write Power Levels to modem
        Dim i As Short

        For i = 0 To 12 Step 1
            ' "*61" selects the level slot for the "*65" that follows. The level goes out as four
            ' hex digits, so 250 is sent as "00FA".
            SendCmd("*61" & formattedHexint(i, 2) & vbCr, 7, 1)
            SendCmd("*65" & formattedHexint(PwrTblPwrLvl(i), 4) & vbCr, 9, 1)
        Next i

    End Sub

    Private Sub WritePwrTblPots()

        'Write power table data to modem
        Dim i As Short
        Dim j As Short

        'Go through rows
        For i = 0 To 4
            'Go through columns
            For j = 0 To 12
                ' Cells beyond LastFreq or LastPower are zeroed in the table itself before
                ' sending. Unused slots therefore always go out as 0.
                If (i >= LastFreq + 1 Or j >= LastPower + 1) Then
                    PwrTblPot(i, j) = 0
                End If
                ' Row, column and pot each go out as two hex digits, e.g. row 1, column 10, pot
                ' 255 gives "*68010AFF".
                SendCmd("*68" & formattedHexint(i, 2) & formattedHexint(j, 2) & formattedHexint(PwrTblPot(i, j), 2) & vbCr, 11, 1)
            Next j
        Next i


    End Sub

    Private Sub cmdCommitROM_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdCommitROM.Click


        If tcMain.SelectedTab.Text = "Alignment" Then
            If tcAlign.SelectedIndex = 1 Then
                'set up channel and write tune info
                'KeyUp transmitter
                If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)
                'reset radio to get to the initialization state
                Comm.Reset()
                'wait and make sure everything is reset
                PingRadioModem()
                'Put a mark on the RamChannel variable so we know that we are working with the original channel data
                TempRamChan = 0
                lblProg.Text = "Writing Power Table"
                lblProg.Refresh()
                WritePwrTblPots()
                UpdateDOP()
                SendCmd("*04" & vbCr, 1, 1)
                'to prevent this problem ref:Mantis:167
                'set the reading flag to true so that it does not refresh power table
                Reading = True

                Load_PwrTbl()

                Reading = False
                ChangesMade = 0

                gbStatus.Visible = False
                Cursor = Cursors.Default
            Else
                CommitROM()
            End If
        Else
            CommitROM()
        End If

    End Sub

    Private Sub cmdClone_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdClone.Click

        'Clone radios from the data on the screen.
        Dim radioPinged As Boolean = False

        ' With full_restore set, InitTuneInfo also rewrites the power levels. ProgBar1Num is the
        ' progress step used by the init routines.
        full_restore = True
        ProgBar1Num = 2

        If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)
        If Not CBool(RadioDataToOutbuf(RadioData, RadioType, ModelName, fwrev, MemMapId)) Then
            Beep()
            MsgBox(SaveDataErrorCheck, MsgBoxStyle.OkCancel, "Form System Error")
            Cursor = Cursors.Default
            Exit Sub
        End If

        radioPinged = PingRadioModem()
        If Not radioPinged Then
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            Exit Sub
        End If

        'Read Radio information to compare with form before cloning it
        SendChar("*07" & vbCr, 200, 1)


        ' Characters 13 to 15 of the reply must match the same characters of the model label, or
        ' nothing is written.
        If Mid(Echo, 13, 3) <> Mid(lblModel.Text, 13, 3) Then
            'radio not ISS compatible
            Beep()
            MsgBox("The radio cannot be cloned with this data.", MsgBoxStyle.Critical, "Incompatible Models")
            Cursor = Cursors.Default
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor


        lblProg.Text = "Cloning radio from screen"
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        gbStatus.BringToFront()
        gbStatus.Visible = True
        ProgressBar1.Refresh()

        'reinitialize all radio settings from screen data
        InitChnlInfo()
        InitTuneInfo()

        InitSettingInfo()

        ProgressBar1.Value = 100
        ProgressBar1.Refresh()

        SendCmd("*04" & vbCr, 1, 1)

        Comm.Reset()
        ReadRadio()

        tcMain.SelectedIndex = 0
        gbStatus.Visible = False
        Cursor = Cursors.Default

    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        checkport()
    End Sub

    Private Sub SerialPort1_DataReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialDataReceivedEventArgs) Handles SerialPort1.DataReceived
    End Sub

    Private Sub Timer2_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer2.Tick
        ' Text gathered in sData is appended and cleared, and the view scrolls to the newest
        ' output.
        If sData <> "" Then
            rtbTerminal.Text += sData
            rtbTerminal.SelectionStart = rtbTerminal.TextLength
            rtbTerminal.SelectionLength = 0
            rtbTerminal.ScrollToCaret()
            sData = ""
        End If
    End Sub

    Public Sub checkport()
        '********************************************************************************
        'Format:   Wait for a response from the target device and show it in the terminal.
        '********************************************************************************

        Dim numBytes As Integer
        Dim temp As Integer
        Dim i As Integer
        Dim iTimer As Integer

        temp = SerialPort1.BytesToRead   ' Return the number of bytes in the receive buffer
        If temp > 0 Then      ' Is something in the receive buffer?
            iTimer = 0
            Do
                ' The wait ends only after 10 polls of 50 ms in a row see no growth, so this
                ' blocks the calling thread for at least 500 ms, and longer while bytes keep
                ' arriving.
                numBytes = SerialPort1.BytesToRead      ' Return the number of bytes in the receive buffer
                If numBytes > temp Then
                    temp = numBytes
                    iTimer = 0
                Else
                    iTimer += 1
                    Thread.Sleep(50)
                End If
            Loop While iTimer <> 10  ' Make sure  no new data has arrived for 1/2 second
            ' The array has numBytes + 1 elements; only the first numBytes are filled.
            Dim bytes(numBytes) As Byte     ' Read Data from receive buffer
            SerialPort1.Read(bytes, 0, numBytes)
            ' Each byte becomes one character, so Echo is the raw reply text.
            Echo = Chr(bytes(0))
            For i = 1 To numBytes - 1
                Echo &= Chr(bytes(i))
            Next i
            rtbTerminal.AppendText(Echo)
            rtbTerminal.ScrollToCaret()
        End If
    End Sub

    Private Sub SerialPort1_PinChanged(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialPinChangedEventArgs) Handles SerialPort1.PinChanged
        ' Handles the raising of the PinChanged event over the serial communications port
    End Sub

    Private Sub SerialPort1_ErrorReceived(ByVal sender As System.Object, ByVal e As System.IO.Ports.SerialErrorReceivedEventArgs) Handles SerialPort1.ErrorReceived
        ' Handles the raising of the ErrorReceived event over the serial communications port
        While e.EventType = IO.Ports.SerialPinChange.Break
            SerialPort1.Close()
            System.Threading.Thread.Sleep(300)
            SerialPort1.Open()
            System.Threading.Thread.Sleep(300)
        End While
    End Sub

    Private Sub rbStrProt_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If rbStrProt.Checked = True Then
            rbStrProt.Checked = True
            TestPinMode = 1
            rbTXCarrierMode.Checked = False
            ' Only a user change is pushed to radio RAM. Changes made while loading the radio's
            ' settings are ignored.
            If Reading = True Then
                'don't execute this code because just reading the radio set up
            Else
                'keep this code because it is the user overriding radio set up
                UpdateRamProtocol()

            End If
        End If
    End Sub

    Private Sub rbStrProt2_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbStrProt.CheckedChanged
        If rbStrProt.Checked = True Then
            rbStrProt.Checked = True
        End If
    End Sub

    Private Sub UpdateProtocolCfg()

        Cursor = Cursors.WaitCursor

        RadioData.ModemPrefs.RP_ProtocolCfg = 0

        ' Bit 0 of the protocol byte selects sync when set.
        If SyncMethod = True Then RadioData.ModemPrefs.RP_ProtocolCfg = RadioData.ModemPrefs.RP_ProtocolCfg Or &H1S 'Sync or Async   This is bit 0 so no need to shift


        If Init = True Then
            SendCmd("*02" & formattedHexint(Com_Ram_RP_ProtocolCfg, 4) & formattedHex(RadioData.ModemPrefs.RP_ProtocolCfg, 2) & vbCr, 1, 1)
        Else
            SendCmd("*02" & formattedHexint(Com_Ram_RP_ProtocolCfg, 4) & formattedHex(RadioData.ModemPrefs.RP_ProtocolCfg, 2) & vbCr, 1, 1)
        End If

        ' Bit 2048 records a protocol change until CommitROM clears the flags.
        ChangesMade = ChangesMade Or 2048

        Cursor = Cursors.Default

    End Sub

    Public Sub BadWrite()
        MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Cursor = Cursors.Default
    End Sub

    Private Sub SortPwrTblbyFreq(ByVal sender As Object)
        Dim i As Short
        Dim j As Short
        Dim f As Short
        Dim k As Short

        ' A zero entry deletes the row at PwrTblFreqIndex. Rows above it slide down, the old last
        ' slot is cleared and LastFreq shrinks by one. With no row selected, nothing is deleted.
        If Val(sender.Text) = 0 Then
            If PwrTblFreqIndex > LastFreq Then Exit Sub
            'this scenario starts deleting an entire line (power levels and the associated frequency
            'Move the higher entries down over the deleted one
            For i = PwrTblFreqIndex To 3 Step 1
                PwrTblFreq(i) = PwrTblFreq(i + 1)

                'Move the associated pot values down
                For j = 0 To 12 Step 1
                    PwrTblPot(i, j) = PwrTblPot(i + 1, j)
                Next j
            Next i

            PwrTblFreq(LastFreq) = 0
            LastFreq = LastFreq - 1
            Exit Sub
        End If

        ' A frequency above the current highest is appended. The new row copies the previous row's
        ' pots as its starting values.
        If LastFreq < 0 OrElse PwrTblFreq(LastFreq) < sender.Text Then
            'Add to end of list
            LastFreq = LastFreq + 1
            PwrTblFreq(LastFreq) = sender.Text
            'Handle the associated pots so the table matches freq list
            For i = LastPower To 0 Step -1
                PwrTblPot(LastFreq, i) = PwrTblPot(Math.Max(LastFreq - 1, 0), i)
            Next i
            Exit Sub

        End If

        If PwrTblFreqIndex >= LastFreq Then
            'figure out where it fits in list,  set it
            'find out if this value already exists.  Don't add it in that case.
            For f = 0 To 4
                ' An equal frequency is dropped before LastFreq is incremented, so a duplicate
                ' leaves the table unchanged.
                If PwrTblFreq(f) = sender.Text Then
                    Exit Sub
                End If
                If PwrTblFreq(f) > sender.Text Then
                    'move everything else up
                    For k = LastFreq + 1 To f + 1 Step -1
                        PwrTblFreq(k) = PwrTblFreq(k - 1)
                        'Move the associated pot values up
                        For i = LastPower To 0 Step -1
                            PwrTblPot(k, i) = PwrTblPot(k - 1, i)
                        Next i
                    Next k
                    PwrTblFreq(k) = sender.Text
                    Exit For
                End If
            Next f

            LastFreq = LastFreq + 1
        Else
            'Replace the value at the current index
            PwrTblFreq(PwrTblFreqIndex) = sender.Text
        End If

    End Sub
    Private Sub cmbPwrTblFreq_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPwrTblFreq.KeyPress
        ' Space and Escape are swallowed. Backspace passes through and Enter applies the entry.
        ' Any other key must be a digit.
        If e.KeyChar = Chr(32) Then
            e.KeyChar = Chr(0)
        Else
            If e.KeyChar = Chr(27) Then
                e.KeyChar = Chr(0)
            Else
                If e.KeyChar = vbBack Then
                Else
                    If e.KeyChar = vbCr Then
                        Cursor = Cursors.WaitCursor
                        ' A nonzero entry is normalized to 9 characters before sorting. Zero is
                        ' left as is so that SortPwrTblbyFreq deletes the row.
                        If Val(sender.Text) Then
                            sender.text = formattedString2(Val(sender.text), 9)
                        End If

                        'Change Tx Power Level Avail if adding | updating the Power Table values
                        Call SortPwrTblbyFreq(sender)

                        'Send frequency information
                        WritePwrTblFreq()

                        'Send Pot information
                        WritePwrTblPots()

                        UpdateDOP()

                        SendCmd("*04" & vbCr, 1, 1)

                        'Load tuning parameters for this power level.  Set reading flag so no commands are sent to radio.
                        Reading = True

                        Load_PwrTbl()

                        Load_dgvPwrPot()
                        Reading = False

                        Cursor = Cursors.Default
                    Else
                        If InStr("0123456789", e.KeyChar) <= 0 Then
                            e.KeyChar = Chr(0)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cmbPwrTblFreq_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPwrTblFreq.SelectedIndexChanged
        ' Update Secipe and Select Cnhannel boxes if Reading flag isn't set
        If Reading = False Then
            'Turn off TX mode
            If cmbSelectChan.SelectedIndex <> 4 Then
                cmbSelectChan.SelectedIndex = 4
            End If

            If cmbSelectChan2.SelectedIndex <> 4 Then
                cmbSelectChan2.SelectedIndex = 4
            End If

            ' SortPwrTblbyFreq uses this index to decide between delete, replace and insert.
            PwrTblFreqIndex = cmbPwrTblFreq.SelectedIndex

            ' This text marks the placeholder entry, so there is nothing to load.
            If cmbPwrTblFreq.Text = "Not Selected or Add" Then Exit Sub

            'Set the Select index if it doesn't exist
            If cmbPwrTblFreq.SelectedIndex < 0 Then cmbPwrTblFreq.SelectedIndex = LastFreq + 1
            If cmbPwrTblPwrLvl.SelectedIndex < 0 Then cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1

            'Load tuning student parameters for this frequency and power level

            rtbPwrTblPot.Text = CStr(PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex))
            rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center
            hsPwrTblPot.Value = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)

            'Send Power Table Freq to CTX
            SendCmd("*09" & CStr(PwrTblFreq(cmbPwrTblFreq.SelectedIndex)) & "t" & vbCr, 15, 2)

            'Cmd/Status = 60h, Freq table offset chosen here
            SendCmd("*60" & formattedHexint(cmbPwrTblFreq.SelectedIndex, 2) & vbCr, 1, 1)

            'Highlight the row
            If cmbPwrTblFreq.SelectedIndex > LastFreq Then
                dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Selected = False
            Else
                dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Selected = True
            End If

            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub SortPwrTblbyPwr(ByVal sender As Object)
        Dim i As Short
        Dim pwrtblindex As Short
        Dim pwtbli1 As Short

        'Check that the Value of the text box is not zero
        If Val(sender.Text) = 0 Then
            ' With no level selected, nothing is deleted.
            If PwrTblPwrLvlIndex > LastPower Then Exit Sub
            'Delete the current power level by shifting all values down
            LastPower = LastPower - 1
            For pwrtblindex = PwrTblPwrLvlIndex To 12
                'move everything down.
                PwrTblPwrLvl(pwrtblindex) = PwrTblPwrLvl(pwrtblindex + 1)
                For i = 0 To 4
                    PwrTblPot(i, pwrtblindex) = PwrTblPot(i, pwrtblindex + 1)
                Next i
            Next pwrtblindex
            Exit Sub
        End If

        ' Levels are stored times 100, so typing "2.5" stores 250.
        If PwrTblPwrLvl(LastPower) < sender.Text * 100 Then
            'Add to end of list
            LastPower = LastPower + 1
            PwrTblPwrLvl(LastPower) = sender.Text * 100
            ' An appended level copies the pot column of the previous level for every frequency
            ' row.
            For i = 4 To 0 Step -1
                PwrTblPot(i, LastPower) = PwrTblPot(i, LastPower - 1)
            Next i
            Exit Sub
        End If


        If PwrTblPwrLvlIndex >= LastPower Then
            'Check and see if value exists in current list, otherwise insert it in order
            For pwrtblindex = 0 To 12
                If PwrTblPwrLvl(pwrtblindex) = sender.Text * 100 Then
                    Exit Sub
                End If

                If PwrTblPwrLvl(pwrtblindex) > sender.Text * 100 Then
                    ' When the loop has run, pwtbli1 ends at pwrtblindex, so the new level lands
                    ' in the gap left by the shift.
                    For pwtbli1 = 12 To pwrtblindex + 1 Step -1
                        PwrTblPwrLvl(pwtbli1) = PwrTblPwrLvl(pwtbli1 - 1)
                        For i = 4 To 0 Step -1
                            PwrTblPot(i, pwtbli1) = PwrTblPot(i, pwtbli1 - 1)
                        Next i
                    Next pwtbli1
                    PwrTblPwrLvl(pwtbli1) = sender.Text * 100
                    LastPower = LastPower + 1
                    Exit Sub
                End If
            Next pwrtblindex
        Else
            'Replace the value at the current index
            PwrTblPwrLvl(PwrTblPwrLvlIndex) = sender.Text * 100
        End If
    End Sub

    Private Sub cmbPwrTblPwrLvl_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles cmbPwrTblPwrLvl.KeyPress
        If e.KeyChar = Chr(32) Then
            e.KeyChar = Chr(0)
        Else
            If e.KeyChar = Chr(27) Then
                e.KeyChar = Chr(0)
            Else
                If e.KeyChar = vbBack Then
                Else
                    If e.KeyChar = vbCr Then
                        Cursor = Cursors.WaitCursor

                        'Update power pot value.  This changes PwrTblPwrLvlIndex to match the new value, so can't be done ahead of this
                        SortPwrTblbyPwr(sender)

                        'Send Power information to modem
                        WritePwrTblLvl()

                        'Send pot information to modem
                        WritePwrTblPots()

                        'to fix issue where the power table pots and the labels are out of sync
                        Reading = True
                        Load_PwrTbl()
                        UpdateDOP()

                        SendCmd("*04" & vbCr, 1, 1)
                        Reading = False

                        Cursor = Cursors.Default

                    Else
                        ' A decimal point is allowed here because levels are entered as decimals
                        ' and stored times 100.
                        If InStr("0123456789.", e.KeyChar) <= 0 Then
                            e.KeyChar = Chr(0)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub cmbPwrTblPwrLvl_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmbPwrTblPwrLvl.SelectedIndexChanged
        ' Update Secipe and Select Cnhannel boxes if Reading flag isn't set
        If Reading = False Then
            If cmbPwrTblFreq.SelectedIndex < 0 Then cmbPwrTblFreq.SelectedIndex = LastFreq + 1
            'Load tuning student parameters for this frequency and power level
            rtbPwrTblPot.Text = CStr(PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex))
            rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center
            hsPwrTblPot.Value = PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)
            ' SortPwrTblbyPwr uses this index to decide between delete, replace and insert.
            PwrTblPwrLvlIndex = cmbPwrTblPwrLvl.SelectedIndex
        End If
    End Sub

End Class
