' Event handlers on the main form that edit radio settings by sending ESC-prefixed text commands
' through SendCmd and keep the matching controls in step. Most memory writes build ESC "02" plus a
' four-digit hex address (or an address constant) and a two-digit hex byte, and only if SendCmd
' reports success do they call UpdateDOP and send ESC "04". Multi-byte writers stop at the first
' failed byte with a message box. Text boxes filter keys as they are typed and commit on Enter,
' while radio buttons commit on click. The tab handler uses shared form state (tcAlignIndex,
' LastFreq, LastPower, LastChannel) to restore the power-table selection and to prepare the radio
' when tab 2 is chosen.
Imports types
Imports OBVOMEX.TuningComm

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each new scroll value is shown in rtbPwrTblPot and stored in Globals.PwrTblPot, with the
    ''' frequency combo index as row and the power-level combo index as column. It is then sent as
    ''' ESC "46" with the value formatted to two hex digits, and the grid cell is refreshed from the
    ''' array. Both combos need a selection, because an index of -1 would fail on the array.
    ''' </summary>
    Private Sub hsPwrTblPot_Scroll(ByVal sender As System.Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsPwrTblPot.Scroll
        ' Scroll can be raised again with an unchanged value, and leaving here keeps the same
        ' value from being sent twice.
        If e.NewValue = e.OldValue Then Exit Sub

        rtbPwrTblPot.Text = e.NewValue

        rtbPwrTblPot.SelectionAlignment = HorizontalAlignment.Center

        ' The grid cell below reads back from this slot, so the array and grid always agree after
        ' a move.
        Globals.PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex) = rtbPwrTblPot.Text

        Cursor = Cursors.WaitCursor

        Dim MyCmd As String
        MyCmd = ESC + "46" & TuningComm.formattedHexint(rtbPwrTblPot.Text, 2) & vbCr
        Comm.SendCmd(MyCmd, 1, 1)

        dgvPwrPot.Rows(cmbPwrTblFreq.SelectedIndex).Cells(cmbPwrTblPwrLvl.SelectedIndex).Value = Globals.PwrTblPot(cmbPwrTblFreq.SelectedIndex, cmbPwrTblPwrLvl.SelectedIndex)

        Cursor = Cursors.Default

    End Sub

    Private Sub tcAlign_Selecting(ByVal sender As Object, ByVal e As System.Windows.Forms.TabControlCancelEventArgs) Handles tcAlign.Selecting
        ' When the button caption reads Transmitting, its own click handler runs first, before any
        ' tab bookkeeping or radio commands.
        If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)

        ' tcAlignIndex is the tab recorded by the Select Case below on an earlier call, so this
        ' block runs when moving away from tab 1. The combos are then put back at LastFreq + 1 and
        ' LastPower + 1; for example LastFreq 0 and LastPower 2 restore indices 1 and 3.
        If tcAlignIndex = 1 And tcAlign.SelectedIndex <> 1 Then
            ' The reset and ping happen only when both combos differ from the stored pair, so if
            ' only one differs the link is left alone. Plain And evaluates both sides, which is
            ' harmless here.
            If (cmbPwrTblFreq.SelectedIndex <> LastFreq + 1) And (cmbPwrTblPwrLvl.SelectedIndex <> LastPower + 1) Then
                Comm.Reset()
                Comm.PingRadioModem()
                Cursor = Cursors.Default
            End If
            cmbPwrTblFreq.Enabled = True
            cmbPwrTblPwrLvl.Enabled = True
            cmbPwrTblFreq.SelectedIndex = LastFreq + 1
            cmbPwrTblPwrLvl.SelectedIndex = LastPower + 1
        End If

        cmdMonitor.Enabled = True

        ' Moving off tab 0 forces channel index 4 once and records it in LastChannel, so later tab
        ' changes skip this reassignment.
        If tcAlignIndex = 0 And tcAlign.SelectedIndex <> 0 And LastChannel <> 4 Then
            cmbSelectChan.SelectedIndex = 4
            LastChannel = 4
        End If

        ' Records the chosen tab for the next call. Only tab 2 sends commands.
        Select Case tcAlign.SelectedIndex
            Case 0
                tcAlignIndex = 0
            Case 1
                tcAlignIndex = 1
            Case 2
                tcAlignIndex = 2

                ' The mode command is tried twice, and the message appears only if both attempts
                ' fail.
                If SendCmd(ESC & "70" & "1" & vbCr, 5, 7) = False Then
                    If SendCmd(ESC & "70" & "1" & vbCr, 5, 7) = False Then
                        MsgBox("Did not set mode.")
                    End If
                End If

                Dim tmpchan As Short
                Dim formattedFreq As String
                tmpchan = 0
                ' tmpchan starts at 0 and is passed to ReadRadioStatus.
                Call ReadRadioStatus(tmpchan, "")

                ' Multiplying by 10 ^ 6 gives a Double that is stored as text, so RADFRQM 150.5
                ' becomes "150500000". The label below divides it back and formats it as
                ' 150.500000 MHz.
                formattedFreq = (RadioData.ReadOnlys.RADFRQM * 10 ^ 6)

                ' The same frequency string is sent with suffix "t" and then "r", with a 100 ms
                ' pause between them. A failure only shows a message, and the next step still
                ' runs.
                If (SendCmd(ESC & "09" & formattedFreq & "t" & vbCr, 15, 2) = False) Then
                    MsgBox("Did not set TX Freq.")
                End If
                Threading.Thread.Sleep(100)
                If (SendCmd(ESC & "09" & formattedFreq & "r" & vbCr, 15, 2) = False) Then
                    MsgBox("Did not set RX Freq.")
                End If

                ' The frequency shown is the one the radio was just tuned to.
                rtbRX_AlignFreq.Text = Format(formattedFreq / 10 ^ 6, "000.000000") & " MHz"

                rtbRX_AlignFreq.SelectionAlignment = HorizontalAlignment.Center
        End Select

        gbStatus.SendToBack()

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The serial number is written one character per address, starting from the last character,
    ''' with each character's code in Hex. For "A1", i = 2 writes "31" at Com_EE_SerNumb + 1, then i
    ''' = 1 writes "41" at Com_EE_SerNumb. SendCmd results are not checked, so UpdateDOP and ESC
    ''' "04" always follow, even for empty text where the loop never runs.
    ''' </summary>
    Private Sub cmdProgSerNumb_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdProgSerNumb.Click
        Dim i As Short
        Dim MyData As String
        Dim HexData As String
        MyData = rtbSerNumb.Text

        rtbSerNumb.SelectionAlignment = HorizontalAlignment.Center

        For i = Len(MyData) To 1 Step -1
            HexData = Hex(Asc(Mid(MyData, i, 1)))
            Comm.SendCmd(ESC & "02" & formattedHexint(Com_EE_SerNumb + i - 1, 4) & HexData & vbCr, 2, 1)
        Next i
        UpdateDOP()

        Comm.SendCmd(ESC & "04" & vbCr, 1, 1)

        Cursor = Cursors.Default
        Me.Refresh()

    End Sub

    Private Sub rtbSerNumb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbSerNumb.KeyPress
        ' Enter is swallowed so it does not enter the box, MaxLength is reset to MyLength, and the
        ' same routine as the Program button runs.
        If e.KeyChar = vbCr Then
            e.KeyChar = vbNullChar
            sender.MaxLength = MyLength
            cmdProgSerNumb_Click(sender, e)
        End If
    End Sub

    ''' <summary>
    ''' The four regulator buttons share this handler. The byte written is the code of the clicked
    ''' button's first caption character in two-digit hex, so a caption L (code 76) goes out as 4C.
    ''' The manual box is disabled and its decoded label hidden, because the value came from a
    ''' button.
    ''' </summary>
    Private Sub rbReg(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbReg_L.Click, rbReg_D.Click, rbReg_I.Click, rbReg_H.Click
        Dim l As String

        rtbRegulator.Enabled = False
        lbl_Regulator.Visible = False
        l = formattedHex(Asc(sender.text), 2)
        rtbRegulator.Text = l
        rtbRegulator.SelectionAlignment = HorizontalAlignment.Center
        If SendCmd(ESC & "02" & Com_EEModelReg & l & vbCr, 2, 1) Then
            UpdateDOP()
            SendCmd(ESC & "04" & vbCr, 1, 1)
        Else
            MsgBox("Error Writing Data!", 16, "Data Write Error!")
        End If

        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clears and enables the regulator box for a typed two-digit hex code, which rtbReg_KeyPress
    ''' commits on Enter.
    ''' </summary>
    Private Sub rbReg_Other_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbReg_Other.Click
        rtbRegulator.Text = ""
        rtbRegulator.Enabled = True
        rtbRegulator.Focus()
        Refresh()

    End Sub

    Private Sub rtbReg_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRegulator.KeyPress
        If e.KeyChar = Chr(13) Then
            e.KeyChar = vbNullChar
            sender.MaxLength = MyLength
            ' The Like pattern accepts exactly two hex digits and nothing else, so "4C" passes
            ' while "4" or "4CX" is refused before any write.
            If Not sender.text Like "[0-9A-Fa-f][0-9A-Fa-f]" Then
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
            ElseIf SendCmd(ESC & "02" & Com_EEModelReg & sender.text & vbCr, 2, 1) Then
                UpdateDOP()
                SendCmd(ESC & "04" & vbCr, 1, 1)
                lbl_Regulator.Visible = True
                ' After a successful write the label shows the character the hex code stands for;
                ' for example "4C" shows L.
                lbl_Regulator.Text = Chr(hex2num(sender.text))
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
            End If

            Cursor = Cursors.Default
        ElseIf Len(sender.text) = sender.MaxLength Then
            e.KeyChar = vbNullChar
        ElseIf (InStr("abcdef", e.KeyChar)) > 0 Then
            e.KeyChar = UCase(e.KeyChar)
            Cursor = Cursors.Default
        End If

        rtbRegulator.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    ''' <summary>
    ''' Only digits reach the box; Space and Escape are dropped and Backspace passes through. Enter
    ''' normalises the number, converts it to hex, and writes four bytes from Com_EEFREQLOW + 3 down
    ''' to + 0, most significant first.
    ''' </summary>
    Private Sub txtFREQLOWLIM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFREQLOWLIM.KeyPress
        Dim FREQLOWLIM As String = ""
        Dim l As Double
        Dim n As String

        Dim StartPointer As Byte
        Dim DataLength As Byte

        If e.KeyChar = Chr(32) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(27) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        ' Backspace has to return before the digit filter at the end, which would otherwise
        ' swallow it.
        If e.KeyChar = Chr(8) Then
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then
            e.KeyChar = vbNullChar

            sender.MaxLength = MyLength
            ' Val reads the leading number, and formattedString2 reshapes it to 9 positions. The
            ' result is written back so the box shows exactly the value that is converted.
            FREQLOWLIM = formattedString2(Val(sender.text), 9)

            txtFREQLOWLIM.Text = FREQLOWLIM

            l = CDbl(FREQLOWLIM)

            n = Hex(l)
            ' A 7-digit hex string has a one-digit top byte padded by formattedString. For
            ' 150000000 = 8F0D180, the writes are "8" at +3, then Mid offsets 2, 4 and 6 give F0,
            ' D1 and 80. Any other length takes the 8-digit path, with offsets 1, 3, 5 and 7, so
            ' 470000000 = 1C03A180 writes 1C, 03, A1 and 80.
            If Len(n) = 7 Then
                StartPointer = 0
                DataLength = 1
            Else
                StartPointer = 1
                DataLength = 2
            End If
            If SendCmd(ESC & "02" & formattedHexint(Com_EEFREQLOW + 3, 4) & formattedString(Mid(n, 1, DataLength), 2) & vbCr, 2, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            StartPointer += 2
            If SendCmd(ESC & "02" & formattedHexint(Com_EEFREQLOW + 2, 4) & Mid(n, StartPointer, 2) & vbCr, 2, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            StartPointer += 2
            If SendCmd(ESC & "02" & formattedHexint(Com_EEFREQLOW + 1, 4) & Mid(n, StartPointer, 2) & vbCr, 2, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            StartPointer += 2
            If SendCmd(ESC & "02" & formattedHexint(Com_EEFREQLOW + 0, 4) & Mid(n, StartPointer, 2) & vbCr, 2, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            UpdateDOP()

            SendCmd(ESC & "04" & vbCr, 1, 1)

            Cursor = Cursors.Default
            Refresh()

            Exit Sub

        ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
            e.keychar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same key filter and four-byte, most-significant-first split as the low limit, but the target
    ''' is Com_EEFREQHI.
    ''' </summary>
    Private Sub txtFREQHILIM_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtFREQHILIM.KeyPress
        Dim FREQHILIM As String
        Dim StartPointer As Byte
        Dim DataLength As Byte
        Dim l As Double

        If e.KeyChar = Chr(32) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(27) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(8) Then
            Exit Sub
        End If

        If e.KeyChar = Chr(13) Then
            e.KeyChar = vbNullChar

            FREQHILIM = formattedString2(Val(sender.Text), 9)
            txtFREQHILIM.text = FREQHILIM

            l = CDbl(FREQHILIM)

            Dim n As String
            n = Hex(l)
            If Len(n) = 7 Then
                StartPointer = 0
                DataLength = 1
            Else
                StartPointer = 1
                DataLength = 2
            End If

            If SendCmd(ESC & "02" & formattedHexint(Com_EEFREQHI + 3, 4) & formattedString(Mid(n, 1, DataLength), 2) & vbCr, 2, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            StartPointer += 2
            If SendCmd(ESC & "02" & formattedHexint(Com_EEFREQHI + 2, 4) & Mid(n, StartPointer, 2) & vbCr, 2, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            StartPointer += 2
            If SendCmd(ESC & "02" & formattedHexint(Com_EEFREQHI + 1, 4) & Mid(n, StartPointer, 2) & vbCr, 2, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            StartPointer += 2
            If SendCmd(ESC & "02" & formattedHexint(Com_EEFREQHI + 0, 4) & Mid(n, StartPointer, 2) & vbCr, 2, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            UpdateDOP()
            SendCmd(ESC & "04" & vbCr, 1, 1)

            Cursor = Cursors.Default
            Refresh()
            Exit Sub
        ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
            e.keychar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Digits only, committed on Enter. Each of the three characters is written as its character
    ''' code in two-digit hex, so "125" writes 31, 32 and 35 to Com_AFREQ1, + 1 and + 2.
    ''' </summary>
    Private Sub txtAFreqLow_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqLow.KeyPress
        Dim Afreq As String

        If e.KeyChar = Chr(32) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(27) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(8) Then Exit Sub

        If e.KeyChar = Chr(13) Then
            e.KeyChar = vbNullChar
            Afreq = txtAFreqLow.Text
            ' Only the first three characters are stored, one ASCII code per address from
            ' Com_AFREQ1 to +2. A shorter text is refused before anything is written.
            If Len(Afreq) < 3 Then
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If
            ' The three writes go in address order, and a failure stops before UpdateDOP, leaving
            ' any earlier character in place.
            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ1, 4) & formattedHex(Asc(Mid(Afreq, 1, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ1 + 1, 4) & formattedHex(Asc(Mid(Afreq, 2, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ1 + 2, 4) & formattedHex(Asc(Mid(Afreq, 3, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            UpdateDOP()
            SendCmd(ESC & "04" & vbCr, 1, 1)

            Cursor = Cursors.Default
            Refresh()
            Exit Sub
        ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
            e.keychar = Chr(0)
        End If

    End Sub

    ''' <summary>
    ''' Same three-character write as txtAFreqLow_KeyPress, aimed at Com_AFREQ2 to Com_AFREQ2 + 2,
    ''' with the same length check and digit filter.
    ''' </summary>
    Private Sub txtAFreqMid_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqMid.KeyPress
        Dim Afreq As String

        If e.KeyChar = Chr(32) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(27) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(8) Then Exit Sub

        If e.KeyChar = Chr(13) Then
            e.KeyChar = vbNullChar
            Afreq = txtAFreqMid.Text
            If Len(Afreq) < 3 Then
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If
            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ2, 4) & formattedHex(Asc(Mid(Afreq, 1, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ2 + 1, 4) & formattedHex(Asc(Mid(Afreq, 2, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ2 + 2, 4) & formattedHex(Asc(Mid(Afreq, 3, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            UpdateDOP()
            SendCmd(ESC & "04" & vbCr, 1, 1)

            Cursor = Cursors.Default
            Refresh()
            Exit Sub
        ElseIf InStr("0123456789", e.keychar) <= 0 Then
            e.keychar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' Same three-character write as txtAFreqLow_KeyPress, aimed at Com_AFREQ3 to Com_AFREQ3 + 2.
    ''' </summary>
    Private Sub txtAFreqHigh_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles txtAFreqHigh.KeyPress
        Dim Afreq As String

        If e.KeyChar = Chr(32) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(27) Then
            e.KeyChar = vbNullChar
            Exit Sub
        End If
        If e.KeyChar = Chr(8) Then Exit Sub

        If e.KeyChar = Chr(13) Then
            e.KeyChar = vbNullChar
            Afreq = txtAFreqHigh.Text
            If Len(Afreq) < 3 Then
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If
            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ3, 4) & formattedHex(Asc(Mid(Afreq, 1, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ3 + 1, 4) & formattedHex(Asc(Mid(Afreq, 2, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            If SendCmd(ESC & "02" & formattedHexint(Com_AFREQ3 + 2, 4) & formattedHex(Asc(Mid(Afreq, 3, 1)), 2) & vbCr, 11, 1) Then
            Else
                MsgBox("Error Writing Data!", 16, "Data Write Error!")
                Exit Sub
            End If

            UpdateDOP()
            SendCmd(ESC & "04" & vbCr, 1, 1)

            Cursor = Cursors.Default
            Refresh()
            Exit Sub
        ElseIf InStr("0123456789", e.KeyChar) <= 0 Then
            e.keychar = Chr(0)
        End If
    End Sub

    ''' <summary>
    ''' The checked band button picks the byte written at Com_EEModelBand. The values 31 to 34 are
    ''' the character codes of the digits 1 to 4.
    ''' </summary>
    Private Sub rbBand(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbVHF1.Click, rbVHF2.Click, rbUHF3.Click, rbUHF4.Click
        Dim temp As String = ""

        If rbVHF1.Checked = True Then
            temp = "31"
        ElseIf rbVHF2.Checked = True Then
            temp = "32"
        ElseIf rbUHF3.Checked = True Then
            temp = "33"
        ElseIf rbUHF4.Checked = True Then
            temp = "34"
        End If

        If SendCmd(ESC & "02" & Com_EEModelBand & temp & vbCr, 2, 1) Then
            UpdateDOP()
            SendCmd(ESC & "04" & vbCr, 1, 1)
        Else
            MsgBox("Error Writing Data!", 16, "Data Write Error!")
        End If

        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' The values 30, 47, 41, 42 and 4D are the character codes of 0, G, A, B and M, matching the
    ''' button names. The hex is also shown in the disabled sub-band box, and its decoded label is
    ''' hidden, as with the regulator buttons.
    ''' </summary>
    Private Sub rbSubBand(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSB_0.Click, rbSB_A.Click, rbSB_B.Click, rbSB_G.Click, rbSB_M.Click
        Dim temp As String = ""

        If rbSB_0.Checked = True Then
            temp = "30"
        ElseIf rbSB_G.Checked = True Then
            temp = "47"
        ElseIf rbSB_A.Checked = True Then
            temp = "41"
        ElseIf rbSB_B.Checked = True Then
            temp = "42"
        ElseIf rbSB_M.Checked = True Then
            temp = "4D"
        End If

        rtbSubBand.Enabled = False
        lbl_SubBand.Visible = False
        rtbSubBand.text = temp
        rtbSubBand.SelectionAlignment = HorizontalAlignment.Center

        If SendCmd(ESC & "02" & Com_EEModelSubBand & temp & vbCr, 2, 1) Then
            UpdateDOP()
            SendCmd(ESC & "04" & vbCr, 1, 1)
        Else
            MsgBox("Error Writing Data!", 16, "Data Write Error!")
        End If

        Cursor = Cursors.Default
        Refresh()
    End Sub

    ''' <summary>
    ''' Clears, enables and focuses the sub-band box so a code can be typed in place of a preset
    ''' button.
    ''' </summary>
    Private Sub rbSBOther_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbSBOther.Click
        rtbSubBand.Text = ""
        rtbSubBand.Enabled = True
        rtbSubBand.Focus()
        Refresh()
    End Sub


End Class
