' Tunes the radio when a channel is picked in either channel combo and lets the high
' auto-deviation be changed from a text box or a slider. Picking a channel sends tuning commands.
' For entries 5 to 10 it also loads the stored low and high auto-deviation values into the ADEV
' sliders and boxes and sends a mode command. A change to the high value goes through UpdateADEVH,
' which sends it to the radio, rewrites the per-channel deviations flagged as custom, and stores
' it in currAlignmentData before SortDev runs. The channel handlers set AlignBandWidth (0, 1 or
' 2), and UpdateADEVH later reads it to choose the offset, the custom mask and the stored field.
' tempRAMchan, TempRamChan2 and LastChannel remember the previous pick, so reselecting the walkie
' entry, or moving inside an edge pair, skips work.
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    Private Sub cmbSelectChan_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSelectChan.SelectedIndexChanged
        Dim Dummy As String
        Dim HoldBand As Short
        Dim HoldStatus As String

        ' The handler does nothing while Reading is True, so index changes made during a read send
        ' no commands to the radio.
        If Reading Then Exit Sub

        ' When the TX/RX button's caption reads Transmitting, its click handler runs before any
        ' channel command is sent.
        If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)

        ' The custom-data check runs only when entering a pair from outside it. For example, going
        ' from 5 to 6 skips it, but going from 4 to 6 runs it. If the check returns False, the
        ' combo goes back to LastChannel. That assignment raises this event again, this time for
        ' the old index.
        If (Not LastChannel = 5 And Not LastChannel = 6) And (cmbSelectChan.SelectedIndex = 5 Or cmbSelectChan.SelectedIndex = 6) Then
            If Not Check4CustBalDev() Then
                cmbSelectChan.SelectedIndex = LastChannel
                Exit Sub
            End If
        End If
        If (Not LastChannel = 7 And Not LastChannel = 8) And (cmbSelectChan.SelectedIndex = 7 Or cmbSelectChan.SelectedIndex = 8) Then
            If Not Check4CustBalDev() Then
                cmbSelectChan.SelectedIndex = LastChannel
                Exit Sub
            End If
        End If
        If (Not LastChannel = 9 And Not LastChannel = 10) And (cmbSelectChan.SelectedIndex = 9 Or cmbSelectChan.SelectedIndex = 10) Then
            If Not Check4CustBalDev() Then
                cmbSelectChan.SelectedIndex = LastChannel
                Exit Sub
            End If
        End If

        ' Entry 4 is the walkie. Entries 5, 7 and 9 tune to RADFRQL and entries 6, 8 and 10 tune
        ' to RADFRQH. Every other index is a stored channel that is checked against FreqCh.
        Select Case cmbSelectChan.SelectedIndex
            Case 4 ' Walkie
                ' The walkie setup runs only when tempRAMchan isn't already 4, so picking the
                ' walkie again sends nothing.
                If tempRAMchan <> 4 Then
                    Cursor = Cursors.WaitCursor
                    EdgeAlignDisable()

                    tempRAMchan = 4
                    LastChannel = 4

                    Me.gbAALBE.Enabled = False
                    Me.gbAAUBE.Enabled = False

                    UpdateRNET()

                    ' HoldBand and HoldStatus are reset before the status read. Afterwards,
                    ' HoldBand selects the ChanBandWidth row that decides the mode buttons.
                    HoldBand = 0
                    HoldStatus = ""
                    Call ReadRadioStatus(HoldBand, HoldStatus)

                    ' Maps 83 to AlignBandWidth 0, 78 to 1 and 65 to 2. When the mode moves
                    ' between 2 and the others, the newly enabled protocol button is checked
                    ' before the other group is disabled.
                    Select Case currAlignmentData.ChanBandWidth(HoldBand, 0)
                        Case 83
                            If AlignBandWidth = 2 Then
                                Me.rbNXDN_Prot.Checked = True
                            End If
                            AlignBandWidth = 0

                            Me.rbAnalogProt.Enabled = False
                            Me.rb600HzModSetup.Enabled = True
                            Me.rbNXDN_Prot.Enabled = True
                            Me.rbSINE_GEN.Enabled = True
                            Me.rbNXDN1031HzMode.Enabled = True
                        Case 78
                            If AlignBandWidth = 2 Then
                                Me.rbNXDN_Prot.Checked = True
                            End If
                            AlignBandWidth = 1

                            Me.rbAnalogProt.Enabled = False
                            Me.rb600HzModSetup.Enabled = True
                            Me.rbNXDN_Prot.Enabled = True
                            Me.rbSINE_GEN.Enabled = True
                            Me.rbNXDN1031HzMode.Enabled = True
                        Case 65
                            If AlignBandWidth <> 2 Then
                                Me.rbAnalogProt.Checked = True
                            End If
                            AlignBandWidth = 2

                            Me.rbAnalogProt.Enabled = True
                            Me.rb600HzModSetup.Enabled = False
                            Me.rbNXDN_Prot.Enabled = False
                            Me.rbNXDN1031HzMode.Enabled = False
                            Me.rbSINE_GEN.Enabled = False
                    End Select
                End If

            Case 5, 7, 9
                Cursor = Cursors.WaitCursor
                ' The frequency is multiplied by one million and sent as decimal text. For
                ' example, RADFRQL = 150.5 gives "150500000". The same digits go out with a "t"
                ' suffix and then an "r" suffix, matching the TX and RX failure messages.
                Dummy = CStr(RadioData.ReadOnlys.RADFRQL * 1000000.0)
                If Not SendCmd("*09" & Dummy & "t" & vbCr, 15, 2) Then
                    MsgBox("Did not set TX Freq.")
                End If
                ' Waits 100 ms between the TX and RX frequency commands.
                Threading.Thread.Sleep(100)
                If Not SendCmd("*09" & Dummy & "r" & vbCr, 15, 2) Then
                    MsgBox("Did not set RX Freq.")
                End If
                ' RADFRQL entries set tempRAMchan to 1 and enable only the gbAALBE group. RADFRQH
                ' entries set it to 2 and enable only gbAAUBE.
                tempRAMchan = 1
                LastChannel = cmbSelectChan.SelectedIndex
                Me.gbAALBE.Enabled = True
                Me.gbAAUBE.Enabled = False
                EdgeAlignEnable()
            Case 6, 8, 10
                Cursor = Cursors.WaitCursor
                Dummy = CStr(RadioData.ReadOnlys.RADFRQH * 1000000.0)
                If Not SendCmd("*09" & Dummy & "t" & vbCr, 15, 2) Then
                    MsgBox("Did not set TX Freq.")
                End If
                Threading.Thread.Sleep(100)
                If Not SendCmd("*09" & Dummy & "r" & vbCr, 15, 2) Then
                    MsgBox("Did not set RX Freq.")
                End If
                tempRAMchan = 2
                LastChannel = cmbSelectChan.SelectedIndex
                Me.gbAALBE.Enabled = False
                Me.gbAAUBE.Enabled = True
                EdgeAlignEnable()

            Case Else
                ' A channel whose two FreqCh entries are both 0 is refused. Resetting the index to
                ' 4 raises this event again, which runs the walkie branch.
                If FreqCh(cmbSelectChan.SelectedIndex, 0) = 0 And FreqCh(cmbSelectChan.SelectedIndex, 1) = 0 Then
                    MsgBox("The selected channel does not have frequency data.", , "No Channel Data")
                    cmbSelectChan.SelectedIndex = 4
                    LastChannel = 4
                Else
                    ' For channels 0 to 3, the deviation group is disabled. Of that channel's
                    ' three deviation boxes, only the one matching its ChanBandWidth value is
                    ' enabled.
                    Me.tlpDevBal.Enabled = False
                    Select Case cmbSelectChan.SelectedIndex
                        Case 0
                            Select Case currAlignmentData.ChanBandWidth(cmbSelectChan.SelectedIndex, 0)
                                Case 83
                                    Me.rtbDevSCh1.Enabled = True
                                    Me.rtbDevNCh1.Enabled = False
                                    Me.rtbDevACh1.Enabled = False
                                Case 78
                                    Me.rtbDevSCh1.Enabled = False
                                    Me.rtbDevNCh1.Enabled = True
                                    Me.rtbDevACh1.Enabled = False
                                Case 65
                                    Me.rtbDevSCh1.Enabled = False
                                    Me.rtbDevNCh1.Enabled = False
                                    Me.rtbDevACh1.Enabled = True
                            End Select
                        Case 1
                            Select Case currAlignmentData.ChanBandWidth(cmbSelectChan.SelectedIndex, 0)
                                Case 83
                                    Me.rtbDevSCh2.Enabled = True
                                    Me.rtbDevNCh2.Enabled = False
                                    Me.rtbDevACh2.Enabled = False
                                Case 78
                                    Me.rtbDevSCh2.Enabled = False
                                    Me.rtbDevNCh2.Enabled = True
                                    Me.rtbDevACh2.Enabled = False
                                Case 65
                                    Me.rtbDevSCh2.Enabled = False
                                    Me.rtbDevNCh2.Enabled = False
                                    Me.rtbDevACh2.Enabled = True
                            End Select
                        Case 2
                            Select Case currAlignmentData.ChanBandWidth(cmbSelectChan.SelectedIndex, 0)
                                Case 83
                                    Me.rtbDevSCh3.Enabled = True
                                    Me.rtbDevNCh3.Enabled = False
                                    Me.rtbDevACh3.Enabled = False
                                Case 78
                                    Me.rtbDevSCh3.Enabled = False
                                    Me.rtbDevNCh3.Enabled = True
                                    Me.rtbDevACh3.Enabled = False
                                Case 65
                                    Me.rtbDevSCh3.Enabled = False
                                    Me.rtbDevNCh3.Enabled = False
                                    Me.rtbDevACh3.Enabled = True
                            End Select
                        Case 3
                            Select Case currAlignmentData.ChanBandWidth(cmbSelectChan.SelectedIndex, 0)
                                Case 83
                                    Me.rtbDevSCh4.Enabled = True
                                    Me.rtbDevNCh4.Enabled = False
                                    Me.rtbDevACh4.Enabled = False
                                Case 78
                                    Me.rtbDevSCh4.Enabled = False
                                    Me.rtbDevNCh4.Enabled = True
                                    Me.rtbDevACh4.Enabled = False
                                Case 65
                                    Me.rtbDevSCh4.Enabled = False
                                    Me.rtbDevNCh4.Enabled = False
                                    Me.rtbDevACh4.Enabled = True
                            End Select
                    End Select

                    Cursor = Cursors.WaitCursor
                    ' The channel index is sent as one digit after "*99". For example, channel 2
                    ' sends "*992" followed by a carriage return.
                    Dummy = CStr(cmbSelectChan.SelectedIndex)
                    Call SendCmd("*99" & Dummy & vbCr, 12, 1)

                    ' The same 83/78/65 mapping as the walkie branch, but read from the selected
                    ' channel's own ChanBandWidth row.
                    Select Case currAlignmentData.ChanBandWidth(cmbSelectChan.SelectedIndex, 0)
                        Case 83
                            If AlignBandWidth = 2 Then
                                Me.rbNXDN_Prot.Checked = True
                            End If
                            AlignBandWidth = 0

                            Me.rbAnalogProt.Enabled = False
                            Me.rb600HzModSetup.Enabled = True
                            Me.rbNXDN_Prot.Enabled = True
                            Me.rbSINE_GEN.Enabled = True
                            Me.rbNXDN1031HzMode.Enabled = True
                        Case 78
                            If AlignBandWidth = 2 Then
                                Me.rbNXDN_Prot.Checked = True
                            End If
                            AlignBandWidth = 1

                            Me.rbAnalogProt.Enabled = False
                            Me.rb600HzModSetup.Enabled = True
                            Me.rbNXDN_Prot.Enabled = True
                            Me.rbSINE_GEN.Enabled = True
                            Me.rbNXDN1031HzMode.Enabled = True
                        Case 65
                            If AlignBandWidth <> 2 Then
                                Me.rbAnalogProt.Checked = True
                            End If
                            AlignBandWidth = 2

                            Me.rbAnalogProt.Enabled = True
                            Me.rb600HzModSetup.Enabled = False
                            Me.rbNXDN_Prot.Enabled = False
                            Me.rbNXDN1031HzMode.Enabled = False
                            Me.rbSINE_GEN.Enabled = False
                    End Select

                    ' Stored channels also set tempRAMchan to 2, and both edge groups are
                    ' disabled.
                    tempRAMchan = 2
                    LastChannel = cmbSelectChan.SelectedIndex
                    Me.gbAALBE.Enabled = False
                    Me.gbAAUBE.Enabled = False
                End If
        End Select

        ' SuperNarrowEnable shifts how the edge pairs map to modes. With it set, 5/6, 7/8 and 9/10
        ' use AlignBandWidth 0, 1 and 2 with the S, N and A values. Without it, 5/6 and 7/8 use 1
        ' and 2 with the N and A values.
        If SuperNarrowEnable Then
            Select Case cmbSelectChan.SelectedIndex
                Case 5, 6
                    ' The warning only tells the user that custom data will be reset. Nothing here
                    ' clears CustDevS or CustModBAL.
                    If CustDevS > 0 Or CustModBAL > 0 Then
                        MsgBox("The radio has custom deviation and/or balance data. When tuned, the custom data will be reset to auto-aligned values.", , "Custom Values Reset")
                    End If

                    Dummy = CStr(currAlignmentData.ADEVSL)
                    ' Val gives 0 for text that isn't numeric. A scroll bar's Value outside its
                    ' Minimum to Maximum range throws ArgumentOutOfRangeException, so the stored
                    ' value must fit the slider.
                    Me.hsADEVL.Value = CInt(Val(Dummy))
                    Me.rtbADEVL.Text = Dummy
                    Me.rtbADEVL.SelectionAlignment = HorizontalAlignment.Center

                    Dummy = CStr(currAlignmentData.ADEVSH)
                    Me.hsADEVH.Value = CInt(Val(Dummy))
                    Me.rtbADEVH.Text = Dummy
                    Me.rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

                    ' Each mode command is tried twice before a failure message appears.
                    If Not SendCmd("*702" & vbCr, 12, 7) Then
                        If Not SendCmd("*702" & vbCr, 12, 7) Then
                            MsgBox("Did not set mode.")
                        End If
                    End If

                    Me.rbAnalogProt.Enabled = False
                    Me.rb600HzModSetup.Enabled = True
                    Me.rbNXDN_Prot.Enabled = True
                    Me.rbSINE_GEN.Enabled = True
                    Me.rbNXDN1031HzMode.Enabled = True
                    Me.rbSINE_GEN.Enabled = True

                    ' Checking NXDN before AlignBandWidth changes moves the selection away from
                    ' the analog button, which this branch has just disabled.
                    If AlignBandWidth = 2 Then
                        Me.rbNXDN_Prot.Checked = True
                    End If
                    AlignBandWidth = 0

                Case 7, 8
                    If CustDevN > 0 Or CustModBAL > 0 Then
                        MsgBox("The radio has custom deviation and/or balance data. When tuned, the custom data will be reset to auto-aligned values.", , "Custom Values Reset")
                    End If

                    Dummy = CStr(currAlignmentData.ADEVNL)
                    Me.hsADEVL.Value = CInt(Val(Dummy))
                    Me.rtbADEVL.Text = Dummy
                    Me.rtbADEVL.SelectionAlignment = HorizontalAlignment.Center

                    Dummy = CStr(currAlignmentData.ADEVNH)
                    Me.hsADEVH.Value = CInt(Val(Dummy))
                    Me.rtbADEVH.Text = Dummy
                    Me.rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

                    ' Narrow mode sends "*703" in both branches. The analog command differs,
                    ' though: "*70A" here and "*701" when SuperNarrowEnable is off.
                    If Not SendCmd("*703" & vbCr, 5, 7) Then
                        If Not SendCmd("*703" & vbCr, 5, 7) Then
                            MsgBox("Did not set mode.")
                        End If
                    End If

                    Me.rbAnalogProt.Enabled = False
                    Me.rb600HzModSetup.Enabled = True
                    Me.rbNXDN_Prot.Enabled = True
                    Me.rbSINE_GEN.Enabled = True
                    Me.rbNXDN1031HzMode.Enabled = True
                    Me.rbSINE_GEN.Enabled = True

                    If AlignBandWidth = 2 Then
                        Me.rbNXDN_Prot.Checked = True
                    End If
                    AlignBandWidth = 1

                Case 9, 10
                    If CustDevA > 0 Or CustModBAL > 0 Then
                        MsgBox("The radio has custom deviation and/or balance data. When tuned, the custom data will be reset to auto-aligned values.", , "Custom Values Reset")
                    End If

                    ' In the analog pairs, AlignBandWidth is set before the ADEV values load, so a
                    ' slider scroll that follows already sees 2.
                    If AlignBandWidth <> 2 Then
                        Me.rbAnalogProt.Checked = True
                    End If
                    AlignBandWidth = 2

                    Dummy = CStr(currAlignmentData.ADEVAL)
                    Me.hsADEVL.Value = CInt(Val(Dummy))
                    Me.rtbADEVL.Text = Dummy
                    Me.rtbADEVL.SelectionAlignment = HorizontalAlignment.Center

                    Dummy = CStr(currAlignmentData.ADEVAH)
                    Me.hsADEVH.Value = CInt(Val(Dummy))
                    Me.rtbADEVH.Text = Dummy
                    Me.rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

                    If Not SendCmd("*70A" & vbCr, 5, 7) Then
                        If Not SendCmd("*70A" & vbCr, 5, 7) Then
                            MsgBox("Did not set mode.")
                        End If
                    End If

                    ' The length of Echo is stored as a Byte, which holds only 0 to 255. A longer
                    ' reply makes CByte throw OverflowException.
                    DiskLayer.i = CByte(Len(Echo))

                    Me.rbAnalogProt.Enabled = True
                    Me.rb600HzModSetup.Enabled = False
                    Me.rbNXDN_Prot.Enabled = False
                    Me.rbSINE_GEN.Enabled = True
                    Me.rbNXDN1031HzMode.Enabled = False
                    Me.rbSINE_GEN.Enabled = False

                ' Indexes 0 to 4 turn edge alignment off, including the walkie entry even when its
                ' branch above was skipped.
                Case Else
                    EdgeAlignDisable()
            End Select
        Else
            ' Without SuperNarrowEnable, the first edge pair uses the narrow values and the second
            ' uses the analog values.
            Select Case cmbSelectChan.SelectedIndex
                Case 5, 6
                    If CustDevN > 0 Or CustModBAL > 0 Then
                        MsgBox("The radio has custom deviation and/or balance data. When tuned, the custom data will be reset to auto-aligned values.", , "Custom Values Reset")
                    End If

                    Dummy = CStr(currAlignmentData.ADEVNL)
                    Me.hsADEVL.Value = CInt(Val(Dummy))
                    Me.rtbADEVL.Text = Dummy
                    Me.rtbADEVL.SelectionAlignment = HorizontalAlignment.Center

                    Dummy = CStr(currAlignmentData.ADEVNH)
                    Me.hsADEVH.Value = CInt(Val(Dummy))
                    Me.rtbADEVH.Text = Dummy
                    Me.rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

                    If Not SendCmd("*703" & vbCr, 5, 7) Then
                        If Not SendCmd("*703" & vbCr, 5, 7) Then
                            MsgBox("Did not set mode.")
                        End If
                    End If

                    Me.rbAnalogProt.Enabled = False
                    Me.rb600HzModSetup.Enabled = True
                    Me.rbNXDN_Prot.Enabled = True
                    Me.rbSINE_GEN.Enabled = True
                    Me.rbNXDN1031HzMode.Enabled = True
                    Me.rbSINE_GEN.Enabled = True

                    If AlignBandWidth = 2 Then
                        Me.rbNXDN_Prot.Checked = True
                    End If
                    AlignBandWidth = 1

                Case 7, 8
                    If CustDevA > 0 Or CustModBAL > 0 Then
                        MsgBox("The radio has custom deviation and/or balance data. When tuned, the custom data will be reset to auto-aligned values.", , "Custom Values Reset")
                    End If

                    If AlignBandWidth <> 2 Then
                        Me.rbAnalogProt.Checked = True
                    End If
                    AlignBandWidth = 2

                    Dummy = CStr(currAlignmentData.ADEVAL)
                    Me.hsADEVL.Value = CInt(Val(Dummy))
                    Me.rtbADEVL.Text = Dummy
                    Me.rtbADEVL.SelectionAlignment = HorizontalAlignment.Center

                    Dummy = CStr(currAlignmentData.ADEVAH)
                    Me.hsADEVH.Value = CInt(Val(Dummy))
                    Me.rtbADEVH.Text = Dummy
                    Me.rtbADEVH.SelectionAlignment = HorizontalAlignment.Center

                    ' Analog mode here is "*701", not the "*70A" used when SuperNarrowEnable is
                    ' set.
                    If Not SendCmd("*701" & vbCr, 5, 7) Then
                        If Not SendCmd("*701" & vbCr, 5, 7) Then
                            MsgBox("Did not set mode.")
                        End If
                    End If

                    DiskLayer.i = CByte(Len(Echo))

                    Me.rbAnalogProt.Enabled = True
                    Me.rb600HzModSetup.Enabled = False
                    Me.rbNXDN_Prot.Enabled = False
                    Me.rbSINE_GEN.Enabled = True
                    Me.rbNXDN1031HzMode.Enabled = False
                    Me.rbSINE_GEN.Enabled = False

                Case Else
                    EdgeAlignDisable()
            End Select
        End If

        ' The cursor is restored here, but it isn't restored on the early exits near the top,
        ' which return before any wait cursor is set.
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Sends only the channel-select commands, without touching bandwidth or deviation controls. It
    ''' shares LastChannel with cmbSelectChan, so a pick here changes what that combo's custom-data
    ''' check compares against.
    ''' </summary>
    Private Sub cmbSelectChan2_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbSelectChan2.SelectedIndexChanged
        Dim Dummy As String

        If Reading Then Exit Sub

        If cmdTX_RX.Text = "Transmitting" Then cmdTX_RX_Click(sender, e)

        Select Case cmbSelectChan2.SelectedIndex
            Case 4 ' Walkie
                ' Like the first combo, the walkie entry is skipped when TempRamChan2 already
                ' holds 4.
                If TempRamChan2 <> 4 Then
                    Cursor = Cursors.WaitCursor
                    ' Any exception from the "*70C" command is ignored, so "*994" is still sent
                    ' afterwards.
                    Try
                        Call SendCmd("*70C" & vbCr, 5, 7)
                    Catch ex As Exception ' do not need to handle this error.
                    End Try
                    ' "*994" is the channel-select form "*99" followed by index 4, the same form
                    ' the else branch builds.
                    Call SendCmd("*994" & vbCr, 12, 1)
                    TempRamChan2 = 4
                    LastChannel = 4
                End If
            Case Else
                ' A channel with no frequency data is refused. The index is reset to 4, which
                ' raises this event again and selects the walkie.
                If FreqCh(cmbSelectChan2.SelectedIndex, 0) = 0 And FreqCh(cmbSelectChan2.SelectedIndex, 1) = 0 Then
                    MsgBox("The selected channel does not have frequency data.", , "No Channel Data")
                    cmbSelectChan2.SelectedIndex = 4
                    LastChannel = 4
                Else
                    Cursor = Cursors.WaitCursor
                    Dummy = CStr(cmbSelectChan2.SelectedIndex)
                    Call SendCmd("*99" & Dummy & vbCr, 12, 1)
                    TempRamChan2 = 2
                    LastChannel = cmbSelectChan2.SelectedIndex
                End If
        End Select

        Cursor = Cursors.Default
    End Sub

    Private Sub rtbADEVH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbADEVH.Enter
        ' Remembers the box's text on entry. The Enter key and slider handlers also update
        ' OldValue once a value is applied.
        OldValue = CStr(sender.Text)
    End Sub

    Private Sub rtbADEVH_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbADEVH.KeyPress
        ' The new value is applied only when EnterKeypress returns True and the key is a carriage
        ' return. Other keys just edit the text.
        If EnterKeypress(rtbADEVH, e) = True And (e.KeyChar = vbCr) Then
            e.KeyChar = vbNullChar

            sender.MaxLength = MyLength

            ' CInt throws InvalidCastException for text that isn't numeric. The slider throws
            ' ArgumentOutOfRangeException for values outside its range.
            hsADEVH.Value = CInt(rtbADEVH.Text)
            OldValue = rtbADEVH.Text

            Cursor = Cursors.WaitCursor
            Call UpdateADEVH()
            ' The Enter key and the slider both record the change by setting bit 128 of
            ' ChangesMade.
            ChangesMade = ChangesMade Or 128
            ' SortDev runs only after UpdateADEVH has stored the new high value in
            ' currAlignmentData.
            Call SortDev()
            Cursor = Cursors.Default
        End If
    End Sub

    Private Sub rtbDevACh1_TextChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbDevACh1.TextChanged

    End Sub

    Private Sub hsADEVH_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles hsADEVH.Enter
        ' Records the text box's value, not the slider's, as OldValue when the slider gains focus.
        OldValue = rtbADEVH.Text
    End Sub

    Private Sub hsADEVH_Scroll(ByVal sender As Object, ByVal e As System.Windows.Forms.ScrollEventArgs) Handles hsADEVH.Scroll
        ' Focus moves to the text box so it shows the value being scrolled.
        If Not rtbADEVH.Focused Then
            rtbADEVH.Focus()
        End If

        ' Scroll can fire without a change, for example at the end of the range. Only a real
        ' change sends commands, and each step of a drag sends them again.
        If e.NewValue <> e.OldValue Then
            rtbADEVH.Text = CStr(e.NewValue)
            rtbADEVH.SelectionAlignment = HorizontalAlignment.Center
            OldValue = CStr(e.NewValue)

            Cursor = Cursors.WaitCursor
            Call UpdateADEVH()
            ChangesMade = ChangesMade Or 128
            Call SortDev()
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the high deviation in the text box to the radio and rewrites the custom per-channel
    ''' deviations of the current mode. It then stores the text in the field of currAlignmentData
    ''' that matches AlignBandWidth. A failed per-channel write stops it before that store.
    ''' </summary>
    Private Sub UpdateADEVH()
        Dim i As Integer
        Dim offset As Integer
        Dim holdCust As Integer
        Dim holdType As String
        Dim ADEV As Integer

        holdType = ""

        ADEV = CInt(rtbADEVH.Text)

        ' Adds a mode offset to the typed value. For example, 100 with AlignBandWidth 1 becomes
        ' 100 + &H400 = 1124. That number, as decimal text, goes through formattedString after
        ' "*29".
        If AlignBandWidth = 0 Then
            ADEV += &H200
        ElseIf AlignBandWidth = 1 Then
            ADEV += &H400
        ElseIf AlignBandWidth = 2 Then
            ADEV += &H100
        End If

        Call SendCmd("*29" & formattedString(CStr(ADEV), 4) & vbCr, 40, 1)
        ' Copies the reply to "*29" into echo2 before the loop sends any per-channel commands.
        echo2 = echo

        ' Channels 0 to 3. With AlignBandWidth 0, neither If below matches, so holdCust stays 0
        ' and nothing is sent or flagged.
        For i = 0 To 3

            If AlignBandWidth = 2 Then
                holdType = "01"
                holdCust = CustDevA
                offset = Com_EE_DeviationOffset
                ' Per-channel values go as two hex digits without an offset; the type ("01" or
                ' "04") names the mode, as in the per-channel boxes.
                ADEV = currAlignmentData.DEVIATIONA(i)
            End If
            If AlignBandWidth = 1 Then
                holdType = "04"
                holdCust = CustDevN
                ADEV = currAlignmentData.DEVIATIONN(i)
                offset = Com_EE_u16DeviationN
            End If

            ' Bit i of holdCust marks channel i as custom. For example, CustDevN = 5 (binary 0101)
            ' rewrites channels 0 and 2 and clears the flags of channels 1 and 3.
            If holdCust And 2 ^ i Then
                ' On a failed write, BadWrite runs and the method exits. By then "*29" has already
                ' been sent, but the high value is not saved.
                If Not SendCmd20(holdType, formattedHexint(ADEV, 2), CByte(i)) Then
                    Call BadWrite()
                    Exit Sub
                End If
                ' Rewritten channels get the custom flag 128 in the array for the current mode,
                ' and the others get 0.
                If AlignBandWidth = 1 Then
                    currAlignmentData.CustDEVN(i) = 128
                ElseIf AlignBandWidth = 2 Then
                    currAlignmentData.CustDEVA(i) = 128
                End If
            Else
                If AlignBandWidth = 1 Then
                    currAlignmentData.CustDEVN(i) = &H0
                ElseIf AlignBandWidth = 2 Then
                    currAlignmentData.CustDEVA(i) = &H0
                End If

            End If

        Next i
        ' The text is stored as typed, without the offset added for "*29".
        If AlignBandWidth = 0 Then
            currAlignmentData.ADEVSH = rtbADEVH.Text
        ElseIf AlignBandWidth = 1 Then
            currAlignmentData.ADEVNH = rtbADEVH.Text
        ElseIf AlignBandWidth = 2 Then
            currAlignmentData.ADEVAH = rtbADEVH.Text
        End If
    End Sub

    Private Sub rtbADEVL_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbADEVL.Enter
        ' Remembers the low box's text on entry, in the same OldValue that the high-deviation
        ' handlers use.
        OldValue = CStr(sender.Text)
    End Sub
End Class
