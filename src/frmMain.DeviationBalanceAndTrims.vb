' Handles the alignment controls for low deviation, high and low balance, and TX and RX frequency
' trim, each a rich text box paired with a horizontal scroll bar. A commit comes from Enter in the
' box or from a scroll that changes the value; it sends a * command to the radio through SendCmd,
' updates currAlignmentData and ORs a section bit into ChangesMade. For deviation and balance, the
' Update routine copies the reply in Echo to Echo2, and the matching Sort routine then parses four
' hex fields from Echo2 into the deviation or MODBAL array and reloads the on-screen table, so
' Update must run before Sort. OldValue is shared by all sections and holds the last accepted
' text, which is used to revert rejected or cancelled entries. Check4CustBalDev turns the
' per-entry custom flags, which the Update routines clear, into bitmasks.
Option Explicit On

Imports System.Threading

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

    '*******************************************************************************
    'ADEVL adev low
    '*******************************************************************************
    '-------------------------------------------------------------------------------
    '************************************************************

    Private Sub rtbADEVL_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbADEVL.KeyPress
        ' A commit happens only when EnterKeypress returns True and the key is a carriage return;
        ' the key is then cleared so the box does not receive it.
        If EnterKeypress(rtbADEVL, e) = True Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ChrW(0)
                sender.MaxLength = MyLength
                ' The scroll bar is synced first. CInt throws if the text is not a whole number,
                ' and setting a Value outside the bar's Minimum..Maximum throws
                ' ArgumentOutOfRangeException.
                hsADEVL.Value = CInt(rtbADEVL.Text)
                OldValue = rtbADEVL.Text
                Me.Cursor = Cursors.WaitCursor
                ' UpdateADEVL must run before SortDev because it fills Echo2 with the radio reply
                ' that SortDev parses.
                UpdateADEVL()
                ' Bit &H80 marks deviation edits; the other sections OR in &H100, &H20 and &H400,
                ' so the bits accumulate and are never cleared here.
                ChangesMade = ChangesMade Or &H80S
                SortDev()
                Me.Cursor = Cursors.Default
            End If
        End If

    End Sub

    Private Sub hsADEVL_Enter(sender As Object, e As System.EventArgs) Handles hsADEVL.Enter
        OldValue = rtbADEVL.Text
    End Sub

    Private Sub hsADEVL_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles hsADEVL.Scroll
        If rtbADEVL.Focused = False Then
            rtbADEVL.Focus()
        End If
        ' Only a real change sends a command; a scroll event that leaves the value the same does
        ' nothing. No range check is needed because the bar's own limits bound NewValue.
        If e.NewValue <> e.OldValue Then
            rtbADEVL.Text = CStr(e.NewValue)
            OldValue = CStr(e.NewValue)
            rtbADEVL.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor
            UpdateADEVL()
            ChangesMade = ChangesMade Or &H80S
            SortDev()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Bit n of a mask is set when entry n of the matching Cust array is nonzero; for example,
    ''' CustMODBAL = {0, 5, 0, 1} gives CustModBAL = 2 Or 8 = 10. Every mask is zeroed first, so
    ''' stale bits never survive.
    ''' </summary>
    Public Function Check4CustBalDev() As Boolean
        'Sets the Custom RCDs
        CustModBAL = 0
        CustDevA = 0
        CustDevS = 0
        CustDevN = 0

        ' X And Not 0 is X And -1, which is X itself, so the test only asks whether the entry is
        ' nonzero.
        If currAlignmentData.CustMODBAL(0) And Not 0 Then
            CustModBAL = CByte(CustModBAL Or 1)
        End If
        If currAlignmentData.CustMODBAL(1) And Not 0 Then
            CustModBAL = CByte(CustModBAL Or 2)
        End If
        If currAlignmentData.CustMODBAL(2) And Not 0 Then
            CustModBAL = CByte(CustModBAL Or 4)
        End If
        If currAlignmentData.CustMODBAL(3) And Not 0 Then
            CustModBAL = CByte(CustModBAL Or 8)
        End If
        ' Only one deviation mask is rebuilt. With SuperNarrowEnable indexes 5 and 6 use S, 7 and
        ' 8 use N, 9 and 10 use A; without it 5 and 6 use N and 7 and 8 use A, as cmbSelectChan
        ' maps them. Any other channel index leaves all three at 0.
        Select Case cmbSelectChan.SelectedIndex + If(SuperNarrowEnable, 0, 2)
            Case 5, 6
                If currAlignmentData.CustDEVS(0) And Not 0 Then
                    CustDevS = CByte(CustDevS Or 1)
                End If
                If currAlignmentData.CustDEVS(1) And Not 0 Then
                    CustDevS = CByte(CustDevS Or 2)
                End If
                If currAlignmentData.CustDEVS(2) And Not 0 Then
                    CustDevS = CByte(CustDevS Or 4)
                End If
                If currAlignmentData.CustDEVS(3) And Not 0 Then
                    CustDevS = CByte(CustDevS Or 8)
                End If

            Case 7, 8

                If currAlignmentData.CustDEVN(0) And Not 0 Then
                    CustDevN = CByte(CustDevN Or 1)
                End If
                If currAlignmentData.CustDEVN(1) And Not 0 Then
                    CustDevN = CByte(CustDevN Or 2)
                End If
                If currAlignmentData.CustDEVN(2) And Not 0 Then
                    CustDevN = CByte(CustDevN Or 4)
                End If
                If currAlignmentData.CustDEVN(3) And Not 0 Then
                    CustDevN = CByte(CustDevN Or 8)
                End If
            Case 9, 10

                If currAlignmentData.CustDEVA(0) And Not 0 Then
                    CustDevA = CByte(CustDevA Or 1)
                End If
                If currAlignmentData.CustDEVA(1) And Not 0 Then
                    CustDevA = CByte(CustDevA Or 2)
                End If
                If currAlignmentData.CustDEVA(2) And Not 0 Then
                    CustDevA = CByte(CustDevA Or 4)
                End If
                If currAlignmentData.CustDEVA(3) And Not 0 Then
                    CustDevA = CByte(CustDevA Or 8)
                End If

        End Select

        Return True
    End Function

    ''' <summary>
    ''' The value sent with *27 is the box's number plus a band offset: 512 for BandS, 1024 for
    ''' BandN and 256 for any other band. For example, 30 on BandN goes out as 1054, passed to
    ''' formattedString with width 4.
    ''' </summary>
    Private Sub UpdateADEVL()
        Dim eeAddress As Integer
        Dim custDev As Integer
        Dim ct As Integer
        Dim devValue As Integer
        devValue = CInt(rtbADEVL.Text)
        If AlignBandWidth = BandS Then
            devValue += &H200S '512
        ElseIf AlignBandWidth = BandN Then
            devValue += &H400S
        Else
            devValue += &H100S
        End If

        ' SendCmd leaves the radio's reply in Echo; it is copied into Echo2, which SortDev reads
        ' after this routine returns.
        SendCmd("*27" & formattedString(CStr(devValue), 4) & vbCr, 40, 1)
        Echo2 = Echo
        ' The loop's effect on currAlignmentData is to zero the four custom deviation flags of the
        ' active band, so Check4CustBalDev then finds no custom bits for that band.
        For ct = 0 To 3

            If AlignBandWidth = BandW Then
                custDev = CustDevA   '.DevA[rxbw_bwsel+1]'
                eeAddress = Com_EE_DeviationOffset
                devValue = currAlignmentData.DEVIATIONA(ct)
                devValue += &H100S  '256'
            End If

            If AlignBandWidth = BandS Then
                custDev = CustDevS    '.DevS[rxbw_bwsel+1]'
                devValue = currAlignmentData.DEVIATIONS(ct)
                devValue += &H200S '512
                eeAddress = Com_EE_u16DeviationS
            End If

            If AlignBandWidth = BandN Then
                custDev = CustDevN   '.DevN[rxbw_bwsel+1]'
                devValue = currAlignmentData.DEVIATIONN(ct)
                devValue += &H400S
                eeAddress = Com_EE_u16DeviationN
            End If

            If AlignBandWidth = BandW Then currAlignmentData.CustDEVA(ct) = 0
            If AlignBandWidth = BandS Then currAlignmentData.CustDEVS(ct) = 0
            If AlignBandWidth = BandN Then currAlignmentData.CustDEVN(ct) = 0

        Next
        ' Only the field for the active band is written; each band keeps its own low deviation
        ' value.
        If AlignBandWidth = BandW Then currAlignmentData.ADEVAL = CUShort(rtbADEVL.Text)
        If AlignBandWidth = BandS Then currAlignmentData.ADEVSL = CUShort(rtbADEVL.Text)
        If AlignBandWidth = BandN Then currAlignmentData.ADEVNL = CUShort(rtbADEVL.Text)

    End Sub
    ''' <summary>
    ''' Parses four 4-digit hex fields, each followed by one separator character, starting 7
    ''' characters after the first '*' of Echo2. With '*' at position 1, the fields are read at
    ''' positions 8, 13, 18 and 23. If there is no '*', InStr returns 0 and parsing starts at
    ''' position 7.
    ''' </summary>
    Private Sub SortDev()
        Dim custDev As Integer
        Dim ct As Integer
        Dim startPos As Short
        startPos = CShort(InStr(Echo2, "*") + 7)
        If AlignBandWidth = BandW Then custDev = CustDevA
        If AlignBandWidth = BandS Then custDev = CustDevS
        If AlignBandWidth = BandN Then custDev = CustDevN
        For ct = 0 To 3
            ' CByte throws OverflowException if a parsed field is above 255, so each field must
            ' hold a value from 0 to 255.
            If AlignBandWidth = BandW Then currAlignmentData.DEVIATIONA(ct) = CByte(hex2num(Mid(Echo2, startPos + 5 * ct, 4)))
            If AlignBandWidth = BandS Then currAlignmentData.DEVIATIONS(ct) = CByte(hex2num(Mid(Echo2, startPos + 5 * ct, 4)))
            If AlignBandWidth = BandN Then currAlignmentData.DEVIATIONN(ct) = CByte(hex2num(Mid(Echo2, startPos + 5 * ct, 4)))
        Next ct
        ' The table is reloaded only after all four entries of the active band have been replaced.
        LoadDevTable()

    End Sub
    '*******************************************************************************
    'ABALH    adev lockout time high
    '*******************************************************************************
    '-------------------------------------------------------------------------------
    '************************************************************

    Private Sub rtbAbalH_Enter(sender As Object, e As EventArgs) Handles rtbABALH.Enter
        ' Captures the text on focus so that OldValue holds the value from before editing.
        OldValue = sender.Text

    End Sub

    Private Sub rtbAbalH_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbABALH.KeyPress
        If EnterKeypress(rtbABALH, e) = True Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ChrW(0)
                sender.MaxLength = MyLength
                hsABALH.Value = CInt(rtbABALH.Text)
                Me.Cursor = Cursors.WaitCursor
                UpdateAbalH()
                ' High and low balance share change bit &H100 and the same SortABal parse.
                ChangesMade = ChangesMade Or &H100S
                SortABal()
                Me.Cursor = Cursors.Default
            End If
        End If

    End Sub

    Private Sub hsAbalH_Enter(sender As Object, e As System.EventArgs) Handles hsABALH.Enter
        OldValue = rtbABALH.Text
    End Sub

    Private Sub hsAbalH_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles hsABALH.Scroll
        If rtbABALH.Focused = False Then
            rtbABALH.Focus()

        End If
        If e.NewValue <> e.OldValue Then
            rtbABALH.Text = CStr(e.NewValue)
            OldValue = CStr(e.NewValue)
            rtbABALH.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor
            ' The same Update-then-Sort order as the key path applies, because SortABal reads the
            ' Echo2 that UpdateAbalH just stored.
            UpdateAbalH()
            ChangesMade = ChangesMade Or &H100S
            SortABal()
            Me.Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Sends the high balance value with command *26 through a three-wide formattedString, keeps
    ''' the reply in Echo2 for SortABal, and clears all four custom balance flags so
    ''' Check4CustBalDev then reports no custom balance bits.
    ''' </summary>
    Private Sub UpdateAbalH()
        Dim ct As Integer
        SendCmd("*26" & formattedString(rtbABALH.Text, 3) & vbCr, 40, 1)
        Echo2 = Echo
        For ct = 0 To 3
            currAlignmentData.CustMODBAL(ct) = 0
        Next
        currAlignmentData.ABALH = CUShort(rtbABALH.Text)
    End Sub
    '*******************************************************************************
    'ABALL adev lockout time low
    '*******************************************************************************
    '-------------------------------------------------------------------------------
    '************************************************************

    Private Sub rtbABALL_Enter(sender As Object, e As EventArgs) Handles rtbABALL.Enter
        OldValue = sender.Text

    End Sub

    Private Sub rtbAbalL_KeyPress(sender As Object, e As KeyPressEventArgs) Handles rtbABALL.KeyPress
        If EnterKeypress(rtbABALL, e) = True Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ChrW(0)
                sender.MaxLength = MyLength
                hsABALL.Value = CInt(rtbABALL.Text)
                Me.Cursor = Cursors.WaitCursor
                UpdateAbalL()
                ChangesMade = ChangesMade Or &H100S
                SortABal()
                Me.Cursor = Cursors.Default
            End If
        End If

    End Sub

    Private Sub hsABALL_Enter(sender As Object, e As System.EventArgs) Handles hsABALL.Enter
        OldValue = rtbABALL.Text
    End Sub

    Private Sub hsAbalL_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles hsABALL.Scroll
        If rtbABALL.Focused = False Then
            rtbABALL.Focus()
        End If
        If e.NewValue <> e.OldValue Then
            rtbABALL.Text = CStr(e.NewValue)
            OldValue = CStr(e.NewValue)
            rtbABALL.SelectionAlignment = HorizontalAlignment.Center
            Me.Cursor = Cursors.WaitCursor
            UpdateAbalL()
            ChangesMade = ChangesMade Or &H100S
            SortABal()
            Me.Cursor = Cursors.Default
        End If
    End Sub
    ''' <summary>
    ''' Reads four 4-digit hex fields into MODBAL, starting one character earlier than SortDev does;
    ''' with '*' at position 1, they are read at positions 7, 12, 17 and 22. The replies to both *24
    ''' and *26 are parsed this way, and CByte requires each field to be at most 255.
    ''' </summary>
    Private Sub SortABal()
        Dim startPos As Short
        Dim ct As Integer
        startPos = CShort(InStr(Echo2, "*") + 6)
        For ct = 0 To 3
            currAlignmentData.MODBAL(ct) = CByte(hex2num(Mid(Echo2, startPos + 5 * ct, 4)))
        Next ct
        LoadBalTable()

    End Sub

    ''' <summary>
    ''' Matches UpdateAbalH except that command *24 is sent and ABALL is stored.
    ''' </summary>
    Private Sub UpdateAbalL()
        Dim sampleEcho As String
        Dim ct As Integer

        SendCmd("*24" & formattedString(rtbABALL.Text, 3) & vbCr, 40, 1)
        sampleEcho = "000B 007A 000B 002B 0050 0074 0095 00B9   "
        Echo2 = Echo
        For ct = 0 To 3
            currAlignmentData.CustMODBAL(ct) = 0
        Next
        currAlignmentData.ABALL = CUShort(rtbABALL.Text)

    End Sub
    '*******************************************************************************
    'TX Freq
    '*******************************************************************************
    '-------------------------------------------------------------------------------
    '************************************************************

    Private Sub hsTXFreq_Scroll(sender As Object, e As System.Windows.Forms.ScrollEventArgs) Handles hsTXFreq.Scroll
        If rtbTXFreq.Focused = False Then
            rtbTXFreq.Focus()
        End If
        ' Unlike the key path, this path does no Range check, because the scroll bar's limits
        ' already bound the value.
        If e.NewValue <> e.OldValue Then
            rtbTXFreq.Text = CStr(e.NewValue)
            rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center
            OldValue = rtbTXFreq.Text
            Me.Cursor = Cursors.WaitCursor
            UpdateTXFreq()
            ChangesMade = ChangesMade Or &H20S
            Me.Cursor = Cursors.Default
        End If
    End Sub
    '************************************************************
    'locks out anything but numbers
    'changing tx frequency
    Private Sub rtbTXFreq_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq.KeyPress
        ' Space is dropped, Escape reverts to OldValue and resyncs the bar, Backspace passes
        ' through, Enter commits after a range check, and any other key is kept only if it is a
        ' digit or '-'.
        Dim Allowable As String
        If e.KeyChar = ChrW(Keys.Space) Then
            e.KeyChar = ChrW(0)
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            e.KeyChar = ChrW(0)
            sender.Text = OldValue
            hsTXFreq.Value = CInt(rtbTXFreq.Text)
        ElseIf e.KeyChar <> Chr(Keys.Back) Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ChrW(0) 'get rid of the beep
                'this overwrites the *CAL value
                sender.MaxLength = MyLength
                ' On failure the box reverts to OldValue and its whole text is selected, so the
                ' next keystroke replaces it; nothing is sent to the radio and ChangesMade is
                ' unchanged.
                If Range.CompareMinMaxRTB(rtbTXFreq) = False Then 'comparing this value to the minimum and maximum allowable value
                    rtbTXFreq.Text = OldValue
                    rtbTXFreq.Focus()
                    rtbTXFreq.Select(0, rtbTXFreq.Text.Length)
                Else
                    hsTXFreq.Value = CInt(rtbTXFreq.Text)

                    OldValue = rtbTXFreq.Text
                    Me.Cursor = Cursors.WaitCursor
                    UpdateTXFreq()
                    ChangesMade = ChangesMade Or &H20S
                End If
                ' This runs even when the range check failed, a case where the wait cursor was
                ' never set.
                Me.Cursor = Cursors.Default

            Else
                Allowable = "0123456789-"
                ' InStr returns 0 when the character is not in the list, so the key is discarded;
                ' '-' is accepted at any position in the text.
                If InStr(Allowable, e.KeyChar) <= 0 Then e.KeyChar = ChrW(0)
            End If
        End If
        rtbTXFreq.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    Private Sub hsTXFreq_Enter(sender As Object, e As System.EventArgs) Handles hsTXFreq.Enter
        ' When the bar gets focus, its current value becomes the revert target.
        OldValue = CStr(hsTXFreq.Value)
    End Sub
    Private Sub UpdateTXFreq()
        'this sends the calibration vaule that is being entered to the radio
        'then overwritten when a different key is pressed
        'added so that the radio receives the adjusted freq
        SendCmd("*96" & Chr(13), 8, 1)
        Dim ct As Integer
        Dim freqWord As Integer
        Dim starPos As Short
        ' The character 6 places after the first '*' in the reply to *96 is read as the radio
        ' state, and 'T' is the only value tested. For a reply whose '*' is at position 1, that is
        ' character 7.
        starPos = CShort(InStr(Echo, "*"))
        Dim radio_state As String = Mid(Echo, starPos + 6, 1)

        ' Val yields 0 for empty or non-numeric text, so such text takes the positive branch. The
        ' magnitude is sent with an explicit sign, so -20 goes out as *16- followed by
        ' formattedString("20", 4).
        If Val(rtbTXFreq.Text) < 0 Then

            If radio_state = "T" Then
                SendCmd("*16-" & formattedString(CStr(Math.Abs(Val(rtbTXFreq.Text))), 4) & vbCr, 1, 1) 'adjusts the transit frequency -TXFreq

            Else

                ' When the state is not 'T', *16 is sent between *13 and *14, with 100 ms pauses
                ' between the three commands; in state 'T', *16 is sent alone.
                SendCmd("*13" & vbCr, 1, 1)
                Thread.Sleep(100)
                SendCmd("*16-" & formattedString(CStr(Math.Abs(Val(rtbTXFreq.Text))), 4) & vbCr, 1, 1)
                Thread.Sleep(100)
                SendCmd("*14" & vbCr, 1, 1)

            End If
        Else
            If radio_state = "T" Then
                SendCmd("*16+" & formattedString(CStr(Val(rtbTXFreq.Text)), 4) & vbCr, 1, 1)  'adjusts the transit frequency +TXFreq
            Else
                SendCmd("*13" & vbCr, 1, 1)
                Thread.Sleep(100)
                SendCmd("*16+" & formattedString(CStr(Val(rtbTXFreq.Text)), 4) & vbCr, 1, 1)
                Thread.Sleep(100)
                SendCmd("*14" & vbCr, 1, 1)
            End If
        End If
        ' Stored word = the signed offset as 16 bits, split into high and low bytes, as the read
        ' side decodes it. For example, -20 gives &HFFEC. The same word goes into all four rows.
        freqWord = CInt(rtbTXFreq.Text) And &HFFFF
        For ct = 0 To 3
            ' The high byte goes to column 1 and the low byte to column 0. For -20, &HFFEC gives
            ' Int(65516 / 256) = 255 and 65516 And 255 = 236.
            currAlignmentData.TX_FR_REF(ct, 1) = CByte(Int(freqWord / 256) And 255)
            currAlignmentData.TX_FR_REF(ct, 0) = CByte(Int(freqWord And 255))
        Next

        ' A final 100 ms pause ends the update; like the pauses above, it runs on the UI thread,
        ' so the form does not respond while it waits.
        Thread.Sleep(100)


    End Sub
    '-------------------------------------------------------------------------------------
    '*******************************************************************************
    'rx Freq
    '*******************************************************************************
    '-------------------------------------------------------------------------------
    '************************************************************

    Private Sub UpdateRXFreq()
        'this sends the calibration vaule that is being entered to the radio
        'then overwritten when a different key is pressed
        'added so that the radio receives the adjusted freq
        SendCmd("*96" & Chr(13), 8, 1)
        Dim ct As Integer
        Dim RxFreq As Integer
        Dim freqWord As Integer
        Dim starPos As Short
        ' This is the same status query as in UpdateTXFreq, but here state 'T' refuses the change
        ' outright, and the RX path never sends *16 between *13 and *14.
        starPos = CShort(InStr(Echo, "*"))
        Dim radio_state As String = Mid(Echo, starPos + 6, 1)
        If radio_state = "T" Then
            rtbRXFreq.Text = OldValue
            rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center
            MsgBox("RX frequency can not be set while transmitting.", vbCritical, "Radio is Transmitting")
        Else
            ' An empty box is replaced with 128 before sending, so it goes out as *16+ with 128
            ' and is also what gets stored below.
            If rtbRXFreq.Text = "" Then rtbRXFreq.Text = CStr(128)
            RxFreq = CInt(Val(rtbRXFreq.Text))
            If RxFreq < 0 Then
                ' A negative value sends its magnitude after '-'; zero and positive values send
                ' '+'.
                SendCmd("*16-" & formattedString(CStr(Math.Abs(Val(rtbRXFreq.Text))), 4) & vbCr, 1, 1) 'adjusts the transit frequency    'changes 2/11/09
            Else
                SendCmd("*16+" & formattedString(CStr(RxFreq), 4) & vbCr, 1, 1) 'adjusts the transit frequency
            End If
        End If

        ' This runs even after a refusal, so RX_FR_REF then gets the reverted value. Only rows 0
        ' and 1 are written, using the same signed 16-bit split as TX.
        freqWord = CInt(rtbRXFreq.Text) And &HFFFF
        For ct = 0 To 1
            currAlignmentData.RX_FR_REF(ct, 1) = CByte(Int(freqWord / 256) And 255)
            currAlignmentData.RX_FR_REF(ct, 0) = CByte(Int(freqWord And 255))
        Next
    End Sub
    '*******************************************************************************
    Private Sub rtbRXFreq_Enter(sender As Object, e As System.EventArgs) Handles rtbRXFreq.Enter
        Dim txVal As Byte
        Dim ch As String = ""
        ' AdjRXFreq is set on the first entry and checked on every entry, so the label update and
        ' the OldValue capture below happen only once; later revert values come from the KeyPress
        ' handler.
        If AdjRXFreq = True Then Exit Sub  'Only warns one time
        AdjRXFreq = True
        OldValue = CStr(sender.Text)
        ' For index 4 the channel is read from the radio: ReadRadioStatus fills txVal, which
        ' selects the FreqCh row and gives the label number txVal + 1.
        If cmbSelectChan.SelectedIndex = 4 Then
            ReadRadioStatus(txVal, ch)      '07-02-12
            If VHFmodel = True Then  'changes 2/11/09
                ' FreqCh column 1 is divided by 1,000,000, then 43.65 is added for VHF models and
                ' subtracted otherwise; for example, 150000000 gives 193.65 on a VHF model and
                ' 106.35 on other models.
                cmbSelectChan.Text = "Hardware Chan Select " & CStr(txVal + 1) & " *Local Oscillator:  " & CStr(CDbl(FreqCh(txVal, 1) / 1000000) + 43.65) & " MHz  * "
            Else
                cmbSelectChan.Text = "Hardware Chan Select " & CStr(txVal + 1) & " *Local Oscillator:  " & CStr(CDbl(FreqCh(txVal, 1) / 1000000) - 43.65) & " MHz  * "
            End If
        ElseIf cmbSelectChan.SelectedIndex = 5 Or cmbSelectChan.SelectedIndex = 7 Then
            If VHFmodel = True Then  'changes 2/11/09
                cmbSelectChan.Text = "Hardware Chan Select " & CStr(cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & CStr(CDbl(RadioData.ReadOnlys.RADFRQL) + 43.65) & " MHz  * "
            Else
                cmbSelectChan.Text = "Hardware Chan Select " & CStr(cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & CStr(CDbl(RadioData.ReadOnlys.RADFRQL) - 43.65) & " MHz  * "
            End If

        ElseIf cmbSelectChan.SelectedIndex = 6 Or cmbSelectChan.SelectedIndex = 8 Then
            If VHFmodel = True Then  'changes 2/11/09
                cmbSelectChan.Text = "Hardware Chan Select " & CStr(cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & CStr(CDbl(RadioData.ReadOnlys.RADFRQH) + 43.65) & " MHz  * "
            Else
                cmbSelectChan.Text = "Hardware Chan Select " & CStr(cmbSelectChan.SelectedIndex + 1) & " *Local Oscillator:  " & CStr(CDbl(RadioData.ReadOnlys.RADFRQH) - 43.65) & " MHz  * "
            End If

        End If
        Me.Cursor = Cursors.Default
    End Sub

    'locks out anything but numbers
    Private Sub rtbRXFreq_KeyPress(sender As Object, e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq.KeyPress
        ' Uses the same key filter as rtbTXFreq_KeyPress, except that Escape restores rtbRXFreq
        ' directly rather than going through sender.
        Dim validCodes As String   'changes 2/11/09
        If e.KeyChar = ChrW(Keys.Space) Then
            e.KeyChar = ChrW(0)
        ElseIf e.KeyChar = Chr(Keys.Escape) Then
            e.KeyChar = ChrW(0)
            rtbRXFreq.Text = OldValue
            hsRXFreq.Value = CInt(rtbRXFreq.Text)
        ElseIf e.KeyChar <> Chr(Keys.Back) Then
            If e.KeyChar = vbCr Then
                e.KeyChar = ChrW(0) 'get rid of the beep
                'this overwrites the *CAL value
                sender.MaxLength = MyLength
                If Range.CompareMinMaxRTB(rtbRXFreq) = False Then 'comparing this value to the minimum and maximum allowable value
                    rtbRXFreq.Text = OldValue
                    rtbRXFreq.Focus()
                    rtbRXFreq.Select(0, rtbRXFreq.Text.Length)
                Else
                    Me.Cursor = Cursors.WaitCursor
                    ' UpdateRXFreq runs before the bar and OldValue are set, because it may itself
                    ' revert the text to OldValue while the radio is transmitting. In that case
                    ' the bar and OldValue take the reverted value, and bit &H400 is still set.
                    UpdateRXFreq()
                    hsRXFreq.Value = CInt(rtbRXFreq.Text)
                    OldValue = rtbRXFreq.Text
                    ChangesMade = ChangesMade Or &H400S
                    Me.Cursor = Cursors.Default
                End If
            Else
                validCodes = "0123456789-"  'changes 2/11/09
                If InStr(validCodes, e.KeyChar) <= 0 Then e.KeyChar = ChrW(0)
            End If
        End If
        ' Centering is reapplied after every key, whichever branch ran.
        rtbRXFreq.SelectionAlignment = HorizontalAlignment.Center

    End Sub


End Class
