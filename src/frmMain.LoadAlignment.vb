' Fills the main form's labels, scroll controls, text boxes, radio buttons and power-table grid
' from the usage counters and from the alignment record currAlignmentData. Load_Alignment_Data
' does most of the work. It decodes packed bytes (gain bit fields, 16-bit signed words, hex-joined
' power bytes), then calls LoadDevTable, LoadBalTable and UpdateRNET, and ends with Load_PwrTbl,
' which rebuilds the grid through Load_dgvPwrPot. Per-channel deviation and balance boxes are
' filled and enabled only for channels whose FreqCh entry is non-zero; other channels show 0. The
' COMNHIPWR scroll value set here must fall inside the range SetPowerLimits last set. LastFreq,
' LastPower and the PwrTbl index fields are form-level state shared with the rest of frmMain.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows the usage counters only for firmware revisions above 4. For older revisions every
    ''' usage label reads "Not Implemented" and getusage is not called.
    ''' </summary>
    Public Sub Load_RadioUsage_Data()
        If fwrev > 4 Then

            ' The labels below copy the form-level fields RadioOnTime through TXSynthOOL as they
            ' stand after this call. The two temperature labels get a " °C" suffix.
            getusage() 'Reads Usage information

            lblRadioOnTime.Text = RadioOnTime
            lblTotal_TX_Time.Text = Total_TX_Time
            lblNumofPTTs.Text = NumofPTTs
            lblMaxTemp.Text = MaxTemp & " °C"
            lblMinTemp.Text = MinTemp & " °C"
            lblTimeOver75.Text = TimeOver75
            lblTimeOverFBTemp.Text = TimeOverFBTemp
            lblTOT_Act.Text = TOT_Act
            lblRXSynthOOL.Text = RXSynthOOL
            lblTXSynthOOL.Text = TXSynthOOL
        Else
            lblRadioOnTime.Text = "Not Implemented"
            lblTotal_TX_Time.Text = "Not Implemented"
            lblNumofPTTs.Text = "Not Implemented"
            lblMaxTemp.Text = "Not Implemented"
            lblMinTemp.Text = "Not Implemented"
            lblTimeOver75.Text = "Not Implemented"
            lblTimeOverFBTemp.Text = "Not Implemented"
            lblTOT_Act.Text = "Not Implemented"
            lblRXSynthOOL.Text = "Not Implemented"
            lblTXSynthOOL.Text = "Not Implemented"
        End If

    End Sub

    ''' <summary>
    ''' Pushes every alignment field into its control. The field is decoded first where needed, and
    ''' both the scroll control and its centred text box are set. Load_PwrTbl is called last, so the
    ''' tracking variables set just before it end up with the values it computes.
    ''' </summary>
    Public Sub Load_Alignment_Data()
        ' With this in force, any statement that raises an error is skipped and the next one runs.
        ' A value a control rejects leaves that control unchanged, and the load carries on
        ' silently.
        On Error Resume Next

        Dim tempval As Integer


        '*********************************************
        '******  ALF only needs to be done once  *****
        '*********************************************

        'Get the most current alignment data from what was read

        tempval = currAlignmentData.AuxInGNArray(0, 0)

        ' Row 0 of AuxInGNArray holds column 0 for the NXDN gain and column 1 for the analog gain.
        ' Column 3 is the packed gain-step byte decoded below.
        hsNXDNgain.Value = Val(tempval)
        rtbNXDNGain.Text = CStr(tempval)

        'Use the global alignment record as local variables were cleared when function exited
        rtbNXDNGain.SelectionAlignment = HorizontalAlignment.Center

        tempval = currAlignmentData.AuxInGNArray(0, 1)
        hsAnalogGain.Value = Val(tempval)
        rtbAnalogGain.Text = CStr(tempval)

        rtbAnalogGain.SelectionAlignment = HorizontalAlignment.Center

        ' this data is specific to the revision of the firmware
        ' Bit 2,1,0 are the AGC Gain setting
        tempval = currAlignmentData.AuxInGNArray(0, 3)
        ' Bits 3 to 5 (mask 56) pick the NXDN step and bits 0 to 2 (mask 7) pick the analog step.
        ' For a byte of 26, 26 And 56 = 24 checks the NXDN 9 dB button and 26 And 7 = 2 checks the
        ' analog 6 dB button. Exactly one test in each group matches.
        If (tempval And 56) = 0 Then
            rbNXDNgain0dB.Checked = True
        End If
        If (tempval And 56) = 8 Then
            rbNXDNgain3dB.Checked = True
        End If
        If (tempval And 56) = 16 Then
            rbNXDNgain6dB.Checked = True
        End If
        If (tempval And 56) = 24 Then
            rbNXDNgain9dB.Checked = True
        End If
        If (tempval And 56) = 32 Then
            rbNXDNgain12dB.Checked = True
        End If
        If (tempval And 56) = 40 Then
            rbNXDNgain16dB.Checked = True
        End If
        If (tempval And 56) = 48 Then
            rbNXDNgain19dB.Checked = True
        End If
        If (tempval And 56) = 56 Then
            rbNXDNgain22dB.Checked = True
        End If
        If (tempval And 7) = 0 Then
            rbAnalog_gain0dB.Checked = True
        End If
        If (tempval And 7) = 1 Then
            rbAnalog_gain3dB.Checked = True
        End If
        If (tempval And 7) = 2 Then
            rbAnalog_gain6dB.Checked = True
        End If
        If (tempval And 7) = 3 Then
            rbAnalog_gain9dB.Checked = True
        End If
        If (tempval And 7) = 4 Then
            rbAnalog_gain12dB.Checked = True
        End If
        If (tempval And 7) = 5 Then
            rbAnalog_gain16dB.Checked = True
        End If
        If (tempval And 7) = 6 Then
            rbAnalog_gain19dB.Checked = True
        End If
        If (tempval And 7) = 7 Then
            rbAnalog_gain22dB.Checked = True
        End If

        ' set Rx Gain
        'this uses FW Rev data out reg 3 but byte 0
        tempval = currAlignmentData.AuxOutGNArray(0, 0)
        ' AuxOutGNArray(0, 0) is the receive gain.
        hsRXGN.Value = tempval
        'Use the global alignment record as local variables were cleared when function exited
        If tempval <> 0 Then
            ' The "###" format renders zero as an empty string, which is why zero takes the
            ' separate branch that writes "0".
            rtbRXGN.Text = Format(tempval, "###")
        Else
            rtbRXGN.Text = "0"
        End If

        rtbRXGN.SelectionAlignment = HorizontalAlignment.Center

        ' Both squelch scrolls get the -137 to -58 range before any value is assigned to them. The
        ' range checks on the carrier-detect values below use these same limits.
        hsLoSqSet.Maximum = -58
        hsLoSqSet.Minimum = -137

        hsHiSq.Maximum = -58
        hsHiSq.Minimum = -137
        rtbHiSq.MaxLength = 4
        rtbLoSqSet.MaxLength = 4
        rtbCD_CAL_LOW.MaxLength = 4
        rtbCD_CAL_HI.MaxLength = 4

        ' Frequency adjust for Transmitter plus Frequency adjust for receiver

        Dim tempTXValue As Integer
        Dim tmptempval As Single

        ' The carrier-detect word is stored low byte first. It is read as (word - 65536) / 10, so
        ' the result is always negative. For the word 64596, (64596 - 65536) / 10 gives -94, which
        ' is shown as "-94.0".
        tmptempval = ((currAlignmentData.CarDetOnSet(0, 1) * 256) + currAlignmentData.CarDetOnSet(0, 0))

        'Now convert from 2's compliment.


        tmptempval = ((65536 - tmptempval) * -1) / 10
        ' A word of 0 decodes to -6553.6. Any decoded value outside the scroll range raises a
        ' message and falls back to -137, so the scroll assignment that follows stays in range.
        If tmptempval > hsHiSq.Maximum Or tmptempval < hsHiSq.Minimum Then
            MsgBox("Carrier Detect On is out of range and must be Set.", MsgBoxStyle.OkOnly, "Carrier Detect Out of Range!")
            tmptempval = hsHiSq.Minimum
        End If


        hsHiSq.Value = tmptempval
        rtbHiSq.Text = Format(tmptempval, "###.0")

        rtbHiSq.SelectionAlignment = HorizontalAlignment.Center

        ' The off threshold uses the same decoding and fallback as the on threshold above.
        tmptempval = ((currAlignmentData.CarDetOffSet(0, 1) * 256) + currAlignmentData.CarDetOffSet(0, 0))

        tmptempval = ((65536 - tmptempval) * -1) / 10
        If tmptempval > hsLoSqSet.Maximum Or tmptempval < hsLoSqSet.Minimum Then
            MsgBox("Carrier Detect Off is out of range and must be Set.", MsgBoxStyle.OkOnly, "Carrier Detect Out of Range!")
            tmptempval = hsLoSqSet.Minimum
        End If

        hsLoSqSet.Value = tmptempval
        rtbLoSqSet.Text = Format(tmptempval, "###.0")

        rtbLoSqSet.SelectionAlignment = HorizontalAlignment.Center

        ' The sign comes from bit 7 of the high byte, and only then is the full 16-bit word
        ' negated. For (0,0)=&HFB and (0,1)=&HFF the word is 65531 and the trim is -5. The
        ' positive branch reads the low byte, so positive trims run from 0 to 255.
        If currAlignmentData.TX_FR_REF(0, 1) And &H80 Then ' sign bit on
            tempTXValue = (currAlignmentData.TX_FR_REF(0, 1) * 256) + currAlignmentData.TX_FR_REF(0, 0)
            tmptempval = (((Not tempTXValue) And 65535) + 1) * -1
        Else
            tmptempval = currAlignmentData.TX_FR_REF(0, 0)
        End If
        hsTXFreq.Value = tmptempval
        rtbTXFreq.Text = CStr(tmptempval)
        rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center

        Dim tempRXValue As Integer

        ' Same sign handling as the transmit trim. For a high byte of &HFF and a low byte of &H80
        ' the word is 65408, Not plus the 16-bit mask gives 127, and the trim comes out as -128.
        If currAlignmentData.RX_FR_REF(0, 1) And &H80 Then ' sign bit on
            tempRXValue = (currAlignmentData.RX_FR_REF(0, 1) * 256) + currAlignmentData.RX_FR_REF(0, 0)
            tmptempval = (((Not tempRXValue) And 65535) + 1) * -1
        Else
            tmptempval = currAlignmentData.RX_FR_REF(0, 0)
        End If

        hsRXFreq.Value = tmptempval
        rtbRXFreq.Text = CStr(tmptempval)
        rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center
        '*********************************************
        '****** Frequency Data sets must be done for each switch of channel  *****
        '*********************************************

        'Get the most current Deviation data from what was read
        Call LoadDevTable()

        'The display table data has to be updated
        Dim tmptemp As String

        ' After LoadDevTable fills the per-channel boxes, the analog deviation low and high values
        ' go to their scroll and text pair.
        tmptemp = CStr(currAlignmentData.ADEVSL)
        hsADEVL.Value = Val(tmptemp)
        rtbADEVL.Text = tmptemp
        rtbADEVL.SelectionAlignment = HorizontalAlignment.Center

        tmptemp = CStr(currAlignmentData.ADEVSH)
        hsADEVH.Value = Val(tmptemp)
        rtbADEVH.Text = tmptemp
        rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

        '****Do Analog Tx Balance for each channel
        'Get the most current Balance data from what was read
        Call LoadBalTable()

        'The display tables needs to be updated
        hsABALL.Value = currAlignmentData.ABALL
        rtbABALL.Text = CStr(currAlignmentData.ABALL)
        rtbABALL.SelectionAlignment = HorizontalAlignment.Center
        hsABALH.Value = currAlignmentData.ABALH
        rtbABALH.Text = CStr(currAlignmentData.ABALH)
        rtbABALH.SelectionAlignment = HorizontalAlignment.Center

        '****Do Tx Power for each channel
        Call LoadHiPowerTable()

        ' The two bytes become four hex digits, byte 0 first, which hex2num converts to a number.
        ' The scroll takes the raw count and the text shows it divided by 100, so a raw 2500
        ' displays as "25".
        tmptemp = CStr(hex2num(formattedHex(currAlignmentData.COMNHIPWR(0), 2) & formattedHex(currAlignmentData.COMNHIPWR(1), 2)))
        hsCOMNHIPWR.Value = Val(tmptemp)
        rtbCOMNHIPWR.Text = CStr(CDbl(tmptemp) / 100)
        rtbCOMNHIPWR.SelectionAlignment = HorizontalAlignment.Center

        ' Need to determine the correct R-Net characteristic for this alignment data
        UpdateRNET()


        tmptemp = CStr(currAlignmentData.Data_RX_Gain)
        hsRX_Gain.Value = Val(tmptemp)
        rtbRX_Gain.Text = tmptemp
        rtbRX_Gain.SelectionAlignment = HorizontalAlignment.Center


        tmptemp = CStr(currAlignmentData.Data_RX_Offset)
        hsRX_Offset.Value = Val(tmptemp)
        rtbRX_Offset.Text = tmptemp
        rtbRX_Offset.SelectionAlignment = HorizontalAlignment.Center

        'Determine what mode radio is set to and display correct filter options
        Select Case currAlignmentData.ChanBandWidth(0, 0)
            ' The first byte of each channel's bandwidth entry is a letter: S, N or A. Any other
            ' code leaves that channel's buttons as they were. The handler is called directly so
            ' its work runs even when the button was already checked and no change event fires.
            Case Asc("S")
                rbNXDNbwSCH1.Checked = True
                rbNXDNbwSCH_CheckedChanged(rbNXDNbwSCH1, New System.EventArgs())
            Case Asc("N")
                rbNXDNbwNCH1.Checked = True
                rbNXDNbwNCH_CheckedChanged(rbNXDNbwNCH1, New System.EventArgs())
            Case Asc("A")
                rbANALOGCH1.Checked = True
                rbANALOGCH1_CheckedChanged(rbANALOGCH1, New System.EventArgs())
        End Select

        Select Case currAlignmentData.ChanBandWidth(1, 0)
            Case Asc("S")
                rbNXDNbwSCH2.Checked = True
                rbNXDNbwSCH_CheckedChanged(rbNXDNbwSCH2, New System.EventArgs())
            Case Asc("N")
                rbNXDNbwNCH2.Checked = True
                rbNXDNbwNCH_CheckedChanged(rbNXDNbwNCH2, New System.EventArgs())
            Case Asc("A")
                rbANALOGCH2.Checked = True
                ' All analog channels share the channel 1 handler, and each passes its own button
                ' as sender.
                rbANALOGCH1_CheckedChanged(rbANALOGCH2, New System.EventArgs())
        End Select

        Select Case currAlignmentData.ChanBandWidth(2, 0)
            Case Asc("S")
                rbNXDNbwSCH3.Checked = True
                rbNXDNbwSCH_CheckedChanged(rbNXDNbwSCH3, New System.EventArgs())
            Case Asc("N")
                rbNXDNbwNCH3.Checked = True
                rbNXDNbwNCH_CheckedChanged(rbNXDNbwNCH3, New System.EventArgs())
            Case Asc("A")
                rbANALOGCH3.Checked = True
                rbANALOGCH1_CheckedChanged(rbANALOGCH3, New System.EventArgs())
        End Select

        Select Case currAlignmentData.ChanBandWidth(3, 0)
            Case Asc("S")
                rbNXDNbwSCH4.Checked = True
                rbNXDNbwSCH_CheckedChanged(rbNXDNbwSCH4, New System.EventArgs())
            Case Asc("N")
                rbNXDNbwNCH4.Checked = True
                rbNXDNbwNCH_CheckedChanged(rbNXDNbwNCH4, New System.EventArgs())
            Case Asc("A")
                rbANALOGCH4.Checked = True
                rbANALOGCH1_CheckedChanged(rbANALOGCH4, New System.EventArgs())
        End Select

        ' A set disable flag greys out the matching transmit group and ticks its checkbox; a clear
        ' flag does the reverse. The analog flag below is handled the same way.
        If Not NXDN_Mic_PreAmp_Disable Then
            gbNXDNTX.Enabled = True
            cbDisAbleNXDNMicPreAmp.Checked = False
        Else
            gbNXDNTX.Enabled = False
            cbDisAbleNXDNMicPreAmp.Checked = True
        End If

        If Not Analog_Mic_PreAmp_Disable Then
            gbAnalogTx.Enabled = True
            cbDisAbleAnalogMicPreAmp.Checked = False
        Else
            gbAnalogTx.Enabled = False
            cbDisAbleAnalogMicPreAmp.Checked = True
        End If

        'Alignment Tracking Variable
        LastFreq = 0
        LastPower = 0

        hsPwrTblPot.Enabled = False
        tcAlignIndex = 0

        ' Load_PwrTbl resets LastFreq to -1 and recounts both LastFreq and LastPower from the
        ' table, so it overrides the zeroes written just above.
        Call Load_PwrTbl()

        'Load Context Help
        Call Load_Tool_Tips()

    End Sub


    ''' <summary>
    ''' Sets the transmit power tags and the scroll range by power class. The high class allows 500
    ''' to 3049, which is 5.00 to 30.49 after the divide by 100 used for display. The low class
    ''' allows 0 to 1600.
    ''' </summary>
    Public Sub SetPowerLimits()
        'set limits for transmit power limits
        If HighPower Then
            rtbPWRHCh1.Tag = "D|5|30|"
            rtbPWRHCh2.Tag = "D|5|30|"
            rtbPWRHCh3.Tag = "D|5|30|"
            rtbPWRHCh4.Tag = "D|5|30|"
            rtbCOMNHIPWR.Tag = "D|5|30|"


            hsCOMNHIPWR.Minimum = 500
            hsCOMNHIPWR.Maximum = 3049
        Else
            rtbPWRHCh1.Tag = "D|0|15|"
            rtbPWRHCh2.Tag = "D|0|15|"
            rtbPWRHCh3.Tag = "D|0|15|"
            rtbPWRHCh4.Tag = "D|0|15|"
            rtbCOMNHIPWR.Tag = "D|0|15|"

            hsCOMNHIPWR.Minimum = 0
            hsCOMNHIPWR.Maximum = 1600
        End If


    End Sub
    ''' <summary>
    ''' Rebuilds the frequency and power-level lists from PwrTblFreq and PwrTblPwrLvl, then rebuilds
    ''' the grid. Both lists end up selecting their trailing "Not Selected or Add" entry, and both
    ''' indexes are saved in the PwrTbl index fields.
    ''' </summary>
    Private Sub Load_PwrTbl()

        Dim i As Integer

        cmbPwrTblFreq.Items.Clear()
        cmbPwrTblPwrLvl.Items.Clear()

        ' An empty table leaves LastFreq at -1, so LastFreq + 1 is the trailing entry.
        LastFreq = -1
        LastPower = 0
        ' There are at most five frequency slots, and the first zero ends the list. With 450, 460,
        ' 0 the list holds two entries and LastFreq is 1.
        For i = 0 To 4
            If PwrTblFreq(i) = 0 Then Exit For
            LastFreq = i
            cmbPwrTblFreq.Items.Add(PwrTblFreq(i))
        Next i
        'Add "Not Selected or Add" item to end of list
        cmbPwrTblFreq.Items.Add("Not Selected or Add")

        'Then add values as they exist
        cmbPwrTblPwrLvl.Items.Add(PwrTblPwrLvl(0) / 100)

        ' Level 0 is always added, even when it is zero. Slots 1 to 12 stop at the first zero.
        ' With levels 500, 1000, 0 the list shows 5 and 10, and LastPower is 1.
        For i = 1 To 12
            If PwrTblPwrLvl(i) = 0 Then Exit For
            LastPower = i
            cmbPwrTblPwrLvl.Items.Add(PwrTblPwrLvl(i) / 100)
        Next i
        'Add "Not Selected or Add" item to end of list
        cmbPwrTblPwrLvl.Items.Add("Not Selected or Add")

        'Call Load_dgvPwrPot to format the datagrid view
        Load_dgvPwrPot()

        ' LastFreq + 1 and LastPower + 1 are the positions of the trailing entries. In the example
        ' above both are 2.
        cmbPwrTblFreq.SelectedIndex = LastFreq + 1
        PwrTblFreqIndex = LastFreq + 1 ' remember the last user SELECTION
        cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1
        PwrTblPwrLvlIndex = LastPower + 1

        'Make sure that no row is highlighted
        For i = 0 To LastFreq
            ' This must run after Load_dgvPwrPot has rebuilt the rows. When LastFreq is -1 the
            ' loop does not run.
            dgvPwrPot.Rows(i).Selected = False
        Next

    End Sub
    ''' <summary>
    ''' Lays out the pot table as 5 frequency rows by 13 power-level columns. Blank cells mark slots
    ''' past the last frequency or level. Zero pots inside the used area show "0".
    ''' </summary>
    Private Sub Load_dgvPwrPot()
        'Set the datagrid control properties.
        Dim i As Integer
        Dim j As Integer
        Dim LastPwrlvlIndex As Integer ' used for col headers
        Dim LastFreqIndex As Integer
        ' COLUMNS ARE POWER LEVELS, ROWS ARE FREQUENCY VALUES
        LastPwrlvlIndex = 0
        LastFreqIndex = 0
        ' Dropping to zero rows and columns first clears the old cells and headers before the
        ' fixed 5 by 13 size is applied.
        dgvPwrPot.RowCount = 0
        dgvPwrPot.ColumnCount = 0

        dgvPwrPot.RowCount = 5
        dgvPwrPot.ColumnCount = 13

        dgvPwrPot.Focus() ' set focus so ClearSelection works

        ' Set Row Headers
        i = 0
        ' LastFreqIndex records the first row with a zero frequency. It stays 0 when every
        ' frequency is set, and also when the first one is zero. The new-row placeholder is
        ' skipped without advancing i.
        For Each row As DataGridViewRow In dgvPwrPot.Rows
            If row.IsNewRow Then Continue For
            If PwrTblFreq(i) <> 0 Then
                row.HeaderCell.Value = PwrTblFreq(i)
            ElseIf LastFreqIndex = 0 Then
                LastFreqIndex = i
            End If
            i += 1
        Next

        ' make column entries better than column number - easier to read
        With dgvPwrPot
            ' Column headers show the level divided by 100. Column 0 is always named, and later
            ' zero levels get blank names. LastPwrlvlIndex records the first such blank column and
            ' stays 0 if none is blank.
            For i = 0 To 12
                .Columns(i).SortMode = DataGridViewColumnSortMode.NotSortable
                If PwrTblPwrLvl(i) / 100 = 0 And i <> 0 Then
                    .Columns(i).Name = ""
                    If LastPwrlvlIndex = 0 Then LastPwrlvlIndex = i
                Else
                    .Columns(i).Name = PwrTblPwrLvl(i) / 100
                End If

            Next
            .SelectionMode = DataGridViewSelectionMode.FullRowSelect
            .MultiSelect = False
        End With

        With dgvPwrPot.Rows
            For i = 0 To 4
                For j = 0 To 12
                    ' With frequencies 450, 460 and levels 500, 1000, 1500, LastFreqIndex is 2 and
                    ' LastPwrlvlIndex is 3. A zero pot at row 1, column 2 shows "0", while row 2,
                    ' column 0 shows blank. When either index stayed 0, every zero pot is shown
                    ' blank.
                    If PwrTblPot(i, j) = 0 Then
                        If j < LastPwrlvlIndex And i < LastFreqIndex Then
                            .Item(i).Cells(j).Value = "0"
                        Else
                            .Item(i).Cells(j).Value = ""
                        End If
                    Else
                        .Item(i).Cells(j).Value = PwrTblPot(i, j)
                    End If
                Next j
            Next i
        End With
        ' Under Mono the AllCells and AutoSizeToAllHeaders modes are not applied by themselves.
        dgvPwrPot.AutoResizeColumns()
        dgvPwrPot.AutoResizeRowHeadersWidth(DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders)

    End Sub

    ''' <summary>
    ''' Each channel with a non-zero first FreqCh entry shows its MODBAL value and is editable. Any
    ''' other channel shows 0 and is disabled.
    ''' </summary>
    Public Sub LoadBalTable()
        'Load Balance Levels
        If FreqCh(0, 0) <> 0 Then
            rtbMODBALCh1.Text = CStr(currAlignmentData.MODBAL(0))
            rtbMODBALCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh1.Enabled = True
        Else
            rtbMODBALCh1.Text = CStr(0)
            rtbMODBALCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh1.Enabled = False
        End If

        If FreqCh(1, 0) <> 0 Then
            rtbMODBALCh2.Text = CStr(currAlignmentData.MODBAL(1))
            rtbMODBALCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh2.Enabled = True
        Else
            rtbMODBALCh2.Text = CStr(0)
            rtbMODBALCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh2.Enabled = False
        End If
        If FreqCh(2, 0) <> 0 Then
            rtbMODBALCh3.Text = CStr(currAlignmentData.MODBAL(2))
            rtbMODBALCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh3.Enabled = True
        Else
            rtbMODBALCh3.Text = CStr(0)
            rtbMODBALCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh3.Enabled = False
        End If
        If FreqCh(3, 0) <> 0 Then
            rtbMODBALCh4.Text = CStr(currAlignmentData.MODBAL(3))
            rtbMODBALCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh4.Enabled = True
        Else
            rtbMODBALCh4.Text = CStr(0)
            rtbMODBALCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbMODBALCh4.Enabled = False
        End If

    End Sub
    ''' <summary>
    ''' Fills the analog, N and S deviation boxes for each of the four channels under the same
    ''' FreqCh rule as LoadBalTable. The S boxes are enabled in both branches, so an unused channel
    ''' still has an editable S box showing 0.
    ''' </summary>
    Public Sub LoadDevTable()
        Dim tmpvalue As Integer


        If FreqCh(0, 0) <> 0 Then
            tmpvalue = currAlignmentData.DEVIATIONA(0)
            rtbDevACh1.Text = CStr(tmpvalue)
            rtbDevACh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevACh1.Enabled = True
            tmpvalue = currAlignmentData.DEVIATIONN(0)
            rtbDevNCh1.Text = CStr(tmpvalue)
            rtbDevNCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevNCh1.Enabled = True
            tmpvalue = currAlignmentData.DEVIATIONS(0)
            rtbDevSCh1.Text = CStr(tmpvalue)
            rtbDevSCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevSCh1.Enabled = True ' devpot changed to single EEPROM value
        Else
            rtbDevACh1.Text = CStr(0)
            rtbDevACh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevACh1.Enabled = False
            rtbDevNCh1.Text = CStr(0)
            rtbDevNCh1.SelectionAlignment = HorizontalAlignment.Center
            rtbDevNCh1.Enabled = False
            rtbDevSCh1.Text = CStr(0)
            rtbDevSCh1.SelectionAlignment = HorizontalAlignment.Center
            ' The S box stays enabled here too. The same holds for channels 2 to 4 below.
            rtbDevSCh1.Enabled = True
        End If
        If FreqCh(1, 0) <> 0 Then
            tmpvalue = currAlignmentData.DEVIATIONA(1)
            rtbDevACh2.Text = CStr(tmpvalue)
            rtbDevACh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevACh2.Enabled = True
            tmpvalue = currAlignmentData.DEVIATIONN(1)
            rtbDevNCh2.Text = CStr(tmpvalue)
            rtbDevNCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevNCh2.Enabled = True
            tmpvalue = currAlignmentData.DEVIATIONS(1)
            rtbDevSCh2.Text = CStr(tmpvalue)
            rtbDevSCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevSCh2.Enabled = True ' devpot changed to single EEPROM value
        Else
            rtbDevACh2.Text = CStr(0)
            rtbDevACh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevACh2.Enabled = False
            rtbDevNCh2.Text = CStr(0)
            rtbDevNCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevNCh2.Enabled = False
            rtbDevSCh2.Text = CStr(0)
            rtbDevSCh2.SelectionAlignment = HorizontalAlignment.Center
            rtbDevSCh2.Enabled = True
        End If

        If FreqCh(2, 0) <> 0 Then
            tmpvalue = currAlignmentData.DEVIATIONA(2)
            rtbDevACh3.Text = CStr(tmpvalue)
            rtbDevACh3.SelectionAlignment = HorizontalAlignment.Center
            rtbDevACh3.Enabled = True
            tmpvalue = currAlignmentData.DEVIATIONN(2)
            rtbDevNCh3.Text = CStr(tmpvalue)
            rtbDevNCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbDevNCh3.Enabled = True
            tmpvalue = currAlignmentData.DEVIATIONS(2)
            rtbDevSCh3.Text = CStr(tmpvalue)
            rtbDevSCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbDevSCh3.Enabled = True ' devpot changed to single EEPROM value

        Else
            rtbDevACh3.Text = CStr(0)
            rtbDevACh3.SelectionAlignment = HorizontalAlignment.Center
            rtbDevACh3.Enabled = False
            rtbDevNCh3.Text = CStr(0)
            rtbDevNCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbDevNCh3.Enabled = False
            rtbDevSCh3.Text = CStr(0)
            rtbDevSCh3.SelectionAlignment = HorizontalAlignment.Center
            rtbDevSCh3.Enabled = True
        End If

        If FreqCh(3, 0) <> 0 Then
            tmpvalue = currAlignmentData.DEVIATIONA(3)
            rtbDevACh4.Text = CStr(tmpvalue)
            rtbDevACh4.SelectionAlignment = HorizontalAlignment.Center
            rtbDevACh4.Enabled = True
            tmpvalue = currAlignmentData.DEVIATIONN(3)
            rtbDevNCh4.Text = CStr(tmpvalue)
            rtbDevNCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbDevNCh4.Enabled = True
            tmpvalue = currAlignmentData.DEVIATIONS(3)
            rtbDevSCh4.Text = CStr(tmpvalue)
            rtbDevSCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbDevSCh4.Enabled = True ' devpot changed to single EEPROM value
        Else
            rtbDevACh4.Text = CStr(0)
            rtbDevACh4.SelectionAlignment = HorizontalAlignment.Center
            rtbDevACh4.Enabled = False
            rtbDevNCh4.Text = CStr(0)
            rtbDevNCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbDevNCh4.Enabled = False
            rtbDevSCh4.Text = CStr(0)
            rtbDevSCh4.SelectionAlignment = HorizontalAlignment.Center
            rtbDevSCh4.Enabled = True
        End If

    End Sub

End Class
