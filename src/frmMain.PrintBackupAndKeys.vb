' Handles the radio buttons for backups, usage, mic preamp flags, date of manufacture, encryption
' key management and a bulk write of a saved image. Most handlers build a text command of "*" plus
' a two-digit code. They send it through SendCmd or SendCmd_NoPing, or directly on SerialPort1
' after an RTS high-then-low pulse, and then restore the default cursor. The shared Reading flag
' stops sends while controls are being filled. KeyIndex picks the key row the key handlers act on.
' UpdateDLP supplies a 10-digit date-time stamp for "*54" commands.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "NEW 1.0.2.0"

    Private Sub PageSetup_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PageSetup.Click
        Page_Setup()
    End Sub

    Private Sub PrintPreview_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles PrintPreview.Click
        Print_Preview(eventSender, eventArgs)
    End Sub

    Private Sub btnSaveBackUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnSaveBackUp.Click
        ' Backup save and recall are each a single command, "*50" or "*51", with no reply handling
        ' here.
        SendCmd("*50" & vbCr, 1, 1)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub btnRecallBackUp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnRecallBackUp.Click
        SendCmd("*51" & vbCr, 1, 1)
        Me.Cursor = Cursors.Default
    End Sub

    Public Sub btnReadUsage_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnReadUsage.Click
        Load_RadioUsage_Data()
        Me.Cursor = Cursors.Default
    End Sub

    'New section for business radio (the next 2 subs)
#Region "1.7"
    ''' <summary>
    ''' While Reading is True, toggling the box changes nothing. Otherwise the flag is stored, the
    ''' NXDN transmit group box is disabled while the preamp is disabled, and ProgEEFLAG runs.
    ''' </summary>
    Private Sub cbDisAbleNXDNMicPreAmp_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbDisAbleNXDNMicPreAmp.CheckedChanged
        If Reading = True Then Exit Sub
        If (cbDisAbleNXDNMicPreAmp.Checked = True) Then
            NXDN_Mic_PreAmp_Disable = True
            gbNXDNTX.Enabled = False
        Else
            NXDN_Mic_PreAmp_Disable = False
            gbNXDNTX.Enabled = True
        End If
        ProgEEFLAG()
    End Sub

    ''' <summary>
    ''' This follows the same pattern as the NXDN box, for the analog flag and gbAnalogTx.
    ''' </summary>
    Private Sub cbDisAbleAnalogMicPreAmp_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cbDisAbleAnalogMicPreAmp.CheckedChanged
        If Reading = True Then Exit Sub
        If (cbDisAbleAnalogMicPreAmp.Checked = True) Then
            Analog_Mic_PreAmp_Disable = True
            gbAnalogTx.Enabled = False
        Else
            Analog_Mic_PreAmp_Disable = False
            gbAnalogTx.Enabled = True
        End If
        ProgEEFLAG()
    End Sub
#End Region

    Private Sub btnProgDateOfMan_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles btnProgDateOfMan.Click
        Dim i As Integer
        Dim temp1 As String
        Dim t1 As String

        ' Only the last two characters are sent, each as its character code in two hex digits. For
        ' example, year "2024" gives "24", sent as "3234" after "*02" and the four-character
        ' Com_s8aManYr address. Text under two characters makes Mid return "", and Asc raises an
        ' error on that.
        temp1 = Microsoft.VisualBasic.Right(rtbYear.Text, 2)
        RadioData.ReadOnlys.DOMYR = temp1
        t1 = "*02" & formattedHexint(Com_s8aManYr, 4)
        For i = 1 To 2
            t1 = t1 & Microsoft.VisualBasic.Right("00" & Trim(Hex(Asc(Mid(temp1, i, 1)))), 2)
        Next
        SendCmd(t1 & vbCr, 1, 1)

        ' The week uses the same two-character encoding at Com_s8aManWk.
        temp1 = Microsoft.VisualBasic.Right(rtbWeek.Text, 2)
        RadioData.ReadOnlys.DOMWK = temp1
        t1 = "*02" & formattedHexint(Com_s8aManWk, 4)
        For i = 1 To 2
            t1 = t1 & Microsoft.VisualBasic.Right("00" & Trim(Hex(Asc(Mid(temp1, i, 1)))), 2)
        Next
        SendCmd(t1 & vbCr, 1, 1)

        i = Len(Echo)
        ' "*04" follows the writes here, as it does after btnSetDOP_Click and the bulk write in
        ' cmdProgAll_Click.
        SendCmd("*04" & vbCr, 1, 1)
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdEntKeyData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdEntKeyData.Click
        Dim chIndex As String = ""
        Dim bytIndex As Byte = 0
        Dim inByte() As Byte
        Dim bytBytesInBuffer As Byte
        Dim i As Short
        Dim j As Integer
        Dim t1 As String
        Dim dlgResult As DialogResult

        ' The dialog is disposed right after it is shown, so only its DialogResult is used. The
        ' key text is read from RadioData.NXDNPrefs.stCypher_2 below.
        dlgResult = DiaEnterKeyData.ShowDialog()
        DiaEnterKeyData.Dispose()

        ' Cancel skips the flag update, and no key is sent below.
        If dlgResult <> Windows.Forms.DialogResult.Cancel Then
            ' Key rows map to flag slot (KeyIndex + 1) Mod 64, so row 0 uses slot 1 and row 63
            ' uses slot 0. The 64 flags are then packed into 8 bytes. For byte i, flags 8i+7 down
            ' to 8i are shifted in, so flag 8i+j lands in bit j. For example, with only flags 1
            ' and 9 set, bytes 0 and 1 are both 02.
            RadioData.NXDNPrefs.stRXCypher((KeyIndex + 1) Mod 64) = True
            For i = 0 To 7
                For j = 7 To 0 Step -1
                    If RadioData.NXDNPrefs.stRXCypher((j + (i * 8))) = True Then bytIndex = bytIndex + 1
                    ' "If j" is true for any nonzero j, so no shift follows the last flag (j = 0)
                    ' and the byte keeps exactly eight bits.
                    If j Then bytIndex = bytIndex << 1
                Next j
                chIndex = chIndex & formattedHex(CInt(bytIndex), 2)
                bytIndex = 0
            Next i
        End If

        Me.Cursor = Cursors.Default
        Me.Refresh()

        Keystr = RadioData.NXDNPrefs.stCypher_2(KeyIndex)

        ' Only a 64-character key (32 bytes in hex) is sent. Any other length sends nothing, and
        ' Echo is cleared first, so the Duplicate check below sees only this key's reply.
        Echo = ""
        If dlgResult <> Windows.Forms.DialogResult.Cancel AndAlso Len(Keystr) = 64 Then
            ' TestCRC32 reads the shared Keystr, so Keystr must be set first. The command is
            ' "*57k", the two-digit key number (row 0 gives "01"), "=", the 64 key characters and
            ' the 8 CRC32str characters.
            TestCRC32() 'creates CRC32str and Key_image()

            i = KeyIndex + 1
            If (i < 10) Then
                t1 = "0" & i.ToString
            Else
                t1 = i.ToString
            End If
            t1 = "*57k" & t1 & "=" & Keystr & CRC32str & vbCr


            ' RTS is pulsed high then low with half-second waits before the write, as before every
            ' direct SerialPort1 write in this file. The reply is read once, after a further 500
            ' ms.
            SerialPort1.RtsEnable = True
            System.Threading.Thread.Sleep(500)
            SerialPort1.RtsEnable = False
            System.Threading.Thread.Sleep(500)
            SerialPort1.Write(t1)
            System.Threading.Thread.Sleep(500)

            ' CByte raises OverflowException if more than 255 bytes are waiting. ReDim makes n+1
            ' elements, and characters 0 to n-1 become Echo.
            bytBytesInBuffer = CByte(SerialPort1.BytesToRead)
            ReDim inByte(bytBytesInBuffer)
            SerialPort1.Read(inByte, 0, bytBytesInBuffer)
            Echo = Chr(inByte(0))

            For i = 1 To bytBytesInBuffer - 1
                Echo = Echo + Chr(inByte(i)) 'store results
            Next

        End If

        If InStr(Echo, "Duplicate") > 0 Then
            ' The reply is shown without its last two characters. Any reply without "Duplicate",
            ' including the case where nothing was sent, goes to UpdateDLP, and its returned stamp
            ' is not kept here.
            MsgBox(Mid(Echo, 1, Len(Echo) - 2) + ". Key not programmed.", MsgBoxStyle.Information, "Duplicate Key Error!")
        Else
            UpdateDLP()
        End If
        loadKeyData(KeyIndex)
        Me.Cursor = Cursors.Default
    End Sub

    Sub UpdateKey_()
        Dim Keystr As String
        Dim chIndex As String
        Keystr = ""
        chIndex = ""
        ' Each key takes 32 bytes from Com_EEstCypher, so KeyIndex 2 writes at Com_EEstCypher +
        ' 64. The four-character address is followed by the stored key text, in the same "*02"
        ' address-then-data layout used for the date of manufacture.
        chIndex = formattedHexint(CInt(Com_EEstCypher + (KeyIndex * 32)), 4)
        Keystr = "*02" & chIndex & RadioData.NXDNPrefs.stCypher_2(KeyIndex) & vbCr
        SendCmd(Keystr, 73, 3)
        Me.Cursor = Cursors.Default
    End Sub

    Sub Calc_Crc32_for_Key()
        Dim LongIndex As Long
        Dim LookupIndex As Long
        Dim crc32FieldElem As Long
        Call CRC32Initialize()
        ' This is a table-driven CRC over Key_image entries 0 to 31, using the table filled by
        ' CRC32Initialize. Starting from all ones (-1), each step XORs the low byte of the running
        ' value with the next key byte to pick a crc32Table entry. It then shifts the running
        ' value right by 8 and XORs in that entry. The result is inverted at the end.
        crc32Result = -1
        For LongIndex = 0 To 32 - 1
            LookupIndex = Key_image(LongIndex)
            crc32FieldElem = crc32Result And &HFFL
            LookupIndex = crc32FieldElem Xor LookupIndex
            ' Masking with &HFFFFFF00, dividing by 256 and masking to 24 bits acts as a logical
            ' right shift by 8. This keeps a negative running value from pulling sign bits into
            ' the top byte.
            crc32Result = ((crc32Result And &HFFFFFF00) \ &H100) And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(LookupIndex)
        Next LongIndex
        crc32Result = Not crc32Result
    End Sub


    Private Sub TestCRC32()
        Dim CRC32Lookup As String
        Dim Crcnt As Byte
        Dim j As Integer
        j = 0
        ' Keystr is read two hex characters at a time into Key_image from entry 0 upward. A
        ' 64-character key supplies the 32 entries that Calc_Crc32_for_Key uses.
        Crcnt = Len(Keystr)
        For i = j To Crcnt Step 2
            Key_image(j) = hex2decimal(Mid$(Keystr, i + 1, 2))
            j = j + 1
        Next
        Calc_Crc32_for_Key()
        ' Right(..., 8) keeps the low 32 bits as 8 hex digits and pads short values with zeros.
        ' The four bytes are then reversed so the lowest comes first; for example, "A1B2C3D4"
        ' becomes "D4C3B2A1".
        CRC32Lookup = Microsoft.VisualBasic.Right("00000000" & Hex(crc32Result), 8)
        CRC32str = Mid$(CRC32Lookup, 7, 2) + Mid$(CRC32Lookup, 5, 2) + Mid$(CRC32Lookup, 3, 2) + Mid$(CRC32Lookup, 1, 2)
    End Sub

    Private Sub chkRX_KeyRX_En_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs)

        Dim temp1 As String
        Dim temp2 As String

        temp1 = ""
        temp2 = ""
        If Reading Then Exit Sub

        SerialPort1.RtsEnable = True
        System.Threading.Thread.Sleep(500)
        SerialPort1.RtsEnable = False
        System.Threading.Thread.Sleep(500)

        ' The key number is KeyIndex + 1 padded to two digits, so row 0 sends "Zeroizek01" through
        ' SendCmd_NoPing, followed by PingRadioModem.
        i = KeyIndex + 1
        If (i < 10) Then
            temp2 = "0" & i.ToString
        Else
            temp2 = i.ToString
        End If
        SendCmd_NoPing("*58Zeroizek" & temp2 & vbCr, 0, 3)

        PingRadioModem()
        Me.Cursor = Cursors.Default
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmbTX_Encrypt_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbTX_Encrypt_1.SelectedIndexChanged, cmbTX_Encrypt_2.SelectedIndexChanged, cmbTX_Encrypt_3.SelectedIndexChanged, cmbTX_Encrypt_4.SelectedIndexChanged
        Dim temp1 As String

        temp1 = ""
        If Reading Then Exit Sub

        ' List position 0 sends key 01. Key 64 sits in slot 0, as in loadKeyData and the key
        ' commands, so position 63 ("64") sends 00; position 64 ("No Key") sends 64.
        i = eventSender.SelectedIndex + 1

        If i = 64 Then i = 0
        If i = 65 Then i = 64

        ' The channel command is "*54", the current 10-digit stamp from UpdateDLP, "CHnTxk" and
        ' the two-digit key number. For example, channel 2 at list position 4 gives "*54" + stamp
        ' + "CH2Txk05".
        Select Case eventSender.name

            Case "cmbTX_Encrypt_1"
                temp1 = "*54" & UpdateDLP() & _
                        "CH1Txk" & Microsoft.VisualBasic.Right("00" & LTrim(Str(i)), 2) & vbCr
            Case "cmbTX_Encrypt_2"
                temp1 = "*54" & UpdateDLP() & _
                        "CH2Txk" & Microsoft.VisualBasic.Right("00" & LTrim(Str(i)), 2) & vbCr
            Case "cmbTX_Encrypt_3"
                temp1 = "*54" & UpdateDLP() & _
                        "CH3Txk" & Microsoft.VisualBasic.Right("00" & LTrim(Str(i)), 2) & vbCr
            Case "cmbTX_Encrypt_4"
                temp1 = "*54" & UpdateDLP() & _
                        "CH4Txk" & Microsoft.VisualBasic.Right("00" & LTrim(Str(i)), 2) & vbCr
        End Select

        ' The control name from its 15th character on is the channel digit, so cmbTX_Encrypt_3
        ' stores the key number in stchCypherPtr(2).
        RadioData.NXDNPrefs.stchCypherPtr(CInt(Mid(eventSender.name, 15)) - 1) = i
        SerialPort1.RtsEnable = True
        System.Threading.Thread.Sleep(500)
        SerialPort1.RtsEnable = False
        System.Threading.Thread.Sleep(500)
        SerialPort1.Write(temp1)
        System.Threading.Thread.Sleep(100)
        ' A "y" and carriage return follow the command after 100 ms. Then the modem is pinged and
        ' UpdateDLP runs again, with its result unused.
        SerialPort1.Write("y" & vbCr)
        System.Threading.Thread.Sleep(100)

        System.Threading.Thread.Sleep(500)
        PingRadioModem()
        UpdateDLP()
        Me.Cursor = Cursors.Default
    End Sub

    Public Function UpdateDLP() As String
        Dim Temp As Double
        Dim Temp2 As String
        Dim i As Integer
        Dim j As Integer

        mo = Val(Mid(DateString, 1, 2))
        day = Val(Mid(DateString, 4, 2))
        ' Characters 9–10 of the MM-dd-yyyy DateString give the two-digit year.
        year = Val(Mid(DateString, 9, 2))
        ' The time text is read as h:mm:ss with an AM or PM marker. "PM" adds 12 to the hour
        ' before the first colon, and the minutes are the two characters before the second colon.
        ' For example, "3:45:12 PM" has colons at 2 and 5, giving hour 15 and minute 45.
        Temp2 = TimeOfDay
        If InStr(1, Temp2, "PM") Then
            hour = 12
        Else
            hour = 0
        End If
        i = InStr(1, Temp2, ":")
        j = InStr(i + 1, Temp2, ":")
        hour = hour + Val(Mid(Temp2, 1, i - 1))
        minute = Val(Mid(Temp2, j - 2, 2))
        'mo = 1-12
        'day = 1-31
        'year = 0-99
        'hour = 0-24
        'minute = 0-59
        Temp = mo * 100000000
        Temp = Temp + (day * 1000000)
        Temp = Temp + (year * 10000)
        Temp = Temp + (hour * 100)
        Temp = Temp + minute
        UpdateDLP = Microsoft.VisualBasic.Right("00" & LTrim(Str(Temp)), 10)

    End Function

    '------------------------------------------------------------------------------
    '   ' Key Management
    ' ------------------------------------------------------------------------------
    Private Sub dgvKeyData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles dgvKeyData.Click
        ' Reading is held True while the combo and tag are filled. This way
        ' cmbKeyReceive_SelectedIndexChanged updates only the grid and sends no activate or
        ' deactivate command.
        KeyIndex = eventSender.CurrentCell.RowIndex
        Reading = True
        cmbKeyReceive.Text = dgvKeyData.Rows(KeyIndex).Cells(1).Value
        rtbKeyTag.Text = dgvKeyData.Rows(KeyIndex).Cells(2).Value
        rtbKeyTag.SelectionAlignment = HorizontalAlignment.Center
        Reading = False
    End Sub

    Private Sub dgvKeyData_CellClick(ByVal sender As Object, ByVal e As System.Windows.Forms.DataGridViewCellEventArgs) Handles dgvKeyData.CellClick
        dgvKeyData.Rows(dgvKeyData.CurrentCell.RowIndex).Selected = True
    End Sub

    Private Sub cmbKeyReceive_SelectedIndexChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmbKeyReceive.SelectedIndexChanged
        Dim temp1 As String
        Dim telset As String

        ' The grid cell is updated before the Reading check, so it follows the combo even while
        ' values are being loaded.
        dgvKeyData.Rows(KeyIndex).Cells(1).Value = cmbKeyReceive.Text  'update the grid
        If Reading = True Then Exit Sub

        temp1 = ""
        telset = ""

        Me.Cursor = Cursors.WaitCursor

        SerialPort1.RtsEnable = True
        System.Threading.Thread.Sleep(500)
        SerialPort1.RtsEnable = False
        System.Threading.Thread.Sleep(1000)
        i = KeyIndex + 1
        If (i < 10) Then
            telset = "0" & i.ToString
        Else
            telset = i.ToString
        End If
        ' List position 0 activates the key and sets its receive flag in slot (KeyIndex + 1) Mod
        ' 64. Any other position deactivates the key and clears the flag. Here the wait after the
        ' RTS pulse is one second rather than half a second.
        If cmbKeyReceive.SelectedIndex = CByte(0) Then
            RadioData.NXDNPrefs.stRXCypher((KeyIndex + 1) Mod 64) = True
            temp1 = "*58Activatek" & telset & vbCr
        Else
            RadioData.NXDNPrefs.stRXCypher((KeyIndex + 1) Mod 64) = False
            temp1 = "*58DeActivatek" & telset & vbCr
        End If

        SendCmd_NoPing(temp1, 0, 3)

        System.Threading.Thread.Sleep(500)

        PingRadioModem()

        UpdateDLP()
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub cmdZeroKeyData_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdZeroKeyData.Click
        Dim temp1 As String
        Dim bytBytesInBuffer As Byte
        Dim inByte() As Byte
        Dim i As Integer

        If Reading Then Exit Sub
        Me.Cursor = Cursors.WaitCursor

        SerialPort1.RtsEnable = True
        System.Threading.Thread.Sleep(500)
        SerialPort1.RtsEnable = False
        System.Threading.Thread.Sleep(500)

        temp1 = "Zeroizek" & Microsoft.VisualBasic.Right("00" & LTrim(Str(KeyIndex + 1)), 2)

        ' The reply is read right after the write with no wait, so Echo holds only the bytes
        ' already waiting at that moment.
        SerialPort1.Write("*58" & temp1 & vbCr)
        Echo = ""
        bytBytesInBuffer = CByte(SerialPort1.BytesToRead)
        If (bytBytesInBuffer > 0) Then
            ReDim inByte(bytBytesInBuffer)
            SerialPort1.Read(inByte, 0, bytBytesInBuffer)
            For i = 0 To CInt(bytBytesInBuffer)
                Echo = Echo & Chr(inByte(i)) 'store results
            Next
        End If

        PingRadioModem()

        ' The zeroed key's local state is cleared in slot (KeyIndex + 1) Mod 64: the receive flag
        ' is set off and the TX DLP text to "0". Then loadKeyData(KeyIndex) runs.
        RadioData.NXDNPrefs.stRXCypher((KeyIndex + 1) Mod 64) = False
        RadioData.NXDNPrefs.chTXkeyDLP((KeyIndex + 1) Mod 64) = "0"

        loadKeyData(KeyIndex)
        Me.Cursor = Cursors.Default


    End Sub

    Private Sub cmdProgAll_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProgAll.Click, cmdProgAll2.Click
        Dim temp1 As String = ""
        Dim j As Integer
        Dim version As String = ""
        Dim ver As Single
        Dim modelId As Byte
        Dim temp2 As String
        Dim ctr As Integer

        temp2 = formattedHexint(7360, 4)
        SetSerialPort(ComSpeed)
        ProgressBar1.Value = 0
        'check to see if we are listening to the radio, if not verify it is the correct model

        If ListenForModel(modelId, version, ver, MemMapId) <> True Then
            Beep()
            MsgBox("Model not recognized!", MsgBoxStyle.Critical, "Model Error!")
            gbStatus.SendToBack()
            gbStatus.Visible = False
            Me.Cursor = Cursors.Default
            Reading = False
            Exit Sub
        End If


        'attempt to build correct model memory image

        If ReadEEFile_Debug() = True Then       'read a *.cfg file
            ' Writes outBuf from address 7012 onward in rows of 16 bytes. The inner loop advances
            ' ctr by 16, and the -1 lets the For step land on the next row. Rows start at 7012,
            ' 7028 and so on up to 8068, which is 67 rows with the last ending at 8083. Each row
            ' is "*02", the four-character row-start address and 32 hex characters, with
            ' Len(temp1) + 8 = 40 passed to SendCmd. A row is resent once if SendCmd returns
            ' False.
            For ctr = 7012 To 8068
                temp2 = formattedHexint(ctr, 4)
                temp1 = ""
                For j = 0 To 15
                    temp1 = temp1 & formattedHex(outBuf(ctr), 2)
                    ctr = ctr + 1
                Next
                ctr = ctr - 1
                Label20.Text = temp2
                Label20.Refresh()
                Label21.Text = temp2
                Label21.Refresh()
                If (Not SendCmd("*02" & temp2 & temp1 & vbCr & vbLf, Len(temp1) + 8, 1)) Then
                    If (Not SendCmd("*02" & temp2 & temp1 & vbCr & vbLf, Len(temp1) + 8, 1)) Then Stop
                End If
                temp1 = ""
            Next
            SendChar("*04" & vbCr, 500, 1)
            MsgBox("Finished programming.", MsgBoxStyle.OkOnly, "Finished")
            Me.Cursor = Cursors.Default

        End If
    End Sub

    Public Function ReadEEFile_Debug() As Boolean
        Dim i As Integer
        Dim j As Integer
        Dim temp As Boolean

        temp = False
        Me.Refresh()
        OpenFileDialog1.Filter = "Radio Data Files (*.cfg)|*.cfg"
        OpenFileDialog1.FilterIndex = 1

        ' Keeps the open and save dialogs on the same folder. An empty open folder takes the save
        ' folder, or the startup path when both are empty. After a pick, both take the chosen
        ' file's folder.
        If OpenFileDialog1.InitialDirectory = "" Then
            If SaveFileDialog1.InitialDirectory = "" Then
                SaveFileDialog1.InitialDirectory = Application.StartupPath
                OpenFileDialog1.InitialDirectory = Application.StartupPath
            Else
                OpenFileDialog1.InitialDirectory = SaveFileDialog1.InitialDirectory
            End If
        End If

        ' The save dialog's file name is kept only when it ends in "cfg", in any case.
        If UCase(Microsoft.VisualBasic.Right(SaveFileDialog1.FileName, 3)) <> "CFG" Then SaveFileDialog1.FileName = ""

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog1.FileName)
            Dim sRdr As IO.StreamReader
            FileName = OpenFileDialog1.FileName
            sRdr = My.Computer.FileSystem.OpenTextFileReader(FileName)
            Dim STemp As String

            STemp = sRdr.ReadLine()
            ' Only files whose first line is "rrcp2" are accepted. The next line is skipped, and
            ' the third line holds the image as hex text. j advances by 2 per pass (once in the
            ' body, once in Next), so the first 18,432 characters become 9,216 bytes in outBuf
            ' from index 0. The function returns True only after this load; Cancel or a wrong
            ' header returns False.
            If STemp = "rrcp2" Then
                STemp = sRdr.ReadLine()
                STemp = sRdr.ReadLine()
                i = 0
                For j = 1 To 18432
                    If j = 7080 Then Stop
                    outBuf(i) = hex2num(Mid(STemp, j, 2))
                    i = i + 1
                    j = j + 1
                Next
            Else
                MsgBox("This file cannot be restored using this option.", MsgBoxStyle.Critical, "Incorrect Option")
                sRdr.Close()
                Return temp
            End If
            temp = True
            sRdr.Close()
        End If

        Return temp
    End Function

    Private Sub cmdTestCTS_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdTestCTS.Click
        '-----------------------------------------------------------
        ' Module Scratch Pad for making quick tests
        '-----------------------------------------------------------
        Dim temp As String

        temp = "Hello World!"

        SerialPort1.RtsEnable = True
        System.Threading.Thread.Sleep(500)
        SerialPort1.RtsEnable = False
        System.Threading.Thread.Sleep(500)

        temp = Mid(temp, 1, 12)
        ' Unlike the other handlers, this one raises RTS again after the usual pulse. RTS stays
        ' high during the write and for 500 ms after, then goes low. Mid keeps all 12 characters
        ' of the text.
        SerialPort1.RtsEnable = True
        System.Threading.Thread.Sleep(500)
        SerialPort1.Write(temp)
        System.Threading.Thread.Sleep(500)

        SerialPort1.RtsEnable = False

        Me.Cursor = Cursors.Default


    End Sub
#End Region
End Class
