Imports OBVOMEX.Globals
Imports OBVOMEX.Comm
Imports OBVOMEX.TuningComm

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    'KEYPRESS
    'Brief: This function makes sure only numbers can be entered into certain textboxes
    Public Function EnterKeypress(ByRef sender As Object, ByRef e As KeyPressEventArgs) As Boolean
        ' Returns False only when Enter is pressed and the range check fails. Every other key
        ' returns True.
        EnterKeypress = True
        'If anybody wants to know how this works, it has to deal with the string class and substring classes and the count dimension of generic strings.
        'The best way to figure it out is to traverse through the code manually. It helps to have sticky notes to keep track of data in programmers calculator mode.
        'The InStr command will find a string in another string and return the beginning position of the string beginning count at the leftmost character position = 1
        If sender.name = "rtbCOMNHIPWR" Or sender.name = "rtbCOMNLOPWR" Or sender.name = "rtbAnalogGain" Or InStr(sender.name, "rtbPWRHCh") > 0 Then 'Beginning positive numbers
            sender.SelectionAlignment = HorizontalAlignment.Center
            If e.KeyChar = " "c Then
                e.KeyChar = Nothing
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                e.KeyChar = Nothing
                sender.text = OldValue
                sender.SelectionAlignment = HorizontalAlignment.Center
            ElseIf e.KeyChar = vbBack Then
            ElseIf e.KeyChar = vbCr Then
                ' On a failed range check the old value comes back, the field is refocused and its
                ' text fully selected, so the technician can retype straight away.
                If Not Range.CompareMinMaxRTB(sender) Then
                    sender.Text = OldValue
                    sender.MaxLength = MyLength
                    sender.Focus()
                    sender.Select(0, sender.Text.Length)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    EnterKeypress = False
                Else
                End If
            ElseIf InStr("0123456789.", e.KeyChar) > 0 Then
                ' Allows at most one decimal point. This checks the existing text only, not where
                ' the caret is.
                If (e.KeyChar = "." And InStr(1, sender.Text, ".", CompareMethod.Text) <> 0) Then
                    e.KeyChar = Nothing
                End If
            Else
                e.KeyChar = Nothing
            End If
        ElseIf sender.name = "rtbHiSq" Or sender.name = "rtbLoSqSet" Or sender.name = "rtbCD_CAL_HI" Or sender.name = "rtbCD_CAL_LOW" Then 'Either pos or neg numbers
            If e.KeyChar = " "c Then
                e.KeyChar = Nothing
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                e.KeyChar = Nothing
                sender.text = OldValue
            ElseIf e.KeyChar = vbBack Then
            ElseIf e.KeyChar = vbCr Then
                If Not Range.CompareMinMaxRTB(sender) Then
                    sender.Text = OldValue
                    sender.MaxLength = MyLength
                    sender.Focus()
                    sender.Select(0, sender.Text.Length)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    EnterKeypress = False
                Else
                End If
            ElseIf InStr("0123456789.-", e.KeyChar) > 0 Then
                ' Any digit or point typed into a field with no "-" gets a "-" put in front, and
                ' the key is added at the end. For example, "" plus "5" gives "-5", whatever the
                ' caret position.
                If (e.KeyChar <> "-" And InStr(1, sender.Text, "-", CompareMethod.Text) = 0) Then
                    sender.Text = "-" & sender.Text
                    sender.AppendText(e.KeyChar)
                    e.KeyChar = Nothing
                ElseIf (e.KeyChar = "-" And InStr(1, sender.Text, "-", CompareMethod.Text) <> 0) Then
                    ' Typing "-" when a "-" is already there clears the field. The key itself is
                    ' not cleared here.
                    sender.Text = ""
                End If
            Else
                e.KeyChar = Nothing
            End If
        Else 'Only non-negative integers
            If e.KeyChar = " "c Then
                e.KeyChar = Nothing
            ElseIf e.KeyChar = Microsoft.VisualBasic.ChrW(Keys.Escape) Then
                e.KeyChar = Nothing
                sender.text = OldValue
                sender.SelectionAlignment = HorizontalAlignment.Center
            ElseIf e.KeyChar = vbBack Then
            ElseIf e.KeyChar = vbCr Then
                If Not Range.CompareMinMaxRTB(sender) Then
                    sender.Text = OldValue
                    sender.MaxLength = MyLength
                    sender.Focus()
                    sender.Select(0, sender.Text.Length)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    EnterKeypress = False
                Else
                End If
            ElseIf InStr("0123456789", e.KeyChar) > 0 Then
            Else
                e.KeyChar = Nothing
            End If
        End If
    End Function

    Private Sub UpdateChanCmbo()
        ' ChanIndex counts from 1 and item positions from 0. The entry's text is replaced where it
        ' stands, so the selection stays as it was. Both lists need at least ChanIndex items.
        ' Frequencies are divided by 1000000 for display. For example, 146520000 shows as
        ' 146.520000 MHz.
        Dim entry As String = "Channel " & ChanIndex & "    TX:   " & Format(FreqCh(ChanIndex - 1, 0) / 1000000, "000.000000") & " MHz,    RX:  " & Format(FreqCh(ChanIndex - 1, 1) / 1000000, "000.000000") & " MHz"
        Me.cmbSelectChan.Items(ChanIndex - 1) = entry
        Me.cmbSelectChan2.Items(ChanIndex - 1) = entry
    End Sub

    Private Sub EdgeAlignEnable()
        ' This sets the deviation balance panel disabled; EdgeAlignDisable turns it back on.
        pnlDevBal.Enabled = False
    End Sub
    Private Sub EdgeAlignDisable()
        pnlDevBal.Enabled = True

        ' Each child's own Enabled flag is set too, so the controls are usable once the panel is.
        tlpDevBal.Enabled = True
        rtbDevSCh1.Enabled = True
        rtbDevNCh1.Enabled = True
        rtbDevACh1.Enabled = True
        rtbDevSCh2.Enabled = True
        rtbDevNCh2.Enabled = True
        rtbDevACh2.Enabled = True
        rtbDevSCh3.Enabled = True
        rtbDevNCh3.Enabled = True
        rtbDevACh3.Enabled = True
        rtbDevSCh4.Enabled = True
        rtbDevNCh4.Enabled = True
        rtbDevACh4.Enabled = True
    End Sub

    'Brief: This function switches the transmitter between transmit and receive
    Private Sub cmdTX_RX_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdTX_RX.Click
        ' The mode is tracked by the button caption, and the branch is chosen by tab captions.
        ' Changing any of these strings changes the behaviour.
        If tcMain.SelectedTab.Text = "Alignment" Then
            If tcAlign.SelectedTab.Text = "Power Table" Then
                If cmdTX_RX.Text = "Receiving" Then
                    ' Keying is refused while either list still shows its placeholder text.
                    If cmbPwrTblFreq.Text = "Not Selected or Add" Or cmbPwrTblPwrLvl.Text = "Not Selected or Add" Then
                        MsgBox("No Frequency or Power Level Selected!", MsgBoxStyle.OkOnly, "Setup Error")
                    Else
                        Dim PotVal As Integer = CInt(rtbPwrTblPot.Text)
                        hsPwrTblPot.Enabled = True
                        If TempRamChan = 0 Then
                            TempRamChan = 1
                        End If
                        ' Order: frequency first, then the transmit command, then the pot value.
                        ' Empty or non-numeric pot text makes CInt throw before anything is sent.
                        SendCmd("*09" & PwrTblFreq(cmbPwrTblFreq.SelectedIndex) & "t" & vbCr, 15, 2)
                        SendCmd("*13" & vbCr, 5, 1)
                        SendCmd("*46" & formattedHexint(PotVal, 2) & vbCr, 1, 1)
                        cmdTX_RX.Text = "Transmitting"
                        cmdTX_RX.BackColor = Color.Red
                        ' Frequency and power level are locked while transmitting and unlocked on
                        ' return to receive.
                        cmbPwrTblFreq.Enabled = False
                        cmbPwrTblPwrLvl.Enabled = False
                    End If
                Else
                    ' The pot scroll bar is only active while transmitting.
                    hsPwrTblPot.Enabled = False
                    SendCmd("*14" & vbCr, 5, 1)
                    cmdTX_RX.BackColor = System.Drawing.SystemColors.ButtonFace
                    cmdTX_RX.Text = "Receiving"
                    cmbPwrTblFreq.Enabled = True
                    cmbPwrTblPwrLvl.Enabled = True
                End If
                Me.Cursor = Cursors.Default
            Else
                If cmdTX_RX.Text = "Receiving" Then
                    SendCmd("*13" & vbCr, 5, 1)
                    cmdTX_RX.Text = "Transmitting"
                    cmdTX_RX.BackColor = Color.Red
                    ' This group is locked only while transmitting from the other alignment tabs.
                    gbModemProtocol2.Enabled = False
                Else
                    SendCmd("*14" & vbCr, 5, 1)
                    cmdTX_RX.BackColor = System.Drawing.SystemColors.ButtonFace
                    cmdTX_RX.Text = "Receiving"
                    gbModemProtocol2.Enabled = True
                End If
                Me.Cursor = Cursors.Default
            End If
        Else
            If cmdTX_RX.Text = "Receiving" Then
                SendCmd("*13" & vbCr, 5, 1)
                cmdTX_RX.Text = "Transmitting"
                cmdTX_RX.BackColor = Color.Red
            Else
                SendCmd("*14" & vbCr, 5, 1)
                cmdTX_RX.BackColor = System.Drawing.SystemColors.ButtonFace
                cmdTX_RX.Text = "Receiving"
            End If
            Me.Cursor = Cursors.Default
        End If
    End Sub

    'Brief: This function allows you to monitor the transmitter for receive mode
    Private Sub cmdMonitor_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdMonitor.Click

        Dim Squelch As String
        ' Monitoring first returns the radio to receive by reusing the transmit/receive toggle.
        If cmdTX_RX.Text = "Transmitting" Then
            cmdTX_RX_Click(sender, e)
        End If
        Squelch = cmdMonitor.Text
        ' A caption other than these two sends nothing.
        Select Case Squelch
            Case "Open Squelch"
                SendCmd("*480" & vbCr, 1, 1)
                cmdMonitor.BackColor = System.Drawing.SystemColors.ButtonFace
                cmdMonitor.Text = "Monitor"
            Case "Monitor"
                SendCmd("*481" & vbCr, 1, 1)
                cmdMonitor.BackColor = System.Drawing.SystemColors.ButtonHighlight
                cmdMonitor.Text = "Open Squelch"
        End Select
        Me.Cursor = Cursors.Default
    End Sub

    Private Sub QuitToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Quit.Click
        Me.Close()

    End Sub

    Private Sub frmMain_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        Dim response As System.Windows.Forms.DialogResult
        ' The radio is returned to receive before closing, even when Splash is set.
        If cmdTX_RX.Text = "Transmitting" Then
            cmdTX_RX_Click(sender, e)
        End If

        If Splash Then
            'Do Nothing
        Else
            ' The leave set up command is sent only once the close is confirmed.
            Me.Cursor = Cursors.Default

            response = diaNormExit.ShowDialog

            ' OK saves and closes, Yes closes without saving, and any other answer keeps the form
            ' open.
            If response = DialogResult.OK Then
                SendCmd("*00" & vbCr, 0, 8) 'Leave set up screen
                SaveCFG()
            ElseIf response = DialogResult.Yes Then
                SendCmd("*00" & vbCr, 0, 8) 'Leave set up screen
            Else
                e.Cancel = True
            End If
        End If
    End Sub
    Private Sub ViewAboutToolStripMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ViewAboutToolStripMenuItem.Click
    End Sub
End Class
