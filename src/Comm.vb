' Talks to the radio over SerialPort1 and converts between its raw memory image and the program's
' settings. PingRadioModem checks for a reply to "$". Most commands go through SendCmd, which
' pings, sends, polls and retries, and leaves the reply text in the shared Echo. ListenForModel
' reads the firmware version, which selects the Plus address map, and then the model bytes.
' ListenForAllData fills inBuf, Plus_InBuftoRadioData decodes it, and RadioDataToOutbuf encodes
' the settings into outBuf over a copy of inBuf. The Com_* address variables must be set by
' SetAddress_HP or SetAddress_Plus before any encoding, decoding or model read.
Option Strict Off
Option Explicit On
Imports System.Threading
Module Comm


    'Radio-Specific Software for PC Programming Cable

    Public Function RadioDataToOutbuf(ByVal RadioData As types.t_Radio, ByVal RadioType As Byte, ByVal ModelName As String, ByVal fwrev As Single, ByVal MemMapId As Integer) As String

        Dim i As Integer
        Dim tmpCustIDStr As String
        Dim iterator As Integer
        Dim tmpInt As Integer
        Dim TxBaseAddress As Integer
        Dim RxBaseAddress As Integer
        Dim strindex As Integer
        Dim ChIndex As Integer

        Dim ii As Integer

        ' Any runtime error jumps to prblm, which records the section named by the current ii
        ' value and resumes at the statement after the failing one, so one bad field never stops
        ' the remaining fields from being written. ii is advanced before each section, so moving a
        ' write across an ii assignment changes which section gets blamed.
        On Error GoTo prblm

        ' The result becomes True only at the end, and only if no section reported an error.
        ' outBuf starts as an exact copy of inBuf entries 0 to 9216, so every byte this routine
        ' does not overwrite goes back to the radio unchanged. That includes the serial number,
        ' the frequency limits, the power tables, the key block, and the custom balance and
        ' deviation bytes that Plus_InBuftoRadioData reads.
        RadioDataToOutbuf = False
        ' Clearing the error text here means a save reports only the failures of this call.
        SaveDataErrorCheck = ""
        For i = 0 To 9216
            outBuf(i) = inBuf(i)
        Next i

        ' The customer ID always occupies 35 bytes: the text is padded with spaces and cut to 35,
        ' so "AB12" becomes A, B, 1, 2 and 31 spaces, and a longer ID loses everything past
        ' character 35. Plus_InBuftoRadioData skips only zero bytes when reading, so the padding
        ' comes back as trailing spaces and a second save produces the same 35 bytes.
        tmpCustIDStr = Left(RadioData.ProductID.CustomerIDNum & "                                   ", 35)
        strindex = 1

        For i = Com_u8CustomerIDNum To Com_u8CustomerIDNum + 34
            outBuf(i) = Asc(Mid$(tmpCustIDStr, strindex, 1))
            strindex = strindex + 1
        Next i

        ii = 1

        ' The flag bytes go back exactly as held in EEFlag1_0 and EEFlag1_1. The booleans
        ' Plus_InBuftoRadioData decodes from them (RNET_Enabled, PTT_Pol and the rest) are not
        ' folded back in here, so a flag bit changes on save only if the flag byte variable itself
        ' was changed.
        outBuf(Com_StROMFlags) = EEFlag1_0
        outBuf(Com_StROMFlags + 1) = EEFlag1_1
        ii = 2
        ' Every 16-bit value in the image is little-endian: the low byte (And 255) goes at the
        ' base address and the high byte ((v And 65280) \ 256) at base + 1. A RedLedCntl of 300
        ' (&H12C) is written as 44 then 1, and the reader rebuilds it as 1 * 256 + 44.
        outBuf(Com_ROMRedLedCntl) = RedLedCntl And 255
        outBuf(Com_ROMRedLedCntl + 1) = (RedLedCntl And 65280) \ 256

        outBuf(Com_ROMGreenLedCntl) = GreenLedCntl And 255
        outBuf(Com_ROMGreenLedCntl + 1) = (GreenLedCntl And 65280) \ 256

        ii = 3

        outBuf(Com_EETXTOUT + 1) = (TX_TimeOut And 65280) \ 256

        outBuf(Com_EETXTOUT) = TX_TimeOut And 255


        '{ DATA32
        ii = 4
        ' The eight auto-alignment words use consecutive two-byte slots with the same
        ' low-byte-first layout, for example &H1CF6 to &H1D04 in the Plus map. The reader takes
        ' them in a different order, which is harmless because each word has its own address.
        outBuf(Com_EE_ABAL + 1) = (currAlignmentData.ABALL And 65280) \ 256
        outBuf(Com_EE_ABAL) = currAlignmentData.ABALL And 255
        outBuf(Com_EE_ABAH + 1) = (currAlignmentData.ABALH And 65280) \ 256
        outBuf(Com_EE_ABAH) = currAlignmentData.ABALH And 255
        outBuf(Com_EE_ADEVL + 1) = (currAlignmentData.ADEVAL And 65280) \ 256
        outBuf(Com_EE_ADEVL) = currAlignmentData.ADEVAL And 255
        outBuf(Com_EE_ADEVH + 1) = (currAlignmentData.ADEVAH And 65280) \ 256
        outBuf(Com_EE_ADEVH) = currAlignmentData.ADEVAH And 255
        outBuf(Com_EE_u16AutoDevNLo + 1) = (currAlignmentData.ADEVNL And 65280) \ 256
        outBuf(Com_EE_u16AutoDevNLo) = currAlignmentData.ADEVNL And 255
        outBuf(Com_EE_u16AutoDevNHi + 1) = (currAlignmentData.ADEVNH And 65280) \ 256
        outBuf(Com_EE_u16AutoDevNHi) = currAlignmentData.ADEVNH And 255
        outBuf(Com_EE_u16AutoDevSLo + 1) = (currAlignmentData.ADEVSL And 65280) \ 256
        outBuf(Com_EE_u16AutoDevSLo) = currAlignmentData.ADEVSL And 255
        outBuf(Com_EE_u16AutoDevSHi + 1) = (currAlignmentData.ADEVSH And 65280) \ 256
        outBuf(Com_EE_u16AutoDevSHi) = currAlignmentData.ADEVSH And 255

        ii = 5
        ' Each of the four channels owns an 80-byte record at Com_EEChanStart + 80 * channel, and
        ' the bandwidth pair at offset &H4E fills its last two bytes. In the Plus map channel 1
        ' starts at &H1D48 + 80 = &H1D98, so its TX trim sits at &H1D98 + &H30 = &H1DC8.
        RxBaseAddress = Com_EEChanStart 'all values are SIGNED !!!!!

        For ChIndex = 0 To 3
            TxBaseAddress = ChIndex * 80 + RxBaseAddress

            ' Bytes 0 to 8 of a record hold the TX frequency and bytes 9 to 17 the RX frequency,
            ' as the ASCII digits that FreqSetting stores. They are copied verbatim without any
            ' check.
            For i = 0 To 8
                outBuf(TxBaseAddress + i) = RadioData.ChanStruct(ChIndex, i)
            Next i
            For i = 9 To 17
                outBuf(TxBaseAddress + i) = RadioData.ChanStruct(ChIndex, i)
            Next i


            ' Two-byte calibration pairs go in index order, element 0 at the offset and element 1
            ' at offset + 1. Plus_InBuftoRadioData reads them back the same way, so the pair order
            ' only has to agree between these two routines.
            outBuf(TxBaseAddress + Com_EE_TXFreqTrimOffset) = currAlignmentData.TX_FR_REF(ChIndex, 0)
            outBuf(TxBaseAddress + Com_EE_TXFreqTrimOffset + 1) = currAlignmentData.TX_FR_REF(ChIndex, 1)
            outBuf(TxBaseAddress + Com_EE_RXFreqTrimOffset) = currAlignmentData.RX_FR_REF(ChIndex, 0)
            outBuf(TxBaseAddress + Com_EE_RXFreqTrimOffset + 1) = currAlignmentData.RX_FR_REF(ChIndex, 1)
            outBuf(TxBaseAddress + Com_EE_ModBalOffset) = currAlignmentData.MODBAL(ChIndex)
            outBuf(TxBaseAddress + Com_EE_DeviationOffset) = currAlignmentData.DEVIATIONA(ChIndex)

            ' The four aux gain bytes are stored reversed: element 3 goes at offset + 0, 2 at + 1,
            ' 1 at + 2 and 0 at + 3. The reader undoes this, so element 0 always comes from the
            ' highest address. Any change to this order must be made in both routines.
            outBuf(TxBaseAddress + Com_EE_AuxInGainOffset) = currAlignmentData.AuxInGNArray(ChIndex, 3)
            outBuf(TxBaseAddress + Com_EE_AuxInGainOffset + 1) = currAlignmentData.AuxInGNArray(ChIndex, 2)
            outBuf(TxBaseAddress + Com_EE_AuxInGainOffset + 3) = currAlignmentData.AuxInGNArray(ChIndex, 0)
            outBuf(TxBaseAddress + Com_EE_AuxInGainOffset + 2) = currAlignmentData.AuxInGNArray(ChIndex, 1)

            outBuf(TxBaseAddress + Com_EE_AuxOutGainOffset) = currAlignmentData.AuxOutGNArray(ChIndex, 3)
            outBuf(TxBaseAddress + Com_EE_AuxOutGainOffset + 1) = currAlignmentData.AuxOutGNArray(ChIndex, 2)
            outBuf(TxBaseAddress + Com_EE_AuxOutGainOffset + 2) = currAlignmentData.AuxOutGNArray(ChIndex, 1)
            outBuf(TxBaseAddress + Com_EE_AuxOutGainOffset + 3) = currAlignmentData.AuxOutGNArray(ChIndex, 0)

            outBuf(TxBaseAddress + Com_EE_PowLowOffset) = currAlignmentData.PWRL(ChIndex, 0)
            outBuf(TxBaseAddress + Com_EE_PowLowOffset + 1) = currAlignmentData.PWRL(ChIndex, 1)

            outBuf(TxBaseAddress + Com_EE_PowHiOffset) = currAlignmentData.PWRH(ChIndex, 0)
            outBuf(TxBaseAddress + Com_EE_PowHiOffset + 1) = currAlignmentData.PWRH(ChIndex, 1)

            outBuf(TxBaseAddress + Com_EE_CarDetOffOffset) = currAlignmentData.CarDetOffSet(ChIndex, 0)
            outBuf(TxBaseAddress + Com_EE_CarDetOffOffset + 1) = currAlignmentData.CarDetOffSet(ChIndex, 1)
            outBuf(TxBaseAddress + Com_EE_CarDetOnOffset) = currAlignmentData.CarDetOnSet(ChIndex, 0)
            outBuf(TxBaseAddress + Com_EE_CarDetOnOffset + 1) = currAlignmentData.CarDetOnSet(ChIndex, 1)
            outBuf(TxBaseAddress + Com_EE_ChanBandWidthOffset) = currAlignmentData.ChanBandWidth(ChIndex, 0)
            outBuf(TxBaseAddress + Com_EE_ChanBandWidthOffset + 1) = currAlignmentData.ChanBandWidth(ChIndex, 1)
        Next ChIndex

        ii = 6

        ' The common high-power pair is swapped as well, with element 1 at the base address and
        ' element 0 at base + 1, matching what Plus_InBuftoRadioData reads.
        outBuf(Com_Ram_u16CommonPwrHigh) = currAlignmentData.COMNHIPWR(1)
        outBuf(Com_Ram_u16CommonPwrHigh + 1) = currAlignmentData.COMNHIPWR(0)


        ' Errors in the modem block are reported under the Protocol heading of the handler.
        ii = 8
        outBuf(Com_Ram_u8protocol) = RadioData.ModemPrefs.Protocol
        outBuf(Com_Ram_modem_baud_rate) = RadioData.ModemPrefs.ModemBaudRate
        ' The programmer baud-rate byte is filled from ModemBaudRate rather than ProgBaudRate. The
        ' reader loads both ModemBaudRate and ProgBaudRate from the modem baud-rate byte, so the
        ' two settings track one value.
        outBuf(Com_Ram_pgmr_baud_rate) = RadioData.ModemPrefs.ModemBaudRate
        outBuf(Com_Ram_ota_baud_rate) = RadioData.ModemPrefs.OTABaudRate
        outBuf(Com_Ram_packet_total_size) = RadioData.ModemPrefs.PacketSize
        outBuf(Com_Ram_preamble_size) = RadioData.ModemPrefs.PreambleSize

        ii = 9
        outBuf(Com_Ram_Data_u8rx_gain) = currAlignmentData.Data_RX_Gain
        outBuf(Com_Ram_Data_u8rx_offset) = currAlignmentData.Data_RX_Offset

        outBuf(Com_Ram_RP_ProtocolCfg) = RadioData.ModemPrefs.RP_ProtocolCfg


        ' SyncMethod is recomputed from bit 0 of the protocol configuration being saved, the same
        ' rule the reader applies, so the global matches the image.
        SyncMethod = IIf((RadioData.ModemPrefs.RP_ProtocolCfg And 1) <> 0, True, False)

        ' The four NXDN slots are 8 bytes apart, and tmpInt is the running offset, starting at 0
        ' as a new Integer local. Slot 2, for example, writes its group ID at Com_Ram_RXGroupVoice
        ' + 16 and + 17. In the HP map this stride matches the separately named second-slot
        ' addresses (&H4CE + 8 = &H4D6).
        outBuf(Com_Ram_SUID + 1) = (RadioData.NXDNPrefs.SUID And 65280) \ 256
        outBuf(Com_Ram_SUID) = RadioData.NXDNPrefs.SUID And 255
        For iterator = 0 To 3

            outBuf(Com_Ram_RXGroupVoice + 1 + tmpInt) = ((RadioData.NXDNPrefs.RXGroupVoice(iterator) And 65280) \ 256)
            outBuf(Com_Ram_RXGroupVoice + tmpInt) = (RadioData.NXDNPrefs.RXGroupVoice(iterator) And 255)

            outBuf(Com_Ram_DestID + 1 + tmpInt) = (RadioData.NXDNPrefs.DestID(iterator) And 65280) \ 256
            outBuf(Com_Ram_DestID + tmpInt) = (RadioData.NXDNPrefs.DestID(iterator) And 255)
            outBuf(Com_Ram_CallType + tmpInt) = RadioData.NXDNPrefs.TXCallType(iterator)
            outBuf(Com_Ram_SQ_Type + tmpInt) = RadioData.NXDNPrefs.SQType(iterator)

            outBuf(Com_Ram_RXRAN + tmpInt) = RadioData.NXDNPrefs.RXRAN(iterator)

            outBuf(Com_Ram_TXRAN + tmpInt) = RadioData.NXDNPrefs.TXRAN(iterator)

            tmpInt = tmpInt + 8

        Next

        ' Each analog slot's flag byte is rebuilt from zero, so any bit other than 2, 4, 16, 32
        ' and 64 is cleared on save. A preference counts as set when it is not zero.
        outBuf(Com_st2wayAnalog0_stFlags) = 0
        ' For example, with btTxCTT and btTx300HzHPF set and the others zero, slot 0's byte
        ' becomes 2 Or 32 = 34. The reader turns bits 2 and 32 back into True.
        If RadioData.ANALOGPrefs.btTxCTT(0) <> 0 Then
            outBuf(Com_st2wayAnalog0_stFlags) = outBuf(Com_st2wayAnalog0_stFlags) Or 2
        End If
        If RadioData.ANALOGPrefs.btTxBCL(0) <> 0 Then
            outBuf(Com_st2wayAnalog0_stFlags) = outBuf(Com_st2wayAnalog0_stFlags) Or 4
        End If
        If RadioData.ANALOGPrefs.bt300HzHPF(0) <> 0 Then
            outBuf(Com_st2wayAnalog0_stFlags) = outBuf(Com_st2wayAnalog0_stFlags) Or 16
        End If
        If RadioData.ANALOGPrefs.btTx300HzHPF(0) <> 0 Then
            outBuf(Com_st2wayAnalog0_stFlags) = outBuf(Com_st2wayAnalog0_stFlags) Or 32
        End If
        If RadioData.ANALOGPrefs.btNXDNorANALOG(0) <> 0 Then
            outBuf(Com_st2wayAnalog0_stFlags) = outBuf(Com_st2wayAnalog0_stFlags) Or 64
        End If



        outBuf(Com_st2wayAnalog1_stFlags) = 0
        If RadioData.ANALOGPrefs.btTxCTT(1) <> 0 Then
            outBuf(Com_st2wayAnalog1_stFlags) = outBuf(Com_st2wayAnalog1_stFlags) Or 2
        End If
        If RadioData.ANALOGPrefs.btTxBCL(1) <> 0 Then
            outBuf(Com_st2wayAnalog1_stFlags) = outBuf(Com_st2wayAnalog1_stFlags) Or 4
        End If
        If RadioData.ANALOGPrefs.bt300HzHPF(1) <> 0 Then
            outBuf(Com_st2wayAnalog1_stFlags) = outBuf(Com_st2wayAnalog1_stFlags) Or 16
        End If
        If RadioData.ANALOGPrefs.btTx300HzHPF(1) <> 0 Then
            outBuf(Com_st2wayAnalog1_stFlags) = outBuf(Com_st2wayAnalog1_stFlags) Or 32
        End If
        If RadioData.ANALOGPrefs.btNXDNorANALOG(1) <> 0 Then
            outBuf(Com_st2wayAnalog1_stFlags) = outBuf(Com_st2wayAnalog1_stFlags) Or 64
        End If

        outBuf(Com_st2wayAnalog2_stFlags) = 0
        If RadioData.ANALOGPrefs.btTxCTT(2) <> 0 Then
            outBuf(Com_st2wayAnalog2_stFlags) = outBuf(Com_st2wayAnalog2_stFlags) Or 2
        End If
        If RadioData.ANALOGPrefs.btTxBCL(2) <> 0 Then
            outBuf(Com_st2wayAnalog2_stFlags) = outBuf(Com_st2wayAnalog2_stFlags) Or 4
        End If
        If RadioData.ANALOGPrefs.bt300HzHPF(2) <> 0 Then
            outBuf(Com_st2wayAnalog2_stFlags) = outBuf(Com_st2wayAnalog2_stFlags) Or 16
        End If
        If RadioData.ANALOGPrefs.btTx300HzHPF(2) <> 0 Then
            outBuf(Com_st2wayAnalog2_stFlags) = outBuf(Com_st2wayAnalog2_stFlags) Or 32
        End If
        If RadioData.ANALOGPrefs.btNXDNorANALOG(2) <> 0 Then
            outBuf(Com_st2wayAnalog2_stFlags) = outBuf(Com_st2wayAnalog2_stFlags) Or 64
        End If

        outBuf(Com_st2wayAnalog3_stFlags) = 0
        If RadioData.ANALOGPrefs.btTxCTT(3) <> 0 Then
            outBuf(Com_st2wayAnalog3_stFlags) = outBuf(Com_st2wayAnalog3_stFlags) Or 2
        End If
        If RadioData.ANALOGPrefs.btTxBCL(3) <> 0 Then
            outBuf(Com_st2wayAnalog3_stFlags) = outBuf(Com_st2wayAnalog3_stFlags) Or 4
        End If
        If RadioData.ANALOGPrefs.bt300HzHPF(3) <> 0 Then
            outBuf(Com_st2wayAnalog3_stFlags) = outBuf(Com_st2wayAnalog3_stFlags) Or 16
        End If
        If RadioData.ANALOGPrefs.btTx300HzHPF(3) <> 0 Then
            outBuf(Com_st2wayAnalog3_stFlags) = outBuf(Com_st2wayAnalog3_stFlags) Or 32
        End If
        If RadioData.ANALOGPrefs.btNXDNorANALOG(3) <> 0 Then
            outBuf(Com_st2wayAnalog3_stFlags) = outBuf(Com_st2wayAnalog3_stFlags) Or 64
        End If

        ' Slot 4 is written here although the reader decodes only slots 0 to 3. Because the byte
        ' is rebuilt from zero, its bits come entirely from element 4 of the analog preferences.
        outBuf(Com_st2wayAnalog4_stFlags) = 0
        If RadioData.ANALOGPrefs.btTxCTT(4) <> 0 Then
            outBuf(Com_st2wayAnalog4_stFlags) = outBuf(Com_st2wayAnalog4_stFlags) Or 2
        End If
        If RadioData.ANALOGPrefs.btTxBCL(4) <> 0 Then
            outBuf(Com_st2wayAnalog4_stFlags) = outBuf(Com_st2wayAnalog4_stFlags) Or 4
        End If
        If RadioData.ANALOGPrefs.bt300HzHPF(4) <> 0 Then
            outBuf(Com_st2wayAnalog4_stFlags) = outBuf(Com_st2wayAnalog4_stFlags) Or 16
        End If
        If RadioData.ANALOGPrefs.btTx300HzHPF(4) <> 0 Then
            outBuf(Com_st2wayAnalog4_stFlags) = outBuf(Com_st2wayAnalog4_stFlags) Or 32
        End If
        If RadioData.ANALOGPrefs.btNXDNorANALOG(4) <> 0 Then
            outBuf(Com_st2wayAnalog4_stFlags) = outBuf(Com_st2wayAnalog4_stFlags) Or 64
        End If


        ' The four cypher pointer bytes are copied verbatim from stchCypherPtr.
        TxBaseAddress = Com_EETXchCypher
        For i = 0 To 3
            outBuf(TxBaseAddress + i) = RadioData.NXDNPrefs.stchCypherPtr(i)
        Next
        ' The 64 stRXCypher entries are packed eight per byte. For byte i the inner loop walks
        ' entries i*8+7 down to i*8+0, adds 1 when an entry is non-zero, and shifts left after
        ' every entry but the last, so entry i*8+7 lands in bit 7 and entry i*8+0 in bit 0. With
        ' only entries 0 and 7 set, byte 0 is 1 shifted seven times plus 1, which is 129 (&H81).
        Dim tmpchar1 As Byte
        tmpchar1 = 0
        For i = 0 To 7
            For strindex = 7 To 0 Step -1
                If RadioData.NXDNPrefs.stRXCypher(strindex + i * 8) Then tmpchar1 = tmpchar1 + 1
                If strindex Then tmpchar1 = tmpchar1 << 1
            Next strindex
            outBuf(Com_EERXCypher + i) = tmpchar1
            ' Resetting after each byte keeps bits from carrying into the next packed byte.
            tmpchar1 = 0
        Next i


        RxBaseAddress = Com_EEchkeyDLP


        ' Errors do not abort the save. When any section failed, the collected list gets the
        ' OK/Cancel prompt appended and the result is never set to True.
        If SaveDataErrorCheck = "" Then
            RadioDataToOutbuf = True
        Else
            SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & vbCrLf & _
            "Press ""OK"" to continue or ""Cancel"" to exit."
        End If
        Exit Function

prblm:
        ' The header line is added only on the first error of a call. After that, each case
        ' appends its section name once, using InStr to skip names already listed, so a section
        ' with several failing lines appears a single time.
        If SaveDataErrorCheck = "" Then
            SaveDataErrorCheck = "The following errors occurred while saving the form data:" & vbCrLf
        End If
        Select Case ii
            Case 1
                If InStr(SaveDataErrorCheck, "Setting 1") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Setting 1"
                End If
            Case 2
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "Led's"
                ElseIf InStr(SaveDataErrorCheck, "Led's") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Led's"
                End If
            Case 3
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "TX Timeout Timer"
                ElseIf InStr(SaveDataErrorCheck, "TX Timeout Timer") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "TX Timeout Timer"
                End If
            Case 4
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "Auto Alignment Deviation/Balance Values"
                ElseIf InStr(SaveDataErrorCheck, "Auto Alignment Deviation/Balance Values") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Auto Alignment Deviation/Balance Values"
                End If
            Case 5
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "Per Channel Values"
                ElseIf InStr(SaveDataErrorCheck, "Per Channel Values") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Per Channel Values"
                End If
            Case 6
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "High/Low Power Values"
                ElseIf InStr(SaveDataErrorCheck, "High/Low Power Values") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "High/Low Power Values"
                End If
            Case 7
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "Carrier Detect Calibration"
                ElseIf InStr(SaveDataErrorCheck, "Carrier Detect Calibration") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Carrier Detect Calibration"
                End If
            Case 8
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "Protocol"
                ElseIf InStr(SaveDataErrorCheck, "Protocol") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Protocol"
                End If
            Case 9
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "Data RX Gain"
                ElseIf InStr(SaveDataErrorCheck, "Data RX Gain") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Data RX Gain"
                End If
            Case 10
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "Ralredor Protocol 2.00"
                ElseIf InStr(SaveDataErrorCheck, "Ralredor Protocol 2.00") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Ralredor Protocol 2.00"
                End If
            Case Else
                If SaveDataErrorCheck = "" Then
                    SaveDataErrorCheck = "Unknown Error"
                ElseIf InStr(SaveDataErrorCheck, "Unknown Error") = 0 Then
                    SaveDataErrorCheck = SaveDataErrorCheck & vbCrLf & "Unknown Error"
                End If
        End Select
        ' Resume Next continues at the statement after the failing one, so an outBuf byte whose
        ' assignment failed keeps the value copied from inBuf.
        Resume Next

    End Function
    ''' <summary>
    ''' Decodes a raw memory image into RadioData and module-level settings, the inverse of
    ''' RadioDataToOutbuf, using whichever Com_* address map was set last; it reads its inbuf
    ''' parameter, not the module's inBuf. Both error labels resume at the next statement and
    ''' nothing sets the result to False, so it always returns True, and a field whose read fails
    ''' keeps its previous value.
    ''' </summary>
    Public Function Plus_InBuftoRadioData(ByRef RadioData As types.t_Radio, ByRef inbuf() As Byte) As Boolean

        Dim ChIndex As Integer
        Dim i As Integer
        Dim TxBaseAddress As Integer
        Dim RxBaseAddress As Integer
        Dim iterator As Integer
        Dim dop As Double
        Dim tempchar As String
        Dim ii, iii As Integer
        Dim ii1 As Integer

        On Error GoTo oops

        Plus_InBuftoRadioData = True

        ' The raw flag bytes are kept whole so RadioDataToOutbuf can write them back; the booleans
        ' are only decoded views. Bits 1, 2, 4 and 16 of the first byte and bits 1, 2, 8 and 16 of
        ' the second are decoded; any other bits are carried along untouched.
        EEFlag1_0 = inbuf(Com_StROMFlags)

        RNET_Enabled = IIf((EEFlag1_0 And 1) <> 0, True, False)
        NXDN_Mic_PreAmp_Disable = IIf((EEFlag1_0 And 2) <> 0, True, False)
        Analog_Mic_PreAmp_Disable = IIf((EEFlag1_0 And 4) <> 0, True, False)
        RXDef_En = IIf((EEFlag1_0 And 16) <> 0, True, False)

        EEFlag1_1 = inbuf(Com_StROMFlags + 1)

        TX_PreEmph_En = IIf((EEFlag1_1 And 1) <> 0, True, False)
        RX_SQ_En = IIf((EEFlag1_1 And 2) <> 0, True, False)
        CarDetPolOut = IIf((EEFlag1_1 And 8) <> 0, True, False)
        PTT_Pol = IIf((EEFlag1_1 And 16) <> 0, True, False)

        RedLedCntl = (inbuf(Com_ROMRedLedCntl + 1)) * 256 + inbuf(Com_ROMRedLedCntl)
        GreenLedCntl = (inbuf(Com_ROMGreenLedCntl + 1)) * 256 + inbuf(Com_ROMGreenLedCntl)

        TX_TimeOut = (inbuf(Com_EETXTOUT + 1)) * 256 + inbuf(Com_EETXTOUT)

        ' Zero bytes are skipped rather than ending the string, so a zero in the middle of the
        ' 35-byte field just drops out and the characters after it are still joined on.
        RadioData.ProductID.CustomerIDNum = ""
        For i = Com_u8CustomerIDNum To Com_u8CustomerIDNum + 34
            If inbuf(i) <> 0 Then
                RadioData.ProductID.CustomerIDNum = RadioData.ProductID.CustomerIDNum & Chr(inbuf(i))
            End If
        Next i

        ' From here to the alignment block, errors go to oof1, which resumes at the next statement
        ' just as oops does.
        On Error GoTo oof1

        ' The limits are 32-bit little-endian values built with Double multipliers, so a top byte
        ' of 128 or more cannot overflow Integer arithmetic. Bytes 00 E1 F5 05 give 5 * 16777216 +
        ' 245 * 65536 + 225 * 256 + 0 = 100000000.
        RadioData.ReadOnlys.FREQLOWLIM = inbuf(Com_EEFREQLOW + 3) * 16777216.0 + inbuf(Com_EEFREQLOW + 2) * 65536.0 + inbuf(Com_EEFREQLOW + 1) * 256 + inbuf(Com_EEFREQLOW)
        RadioData.ReadOnlys.FREQHILIM = inbuf(Com_EEFREQHI + 3) * 16777216.0 + inbuf(Com_EEFREQHI + 2) * 65536.0 + inbuf(Com_EEFREQHI + 1) * 256 + inbuf(Com_EEFREQHI)

        ' AFreqLow is built from exactly three characters, so Mid(AFreqLow, 4) is empty and
        ' RADFRQL gets those three characters with no dot inserted. The same holds for AFreqHigh
        ' below.
        AFreqLow = Chr(inbuf(Com_AFREQ1)) + Chr(inbuf(Com_AFREQ1 + 1)) + Chr(inbuf(Com_AFREQ1 + 2))

        If Mid(AFreqLow, 4) = "" Then
            RadioData.ReadOnlys.RADFRQL = Mid(AFreqLow, 1, 3)
        Else
            RadioData.ReadOnlys.RADFRQL = Mid(AFreqLow, 1, 3) & "." & Mid(AFreqLow, 4)
        End If

        ' The middle value is stored as its three raw characters with no formatting.
        RadioData.ReadOnlys.RADFRQM = Chr(inbuf(Com_AFREQ2)) + Chr(inbuf(Com_AFREQ2 + 1)) + Chr(inbuf(Com_AFREQ2 + 2))

        AFreqHigh = Chr(inbuf(Com_AFREQ3)) + Chr(inbuf(Com_AFREQ3 + 1)) + Chr(inbuf(Com_AFREQ3 + 2))

        If Mid(AFreqHigh, 4) = "" Then
            RadioData.ReadOnlys.RADFRQH = Mid(AFreqHigh, 1, 3)
        Else
            RadioData.ReadOnlys.RADFRQH = Mid(AFreqHigh, 1, 3) & "." & Mid(AFreqHigh, 4)
        End If

        ' DOMYR takes the two characters at Com_s8aManWk, and DOMWK is "/20" followed by the two
        ' characters at Com_s8aManYr.
        RadioData.ReadOnlys.DOMYR = Chr(inbuf(Com_s8aManWk)) + Chr(inbuf(Com_s8aManWk + 1))
        RadioData.ReadOnlys.DOMWK = "/20" + Chr(inbuf(Com_s8aManYr)) + Chr(inbuf(Com_s8aManYr + 1))

        '{ DATA32: 
        On Error GoTo oops
        ' The alignment words are read as high byte * 256 + low byte, undoing the writer's split.
        ' Errors from here on go back to oops.
        currAlignmentData.ABALL = (inbuf(Com_EE_ABAL + 1)) * 256 + inbuf(Com_EE_ABAL)
        currAlignmentData.ABALH = (inbuf(Com_EE_ABAH + 1)) * 256 + inbuf(Com_EE_ABAH)
        currAlignmentData.ADEVAL = (inbuf(Com_EE_ADEVL + 1)) * 256 + inbuf(Com_EE_ADEVL)
        currAlignmentData.ADEVAH = (inbuf(Com_EE_ADEVH + 1)) * 256 + inbuf(Com_EE_ADEVH)
        currAlignmentData.ADEVSL = (inbuf(Com_EE_u16AutoDevSLo + 1)) * 256 + inbuf(Com_EE_u16AutoDevSLo)
        currAlignmentData.ADEVSH = (inbuf(Com_EE_u16AutoDevSHi + 1)) * 256 + inbuf(Com_EE_u16AutoDevSHi)
        currAlignmentData.ADEVNL = (inbuf(Com_EE_u16AutoDevNLo + 1)) * 256 + inbuf(Com_EE_u16AutoDevNLo)
        currAlignmentData.ADEVNH = (inbuf(Com_EE_u16AutoDevNHi + 1)) * 256 + inbuf(Com_EE_u16AutoDevNHi)

        RadioData.ReadOnlys.SERIALN = ""
        ' The serial number is ten raw bytes taken as characters, zeros included, so unlike the
        ' customer ID it can contain Chr(0). RadioDataToOutbuf never writes this field, so it
        ' survives a save only through the inBuf copy.
        For i = Com_EE_SerNumb To Com_EE_SerNumb + 9
            RadioData.ReadOnlys.SERIALN = RadioData.ReadOnlys.SERIALN & Chr(inbuf(i))
        Next

        RxBaseAddress = Com_EEChanStart 'all values are SIGNED !!!!!

        For ChIndex = 0 To 3

            ' This uses the same 80-byte channel record as RadioDataToOutbuf, so a channel's bytes
            ' map one to one between the two routines.
            TxBaseAddress = ChIndex * 80 + RxBaseAddress

            For i = 0 To 8
                RadioData.ChanStruct(ChIndex, i) = inbuf(TxBaseAddress + i)
            Next i

            For i = 9 To 17
                RadioData.ChanStruct(ChIndex, i) = inbuf(TxBaseAddress + i)
            Next i

            currAlignmentData.TX_FR_REF(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_TXFreqTrimOffset)
            currAlignmentData.TX_FR_REF(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_TXFreqTrimOffset + 1)
            currAlignmentData.RX_FR_REF(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_RXFreqTrimOffset)
            currAlignmentData.RX_FR_REF(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_RXFreqTrimOffset + 1)
            currAlignmentData.MODBAL(ChIndex) = inbuf(TxBaseAddress + Com_EE_ModBalOffset)
            ' Several bytes are read here but not written back by RadioDataToOutbuf: the second
            ' byte of the balance and deviation pairs, and both DEVIATIONS and DEVIATIONN pairs.
            ' On a save they reach the radio only as copied from inBuf.
            currAlignmentData.CustMODBAL(ChIndex) = inbuf(TxBaseAddress + Com_EE_ModBalOffset + 1)
            currAlignmentData.DEVIATIONA(ChIndex) = inbuf(TxBaseAddress + Com_EE_DeviationOffset)

            currAlignmentData.CustDEVA(ChIndex) = inbuf(TxBaseAddress + Com_EE_DeviationOffset + 1)
            currAlignmentData.DEVIATIONS(ChIndex) = inbuf(TxBaseAddress + Com_EE_u16DeviationS)
            currAlignmentData.CustDEVS(ChIndex) = inbuf(TxBaseAddress + Com_EE_u16DeviationS + 1)
            currAlignmentData.DEVIATIONN(ChIndex) = inbuf(TxBaseAddress + Com_EE_u16DeviationN)
            currAlignmentData.CustDEVN(ChIndex) = inbuf(TxBaseAddress + Com_EE_u16DeviationN + 1)


            ' Element 0 comes from offset + 3 and element 3 from offset + 0, mirroring the
            ' reversed order used when saving.
            currAlignmentData.AuxInGNArray(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_AuxInGainOffset + 3)
            currAlignmentData.AuxInGNArray(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_AuxInGainOffset + 2)
            currAlignmentData.AuxInGNArray(ChIndex, 2) = inbuf(TxBaseAddress + Com_EE_AuxInGainOffset + 1)
            currAlignmentData.AuxInGNArray(ChIndex, 3) = inbuf(TxBaseAddress + Com_EE_AuxInGainOffset + 0)

            currAlignmentData.AuxOutGNArray(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_AuxOutGainOffset + 3)
            currAlignmentData.AuxOutGNArray(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_AuxOutGainOffset + 2)
            currAlignmentData.AuxOutGNArray(ChIndex, 2) = inbuf(TxBaseAddress + Com_EE_AuxOutGainOffset + 1)
            currAlignmentData.AuxOutGNArray(ChIndex, 3) = inbuf(TxBaseAddress + Com_EE_AuxOutGainOffset + 0)

            currAlignmentData.PWRL(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_PowLowOffset)
            currAlignmentData.PWRL(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_PowLowOffset + 1)

            currAlignmentData.PWRH(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_PowHiOffset)
            currAlignmentData.PWRH(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_PowHiOffset + 1)

            currAlignmentData.CarDetOffSet(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_CarDetOffOffset)
            currAlignmentData.CarDetOffSet(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_CarDetOffOffset + 1)

            currAlignmentData.CarDetOnSet(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_CarDetOnOffset)
            currAlignmentData.CarDetOnSet(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_CarDetOnOffset + 1)

            currAlignmentData.ChanBandWidth(ChIndex, 0) = inbuf(TxBaseAddress + Com_EE_ChanBandWidthOffset)
            currAlignmentData.ChanBandWidth(ChIndex, 1) = inbuf(TxBaseAddress + Com_EE_ChanBandWidthOffset + 1)

        Next ChIndex

        StoredPW = ""
        ' The power table holds 13 little-endian 16-bit levels in consecutive two-byte slots;
        ' level 5, for example, comes from Com_EE_u16aPowerLevels + 10 and + 11. Level 0 is always
        ' assigned. Levels 1 to 12 are assigned only when non-zero, which gives the same result,
        ' because a zero slot keeps the 0 left by Clear.
        Array.Clear(PwrTblPwrLvl, 0, 13)
        PwrTblPwrLvl(0) = (inbuf(Com_EE_u16aPowerLevels + 1)) * 256 + inbuf(Com_EE_u16aPowerLevels)
        For i = 1 To 12
            ii = Com_EE_u16aPowerLevels + i * 2
            If (((inbuf(ii + 1)) * 256) + (inbuf(ii))) <> 0 Then PwrTblPwrLvl(i) = (inbuf(ii + 1)) * 256 + inbuf(ii)
        Next i
        ' Five rows of 13 pot bytes follow one another, with row i starting at
        ' Com_EE_u8aPowerPotValues + 13 * i, so row 2 starts 26 bytes in. In the Plus map the 65
        ' bytes run from &H1EAC to &H1EEC, just below the pot frequencies at &H1EF0.
        Array.Clear(PwrTblPot, 0, 70)
        For i = 0 To 4
            ii = Com_EE_u8aPowerPotValues + i * 13 'start of area
            For ii1 = 0 To 12
                PwrTblPot(i, ii1) = inbuf(ii + ii1)
            Next ii1
        Next i
        Array.Clear(PwrTblFreq, 0, 5)
        ' Five 32-bit little-endian frequencies sit 4 bytes apart, low byte first.
        For i = 0 To 4
            ii = Com_EE_u32PotFrequencys + i * 4
            PwrTblFreq(i) = (inbuf(ii + 3)) * 16777216 + (inbuf(ii + 2)) * 65536 + (inbuf(ii + 1)) * 256 + inbuf(ii)
        Next i

        currAlignmentData.COMNHIPWR(0) = inbuf(Com_Ram_u16CommonPwrHigh + 1)
        currAlignmentData.COMNHIPWR(1) = inbuf(Com_Ram_u16CommonPwrHigh)

        CD_CAL_LOW = (inbuf(Com_Ram_s16CdLowCal + 1)) * 256 + inbuf(Com_Ram_s16CdLowCal + 0)
        CD_CAL_HI = (inbuf(Com_Ram_s16CdHiCal + 1)) * 256 + inbuf(Com_Ram_s16CdHiCal + 0)

        ' The 32-bit value is split by decimal digits: DOPMNTH = Int(dop / 1000000), DOPDAY =
        ' Int(remainder / 10000), and DOPYR is what is left. A stored 12345678 gives DOPMNTH 12,
        ' leaves 345678, then DOPDAY 34 and DOPYR 5678.
        dop = (inbuf(Com_Ram_u32dop + 3)) * 16777216.0 + (inbuf(Com_Ram_u32dop + 2)) * 65536.0 + (inbuf(Com_Ram_u32dop + 1)) * 256 + inbuf(Com_Ram_u32dop + 0)
        RadioData.ReadOnlys.DOPMNTH = Int(dop / 1000000)
        dop = dop - (RadioData.ReadOnlys.DOPMNTH * 1000000)
        RadioData.ReadOnlys.DOPDAY = Int(dop / 10000)
        RadioData.ReadOnlys.DOPYR = dop - (RadioData.ReadOnlys.DOPDAY * 10000)
        RadioData.ModemPrefs.Protocol = inbuf(Com_Ram_u8protocol)
        ' Both baud-rate settings come from the modem baud-rate byte. The OTA, packet, preamble
        ' and protocol-configuration addresses are assigned only by SetAddress_HP, so under the
        ' Plus map they hold whatever last set those variables.
        RadioData.ModemPrefs.ModemBaudRate = inbuf(Com_Ram_modem_baud_rate)

        RadioData.ModemPrefs.ProgBaudRate = inbuf(Com_Ram_modem_baud_rate)
        RadioData.ModemPrefs.OTABaudRate = inbuf(Com_Ram_ota_baud_rate)
        RadioData.ModemPrefs.PacketSize = inbuf(Com_Ram_packet_total_size)
        RadioData.ModemPrefs.PreambleSize = inbuf(Com_Ram_preamble_size)

        currAlignmentData.Data_RX_Gain = inbuf(Com_Ram_Data_u8rx_gain)
        currAlignmentData.Data_RX_Offset = inbuf(Com_Ram_Data_u8rx_offset)
        RadioData.ModemPrefs.RP_ProtocolCfg = inbuf(Com_Ram_RP_ProtocolCfg)
        SyncMethod = IIf((RadioData.ModemPrefs.RP_ProtocolCfg And 1) <> 0, True, False)

        ' The NXDN slots mirror the writer's 8-byte stride, with iterator as the running offset.
        RadioData.NXDNPrefs.SUID = inbuf(Com_Ram_SUID + 1) * 256 + inbuf(Com_Ram_SUID)
        iterator = 0
        For i = 0 To 3

            RadioData.NXDNPrefs.RXGroupVoice(i) = inbuf(Com_Ram_RXGroupVoice + 1 + iterator) * 256 + inbuf(Com_Ram_RXGroupVoice + iterator)

            ' Masking to 16 bits cannot change a value built from two bytes, which is at most
            ' 65535.
            RadioData.NXDNPrefs.DestID(i) = (inbuf(Com_Ram_DestID + 1 + iterator) * 256 + inbuf(Com_Ram_DestID + iterator)) And &HFFFF

            RadioData.NXDNPrefs.TXCallType(i) = inbuf(Com_Ram_CallType + iterator)
            RadioData.NXDNPrefs.SQType(i) = inbuf(Com_Ram_SQ_Type + iterator)

            ' RAN values keep only the low six bits, so they land in 0 to 63; a stored &HC5 reads
            ' as 5.
            RadioData.NXDNPrefs.RXRAN(i) = inbuf(Com_Ram_RXRAN + iterator) And &H3F ' 63

            RadioData.NXDNPrefs.TXRAN(i) = (inbuf(Com_Ram_TXRAN + iterator)) And &H3F ' 63

            iterator = iterator + 8
        Next


        ' Only analog slots 0 to 3 are decoded, using the writer's bit values 64, 32, 16, 4 and 2.
        ' Each preference gets True or False, and the writer treats any non-zero value as set.
        RadioData.ANALOGPrefs.btNXDNorANALOG(0) = IIf((inbuf(Com_st2wayAnalog0_stFlags) And 64) <> 0, True, False)
        RadioData.ANALOGPrefs.btNXDNorANALOG(1) = IIf((inbuf(Com_st2wayAnalog1_stFlags) And 64) <> 0, True, False)
        RadioData.ANALOGPrefs.btNXDNorANALOG(2) = IIf((inbuf(Com_st2wayAnalog2_stFlags) And 64) <> 0, True, False)
        RadioData.ANALOGPrefs.btNXDNorANALOG(3) = IIf((inbuf(Com_st2wayAnalog3_stFlags) And 64) <> 0, True, False)


        RadioData.ANALOGPrefs.btTx300HzHPF(0) = IIf((inbuf(Com_st2wayAnalog0_stFlags) And 32) <> 0, True, False)
        RadioData.ANALOGPrefs.btTx300HzHPF(1) = IIf((inbuf(Com_st2wayAnalog1_stFlags) And 32) <> 0, True, False)
        RadioData.ANALOGPrefs.btTx300HzHPF(2) = IIf((inbuf(Com_st2wayAnalog2_stFlags) And 32) <> 0, True, False)
        RadioData.ANALOGPrefs.btTx300HzHPF(3) = IIf((inbuf(Com_st2wayAnalog3_stFlags) And 32) <> 0, True, False)

        RadioData.ANALOGPrefs.bt300HzHPF(0) = IIf((inbuf(Com_st2wayAnalog0_stFlags) And 16) <> 0, True, False)
        RadioData.ANALOGPrefs.bt300HzHPF(1) = IIf((inbuf(Com_st2wayAnalog1_stFlags) And 16) <> 0, True, False)
        RadioData.ANALOGPrefs.bt300HzHPF(2) = IIf((inbuf(Com_st2wayAnalog2_stFlags) And 16) <> 0, True, False)
        RadioData.ANALOGPrefs.bt300HzHPF(3) = IIf((inbuf(Com_st2wayAnalog3_stFlags) And 16) <> 0, True, False)

        RadioData.ANALOGPrefs.btTxBCL(0) = IIf((inbuf(Com_st2wayAnalog0_stFlags) And 4) <> 0, True, False)
        RadioData.ANALOGPrefs.btTxBCL(1) = IIf((inbuf(Com_st2wayAnalog1_stFlags) And 4) <> 0, True, False)
        RadioData.ANALOGPrefs.btTxBCL(2) = IIf((inbuf(Com_st2wayAnalog2_stFlags) And 4) <> 0, True, False)
        RadioData.ANALOGPrefs.btTxBCL(3) = IIf((inbuf(Com_st2wayAnalog3_stFlags) And 4) <> 0, True, False)

        RadioData.ANALOGPrefs.btTxCTT(0) = IIf((inbuf(Com_st2wayAnalog0_stFlags) And 2) <> 0, True, False)
        RadioData.ANALOGPrefs.btTxCTT(1) = IIf((inbuf(Com_st2wayAnalog1_stFlags) And 2) <> 0, True, False)
        RadioData.ANALOGPrefs.btTxCTT(2) = IIf((inbuf(Com_st2wayAnalog2_stFlags) And 2) <> 0, True, False)
        RadioData.ANALOGPrefs.btTxCTT(3) = IIf((inbuf(Com_st2wayAnalog3_stFlags) And 2) <> 0, True, False)

        'NXDN keys-pass phases =========================================================
        TxBaseAddress = Com_EETXchCypher

        ' The four cypher pointer bytes come back verbatim, as the writer stores them.
        For i = 0 To 3
            RadioData.NXDNPrefs.stchCypherPtr(i) = inbuf(TxBaseAddress + i)
        Next
        RxBaseAddress = Com_EERXCypher
        ' Each packed byte is expanded through cBIN. Characters 8 down to 1 of its text go to
        ' entries i*8 + 0 up to i*8 + 7, so the last character feeds the lowest entry, which
        ' mirrors the writer's bit order, and each entry becomes 1 or 0.
        For i = 0 To 7
            tempchar = cBIN(inbuf(RxBaseAddress + i))
            ii = 8

            For iii = 0 To 7
                RadioData.NXDNPrefs.stRXCypher(iii + i * 8) = IIf((CLng(Mid(tempchar, ii, 1)) And CLng(1)) <> 0, 1, 0)

                ii = ii - 1
            Next
        Next

        ' Sixty-four 32-bit keys, 4 bytes apart, are read low byte first and stored as decimal
        ' text; bytes 01 02 00 00 give "513". CLng on the top byte keeps the sum in Long. The
        ' block is 256 bytes, ending at &H68C (Com_EEstCypher) in the HP map and at &H1CC0
        ' (Com_StROMFlags) in the Plus map. RadioDataToOutbuf does not write it, so saves carry
        ' the keys as read.
        RxBaseAddress = Com_EEchkeyDLP

        For ii = 0 To 63
            TxBaseAddress = ii * 4 + RxBaseAddress
            RadioData.NXDNPrefs.chTXkeyDLP(ii) = (CLng(inbuf(TxBaseAddress + 3)) * 16777216 + inbuf(TxBaseAddress + 2) * 65536 + inbuf(TxBaseAddress + 1) * 256 + inbuf(TxBaseAddress)).ToString
        Next ii

        Plus_InBuftoRadioData = True
        Exit Function
oof1: Resume Next
oops:
        Resume Next
    End Function

    ''' <summary>
    ''' Points the Com_* address variables at the HP layout. Absolute values are byte indexes into
    ''' inBuf and outBuf, while the per-channel offsets are relative to a channel record and match
    ''' the Plus map. This routine does not assign Com_Ram_u8protocol or Com_EE_SerNumb, so those
    ''' keep whatever value they last had.
    ''' </summary>
    Public Sub SetAddress_HP()
        Com_StROMFlags = &H0
        Com_StROMFlags1 = &H2

        Com_ROMRedLedCntl = &H4
        Com_ROMGreenLedCntl = &H6

        Com_EETXTOUT = &H16


        Com_EEFREQLOW = &H18
        Com_EEFREQHI = &H1C
        Com_AFREQ1 = &H2C
        Com_AFREQ2 = &H2F
        Com_AFREQ3 = &H32

        Com_EE_ABAL = &H36
        Com_EE_ABAH = &H38
        Com_EE_u16AutoDevNLo = &H3A
        Com_EE_u16AutoDevNHi = &H3C
        Com_EE_u16AutoDevSLo = &H3E
        Com_EE_u16AutoDevSHi = &H40

        Com_EE_ADEVL = &H42
        Com_EE_ADEVH = &H44

        ' These six locations are four-digit hex text rather than numbers because Read_Model
        ' appends them directly to a "*05" command.
        Com_EEModelBand = "004E"
        Com_EEModelSubBand = "004F"
        Com_EEModelConn = "0050"
        Com_EEModelChBw = "0051"
        Com_EEModelMaxPwr_Reg = "0052"
        Com_EEModelReg = "0053"
        Com_s8aManYr = &H5C
        Com_s8aManWk = &H5E

        Com_u8CustomerIDNum = &H60


        ' Four 80-byte channel records run from &H88 up to &H1C7.
        Com_EEChanStart = &H88

        ' Per-channel offsets are added to each record's base. Carrier-detect on (&H4A) lies
        ' before carrier-detect off (&H4C), and the bandwidth pair at &H4E is the record's last
        ' two bytes.
        Com_EE_TXFreqTrimOffset = &H30
        Com_EE_RXFreqTrimOffset = &H32
        Com_EE_ModBalOffset = &H34
        Com_EE_DeviationOffset = &H36

        Com_EE_AuxInGainOffset = &H38
        Com_EE_AuxOutGainOffset = &H3C
        Com_EE_AfPaGainOffset = &H40

        Com_EE_PowLowOffset = &H42
        Com_EE_PowHiOffset = &H44
        Com_EE_u16DeviationS = &H46
        Com_EE_u16DeviationN = &H48

        Com_EE_CarDetOffOffset = &H4C
        Com_EE_CarDetOnOffset = &H4A
        Com_EE_ChanBandWidthOffset = &H4E



        Com_EE_s8PassWord = &H308
        Com_EE_u16aPowerLevels = &H3FA
        Com_EE_u8aPowerPotValues = &H414
        Com_EE_u32PotFrequencys = &H458
        Com_Ram_u16CommonPwrHigh = &H46E
        Com_Ram_s16CdLowCal = &H490
        Com_Ram_s16CdHiCal = &H494
        Com_Ram_u32dop = &H498
        Com_Ram_modem_baud_rate = &H49D
        Com_Ram_pgmr_baud_rate = &H49E
        Com_Ram_ota_baud_rate = &H49F
        Com_Ram_packet_total_size = &H4A0
        Com_Ram_preamble_size = &H4A1
        Com_Ram_FSW = &H4A2
        Com_Ram_Flow_Control = &H4AD
        Com_Ram_Data_u8rx_gain = &H4AE
        Com_Ram_Data_u8rx_offset = &H4AF
        Com_Ram_RP_ProtocolCfg = &H4C6

        ' The second-slot addresses below equal these plus 8, matching the 8-byte stride that the
        ' read and write loops step by.
        Com_Ram_SUID = &H4CC
        Com_Ram_RXGroupVoice = &H4CE
        Com_Ram_DestID = &H4D0
        Com_Ram_CallType = &H4D2
        Com_Ram_SQ_Type = &H4D3

        Com_Ram_RXRAN = &H4D4
        Com_Ram_TXRAN = &H4D5

        Com_Ram_RXGroupVoice_2 = &H4D6
        Com_Ram_DestID_2 = &H4D8
        Com_Ram_TX_CallType_2 = &H4DA
        Com_Ram_SQ_CallType_2 = &H4DB
        Com_Ram_RXRAN_2 = &H4DC
        Com_Ram_TXRAN_2 = &H4DD


        ' Analog flag bytes are 8 apart; this map lists eight slots, the Plus map four.
        Com_st2wayAnalog0_stFlags = &H514
        Com_st2wayAnalog1_stFlags = &H51C
        Com_st2wayAnalog2_stFlags = &H524
        Com_st2wayAnalog3_stFlags = &H52C
        Com_st2wayAnalog4_stFlags = &H534
        Com_st2wayAnalog5_stFlags = &H53C
        Com_st2wayAnalog6_stFlags = &H544
        Com_st2wayAnalog7_stFlags = &H54C
        Com_u16toneLevelAttenuation = &H54E
        Com_EETXchCypher = &H554
        Com_EERXCypher = &H55C
        Com_EEstHIDEFrate = &H564
        Com_EEchTXkeyDLP = &H56C

        Com_EEchkeyDLP = &H58C
        Com_EEstCypher = &H68C
    End Sub
    ''' <summary>
    ''' Points the Com_* variables at the Plus layout. Apart from Com_EEstCypher, every absolute
    ''' address lies between &amp;H1BA4 (7076) and &amp;H1F7D (8061), inside the inBuf(7015) to
    ''' inBuf(8071) range that ListenForAllData fills. Variables not assigned here keep their
    ''' earlier values: the programmer, OTA, packet and preamble bytes, RP_ProtocolCfg, the
    ''' second-slot NXDN names, and analog slots 4 and up.
    ''' </summary>
    Public Sub SetAddress_Plus()
        Com_StROMFlags = &H1CC0
        Com_StROMFlags1 = &H1CC2

        Com_ROMRedLedCntl = &H1CC4
        Com_ROMGreenLedCntl = &H1CC6

        Com_EETXTOUT = &H1CD6


        Com_EEFREQLOW = &H1CD8
        Com_EEFREQHI = &H1CDC
        Com_AFREQ1 = &H1CEC
        Com_AFREQ2 = &H1CEF
        Com_AFREQ3 = &H1CF2

        Com_EE_ABAL = &H1CF6
        Com_EE_ABAH = &H1CF8
        Com_EE_u16AutoDevNLo = &H1CFA
        Com_EE_u16AutoDevNHi = &H1CFC
        Com_EE_u16AutoDevSLo = &H1CFE
        Com_EE_u16AutoDevSHi = &H1D00

        Com_EE_ADEVL = &H1D02
        Com_EE_ADEVH = &H1D04

        Com_EEModelBand = "1D0E"
        Com_EEModelSubBand = "1D0F"
        Com_EEModelConn = "1D10"
        Com_EEModelChBw = "1D11"
        Com_EEModelMaxPwr_Reg = "1D12"
        Com_EEModelReg = "1D13"

        Com_EE_SerNumb = &H1CCA

        Com_s8aManYr = &H1D1C
        Com_s8aManWk = &H1D1E

        Com_u8CustomerIDNum = &H1D20


        ' The four 80-byte records run from &H1D48 to &H1E87, so the password at &H1E88 follows
        ' the last record directly.
        Com_EEChanStart = &H1D48

        Com_EE_TXFreqTrimOffset = &H30
        Com_EE_RXFreqTrimOffset = &H32
        Com_EE_ModBalOffset = &H34
        Com_EE_DeviationOffset = &H36

        Com_EE_AuxInGainOffset = &H38
        Com_EE_AuxOutGainOffset = &H3C
        Com_EE_AfPaGainOffset = &H40

        Com_EE_PowLowOffset = &H42
        Com_EE_PowHiOffset = &H44
        Com_EE_u16DeviationS = &H46
        Com_EE_u16DeviationN = &H48

        Com_EE_CarDetOffOffset = &H4C
        Com_EE_CarDetOnOffset = &H4A
        Com_EE_ChanBandWidthOffset = &H4E

        Com_EE_s8PassWord = &H1E88
        Com_EE_u16aPowerLevels = &H1E92
        Com_EE_u8aPowerPotValues = &H1EAC
        Com_EE_u32PotFrequencys = &H1EF0
        Com_Ram_u16CommonPwrHigh = &H1F06
        Com_Ram_s16CdLowCal = &H1F28
        Com_Ram_s16CdHiCal = &H1F2C
        Com_Ram_u32dop = &H1F30
        Com_Ram_u8protocol = &H1F34
        Com_Ram_modem_baud_rate = &H1F35
        Com_Ram_Flow_Control = &H1F36
        Com_Ram_Data_u8rx_gain = &H1F37
        Com_Ram_Data_u8rx_offset = &H1F38

        Com_Ram_SUID = &H1F3A
        Com_Ram_RXGroupVoice = &H1F3C
        Com_Ram_DestID = &H1F3E
        Com_Ram_CallType = &H1F40
        Com_Ram_SQ_Type = &H1F41
        Com_Ram_RXRAN = &H1F42
        Com_Ram_TXRAN = &H1F43


        Com_st2wayAnalog0_stFlags = &H1F62
        Com_st2wayAnalog1_stFlags = &H1F6A
        Com_st2wayAnalog2_stFlags = &H1F72
        Com_st2wayAnalog3_stFlags = &H1F7A
        Com_u16toneLevelAttenuation = &H1F7C

        ' The cypher and key areas sit below the rest: 4 TX pointer bytes at &H1BA4, 8 packed RX
        ' bytes at &H1BA8, and the 256-byte key block from &H1BC0 up to the flags at &H1CC0.
        Com_EETXchCypher = &H1BA4
        Com_EERXCypher = &H1BA8
        Com_EEchTXkeyDLP = &H1BB0

        Com_EEchkeyDLP = &H1BC0

        Com_EEstCypher = &H0
    End Sub
    ''' <summary>
    ''' Requests the image with *08, waiting up to 8 s for 1056 bytes, and stores it from
    ''' inBuf(7015) onward. A failed ping or a short reply returns False and leaves inBuf as it
    ''' was.
    ''' </summary>
    Public Function ListenForAllData() As Boolean
        Dim cnt As Integer
        Dim ii As Short

        Thread.Sleep(2)
        On Error Resume Next 'If the user presses the BREAK key, the program fail, This prevents it.
        ' SendCmd pings first and writes *08 up to three times before reporting a short reply.
        If Not SendCmd("*08" + Chr(13), 1056, 8) Then Exit Function

        ' Up to two leading CR or LF characters are dropped so the data starts the string. With
        ' RadioModel 1, four more characters are dropped as well.
        If Left(Echo, 1) = Chr(13) Or Left(Echo, 1) = Chr(10) Then
            Echo = Mid(Echo, 2) ' strip 1st <cr> echo
        End If
        If Left(Echo, 1) = Chr(13) Or Left(Echo, 1) = Chr(10) Then
            Echo = Mid(Echo, 2)
        End If
        cnt = Len(Echo)

        If RadioModel = 1 Then
            Echo = Mid(Echo, 5)
        End If

        frmMain.ProgressBar1.Value = 50

        '''''''' Character byte to Integer byte ''''''''''

        For ii = 0 To 1056
            ' Echo character ii goes to inBuf(7015 + ii) as its Asc code. If Echo is shorter than
            ' the loop, Asc of an empty Mid result raises an error that On Error Resume Next
            ' skips, so those inBuf entries keep their old values.
            inBuf(ii + 7015) = Asc(Mid(Echo, ii, 1))
        Next ii

        '''''''''''''''''''''''''''''''''''''''''''''''''''

        frmMain.ProgressBar1.Value = 75
        ListenForAllData = True

    End Function
    ''' <summary>
    ''' Fetches the radio's usage counters with *89 and stores them as display text. Every counter
    ''' is first reset to zero text, so a short or failed reply shows zeros rather than earlier
    ''' figures.
    ''' </summary>
    Public Sub getusage()

        RadioOnTime = "0:0:0"
        Total_TX_Time = "0:0"
        NumofPTTs = "0"
        MaxTemp = "0"
        MinTemp = "0"
        TimeOver75 = "0:0"
        TimeOverFBTemp = "0:0"
        TOT_Act = "0"
        RXSynthOOL = "0"
        TXSynthOOL = "0"

        ' The reply is parsed only when Echo holds at least 100 characters. The ten fields are 8
        ' characters each, 13 apart, starting at positions 6, 19, 32 and so on up to 123, and each
        ' is converted with hex2numDbl.
        SendCmd("*89" & Chr(13), 78, 1)

        If Len(Echo) >= 100 Then
            ' Time fields are counts of seconds turned into text by FormatTimeSpan; 3601 seconds
            ' shows as "1 hours, 1 seconds".
            RadioOnTime = FormatTimeSpan(TimeSpan.FromSeconds(hex2numDbl(Mid(Echo, 6, 8))), True)

            Total_TX_Time = FormatTimeSpan(TimeSpan.FromSeconds(hex2numDbl(Mid(Echo, 19, 8))), True)
            NumofPTTs = hex2numDbl(Mid(Echo, 32, 8))
            MaxTemp = hex2numDbl(Mid(Echo, 45, 8))
            MinTemp = hex2numDbl(Mid(Echo, 58, 8))
            TimeOver75 = FormatTimeSpan(TimeSpan.FromSeconds(hex2numDbl(Mid(Echo, 71, 8))), True)
            TimeOverFBTemp = FormatTimeSpan(TimeSpan.FromSeconds(hex2numDbl(Mid(Echo, 84, 8))), True)
            TOT_Act = hex2numDbl(Mid(Echo, 97, 8))
            RXSynthOOL = hex2numDbl(Mid(Echo, 110, 8))
            TXSynthOOL = hex2numDbl(Mid(Echo, 123, 8))
        End If
    End Sub
    ''' <summary>
    ''' Turns a TimeSpan into text such as "1 days, 2 hours, 5 seconds", listing only the non-zero
    ''' parts. Each part is subtracted once printed so no unit is counted twice. With whole_seconds
    ''' False, the remaining seconds, fractions included, are always appended even when zero.
    ''' </summary>
    Private Function FormatTimeSpan(ByVal time_span As TimeSpan, Optional ByVal _
    whole_seconds As Boolean = True) As String

        Dim dt As String = ""
        Dim ts As System.TimeSpan

        ' Display the days and drop it from the TimeSpan object.
        If time_span.Days > 0 Then
            dt = dt & ", " & time_span.Days.ToString() & " days"
            ts = New TimeSpan(time_span.Days, 0, 0, 0)
            time_span = time_span.Subtract(ts)
        End If

        ' Display the hours and drop them from the TimeSpan object.
        If time_span.Hours > 0 Then
            dt = dt & ", " & time_span.Hours.ToString() & " hours"
            ts = New TimeSpan(0, time_span.Hours, 0, 0)
            time_span = time_span.Subtract(ts)
        End If

        ' Display the minutes and drop them from the TimeSpan object.
        If time_span.Minutes > 0 Then
            dt = dt & ", " & time_span.Minutes.ToString() & " minutes"
            ts = New TimeSpan(0, 0, time_span.Minutes, 0)
            time_span = time_span.Subtract(ts)
        End If

        ' Display whole seconds and drop it from the TimeSpan object.
        ' *** This time we'll drop any fractional seconds. ***
        If whole_seconds Then
            If time_span.Seconds > 0 Then
                dt = dt & ", " & time_span.Seconds.ToString() & " seconds"
            End If
        Else
            ' Just display it as total seconds. 
            dt = dt & ", " & time_span.TotalSeconds.ToString() & " seconds"
        End If

        ' Strip the initial ", ".
        If dt.Length > 0 Then
            ' An empty result, as for a span under one second in whole-second mode, becomes "0".
            dt = dt.Substring(2)
        Else
            dt = "0"
        End If

        Return (dt)
    End Function
    ''' <summary>
    ''' Tells a radio that answers "$" to restart with *00. If nothing answers the first "$" within
    ''' 20 ms it returns at once, leaving the wait cursor and the form as they were.
    ''' </summary>
    Public Sub Reset()
        frmMain.Cursor = Cursors.WaitCursor
        Echo = ""

        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        Thread.Sleep(20)

        frmMain.SerialPort1.Write("$")

        Thread.Sleep(20)
        Dim cnt As Byte
        cnt = frmMain.SerialPort1.BytesToRead
        If cnt = 0 Then Exit Sub
        frmMain.gbAALBE.Enabled = False
        frmMain.gbAAUBE.Enabled = False
        frmMain.gbStatus.Visible = True
        frmMain.lblProg.Text = "Resetting Radio"
        frmMain.ProgressBar1.Value = 0
        frmMain.ProgressBar1.Visible = False

        frmMain.gbStatus.BringToFront()
        frmMain.gbStatus.Refresh()
        frmMain.Refresh()

        ' SendCmd pings again before sending *00 and waits up to 8 s for one byte. RadioPresent is
        ' cleared whatever the outcome, and the call then holds for 1.5 s.
        SendCmd("*00" & Chr(13), 1, 8)
        RadioPresent = False
        Thread.Sleep(1500)

    End Sub

    ''' <summary>
    ''' Identifies the attached radio: it pings, reads the firmware version (which also selects the
    ''' Plus map when no bootloader answers), then reads the model bytes, retrying each read once
    ''' after 100 ms. It returns True only when both reads succeed, moving the progress bar to 5 and
    ''' then to 10.
    ''' </summary>
    Public Function ListenForModel(ByRef RType As Byte, ByRef Name As String, ByRef Rev As Single, ByRef mem_map_id As Integer) As Boolean

        ListenForModel = False

        If PingRadioModem() = False Then
            Exit Function
        End If


        ' Input left over from the ping is discarded so it cannot be mixed into the version reply.
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()

        ' A radio still in its bootloader (its last reply says boot) is not asked again.
        If Not Read_FWVer() Then
            Thread.Sleep(100)
            If InStr(Echo, "boot") > 0 OrElse Not Read_FWVer() Then
                Exit Function
            End If
        End If
        frmMain.ProgressBar1.Value = 0
        frmMain.ProgressBar1.Value = frmMain.ProgressBar1.Value + 5

        If Read_Model() = False Then
            Thread.Sleep(100)
            If Read_Model() = False Then
                Exit Function
            End If
        End If

        frmMain.ProgressBar1.Value = frmMain.ProgressBar1.Value + 5

        ListenForModel = True
    End Function

    ''' <summary>
    ''' Checks that the radio answers a "$" ping and sets RadioPresent when it does. A round sends
    ''' "$" and accepts a reply containing "OK" or "$". If nothing arrives within 20 ms, it sends
    ''' two more "$" 100 ms apart and accepts only "OK" after the last. cnt counts failed rounds on
    ''' both paths, so the third failure returns False without touching RadioPresent.
    ''' </summary>
    Public Function PingRadioModem() As Boolean

        Dim i As Integer
        Dim cnt As Byte = 0
        Dim buf(2) As Byte
        Dim done As Boolean = False

Again:
        Echo = ""

        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        Thread.Sleep(20)
        frmMain.SerialPort1.Write("$")

        Thread.Sleep(20)
        Dim radiocnt As Integer
        radiocnt = frmMain.SerialPort1.BytesToRead

        If radiocnt > 0 Then
            ' The buffer has one slot more than the bytes read, and the loop copies that slot too,
            ' so Echo ends with an extra Chr(0).
            Dim rad2buf((radiocnt)) As Byte
            frmMain.SerialPort1.Read(rad2buf, 0, radiocnt)
            For i = 0 To radiocnt
                Echo = Echo & Chr(rad2buf(i))
            Next

            If (Not InStr(Echo, "OK") = 0) Or Not InStr(Echo, "$") = 0 Then 'radio sends OK every .5 seconds after break char. 
                done = True
                'now make sure radio is running bootloader and not PGM
                RadioPresent = True
                GoTo NotEcho

            Else
                cnt = cnt + 1
                Thread.Sleep(100)
                If cnt > 2 Then
                    Exit Function
                Else
                    GoTo Again
                End If
            End If
        End If

        ' Nothing has arrived yet, so a second "$" is sent and whatever is pending is read and
        ' thrown away; only the reply to the third "$" is examined.
        Thread.Sleep(100)
        frmMain.SerialPort1.Write("$")
        radiocnt = frmMain.SerialPort1.BytesToRead
        ReDim buf(radiocnt)
        frmMain.SerialPort1.Read(buf, 0, radiocnt) 'ping radio second char
        Thread.Sleep(100)

        frmMain.SerialPort1.Write("$") 'ping 3rd char
        Thread.Sleep(100)
        radiocnt = frmMain.SerialPort1.BytesToRead
        ReDim buf(radiocnt)
        frmMain.SerialPort1.Read(buf, 0, radiocnt)
        ' After ReDim, buf has radiocnt + 1 slots, so buf(0) exists even when nothing arrived;
        ' Echo is then just Chr(0), which fails the OK test.
        Echo = Chr(buf(0))
        For i = 1 To radiocnt
            Echo = Echo & Chr(buf(i))
        Next
        Thread.Sleep(2)
        If Not InStr(Echo, "OK") = 0 Then 'radio sends OK every .5 seconds after break char. 
            done = True
            'now make sure radio is running bootloader and not PGM
            RadioPresent = True
        End If
NotEcho:
        If done = True Then
            PingRadioModem = True
        Else
            cnt = cnt + 1
            Thread.Sleep(100)
            If cnt > 2 Then
                Exit Function
            Else
                GoTo Again
            End If
        End If
    End Function
    ''' <summary>
    ''' Sends *06 and waits up to 1 s for 14 bytes. A reply containing "boot" means only the
    ''' bootloader is running. The user may then flash new firmware, after which the port is
    ''' reopened at ComSpeed and False is returned without reading a version or choosing an address
    ''' map: the radio is read once it runs its application.
    ''' </summary>
    Public Function Read_FWVer() As Boolean
        ' An error jumps to the empty oops label, so the function ends with whatever result it
        ' held at that moment.
        On Error GoTo oops
        Read_FWVer = False

        SendCmd("*06" & Chr(13), 14, 1)
        Thread.Sleep(25)
        If Not InStr(Echo, "boot") = 0 Then
            Dim response As String
            response = MsgBox("Running Bootloader. No Application found. Should a new application be programmed?", MsgBoxStyle.YesNo)
            If response = Windows.Forms.DialogResult.Yes Then
                frmMain.UpgradeFirmwareMK10FX512("")
                SetSerialPort(ComSpeed)
                Exit Function
            Else
                Exit Function
            End If
        End If
        fwrevSTR = ""
        ' The version is the five characters starting four positions after "REV", skipping the tag
        ' and one separator; for "REV 2.105" that is "2.105". With debugEn set, fwrevSTR keeps
        ' everything from that point on. A reply of six characters or fewer leaves fwrev empty and
        ' the result False.
        If Len(Echo) > 6 Then
            If debugEn = True Then
                fwrevSTR = Mid(Echo, InStr(Echo, "REV") + 4)
            End If
            fwrev = Mid(Echo, InStr(Echo, "REV") + 4, 5)
            Read_FWVer = True
        Else
            fwrev = ""

        End If
        ' SetAddress_Plus runs for any reply that is not a bootloader reply, even a short one, so
        ' the Plus map is in force after every call that gets this far.
        SetAddress_Plus()
        Exit Function


oops:
    End Function


    ''' <summary>
    ''' Reads the six model bytes with three *05 reads of the addresses held as text in
    ''' Com_EEModelBand, Com_EEModelConn and Com_EEModelMaxPwr_Reg, then builds the name with
    ''' FindModelModem. FindModelModem has no path that returns False, so this returns True whenever
    ''' it runs to the end.
    ''' </summary>
    Public Function Read_Model() As Boolean
        Dim bytestoread2 As Byte

        bytestoread2 = 8


        SendCmd("*05" + Com_EEModelBand + Chr(13), bytestoread2, 2)
        ' From each reply, the even-numbered byte takes the hex pair starting four characters
        ' before the end, and the odd one takes the pair two characters earlier; the last three
        ' characters are not used. A reply ending "4733" followed by three more characters gives
        ' hex2num("33") for byte 0 and hex2num("47") for byte 1.
        EEModelNum(0) = hex2num(Mid$(Echo, Len(Echo) - 4, 2))
        EEModelNum(1) = hex2num(Mid$(Echo, Len(Echo) - 6, 2))

        SendCmd("*05" + Com_EEModelConn + Chr(13), bytestoread2, 2)
        EEModelNum(2) = hex2num(Mid$(Echo, Len(Echo) - 4, 2))
        EEModelNum(3) = hex2num(Mid$(Echo, Len(Echo) - 6, 2))

        SendCmd("*05" + Com_EEModelMaxPwr_Reg + Chr(13), bytestoread2, 2)
        EEModelNum(4) = hex2num(Mid$(Echo, Len(Echo) - 4, 2))
        EEModelNum(5) = hex2num(Mid$(Echo, Len(Echo) - 6, 2))

        If FindModelModem() = False Then Return False Else Return True
    End Function


    ''' <summary>
    ''' Builds the model name from the six model bytes: byte 0 is the band family, byte 1 the band
    ''' letter, and bytes 2 to 5 are appended as characters. 'H' in byte 4 marks high power, which
    ''' picks the 165/265/365/465 prefix and writes "30" in place of byte 4. For example,
    ''' '3','G','B','N','6','D' gives "IXVIRIO-NXDN-360-GBN6D-M-FIPS"; with 'H' in byte 4 it gives
    ''' "DTXHPNXDN-365-GBN30D-M-FIPS".
    ''' </summary>
    Public Function FindModelModem() As Boolean
        Dim Model As String
        Dim TEMP As String = ""

        TEMP = Chr(EEModelNum(0)) & Chr(EEModelNum(1)) & Chr(EEModelNum(2)) & Chr(EEModelNum(3)) & Chr(EEModelNum(4)) & Chr(EEModelNum(5))
        ' HighPower is decided first because it picks both the name prefix and how bytes 4 and 5
        ' are added.
        Select Case EEModelNum(4)
            Case Asc("H")
                HighPower = True
            Case Else
                HighPower = False
        End Select

        ' Family byte 1 or 2 sets VHFmodel True and 3 or 4 sets it False. Any other value leaves
        ' VHFmodel unchanged and starts the name with that raw character and no prefix.
        Select Case EEModelNum(0)
            Case Asc("1") 'VHF DTX-160 or 165
                VHFmodel = True
                If HighPower Then
                    Model = "IXVIRIO-165-"
                Else
                    Model = "IXVIRIO-160-"
                End If
                If EEModelNum(1) = CInt(Asc("0")) Then 'yes it has to be cint or it doesnt work.
                    ' Band 0's tooltip ends in "-Band, " while the general branch's ends in "-Band
                    ' " with no comma.
                    Model = Model & "0"
                    If HighPower Then
                        FreqToolTipText = "VHF 165 0-Band, "
                    Else
                        FreqToolTipText = "VHF 160 0-Band, "
                    End If
                Else
                    TEMP = Chr(EEModelNum(1))
                    Model = Model & TEMP
                    If HighPower Then
                        FreqToolTipText = "VHF 165 " & TEMP & "-Band "
                    Else
                        FreqToolTipText = "VHF 160 " & TEMP & "-Band "
                    End If
                End If

            Case Asc("2") 'VHF DTX-260 or RF7 or 265
                VHFmodel = True
                If HighPower Then
                    Model = "DTXHPNXDN-265-"
                Else
                    Model = "IXVIRIO-NXDN-260-"
                End If
                If EEModelNum(1) = CInt(Asc("0")) Then 'yes it has to be cint or it doesnt work.
                    Model = Model & "0"
                    If HighPower Then
                        FreqToolTipText = "VHF 265 0-Band, "
                    Else
                        FreqToolTipText = "VHF 260 0-Band, "
                    End If
                Else
                    TEMP = Chr(EEModelNum(1))
                    Model = Model & TEMP
                    If HighPower Then
                        FreqToolTipText = "VHF 265 " & TEMP & "-Band "
                    Else
                        FreqToolTipText = "VHF 260 " & TEMP & "-Band "
                    End If
                End If

                '**********************************************UHF
            Case Asc("3") 'UHF DTX-360 or 365
                VHFmodel = False
                If HighPower Then
                    Model = "DTXHPNXDN-365-"
                Else
                    Model = "IXVIRIO-NXDN-360-"
                End If
                If EEModelNum(1) = CInt(Asc("0")) Then
                    Model = Model & "0"
                    If HighPower Then
                        FreqToolTipText = "UHF 365 0-Band, "
                    Else
                        FreqToolTipText = "UHF 360 0-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("G")) Then
                    ' The G and M branches produce the same name text as the general branch would;
                    ' they differ only in the tooltip, which gets the comma form.
                    Model = Model & "G"
                    If HighPower Then
                        FreqToolTipText = "UHF 365 G-Band, "
                    Else
                        FreqToolTipText = "UHF 360 G-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("M")) Then
                    Model = Model & "M"
                    If HighPower Then
                        FreqToolTipText = "UHF 365 M-Band, "
                    Else
                        FreqToolTipText = "UHF 360 M-Band, "
                    End If
                Else
                    TEMP = Chr(EEModelNum(1))
                    Model = Model & TEMP
                    If HighPower Then
                        FreqToolTipText = "UHF 365 " & TEMP & "-Band "
                    Else
                        FreqToolTipText = "UHF 360 " & TEMP & "-Band "
                    End If
                End If


            Case Asc("4") 'UHF DTX-460 or 465
                VHFmodel = False
                If HighPower Then
                    Model = "IXVIRIO-465-"
                Else
                    Model = "IXVIRIO-460-"
                End If
                If EEModelNum(1) = CInt(Asc("0")) Then
                    Model = Model & "0"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 0-Band, "
                    Else
                        FreqToolTipText = "UHF 460 0-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("G")) Then
                    ' Here G, A, B, C and T get the comma form of the tooltip, and any other
                    ' letter falls to the general branch.
                    Model = Model & "G"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 G-Band, "
                    Else
                        FreqToolTipText = "UHF 460 G-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("A")) Then
                    Model = Model & "A"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 A-Band, "
                    Else
                        FreqToolTipText = "UHF 460 A-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("B")) Then
                    Model = Model & "B"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 B-Band, "
                    Else
                        FreqToolTipText = "UHF 460 B-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("C")) Then
                    Model = Model & "C"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 C-Band, "
                    Else
                        FreqToolTipText = "UHF 460 C-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("T")) Then
                    Model = Model & "T"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 T-Band, "
                    Else
                        FreqToolTipText = "UHF 460 T-Band, "
                    End If
                Else
                    TEMP = Chr(EEModelNum(1))
                    Model = Model & TEMP
                    If HighPower Then
                        FreqToolTipText = "UHF 465 " & TEMP & "-Band "
                    Else
                        FreqToolTipText = "UHF 460 " & TEMP & "-Band "
                    End If
                End If

            Case Else
                Model = Chr(EEModelNum(0))
                FreqToolTipText = Chr(EEModelNum(0))
        End Select

        ' Every case here and below appends the byte's own character, so the name gets Chr of each
        ' byte whatever its value; the cases only single out the recognised codes.
        Select Case EEModelNum(2)
            Case Asc("B")
                Model = Model & "B"
            Case Asc("S")
                Model = Model & "S"
            Case Asc("M")
                Model = Model & "M"
            Case Else
                Model = Model & Chr(EEModelNum(2))
        End Select

        Select Case EEModelNum(3)
            Case Asc("S")
                Model = Model & "S"
            Case Asc("N")
                Model = Model & "N"
            Case Asc("W")
                ' A W in byte 3 also sets lblSN2 to "Wide"; other values leave that label as it
                ' was.
                frmMain.lblSN2.Text = "Wide"
                Model = Model & "W"
            Case Else
                Model = Model & Chr(EEModelNum(3))
        End Select


        If HighPower = False Then

            Select Case EEModelNum(4)
                Case Asc("3")
                    Model = Model & "3"
                Case Asc("6")
                    Model = Model & "6"
                Case Asc("9")
                    Model = Model & "9"
                Case Else
                    Model = Model & Chr(EEModelNum(4))
            End Select

            Select Case EEModelNum(5)
                Case Asc("D")
                    Model = Model & "D"
                Case Asc("H")
                    Model = Model & "H"
                Case Asc("I")
                    Model = Model & "I"
                Case Asc("L")
                    Model = Model & "L"
                Case Else
                    Model = Model & Chr(EEModelNum(5))
            End Select
        Else
            ' In high-power names "30" takes the place of byte 4 (the H), and byte 5 is still
            ' appended.
            Model = Model & "30"
            Select Case EEModelNum(5)
                Case Asc("D")
                    Model = Model & "D"
                Case Asc("H")
                    Model = Model & "H"
                Case Asc("I")
                    Model = Model & "I"
                Case Asc("L")
                    Model = Model & "L"
                Case Else
                    Model = Model & Chr(EEModelNum(5))
            End Select

        End If

        Model = Model & "-M-FIPS"

        FindModelModem = True
        ' The name goes to both model labels and to Globals.Model; FindModelPlus does not update
        ' these labels.
        frmMain.lblModel.Text = "Model: " & Model
        frmMain.lblModel2.Text = Model
        Globals.Model = Model


    End Function

    ''' <summary>
    ''' Builds the model name for the other family from the same six bytes as FindModelModem, but
    ''' with its own prefixes, no "-M-FIPS" suffix, and no label updates. Bytes 4 and 5 are added
    ''' only when HighPower is False, so a high-power name stops after byte 3:
    ''' '4','A','B','N','H','D' gives the 465 prefix followed by "ABN". It always returns True.
    ''' </summary>
    Public Function FindModelPlus() As Boolean
        Dim Model As String
        Dim TEMP As String = ""

        TEMP = Chr(EEModelNum(0)) & Chr(EEModelNum(1)) & Chr(EEModelNum(2)) & Chr(EEModelNum(3)) & Chr(EEModelNum(4)) & Chr(EEModelNum(5))
        Select Case EEModelNum(4)
            Case Asc("H")
                HighPower = True
            Case Else
                HighPower = False
        End Select

        Select Case EEModelNum(0)
            Case Asc("1") 'VHF DTX-160 or 165
                VHFmodel = True
                If HighPower Then
                    Model = "DTXPNX-165-"
                Else
                    Model = "DTXPNX-160-"
                End If
                If EEModelNum(1) = CInt(Asc("0")) Then 'yes it has to be cint or it doesnt work.
                    Model = Model & "0"
                    If HighPower Then
                        FreqToolTipText = "VHF 165 0-Band, "
                    Else
                        FreqToolTipText = "VHF 160 0-Band, "
                    End If

                Else
                    TEMP = Chr(EEModelNum(1))
                    Model = Model & TEMP
                    If HighPower Then
                        FreqToolTipText = "VHF 165 " & TEMP & "-Band "
                    Else
                        FreqToolTipText = "VHF 160 " & TEMP & "-Band "
                    End If

                End If

            Case Asc("2") 'VHF DTX-260 or RF7 or 265
                VHFmodel = True
                If HighPower Then
                    Model = "DTXPNX-265-"
                Else
                    Model = "DTXPNX-260-"
                End If
                If EEModelNum(1) = CInt(Asc("0")) Then 'yes it has to be cint or it doesnt work.
                    Model = Model & "0"
                    If HighPower Then
                        FreqToolTipText = "VHF 265 0-Band, "
                    Else
                        FreqToolTipText = "VHF 260 0-Band, "
                    End If

                Else
                    TEMP = Chr(EEModelNum(1))
                    Model = Model & TEMP
                    If HighPower Then
                        FreqToolTipText = "VHF 265 " & TEMP & "-Band "
                    Else
                        FreqToolTipText = "VHF 260 " & TEMP & "-Band "
                    End If

                End If


                '**********************************************UHF
            Case Asc("3") 'UHF DTX-360 or 365
                VHFmodel = False
                If HighPower Then
                    Model = "DTXPNX-365-"
                Else
                    Model = "DTXPNX-360-"
                End If
                If EEModelNum(1) = CInt(Asc("0")) Then
                    Model = Model & "0"
                    If HighPower Then
                        FreqToolTipText = "UHF 365 0-Band, "
                    Else
                        FreqToolTipText = "UHF 360 0-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("G")) Then
                    Model = Model & "G"
                    If HighPower Then
                        FreqToolTipText = "UHF 365 G-Band, "
                    Else
                        FreqToolTipText = "UHF 360 G-Band, "
                    End If
                ElseIf EEModelNum(1) = CInt(Asc("M")) Then
                    Model = Model & "M"
                    If HighPower Then
                        FreqToolTipText = "UHF 365 M-Band, "
                    Else
                        FreqToolTipText = "UHF 360 M-Band, "
                    End If
                Else
                    TEMP = Chr(EEModelNum(1))
                    Model = Model & TEMP
                    If HighPower Then
                        FreqToolTipText = "UHF 365 " & TEMP & "-Band "
                    Else
                        FreqToolTipText = "UHF 360 " & TEMP & "-Band "
                    End If

                End If


            Case Asc("4") 'UHF DTX-460 or 465
                VHFmodel = False
                If HighPower Then
                    Model = "DTXPNX-465-"
                Else
                    Model = "DTXPNX-460-"
                End If
                If EEModelNum(1) = CInt(Asc("0")) Then
                    Model = Model & "0"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 0-Band, "
                    Else
                        FreqToolTipText = "UHF 460 0-Band, "
                    End If

                ElseIf EEModelNum(1) = CInt(Asc("G")) Then
                    Model = Model & "G"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 G-Band, "
                    Else
                        FreqToolTipText = "UHF 460 G-Band, "
                    End If

                ElseIf EEModelNum(1) = CInt(Asc("A")) Then
                    Model = Model & "A"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 A-Band, "
                    Else
                        FreqToolTipText = "UHF 460 A-Band, "
                    End If


                ElseIf EEModelNum(1) = CInt(Asc("B")) Then
                    Model = Model & "B"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 B-Band, "
                    Else
                        FreqToolTipText = "UHF 460 B-Band, "
                    End If

                ElseIf EEModelNum(1) = CInt(Asc("C")) Then
                    Model = Model & "C"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 C-Band, "
                    Else
                        FreqToolTipText = "UHF 460 C-Band, "
                    End If


                ElseIf EEModelNum(1) = CInt(Asc("T")) Then
                    Model = Model & "T"
                    If HighPower Then
                        FreqToolTipText = "UHF 465 T-Band, "
                    Else
                        FreqToolTipText = "UHF 460 T-Band, "
                    End If

                Else
                    TEMP = Chr(EEModelNum(1))
                    Model = Model & TEMP
                    If HighPower Then
                        FreqToolTipText = "UHF 465 " & TEMP & "-Band "
                    Else
                        FreqToolTipText = "UHF 460 " & TEMP & "-Band "
                    End If

                End If

            Case Else
                Model = Chr(EEModelNum(0))
                FreqToolTipText = Chr(EEModelNum(0))
        End Select

        Select Case EEModelNum(2)
            Case Asc("B")
                Model = Model & "B"
            Case Asc("S")
                Model = Model & "S"
            Case Asc("M")
                Model = Model & "M"
            Case Else
                Model = Model & Chr(EEModelNum(2))
        End Select

        Select Case EEModelNum(3)
            Case Asc("S")
                Model = Model & "S"
            Case Asc("N")
                Model = Model & "N"
            Case Asc("W")
                Model = Model & "W"
            Case Else
                Model = Model & Chr(EEModelNum(3))
        End Select

        If HighPower = False Then

            Select Case EEModelNum(4)
                Case Asc("3")
                    Model = Model & "3"
                Case Asc("6")
                    Model = Model & "6"
                Case Asc("9")
                    Model = Model & "9"
                Case Else
                    Model = Model & Chr(EEModelNum(4))
            End Select

            Select Case EEModelNum(5)
                Case Asc("D")
                    Model = Model & "D"
                Case Asc("H")
                    Model = Model & "H"
                Case Asc("I")
                    Model = Model & "I"
                Case Asc("L")
                    Model = Model & "L"
                Case Else
                    Model = Model & Chr(EEModelNum(5))
            End Select

        End If



        ' When the application's company name equals this literal, the whole name is replaced by
        ' one of two fixed names chosen by VHFmodel. VHFmodel may be left over from an earlier
        ' call when the family byte was unknown.
        If Application.CompanyName = "RF Eltaro" Then
            If VHFmodel Then ' Jr VHF 150 - 174 MHz
                Model = "NL5000-VHF/HN-T"
            Else 'Jr UHF 450 - 465 MHz
                Model = "NL5000-UHF/HN-T"
            End If
        End If
        FindModelPlus = True
        Globals.Model = Model
    End Function

    'Function to set the frequency string in the radiodata structure
    '&SendData to radio for tempory storage.

    Public Function FreqSetting(ByVal TxOrRx As Integer, ByVal a As String)
        Dim cmd As String
        frmMain.Cursor = Cursors.WaitCursor
        Dim ChIndex As Integer
        ' ChanIndex is 1-based, so channel 1 writes row 0 of ChanStruct and FreqCh.
        ChIndex = ChanIndex - 1
        FreqSetting = False
        ' The frequency arrives as MHz text, is multiplied into hertz, and is then used as text
        ' again: "451.125" becomes "451125000". A zero or non-numeric entry becomes nine zeros.
        If Val(a) <> 0 Then
            a = a * 1000000
        Else
            a = "000000000"
        End If

        ' A non-zero TxOrRx selects TX, which fills ChanStruct bytes 0 to 8 with the digits' ASCII
        ' codes; zero selects RX and bytes 9 to 17. Left, Mid 2 to 8 and Right pick nine
        ' characters, matching a nine-digit value.
        If TxOrRx Then

            RadioData.ChanStruct(ChIndex, 0) = Asc(Left(a, 1))
            RadioData.ChanStruct(ChIndex, 1) = Asc(Mid$(a, 2, 1))
            RadioData.ChanStruct(ChIndex, 2) = Asc(Mid$(a, 3, 1))
            RadioData.ChanStruct(ChIndex, 3) = Asc(Mid$(a, 4, 1))
            RadioData.ChanStruct(ChIndex, 4) = Asc(Mid$(a, 5, 1))
            RadioData.ChanStruct(ChIndex, 5) = Asc(Mid$(a, 6, 1))
            RadioData.ChanStruct(ChIndex, 6) = Asc(Mid$(a, 7, 1))
            RadioData.ChanStruct(ChIndex, 7) = Asc(Mid$(a, 8, 1))
            RadioData.ChanStruct(ChIndex, 8) = Asc(Right(a, 1))
            FreqCh(ChIndex, 0) = a
            ' For channel 1 at 451.125 MHz the command is "*09451125000t0" plus CR, and SendCmd
            ' waits up to 2 s for 15 bytes. ChanStruct and FreqCh are already updated even when
            ' the send fails and the result is False.
            cmd = "*09" & a & "t" & ChIndex & Chr(13)
            If SendCmd(cmd, 15, 2) Then
                GoTo success
            Else
                Exit Function
            End If
        Else 'rx
            RadioData.ChanStruct(ChIndex, 9) = Asc(Left(a, 1))
            RadioData.ChanStruct(ChIndex, 10) = Asc(Mid$(a, 2, 1))
            RadioData.ChanStruct(ChIndex, 11) = Asc(Mid$(a, 3, 1))
            RadioData.ChanStruct(ChIndex, 12) = Asc(Mid$(a, 4, 1))
            RadioData.ChanStruct(ChIndex, 13) = Asc(Mid$(a, 5, 1))
            RadioData.ChanStruct(ChIndex, 14) = Asc(Mid$(a, 6, 1))
            RadioData.ChanStruct(ChIndex, 15) = Asc(Mid$(a, 7, 1))
            RadioData.ChanStruct(ChIndex, 16) = Asc(Mid$(a, 8, 1))
            RadioData.ChanStruct(ChIndex, 17) = Asc(Right(a, 1))
            FreqCh(ChIndex, 1) = a
            cmd = "*09" & a & "r" & ChIndex & Chr(13)
            If SendCmd(cmd, 15, 2) Then
                GoTo success
            Else
                Exit Function
            End If
        End If
        Exit Function
success:
        ' After a 100 ms pause the form is refreshed through UpdateDOP and bit 1024 of ChangesMade
        ' is set. The wait cursor set at the start is not reset here.
        Thread.Sleep(100)
        frmMain.UpdateDOP()
        FreqSetting = True
        ChangesMade = ChangesMade Or 1024
    End Function

    'Function to send radio current device values ie: amplitude, potentiometer, etc...


    Public Function SendCmd20(ByVal DevType As String, ByVal DevVal As String, ByVal ChIndex As Byte)
        ' Sends "*20" followed by DevType, DevVal and the channel index as text, using SendCmd's
        ' defaults of one reply byte within 1 s, and returns whether that byte arrived.
        SendCmd20 = False
        If Not SendCmd("*20" & DevType & DevVal & ChIndex & Chr(13)) Then
            Exit Function
        Else
            SendCmd20 = True
        End If
    End Function

    Public Function SendCmd19(ByVal Address As String, ByVal BalVal As String, ByVal ChIndex As Byte)

        ' Sends the balance value with *19, then reads back the byte at Address and writes it
        ' again with its top bit set. The result is True only when the *19 and *02 sends both get
        ' their reply; the *05 read is not checked.
        SendCmd19 = False
        If Not SendCmd("*19" & BalVal & ChIndex & Chr(13)) Then
            Exit Function
        End If


        SendCmd("*05" + Address + Chr(13), 7, 1)
        ' PGAdata is the hex pair at characters 13 and 14 of the *05 reply.
        Dim PGAdata As Byte = hex2num(Mid$(Echo, 13, 2))

        ' The write command is "*02", then the address as four hex digits, then PGAdata Or &H80 as
        ' two; a read-back of &H25 is written back as &HA5.
        If Not SendCmd("*02" + formattedHexint(hex2num(Address), 4) + formattedHexint((&H80 Or PGAdata), 2) + Chr(13)) Then
            Exit Function
        End If
        SendCmd19 = True


    End Function


    ''' <summary>
    ''' Main request/reply call: it pings, writes Out, waits 100 ms, then polls until Count bytes
    ''' are waiting or WaitTime seconds pass. A short reply makes it resend the whole command, up to
    ''' three writes in all, so the radio can receive a command more than once. It returns True only
    ''' when the last read got at least Count bytes, and leaves that read's text, plus a trailing
    ''' Chr(0), in Echo.
    ''' </summary>
    Public Function SendCmd(ByVal Out As String, Optional ByVal Count As Integer = 1, Optional ByVal WaitTime As Integer = 1) As Boolean
        Dim i As Integer
        Dim TimeIsUp As Double
        Dim cnt As Integer
        Dim radiocnt As Integer
        Dim work As Double
        If Not PingRadioModem() Then
            SendCmd = False 'if ping returns false, radio is not responding, there is no point trying.
            Exit Function
        End If

        frmMain.Cursor = Cursors.WaitCursor
        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        Dim GotIt As Boolean
        GotIt = False
        SendCmd = True
        Echo = ""
        cnt = 0
Again:
        cnt = cnt + 1
        frmMain.SerialPort1.Write(Out)
        Thread.Sleep(100)
        ' DateAndTime.Timer counts seconds, so WaitTime is in seconds while the sleeps are in
        ' milliseconds. The loop spins without sleeping until one of its conditions holds.
        work = DateAndTime.Timer
        Do
            radiocnt = frmMain.SerialPort1.BytesToRead
            TimeIsUp = DateAndTime.Timer
        Loop Until radiocnt >= Count Or TimeIsUp > work + WaitTime
        ' radiobuf has one slot more than the bytes read, and that zero slot is copied into Echo
        ' as well.
        Dim radiobuf(radiocnt) As Byte
        'padding So there is a loss of the last character
        frmMain.SerialPort1.Read(radiobuf, 0, radiocnt)
        Echo = Chr(radiobuf(0))
        For i = 1 To radiocnt
            Echo = Echo & Chr(radiobuf(i))
        Next

        ' With Count 15 and only 12 bytes after each wait, the command is sent three times and the
        ' function returns False with the last 12 bytes in Echo.
        If radiocnt >= Count Then GotIt = True Else GotIt = False
        If cnt >= 3 Or GotIt = True Then GoTo done
        GoTo Again
done:
        ' Both outcomes discard leftover input so the next reply starts clean; only a short final
        ' read changes the result to False.
        If radiocnt >= Count Then
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
        Else
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            SendCmd = False
        End If
    End Function

    ''' <summary>
    ''' Runs the same sequence as SendCmd without the opening ping, so it neither checks that the
    ''' radio answers "$" nor sets RadioPresent. A missing radio shows only as a False result after
    ''' three writes.
    ''' </summary>
    Public Function SendCmd_NoPing(ByVal Out As String, Optional ByVal Count As Integer = 1, Optional ByVal WaitTime As Integer = 1) As Boolean
        Dim i As Integer
        Dim TimeIsUp As Double
        Dim cnt As Integer
        Dim radiocnt As Integer
        Dim work As Double

        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        Dim GotIt As Boolean
        GotIt = False
        SendCmd_NoPing = True
        Echo = ""
        cnt = 0
Again:
        cnt = cnt + 1
        frmMain.SerialPort1.Write(Out)
        Thread.Sleep(100)
        work = DateAndTime.Timer
        Do
            radiocnt = frmMain.SerialPort1.BytesToRead
            TimeIsUp = DateAndTime.Timer
        Loop Until radiocnt >= Count Or TimeIsUp > work + WaitTime
        Dim radiobuf(radiocnt) As Byte
        'padding So there is a loss of the last character
        frmMain.SerialPort1.Read(radiobuf, 0, radiocnt)
        Echo = Chr(radiobuf(0))
        For i = 1 To radiocnt
            Echo = Echo & Chr(radiobuf(i))
        Next

        If radiocnt >= Count Then GotIt = True Else GotIt = False
        If cnt >= 3 Or GotIt = True Then GoTo done
        GoTo Again
done:
        If radiocnt >= Count Then
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
        Else
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            SendCmd_NoPing = False
        End If
    End Function

    ''' <summary>
    ''' Sends Cmd one character at a time through SendChar and moves on only when the first
    ''' character of Echo matches the character just sent; otherwise it waits 50 ms and sends the
    ''' same character again. The loop stops after the next-to-last character or after 4 s. The
    ''' current character then goes out with a 200 ms wait and no check, and Echo is finally set to
    ''' the confirmed characters.
    ''' </summary>
    Public Sub SendCmd2(ByRef Cmd As String, ByRef Echo As String)
        'Send command and wait for echo.
        Dim Ch As String
        Dim ThisChar As Short, cmdlen As Short
        Dim EchoStr As String
        EchoStr = ""
        Dim temp As String

        cmdlen = Len(Cmd)
        Dim t As Single
        t = DateAndTime.Timer
        ThisChar = 1
        Do
            Ch = Mid(Cmd, ThisChar, 1)
            temp = Ch

            SendChar(Ch, 20)

            Thread.Sleep(20)

            If Left(Echo, 1) = temp Then
                EchoStr = EchoStr + Left(temp, 1)
                ThisChar = ThisChar + 1
            Else
                Thread.Sleep(50)
            End If
        Loop Until ThisChar > cmdlen - 1 Or DateAndTime.Timer >= t + 4
        ' ThisChar is the first unconfirmed position, which is Cmd's last character whenever every
        ' earlier one was echoed.
        Ch = Mid(Cmd, ThisChar, 1)

        SendChar(Ch, 200)
        Echo = EchoStr
    End Sub

    ''' <summary>
    ''' Sends every character but the last through SendCharReturn, each waiting up to 2 s for one
    ''' echoed byte, with 15 ms between them. After 150 ms the last character goes out and may wait
    ''' up to waittime seconds for NumEcho bytes. No result is checked, so a missing echo does not
    ''' stop the sequence.
    ''' </summary>
    Public Sub SendCommandToRadio(ByRef cmdstr As String, ByRef NumEcho As Integer, ByRef Echo As String, Optional ByVal waittime As Integer = 6)
        'SendCommandToRadio will only wait 6 characters before moving on
        Dim ThisChar As Short
        Dim ExtdWaittestTime As Integer = 1
        Dim cmdlen As Short
        cmdlen = Len(cmdstr) - 1
        For ThisChar = ExtdWaittestTime To cmdlen
            SendCharReturn(Mid(cmdstr, ThisChar, 1), 1, 2)
            Thread.Sleep(15)
        Next
        Thread.Sleep(150)
        SendCharReturn(Right(cmdstr, 1), NumEcho, waittime)
        Thread.Sleep(15)

    End Sub

    ''' <summary>
    ''' Clears both port buffers, writes Out, sleeps waittime ms, then sets Echo to the first
    ''' waiting byte. The read buffer has one more slot than the bytes read, so Echo becomes Chr(0)
    ''' when nothing arrived. Unless BootInProcess is set it waits 50 ms more. Only an exception
    ''' resets the cursor to Default.
    ''' </summary>
    Public Sub SendChar(ByVal Out As String, ByVal waittime As Integer, Optional ByVal NumEcho As Integer = 1)

        frmMain.Cursor = Cursors.WaitCursor

        Try
            Thread.Sleep(2)
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            frmMain.SerialPort1.Write(Out)

            If waittime > 0 Then Thread.Sleep(waittime)

            Dim count As Integer
            count = frmMain.SerialPort1.BytesToRead
            Dim radiobuf(count) As Byte
            frmMain.SerialPort1.Read(radiobuf, 0, count)
            Echo = Chr(radiobuf(0))
            If Not BootInProcess Then Thread.Sleep(50)
        Catch ex As Exception
            frmMain.Cursor = Cursors.Default
        End Try
    End Sub

    ''' <summary>
    ''' Opens the port at ComSpeed if it is closed, writes Out, then polls without an initial sleep
    ''' until count bytes arrive or waittime seconds pass. Only the first count characters go into
    ''' Echo and Rsp, and any extra bytes are dropped.
    ''' </summary>
    Public Function SendCharReturn(ByVal Out As String, Optional ByVal count As Integer = 2, Optional ByVal waittime As Integer = 1, Optional ByRef Rsp As String = "") As Boolean
        Dim i As Integer
        Dim TimeIsUp As Double
        Dim work As Double
        Dim radiocount As Integer

        SendCharReturn = True

        On Error GoTo oops

        Echo = ""

        frmMain.Cursor = Cursors.WaitCursor

        If frmMain.SerialPort1.IsOpen = False Then
            If Not SetSerialPort(ComSpeed) Then Return False
        End If

        frmMain.SerialPort1.DiscardInBuffer()
        frmMain.SerialPort1.DiscardOutBuffer()
        frmMain.SerialPort1.Write(Out)

        work = DateAndTime.Timer
        Do
            radiocount = frmMain.SerialPort1.BytesToRead
            TimeIsUp = DateAndTime.Timer
        Loop Until radiocount >= count Or TimeIsUp > work + waittime
        radiocount = frmMain.SerialPort1.BytesToRead
        ' With no bytes, or fewer than count, the function returns with Echo still empty and its
        ' result left at the True set above; a count of 0 skips the no-reply test.
        If radiocount = 0 And Not count = 0 Then
            Exit Function
        End If
        Dim radiobuf(radiocount) As Byte
        'padding So there is a loss of the last character
        frmMain.SerialPort1.Read(radiobuf, 0, radiocount)


        If radiocount < count Then Exit Function
        Echo = Chr(radiobuf(0))

        For i = 1 To count - 1
            Echo = Echo & Chr(radiobuf(i))
        Next

        Rsp = Echo


        Exit Function
' Any error reopens the port at ComSpeed through SetSerialPort, which first flushes and closes it
' if it is open.
oops:
        SetSerialPort(ComSpeed)
    End Function

    ''' <summary>
    ''' Reopens SerialPort1 on "COM" plus CurrComPort at baud rate BR, with 8 data bits, no parity,
    ''' one stop bit, no handshake and DTR on. An open port is flushed and held for 1 s before
    ''' closing. A failed open closes the port, shows the exception message and returns False. The
    ''' dialog's port box gets "COM " with a space either way, so port 3 opens as "COM3" and shows
    ''' as "COM 3".
    ''' </summary>
    Public Function SetSerialPort(ByVal BR As Integer) As Boolean
        'Set your SerialPort.
        SetSerialPort = True

        If frmMain.SerialPort1.IsOpen = True Then
            frmMain.SerialPort1.DiscardInBuffer()
            frmMain.SerialPort1.DiscardOutBuffer()
            Thread.Sleep(1000)
            frmMain.SerialPort1.Close()
        End If

        SetSerialPort = False

        frmMain.SerialPort1.PortName = "COM" & CurrComPort
        frmMain.SerialPort1.BaudRate = BR
        frmMain.SerialPort1.DtrEnable = True
        frmMain.SerialPort1.Parity = IO.Ports.Parity.None
        frmMain.SerialPort1.DataBits = 8
        frmMain.SerialPort1.StopBits = IO.Ports.StopBits.One
        frmMain.SerialPort1.Handshake = IO.Ports.Handshake.None
        Try
            frmMain.SerialPort1.Open()
            SetSerialPort = True
        Catch ex As Exception
            frmMain.SerialPort1.Close()
            MessageBox.Show(ex.Message)
            SetSerialPort = False
        Finally
        End Try
        diaProgCfg.cbComPorts.Text = "COM " & CurrComPort
    End Function

    ''' <summary>
    ''' Searches for a working baud rate, starting at 38400 and halving after each failed
    ''' Read_FWVer: 38400, 19200, 9600, 4800 and 2400, five attempts in all, since 1200 ends the
    ''' loop. Each attempt opens the port, asks the user to cycle the radio's power, and pings. The
    ''' first rate that yields a version becomes ComSpeed, and on that path the port is left open.
    ''' </summary>
    Public Function TestSerialPort() As Boolean
        Dim ComSpeedTest As Integer
        TestSerialPort = False

        If frmMain.SerialPort1.IsOpen = True Then
            frmMain.SerialPort1.Close()
        End If

        frmMain.SerialPort1.PortName = "COM" & CurrComPort
        frmMain.SerialPort1.DtrEnable = True
        frmMain.SerialPort1.Parity = IO.Ports.Parity.None
        frmMain.SerialPort1.DataBits = 8
        frmMain.SerialPort1.StopBits = IO.Ports.StopBits.One
        frmMain.SerialPort1.Handshake = IO.Ports.Handshake.None
        ComSpeedTest = 38400
        frmMain.SerialPort1.BaudRate = ComSpeedTest
        Do
            diaProgCfg.cmdTest.Text = "Testing at " & ComSpeedTest
            diaProgCfg.Refresh()
            frmMain.SerialPort1.Open()

            MsgBox("Please cycle the power on the radio.", , "Programming Problem!")
            PingRadioModem()

            If Not Read_FWVer() Then
                frmMain.SerialPort1.Close()
                ComSpeedTest = ComSpeedTest / 2
                frmMain.SerialPort1.BaudRate = ComSpeedTest
            Else
                ComSpeed = ComSpeedTest
                TestSerialPort = True
                Exit Do
            End If
        Loop Until ComSpeedTest < 2400

    End Function

    ''' <summary>
    ''' Reads the current protocol letter and channel with *96. Positions count from the "*" in the
    ''' reply: the protocol character is 3 past it and the channel character 7 past it. ChIndex is
    ''' that hex digit minus 1, so "3" gives 2.
    ''' </summary>
    Public Sub ReadRadioStatus(ByRef ChIndex As Byte, ByRef Protocol As String)
        '*96 where 0 = Protocol - A = ANALOG, etc . the next byte where 7 = channel index +1
        Echo = ""

        SendCmd("*96" & Chr(13), 8, 1)
        Dim i As String
        Dim o As Integer
        ' When no "*" is present, InStr gives 0 and the same offsets count from the start of Echo.
        i = InStr(Echo, "*")

        ' If that character cannot be read, the reply is shown in a message box and o stays 0,
        ' which takes the plain branch below.
        Try
            o = Asc(Mid(Echo, CInt(i) + 7, 1))
        Catch ex As Exception
            MsgBox("#1" & Echo & "  " & Mid(Echo, CInt(i) + 7, 1))
        End Try
        ' A character above "9" (ASCII 57) is not treated as a channel digit. The protocol is kept
        ' from this reply, *994 is sent, and *96 is asked again for the channel. Then *701, *702
        ' or *703 is sent for protocol A, S or N, each waiting up to 7 s for 12 bytes; any other
        ' letter sends nothing more.
        If o > 57 Then 'if the value is bigger then a 9
            Protocol = Mid(Echo, CInt(i) + 3, 1)
            SendCmd("*994" & Chr(13), 12, 1)
            SendCmd("*96" & Chr(13), 8, 1)

            i = InStr(Echo, "*")

            Try
                ChIndex = hex2num(Mid(Echo, CInt(i) + 7, 1)) - 1
            Catch ex As Exception
                MsgBox("#1" & Echo & "  " & Mid(Echo, CInt(i) + 7, 1))
            End Try

            Select Case Protocol
                Case "S"
                    SendCmd("*702" & Chr(13), 12, 7)
                Case "N"
                    SendCmd("*703" & Chr(13), 12, 7)
                Case "A"
                    SendCmd("*701" & Chr(13), 12, 7)

            End Select
        Else
            Try
                ChIndex = hex2num(Mid(Echo, CInt(i) + 7, 1)) - 1
            Catch ex As Exception
                MsgBox("#2" & Echo & "  " & Mid(Echo, CInt(i) + 7, 1))
            End Try


            Protocol = Mid(Echo, CInt(i) + 3, 1)
        End If
    End Sub

End Module
