' Handles edits to NXDN destination IDs, the unit ID, call-type and squelch-type selectors, and
' protocol/test-mode radio buttons. Each accepted value is stored in RadioData and sent to the
' radio through Comm as a "*02" command: a 4-hex-digit RAM address, a 2-hex-digit byte, and a
' carriage return. 16-bit values go out as two such writes, the high byte at address+1 and then
' the low byte at address. OldValue holds the last accepted text and is restored on Escape, on
' invalid input and on Leave. LoadingFormData and Reading suppress writes while the form is being
' filled, and ChangesMade bit &H800 records that something was sent.
Imports OBVOMEX.Common
Imports DPInvoke
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Text Box Actions"
    ''' <summary>
    ''' A value only takes effect on Enter. "65535" or "All Call" (any case) becomes the all-call
    ''' value 65535. Any other text must pass CompareMinMaxRTB, or the previous value is restored
    ''' and the handler exits before anything is stored or sent.
    ''' </summary>
    Private Sub rtbDestID_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles rtbDestID_1.KeyPress, rtbDestID_2.KeyPress, rtbDestID_3.KeyPress, rtbDestID_4.KeyPress
        Dim A As Integer
        Dim Com_Addr As Integer

        'Disallow spaces in RAN and Group fields
        If e.KeyChar = Convert.ToChar(32) Then
            ' Replacing KeyChar with Chr(0) makes the box drop the keystroke.
            e.KeyChar = Convert.ToChar(0)
            Exit Sub
        End If

        Select Case e.KeyChar
            Case Chr(Keys.Escape)
                e.KeyChar = Convert.ToChar(0)
                ' Escape abandons the edit and puts back the last accepted value.
                sender.Text = CStr(OldValue)
                sender.SelectionAlignment = HorizontalAlignment.Center
            ' Backspace is left alone so normal editing still works.
            Case vbBack
            Case vbCr
                e.KeyChar = Convert.ToChar(0)
                sender.MaxLength = CInt(MyLength)
                ' The check accepts both the numeric form and the text form, so either spelling
                ' stores the same 65535.
                If sender.text = CStr(&HFFFF) Or UCase(sender.text) = "ALL CALL" Then
                    sender.text = "All Call"
                    A = &HFFFF
                    OldValue = "65535"
                Else
                    If Not (CompareMinMaxRTB(sender)) Then
                        sender.Text = CStr(OldValue)
                        sender.Focus()
                        sender.SelectionAlignment = HorizontalAlignment.Center
                        sender.SelectAll()
                        Exit Sub
                    End If
                    ' Val reads the leading numeric part of the text, so "1200" gives 1200.
                    A = CInt(Val(sender.Text))
                    OldValue = CStr(sender.text)
                End If
                sender.SelectionAlignment = HorizontalAlignment.Center
                Me.Cursor = Cursors.WaitCursor

                Select Case sender.name
                    Case "rtbDestID_1"
                        ' Slots are 8 bytes apart: slot n lives at Com_Ram_DestID + 8*(n-1). For
                        ' example, slot 3 is at +16, and the matching DestID array index is n-1.
                        Com_Addr = Com_Ram_DestID + 0
                        RadioData.NXDNPrefs.DestID(0) = A
                    Case "rtbDestID_2"
                        Com_Addr = Com_Ram_DestID + 8
                        RadioData.NXDNPrefs.DestID(1) = A
                    Case "rtbDestID_3"
                        Com_Addr = Com_Ram_DestID + 16
                        RadioData.NXDNPrefs.DestID(2) = A
                    Case "rtbDestID_4"
                        Com_Addr = Com_Ram_DestID + 24
                        RadioData.NXDNPrefs.DestID(3) = A
                    Case "rtbDestID_5"
                        Com_Addr = Com_Ram_DestID + 32
                        RadioData.NXDNPrefs.DestID(4) = A
                    Case "rtbDestID_6"
                        Com_Addr = Com_Ram_DestID + 40
                        RadioData.NXDNPrefs.DestID(5) = A
                    Case "rtbDestID_7"
                        Com_Addr = Com_Ram_DestID + 48
                        RadioData.NXDNPrefs.DestID(6) = A
                    Case "rtbDestID_8"
                        Com_Addr = Com_Ram_DestID + 56
                        RadioData.NXDNPrefs.DestID(7) = A
                End Select

                ' Worked example: for A = 1000, Int(1000/256) = 3 is written as "03" to
                ' Com_Addr+1, and 1000 And 255 = 232 is written as "E8" to Com_Addr. For All Call,
                ' both bytes are "FF".
                Comm.SendChar("*02" & formattedHexint(Com_Addr + 1, 4) & formattedHex(CByte(Int(A / 256)), 2) & vbCr, 300, 1)
                Comm.SendChar("*02" & formattedHexint(Com_Addr, 4) & formattedHex(CByte(A And 255), 2) & vbCr, 300, 1)
                Me.Cursor = Cursors.Default
                ' Bit &H800 is OR-ed in, so any other pending-change bits are kept.
                ChangesMade = ChangesMade Or &H800

                ' If the box ended up empty, the last good value is put back rather than leaving
                ' it blank.
                If sender.text = "" And OldValue <> "" Then
                    sender.Text = CStr(OldValue)
                    sender.focus()
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Works like the destination-ID handler but for the single unit ID at Com_Ram_SUID. It has no
    ''' All Call form, and its Case Else lets only digits through while typing.
    ''' </summary>
    Private Sub rtbGenUnitID_KeyPress(ByVal sender As Object, ByVal e As KeyPressEventArgs) Handles rtbGenUnitID.KeyPress
        Dim A As Integer

        'Disallow spaces in RAN and Group fields
        If e.KeyChar = Convert.ToChar(32) Then
            e.KeyChar = Convert.ToChar(0)
            Exit Sub
        End If

        Select Case e.KeyChar
            Case Chr(Keys.Escape)
                e.KeyChar = Convert.ToChar(0)
                sender.Text = CStr(OldValue)
                sender.SelectionAlignment = HorizontalAlignment.Center
            Case vbBack
            Case vbCr
                e.KeyChar = Convert.ToChar(0)
                sender.MaxLength = CInt(MyLength)
                If Not (CompareMinMaxRTB(sender)) Then
                    sender.Text = CStr(OldValue)
                    sender.Focus()
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    sender.SelectAll()
                Else
                    ' Converting to an integer and back normalises the text, so "0042" is shown
                    ' and stored as "42".
                    A = CInt(sender.Text)
                    sender.text = CStr(A)

                    OldValue = CStr(sender.text)
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    Me.Cursor = Cursors.WaitCursor
                    ' The text is converted to a number implicitly for the division and the And.
                    ' For "300", "01" goes to Com_Ram_SUID+1 and "2C" goes to Com_Ram_SUID.
                    Comm.SendChar("*02" & formattedHexint(Com_Ram_SUID + 1, 4) & formattedHex(CByte(Int(sender.Text / 256)), 2) & vbCr, 300, 1)
                    Comm.SendChar("*02" & formattedHexint(Com_Ram_SUID, 4) & formattedHex(CByte(sender.Text And 255), 2) & vbCr, 300, 1)
                    Me.Cursor = Cursors.Default
                    ' Reads rtbGenUnitID directly; it is the only control wired to this handler,
                    ' so it is the same box as sender.
                    RadioData.NXDNPrefs.SUID = CInt(rtbGenUnitID.Text)
                    ChangesMade = ChangesMade Or &H800
                End If

                If sender.Text = "" And OldValue <> "" Then
                    sender.Text = CStr(OldValue)
                    sender.focus()
                End If
            Case Else
                'Only accept numeric data and spaces.
                If Char.IsDigit(e.KeyChar) Then
                    sender.SelectionAlignment = HorizontalAlignment.Center
                Else
                    ' Setting Handled keeps the character out of the box, which, together with the
                    ' space check above, leaves digits, Backspace, Enter and Escape as the only
                    ' usable keys.
                    e.Handled = True 'ignore all non-numeric data.
                End If
        End Select
    End Sub

    ''' <summary>
    ''' Text typed but never confirmed with Enter is thrown away when focus leaves, because OldValue
    ''' only changes on an accepted Enter.
    ''' </summary>
    Private Sub rtbGenUnitID_Leave(ByVal sender As Object, ByVal e As EventArgs) Handles rtbGenUnitID.Leave
        If Not (OldValue = sender.Text) Then
            sender.Text = CStr(OldValue)
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
#End Region
#Region "Combo Box Actions"
    ''' <summary>
    ''' Each selector maps its index to a stored call-type code: 0 stays 0, 1 stays 1, and 2 becomes
    ''' 4. Index 0 also disables that row's destination-ID box. Only the row that raised the event
    ''' is written to the radio, as one byte at Com_Ram_CallType + 8*(row-1).
    ''' </summary>
    Private Sub cmbTXCallType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbTXCallType_1.SelectedIndexChanged, cmbTXCallType_2.SelectedIndexChanged, cmbTXCallType_3.SelectedIndexChanged, cmbTXCallType_4.SelectedIndexChanged
        Dim add As Integer
        Dim sendByte As Integer

        ' While the form is loading, nothing is stored, no box is enabled or disabled, and nothing
        ' is sent.
        If LoadingFormData Then
            Exit Sub
        End If

        ' All four rows are re-mapped on every change, not just the sender. An index outside 0–2,
        ' such as -1 with no selection, leaves that row's stored code as it was.
        If cmbTXCallType_1.SelectedIndex = 0 Then RadioData.NXDNPrefs.TXCallType(0) = 0
        If cmbTXCallType_1.SelectedIndex = 1 Then RadioData.NXDNPrefs.TXCallType(0) = 1
        If cmbTXCallType_1.SelectedIndex = 2 Then RadioData.NXDNPrefs.TXCallType(0) = 4
        If cmbTXCallType_2.SelectedIndex = 0 Then RadioData.NXDNPrefs.TXCallType(1) = 0
        If cmbTXCallType_2.SelectedIndex = 1 Then RadioData.NXDNPrefs.TXCallType(1) = 1
        If cmbTXCallType_2.SelectedIndex = 2 Then RadioData.NXDNPrefs.TXCallType(1) = 4
        If cmbTXCallType_3.SelectedIndex = 0 Then RadioData.NXDNPrefs.TXCallType(2) = 0
        If cmbTXCallType_3.SelectedIndex = 1 Then RadioData.NXDNPrefs.TXCallType(2) = 1
        If cmbTXCallType_3.SelectedIndex = 2 Then RadioData.NXDNPrefs.TXCallType(2) = 4
        If cmbTXCallType_4.SelectedIndex = 0 Then RadioData.NXDNPrefs.TXCallType(3) = 0
        If cmbTXCallType_4.SelectedIndex = 1 Then RadioData.NXDNPrefs.TXCallType(3) = 1
        If cmbTXCallType_4.SelectedIndex = 2 Then RadioData.NXDNPrefs.TXCallType(3) = 4

        Select Case sender.name
            Case "cmbTXCallType_1"
                If cmbTXCallType_1.SelectedIndex = 0 Then
                    rtbDestID_1.Enabled = False
                Else
                    rtbDestID_1.Enabled = True
                End If
                sendByte = RadioData.NXDNPrefs.TXCallType(0)
                add = Com_Ram_CallType + 0
            Case "cmbTXCallType_2"
                If cmbTXCallType_2.SelectedIndex = 0 Then
                    rtbDestID_2.Enabled = False
                Else
                    rtbDestID_2.Enabled = True
                End If
                sendByte = RadioData.NXDNPrefs.TXCallType(1)
                add = Com_Ram_CallType + 8
            Case "cmbTXCallType_3"
                If cmbTXCallType_3.SelectedIndex = 0 Then
                    rtbDestID_3.Enabled = False
                Else
                    rtbDestID_3.Enabled = True
                End If
                sendByte = RadioData.NXDNPrefs.TXCallType(2)
                add = Com_Ram_CallType + 16
            Case "cmbTXCallType_4"
                If cmbTXCallType_4.SelectedIndex = 0 Then
                    rtbDestID_4.Enabled = False
                Else
                    rtbDestID_4.Enabled = True
                End If
                sendByte = RadioData.NXDNPrefs.TXCallType(3)
                add = Com_Ram_CallType + 24
        End Select

        ' The call type is a single byte, so one write covers it, for example code 4 is sent as
        ' "04".
        Comm.SendChar("*02" & formattedHexint(add, 4) & formattedHex(CByte(sendByte), 2) & vbCr, 300, 1)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' The squelch-type index is stored unchanged as the byte value. Index 0 disables both the RX
    ''' RAN and RX Group boxes, 1 enables only RAN, 2 enables only Group, and 3 enables both. Row n
    ''' writes to Com_Ram_SQ_Type + 8*(n-1).
    ''' </summary>
    Private Sub cmbSQType_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles cmbSQType_1.SelectedIndexChanged, cmbSQType_2.SelectedIndexChanged, cmbSQType_3.SelectedIndexChanged, cmbSQType_4.SelectedIndexChanged
        Dim add As Integer
        Dim rcvData As Integer
        Select Case sender.name
            Case "cmbSQType_1"
                rcvData = cmbSQType_1.SelectedIndex
                add = Com_Ram_SQ_Type + 0
                RadioData.NXDNPrefs.SQType(0) = CByte(rcvData)
                'enable/Not RX RAN
                If rcvData = 0 Then
                    rtbRX_RAN_1.Enabled = False
                    rtbRX_Group_1.Enabled = False
                ElseIf rcvData = 1 Then
                    rtbRX_RAN_1.Enabled = True
                    rtbRX_Group_1.Enabled = False
                ElseIf rcvData = 2 Then
                    rtbRX_RAN_1.Enabled = False
                    rtbRX_Group_1.Enabled = True
                ElseIf rcvData = 3 Then
                    rtbRX_RAN_1.Enabled = True
                    rtbRX_Group_1.Enabled = True
                End If
            Case "cmbSQType_2"
                rcvData = cmbSQType_2.SelectedIndex
                add = Com_Ram_SQ_Type + 8
                RadioData.NXDNPrefs.SQType(1) = CByte(rcvData)
                'enable/Not RX RAN
                If rcvData = 0 Then
                    rtbRX_RAN_2.Enabled = False
                    rtbRX_Group_2.Enabled = False
                ElseIf rcvData = 1 Then
                    rtbRX_RAN_2.Enabled = True
                    rtbRX_Group_2.Enabled = False
                ElseIf rcvData = 2 Then
                    rtbRX_RAN_2.Enabled = False
                    rtbRX_Group_2.Enabled = True
                ElseIf rcvData = 3 Then
                    rtbRX_RAN_2.Enabled = True
                    rtbRX_Group_2.Enabled = True
                End If
            Case "cmbSQType_3"
                rcvData = cmbSQType_3.SelectedIndex
                add = Com_Ram_SQ_Type + 16
                RadioData.NXDNPrefs.SQType(2) = CByte(rcvData)
                'enable/Not RX RAN
                If rcvData = 0 Then
                    rtbRX_RAN_3.Enabled = False
                    rtbRX_Group_3.Enabled = False
                ElseIf rcvData = 1 Then
                    rtbRX_RAN_3.Enabled = True
                    rtbRX_Group_3.Enabled = False
                ElseIf rcvData = 2 Then
                    rtbRX_RAN_3.Enabled = False
                    rtbRX_Group_3.Enabled = True
                ElseIf rcvData = 3 Then
                    rtbRX_RAN_3.Enabled = True
                    rtbRX_Group_3.Enabled = True
                End If
            Case "cmbSQType_4"
                rcvData = cmbSQType_4.SelectedIndex
                add = Com_Ram_SQ_Type + 24
                RadioData.NXDNPrefs.SQType(3) = CByte(rcvData)
                'enable/Not RX RAN
                If rcvData = 0 Then
                    rtbRX_RAN_4.Enabled = False
                    rtbRX_Group_4.Enabled = False
                ElseIf rcvData = 1 Then
                    rtbRX_RAN_4.Enabled = True
                    rtbRX_Group_4.Enabled = False
                ElseIf rcvData = 2 Then
                    rtbRX_RAN_4.Enabled = False
                    rtbRX_Group_4.Enabled = True
                ElseIf rcvData = 3 Then
                    rtbRX_RAN_4.Enabled = True
                    rtbRX_Group_4.Enabled = True
                End If
        End Select

        ' The loading check comes after the switch, so RadioData and the box enable states are
        ' still updated when values are loaded. Only the write to the radio is skipped.
        If LoadingFormData Then
            'load value only.
            Exit Sub
        End If
        Comm.SendCmd("*02" & formattedHexint(add, 4) & formattedHex(CByte(rcvData), 2) & vbCr, 1, 1)
        Me.Cursor = Cursors.Default
    End Sub
#End Region
#Region "Radio Button Actions"
    ''' <summary>
    ''' Each protocol/test-mode button sets its own TestPinMode code: analog 3, NXDN 11, 600 Hz 2,
    ''' 1031 Hz 4, sine generator 5, TX carrier 6. The button being unchecked also raises
    ''' CheckedChanged, so the write happens only for the button that became checked, and never
    ''' while Reading is set.
    ''' </summary>
    Private Sub rbAnalogProt_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbAnalogProt.CheckedChanged
        If LoadingFormData Then
            Exit Sub
        End If
        If rbAnalogProt.Checked Then
            TestPinMode = 3
            If Reading = False Then UpdateRamProtocol()
        End If
    End Sub

    ''' <summary>
    ''' This handler has no loading check, so during loading only the Reading flag keeps the write
    ''' from being sent.
    ''' </summary>
    Private Sub rbNXDN_Prot_CheckedChanged(ByVal sender As Object, ByVal e As EventArgs) Handles rbNXDN_Prot.CheckedChanged
        If rbNXDN_Prot.Checked Then
            TestPinMode = 11
            If Reading = False Then UpdateRamProtocol()
        End If
    End Sub

    ''' <summary>
    ''' Besides selecting mode 2, this button controls the eight deviation boxes. Selecting it
    ''' disables them, and selecting any other button runs the Else branch and re-enables them.
    ''' Because of the early exit, their enable state is not touched while loading.
    ''' </summary>
    Private Sub rb600HzModSetup_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rb600HzModSetup.CheckedChanged
        If LoadingFormData Then
            Exit Sub
        End If
        If rb600HzModSetup.Checked = True Then
            rtbDevACh1.Enabled = False
            rtbDevACh2.Enabled = False
            rtbDevACh3.Enabled = False
            rtbDevACh4.Enabled = False
            rtbDevNCh1.Enabled = False
            rtbDevNCh2.Enabled = False
            rtbDevNCh3.Enabled = False
            rtbDevNCh4.Enabled = False

            TestPinMode = 2
            If Reading = False Then UpdateRamProtocol()
        Else
            rtbDevACh1.Enabled = True
            rtbDevACh2.Enabled = True
            rtbDevACh3.Enabled = True
            rtbDevACh4.Enabled = True
            rtbDevNCh1.Enabled = True
            rtbDevNCh2.Enabled = True
            rtbDevNCh3.Enabled = True
            rtbDevNCh4.Enabled = True
        End If
    End Sub

    Private Sub rbNXDN1031HzMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbNXDN1031HzMode.CheckedChanged
        If rbNXDN1031HzMode.Checked = True Then
            TestPinMode = 4
            If Reading = False Then UpdateRamProtocol()
        End If
    End Sub

    ''' <summary>
    ''' The sine-generator mode disables the four MODBAL boxes and re-enables them when another mode
    ''' is chosen. It does this even while Reading is set; only the write is skipped then.
    ''' </summary>
    Private Sub rbSINE_GEN_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbSINE_GEN.CheckedChanged
        If rbSINE_GEN.Checked = True Then
            TestPinMode = 5
            rtbMODBALCh1.Enabled = False
            rtbMODBALCh2.Enabled = False
            rtbMODBALCh3.Enabled = False
            rtbMODBALCh4.Enabled = False

            If Reading = False Then UpdateRamProtocol()
        Else
            rtbMODBALCh1.Enabled = True
            rtbMODBALCh2.Enabled = True
            rtbMODBALCh3.Enabled = True
            rtbMODBALCh4.Enabled = True
        End If
    End Sub

    Private Sub rbTXCarrierMode_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles rbTXCarrierMode.CheckedChanged

        If rbTXCarrierMode.Checked = True Then
            TestPinMode = 6
            If Reading = False Then UpdateRamProtocol()
        End If
    End Sub

    ''' <summary>
    ''' Writes the current TestPinMode as one byte to Com_Ram_u8protocol, for example NXDN mode 11
    ''' is sent as "0B". It then mirrors the value into ModemPrefs.Protocol. Callers must set
    ''' TestPinMode first. Refresh repaints the form, including the new radio-button state, before
    ''' the send runs.
    ''' </summary>
    Private Sub UpdateRamProtocol()
        Me.Refresh()
        Me.Cursor = Cursors.WaitCursor
        Comm.SendChar("*02" & formattedHexint(Com_Ram_u8protocol, 4) & formattedHex(TestPinMode, 2) & vbCr, 300, 1)
        ChangesMade = ChangesMade Or &H800
        RadioData.ModemPrefs.Protocol = TestPinMode
        Me.Cursor = Cursors.Default
    End Sub

#End Region
#Region "Entry Box Routines"
    ''' <summary>
    ''' Records the deviation box's text on entry so there is a value to fall back on.
    ''' </summary>
    Private Sub rtbDevACh_Enter(ByVal sender As Object, ByVal e As EventArgs) Handles rtbDevACh1.Enter, rtbDevACh2.Enter, rtbDevACh3.Enter, rtbDevACh4.Enter
        OldValue = CStr(sender.Text)
    End Sub

#End Region

End Class
