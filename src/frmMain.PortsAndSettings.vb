' Sets up the main form's help text, finds the serial ports and loads or rebuilds the binary
' rcps.ini settings file. FindPorts clears and refills AvComPorts, sets comavail and fills the
' port list control it is given. OpenINI relies on comavail and AvComPorts as FindPorts leaves
' them, and reads the saved record into IniData and the form's fields. When the file is missing,
' holds a bad port or fails to read, FixRCPSfile writes a default record instead. The key handler
' holds two hidden shortcuts: one starts the firmware upgrade, the other shows or hides the super
' narrow controls.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Attaches hover help to the form's controls; each text is set once and shared by the four
    ''' per-channel copies of the same control.
    ''' </summary>
    Private Sub Load_Tool_Tips()

        Dim RangeTxt As String = ""

        RangeTxt = "Allows customer name, ID number or unit ID number to be stored in radio memory."
        ToolTip1.SetToolTip(rtbCustID, RangeTxt)

        RangeTxt = "RX RAN (Radio Access Number)- The Channel can be programmed for a unique RX RAN code that will be used" + vbCrLf +
        "to mute unwanted communications, and provide the user smoother communications, (0 to 63, 0 is any RAN)." + vbCrLf +
        "Other manufacturers refer to RAN codes differently e.g." + vbCrLf +
        """0"" is same as ""None"" or ""1"" is same as ""01""."
        ToolTip1.SetToolTip(rtbRX_RAN_1, RangeTxt)
        ToolTip1.SetToolTip(rtbRX_RAN_2, RangeTxt)
        ToolTip1.SetToolTip(rtbRX_RAN_3, RangeTxt)
        ToolTip1.SetToolTip(rtbRX_RAN_4, RangeTxt)

        RangeTxt = "The Channel can be programmed for a unique RX Group that will let the radio receive" + vbCrLf +
        "Group calls. It can be set from 1-65,519."
        ToolTip1.SetToolTip(rtbRX_Group_1, RangeTxt)
        ToolTip1.SetToolTip(rtbRX_Group_2, RangeTxt)
        ToolTip1.SetToolTip(rtbRX_Group_3, RangeTxt)
        ToolTip1.SetToolTip(rtbRX_Group_4, RangeTxt)

        RangeTxt = "Squelch Type:" + vbCrLf +
        "OFF- receives all on channel communication." + vbCrLf +
        "RAN- receives only communications with defined RX RAN code." + vbCrLf +
        "ID- receives only communications addressed to this radio's Unit ID, group call address if enabled or all call ID (65535) if enabled (RX RAN set to 0)." + vbCrLf +
        "RAN & ID - receives only communications with both defined RX RAN code and valid Unit ID code."
        ToolTip1.SetToolTip(cmbSQType_1, RangeTxt)
        ToolTip1.SetToolTip(cmbSQType_2, RangeTxt)
        ToolTip1.SetToolTip(cmbSQType_3, RangeTxt)
        ToolTip1.SetToolTip(cmbSQType_4, RangeTxt)

        RangeTxt = "TX RAN (Radio Access Number)- The Channel can be programmed for a unique TX RAN code that will be used" + vbCrLf +
        "to mute unwanted communications, and provide the user smoother communications, (0 to 63)." + vbCrLf +
        "Other manufacturers refer to RAN codes differently e.g." + vbCrLf +
        """0"" is same as ""None"" or ""1"" is same as ""01""."
        ToolTip1.SetToolTip(rtbTX_RAN_1, RangeTxt)
        ToolTip1.SetToolTip(rtbTX_RAN_2, RangeTxt)
        ToolTip1.SetToolTip(rtbTX_RAN_3, RangeTxt)
        ToolTip1.SetToolTip(rtbTX_RAN_4, RangeTxt)

        RangeTxt = "The Channel can be programmed for a unique Destination ID that will let the radio make" + vbCrLf +
        "a call to a specified destination. It can be left blank, be set from 1-65,519, or set to" + vbCrLf +
        "65,535 for All Call."
        ToolTip1.SetToolTip(rtbDestID_1, RangeTxt)
        ToolTip1.SetToolTip(rtbDestID_2, RangeTxt)
        ToolTip1.SetToolTip(rtbDestID_3, RangeTxt)
        ToolTip1.SetToolTip(rtbDestID_4, RangeTxt)

        RangeTxt = "The Channel can be programmed for a unique Call Type that will let the radio make" + vbCrLf +
        "an individual call or group call."
        ToolTip1.SetToolTip(cmbTXCallType_1, RangeTxt)
        ToolTip1.SetToolTip(cmbTXCallType_2, RangeTxt)
        ToolTip1.SetToolTip(cmbTXCallType_3, RangeTxt)
        ToolTip1.SetToolTip(cmbTXCallType_4, RangeTxt)

        RangeTxt = "Unit ID (this unit)- can be used to identify the Callbox in an NXDN System, and" + vbCrLf +
        "also as the caller's ID for receiving an Individual Call or making a Voice Call." + vbCrLf +
        "It can be set from 1 to 65,519."
        ToolTip1.SetToolTip(rtbGenUnitID, RangeTxt)

        RangeTxt = "When selected, the modem will opperate on NXDN Super Narrow bandwidth."
        ToolTip1.SetToolTip(rbNXDNbwSCH1, RangeTxt)
        ToolTip1.SetToolTip(rbNXDNbwSCH2, RangeTxt)
        ToolTip1.SetToolTip(rbNXDNbwSCH3, RangeTxt)
        ToolTip1.SetToolTip(rbNXDNbwSCH4, RangeTxt)

        RangeTxt = "When selected, the modem will opperate on NXDN Narrow bandwidth."
        ToolTip1.SetToolTip(rbNXDNbwNCH1, RangeTxt)
        ToolTip1.SetToolTip(rbNXDNbwNCH2, RangeTxt)
        ToolTip1.SetToolTip(rbNXDNbwNCH3, RangeTxt)
        ToolTip1.SetToolTip(rbNXDNbwNCH4, RangeTxt)

        RangeTxt = "When selected, the modem will opperate on Analog Narrow bandwidth."
        ToolTip1.SetToolTip(rbANALOGCH1, RangeTxt)
        ToolTip1.SetToolTip(rbANALOGCH2, RangeTxt)
        ToolTip1.SetToolTip(rbANALOGCH3, RangeTxt)
        ToolTip1.SetToolTip(rbANALOGCH4, RangeTxt)

        RangeTxt = "Select to determine the Green LED’s operation."
        ToolTip1.SetToolTip(rbGrOFF, RangeTxt)
        ToolTip1.SetToolTip(rbPowerOn, RangeTxt)
        ToolTip1.SetToolTip(rbCarDet, RangeTxt)
        ToolTip1.SetToolTip(rbRXSynthLock, RangeTxt)

        RangeTxt = "Select to determine the Red LED’s operation."
        ToolTip1.SetToolTip(rbRdOff, RangeTxt)
        ToolTip1.SetToolTip(rbTX, RangeTxt)

        ' These tooltips are built by Range.ParseFieldMinMax2 from the string held in each
        ' control's Tag, so the text follows whatever the Tag holds rather than a literal here.
        ToolTip1.SetToolTip(rtbRXGN, Range.ParseFieldMinMax2(rtbRXGN.Tag))
        ToolTip1.SetToolTip(rtbHiSq, Range.ParseFieldMinMax2(rtbHiSq.Tag))
        ToolTip1.SetToolTip(rtbLoSqSet, Range.ParseFieldMinMax2(rtbLoSqSet.Tag))

        ToolTip1.SetToolTip(rtbTXFreq, Range.ParseFieldMinMax2(rtbTXFreq.Tag))
        ToolTip1.SetToolTip(rtbRXFreq, Range.ParseFieldMinMax2(rtbRXFreq.Tag))

        ToolTip1.SetToolTip(rtbRX_Offset, Range.ParseFieldMinMax2(rtbRX_Offset.Tag))

        ToolTip1.SetToolTip(rtbADEVH, Range.ParseFieldMinMax2(rtbADEVH.Tag))
        ToolTip1.SetToolTip(rtbADEVL, Range.ParseFieldMinMax2(rtbADEVL.Tag))
        ToolTip1.SetToolTip(rtbABALH, Range.ParseFieldMinMax2(rtbABALH.Tag))
        ToolTip1.SetToolTip(rtbABALL, Range.ParseFieldMinMax2(rtbABALL.Tag))
        ToolTip1.SetToolTip(rtbCOMNHIPWR, Range.ParseFieldMinMax2(rtbCOMNHIPWR.Tag))

        ToolTip1.SetToolTip(rtbDevACh1, Range.ParseFieldMinMax2(rtbDevACh1.Tag))
        ToolTip1.SetToolTip(rtbDevACh2, Range.ParseFieldMinMax2(rtbDevACh2.Tag))
        ToolTip1.SetToolTip(rtbDevACh3, Range.ParseFieldMinMax2(rtbDevACh3.Tag))
        ToolTip1.SetToolTip(rtbDevACh4, Range.ParseFieldMinMax2(rtbDevACh4.Tag))

        ToolTip1.SetToolTip(rtbDevNCh1, Range.ParseFieldMinMax2(rtbDevNCh1.Tag))
        ToolTip1.SetToolTip(rtbDevNCh2, Range.ParseFieldMinMax2(rtbDevNCh2.Tag))
        ToolTip1.SetToolTip(rtbDevNCh3, Range.ParseFieldMinMax2(rtbDevNCh3.Tag))
        ToolTip1.SetToolTip(rtbDevNCh4, Range.ParseFieldMinMax2(rtbDevNCh4.Tag))

        ToolTip1.SetToolTip(rtbDevSCh1, Range.ParseFieldMinMax2(rtbDevSCh1.Tag))
        ToolTip1.SetToolTip(rtbDevSCh2, Range.ParseFieldMinMax2(rtbDevSCh2.Tag))
        ToolTip1.SetToolTip(rtbDevSCh3, Range.ParseFieldMinMax2(rtbDevSCh3.Tag))
        ToolTip1.SetToolTip(rtbDevSCh4, Range.ParseFieldMinMax2(rtbDevSCh4.Tag))

        ToolTip1.SetToolTip(rtbMODBALCh1, Range.ParseFieldMinMax2(rtbMODBALCh1.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh2, Range.ParseFieldMinMax2(rtbMODBALCh2.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh3, Range.ParseFieldMinMax2(rtbMODBALCh3.Tag))
        ToolTip1.SetToolTip(rtbMODBALCh4, Range.ParseFieldMinMax2(rtbMODBALCh4.Tag))

        ToolTip1.SetToolTip(rtbPWRHCh1, Range.ParseFieldMinMax2(rtbPWRHCh1.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh2, Range.ParseFieldMinMax2(rtbPWRHCh2.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh3, Range.ParseFieldMinMax2(rtbPWRHCh3.Tag))
        ToolTip1.SetToolTip(rtbPWRHCh4, Range.ParseFieldMinMax2(rtbPWRHCh4.Tag))

        ToolTip1.SetToolTip(rbTXPre, "TX Pre-Emphasis will select between having the TX audio input frequency response Pre-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbTXFlat, "TX Pre-Emphasis will select between having the TX audio input frequency response Pre-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbRXDE, "RX De-Emphasis will select between having the RX audio output frequency response DE-Emphasized or Flat.")
        ToolTip1.SetToolTip(rbRXFlat, "RX De-Emphasis will select between having the RX audio output frequency response DE-Emphasized or Flat.")

        ' The On and Off buttons get the same text, so hovering either explains the whole setting.
        ToolTip1.SetToolTip(rbTXTimerOn, "When ON, the TX Timeout Timer will limit the length of the transmissions to the time programmed in the Time Out Time.")
        ToolTip1.SetToolTip(rbTXTimerOff, "When ON, the TX Timeout Timer will limit the length of the transmissions to the time programmed in the Time Out Time.")
        ToolTip1.SetToolTip(rtbTXTimeOut, "The amount of time the radio will continuously transmit. (1 - 255 seconds)")
        ToolTip1.SetToolTip(rbPTT_Pol_Hi, "The Test Pin Input Logic Level selects between a high or low input level to cause the radio to transmit.")
        ToolTip1.SetToolTip(rbPTT_Pol_Lo, "The Test Pin Input Logic Level selects between a high or low input level to cause the radio to transmit.")


    End Sub

    Private Sub ViewHelpToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ViewHelpToolStripMenuItem.Click
        OpenHelpFile()
    End Sub
    ''' <summary>
    ''' Shows the help PDF that ships with the program.
    ''' </summary>
    Private Sub OpenHelpFile()

        Dim RCCRProcessInfo As New ProcessStartInfo

        'Set up so the PDF will open in a normal window.
        RCCRProcessInfo.Verb = "Open"

        RCCRProcessInfo.WindowStyle = ProcessWindowStyle.Normal

        RCCRProcessInfo.UseShellExecute = True

        ' The file name has no folder, so it is looked up from the process's current directory and
        ' opened by the handler the system has for that file type.
        Process.Start("RCCR_programmer.pdf")
    End Sub

    Private Sub frmMain_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown

        ' Alt+Shift+F12 starts the firmware upgrade, but only when a serial port was found.
        ' BootInProcess is raised before the port is set up and before the upgrade handler is
        ' called, so both see it set.
        If e.Alt And e.KeyCode = Keys.F12 And e.Shift Then
            Me.Refresh()
            If comavail Then
                BootInProcess = True
                SetSerialPort(ComSpeed)
                Call UpgradeFirmwareToolStripMenuItem_Click(sender, New System.EventArgs)

            End If

        ElseIf e.Control And e.KeyCode = Keys.S And e.Shift Then

            ' Ctrl+Shift+S flips SuperNarrowEnable and shows or hides the super narrow bandwidth
            ' buttons and deviation boxes. The two tables are resized to make room: the frequency
            ' table goes from 423 to 541 wide (118 more) and the deviation table from 105 to 131
            ' high (26 more).
            If SuperNarrowEnable Then
                SuperNarrowEnable = False
                rbNXDNbwSCH1.Visible = False
                rbNXDNbwSCH2.Visible = False
                rbNXDNbwSCH3.Visible = False
                rbNXDNbwSCH4.Visible = False

                lblDevSCh.Visible = False
                rtbDevSCh1.Visible = False
                rtbDevSCh2.Visible = False
                rtbDevSCh3.Visible = False
                rtbDevSCh4.Visible = False

                tlpFrequency_1.Size = New Size(423, 148)


                tlpDevBal.Size = New Size(343, 105)

            Else
                SuperNarrowEnable = True
                rbNXDNbwSCH1.Visible = True
                rbNXDNbwSCH2.Visible = True
                rbNXDNbwSCH3.Visible = True
                rbNXDNbwSCH4.Visible = True

                lblDevSCh.Visible = True
                rtbDevSCh1.Visible = True
                rtbDevSCh2.Visible = True
                rtbDevSCh3.Visible = True
                rtbDevSCh4.Visible = True

                tlpFrequency_1.Size = New Size(541, 148)

                tlpDevBal.Size = New Size(343, 131)
            End If
            ' Reloads the frequency data after every toggle, so the fields match the controls now
            ' on screen.
            Call Load_Frequency_Data()

            Cursor = Cursors.Default

        End If

    End Sub

    ''' <summary>
    ''' Fills the list control passed as sender (used late bound, so it needs Items and
    ''' SelectedIndex) with "COM n" entries. It returns True when at least one port was found.
    ''' </summary>
    Public Function FindPorts(ByVal sender As Object) As Boolean

        Dim FoundPort As Boolean
        FoundPort = False

        Dim strtest As String
        Dim z As Short

        ' comavail is reset here and set again only when a port is found, so after this call it
        ' reflects only this scan.
        comavail = False

        ' From here on any runtime error skips to the next statement, so a bad port name or an
        ' index outside AvComPorts is passed over rather than raised.
        On Error Resume Next


        'Clear the array to maake sure we wind up with a proper assessment of what ports are available
        Array.Clear(AvComPorts, 0, 256)

        sender.Items.Clear()


        For Each sp As String In IO.Ports.SerialPort.GetPortNames()

            ' Takes the text from the fourth character on, so "COM12" gives "12"; names with no
            ' number after "COM" give a Val of 0 and are skipped.
            strtest = Mid(sp, 4)

            If Val(strtest) > 0 Then
                ' The port number is stored at its own index, so COM7 lands in AvComPorts(7).
                ' OpenINI later looks up the saved port this way.
                AvComPorts(CInt(Mid(sp, 4))) = Mid(sp, 4)
                comavail = True
                FoundPort = True
            End If
        Next

        If comavail Then
            ' Walking indexes 1 to 255 lists the ports in rising number order, whatever order
            ' GetPortNames returned. The space in "COM " is what FixRCPSfile strips with Mid(...,
            ' 5).
            For z = 1 To 255

                If AvComPorts(z) <> 0 Then

                    If AvComPorts(z) <> 0 Then
                        sender.Items.Add("COM " & AvComPorts(z))
                    End If
                End If

            Next
        Else
            ' When the system lists no numbered port, COM1 to COM50 are probed by opening each one
            ' in turn.
            For z = 1 To 50
                If IsComPortAvailable(z) = True Then
                    AvComPorts(z) = CStr(z)
                    sender.Items.Add("COM " & AvComPorts(z))
                    comavail = True
                    FoundPort = True
                End If

            Next

        End If

        ' With no port, a single placeholder entry is added and selected, so the list never shows
        ' empty.
        If FoundPort = False Then
            sender.Items.Add("No Comport Available")
            sender.SelectedIndex = 0

        End If

        FindPorts = FoundPort

    End Function

    ''' <summary>
    ''' Makes sure the settings folder MyPath exists before the ini file is read or written. The
    ''' Finally block catches nothing, so a failure to create the folder still reaches the caller.
    ''' </summary>
    Private Sub FindPath()

        Try

            If Not IO.Directory.Exists(MyPath) Then
                Dim di As IO.DirectoryInfo = IO.Directory.CreateDirectory(MyPath)
            End If
        Finally

        End Try
    End Sub


    ''' <summary>
    ''' Loads saved settings into the form and selects the saved port in sender. It returns errFlag,
    ''' which the shown code leaves True on every path.
    ''' </summary>
    Public Function OpenINI(ByVal sender As Object) As Boolean

        Dim filenum As Integer
        Dim errFlag As Boolean = True


        If comavail Then
            ' Dir returns an empty string when the file is absent, so Len is zero and the Else
            ' branch rebuilds the file.
            If Len(Dir(MyPath & "\rcps.ini")) Then

                ' From here any error jumps to err_open, which closes the file and writes a
                ' default record.
                On Error GoTo err_open

                ' FileGet reads the whole IniData record from the start of the file, so the record
                ' layout must match what FixRCPSfile writes with FilePut.
                filenum = FreeFile()   ' obtain next file number
                FileOpen(filenum, MyPath & "\rcps.ini", OpenMode.Binary)
                FileGet(filenum, IniData)

                CurrComPort = IniData.CurrComPort                           ' Comm Port Number
                ' RTrim drops trailing spaces from the stored strings before they are used.
                CurrFingerCode = RTrim(IniData.CurrFingerCode)              ' Fingerprint Code
                ModelName = RTrim(IniData.ModelName)
                ComSpeed = RTrim(IniData.ComSpeed)
                iniCfg1 = IniData.iniCfg1
                iniCfg2 = IniData.iniCfg2

                ' A port of 0 or above 256 cannot be a saved choice. Like a read error, it is
                ' handled by rebuilding the file from the first listed port.
                If CurrComPort = 0 Or CurrComPort > 256 Then

' This label is reached in two ways: by falling through on a bad port number, or by a jump from
' any error after the handler was set. Both close the file, turn off programming and write
' defaults.
err_open:           ' error Comm Port has 0 Value so fix it and try again

                    cmdProgRadio.Enabled = False

                    FileClose(filenum)
                    FixRCPSfile(sender)

                End If

                ' The saved port is selected only when FindPorts found it; otherwise the first
                ' list entry is selected.
                If AvComPorts(CurrComPort) > 0 Then
                    sender.Text = "COM " & CurrComPort
                Else
                    sender.SelectedIndex = 0
                End If

            Else
                FixRCPSfile(sender)

                cmdProgRadio.Enabled = False

            End If

            FileClose(filenum)

            ' TempIniData is given IniData as it stands after loading or rebuilding.
            TempIniData = IniData

            Me.Refresh()

            Return errFlag


        Else

            ' Without any port, the placeholder is added and the ini file is not touched.
            sender.Items.Add("No Comport Available")
            sender.SelectedIndex = 0

            Return errFlag

        End If

    End Function

    ''' <summary>
    ''' Writes a default settings record to rcps.ini and loads the same defaults into the form's
    ''' fields. The port comes from the first entry of the list in sender.
    ''' </summary>
    Public Sub FixRCPSfile(ByVal sender As Object)

        Dim filenum As Integer

        ' Takes the text after "COM ", e.g. "COM 3" gives 3 and "COM 12" gives 12.
        CurrComPort = Mid(sender.Items.Item(0), 5)
        ' Defaults used whenever the file is missing or unreadable, including a speed of 38400.
        CurrFingerCode = "ATE"
        ModelName = "DTXHPNXDN-X60"
        ComSpeed = 38400
        iniCfg1 = 0
        iniCfg2 = 0

        '########################   Fix 'INI' file     ##################################################

        filenum = FreeFile() '    obtain next file number
        ' Binary mode with FilePut writes the record from the start of the file, in the same
        ' layout OpenINI reads with FileGet.
        FileOpen(filenum, MyPath & "\rcps.ini", OpenMode.Binary)

        ' define information before writing to file
        IniData.CurrComPort = CurrComPort
        IniData.CurrFingerCode = CurrFingerCode
        IniData.ModelName = ModelName
        IniData.ComSpeed = ComSpeed
        IniData.iniCfg1 = iniCfg1
        IniData.iniCfg2 = iniCfg2

        FilePut(filenum, IniData)

        FileClose(filenum)  ' close file number

    End Sub

    ''' <summary>
    ''' Makes the audio settings group boxes visible.
    ''' </summary>
    Private Sub TrimAudio()

        gbTXPreEmphasis.Visible = True
        gbRXDeEmphasis.Visible = True
        gbCDLogicLvl.Visible = True
        gbSQEnabled.Visible = True
        gbTXGN.Visible = True
        gbRXGN.Visible = True
        gbHiSq.Visible = True
        gbLoSqSet.Visible = True


    End Sub
    ''' <summary>
    ''' Opens the configuration dialog modally, so the main form waits until it is closed.
    ''' </summary>
    Private Sub cmdProgCfg_Click(sender As Object, e As EventArgs) Handles cmdProgCfg.Click

        diaProgCfg.ShowDialog()

    End Sub

    ''' <summary>
    ''' Tests a port by trying to open it with the form's SerialPort1. SerialPort1 keeps the last
    ''' name tried, so this must not run while that port is in use elsewhere.
    ''' </summary>
    Public Function IsComPortAvailable(portNum As Integer) As Boolean
        Dim userr As Boolean = False

        ' A failed Open is skipped by this handler, so IsOpen stays False and the function returns
        ' False instead of raising.
        On Error Resume Next

        Dim filenum As Integer = FreeFile() '    obtain next file number
        ' Set the port's settings
        SerialPort1.PortName = "COM" + CStr(portNum)
        SerialPort1.Open()

        If SerialPort1.IsOpen Then userr = True
        ' The port is closed at once, so probing leaves no port held open.
        SerialPort1.Close()

        Return userr

    End Function

End Class
