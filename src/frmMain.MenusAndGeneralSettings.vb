' Handles the main form's menu actions and settings controls, which push single configuration
' changes to a connected device over a serial command channel. The radio-button handlers turn the
' selection into shared fields. They then either rebuild and send two flag bytes through
' ProgEEFLAG, or send a short LED, baud or timeout command directly, and they OR a bit into
' ChangesMade (1 for flags, 2 for LEDs, 4 for the TX timeout). Each handler returns at once while
' Reading is set, so setting controls from code sends nothing. A baud change runs in a fixed
' order: send the new index at the old speed, switch SerialPort1, run CommitROM, then store the
' speed in rcps.ini.
Option Strict Off
Option Explicit On

Imports System.IO


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Menus"
    ''' <summary>
    ''' Appends one timestamped block of usage counters to a CSV file the user picks, and writes
    ''' nothing if the dialog is cancelled. The suggested name puts the serial number label into the
    ''' file name under the application folder, so a serial of "1234" gives usage1234.csv and each
    ''' unit collects its own history.
    ''' </summary>
    Private Sub SaveUsgData()
        Dim fnum As Integer = FreeFile()
        Dim Usg_file As SaveFileDialog = New SaveFileDialog()
        Me.Refresh()
        Usg_file.FileName = My.Application.Info.DirectoryPath & "\usage" & lblSN2.Text & ".csv"
        Usg_file.Filter = "Comma Separated Value (*.csv)|*.csv"
        Usg_file.FilterIndex = 2
        Usg_file.RestoreDirectory = True
        ' The overwrite prompt is off because an existing file is appended to rather than
        ' replaced.
        Usg_file.OverwritePrompt = False
        If Usg_file.ShowDialog() = DialogResult.OK Then
            ' An existing file gets a blank line first so that successive snapshots stay apart.
            ' Both branches open in Append mode, which creates the file when it is missing.
            If IO.File.Exists(Usg_file.FileName) Then
                FileOpen(fnum, Usg_file.FileName, OpenMode.Append)
                PrintLine(fnum, "")
            Else
                FileOpen(fnum, Usg_file.FileName, OpenMode.Append)
            End If

            ' The first row holds the date and the time as two comma-separated fields, formatted
            ' by CStr under the current culture.
            PrintLine(fnum, CStr(Today) + "," + CStr(TimeOfDay))
            PrintLine(fnum, "MODEL: " & lblModel2.Text)
            PrintLine(fnum, "SERIAL NUMBER: " & lblSN2.Text)
            ' Each later row pairs a label from the "2" set with its partner, giving two CSV
            ' columns per counter. A comma inside a label's text would produce an extra column.
            PrintLine(fnum, lblRadioOnTime2.Text + "," + lblRadioOnTime.Text)
            PrintLine(fnum, lblTotal_TX_Time2.Text + "," + lblTotal_TX_Time.Text)
            PrintLine(fnum, lblNumofPTTs2.Text + "," + lblNumofPTTs.Text)
            PrintLine(fnum, lblMaxTemp2.Text + "," + lblMaxTemp.Text)
            PrintLine(fnum, lblMinTemp2.Text + "," + lblMinTemp.Text)
            PrintLine(fnum, lblTimeOver752.Text + "," + lblTimeOver75.Text)
            PrintLine(fnum, lblTimeOverFBTemp2.Text + "," + lblTimeOverFBTemp.Text)
            PrintLine(fnum, lblTOT_Act2.Text + "," + lblTOT_Act.Text)
            PrintLine(fnum, lblRXSynthOOL2.Text + "," + lblRXSynthOOL.Text)
            PrintLine(fnum, lblTXSynthOOL2.Text + "," + lblTXSynthOOL.Text)
            FileClose(fnum)
        End If
    End Sub
    ''' <summary>
    ''' Passes straight to PrintReport.PrintRadioData; nothing from this form is handed over.
    ''' </summary>
    Private Sub PrintToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Print.Click
        PrintReport.PrintRadioData()
    End Sub
#End Region

#Region "Tuning"
    ''' <summary>
    ''' Shared Leave handler for the tuning text boxes. If a box's text no longer matches OldValue
    ''' it is put back to OldValue, so an edit survives leaving only when OldValue has been updated
    ''' to match it. Centring is reapplied after any replacement.
    ''' </summary>
    Private Sub rtb_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbRX_RAN_1.Leave, rtbRX_RAN_2.Leave, rtbRX_RAN_3.Leave, rtbRX_RAN_4.Leave, rtbTX_RAN_1.Leave, rtbTX_RAN_2.Leave, rtbTX_RAN_3.Leave, rtbTX_RAN_4.Leave, rtbRX_Group_1.Leave, rtbRX_Group_2.Leave, rtbRX_Group_3.Leave, rtbRX_Group_4.Leave, rtbKeyTag.Leave, rtbDestID_4.Leave, rtbDestID_3.Leave, rtbDestID_2.Leave, rtbDestID_1.Leave, rtbTXFreq.Leave
        ' sender is Object and is late-bound under Option Strict Off, so every handled control
        ' must expose Text and SelectionAlignment.
        If Not (OldValue = sender.Text) Then
            sender.Text = OldValue
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Rebuilds both flag bytes from the Boolean settings and writes them to the device, returning
    ''' True only when the write succeeds. In EEFlag1_0, bit 0x01 is RNET_Enabled, 0x02 and 0x04 are
    ''' the two pre-amp disables, and 0x10 is RXDef_En. In EEFlag1_1, 0x01 is TX_PreEmph_En, 0x02
    ''' RX_SQ_En, 0x08 CarDetPolOut and 0x10 PTT_Pol. For example, RNET_Enabled and RXDef_En on with
    ''' the pre-amp disables off gives EEFlag1_0 = &amp;H11.
    ''' </summary>
    Private Function ProgEEFLAG() As Boolean
        Dim Status As Boolean = False
        Me.Cursor = Cursors.WaitCursor
        ' Each byte starts from 0, so it reflects only the current fields and any bit not listed
        ' here is sent as zero.
        EEFlag1_0 = 0
        If RNET_Enabled Then
            EEFlag1_0 = (EEFlag1_0 Or &H1s)
        End If
        If NXDN_Mic_PreAmp_Disable Then
            EEFlag1_0 = (EEFlag1_0 Or &H2s)
        End If
        If Analog_Mic_PreAmp_Disable Then
            EEFlag1_0 = (EEFlag1_0 Or &H4s)
        End If
        If RXDef_En Then
            EEFlag1_0 = (EEFlag1_0 Or &H10s)
        End If
        EEFlag1_1 = 0
        If TX_PreEmph_En Then
            EEFlag1_1 = (EEFlag1_1 Or &H1s)
        End If
        If RX_SQ_En Then
            EEFlag1_1 = (EEFlag1_1 Or &H2s)
        End If
        If CarDetPolOut Then
            EEFlag1_1 = (EEFlag1_1 Or &H8s)
        End If
        If PTT_Pol Then
            EEFlag1_1 = (EEFlag1_1 Or &H10s)
        End If

        Echo = Echo

        ' With Init set, both bytes go in one "*02" command at Com_StROMFlags. Otherwise each byte
        ' is written to its own address: the first at Com_StROMFlags and the second at
        ' Com_StROMFlags + 1. For example, EEFlag1_0 = &H11 is sent as "*02", the address field,
        ' "11" and a carriage return.
        If Init Then
            If Comm.SendCmd("*02" & formattedHexint(Com_StROMFlags, 4) & formattedHex(EEFlag1_0, 2) & formattedHex(EEFlag1_1, 2) & Chr(13), 2, 1) Then GoTo done Else GoTo err
        Else
            If Comm.SendCmd("*02" & formattedHexint(Com_StROMFlags, 4) & formattedHex(EEFlag1_0, 2) & Chr(13), 11, 5) Then
                ' The pause, lengthened by ProgramWait, separates the two writes. The second write
                ' gets one retry after 500 ms before it counts as a failure.
                System.Threading.Thread.Sleep(100 + ProgramWait)
                If Comm.SendCmd("*02" & formattedHexint(Com_StROMFlags + 1, 4) & formattedHex(EEFlag1_1, 2) & Chr(13), 11, 5) = False Then
                    System.Threading.Thread.Sleep(500)
                    If Comm.SendCmd("*02" & formattedHexint(Com_StROMFlags + 1, 4) & formattedHex(EEFlag1_1, 2) & Chr(13), 11, 5) = False Then
                        GoTo err
                    End If
                End If
            Else
                GoTo err
            End If
        End If


' On success, bit 1 of ChangesMade is set and True is returned before the err label is reached, so
' the error box is not shown.
done:
        Status = True
        Me.Cursor = Cursors.Default
        ChangesMade = (ChangesMade Or &H1)
        Return Status
' Every failed send ends here. Status is still False, so the caller sees the failure after the
' message.
err:
        MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Me.Cursor = Cursors.Default
        Return Status
    End Function

    ''' <summary>
    ''' Each pair of radio handlers sets one flag field and resends both bytes. Only the button that
    ''' becomes checked acts, so the partner's unchecking event does nothing. De-emphasis sets
    ''' RXDef_En to False and flat sets it to True.
    ''' </summary>
    Private Sub rbRXDE_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRXDE.CheckedChanged

        If Reading Then Exit Sub

        If rbRXDE.Checked Then
            RXDef_En = False
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbRXFlat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRXFlat.CheckedChanged

        If Reading Then Exit Sub

        If rbRXFlat.Checked Then
            RXDef_En = True
            ProgEEFLAG()
        End If
    End Sub

    ''' <summary>
    ''' The pre-emphasis button clears TX_PreEmph_En and the flat button sets it.
    ''' </summary>
    Private Sub rbTXPre_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTXPre.CheckedChanged

        If Reading Then Exit Sub

        If rbTXPre.Checked Then
            TX_PreEmph_En = False
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbTXFlat_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTXFlat.CheckedChanged

        If Reading Then Exit Sub

        If rbTXFlat.Checked Then
            TX_PreEmph_En = True
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbSQ_En_On_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSQ_En_On.CheckedChanged

        If Reading Then Exit Sub

        If rbSQ_En_On.Checked Then
            RX_SQ_En = True
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbSQ_En_Off_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSQ_En_Off.CheckedChanged

        If Reading Then Exit Sub

        If rbSQ_En_Off.Checked Then
            RX_SQ_En = False
            ProgEEFLAG()
        End If
    End Sub

    ''' <summary>
    ''' The "Hi" buttons clear CarDetPolOut and PTT_Pol, and the "Lo" buttons set them.
    ''' </summary>
    Private Sub rbCarDetHi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCarDetHi.CheckedChanged

        If Reading Then Exit Sub

        If rbCarDetHi.Checked Then
            CarDetPolOut = False
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbCarDetLo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCarDetLo.CheckedChanged

        If Reading Then Exit Sub

        If rbCarDetLo.Checked Then
            CarDetPolOut = True
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbPTT_Pol_Hi_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPTT_Pol_Hi.CheckedChanged

        If Reading Then Exit Sub

        If rbPTT_Pol_Hi.Checked Then
            PTT_Pol = False
            ProgEEFLAG()
        End If
    End Sub

    Private Sub rbPTT_Pol_Lo_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPTT_Pol_Lo.CheckedChanged

        If Reading Then Exit Sub

        If rbPTT_Pol_Lo.Checked Then
            PTT_Pol = True
            ProgEEFLAG()
        End If
    End Sub

    ''' <summary>
    ''' Each green LED button sends "*42" plus the digit it stores in GreenLedCntl: 0 for rbGrOFF, 1
    ''' rbPowerOn, 2 rbCarDet, 3 rbRXSynthLock, 4 rbRXData. Bit 2 of ChangesMade is set even when
    ''' the send fails.
    ''' </summary>
    Private Sub rbGrOFF_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbGrOFF.CheckedChanged

        If Reading Then Exit Sub

        If rbGrOFF.Checked Then
            GreenLedCntl = 0
            gbRedLed.Enabled = True
            If Not Comm.SendCmd("*420" & Chr(13), 1, 1) Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = (ChangesMade Or &H2)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rbPowerOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbPowerOn.CheckedChanged

        If Reading Then Exit Sub

        If rbPowerOn.Checked Then
            GreenLedCntl = 1
            ' Power-on mode forces the red LED off before it disables that group. Because Reading
            ' is False, checking the button runs rbRdOff_CheckedChanged, which sends "*410" ahead
            ' of this handler's "*421".
            rbRdOff.Checked = True
            gbRedLed.Enabled = False
            If Not Comm.SendCmd("*421" & Chr(13), 1, 1) Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = (ChangesMade Or &H2)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rbCarDet_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbCarDet.CheckedChanged

        If Reading Then Exit Sub

        If rbCarDet.Checked Then
            GreenLedCntl = 2
            ' Every green mode except power-on enables the red LED group again.
            gbRedLed.Enabled = True
            If Not Comm.SendCmd("*422" & Chr(13), 1, 1) Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = (ChangesMade Or &H2)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rbRXSynthLock_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRXSynthLock.CheckedChanged

        If Reading Then Exit Sub

        If rbRXSynthLock.Checked Then
            GreenLedCntl = 3
            gbRedLed.Enabled = True
            If Not Comm.SendCmd("*423" & Chr(13), 1, 1) Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = (ChangesMade Or &H2)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rbRXData_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRXData.CheckedChanged

        If Reading Then Exit Sub

        If rbRXData.Checked Then
            GreenLedCntl = 4
            gbRedLed.Enabled = True
            If Not Comm.SendCmd("*424" & Chr(13), 1, 1) Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = (ChangesMade Or &H2)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The red LED buttons send "*41" plus RedLedCntl: 0 for rbRdOff and 1 for rbTX.
    ''' </summary>
    Private Sub rbRdOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbRdOff.CheckedChanged

        If Reading Then Exit Sub

        If rbRdOff.Checked Then
            RedLedCntl = 0
            If Not Comm.SendCmd("*410" & Chr(13), 1, 1) Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = (ChangesMade Or &H2)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rbTX_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTX.CheckedChanged

        If Reading Then Exit Sub

        If rbTX.Checked Then
            RedLedCntl = 1
            If Not Comm.SendCmd("*411" & Chr(13), 1, 1) Then
                MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
            End If
            ChangesMade = (ChangesMade Or &H2)
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Puts the chosen speed into IniData and writes that record in binary to rcps.ini in MyPath.
    ''' sender.Text must convert to an integer, such as "9600"; other text throws
    ''' InvalidCastException.
    ''' </summary>
    Private Sub SaveBaudRate(ByVal sender As System.Object)
        Me.Cursor = Cursors.WaitCursor
        Dim FileNum As Integer
        Me.Cursor = Cursors.WaitCursor
        ComSpeed = CType(sender.Text, Int32)
        IniData.ComSpeed = CType(ComSpeed, Integer)
        FileNum = FreeFile()
        FileOpen(FileNum, MyPath & "\rcps.ini", OpenMode.Binary)
        ' FilePut without a record number writes at the current position, which is the start of
        ' the freshly opened file.
        FilePut(FileNum, IniData)
        FileClose(FileNum)
        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Baud indexes run 0 = 38400, 1 = 19200, 2 = 9600, 3 = 4800 and 4 = 2400. The same index is
    ''' the byte written to Com_Ram_modem_baud_rate and the key of the Select Case used to roll
    ''' back.
    ''' </summary>
    Private Sub rbUart38400_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUart38400.CheckedChanged

        If Reading Then Exit Sub

        If rbUart38400.Checked Then
            Dim Response As Integer
            Response = MsgBox("This will change the baud rate that the PC communicates with the modem. It will also update any programming changed since the last time the modem was read. Do you wish to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Modem Protocol")
            ' Reading is raised so that re-checking the previous button does not re-enter these
            ' handlers and prompt again.
            ' The new baud index is sent while the port is still at the old speed, because the
            ' modem can only understand it there; a modem that does not take it gets the previous
            ' button back, as No does. The port is switched only afterwards, so CommitROM runs at
            ' the new speed.
            If Response = MsgBoxResult.No OrElse Not Comm.SendCmd("*02" & formattedHexint(Com_Ram_modem_baud_rate, 4) & formattedHex(0, 2) & Chr(13), 10, 2) Then
                Me.Cursor = Cursors.Default
                If Response <> MsgBoxResult.No Then MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                'reset baud rate back to previus setting
                Reading = True
                ' ModemBaudRate still holds the last accepted index, so checking its button
                ' restores the previous choice. An index outside 0–4 leaves no button checked.
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case 0 : rbUart38400.Checked = True
                    Case 1 : rbUart19200.Checked = True
                    Case 2 : rbUart9600.Checked = True
                    Case 3 : rbUart4800.Checked = True
                    Case 4 : rbUart2400.Checked = True
                End Select
                Reading = False
            Else
                ' The accepted index is stored before the port switches, so any later rollback
                ' returns to this speed.
                RadioData.ModemPrefs.ModemBaudRate = 0
                Me.Cursor = Cursors.WaitCursor
                ' ComSpeed is read from the button caption, so each caption must be exactly its
                ' numeric rate.
                ComSpeed = CType(sender.Text, Int32)
                SerialPort1.BaudRate = ComSpeed
                CommitROM()
                Me.Cursor = Cursors.Default
                SaveBaudRate(sender)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Follows the same order as rbUart38400_CheckedChanged with index 1; the five baud handlers
    ''' differ only in the index byte they send and store.
    ''' </summary>
    Private Sub rbUart19200_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUart19200.CheckedChanged
        If Reading Then Exit Sub

        If rbUart19200.Checked Then
            Dim Response As Integer
            Response = MsgBox("This will change the baud rate that the PC communicates with the modem. It will also update any programming changed since the last time the modem was read. Do you wish to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Modem Protocol")
            If Response = MsgBoxResult.No OrElse Not Comm.SendCmd("*02" & formattedHexint(Com_Ram_modem_baud_rate, 4) & formattedHex(1, 2) & Chr(13), 10, 2) Then
                Me.Cursor = Cursors.Default
                If Response <> MsgBoxResult.No Then MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                'reset baud rate back to previus setting
                Reading = True
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case 0 : rbUart38400.Checked = True
                    Case 1 : rbUart19200.Checked = True
                    Case 2 : rbUart9600.Checked = True
                    Case 3 : rbUart4800.Checked = True
                    Case 4 : rbUart2400.Checked = True
                End Select
                Reading = False
            Else
                RadioData.ModemPrefs.ModemBaudRate = 1
                Me.Cursor = Cursors.WaitCursor
                ComSpeed = CType(sender.Text, Int32)
                SerialPort1.BaudRate = ComSpeed
                CommitROM()
                Me.Cursor = Cursors.Default
                SaveBaudRate(sender)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same order, with index 2 for 9600.
    ''' </summary>
    Private Sub rbUart9600_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUart9600.CheckedChanged
        If Reading Then Exit Sub

        If rbUart9600.Checked Then
            Dim Response As Integer
            Response = MsgBox("This will change the baud rate that the PC communicates with the modem. It will also update any programming changed since the last time the modem was read. Do you wish to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Modem Protocol")
            If Response = MsgBoxResult.No OrElse Not Comm.SendCmd("*02" & formattedHexint(Com_Ram_modem_baud_rate, 4) & formattedHex(2, 2) & Chr(13), 10, 2) Then
                Me.Cursor = Cursors.Default
                If Response <> MsgBoxResult.No Then MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                'reset baud rate back to previus setting
                Reading = True
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case 0 : rbUart38400.Checked = True
                    Case 1 : rbUart19200.Checked = True
                    Case 2 : rbUart9600.Checked = True
                    Case 3 : rbUart4800.Checked = True
                    Case 4 : rbUart2400.Checked = True
                End Select
                Reading = False
            Else
                RadioData.ModemPrefs.ModemBaudRate = 2
                Me.Cursor = Cursors.WaitCursor
                ComSpeed = CType(sender.Text, Int32)
                SerialPort1.BaudRate = ComSpeed
                CommitROM()
                Me.Cursor = Cursors.Default
                SaveBaudRate(sender)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same order, with index 3 for 4800.
    ''' </summary>
    Private Sub rbUart4800_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUart4800.CheckedChanged
        If Reading Then Exit Sub

        If rbUart4800.Checked Then
            Dim Response As Integer
            Response = MsgBox("This will change the baud rate that the PC communicates with the modem. It will also update any programming changed since the last time the modem was read. Do you wish to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Modem Protocol")
            If Response = MsgBoxResult.No OrElse Not Comm.SendCmd("*02" & formattedHexint(Com_Ram_modem_baud_rate, 4) & formattedHex(3, 2) & Chr(13), 10, 2) Then
                Me.Cursor = Cursors.Default
                If Response <> MsgBoxResult.No Then MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                'reset baud rate back to previus setting
                Reading = True
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case 0 : rbUart38400.Checked = True
                    Case 1 : rbUart19200.Checked = True
                    Case 2 : rbUart9600.Checked = True
                    Case 3 : rbUart4800.Checked = True
                    Case 4 : rbUart2400.Checked = True
                End Select
                Reading = False
            Else
                RadioData.ModemPrefs.ModemBaudRate = 3
                Me.Cursor = Cursors.WaitCursor
                ComSpeed = CType(sender.Text, Int32)
                SerialPort1.BaudRate = ComSpeed
                CommitROM()
                Me.Cursor = Cursors.Default
                SaveBaudRate(sender)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Same order, with index 4 for 2400.
    ''' </summary>
    Private Sub rbUart2400_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbUart2400.CheckedChanged
        If Reading Then Exit Sub

        If rbUart2400.Checked Then
            Dim Response As Integer
            Response = MsgBox("This will change the baud rate that the PC communicates with the modem. It will also update any programming changed since the last time the modem was read. Do you wish to continue?", MsgBoxStyle.Question Or MsgBoxStyle.YesNo, "Modem Protocol")
            If Response = MsgBoxResult.No OrElse Not Comm.SendCmd("*02" & formattedHexint(Com_Ram_modem_baud_rate, 4) & formattedHex(4, 2) & Chr(13), 10, 2) Then
                Me.Cursor = Cursors.Default
                If Response <> MsgBoxResult.No Then MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
                'reset baud rate back to previus setting
                Reading = True
                Select Case RadioData.ModemPrefs.ModemBaudRate
                    Case 0 : rbUart38400.Checked = True
                    Case 1 : rbUart19200.Checked = True
                    Case 2 : rbUart9600.Checked = True
                    Case 3 : rbUart4800.Checked = True
                    Case 4 : rbUart2400.Checked = True
                End Select
                Reading = False
            Else
                RadioData.ModemPrefs.ModemBaudRate = 4
                Me.Cursor = Cursors.WaitCursor
                ComSpeed = CType(sender.Text, Int32)
                SerialPort1.BaudRate = ComSpeed
                CommitROM()
                Me.Cursor = Cursors.Default
                SaveBaudRate(sender)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Turning the timer off clears the box, sets TX_TimeOut to zero and writes two zero bytes at
    ''' Com_EETXTOUT. The box is disabled and the form repainted before the serial wait, so the
    ''' change shows at once, and bit 4 of ChangesMade is set.
    ''' </summary>
    Private Sub rbTXTimerOff_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTXTimerOff.CheckedChanged

        If Reading Then Exit Sub

        If rbTXTimerOff.Checked Then
            rtbTXTimeOut.Text = ""
            TX_TimeOut = 0
            rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center

            rtbTXTimeOut.Enabled = False
            Me.Refresh()

            Me.Cursor = Cursors.WaitCursor
            Comm.SendCmd("*02" & formattedHexint(Com_EETXTOUT, 4) & "0000" & Chr(13), 1, 1)
            Me.Cursor = Cursors.Default
            ChangesMade = (ChangesMade Or 4)
        End If
    End Sub

    Private Sub rbTXTimerOn_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbTXTimerOn.CheckedChanged
        If Reading Then Exit Sub

        If rbTXTimerOn.Checked Then
            ' A zero value is what switching off stores, so turning the timer on with nothing
            ' stored defaults to 255, the largest one-byte value. Otherwise the previous nonzero
            ' value comes back.
            If TX_TimeOut = 0 Then
                rtbTXTimeOut.Text = "255"
                TX_TimeOut = 255
            Else
                rtbTXTimeOut.Text = CStr(TX_TimeOut)
            End If
            rtbTXTimeOut.SelectionAlignment = HorizontalAlignment.Center

            rtbTXTimeOut.Enabled = True
            Me.Cursor = Cursors.WaitCursor
            ' CByte limits the text to 0–255, so "255" is sent as data "FF" followed by "00". Text
            ' above 255 throws OverflowException.
            Comm.SendCmd("*02" & formattedHexint(Com_EETXTOUT, 4) & formattedHex(CByte(rtbTXTimeOut.Text), 2) & "00" & Chr(13), 1, 1)
            Me.Cursor = Cursors.Default
            ChangesMade = (ChangesMade Or 4)
        End If
    End Sub

    ''' <summary>
    ''' Records the text and MaxLength on entry, so later handlers can compare against the starting
    ''' value or restore it.
    ''' </summary>
    Private Sub rtbTXTimeOut_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbTXTimeOut.Enter
        OldValue = sender.Text
        MyLength = sender.MaxLength
        OldValue = sender.Text
    End Sub

#End Region

End Class
