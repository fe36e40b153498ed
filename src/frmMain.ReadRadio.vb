' Reads a radio's memory image over the serial port, decodes it into RadioData and fills the main
' form from it, and saves or opens that image as a .cfg text file. A radio read and the
' display-only file open both end in the same two calls: Plus_InBuftoRadioData on Globals.inBuf,
' then LoadMainFormData_Plus, which calls the per-page loaders and, when debugEn is set,
' Load_Debug. Saving goes the other way: RadioDataToOutbuf encodes RadioData into outBuf, and
' SaveCFG writes bytes 0 to 9216 as hex. The shared flags Reading and LoadingFormData are set
' while data is decoded and loaded. tcMainIndex holds the last entered tab, so the tab handler can
' undo alignment settings when that tab is left.
Option Strict Off
Option Explicit On

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Connects to the radio and reads it. It opens the port at Globals.ComSpeed, sends "$" and
    ''' collects whatever reply has arrived. If the accumulated echo contains "OK", Reset is called
    ''' before ReadRadio. On success the menus are shown and the splash panel is hidden. On failure
    ''' the port is closed and any error from Close is ignored.
    ''' </summary>
    Private Sub cmdProgRadio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdProgRadio.Click

        If comavail = True Then

            ' The port must be configured and opened at the saved speed before anything is written
            ' to it.
            SetSerialPort(Globals.ComSpeed)

            SerialPort1.Write("$")
            ' The radio gets 20 ms to answer. BytesToRead is sampled only once, so bytes that
            ' arrive later are not read by this handler.
            System.Threading.Thread.Sleep(20)
            Dim bytestoread As Byte = CByte(SerialPort1.BytesToRead)


            If bytestoread > 0 Then


                ' Dim x(n) gives indices 0 to n, one more than the bytes read; only those bytes
                ' are added.
                Dim outbuf1(bytestoread) As Byte
                SerialPort1.Read(outbuf1, 0, bytestoread)


                For i As Integer = 0 To bytestoread - 1
                    ' Each received byte is appended to Globals.Echo as one character. The OK test
                    ' below searches all of Echo, not only the bytes read just now.
                    Globals.Echo = Globals.Echo & Chr(outbuf1(i))
                Next

                ' InStr returns the 1-based position of "OK", or 0 if it is absent. With Option
                ' Strict Off, any nonzero position counts as True.
                If InStr(Globals.Echo, "OK") Then
                    Reset()
                End If

            End If


            ' ReadRadio returns False only when the model query fails. A failed ListenForAllData
            ' still returns True, so the splash panel is hidden even then.
            If ReadRadio() Then
                MenuStrip1.Visible = True
                panSplash.Visible = False
                TableLayoutPanel2.BringToFront()
                Splash = False
            Else
                If SerialPort1.IsOpen Then

                    Try
                        SerialPort1.Close()
                    Catch ex As Exception

                    Finally

                    End Try

                End If
            End If

        Else
            MsgBox("Comport is not detected!", MsgBoxStyle.Critical + MsgBoxStyle.OkOnly, "No Comport!")
        End If


    End Sub

    ''' <summary>
    ''' Reads the whole radio. It pings the modem, stops transmitting, forces the common channel,
    ''' shows the progress panel and asks for the model. Then it receives the full memory image into
    ''' Globals.inBuf, decodes it into RadioData and loads the form from it. Reading and
    ''' LoadingFormData are cleared again on both exit paths, so the flags cover only the read
    ''' itself.
    ''' </summary>
    Private Function ReadRadio() As Boolean

        LoadingFormData = True
        Dim Status As String
        ReadRadio = False
        Reading = True
        PingRadioModem()
        If cmdTX_RX.Text = "Transmitting" Then
            'Call the cmdTX_RX_Click to simulate a button click in the main form
            'which will open the status display.
            Dim eventSender As Object = New Object
            Dim eventArgs As System.EventArgs = New System.EventArgs
            cmdTX_RX_Click(eventSender, eventArgs)
        End If
        Me.Cursor = Cursors.WaitCursor


        'If the operation is not changing channels, force to common


        If cmbSelectChan.SelectedIndex <> 4 And cmbSelectChan.SelectedIndex > 0 Then
            cmbSelectChan.SelectedIndex = 4
            Globals.LastChannel = 4

            'Disable When Com Channel is Selected

            gbAALBE.Enabled = False
            gbAAUBE.Enabled = False
            pnlDevBal.Enabled = True

        End If

        ' The progress bar and status panel are reset and repainted before the blocking serial
        ' calls. The form cannot repaint itself again until this method returns.
        ProgressBar1.Value = 0

        gbStatus.BringToFront()
        ProgressBar1.Visible = True
        gbStatus.Visible = True
        gbStatus.Refresh()



        Dim ModelNum As Byte
        Dim RevNum As Single

        Status = ""

        lblProg.Text = "Reading Radio"
        ' Repaints now, so "Reading Radio" is visible during the wait.
        Refresh()

        ' If the radio does not answer the model query, the status panel is hidden and the cursor,
        ' Reading and LoadingFormData are restored. The function then exits with its result still
        ' False.
        If ListenForModel(ModelNum, Status, RevNum, Globals.MemMapId) = False Then
            Beep()
            MsgBox("Radio is not detected or radio is busy! " & _
                   "Try cycling the power on the radio, " & _
                   "wait for the green LED to to go out, and try again. ", _
                   MsgBoxStyle.Critical, "No Radio!")

            gbStatus.SendToBack()
            gbStatus.Visible = False

            Me.Cursor = System.Windows.Forms.Cursors.Default
            Reading = False
            LoadingFormData = False
            Exit Function
        End If

        ' A quarter of the bar is filled once the model is known. It jumps to 100 only if the full
        ' image arrives.
        ProgressBar1.Value = 25
        ProgressBar1.Refresh()

        If ListenForAllData() Then


            ' The decoding must come first, because LoadMainFormData_Plus reads only RadioData and
            ' never reads inBuf directly.
            Plus_InBuftoRadioData(RadioData, Globals.inBuf)

            LoadMainFormData_Plus()

            ProgressBar1.Value = 100
            ProgressBar1.Refresh()


        End If


        ReadRadio = True

        gbStatus.SendToBack()
        gbStatus.Visible = False

        Me.Cursor = System.Windows.Forms.Cursors.Default
        Reading = False

        ' A freshly read image starts with no pending changes, even though filling the controls
        ' may have triggered change handlers.
        Globals.ChangesMade = 0
        LoadingFormData = False

    End Function

    ''' <summary>
    ''' Same sequence as the Read Radio menu item: Reset, read, then return to the first tab if
    ''' another tab was showing.
    ''' </summary>
    Private Sub cmdReadRadio_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles cmdReadRadio.Click

        Refresh()
        Reset()
        ReadRadio()
        If tcMainIndex <> 0 Then
            tcMain.SelectedIndex = 0
        End If

    End Sub

    ''' <summary>
    ''' Toggles terminal mode, using the menu item's Checked state to tell which way to go. Entering
    ''' hides the tab control, disables read, clone and file actions and starts Timer1. Leaving
    ''' reverses this and stops Timer1 first.
    ''' </summary>
    Private Sub TerminalModeToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles TerminalModeToolStripMenuItem.Click

        Refresh()

        ' Checked means terminal mode is on now, so this branch leaves it.
        If TerminalModeToolStripMenuItem.Checked Then
            Timer1.Stop()

            ' Enable Read and Program Selection on toolbar
            cmdClone.Enabled = True
            cmdReadRadio.Enabled = True

            ' Reset menu bars after terminal mode
            ' pull up frames and menu by edit mode
            gbterminal.Visible = False
            tcMain.Visible = True
            TerminalModeToolStripMenuItem.Checked = False

            ReadRadioToolStripMenuItem.Enabled = True
            UpgradeFirmwareToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = True
            OpenFile.Enabled = True
            SaveFile.Enabled = True
            Print.Enabled = True

        Else

            cmdClone.Enabled = False
            cmdReadRadio.Enabled = False

            tcMain.Visible = False
            gbterminal.Visible = True
            TerminalModeToolStripMenuItem.Checked = True

            ReadRadioToolStripMenuItem.Enabled = False
            ProgramRadioToolStripMenuItem.Enabled = False
            UpgradeFirmwareToolStripMenuItem.Enabled = True
            EditToolStripMenuItem.Enabled = False
            OpenFile.Enabled = False
            SaveFile.Enabled = False
            Print.Enabled = False
            ' The timer is started only after the terminal panel is visible. Focus goes to the
            ' text box so that keystrokes go straight to rtbTerminal_KeyPress.
            Timer1.Start()
            rtbTerminal.Focus()

        End If

    End Sub


    ''' <summary>
    ''' Same sequence as cmdReadRadio_Click.
    ''' </summary>
    Private Sub ReadRadioToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles ReadRadioToolStripMenuItem.Click

        Refresh()
        Reset()
        ReadRadio()
        If tcMainIndex <> 0 Then
            tcMain.SelectedIndex = 0
        End If

    End Sub

    Private Sub OpenFileToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles OpenFile.Click

        ' Passes its own sender and arguments straight through to RestoreFromFile.
        RestoreFromFile(eventSender, eventArgs)

    End Sub

    Private Sub SaveFileToolStripMenuItem_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles SaveFile.Click
        ' EnableMenus runs here whether the save finished or was cancelled. SaveCFG's cancel path
        ' also calls it.
        SaveCFG()
        EnableMenus()


    End Sub

    ''' <summary>
    ''' Loads a .cfg file for viewing only. SetAddress_Plus runs first, then ReadEEFile. If
    ''' ReadEEFile returns True, outBuf is copied into inBuf and decoded by the same two calls a
    ''' radio read uses.
    ''' </summary>
    Private Sub tsmOpen4Disp_Click(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles Open4Disp.Click

        ' this will open a cfg file and display the variables, but not send them to the radio

        SetAddress_Plus()


        If ReadEEFile Then
            ' Copies the whole image (bytes 0 to 9216) of the file buffer into the receive buffer.
            ' That buffer is then decoded exactly as if it had been read from the radio.
            For i As Integer = 0 To 9216
                inBuf(i) = outBuf(i)
            Next i

            ' Reading is set around the decode and load, just as it is during a radio read.
            Reading = True
            Plus_InBuftoRadioData(RadioData, Globals.inBuf)
            LoadMainFormData_Plus()
            Reading = False
        End If
    End Sub

    ''' <summary>
    ''' Encodes RadioData into outBuf, asks for a file name and writes a text file. The file has the
    ''' header line "rrcp2", then a model line, then bytes 0 to 9216 of outBuf as two hex digits
    ''' each, with no separators. That is 9217 bytes, or 18434 characters.
    ''' </summary>
    Sub SaveCFG()

        Dim MyTextWriter As System.IO.StreamWriter
        Dim i As Integer

        Refresh()

        ' If encoding reports a problem, the user chooses between OK (save anyway) and Cancel.
        ' Cancel re-enables the menus and writes nothing.
        If Not CBool(RadioDataToOutbuf(RadioData, Globals.RadioType, Globals.ModelName, Globals.fwrev, Globals.MemMapId)) Then
            Beep()
            Dim output As String
            output = CType(MsgBox(SaveDataErrorCheck, _
                                   MsgBoxStyle.OkCancel, "Form System Error"), String)

            If output = vbCancel Then

                EnableMenus()
                Exit Sub
            End If


        End If

        Globals.SaveFileDialog1.Filter = "Radio Data Files (*.cfg)|*.cfg"
        Globals.SaveFileDialog1.FilterIndex = 1


        ' Folder fallback: if the save folder is empty, the open folder is used. If both are
        ' empty, both are set to the program's startup folder.
        If Globals.SaveFileDialog1.InitialDirectory = "" Then
            If Globals.OpenFileDialog1.InitialDirectory = "" Then
                Globals.SaveFileDialog1.InitialDirectory = Application.StartupPath
                Globals.OpenFileDialog1.InitialDirectory = Application.StartupPath
            Else
                Globals.SaveFileDialog1.InitialDirectory = Globals.OpenFileDialog1.InitialDirectory
            End If
        End If

        ' A previous file name is offered again only if it ends in "cfg", in any letter case. For
        ' example, "radio.txt" is cleared and "Radio.CFG" is kept.
        If UCase(Microsoft.VisualBasic.Right(Globals.SaveFileDialog1.FileName, 3)) <> "CFG" Then Globals.SaveFileDialog1.FileName = ""

        If Globals.SaveFileDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then

            ' Both dialogs remember the chosen folder, so the next open or save starts there.
            Globals.SaveFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(Globals.SaveFileDialog1.FileName)
            Globals.OpenFileDialog1.InitialDirectory = System.IO.Path.GetDirectoryName(Globals.SaveFileDialog1.FileName)


            Globals.FileName = Globals.SaveFileDialog1.FileName

            ' The second argument, False, means an existing file is overwritten instead of
            ' appended to.
            MyTextWriter = My.Computer.FileSystem.OpenTextFileWriter(Globals.FileName, False)
            ' Header
            MyTextWriter.WriteLine("rrcp2")
            ' Model Number
            MyTextWriter.WriteLine(Mid(Me.lblModel.Text, 8, 9))

            ' The range matches the one Open4Disp copies, so a saved file holds the whole image
            ' that file opening decodes.
            For i = 0 To 9216
                MyTextWriter.Write(formattedHexint(outBuf(i), 2))

            Next

            MyTextWriter.Close()

        End If

    End Sub

    ''' <summary>
    ''' Runs before the tab changes. tcMain.SelectedTab is the tab being entered and tcMainIndex is
    ''' the tab being left. Entering Alignment shows a one-time warning, selects the power-table
    ''' entries, reads the radio status and prepares the chosen alignment sub-tab. Leaving Alignment
    ''' restores the common channel and the test mode. Any other change only forces both channel
    ''' selectors to 4.
    ''' </summary>
    Private Sub tcMain_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcMain.Selecting

        Dim TestVal As Short = 0
        Dim Status As String = ""
        Dim Value As Integer
        Dim ReturnGGE As String

        Me.Cursor = Cursors.WaitCursor

        ' Stop Transmitting
        If cmdTX_RX.Text = "Transmitting" Then
            'Call the cmdTX_RX_Click to simulate a button click in the main form
            'which will open the status display.
            cmdTX_RX_Click(sender, e)
        End If

        ' Monitor stays disabled on every tab except Alignment.
        cmdMonitor.Enabled = False

        If tcMain.SelectedTab.Text = "Alignment" Then

            cmdMonitor.Enabled = True

            ' The warning is shown until it is accepted once. Cancel keeps alignwarn set, cancels
            ' the change of tab, and leaves tcMainIndex unchanged.
            If alignwarn = True Then
                Warnformtxt = "Warning! Changing the radio parameters from the factory preset" & Chr(13) & "defaults may reduce the radio's performance or render it inoperative."

                ReturnGGE = MsgBox(Warnformtxt, MsgBoxStyle.OkCancel, "Warning!")
                If ReturnGGE = vbCancel Then
                    ' Under Mono the tab strip is drawn again only when asked.
                    e.Cancel = True
                    tcMain.Invalidate()
                    Me.Cursor = Cursors.Default
                    Exit Sub
                End If

                alignwarn = False
            End If

            cmbPwrTblFreq.Enabled = True
            cmbPwrTblPwrLvl.Enabled = True

            ' LastFreq and LastPower are stored one below their combo indexes. For example,
            ' LastFreq 2 selects index 3. If an index is out of range, Load_PwrTbl fills the lists
            ' and the selection is tried again.
            Try
                cmbPwrTblFreq.SelectedIndex = LastFreq + 1
                cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1
            Catch ex As Exception
                Load_PwrTbl()
                cmbPwrTblFreq.SelectedIndex = LastFreq + 1
                cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1
            End Try

            ' ReadRadioStatus supplies TestVal, which is used below as a channel index, and the
            ' Status letter that chooses which deviation pair and command apply.
            ReadRadioStatus(TestVal, Status)
            Me.Cursor = Cursors.Default

            Select Case tcAlign.SelectedIndex
                Case 0
                    tcAlignIndex = 0
                    If LastChannel <> 4 Then
                        cmbSelectChan.SelectedIndex = 4
                        LastChannel = 4
                    End If

                    ' "N" loads the ADEVNL/ADEVNH pair into the sliders and sends *703. "A" loads
                    ' ADEVAL/ADEVAH and sends *701. Any other letter leaves the deviation controls
                    ' and protocol buttons as they are.
                    Select Case Status
                        Case "N"

                            Value = currAlignmentData.ADEVNL
                            hsADEVL.Value = Value
                            rtbADEVL.Text = Value.ToString
                            rtbADEVL.SelectionAlignment = HorizontalAlignment.Center
                            Value = currAlignmentData.ADEVNH
                            hsADEVH.Value = Value
                            rtbADEVH.Text = Value.ToString
                            rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

                            SendCmd("*703" & vbCr, 5, 7)

                            rbAnalogProt.Enabled = False
                            rb600HzModSetup.Enabled = True
                            rbNXDN_Prot.Enabled = True
                            rbSINE_GEN.Enabled = True

                            rbNXDN1031HzMode.Enabled = True
                            rbSINE_GEN.Enabled = True


                            rbNXDN_Prot.Checked = True


                        Case "A"

                            Value = currAlignmentData.ADEVAL
                            hsADEVL.Value = Value
                            rtbADEVL.Text = Value.ToString
                            rtbADEVL.SelectionAlignment = HorizontalAlignment.Center
                            Value = currAlignmentData.ADEVAH
                            hsADEVH.Value = Value
                            rtbADEVH.Text = Value.ToString
                            rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

                            SendCmd("*701" & vbCr, 5, 7)

                            rbAnalogProt.Enabled = True
                            rb600HzModSetup.Enabled = False
                            rbNXDN_Prot.Enabled = False
                            rbSINE_GEN.Enabled = True
                            rbNXDN1031HzMode.Enabled = False
                            rbSINE_GEN.Enabled = False

                            rbAnalogProt.Checked = True

                    End Select

                Case 1
                    tcAlignIndex = 1


                Case 2
                    ' Shows the text that starts five characters past "RX: " in channel TestVal's
                    ' list entry. If "RX: " is absent, InStr returns 0 and the text starts at
                    ' character 5.
                    rtbRX_AlignFreq.Text = Mid(cmbSelectChan.Items.Item(TestVal).ToString, InStr(cmbSelectChan.Items.Item(TestVal).ToString, "RX: ") + 5)
                    rtbRX_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
                    tcAlignIndex = 2


            End Select


        ElseIf tcMainIndex = 6 Then

            ' Runs when the tab being left has index 6 (Alignment) and the tab being entered is not Alignment.
            If tcAlignIndex = 1 Then

                ' Reset runs only when both power-table combos have moved away from the saved
                ' LastFreq+1 and LastPower+1.
                If cmbPwrTblFreq.SelectedIndex <> LastFreq + 1 And cmbPwrTblPwrLvl.SelectedIndex <> LastPower + 1 Then
                    Reset()
                    gbStatus.Visible = False
                    Me.Cursor = Cursors.Default
                End If

            ElseIf tcAlignIndex = 0 Or tcAlignIndex = 2 Then


                If cmbSelectChan.SelectedIndex <> 4 Then
                    cmbSelectChan.SelectedIndex = 4
                    Globals.LastChannel = 4
                    Me.Cursor = Cursors.Default

                End If

                If cmbSelectChan2.SelectedIndex <> 4 Then
                    cmbSelectChan2.SelectedIndex = 4
                    Globals.LastChannel = 4
                    Me.Cursor = Cursors.Default


                End If

                ' Skipped while a radio read is in progress. Otherwise *998 is sent, the status is
                ' read again, and the test pin mode is set from the bandwidth letter of channel
                ' TestVal.
                If Not Reading Then

                    SendCmd("*998" & vbCr, 12, 1)
                    ReadRadioStatus(TestVal, Status)

                    ' "S" or "N" gives 11 and "A" gives 3. Any other letter keeps the previous
                    ' TestPinMode before UpdateRamProtocol.
                    Select Case currAlignmentData.ChanBandWidth(TestVal, 0)
                        Case Asc("S"), Asc("N")
                            TestPinMode = 11 ' Digital
                        Case Asc("A")
                            TestPinMode = 3 ' Analog
                    End Select
                    UpdateRamProtocol()

                End If

            End If
        Else
            If cmbSelectChan.SelectedIndex <> 4 Then

                cmbSelectChan.SelectedIndex = 4
                Globals.LastChannel = 4

            End If
            If cmbSelectChan2.SelectedIndex <> 4 Then
                cmbSelectChan2.SelectedIndex = 4
                Globals.LastChannel = 4

            End If
        End If

        ' Saves the entered tab, so the next Selecting event knows which tab is being left.
        Globals.tcMainIndex = tcMain.SelectedIndex
        Me.Cursor = Cursors.Default


    End Sub

    ''' <summary>
    ''' Turns on every file, radio and edit menu item listed. Terminal mode disables some of these,
    ''' and SaveFileToolStripMenuItem_Click calls this after a save.
    ''' </summary>
    Public Sub EnableMenus()


        OpenFile.Enabled = True
        SaveFile.Enabled = True
        Print.Enabled = True

        ReadRadioToolStripMenuItem.Enabled = True
        ProgramRadioToolStripMenuItem.Enabled = True

        TerminalModeToolStripMenuItem.Enabled = True
        UpgradeFirmwareToolStripMenuItem.Enabled = True

        RadioPersonalityToolStripMenuItem.Enabled = True
        ProgramIDToolStripMenuItem.Enabled = True
        SelcallMenuItem.Enabled = True

        PTuneRadioToolStripMenuItem.Enabled = True

    End Sub
    ''' <summary>
    ''' Builds a hex dump in EEString from the hex text in Echo. Each of the 32 passes adds 32
    ''' bytes, read as eight groups of 8 hex characters starting at character address*2+1. The dump
    ''' covers addresses 0 to 1023. For example, the pass with address 32 starts at character 65 and
    ''' is labelled with address 32 as four hex digits.
    ''' </summary>
    Private Sub DumpEE()

        address = 0
        EEString = ""


        For i As Integer = 1 To 32
            ' address only ever takes multiples of 32, so every row starts with a new line and its
            ' address label.
            If address Mod 16 = 0 Then
                EEString = EEString & vbCr & formattedHexint(address, 4) & Space(2)


            Else
                EEString = EEString & Space(1)
            End If


            EEString = EEString & Mid(Echo, (address * 2) + 1, 8) & Space(1) & Mid(Echo, (address * 2) + 9, 8) & Space(1) & Mid(Echo, (address * 2) + 17, 8) & Space(1) & Mid(Echo, (address * 2) + 25, 8) & Space(1) & Mid(Echo, (address * 2) + 33, 8) & Space(1) & Mid(Echo, (address * 2) + 41, 8) & Space(1) & Mid(Echo, (address * 2) + 49, 8) & Space(1) & Mid(Echo, (address * 2) + 57, 8)



            address = address + 32

        Next


    End Sub



    Private Sub rtbTerminal_KeyPress(ByVal eventSender As Object, ByVal eventArgs As System.Windows.Forms.KeyPressEventArgs) Handles rtbTerminal.KeyPress

        ' Each keystroke is sent to the radio at once, as typed.
        SerialPort1.Write(eventArgs.KeyChar)

        ' The carriage return is sent to the radio but not shown in the terminal.
        If eventArgs.KeyChar = vbCr Then eventArgs.KeyChar = vbNullChar

        Me.Cursor = Cursors.Default
        Exit Sub

    End Sub

    ''' <summary>
    ''' Fills the main form from RadioData. It sets labels, picks the ID pair, resets the
    ''' super-narrow controls, then calls the page loaders in order. It always returns True.
    ''' LoadingFormData is set here and left set; ReadRadio clears it after this returns.
    ''' </summary>
    Public Function LoadMainFormData_Plus() As Boolean

        LoadMainFormData_Plus = True
        LoadingFormData = True

        lblSN.Text = "SN: " & RadioData.ReadOnlys.SERIALN
        'Load Serial Numer into Product ID as well.
        lblSN2.Text = RadioData.ReadOnlys.SERIALN
        ' The product ID takes the serial number from the label, so both hold the same string.
        RadioData.ProductID.RadioSerialNum = lblSN2.Text 'Load serial Number Global array

        ' Shows the last-programmed date as month/day/year. The manufacture year and week are
        ' joined with no separator.
        lblSUM_DateLastProgrammed.Text = RadioData.ReadOnlys.DOPMNTH & "/" & RadioData.ReadOnlys.DOPDAY & "/" & RadioData.ReadOnlys.DOPYR
        lblSUM_DOM.Text = RadioData.ReadOnlys.DOMYR & RadioData.ReadOnlys.DOMWK


        ' When debugEn is set, the firmware string is shown; otherwise the numeric fwrev is shown.
        If debugEn Then
            lblFirmware.Text = fwrevSTR
        Else
            lblFirmware.Text = fwrev.ToString
        End If
        lblSumLowBandEdge.Text = RadioData.ReadOnlys.FREQLOWLIM
        lblSumUpperBandEdge.Text = RadioData.ReadOnlys.FREQHILIM

        ' Super-narrow is turned off and its controls hidden on each load, so nothing from an
        ' earlier image stays visible.
        Company.SuperNarrowEnable = False

        rbNXDNbwSCH1.Visible = False
        rbNXDNbwSCH2.Visible = False
        rbNXDNbwSCH3.Visible = False
        rbNXDNbwSCH4.Visible = False
        lblDevSCh.Visible = False
        rtbDevSCh1.Visible = False
        rtbDevSCh2.Visible = False
        rtbDevSCh3.Visible = False
        rtbDevSCh4.Visible = False

        tlpFrequency_1.Size = New System.Drawing.Size(423, 148)
        tlpDevBal.Size = New System.Drawing.Size(343, 105)

        lblSUM_CustomerIDNum.Text = RadioData.ProductID.CustomerIDNum

        ' HighPower and VHFmodel together choose one of four fixed pairs of ID strings for the
        ' summary labels.
        If HighPower Then

            If VHFmodel Then
                lblFCCID.Text = "AIERIT51-16530"
                lblICID.Text = "1084A-RIT5146530"
            Else
                lblFCCID.Text = "AIERIT51-46530"
                lblICID.Text = "1084A-RIT514653"
            End If
        Else
            If VHFmodel Then
                lblFCCID.Text = "AIERIT51-16006"
                lblICID.Text = "1084A-RIT5116006"
            Else
                lblFCCID.Text = "AIERIT51-46006"
                lblICID.Text = "1084A-RIT5146006"
            End If
        End If


        ' load ranges


        SetPowerLimits()

        Load_Frequency_Data()

        LoadSettings()
        ' NXDN data loads only for NXDN models. The analog, alignment and encryption loaders run
        ' for every model.
        If NXDNmodel Then LoadNXDN_Data()

        LoadANALOG_Data() 'includes 600 Hz

        Load_Alignment_Data()

        Load_EncryptData()

        If debugEn Then Load_Debug()

    End Function

    ''' <summary>
    ''' Fills the debug page. It shows the serial number, the programmed date and the current week
    ''' and year, then turns each byte of EEModelNum into a radio-button choice. Every field has the
    ''' same pattern: a known code checks its button, and an unknown code checks "Other", enables
    ''' the hex box and shows the byte's character in the field's label. The hex box always shows
    ''' the byte as two hex digits.
    ''' </summary>
    Private Sub Load_Debug()

        ' These labels start hidden, so only fields with an unrecognised code show one.
        lbl_SubBand.Visible = False
        lbl_Bandwidth.Visible = False
        lbl_Regulator.Visible = False
        lbl_Connector.Visible = False
        lbl_Power.Visible = False


        rtbSerNumb.Text = RadioData.ReadOnlys.SERIALN
        rtbSerNumb.SelectionAlignment = HorizontalAlignment.Center

        rtbDOPmo.Text = RadioData.ReadOnlys.DOPMNTH
        rtbDOPday.Text = RadioData.ReadOnlys.DOPDAY
        rtbDOPyear.Text = RadioData.ReadOnlys.DOPYR

        ' Week numbers start on Monday, and week 1 is the first week with at least four days in
        ' the new year.
        Dim CurrentWeek As Integer = DatePart(DateInterval.WeekOfYear, Date.Today, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)
        Dim CurrentYear As Integer = DatePart(DateInterval.Year, Date.Today, FirstDayOfWeek.Monday, FirstWeekOfYear.FirstFourDays)

        rtbYear.Text = CurrentYear.ToString
        ' "0#" pads the week to two digits. For example, week 5 is shown as "05".
        rtbWeek.Text = Format(CurrentWeek, "0#")


        ' Set to VHF if model # matches Else default to UHF
        If VHFmodel Then
            rbVHF1.Enabled = True
        Else
            rbUHF3.Enabled = True
            rbUHF4.Enabled = True

        End If

        ' Byte 0 of the model number holds the band. If it matches none of the four codes, no band
        ' button is checked.
        Select Case EEModelNum(0)

            Case ModelPos1.VHF1
                rbVHF1.Checked = True

            Case ModelPos1.VHF2
                rbVHF2.Checked = True

            Case ModelPos1.UHF3
                rbUHF3.Checked = True

            Case ModelPos1.UHF4
                rbUHF4.Checked = True
        End Select


        rtbSubBand.Enabled = False
        ' Model bytes in order: 1 is sub-band, 2 is connector, 3 is bandwidth, 4 is power, 5 is
        ' regulator. They are handled below in the order 1, 3, 2, 4, 5.
        Select Case EEModelNum(1)
            Case ModelPos2.Subband0
                rbSB_0.Checked = True
            Case ModelPos2.SubbandG
                rbSB_G.Checked = True
            Case ModelPos2.SubbandA
                rbSB_A.Checked = True
            Case ModelPos2.SubbandB
                rbSB_B.Checked = True
            Case ModelPos2.SubbandM
                rbSB_M.Checked = True
            Case Else
                rbSBOther.Checked = True
                rtbSubBand.Enabled = True
                lbl_SubBand.Visible = True
                lbl_SubBand.Text = Chr(EEModelNum(1))
        End Select
        rtbSubBand.Text = formattedHex(EEModelNum(1), 2)
        rtbSubBand.SelectionAlignment = HorizontalAlignment.Center


        rtbBandwidth.Enabled = False
        Select Case EEModelNum(3)
            Case ModelPos2.BandwidthS
                rbBW_S.Checked = True
            Case ModelPos2.BandwidthN
                rbBW_N.Checked = True
            Case ModelPos2.BandwidthW
                rbBW_W.Checked = True
            Case Else
                rbBW_Other.Checked = True
                rtbBandwidth.Enabled = True
                lbl_Bandwidth.Visible = True
                lbl_Bandwidth.Text = Chr(EEModelNum(3))
        End Select
        rtbBandwidth.Text = formattedHex(EEModelNum(3), 2)
        rtbBandwidth.SelectionAlignment = HorizontalAlignment.Center

        rtbConnector.Enabled = False
        Select Case EEModelNum(2)
            Case ModelPos2.ConnectorB
                rbCon_B.Checked = True
            Case ModelPos2.ConnectorM
                rbCon_M.Checked = True

            Case ModelPos2.ConnectorS
                rbCon_S.Checked = True

            Case Else
                rbCon_Other.Checked = True
                rtbConnector.Enabled = True
                lbl_Connector.Visible = True
                lbl_Connector.Text = Chr(EEModelNum(2))
        End Select
        rtbConnector.Text = formattedHex(EEModelNum(2), 2)
        rtbConnector.SelectionAlignment = HorizontalAlignment.Center

        rtbPower.Enabled = False
        Select Case EEModelNum(4)
            Case ModelPos2.PowerLevel3
                rbPwr_3.Checked = True
            Case ModelPos2.PowerLevel6
                rbPwr_6.Checked = True

            Case ModelPos2.powerLevel9
                rbPwr_9.Checked = True

            Case Else
                rbPwr_Other.Checked = True
                rtbPower.Enabled = True
                lbl_Power.Visible = True
                lbl_Power.Text = Chr(EEModelNum(4))

        End Select

        rtbPower.Text = formattedHex(EEModelNum(4), 2)
        rtbPower.SelectionAlignment = HorizontalAlignment.Center

        rtbRegulator.Enabled = False
        Select Case EEModelNum(5)
            Case ModelPos2.RegulatorD
                rbReg_D.Checked = True
            Case ModelPos2.RegulatorI
                rbReg_I.Checked = True

            Case ModelPos2.RegulatorL
                rbReg_L.Checked = True

            Case ModelPos2.RegulatorH
                rbReg_H.Checked = True
            Case Else
                rbReg_Other.Checked = True
                rtbRegulator.Enabled = True
                lbl_Regulator.Visible = True
                lbl_Regulator.Text = Chr(EEModelNum(5))

        End Select
        rtbRegulator.Text = formattedHex(EEModelNum(5), 2)
        rtbRegulator.SelectionAlignment = HorizontalAlignment.Center

        ' The band limits and the alignment frequencies are shown as plain text for editing on the
        ' debug page.
        txtFREQLOWLIM.Text = RadioData.ReadOnlys.FREQLOWLIM
        txtFREQHILIM.Text = RadioData.ReadOnlys.FREQHILIM

        txtAFreqLow.Text = CType(AFreqLow, String)
        txtAFreqMid.Text = CType(AFreqMid, String)
        txtAFreqHigh.Text = CType(AFreqHigh, String)


    End Sub
End Class
