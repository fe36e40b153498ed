' Keeps the per-channel mode and filter settings on the main form in step with the connected radio
' for channels 1 to 4. Mode radio buttons record NXDN or analog in currAlignmentData and
' RadioData.ANALOGPrefs, then read radio status and send a one-line mode command. Checkbox clicks
' set or clear one bit in a per-channel ANALOGPrefs byte. A per-channel save routine then rebuilds
' a flag byte from the mode and the four checkboxes and writes it with a *02 command keyed by that
' channel's Com_st2wayAnalogN_stFlags value. The TX and RX frequency boxes pass each keystroke to
' EnterFreq and their leave to rtb_Leave, after Enter has recorded the channel number and the
' prior text; the mode and checkbox sends are skipped while LoadingFormData is set.
Option Explicit On


Imports VB = Microsoft.VisualBasic
Imports System.IO.Ports

Imports System.Runtime.InteropServices


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Basic Preferences Forms"

    ' This event checks for the NXDN or ANALOG mode selection when changed and updates the preferences

    Private Sub rbNXDNbwNCH_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbNXDNbwNCH1.CheckedChanged, rbNXDNbwNCH2.CheckedChanged, rbNXDNbwNCH3.CheckedChanged, rbNXDNbwNCH4.CheckedChanged

        ' A radio group raises CheckedChanged for the button being cleared as well as the one
        ' being set, so only the newly checked button passes this test and each selection sends
        ' one command. sender is an Object, so Checked and Name are resolved late, at run time.
        ' The handler is wired to the CH1 to CH4 buttons, so the name tests give a 0-based index
        ' from 0 to 3.
        If sender.checked Then

            Dim iCHindex As Integer = 0
            Dim btStatus As Short

            If sender.name = "rbNXDNbwNCH1" Then
                iCHindex = 0
            End If
            If sender.name = "rbNXDNbwNCH2" Then
                iCHindex = 1
            End If
            If sender.name = "rbNXDNbwNCH3" Then
                iCHindex = 2
            End If
            If sender.name = "rbNXDNbwNCH4" Then
                iCHindex = 3
            End If
            If sender.name = "rbNXDNbwNCH5" Then
                iCHindex = 4
            End If
            If sender.name = "rbNXDNbwNCH6" Then
                iCHindex = 5
            End If
            If sender.name = "rbNXDNbwNCH7" Then
                iCHindex = 6
            End If
            If sender.name = "rbNXDNbwNCH8" Then
                iCHindex = 7
            End If

            ' The wait cursor is set here, and Cursors.Default is restored at the end of the send
            ' path.
            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            ' The NXDN choice is stored as 78 in column 0 of the channel's ChanBandWidth row. The
            ' analog handler writes 65 into the same cell, so the cell holds whichever mode was
            ' chosen last.
            currAlignmentData.ChanBandWidth(iCHindex, 0) = 78
            ' The button itself goes to SetDigitalAnalogForm before the load check, so the form
            ' shows the mode even when nothing is sent.
            SetDigitalAnalogForm(sender)

            If LoadingFormData Then Exit Sub ' No need to send this information to the radio at load time.

            ' 0 marks the channel as NXDN. The save routines add bit &H40 only when this entry is
            ' nonzero, so NXDN channels send that bit clear.
            RadioData.ANALOGPrefs.btNXDNorANALOG(iCHindex) = 0

            ' Send NXDN command with new bandwidth information
            btStatus = 0
            ' The radio status is read before the command goes out. btStatus is not looked at
            ' again in this handler.
            ReadRadioStatus(btStatus, "")
            ' The command is *733, then the channel index passed through hex2num, then a carriage
            ' return. For CH3, iCHindex is 2, so hex2num("2") supplies the channel part. 15 and 6
            ' are passed to SendCmd unchanged.
            SendCmd("*733" & hex2num(iCHindex.ToString).ToString & vbCr, 15, 6) 'Send the command
            ' The length of the reply held in Echo is stored in the form-level i.
            i = Len(Echo) ' Compute number of bytes returned

            Me.Cursor = Cursors.Default
        End If

    End Sub

    Private Sub rbANALOGCH1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rbANALOGCH1.CheckedChanged, rbANALOGCH2.CheckedChanged, rbANALOGCH3.CheckedChanged, rbANALOGCH4.CheckedChanged

        ' Mirror of the NXDN handler for the analog buttons, with the same sender filtering and
        ' the same 0-based index from the name. It writes 65 to ChanBandWidth and 1 to
        ' btNXDNorANALOG, and it sends *731 instead of *733.
        If sender.checked Then

            Dim iCHindex As Integer = 0
            Dim btStatus As Short

            If sender.name = "rbANALOGCH1" Then
                iCHindex = 0
            End If
            If sender.name = "rbANALOGCH2" Then
                iCHindex = 1
            End If
            If sender.name = "rbANALOGCH3" Then
                iCHindex = 2
            End If
            If sender.name = "rbANALOGCH4" Then
                iCHindex = 3
            End If
            If sender.name = "rbANALOGCH5" Then
                iCHindex = 4
            End If
            If sender.name = "rbANALOGCH6" Then
                iCHindex = 5
            End If
            If sender.name = "rbANALOGCH7" Then
                iCHindex = 6
            End If
            If sender.name = "rbANALOGCH8" Then
                iCHindex = 7
            End If

            Me.Cursor = System.Windows.Forms.Cursors.WaitCursor

            currAlignmentData.ChanBandWidth(iCHindex, 0) = 65
            SetDigitalAnalogForm(sender)

            If LoadingFormData Then Exit Sub ' No need to send this information to the radio at load time.

            ' 1 marks analog. The save routines test this byte as a Boolean, so an analog channel
            ' with no boxes checked sends a flag byte of &H40.
            RadioData.ANALOGPrefs.btNXDNorANALOG(iCHindex) = 1

            ' Send ANALOG command with new bandwidth information
            btStatus = 0
            ReadRadioStatus(btStatus, "")
            ' The analog command is *731, then the hex2num form of the index, then CR. Unlike the
            ' NXDN path, no reply length is recorded here.
            SendCmd("*731" & hex2num(iCHindex.ToString).ToString & vbCr, 15, 6) 'Send the command

            Me.Cursor = Cursors.Default
        End If

    End Sub

    '  COMMON FOR ALL CHANNELS
    '  ________________________________________________________________

    '=====================================================================
    '==============TEXT ENTRY MACROS NEEDED BY TEXT BOXES =================

    Private Sub rtbTXFreq_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_1.Enter
        ' Enter fires before any KeyPress or Leave for this box. That puts ChanIndex and OldValue
        ' in place before EnterFreq and rtb_Leave run for CH1 TX. This index is 1-based, unlike
        ' the 0-based iCHindex in the mode handlers.
        ChanIndex = 1 ' index of the array of TX channel freqs. 1=CH1, 2=CH2 etc.
        ' OldValue keeps the text as it was on entry. It is overwritten whenever any frequency box
        ' in this file gains focus.
        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Each key is passed to EnterFreq with -1, while the RX boxes pass 0. That argument and sender
    ''' are what set TX apart from RX, because both boxes of a channel set the same ChanIndex.
    ''' </summary>
    Private Sub rtbTXFreq_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_1.KeyPress ' Bare minimum event injection

        EnterFreq(e, -1, sender)
        ' SelectionAlignment applies to the paragraph at the current selection, so it is set again
        ' after each key to keep the entry centred.
        rtbTXFreq_1.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    ''' <summary>
    ''' Leaving hands the original sender and event args to the shared rtb_Leave, so every frequency
    ''' box in this file gets the same leave handling.
    ''' </summary>
    Private Sub rtbTXFreq_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_1.Leave

        rtb_Leave(sender, e)

    End Sub

    ''' <summary>
    ''' The CH1 RX box sets the same ChanIndex as the CH1 TX box.
    ''' </summary>
    Private Sub rtbRXFreq_1_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_1.Enter
        ChanIndex = 1

        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' 0 rather than -1 marks the RX side to EnterFreq.
    ''' </summary>
    Private Sub rtbRXFreq_1_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_1.KeyPress ' Bare minimum event injection
        EnterFreq(e, 0, sender)
        rtbRXFreq_1.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbRXFreq_1_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_1.Leave
        'RX program if data has been changed
        rtb_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' The CH2 TX handlers follow the CH1 pattern with ChanIndex 2.
    ''' </summary>
    Private Sub rtbTXFreq_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_2.Enter
        ChanIndex = 2 ' index of the array of TX channel freqs. 1=CH1, 2=CH2 etc.
        OldValue = sender.Text
    End Sub

    Private Sub rtbTXFreq_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_2.KeyPress ' Bare minimum event injection
        EnterFreq(e, -1, sender)
        rtbTXFreq_2.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    Private Sub rtbTXFreq_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_2.Leave
        rtb_Leave(sender, e)

    End Sub

    ''' <summary>
    ''' The CH2 RX box shares ChanIndex 2 with the CH2 TX box.
    ''' </summary>
    Private Sub rtbRXFreq_2_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_2.Enter
        ChanIndex = 2
        OldValue = sender.Text
    End Sub

    Private Sub rtbRXFreq_2_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_2.KeyPress ' Bare minimum event injection

        EnterFreq(e, 0, sender)
        rtbRXFreq_2.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbRXFreq_2_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_2.Leave
        rtb_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' The CH3 TX handlers follow the CH1 pattern with ChanIndex 3.
    ''' </summary>
    Private Sub rtbTXFreq_3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_3.Enter
        ChanIndex = 3 ' index of the array of TX channel freqs. 1=CH1, 2=CH2 etc.
        OldValue = sender.Text
    End Sub

    Private Sub rtbTXFreq_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_3.KeyPress ' Bare minimum event injection
        EnterFreq(e, -1, sender)
        rtbTXFreq_3.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbTXFreq_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_3.Leave
        rtb_Leave(sender, e)

    End Sub

    ''' <summary>
    ''' The CH3 RX box shares ChanIndex 3 and passes 0 to EnterFreq.
    ''' </summary>
    Private Sub rtbRXFreq_3_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_3.Enter
        ChanIndex = 3
        OldValue = sender.Text
    End Sub

    Private Sub rtbRXFreq_3_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_3.KeyPress ' Bare minimum event injection
        EnterFreq(e, 0, sender)
        rtbRXFreq_3.SelectionAlignment = HorizontalAlignment.Center

    End Sub
    Private Sub rtbRXFreq_3_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
         Handles rtbRXFreq_3.Leave
        rtb_Leave(sender, e)
    End Sub

    ''' <summary>
    ''' The CH4 TX box uses ChanIndex 4 and passes -1 to EnterFreq.
    ''' </summary>
    Private Sub rtbTXFreq_4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_4.Enter
        ChanIndex = 4 '1=CH1, 2=CH2 etc.
        OldValue = sender.Text
    End Sub


    Private Sub rtbTXFreq_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbTXFreq_4.KeyPress ' Bare minimum event injection
        EnterFreq(e, -1, sender)
        rtbTXFreq_4.SelectionAlignment = HorizontalAlignment.Center

    End Sub

    Private Sub rtbTXFreq_4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbTXFreq_4.Leave
        rtb_Leave(sender, e)

    End Sub

    ''' <summary>
    ''' The CH4 RX box uses ChanIndex 4 and passes 0 to EnterFreq.
    ''' </summary>
    Private Sub rtbRXFreq_4_Enter(ByVal sender As Object, ByVal e As System.EventArgs) Handles rtbRXFreq_4.Enter
        ChanIndex = 4
        OldValue = sender.Text
    End Sub
    Private Sub rtbRXFreq_4_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbRXFreq_4.KeyPress ' Bare minimum event injection
        EnterFreq(e, 0, sender)
        rtbRXFreq_4.SelectionAlignment = HorizontalAlignment.Center
    End Sub

    Private Sub rtbRXFreq_4_Leave(ByVal sender As Object, ByVal e As System.EventArgs) _
            Handles rtbRXFreq_4.Leave
        rtb_Leave(sender, e)
    End Sub

#End Region

    ''' <summary>
    ''' Rebuilds the whole CH1 flag byte from the current checkbox states plus the stored mode, then
    ''' writes it to the radio; the bits kept in the other ANALOGPrefs arrays are not read. &amp;H40
    ''' comes from the mode, &amp;H20 from the TX 300 Hz filter box, &amp;H10 from the 300 Hz filter
    ''' box, &amp;H4 from BCL inhibit and &amp;H2 from clear-to-talk. &amp;H80, &amp;H8 and &amp;H1
    ''' are never set. Example: analog with BCL inhibit and clear-to-talk checked gives
    ''' &amp;H40+&amp;H4+&amp;H2 = &amp;H46.
    ''' </summary>
    Private Sub Save_Ch1_checkboxes()
        ' When this exits early, the ANALOGPrefs bit the click handler already changed stays
        ' changed in memory, but nothing is sent.
        If LoadingFormData Then Exit Sub ' No need to send this information to the radio at load time.

        Dim btTxByte As Integer = 0
        ' The Byte is converted to Boolean here, so any nonzero mode value, such as analog's 1,
        ' adds &H40.
        If RadioData.ANALOGPrefs.btNXDNorANALOG(0) Then btTxByte += &H40

        If chkTx300HzHPF_CH1.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H20


        If chk300HzHPF_CH1.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H10

        If chkBCLTxInhibitCH1.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H4

        If chkTxClearToTalkEnaCH1.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H2


        ' The command is *02, then Com_st2wayAnalog0_stFlags as four hex digits, then the flag
        ' byte as two hex digits, then CR. CByte cannot overflow, because the largest possible sum
        ' is &H76. 300 and 1 are passed to SendChar unchanged.
        SendChar("*02" & formattedHexint(Com_st2wayAnalog0_stFlags, 4) & formattedHex(CByte(btTxByte), 2) & vbCr, 300, 1)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' This is bound to Click, not CheckedChanged, so setting CheckState in code does not reach it.
    ''' ORing &amp;H2 sets, and ANDing &amp;HFD clears, only the clear-to-talk bit of btTxCTT(0) and
    ''' leaves the other bits alone; for example, clearing &amp;H06 gives &amp;H04. The CH1 flag
    ''' byte is then resent.
    ''' </summary>
    Private Sub chkTxClearToTalkEnaCH1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTxClearToTalkEnaCH1.Click

        If chkTxClearToTalkEnaCH1.CheckState = System.Windows.Forms.CheckState.Checked Then
            ' &H2S is a Short, so the Or yields a Short that CByte narrows back to a Byte. The
            ' result stays below 256 because the stored value is a Byte.
            RadioData.ANALOGPrefs.btTxCTT(0) = CByte(RadioData.ANALOGPrefs.btTxCTT(0) Or &H2S)
        Else
            RadioData.ANALOGPrefs.btTxCTT(0) = CByte(RadioData.ANALOGPrefs.btTxCTT(0) And &HFDS)
        End If

        Save_Ch1_checkboxes()
    End Sub

    ''' <summary>
    ''' BCL inhibit uses the same set/clear pattern: &amp;H4 sets and &amp;HFB clears that bit in
    ''' btTxBCL(0). Each array keeps its flag at the same position it takes in the sent byte.
    ''' </summary>
    Private Sub chkBCLTxInhibitCH1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBCLTxInhibitCH1.Click

        If chkBCLTxInhibitCH1.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTxBCL(0) = CByte(RadioData.ANALOGPrefs.btTxBCL(0) Or &H4S)
        Else
            RadioData.ANALOGPrefs.btTxBCL(0) = CByte(RadioData.ANALOGPrefs.btTxBCL(0) And &HFBS)
        End If

        Save_Ch1_checkboxes()
    End Sub


    ''' <summary>
    ''' &amp;H10 sets and &amp;HEF clears the 300 Hz filter bit of bt300HzHPF(0); for example,
    ''' &amp;H10 And &amp;HEF gives 0.
    ''' </summary>
    Private Sub chk300HzHPF_CH1_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles chk300HzHPF_CH1.Click

        If chk300HzHPF_CH1.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.bt300HzHPF(0) = CByte(RadioData.ANALOGPrefs.bt300HzHPF(0) Or &H10S)
        Else
            RadioData.ANALOGPrefs.bt300HzHPF(0) = CByte(RadioData.ANALOGPrefs.bt300HzHPF(0) And &HEFS)
        End If

        Save_Ch1_checkboxes()
    End Sub

    ''' <summary>
    ''' &amp;H20 sets and &amp;HDF clears the TX 300 Hz filter bit of btTx300HzHPF(0) before the CH1
    ''' byte is rebuilt.
    ''' </summary>
    Private Sub chkTx300HzHPF_CH1_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTx300HzHPF_CH1.Click

        If chkTx300HzHPF_CH1.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTx300HzHPF(0) = CByte(RadioData.ANALOGPrefs.btTx300HzHPF(0) Or &H20S)
        Else
            RadioData.ANALOGPrefs.btTx300HzHPF(0) = CByte(RadioData.ANALOGPrefs.btTx300HzHPF(0) And &HDFS)
        End If

        Save_Ch1_checkboxes()
    End Sub

    ''' <summary>
    ''' The CH2 save reads the mode from btNXDNorANALOG(1) and sends with Com_st2wayAnalog1_stFlags,
    ''' using the same bit layout as CH1.
    ''' </summary>
    Private Sub Save_ch2_checkboxes()
        If LoadingFormData Then Exit Sub ' No need to send this information to the radio at load time.

        Dim btTxByte As Integer = 0
        If RadioData.ANALOGPrefs.btNXDNorANALOG(1) Then btTxByte += &H40

        If chkTx300HzHPF_CH2.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H20

        If chk300HzHPF_CH2.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H10

        If chkBCLTxInhibitCH2.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H4

        If chkTxClearToTalkEnaCH2.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H2

        SendChar("*02" & formattedHexint(Com_st2wayAnalog1_stFlags, 4) & formattedHex(CByte(btTxByte), 2) & vbCr, 300, 1)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clear-to-talk for CH2 updates index 1 of btTxCTT and then resends the CH2 byte.
    ''' </summary>
    Private Sub chkTxClearToTalkEnaCH2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTxClearToTalkEnaCH2.Click

        If chkTxClearToTalkEnaCH2.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTxCTT(1) = CByte(RadioData.ANALOGPrefs.btTxCTT(1) Or &H2S)
        Else
            RadioData.ANALOGPrefs.btTxCTT(1) = CByte(RadioData.ANALOGPrefs.btTxCTT(1) And &HFDS)
        End If

        Save_ch2_checkboxes()
    End Sub

    ''' <summary>
    ''' Handles clicks on chkBCLTxInhibitCH2 and toggles bit &amp;H4 of btTxBCL(1).
    ''' </summary>
    Private Sub chkQCLTxInhibitCH2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBCLTxInhibitCH2.Click

        If chkBCLTxInhibitCH2.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTxBCL(1) = CByte(RadioData.ANALOGPrefs.btTxBCL(1) Or &H4S)
        Else
            RadioData.ANALOGPrefs.btTxBCL(1) = CByte(RadioData.ANALOGPrefs.btTxBCL(1) And &HFBS)
        End If

        Save_ch2_checkboxes()
    End Sub

    ''' <summary>
    ''' Toggles bit &amp;H10 of bt300HzHPF(1) and then resends the CH2 byte.
    ''' </summary>
    Private Sub chk300HzHPF_CH2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk300HzHPF_CH2.Click

        If chk300HzHPF_CH2.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.bt300HzHPF(1) = CByte(RadioData.ANALOGPrefs.bt300HzHPF(1) Or &H10S)
        Else
            RadioData.ANALOGPrefs.bt300HzHPF(1) = CByte(RadioData.ANALOGPrefs.bt300HzHPF(1) And &HEFS)
        End If

        Save_ch2_checkboxes()
    End Sub

    ''' <summary>
    ''' Toggles bit &amp;H20 of btTx300HzHPF(1) and then resends the CH2 byte.
    ''' </summary>
    Private Sub chkTx300HzHPF_CH2_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTx300HzHPF_CH2.Click

        If chkTx300HzHPF_CH2.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTx300HzHPF(1) = CByte(RadioData.ANALOGPrefs.btTx300HzHPF(1) Or &H20S)
        Else
            RadioData.ANALOGPrefs.btTx300HzHPF(1) = CByte(RadioData.ANALOGPrefs.btTx300HzHPF(1) And &HDFS)
        End If

        Save_ch2_checkboxes()
    End Sub

    ''' <summary>
    ''' The CH3 save uses index 2 of btNXDNorANALOG and Com_st2wayAnalog2_stFlags. For example, NXDN
    ''' with only the 300 Hz filter box checked sends &amp;H10.
    ''' </summary>
    Private Sub Save_ch3_checkboxes()
        If LoadingFormData Then Exit Sub ' No need to send this information to the radio at load time.

        Dim btTxByte As Integer = 0
        If RadioData.ANALOGPrefs.btNXDNorANALOG(2) Then btTxByte += &H40

        If chkTx300HzHPF_CH3.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H20

        If chk300HzHPF_CH3.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H10

        If chkBCLTxInhibitCH3.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H4

        If chkTxClearToTalkEnaCH3.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H2


        SendChar("*02" & formattedHexint(Com_st2wayAnalog2_stFlags, 4) & formattedHex(CByte(btTxByte), 2) & vbCr, 300, 1)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clear-to-talk for CH3 works on index 2 of btTxCTT.
    ''' </summary>
    Private Sub chkTxClearToTalkEnaCH3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTxClearToTalkEnaCH3.Click

        If chkTxClearToTalkEnaCH3.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTxCTT(2) = CByte(RadioData.ANALOGPrefs.btTxCTT(2) Or &H2S)
        Else
            RadioData.ANALOGPrefs.btTxCTT(2) = CByte(RadioData.ANALOGPrefs.btTxCTT(2) And &HFDS)
        End If

        Save_ch3_checkboxes()
    End Sub

    ''' <summary>
    ''' Handles clicks on chkBCLTxInhibitCH3 and toggles bit &amp;H4 of btTxBCL(2).
    ''' </summary>
    Private Sub chkQCLTxInhibitCH3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBCLTxInhibitCH3.Click

        If chkBCLTxInhibitCH3.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTxBCL(2) = CByte(RadioData.ANALOGPrefs.btTxBCL(2) Or &H4S)
        Else
            RadioData.ANALOGPrefs.btTxBCL(2) = CByte(RadioData.ANALOGPrefs.btTxBCL(2) And &HFBS)
        End If

        Save_ch3_checkboxes()
    End Sub

    ''' <summary>
    ''' Toggles bit &amp;H10 of bt300HzHPF(2) and then resends the CH3 byte.
    ''' </summary>
    Private Sub chk300HzHPF_CH3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk300HzHPF_CH3.Click

        If chk300HzHPF_CH3.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.bt300HzHPF(2) = CByte(RadioData.ANALOGPrefs.bt300HzHPF(2) Or &H10S)
        Else
            RadioData.ANALOGPrefs.bt300HzHPF(2) = CByte(RadioData.ANALOGPrefs.bt300HzHPF(2) And &HEFS)
        End If

        Save_ch3_checkboxes()
    End Sub

    ''' <summary>
    ''' Toggles bit &amp;H20 of btTx300HzHPF(2) and then resends the CH3 byte.
    ''' </summary>
    Private Sub chkTx300HzHPF_CH3_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTx300HzHPF_CH3.Click

        If chkTx300HzHPF_CH3.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTx300HzHPF(2) = CByte(RadioData.ANALOGPrefs.btTx300HzHPF(2) Or &H20S)
        Else
            RadioData.ANALOGPrefs.btTx300HzHPF(2) = CByte(RadioData.ANALOGPrefs.btTx300HzHPF(2) And &HDFS)
        End If

        Save_ch3_checkboxes()
    End Sub

    ''' <summary>
    ''' The CH4 save uses index 3 and Com_st2wayAnalog3_stFlags. For example, analog with both
    ''' filter boxes checked sends &amp;H40+&amp;H20+&amp;H10 = &amp;H70.
    ''' </summary>
    Private Sub Save_ch4_checkboxes()
        If LoadingFormData Then Exit Sub ' No need to send this information to the radio at load time.

        Dim btTxByte As Integer = 0
        If RadioData.ANALOGPrefs.btNXDNorANALOG(3) Then btTxByte += &H40

        If chkTx300HzHPF_CH4.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H20

        If chk300HzHPF_CH4.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H10

        If chkBCLTxInhibitCH4.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H4

        If chkTxClearToTalkEnaCH4.CheckState = System.Windows.Forms.CheckState.Checked Then btTxByte += &H2

        SendChar("*02" & formattedHexint(Com_st2wayAnalog3_stFlags, 4) & formattedHex(CByte(btTxByte), 2) & vbCr, 300, 1)

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Clear-to-talk for CH4 works on index 3 of btTxCTT.
    ''' </summary>
    Private Sub chkTxClearToTalkEnaCH4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTxClearToTalkEnaCH4.Click

        If chkTxClearToTalkEnaCH4.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTxCTT(3) = CByte(RadioData.ANALOGPrefs.btTxCTT(3) Or &H2S)
        Else
            RadioData.ANALOGPrefs.btTxCTT(3) = CByte(RadioData.ANALOGPrefs.btTxCTT(3) And &HFDS)
        End If

        Save_ch4_checkboxes()
    End Sub

    ''' <summary>
    ''' Handles clicks on chkBCLTxInhibitCH4 and toggles bit &amp;H4 of btTxBCL(3).
    ''' </summary>
    Private Sub chkQCLTxInhibitCH4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkBCLTxInhibitCH4.Click

        If chkBCLTxInhibitCH4.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTxBCL(3) = CByte(RadioData.ANALOGPrefs.btTxBCL(3) Or &H4S)
        Else
            RadioData.ANALOGPrefs.btTxBCL(3) = CByte(RadioData.ANALOGPrefs.btTxBCL(3) And &HFBS)
        End If

        Save_ch4_checkboxes()
    End Sub

    ''' <summary>
    ''' Toggles bit &amp;H10 of bt300HzHPF(3) and then resends the CH4 byte.
    ''' </summary>
    Private Sub chk300HzHPF_CH4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chk300HzHPF_CH4.Click

        If chk300HzHPF_CH4.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.bt300HzHPF(3) = CByte(RadioData.ANALOGPrefs.bt300HzHPF(3) Or &H10S)
        Else
            RadioData.ANALOGPrefs.bt300HzHPF(3) = CByte(RadioData.ANALOGPrefs.bt300HzHPF(3) And &HEFS)
        End If

        Save_ch4_checkboxes()
    End Sub

    ''' <summary>
    ''' Toggles bit &amp;H20 of btTx300HzHPF(3) and then resends the CH4 byte.
    ''' </summary>
    Private Sub chkTx300HzHPF_CH4_CheckedChanged(ByVal eventSender As System.Object, ByVal eventArgs As System.EventArgs) Handles chkTx300HzHPF_CH4.Click

        If chkTx300HzHPF_CH4.CheckState = System.Windows.Forms.CheckState.Checked Then
            RadioData.ANALOGPrefs.btTx300HzHPF(3) = CByte(RadioData.ANALOGPrefs.btTx300HzHPF(3) Or &H20S)
        Else
            RadioData.ANALOGPrefs.btTx300HzHPF(3) = CByte(RadioData.ANALOGPrefs.btTx300HzHPF(3) And &HDFS)
        End If

        Save_ch4_checkboxes()
    End Sub

End Class
