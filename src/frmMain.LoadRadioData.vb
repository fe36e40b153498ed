' Fills the main form's alignment, settings and encryption controls from radio data already held
' in memory (RadioData, currAlignmentData and module flags). Load_Frequency_Data decodes each
' channel's ASCII TX/RX frequency into the text boxes and both channel combo lists. It also stores
' the raw digit strings in FreqCh. LoadHiPowerTable reads FreqCh to decide which power boxes to
' enable, so the frequency load should run first. Load_EncryptData maps the per-channel cipher
' pointers onto combo indexes and then calls loadKeyData, which rebuilds the 64-row key grid and
' raises the grid's click handler itself.
Imports System.IO.Ports
Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private d As OpenFileDialog


    ''' <summary>
    ''' Code to Load Hardware Control Set to Normal HighPower Set, Channel 1 
    ''' </summary>
    ''' <remarks></remarks>
    Sub LoadHiPowerTable()
        'Will read the PWR HI values and load up the rtb boxes with the respective values
        Dim PWRVal As String


        ' FreqCh(k, 0) is set by Load_Frequency_Data only for channels whose TX frequency is
        ' programmed, so a zero here leaves the channel's box disabled and showing 0.
        If (FreqCh(0, 0) <> 0) Then
            ' Index 1 is formatted ahead of index 0, so it supplies the leading digits of the
            ' combined value. For example, if hex2num returns 1200, the box shows 12.
            PWRVal = hex2num(formattedHex(currAlignmentData.PWRH(0, 1), 2) & formattedHex(currAlignmentData.PWRH(0, 0), 2))
            ' Dividing by 100 shows the stored value with two implied decimals.
            rtbPWRHCh1.Text = PWRVal / 100
            ' Alignment is applied after the text is set, so it covers the text just written.
            rtbPWRHCh1.SelectionAlignment = HorizontalAlignment.Center 'center text
            rtbPWRHCh1.Enabled = True
        Else
            rtbPWRHCh1.Text = 0
            rtbPWRHCh1.SelectionAlignment = HorizontalAlignment.Center 'center text
            rtbPWRHCh1.Enabled = False
        End If

        If (FreqCh(1, 0) <> 0) Then
            PWRVal = hex2num(formattedHex(currAlignmentData.PWRH(1, 1), 2) & formattedHex(currAlignmentData.PWRH(1, 0), 2))
            rtbPWRHCh2.Text = PWRVal / 100
            rtbPWRHCh2.SelectionAlignment = HorizontalAlignment.Center 'center text
            rtbPWRHCh2.Enabled = True
        Else
            rtbPWRHCh2.Text = 0
            rtbPWRHCh2.SelectionAlignment = HorizontalAlignment.Center 'center text
            rtbPWRHCh2.Enabled = False
        End If

        If (FreqCh(2, 0) <> 0) Then
            PWRVal = hex2num(formattedHex(currAlignmentData.PWRH(2, 1), 2) & formattedHex(currAlignmentData.PWRH(2, 0), 2))
            rtbPWRHCh3.Text = PWRVal / 100
            rtbPWRHCh3.SelectionAlignment = HorizontalAlignment.Center 'center text
            rtbPWRHCh3.Enabled = True
        Else
            rtbPWRHCh3.Text = 0
            rtbPWRHCh3.SelectionAlignment = HorizontalAlignment.Center 'center text
            rtbPWRHCh3.Enabled = False
        End If

        If (FreqCh(3, 0) <> 0) Then
            PWRVal = hex2num(formattedHex(currAlignmentData.PWRH(3, 1), 2) & formattedHex(currAlignmentData.PWRH(3, 0), 2))
            rtbPWRHCh4.Text = PWRVal / 100
            rtbPWRHCh4.SelectionAlignment = HorizontalAlignment.Center 'center text
            rtbPWRHCh4.Enabled = True
        Else
            rtbPWRHCh4.Text = 0
            rtbPWRHCh4.SelectionAlignment = HorizontalAlignment.Center 'center text
            rtbPWRHCh4.Enabled = False
        End If

        ' Called here and at the end of Load_Frequency_Data; its body is empty.
        UpdateRNET()
    End Sub


    Sub Load_Frequency_Data()
        ' Any failing statement is skipped and execution continues, so a bad channel entry leaves
        ' that box with its previous or partial text rather than stopping the load.
        On Error Resume Next
        Dim FrequencyString As String
        Dim WorkingChanFreq As Long
        Dim k As Int32
        Dim TXFREQ As String
        Dim RXFREQ As String
        Dim Quo500 As Long
        Dim Quo625 As Long
        Dim Mod625 As Long
        Dim Mod500 As Long
        Dim AlignFREQL As Double
        Dim AlignFREQH As Double
        Dim FormattedFrequencyString As String
        Dim EdgeFreq As String
        Dim TEMPBAND As String
        Dim ChanIndex As Short

        Dim strFormat As String
        ' Both model types use the same six-decimal format.
        If VHFmodel Then
            strFormat = "###.000000"
        Else
            strFormat = "###.000000"
        End If
        ' Both lists are rebuilt from scratch so repeated loads do not duplicate entries.
        cmbSelectChan.Items.Clear()
        cmbSelectChan2.Items.Clear()

        'This is for NXDN Channel Assignment.  We always have 4 channels, so we will always walk 4 channels here.
        'For every channel 1-4 we will walk the TX and RX frequency and load them into the channel frequency table.

        'We will not bother with HI or Low power walks since the NXDN will not use them anyway.
        For k = 0 To 3 Step 1
            'Here we need to walk the bandwidth byte
            Select Case currAlignmentData.ChanBandWidth(k, 0)
                ' 'S', 'N' and 'A' map to 0, 1 and 2. Any other byte leaves AlignBandWidth at its
                ' previous value, and after the loop it holds the last matched channel's code
                ' until it is set again below.
                Case Asc("S")
                    AlignBandWidth = 0
                Case Asc("N")
                    AlignBandWidth = 1
                Case Asc("A")
                    AlignBandWidth = 2
            End Select

            ' Three leading ASCII '0' digits mark the TX half as unprogrammed. Dashes are shown
            ' and FreqCh(k, 0) is not written, so it keeps whatever it held before.
            If ((RadioData.ChanStruct(k, 0) = Asc("0"c)) And _
                (RadioData.ChanStruct(k, 1) = Asc("0"c)) And _
                (RadioData.ChanStruct(k, 2) = Asc("0"c))) Then
                TXFREQ = "---.------"
            Else
                ' Bytes 0-8 hold the TX frequency as nine ASCII digits with no decimal point.
                FrequencyString = Chr(RadioData.ChanStruct(k, 0)) & _
                                  Chr(RadioData.ChanStruct(k, 1)) & _
                                  Chr(RadioData.ChanStruct(k, 2)) & _
                                  Chr(RadioData.ChanStruct(k, 3)) & _
                                  Chr(RadioData.ChanStruct(k, 4)) & _
                                  Chr(RadioData.ChanStruct(k, 5)) & _
                                  Chr(RadioData.ChanStruct(k, 6)) & _
                                  Chr(RadioData.ChanStruct(k, 7)) & _
                                  Chr(RadioData.ChanStruct(k, 8))
                FreqCh(k, 0) = FrequencyString
                ' A decimal point goes after the first three digits, e.g. "451125000" becomes
                ' "451.125000", which Val reads as 451.125 and Format renders as "451.125000".
                FormattedFrequencyString = Mid(FrequencyString, 1, 3) & "." & Mid(FrequencyString, 4)
                TXFREQ = Format(Val(FormattedFrequencyString), strFormat)
            End If
            ' Same test for the RX half, which is stored in bytes 9-17.
            If ((RadioData.ChanStruct(k, 9) = Asc("0"c)) And _
                (RadioData.ChanStruct(k, 10) = Asc("0"c)) And _
                (RadioData.ChanStruct(k, 11) = Asc("0"c))) Then
                RXFREQ = "---.------"
            Else
                FrequencyString = Chr(RadioData.ChanStruct(k, 9)) & _
                                  Chr(RadioData.ChanStruct(k, 10)) & _
                                  Chr(RadioData.ChanStruct(k, 11)) & _
                                  Chr(RadioData.ChanStruct(k, 12)) & _
                                  Chr(RadioData.ChanStruct(k, 13)) & _
                                  Chr(RadioData.ChanStruct(k, 14)) & _
                                  Chr(RadioData.ChanStruct(k, 15)) & _
                                  Chr(RadioData.ChanStruct(k, 16)) & _
                                  Chr(RadioData.ChanStruct(k, 17))
                FreqCh(k, 1) = FrequencyString
                FormattedFrequencyString = Mid(FrequencyString, 1, 3) & "." & Mid(FrequencyString, 4)
                RXFREQ = Format(Val(FormattedFrequencyString), strFormat)
            End If
            Select Case k
                Case 0
                    rtbTXFreq_1.Text = TXFREQ
                    rtbRXFreq_1.Text = RXFREQ
                    rtbTXFreq_1.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_1.SelectionAlignment = HorizontalAlignment.Center
                Case 1
                    rtbTXFreq_2.Text = TXFREQ
                    rtbRXFreq_2.Text = RXFREQ
                    rtbTXFreq_2.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_2.SelectionAlignment = HorizontalAlignment.Center
                Case 2
                    rtbTXFreq_3.Text = TXFREQ
                    rtbRXFreq_3.Text = RXFREQ
                    rtbTXFreq_3.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_3.SelectionAlignment = HorizontalAlignment.Center
                Case 3
                    rtbTXFreq_4.Text = TXFREQ
                    rtbRXFreq_4.Text = RXFREQ
                    rtbTXFreq_4.SelectionAlignment = HorizontalAlignment.Center
                    rtbRXFreq_4.SelectionAlignment = HorizontalAlignment.Center
            End Select
            ' Items 0-3 of each list correspond to channels 1-4 in order.
            cmbSelectChan.Items.Add("Channel " & CStr(k + 1) & "    TX:   " & TXFREQ & " MHz,    RX:  " & RXFREQ & " MHz")
            cmbSelectChan2.Items.Add("Channel " & CStr(k + 1) & "    TX:   " & TXFREQ & " MHz,    RX:  " & RXFREQ & " MHz")
        Next k
        'Add the hardware controlled channel item
        cmbSelectChan.Items.Add("Channel Controlled by Hardware")
        ' This entry is always index 4 in both lists, which the SelectedIndex = 4 lines below rely
        ' on.
        cmbSelectChan2.Items.Add("Channel Controlled by Hardware")
        'Add the Frequency Selection Items
        'First calculate the 5 and 6.25 Values

        EdgeFreq = RadioData.ReadOnlys.RADFRQL
        ' EdgeFreq is read as MHz; times 100000 gives units of 10 Hz, so 625 and 500 below are the
        ' 6.25 kHz and 5 kHz steps. The 75 is added before the remainders are taken.
        WorkingChanFreq = CType((Val(EdgeFreq) * 1000 * 100) + 75, Long)
        Quo625 = WorkingChanFreq \ 625
        Quo500 = WorkingChanFreq \ 500
        Mod625 = WorkingChanFreq - (Quo625 * 625)
        Mod500 = WorkingChanFreq - (Quo500 * 500)
        ' The raster whose remainder is smaller wins, and a tie picks 5 kHz. For example,
        ' 136.00625 gives 13600700, with Mod625 = 75 and Mod500 = 200, so the 6.25 kHz branch
        ' runs. That yields CLng(21761) * 6.25 / 1000 = 136.00625. 450.000 gives 75 and 75 and
        ' takes the 5 kHz branch.
        If Mod625 < Mod500 Then
            ' CLng rounds to the nearest whole step, so the edge is snapped onto the chosen raster
            ' before converting back to MHz.
            AlignFREQL = CLng(Val(EdgeFreq) * 1000 / 6.25)
            AlignFREQL = AlignFREQL * 6.25 / 1000
        Else
            AlignFREQL = CLng(Val(EdgeFreq) * 1000 / 5)
            AlignFREQL = AlignFREQL * 5 / 1000
        End If
        '********************************************************
        EdgeFreq = RadioData.ReadOnlys.RADFRQH
        ' The upper edge goes through the same raster choice as the lower edge.
        WorkingChanFreq = CType((Val(EdgeFreq) * 1000 * 100) + 75, Long)
        Quo625 = WorkingChanFreq \ 625
        Quo500 = WorkingChanFreq \ 500
        Mod625 = WorkingChanFreq - (Quo625 * 625)
        Mod500 = WorkingChanFreq - (Quo500 * 500)
        If Mod625 < Mod500 Then
            AlignFREQH = CLng(Val(EdgeFreq) * 1000 / 6.25)
            AlignFREQH = AlignFREQH * 6.25 / 1000
        Else
            AlignFREQH = CLng(Val(EdgeFreq) * 1000 / 5)
            AlignFREQH = AlignFREQH * 5 / 1000
        End If
        ' The two super-narrow entries come right after the hardware entry only when enabled, so
        ' the indexes of the later alignment items in cmbSelectChan shift by two with this flag.
        ' cmbSelectChan2 gets none of these items.
        If Company.SuperNarrowEnable Then
            cmbSelectChan.Items.Add("NXDN Super Narrow Lower Edge Alignment Frequency " & Format(AlignFREQL, "###.00000") & " MHz")
            cmbSelectChan.Items.Add("NXDN Super Narrow Upper Edge Alignment Frequency " & Format(AlignFREQH, "###.00000") & " MHz")
        End If
        cmbSelectChan.Items.Add("NXDN Narrow Lower Edge Alignment Frequency " & Format(AlignFREQL, "###.00000") & " MHz")
        cmbSelectChan.Items.Add("NXDN Narrow Upper Edge Alignment Frequency " & Format(AlignFREQH, "###.00000") & " MHz")
        cmbSelectChan.Items.Add("Analog Lower Edge Alignment Frequency " & Format(AlignFREQL, "###.00000") & " MHz")
        cmbSelectChan.Items.Add("Analog Upper Edge Alignment Frequency " & Format(AlignFREQH, "###.00000") & " MHz")

        'Set up the frequency tooltip for the channel frequencies.
        FreqToolTipText = FreqToolTipText & CStr(RadioData.ReadOnlys.FREQLOWLIM / 1000000) & " - " & CStr(RadioData.ReadOnlys.FREQHILIM / 1000000) & " MHz"
        ToolTip1.SetToolTip(rtbTXFreq_1, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_1, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_2, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_2, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_3, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_3, FreqToolTipText)
        ToolTip1.SetToolTip(rtbTXFreq_4, FreqToolTipText)
        ToolTip1.SetToolTip(rtbRXFreq_4, FreqToolTipText)

        'Select the hardware controlled channel entry
        cmbSelectChan.SelectedIndex = 4
        ' Index 4 is the "Channel Controlled by Hardware" entry added after the four channels.
        cmbSelectChan2.SelectedIndex = 4
        ' Blocks the form's thread for 20 ms before the status read.
        Thread.Sleep(20)
        ChanIndex = 0
        TEMPBAND = ""
        ' ChanIndex starts at 0 and is then used to pick which channel's bandwidth byte configures
        ' the modulation options below.
        ReadRadioStatus(ChanIndex, TEMPBAND)
        'This needs to be populated based on which band is loaded.
        Select Case currAlignmentData.ChanBandWidth(ChanIndex, 0)
            ' Narrow-type bands enable the NXDN test modes and disable the analog protocol button.
            ' Analog reverses this and checks the analog protocol. An unrecognized byte changes
            ' none of these controls.
            Case Asc("S")
                AlignBandWidth = 0
                rbAnalogProt.Enabled = False
                rb600HzModSetup.Enabled = True
                rbNXDN_Prot.Enabled = True
                rbSINE_GEN.Enabled = True
                rbNXDN1031HzMode.Enabled = True
                rbSINE_GEN.Enabled = True
            Case Asc("N")
                AlignBandWidth = 1
                rbAnalogProt.Enabled = False
                rb600HzModSetup.Enabled = True
                rbNXDN_Prot.Enabled = True
                rbSINE_GEN.Enabled = True
                rbNXDN1031HzMode.Enabled = True
                rbSINE_GEN.Enabled = True
            Case Asc("A")
                AlignBandWidth = 2
                rbAnalogProt.Enabled = True
                rb600HzModSetup.Enabled = False
                rbNXDN_Prot.Enabled = False
                rbSINE_GEN.Enabled = False
                rbNXDN1031HzMode.Enabled = False
                rbSINE_GEN.Enabled = False
                rbAnalogProt.Checked = True
        End Select

        ' Both groups are disabled on every load regardless of band.
        gbAALBE.Enabled = False 'AA_LBE temporarily disabled
        gbAAUBE.Enabled = False 'AA_UBE temporarily disabled

        UpdateRNET()

        Exit Sub
ErrHandler:
        MsgBox("Error Loading form data for Input " & Str(Globals.ChanIndex) & ".", MsgBoxStyle.OkOnly, "Form System Error")
    End Sub


    Private Sub UpdateRNET()
    End Sub


    Sub LoadSettings()
        ' Each flag below checks one button of a pair; because these are radio buttons, checking
        ' one clears its partner in the same group.
        rtbCustID.Text = RadioData.ProductID.CustomerIDNum
        If (RXDef_En = True) Then
            rbRXFlat.Checked = True
        Else
            rbRXDE.Checked = True
        End If
        If (TX_PreEmph_En = True) Then
            rbTXFlat.Checked = True
        Else
            rbTXPre.Checked = True
        End If
        If (RX_SQ_En = True) Then
            rbSQ_En_On.Checked = True
        Else
            rbSQ_En_Off.Checked = True
        End If
        If (CarDetPolOut = True) Then
            rbCarDetLo.Checked = True
        Else
            rbCarDetHi.Checked = True
        End If
        If (PTT_Pol = True) Then
            rbPTT_Pol_Lo.Checked = True
        Else
            rbPTT_Pol_Hi.Checked = True
        End If
        ' TX_TimeOut is converted to text and compared with 0. A zero value means the timer is
        ' off: the box is emptied and locked, and the Off button is checked.
        If (CStr(TX_TimeOut) = 0) Then
            rtbTXTimeOut.Text = ""
            rbTXTimerOff.Checked = True
            rtbTXTimeOut.Enabled = False
        Else
            rtbTXTimeOut.Text = CStr(TX_TimeOut)
            rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center 'center text
            rbTXTimerOn.Checked = True
            rtbTXTimeOut.Enabled = True
        End If
        ' Red LED codes other than 0 and 1 leave the red buttons unchanged.
        Select Case RedLedCntl
            Case 0
                rbRdOff.Checked = True
            Case 1
                rbTX.Checked = True
        End Select
        Select Case GreenLedCntl
            Case 0
                rbGrOFF.Checked = True
            Case 1
                ' Green LED mode 1 forces the red LED to Off and disables the red LED group. No
                ' other case here re-enables that group.
                rbPowerOn.Checked = True
                rbRdOff.Checked = True
                gbRedLed.Enabled = False
            Case 2
                rbCarDet.Checked = True
            Case 3
                rbRXSynthLock.Checked = True
            Case 4
                rbRXData.Checked = True
        End Select
        ' Codes 0-4 map to 38400 down to 2400 baud. Any other code leaves the previous baud
        ' selection checked.
        Select Case RadioData.ModemPrefs.ModemBaudRate
            Case 0
                rbUart38400.Checked = True
            Case 1
                rbUart19200.Checked = True
            Case 2
                rbUart9600.Checked = True
            Case 3
                rbUart4800.Checked = True
            Case 4
                rbUart2400.Checked = True
        End Select

        Reading = Reading


    End Sub


    ''' <summary>
    ''' Load the NXDN Encryption code data
    ''' </summary>
    ''' <remarks></remarks>
    Sub Load_EncryptData()
        ' An out-of-range SelectedIndex raises an error that is skipped here, leaving that combo's
        ' selection as it was.
        On Error Resume Next

        ' Reading is set True before the combo selections change and is not reset within this
        ' method.
        Reading = True
        ' Pointer 0 maps to combo index 63 and pointer 64 to index 64, while any other pointer n
        ' maps to n - 1. For example, pointer 5 selects index 4. This matches the grid layout in
        ' loadKeyData, where key slot 0 sits last.
        If RadioData.NXDNPrefs.stchCypherPtr(0) = 0 Then
            cmbTX_Encrypt_1.SelectedIndex = 63
        ElseIf RadioData.NXDNPrefs.stchCypherPtr(0) = 64 Then
            cmbTX_Encrypt_1.SelectedIndex = 64
        Else : cmbTX_Encrypt_1.SelectedIndex = RadioData.NXDNPrefs.stchCypherPtr(0) - 1
        End If
        If RadioData.NXDNPrefs.stchCypherPtr(1) = 0 Then
            cmbTX_Encrypt_2.SelectedIndex = 63
        ElseIf RadioData.NXDNPrefs.stchCypherPtr(1) = 64 Then
            cmbTX_Encrypt_2.SelectedIndex = 64
        Else : cmbTX_Encrypt_2.SelectedIndex = RadioData.NXDNPrefs.stchCypherPtr(1) - 1
        End If
        If RadioData.NXDNPrefs.stchCypherPtr(2) = 0 Then
            cmbTX_Encrypt_3.SelectedIndex = 63
        ElseIf RadioData.NXDNPrefs.stchCypherPtr(2) = 64 Then
            cmbTX_Encrypt_3.SelectedIndex = 64
        Else : cmbTX_Encrypt_3.SelectedIndex = RadioData.NXDNPrefs.stchCypherPtr(2) - 1
        End If
        If RadioData.NXDNPrefs.stchCypherPtr(3) = 0 Then
            cmbTX_Encrypt_4.SelectedIndex = 63
        ElseIf RadioData.NXDNPrefs.stchCypherPtr(3) = 64 Then
            cmbTX_Encrypt_4.SelectedIndex = 64
        Else : cmbTX_Encrypt_4.SelectedIndex = RadioData.NXDNPrefs.stchCypherPtr(3) - 1
        End If
        ' Row 0 of the grid, key slot 1, is selected after loading.
        loadKeyData(0)
    End Sub


    ''' <summary>
    ''' KeyRow must be 0-63, a grid row rather than a key slot number.
    ''' </summary>
    Sub loadKeyData(ByVal KeyRow As Short)
        Dim i As Short

        'this code sets the rowcount to 64
        dgvKeyData.RowCount = 64

        ' Slot i (1-63) is written to row i - 1 and labelled i. Slot 0 is written to the last row
        ' and labelled 64, so the grid runs 1 to 64.
        For i = 0 To 63 Step 1
            If i = 0 Then
                'this gets the actual slot 0
                dgvKeyData.Rows(63).Cells(0).Value = (64).ToString
                If RadioData.NXDNPrefs.stRXCypher(i) Then
                    dgvKeyData.Rows(63).Cells(1).Value = "Active"
                Else
                    dgvKeyData.Rows(63).Cells(1).Value = "Inactive"
                End If
                ' Column 3 always shows a fixed mask. Column 2 shows chTXkeyDLP and column 1 shows
                ' the stRXCypher state.
                dgvKeyData.Rows(63).Cells(3).Value = "**** **** **** ****"
                dgvKeyData.Rows(63).Cells(2).Value = RadioData.NXDNPrefs.chTXkeyDLP(i)
            Else
                dgvKeyData.Rows(i - 1).Cells(0).Value = i.ToString
                If RadioData.NXDNPrefs.stRXCypher(i) Then
                    dgvKeyData.Rows(i - 1).Cells(1).Value = "Active"
                Else
                    dgvKeyData.Rows(i - 1).Cells(1).Value = "Inactive"
                End If
                dgvKeyData.Rows(i - 1).Cells(3).Value = "**** **** **** ****"
                dgvKeyData.Rows(i - 1).Cells(2).Value = RadioData.NXDNPrefs.chTXkeyDLP(i)
            End If
        Next
        ' Setting CurrentCell does not raise the click handler, so it is called directly to
        ' refresh whatever depends on the selected key row.
        dgvKeyData.CurrentCell = dgvKeyData.Rows(KeyRow).Cells(0)
        'now to click the cell, and call its associated line
        dgvKeyData_Click(dgvKeyData, New System.EventArgs)
    End Sub


    Sub LoadRadioOpt()
        lblModel.Text = ModelDescription
        ' The serial number label is set to a fixed placeholder rather than read from the radio
        ' data.
        lblSN.Text = "SN: 000000000"
    End Sub

End Class
