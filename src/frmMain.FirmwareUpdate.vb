Imports System.IO
Imports System.IO.Ports
Imports System.Text
Imports System.Threading
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form
#Region "Firmware Update Functions"
    Public Function UpgradeFirmwareMK10FX512(ByVal fWareName As String) As Boolean
        'This function assumes firmware version is MK10FX512 Format
        Dim mcuPr As Boolean
        Dim NewArry() As String
        Dim Result As Integer
        Dim fProgress As Single
        Dim count As Integer
        Static OFD As New OpenFileDialog()
        ' The array starts with 16384 lines and grows while reading. Reading stops at the first empty
        ' line, and the send loop below stops at the first empty entry.
        ReDim NewArry(16383) '16k array size
StartUpgrade:
        Do
            UpgradeFirmwareMK10FX512 = True
            Dim n As Integer = 0
            Dim oldBaud As Integer
            If Globals.NewBoot Then
                OFD.Filter = "Radio Data Files (*.txt)|*.txt"
            Else
                OFD.Filter = "Radio Data Files (*.S19)|*.S19"
            End If
            OFD.FilterIndex = 1
            OFD.InitialDirectory = Application.StartupPath
            If fWareName = "" Then
                Result = OFD.ShowDialog() 'open Open-File dialog box
            Else
                ' Passing a file name skips the dialog.
                Result = DialogResult.OK
            End If

            If Result = DialogResult.OK Then 'The user clicks "OK" in the Open-File dialog box

                If fWareName = "" Then
                    OFD.InitialDirectory = System.IO.Path.GetDirectoryName(OFD.FileName)
                    FileName = OFD.FileName
                Else
                    FileName = fWareName
                End If

                Dim reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileName)
                Dim chkStr As String
                chkStr = reader.ReadLine

                ' The first line must match this text exactly. Otherwise nothing is sent to the
                ' radio.
                If chkStr = "RADIOTYPE=DTXAN-460" Then
                    reader.Close()
                    'need to process the s-record loader

                    ' A file that fails the checks has shown its message; nothing is sent.
                    If Not Process_Boot_srec(FileName) Then Exit Do 'handle RF Freq and other setup variables
                    ' ProcessFlash writes it in the program's folder, not the folder of the chosen
                    ' file.
                    FileName = My.Application.Info.DirectoryPath & "\Srec_image.txt" ' the processed SREC values to be sent to mcu
                    reader = My.Computer.FileSystem.OpenTextFileReader(FileName)
                    n = 0

                    Do

                        If n > UBound(NewArry) Then ReDim Preserve NewArry(n + 16383)
                        NewArry(n) = reader.ReadLine

                        If NewArry(n) = "" Then
                            Exit Do
                        End If
                        n = n + 1
                    Loop

                    reader.Close()

                    fProgress = CSng((n / 100) + 0.2) 'should be about 1% of file size, with up to 99 data points

                Else
                    reader.Close()
                    MsgBox("Cannot Upgrade Firmware!,wrong radio type. Need RADIOTYPE=DTXAN-460 as first line. ", MsgBoxStyle.Critical, "Cannot Upgrade Firmware!")
                    Me.Refresh()
                    Exit Do
                End If


            Else
                Me.Refresh()
                Exit Do
            End If

            lblProg.Text = "Updating firmware..."
            ProgressBar1.Value = 0
            ProgressBar1.Visible = True
            gbStatus.BringToFront()
            gbStatus.Visible = True
            Me.Refresh()
            SendCmd("*06" & vbCr, 9, 1)
            Thread.Sleep(500) '600 does not work,

            If SendCmd("*77" & vbCr, 0, 1) = False Then
                'Bootloader does not respond right away. 
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                Exit Do
            End If
            Thread.Sleep(2500)
            Globals.BootInProcess = True

            ' The saved rate is restored both on cancel and after a successful upload.
            oldBaud = SerialPort1.BaudRate
            ' The baud rate changes only after *77 has been acknowledged at the old rate. The 2.5
            ' s pause above must come before the switch.
            SerialPort1.BaudRate = 38400
            lblProg.Text = "Programming firmware..."
            n = 0
            Dim ploop As Integer = 0
            Do While NewArry(n) <> ""

                Dim sMode As String
                Dim RetryAnswer As Integer
                Dim wParam As Integer
                Dim iwParam As Integer
                sMode = Mid$(NewArry(n), 1, 2)
Try1: 'Send a line of data 
                mcuPr = True

                '160ms seemed to be too long for programming s19 file
                If sMode = "S7" Then
                    wParam = 200 ' Last record in file  (may need more time)
                Else
                    wParam = (20 + ploop)
                End If

                Call SendChar(NewArry(n) & vbCr, wParam, 1) 'just send a row of data for now

                ' Data records must be answered with an echo starting with lowercase "g", while
                ' the final S7 record is checked separately below for uppercase "G". Changing
                ' either letter breaks the pass/fail test for that record type.
                If (Mid$(Echo, 1, 1) <> "g") And (sMode <> "S7") Then ' flash error, ask to retry
                    ' The first failure (ploop = 0) retries by itself after a 1.67 s pause. Each
                    ' later failure asks the user first. A reply of OK retries and Cancel stops.
                    If ploop > 1 Then
                        RetryAnswer = MsgBox("Error updating firmware. Do you want to retry? (Do not power down radio until you are finished retrying.)", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Firmware Update Error")
                    Else
                        Thread.Sleep(1670)
                        RetryAnswer = MsgBoxResult.Ok
                    End If
                    If RetryAnswer = MsgBoxResult.Ok Then
                        ' Every retry adds 15 to ploop, so the per-line wait passed to SendChar
                        ' grows: 20, then 35, then 50 and so on.
                        ploop = ploop + 15
                        ' A retry resends the whole image from the first line, not only the record
                        ' that failed.
                        n = 0 'try again from beginning 
                        GoTo Try1
                    ElseIf RetryAnswer = MsgBoxResult.Cancel Then
                        GoTo AbortUpgrade
                    End If
                End If

                'Added check for response by mcu after S7 received.
                If (Mid$(Echo, 1, 1) <> "G") And (sMode = "S7") Then ' flash error, ask to retry
                    RetryAnswer = MsgBox("Error updating firmware. Do you want to retry? (Do not power down radio until you are finished retrying.)", MsgBoxStyle.OkCancel Or MsgBoxStyle.Question, "Firmware Update Error")
                    If RetryAnswer = MsgBoxResult.Ok Then
                        SerialPort1.BaudRate = oldBaud
                        GoTo StartUpgrade
                    ElseIf RetryAnswer = MsgBoxResult.Cancel Then
' This label is also reached from the Cancel branch above. It restores the saved baud rate and
' clears BootInProcess before leaving. The function result stays True on every path.
AbortUpgrade:
                        Globals.BootInProcess = False
                        gbStatus.Visible = False
                        SerialPort1.BaudRate = oldBaud
                        Me.Refresh() 'added for debug of progress bar
                        Me.Cursor = Cursors.Default
                        Exit Function
                    End If
                End If

                iwParam = 0
                ' *********** Get progress ******************
                n = n + 1 'next line of data
                count = CInt(n / fProgress) 'calculate where position is as a percent
                ' The 0.2 added to the divisor keeps results near 100, but this clamp still guards
                ' the ProgressBar range.
                If count > 100 Then count = 100
                ProgressBar1.Value = count
                ProgressBar1.Refresh()
            Loop
            'reset radio back to normal operation
            SerialPort1.BaudRate = oldBaud
            Globals.BootInProcess = False
            Beep()
            gbStatus.Visible = False
            MsgBox("Upgrade firmware complete. Cycle the power on the radio.", MsgBoxStyle.OkOnly, "Upgrade Successful!")
            Me.Refresh() 'added for debug of progress bar
            Me.Cursor = Cursors.Default

            Exit Do

        Loop
    End Function

    Public Function UpgradeFirmwareMK10FX512EncryptString(ByVal fWareName As String) As Boolean
        'This function assumes firmware version is MK10FX512 Format
        'This function treats the encrypted file as a String, and parses it.
        Dim oldBaud As Integer
        Dim ch As String
        Dim ploop As Integer
        Dim input As String
        Dim answer As String
        Dim Result As Integer
        Dim fProgress As Single
        Dim count As Integer
        Static OFD As New OpenFileDialog()

        UpgradeFirmwareMK10FX512EncryptString = True


        OFD.Filter = "Radio Data Files (*.txt)|*.txt"
        OFD.FilterIndex = 1
        OFD.InitialDirectory = Application.StartupPath
        If fWareName = "" Then
            Result = OFD.ShowDialog() 'open Open-File dialog box
        Else
            Result = DialogResult.OK
        End If

        If Result = DialogResult.OK Then 'The user clicks "OK" in the Open-File dialog box

            If fWareName = "" Then
                OFD.InitialDirectory = System.IO.Path.GetDirectoryName(OFD.FileName)
                FileName = OFD.FileName
            Else
                FileName = fWareName
            End If
            Dim reader As StreamReader = My.Computer.FileSystem.OpenTextFileReader(FileName)

            ' Only the first line is read, so the whole encrypted image must sit on one line.
            input = reader.ReadLine
            reader.Close()
        Else
            Me.Refresh()
            Exit Function
        End If


        lblProg.Text = "Updating firmware..."
        ProgressBar1.Value = 0
        ProgressBar1.Maximum = 100
        ProgressBar1.Visible = True
        gbStatus.BringToFront()
        gbStatus.Visible = True
        Me.Refresh()
        If SendCmd("*06" & vbCr, 9, 1) = False Then ' check if radio is connected and also get firmware rev
            Thread.Sleep(500) '600 does not work,
            answer = MsgBox("Radio is not detected! Is Green LED Blinking?", MsgBoxStyle.YesNo, "No Radio!")
            ' Answering Yes sets BootInProcess, which makes the *77 step below be skipped. The
            ' radio is then assumed to be in its bootloader after the power cycle.
            If answer <> vbYes Then
                GoTo Next2

            Else
                MsgBox("Please cycle the power on the radio before continuing.", MsgBoxStyle.OkOnly, "Reset Radio!")
                Globals.BootInProcess = True
                GoTo Next1
            End If

        End If

Next1:

        Thread.Sleep(500) '600 does not work,

        If Globals.BootInProcess = False Then

            If SendCmd("*77" & vbCr, 0, 1) = False Then
                'Bootloader does not respond right away.
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                GoTo Next2
            End If
            Thread.Sleep(2500)
            Globals.BootInProcess = True

        End If

        oldBaud = SerialPort1.BaudRate

        If SerialPort1.BaudRate <> 38400 Then
            SerialPort1.BaudRate = 38400
        End If
        lblProg.Text = "Programming firmware..."


        ' For example, a 64000-character image gives 640.2, so offset 32001 shows as 50%.
        fProgress = CSng((Len(input) / 100) + 0.2) 'should be about 1% of file size, with up to 99 data points


        ' Only whole 32-character blocks are sent. A shorter tail ends the loop.
        For ploop = 1 To Len(input) Step 32 'send 32 bytes at a time
            If (ploop + 31) > Len(input) Then Exit For
            Dim loop1 As Integer
            For loop1 = 0 To 31 Step 2

                ch = Mid(input, ploop + loop1, 1)

                SerialPort1.Write(ch)

                ch = Mid(input, ploop + loop1 + 1, 1)

                SerialPort1.Write(ch)

            Next loop1

            ' *********** Get progress ******************
            count = CInt(ploop / fProgress) 'calculate where position is as a percent
            ' Values over 100 reset the bar to 0 here instead of holding it at 100.
            If count > 100 Then count = 0
            ProgressBar1.Value = count
            ProgressBar1.Refresh()

            ' After each block, the radio paces the next one by raising CTS. The port is polled
            ' every 2 ms until it does.
            Do 'wait until CTS is set
                Threading.Thread.Sleep(2)
            Loop Until SerialPort1.CtsHolding

        Next
        Thread.Sleep(1000) '600 does not work,
        If SerialPort1.BaudRate <> oldBaud Then
            SerialPort1.BaudRate = oldBaud
        End If
        Beep()
        gbStatus.Visible = False
        ProgressBar1.Maximum = 100
        MsgBox("Upgrade firmware complete. Cycle the power on the radio.", MsgBoxStyle.OkOnly, "Upgrade Successful!")


        Me.Refresh() 'added for debug of progress bar
        Me.Cursor = Cursors.Default



Next2:
        Globals.BootInProcess = False

    End Function

    Public Function UpgradeFirmwareMK10FX512Encrypt(ByVal fWareName As String) As Boolean
        'This function assumes firmware version is MK10FX512 Format
        Dim oldBaud As Integer
        Dim ch As String
        Dim input As String
        Dim Result As Integer
        Static OFD As New OpenFileDialog()
        UpgradeFirmwareMK10FX512Encrypt = True


        OFD.Filter = "Radio Data Files (*.bin)|*.bin"
        OFD.FilterIndex = 1
        OFD.InitialDirectory = Application.StartupPath
        If fWareName = "" Then
            Result = OFD.ShowDialog() 'open Open-File dialog box
        Else
            Result = DialogResult.OK
        End If
        Dim MaxValue As Integer
        If Result = DialogResult.OK Then 'The user clicks "OK" in the Open-File dialog box

            If fWareName = "" Then
                OFD.InitialDirectory = System.IO.Path.GetDirectoryName(OFD.FileName)
                FileName = OFD.FileName
            Else
                FileName = fWareName
            End If

            funcGetfile(FileName) ' This gets and processes the file as a string.
            MaxValue = Len(Flashing_Firmware.buffer)
            ' The bar maximum is the buffer length, so the bar value below is the character offset
            ' itself.
            ProgressBar1.Maximum = MaxValue
        Else
            Globals.BootInProcess = False
            Me.Refresh()
            Exit Function
        End If


        lblProg.Text = "Updating firmware..."
        ProgressBar1.Value = 0
        ProgressBar1.Visible = True
        gbStatus.BringToFront()
        gbStatus.Visible = True
        Me.Refresh()
        If SendCmd("*06" & vbCr, 9, 1) = False Then ' check if radio is connected
            Thread.Sleep(500) '600 does not work,
            MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            ' When *06 fails, BootInProcess is set so *77 is skipped and the upload goes ahead at
            ' the higher rate.
            Globals.BootInProcess = True
            Globals.Upgradefwrev = "Not Read"
        Else
            If Len(Globals.Echo) > 20 Then
                ' The version text starts 4 characters after the start of "REV". It is 9
                ' characters long when the echo is longer than 20, otherwise 5. If "REV" is
                ' missing, InStr gives 0 and Mid starts at position 4.
                Globals.Upgradefwrev = Mid(Echo, InStr(Echo, "REV") + 4, 9)
            Else
                Globals.Upgradefwrev = Mid(Echo, InStr(Echo, "REV") + 4, 5)
            End If
        End If

        Thread.Sleep(500) '600 does not work,

        If Globals.BootInProcess = False Then

            If SendCmd("*77" & vbCr, 0, 1) = False Then
                'Bootloader does not respond right away.
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
                GoTo Next3
            End If
            Thread.Sleep(2500)
            Globals.BootInProcess = True

        End If

        oldBaud = SerialPort1.BaudRate

        SerialPort1.BaudRate = 250000

        ' Code page 1252 is a single-byte encoding, so each character of the buffer goes out as
        ' one byte. With RTS/CTS handshake, Write is held back by the radio's flow control.
        SerialPort1.Encoding = Encoding.GetEncoding(1252)
        SerialPort1.DtrEnable = True
        SerialPort1.Parity = Parity.None
        SerialPort1.DataBits = 8
        SerialPort1.StopBits = System.IO.Ports.StopBits.One
        SerialPort1.Handshake = Handshake.RequestToSend
        Application.DoEvents()
        lblProg.Text = "Programming firmware..."


        ' Mid returns a shorter last chunk when the length is not a multiple of 1000.
        For ploop As Integer = 1 To MaxValue Step 1000

            input = Mid(Flashing_Firmware.buffer, ploop, 1000)
            SerialPort1.Write(input)
            ProgressBar1.Value = ploop
            Application.DoEvents()

        Next
        Globals.BootInProcess = False
        Thread.Sleep(1000)
        If SerialPort1.BaudRate <> oldBaud Then
            SerialPort1.BaudRate = oldBaud
        End If

        ' Handshake goes back to None so later *06 commands are not held by flow control.
        SerialPort1.Handshake = Handshake.None
        Beep()
        gbStatus.Visible = False
        ProgressBar1.Maximum = 100
        Thread.Sleep(500)
        MsgBox("Upgrade firmware complete. Cycle the power on the radio!", MsgBoxStyle.OkOnly, "Cycle Power!")

        If SendCmd("*06" & vbCr, 9, 1) = False Then ' check if radio is connected, section processes last message from radio
            ' If the first check fails, there is one more try after 1.5 s while the radio
            ' restarts.
            Thread.Sleep(1500)
            If SendCmd("*06" & vbCr, 9, 1) = False Then
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!")
            End If
        End If

        ' The new version is read from the echo with the same rule used for the old one.
        If Len(Globals.Echo) > 20 Then
            ch = Mid(Echo, InStr(Echo, "REV") + 4, 9).ToString
        Else
            ch = Mid(Echo, InStr(Echo, "REV") + 4, 5)
        End If
        MsgBox("The radio upgraded from " & Globals.Upgradefwrev & " to " & ch & ".", MsgBoxStyle.OkOnly, "Upgrade Successful!")
        Me.Refresh() 'added for debug of progress bar
        Me.Cursor = Cursors.Default

Next3:

    End Function
    Private Sub rbLowLatPro2_CheckedChanged(sender As Object, e As EventArgs) Handles rbLowLatPro.CheckedChanged
        If rbLowLatPro.Checked Then
            rbLowLatPro.Checked = True
        End If
    End Sub
#End Region
    ''' <summary>
    ''' Control names are matched as strings, so renaming a control silently stops its panel
    ''' switching. Either bandwidth button on a channel enables the NXDN panel, and the analog
    ''' button enables the analog panel. Unchecking does the opposite.
    ''' </summary>
    Public Sub SetDigitalAnalogForm(ByVal sender As Object)
        Dim senderName = sender.name

        If senderName = "rbNXDNbwSCH1" OrElse senderName = "rbNXDNbwNCH1" Then
            If sender.checked Then
                tlpNXDNparms_CH1.Enabled = True
                tlpAnalogparms_CH1.Enabled = False

            Else
                tlpNXDNparms_CH1.Enabled = False
                tlpAnalogparms_CH1.Enabled = True
            End If
        ElseIf senderName = "rbNXDNbwSCH2" OrElse senderName = "rbNXDNbwNCH2" Then
            If sender.checked Then
                tlpNXDNparms_CH2.Enabled = True
                tlpAnalogparms_CH2.Enabled = False

            Else
                tlpNXDNparms_CH2.Enabled = False
                tlpAnalogparms_CH2.Enabled = True
            End If
        ElseIf senderName = "rbNXDNbwSCH3" OrElse senderName = "rbNXDNbwNCH3" Then
            If sender.checked Then
                tlpNXDNparms_CH3.Enabled = True
                tlpAnalogparms_CH3.Enabled = False

            Else
                tlpNXDNparms_CH3.Enabled = False
                tlpAnalogparms_CH3.Enabled = True
            End If
        ElseIf senderName = "rbNXDNbwSCH4" OrElse senderName = "rbNXDNbwNCH4" Then
            If sender.checked Then
                tlpNXDNparms_CH4.Enabled = True
                tlpAnalogparms_CH4.Enabled = False

            Else
                tlpNXDNparms_CH4.Enabled = False
                tlpAnalogparms_CH4.Enabled = True
            End If
        ElseIf senderName = "rbANALOGCH1" Then
            If sender.checked Then
                tlpNXDNparms_CH1.Enabled = False
                tlpAnalogparms_CH1.Enabled = True

            Else
                tlpNXDNparms_CH1.Enabled = True
                tlpAnalogparms_CH1.Enabled = False
            End If
        ElseIf senderName = "rbANALOGCH2" Then
            If sender.checked Then
                tlpNXDNparms_CH2.Enabled = False
                tlpAnalogparms_CH2.Enabled = True

            Else
                tlpNXDNparms_CH2.Enabled = True
                tlpAnalogparms_CH2.Enabled = False
            End If
        ElseIf senderName = "rbANALOGCH3" Then
            If sender.checked Then
                tlpNXDNparms_CH3.Enabled = False
                tlpAnalogparms_CH3.Enabled = True

            Else
                tlpNXDNparms_CH3.Enabled = True
                tlpAnalogparms_CH3.Enabled = False
            End If
        ElseIf senderName = "rbANALOGCH4" Then
            If sender.checked Then
                tlpNXDNparms_CH4.Enabled = False
                tlpAnalogparms_CH4.Enabled = True

            Else
                tlpNXDNparms_CH4.Enabled = True
                tlpAnalogparms_CH4.Enabled = False
            End If
        End If
    End Sub

    Private Sub Save_ANALOGPrefs(ByVal channel As Integer)

        ' Nothing is sent while the form is being filled from radio data.
        If LoadingFormData = True Then

            Exit Sub ' no need to update the radio 
        End If

        Dim flag As Integer
        ' A channel outside 0 to 7 leaves flag at 0.
        If channel = 0 Then flag = Com_st2wayAnalog0_stFlags
        If channel = 1 Then flag = Com_st2wayAnalog1_stFlags
        If channel = 2 Then flag = Com_st2wayAnalog2_stFlags
        If channel = 3 Then flag = Com_st2wayAnalog3_stFlags
        If channel = 4 Then flag = Com_st2wayAnalog4_stFlags
        If channel = 5 Then flag = Com_st2wayAnalog5_stFlags
        If channel = 6 Then flag = Com_st2wayAnalog6_stFlags
        If channel = 7 Then flag = Com_st2wayAnalog7_stFlags

        Dim flag2 As Integer = 0

        ' Bit values are 2 CTT, 4 BCL, 16 HPF, 32 Tx HPF and 64 NXDN/analog. Bits 1 and 8 are
        ' never set here. For example, BCL plus Tx HPF gives 4 Or 32 = 36.
        If types.RadioData.ANALOGPrefs.btTxCTT(channel) Then flag2 = flag2 Or 2
        If types.RadioData.ANALOGPrefs.btTxBCL(channel) Then flag2 = flag2 Or 4
        If types.RadioData.ANALOGPrefs.bt300HzHPF(channel) Then flag2 = flag2 Or 16
        If types.RadioData.ANALOGPrefs.btTx300HzHPF(channel) Then flag2 = flag2 Or 32
        If types.RadioData.ANALOGPrefs.btNXDNorANALOG(channel) Then flag2 = flag2 Or 64

        ' The command is "*02", then a 4-digit field for flag, then a 2-digit field for flag2.
        SendChar("*02" & formattedHexint(flag, 4) & formattedHex(CByte(flag2), 2) & vbCr, 300, 1) 'send immediately
        Thread.Sleep(2)
    End Sub

    Private Sub rbNXDNbwSCH_CheckedChanged(sender As Object, e As EventArgs) Handles rbNXDNbwSCH4.CheckedChanged, rbNXDNbwSCH3.CheckedChanged, rbNXDNbwSCH2.CheckedChanged, rbNXDNbwSCH1.CheckedChanged
        ' Only the newly checked button acts, so one switch produces one update and not two.
        If sender.checked Then
            Dim channel As Integer = 0
            If sender.name = "rbNXDNbwSCH1" Then
                channel = 0
            End If
            If sender.name = "rbNXDNbwSCH2" Then
                channel = 1
            End If
            If sender.name = "rbNXDNbwSCH3" Then
                channel = 2
            End If
            If sender.name = "rbNXDNbwSCH4" Then
                channel = 3
            End If

            ' The bandwidth is stored before the loading check, so form data is updated even while
            ' loading. Only the radio write is skipped during loading.
            types.currAlignmentData.ChanBandWidth(channel, 0) = 83 ' "S", set RX channel bandwidth

            SetDigitalAnalogForm(sender)
            If LoadingFormData = True Then

                Exit Sub ' no need to update the radio
            End If
            ' Save to radio
            types.RadioData.ANALOGPrefs.btNXDNorANALOG(channel) = 0
            Dim status As Short = 0
            ReadRadioStatus(status, "")
            Call SendCmd("*732" & hex2num(channel.ToString()).ToString() & vbCr, 15, 6)

            Me.Cursor = Cursors.Default
        End If

    End Sub

End Class
