' Restores a radio's configuration from a saved .cfg file, and commits or reverts edits in the
' rtbCD_CAL_LOW and rtbCD_CAL_HI boxes. RestoreFromFile checks the connected model first.
' EEPROM_Restore then has ReadEEFile decode the file's hex line into the shared outBuf array. The
' Init routines send the values in outBuf to the radio as "*" commands, and ReadRadio reads the
' radio back afterwards. The Restore flag blocks a second restore while one is running.
' ProgBar1Num sets how far each progress update moves.
Option Strict Off
Option Explicit On
Imports OBVOMEX.types
Imports OBVOMEX.TuningComm
Imports System.Threading
Imports System.IO
Imports System.IO.Ports

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Sends the box value times ten without its sign, and stores it as a 16-bit two's-complement
    ''' word in both CarDetOffSet rows. For example, "-2.5" sends 25 and gives tmpValue
    ''' 65536-25=65511 (&amp;HFFE7), which is stored as high byte &amp;HFF and low byte &amp;HE7.
    ''' The value "3" gives 65566, which is stored as high byte 0 and low byte 30.
    ''' </summary>
    Private Sub UpdateLoSqSet()
        Dim i As Integer
        Dim tmpValue As Integer
        Dim cmdString As String = ""

        cmdString = "*12" & formattedString(CStr(Math.Abs(Val(rtbLoSqSet.Text) * 10)), 4) & vbCr
        SendCmd(cmdString, 1, 1)
        tmpValue = (65536 + ((CDbl(rtbLoSqSet.Text) * 10)))
        For i = 0 To 1
            ' Int of the quotient drops the fraction, and the mask removes the 65536 carry, so the
            ' value fits in one byte.
            currAlignmentData.CarDetOffSet(i, 1) = Int(tmpValue / 256) And &HFFS
            currAlignmentData.CarDetOffSet(i, 0) = Int(tmpValue And &HFF)
        Next

    End Sub

    Private Sub rtbCD_CAL_LOW_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbCD_CAL_LOW.Enter
        ' OldValue holds the last committed text, which the Leave handler restores if the edit is
        ' not committed.
        OldValue = sender.Text
    End Sub

    Private Sub rtbCD_CAL_LOW_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCD_CAL_LOW.KeyPress
        Dim cmdString As String

        If EnterKeypress(rtbCD_CAL_LOW, e) = True Then
            If CStr(e.KeyChar) = ControlChars.Cr Then
                ' Blanks the key character so the carriage return is not kept as typed text.
                e.KeyChar = Chr(0)
                Cursor = Cursors.WaitCursor
                ' Normalizes the text to one decimal place, so "12.34" becomes "12.3" and the
                ' command carries 123.
                rtbCD_CAL_LOW.Text = Format(Val(rtbCD_CAL_LOW.Text), "###.0")
                rtbCD_CAL_LOW.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
                ' Recording the formatted text as OldValue makes the Leave handler keep this
                ' committed value.
                OldValue = rtbCD_CAL_LOW.Text
                ' The value is sent without its sign, scaled by ten, and passed to formattedString
                ' with a width of 4.
                cmdString = "*45" & formattedString(CStr(Math.Abs(Val(rtbCD_CAL_LOW.Text) * 10)), 4) & vbCr
                SendCmd(cmdString, 1, 1)
                Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub rtbCD_CAL_LOW_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCD_CAL_LOW.Leave
        ' Text that differs from OldValue was never committed with Enter, so it is replaced by the
        ' last committed value.
        If sender.Text <> OldValue Then
            sender.Text = Format(Val(OldValue), "###.0")
        End If
        sender.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
    End Sub

    Private Sub rtbCD_CAL_HI_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbCD_CAL_HI.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbCD_CAL_HI_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbCD_CAL_HI.KeyPress
        Dim cmdString As String

        If EnterKeypress(rtbCD_CAL_HI, e) = True Then
            If CStr(e.KeyChar) = ControlChars.Cr Then
                e.KeyChar = Chr(0)
                Cursor = Cursors.WaitCursor
                rtbCD_CAL_HI.Text = Format(Val(rtbCD_CAL_HI.Text), "###.0")
                rtbCD_CAL_HI.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
                OldValue = rtbCD_CAL_HI.Text
                ' Works like the LOW box, with the "*44" prefix instead of "*45".
                cmdString = "*44" & formattedString(CStr(Math.Abs(Val(rtbCD_CAL_HI.Text) * 10)), 4) & vbCr
                SendCmd(cmdString, 1, 1)
                Cursor = Cursors.Default
            End If
        End If
    End Sub
    Private Sub rtbCD_CAL_HI_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbCD_CAL_HI.Leave
        If sender.Text <> OldValue Then
            sender.Text = Format(Val(OldValue), "###.0")
        End If
        sender.SelectionAlignment = System.Windows.Forms.HorizontalAlignment.Center
    End Sub

    Private Sub RestoreFromFile(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim cmdString As String
        Dim DataString As String = ""
        Dim Period As Single
        Dim Mdl As Byte
        Dim t As Integer

        ProgressBar1.Value = 0
        ' A transmission in progress is toggled off through its own click handler before the radio
        ' is queried.
        If cmdTX_RX.Text = "Transmitting" Then
            cmdTX_RX_Click(sender, e)
        End If

        ListenForModel(Mdl, DataString, Period, MemMapId)

        ' When the model is not recognized, the status panel is hidden and the Reading flag is
        ' cleared before leaving.
        If ListenForModel(Mdl, DataString, Period, MemMapId) = False Then
            Beep()
            MsgBox("Model not recognized!", MsgBoxStyle.Critical, "Model Error!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Cursor = Cursors.Default
            Reading = False
            Exit Sub
        Else
            full_restore = True
            ' ProgBar1Num is the step that every UpdateProgressBar call in the Init routines adds.
            ' The Init flag is raised only while EEPROM_Restore runs.
            ProgBar1Num = 2
            Init = True
            EEPROM_Restore()
            Init = False
            tcMain.SelectedIndex = 0
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the user picks a file whose first line is "rrcp2" and its hex line
    ''' has been decoded into outBuf. It returns False if the dialog is cancelled or the header does
    ''' not match.
    ''' </summary>
    Function ReadEEFile() As Boolean
        Dim c As Integer
        Dim t As Integer
        Dim CFGChkSum As Integer
        Dim CheckSumData As String
        Dim RXData As String
        Dim myArray1 As Object

        ReadEEFile = False
        Refresh()
        OpenFileDialog1.Filter = "Radio Data Files (*.cfg)|*.cfg"
        OpenFileDialog1.FilterIndex = 1
        ' The open and save dialogs share one starting folder, which defaults to the application
        ' folder when neither dialog has one.
        If OpenFileDialog1.InitialDirectory = "" Then
            If SaveFileDialog1.InitialDirectory = "" Then
                SaveFileDialog1.InitialDirectory = Application.StartupPath
                OpenFileDialog1.InitialDirectory = Application.StartupPath
            Else
                OpenFileDialog1.InitialDirectory = SaveFileDialog1.InitialDirectory
            End If
        End If
        If UCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 3)) <> "CFG" Then
            SaveFileDialog1.FileName = ""
        End If
        If OpenFileDialog1.ShowDialog() = System.Windows.Forms.DialogResult.OK Then
            ' Both dialogs then remember the chosen folder for the next open or save.
            SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            FileName = OpenFileDialog1.FileName
            'Open file for reading

            Dim RRCFGFile As StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileName)
            RXData = RRCFGFile.ReadLine
            If RXData = "rrcp2" Then
                'Read in the date written and the Model from the file. Already read (the "rrcp2")
                RXData = RRCFGFile.ReadLine
                ' The second line is read and discarded. The third line is the hex string that the
                ' loop decodes.
                RXData = RRCFGFile.ReadLine
                t = 0
                ' c advances by 2 per pass (see the increment below). 18434 hex characters become
                ' 9217 bytes in outBuf(0..9216).
                For c = 1 To 18434
                    If c = 7080 Then
                        Stop
                    End If
                    ' Mid takes the two hex characters starting at c. Each pair becomes one byte
                    ' at outBuf(t).
                    outBuf(t) = hex2num(Mid(RXData, c, 2))
                    t = t + 1
                    c = c + 1
                Next c
            Else
                MsgBox("This file cannot be restored using this option.", MsgBoxStyle.Critical, "Incorrect Option")
                RRCFGFile.Close()
                Exit Function
            End If
            ReadEEFile = True
            RRCFGFile.Close()
        End If

    End Function     'ReadEEFile

    Public Sub EEPROM_Restore()
        'Skip if a restore is already running or the user canceled the file dialog
        If Not Restore AndAlso ReadEEFile() Then
            Cursor = Cursors.WaitCursor
            lblProg.Text = "Restoring EEPROM from config file"
            UpdateProgressBar(ProgressBar1, 0)
            ProgressBar1.Visible = True
            gbStatus.BringToFront()
            gbStatus.Visible = True
            Refresh()
            ' Set only after the file has loaded, so a cancelled dialog never leaves the flag
            ' raised.
            Restore = True
            'The data has been successfully read from the file so restore the EEPROM
            InitChnlInfo()
            InitSettingInfo()
            Init_NXDN_Info()
            Init_AnalogInfo()
            InitTuneInfo()
            InitEncryptInfo()

            Refresh()
            UpdateDOP()
            SendCmd("*04" & vbCr, 1, 1)

            ProgressBar1.Value += ProgBar1Num
            ProgressBar1.Refresh()

            Reset()
            'Now reading the radio to check if the file was correctly restored
            ReadRadio()
            Restore = False
        End If
        Cursor = Cursors.Default
        gbStatus.Visible = False

    End Sub     ' EEPROM_Restore()

    ''' <summary>
    ''' Each of the 4 channels has an 80-byte record starting at Com_EEChanStart. Bytes 0-8 and 9-17
    ''' hold two nine-digit ASCII frequencies in hertz, and the bandwidth byte sits at
    ''' Com_EE_ChanBandWidthOffset. The shared ChanIndex, numbered from 1, is set before each
    ''' FreqSetting call.
    ''' </summary>
    Public Sub InitChnlInfo()
        Dim i As Integer
        Dim j As Integer
        Dim outstr As String
        Dim tmpValue As Integer

        For j = 0 To 3
            ChanIndex = j + 1
            ' The nine characters are parsed as a number in hertz and converted to megahertz, so
            ' "450012500" becomes 450.0125. Non-digit bytes make CDbl throw, and this routine has
            ' no handler for that.
            outstr = Chr(outBuf(j * 80 + Com_EEChanStart + 0)) & Chr(outBuf(j * 80 + Com_EEChanStart + 1)) & Chr(outBuf(j * 80 + Com_EEChanStart + 2)) & Chr(outBuf(j * 80 + Com_EEChanStart + 3)) & Chr(outBuf(j * 80 + Com_EEChanStart + 4)) & Chr(outBuf(j * 80 + Com_EEChanStart + 5)) & Chr(outBuf(j * 80 + Com_EEChanStart + 6)) & Chr(outBuf(j * 80 + Com_EEChanStart + 7)) & Chr(outBuf(j * 80 + Com_EEChanStart + 8))
            FreqSetting(-1, CStr(CDbl(outstr) / 1000000))
            Thread.Sleep(10)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)
        Next j

        For j = 0 To 3
            ChanIndex = j + 1
            outstr = Chr(outBuf(j * 80 + Com_EEChanStart + 9)) & Chr(outBuf(j * 80 + Com_EEChanStart + 10)) & Chr(outBuf(j * 80 + Com_EEChanStart + 11)) & Chr(outBuf(j * 80 + Com_EEChanStart + 12)) & Chr(outBuf(j * 80 + Com_EEChanStart + 13)) & Chr(outBuf(j * 80 + Com_EEChanStart + 14)) & Chr(outBuf(j * 80 + Com_EEChanStart + 15)) & Chr(outBuf(j * 80 + Com_EEChanStart + 16)) & Chr(outBuf(j * 80 + Com_EEChanStart + 17))
            FreqSetting(0, CStr(CDbl(outstr) / 1000000))
            Thread.Sleep(10)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)
        Next j

        For j = 0 To 3
            ' For channel j=2 the address is Com_EEChanStart+160+Com_EE_ChanBandWidthOffset. The
            ' command sends "*02", the address as 4 hex digits, then the byte as 2 hex digits.
            tmpValue = Com_EEChanStart + (80 * j) + Com_EE_ChanBandWidthOffset
            SendChar("*02" & formattedHexint(tmpValue, 4) & formattedHexint(outBuf(tmpValue), 2) & vbCr, 300, 1)
            Thread.Sleep(100)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)
        Next j

    End Sub     'InitChnlInfo()

    Public Sub InitSettingInfo()
        Dim cmdString As String = ""
        Dim datastr As String
        Dim i As Integer

        ' Bits 0, 3 and 4 of the first flag byte, and bits 0, 1, 3 and 4 of the second, set the
        ' seven settings. ProgEEFLAG is called only after all of them are decoded.
        EEFlag1_0 = outBuf(Com_StROMFlags)
        RNET_Enabled = IIf(EEFlag1_0 And 1, True, False)
        CTSPol = IIf(EEFlag1_0 And &H8S, True, False)
        RXDef_En = IIf(EEFlag1_0 And &H10S, True, False)

        EEFlag1_1 = outBuf(Com_StROMFlags + 1)
        TX_PreEmph_En = IIf(EEFlag1_1 And 1, True, False)
        RX_SQ_En = IIf(EEFlag1_1 And 2, True, False)
        CarDetPolOut = IIf(EEFlag1_1 And &H8S, True, False)
        PTT_Pol = IIf(EEFlag1_1 And &H10S, True, False)

        ProgEEFLAG()
        UpdateProgressBar(ProgressBar1, ProgBar1Num)

        ' The red LED word is stored low byte first and sent as decimal text, e.g. &H2C,&H01 ->
        ' "*41300".
        datastr = (outBuf(Com_ROMRedLedCntl + 1) * 256) + outBuf(Com_ROMRedLedCntl)
        SendCmd("*41" & datastr & vbCr, 1, 1)
        UpdateProgressBar(ProgressBar1, ProgBar1Num)

        ' The green LED word is stored low byte first, as the red one.
        datastr = (outBuf(Com_ROMGreenLedCntl + 1) * 256) + outBuf(Com_ROMGreenLedCntl)
        SendCmd("*42" & datastr & vbCr, 1, 1)
        UpdateProgressBar(ProgressBar1, ProgBar1Num)

        SendChar("*02" & formattedHexint(Com_EETXTOUT, 4) & formattedHex(outBuf(Com_EETXTOUT), 2) & vbCr, 300, 1)
        UpdateProgressBar(ProgressBar1, ProgBar1Num)

        SendChar("*02" & formattedHexint(Com_Ram_u8protocol, 4) & formattedHex(outBuf(Com_Ram_u8protocol), 2) & vbCr, 300, 1)
        UpdateProgressBar(ProgressBar1, ProgBar1Num)
        RadioData.ProductID.CustomerIDNum = ""

        ' Gathers the 35-byte customer ID field as text, skipping zero bytes.
        For i = Com_u8CustomerIDNum To (Com_u8CustomerIDNum + 34)
            If outBuf(i) <> 0 Then
                RadioData.ProductID.CustomerIDNum = RadioData.ProductID.CustomerIDNum & Chr(outBuf(i))
            End If
        Next i

        ' Rebuilds the field as 35 hex pairs, padding with "00" after the text ends. For example,
        ' "AB" gives "4142" followed by 33 pairs of "00", which is 70 hex characters in all.
        For i = 0 To 34
            If ((i + 1) <= Len(RadioData.ProductID.CustomerIDNum)) And (Len(RadioData.ProductID.CustomerIDNum) <> 0) Then
                cmdString = cmdString & Hex(Asc(Mid(RadioData.ProductID.CustomerIDNum, i + 1, 1)))
            Else
                cmdString = cmdString & "00"
            End If
        Next i
        cmdString = ("*02" & formattedHexint(Com_u8CustomerIDNum, 4) & cmdString & vbCr)
        SendCmd(cmdString, 1, 1)
        UpdateProgressBar(ProgressBar1, ProgBar1Num)

        RadioData.ModemPrefs.ModemBaudRate = outBuf(Com_Ram_modem_baud_rate)
        ' The baud code is written to the radio before SerialPort1 is changed, so the command
        ' still goes out at the current speed.
        SendCmd("*02" & formattedHexint(Com_Ram_modem_baud_rate, 4) & formattedHex(RadioData.ModemPrefs.ModemBaudRate, 2) & vbCr, 10, 2)

        UpdateProgressBar(ProgressBar1, ProgBar1Num)
        ' Codes 0 to 4 select 38400 down to 2400. Any other code leaves ComSpeed as it was.
        Select Case RadioData.ModemPrefs.ModemBaudRate
            Case Is = 0
                ComSpeed = 38400
            Case Is = 1
                ComSpeed = 19200
            Case Is = 2
                ComSpeed = 9600
            Case Is = 3
                ComSpeed = 4800
            Case Is = 4
                ComSpeed = 2400
        End Select
        SerialPort1.BaudRate = ComSpeed

    End Sub     'InitSettingInfo

    Public Sub Init_NXDN_Info()
        ' Every error shows the message box, and Resume Next then continues at the statement after
        ' the one that failed, so the remaining fields are still sent.
        On Error GoTo ErrOut

        Dim CmdString As String
        Dim i As Integer
        Dim t As Integer
        Dim tmpValue As Integer

        tmpValue = 0

        SendChar("*02" & formattedHexint(Com_Ram_SUID + 1, 4) & formattedHex(outBuf(Com_Ram_SUID + 1), 2) & vbCr, 300, 1)
        SendChar("*02" & formattedHexint(Com_Ram_SUID, 4) & formattedHex(outBuf(Com_Ram_SUID), 2) & vbCr, 300, 1)
        ' There are 4 records spaced 8 bytes apart. tmpValue, the read offset, grows by 8 each
        ' pass, so it always equals the write offset 8*i used in t.
        For i = 0 To 3
            ' Words are stored low byte first, so bytes &H34,&H12 give &H1234. That word is
            ' written back as &H12 at t+1, then &H34 at t.
            RadioData.NXDNPrefs.RXGroupVoice(i) = (outBuf(Com_Ram_RXGroupVoice + 1 + tmpValue) * 256) + outBuf(Com_Ram_RXGroupVoice + tmpValue)
            t = Com_Ram_RXGroupVoice + (8 * i)
            SendChar("*02" & formattedHexint(t + 1, 4) & formattedHex(RadioData.NXDNPrefs.RXGroupVoice(i) \ 256, 2) & vbCr, 300, 1)
            SendChar("*02" & formattedHexint(t, 4) & formattedHex(RadioData.NXDNPrefs.RXGroupVoice(i) And 255, 2) & vbCr, 300, 1)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)


            RadioData.NXDNPrefs.DestID(i) = ((outBuf(Com_Ram_DestID + 1 + tmpValue) * 256) + outBuf(Com_Ram_DestID + tmpValue)) And &HFFFF
            t = Com_Ram_DestID + (8 * i)
            SendChar("*02" & formattedHexint(t + 1, 4) & formattedHex(RadioData.NXDNPrefs.DestID(i) \ 256, 2) & vbCr, 300, 1)
            SendChar("*02" & formattedHexint(t, 4) & formattedHex(RadioData.NXDNPrefs.DestID(i) And 255, 2) & vbCr, 300, 1)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)

            RadioData.NXDNPrefs.TXCallType(i) = outBuf(Com_Ram_CallType + tmpValue)
            t = Com_Ram_CallType + (8 * i)
            SendChar("*02" & formattedHexint(t, 4) & formattedHex(RadioData.NXDNPrefs.TXCallType(i), 2) & vbCr, 300, 1)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)

            RadioData.NXDNPrefs.SQType(i) = outBuf(Com_Ram_SQ_Type + tmpValue)
            t = Com_Ram_SQ_Type + (8 * i)
            SendChar("*02" & formattedHexint(t, 4) & formattedHex(RadioData.NXDNPrefs.SQType(i), 2) & vbCr, 300, 1)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)

            ' Only the low 6 bits are kept, giving a range of 0 to 63, so &H7F becomes &H3F.
            RadioData.NXDNPrefs.RXRAN(i) = (outBuf(Com_Ram_RXRAN + tmpValue)) And &H3FS
            t = Com_Ram_RXRAN + (8 * i)
            SendChar("*02" & formattedHexint(t, 4) & formattedHex(RadioData.NXDNPrefs.RXRAN(i), 2) & vbCr, 300, 1)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)

            RadioData.NXDNPrefs.TXRAN(i) = outBuf(Com_Ram_TXRAN + tmpValue) And &H3FS
            t = Com_Ram_TXRAN + (8 * i)
            SendChar("*02" & formattedHexint(t, 4) & formattedHex(RadioData.NXDNPrefs.TXRAN(i), 2) & vbCr, 300, 1)
            UpdateProgressBar(ProgressBar1, ProgBar1Num)
            tmpValue = tmpValue + 8

            ' One TX cypher byte per channel, at the consecutive addresses Com_EETXchCypher to
            ' Com_EETXchCypher+3.
            SendCmd("*02" & formattedHexint(Com_EETXchCypher + i, 4) & formattedHex(outBuf(Com_EETXchCypher + i), 2) & vbCr, 10, 3)
        Next i

        For i = 0 To 7
            ' Eight consecutive RX cypher bytes are copied from outBuf to the radio one at a time.
            SendCmd("*02" & formattedHexint(Com_EERXCypher + i, 4) & formattedHex(outBuf(Com_EERXCypher + i), 2) & vbCr, 11, 3)
        Next i
        ' Error handling is turned off before the normal exit, so control never falls into ErrOut.
        On Error GoTo 0
        Exit Sub
ErrOut:
        MsgBox("NXDN Error!", , "NXDN Error")
        Resume Next
    End Sub

End Class
