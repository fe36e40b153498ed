Imports OBVOMEX.Globals
Imports OBVOMEX.types
Partial Public Class frmMain
    Inherits System.Windows.Forms.Form


    'sets the tag, checks for errors and enters it into the transmitter if no error
#Region "Set Tag Text"
    Dim SlotLen As Integer
    Function EnterFreq(ByVal e As System.Windows.Forms.KeyPressEventArgs, ByVal TxOrRx As Integer, ByRef sender As System.Object) As Object

        Dim i, CleanVal As String
        Dim ScaledTestValue As Double
        Dim IntScaled As Long
        Dim SimpScaled As Long
        Dim IntDiff As Long
        Dim SimpDiff As Long
        Dim i16Temp As Integer
        Dim Answer As MsgBoxResult

        ' Stays False unless the function reaches its normal end, so every path through CommError
        ' returns False.
        EnterFreq = False

        Select Case e.KeyChar
            Case ChrW(Keys.Back)
                'allows user to backspace errors
            Case ChrW(Keys.Return)
                'is user enters enter , they get here and the value is checked out
                e.KeyChar = ""
                sender.MaxLength = MyLength
                CleanVal = ""
                For i16Temp = 1 To Len(sender.Text)
                    'strip out characters that could upset the val command
                    i = Mid(sender.Text, i16Temp, 1)
                    ' A dash counts as a zero digit, so the "---.------" placeholder shown for a
                    ' cleared channel reads back as 0.
                    If i = "-" Then CleanVal = CleanVal & "0"
                    If IsNumeric(i) Then CleanVal = CleanVal & i
                Next i16Temp
                ' An empty entry becomes 0 and skips the padding below, which treats it as
                ' clearing the channel.
                If CleanVal <> "" Then GoTo AddDecimal
                'this makes sure a value is entered
                CleanVal = "0"
                GoTo ScaleValue
ZeroTag:
                CleanVal = CleanVal & "0"
AddDecimal:
                ' Pads the digits on the right to nine: three MHz digits and six fractional ones.
                ' For example, 155.25 gives "15525", then "155250000", then 155.25 MHz.
                If Len(CleanVal) < 9 Then GoTo ZeroTag
ScaleValue:
                CleanVal = Str(CleanVal / 1000000)

                ' The entry is accepted unless the warning is cancelled.
                Answer = MsgBoxResult.Ok
                ' Zero is exempt from the band check because it means the channel is being
                ' cleared.
                If (Val(CleanVal) < RadioData.ReadOnlys.FREQLOWLIM / 1000000 Or Val(CleanVal) > RadioData.ReadOnlys.FREQHILIM / 1000000) And (Val(CleanVal) <> 0) Then
                    Warnformtxt = "Warning! The frequency is out of band. Using out of band frequencies may reduce the radio's performance or render it inoperative on that channel. Select ""OK"" to use the entered frequency, or ""Cancel""."
                    Answer = MsgBox(Warnformtxt, MsgBoxStyle.OkCancel, "Warning!")
                End If
                If Answer = MsgBoxResult.Ok And Val(CleanVal) > 0 Then
                    'get here if user wants to use the value 
                    'Sets the Rx tag freq if VHF model
                    If VHFmodel Then
                        ' Worked example: 155.25 MHz gives 155250075 Hz. That leaves a remainder
                        ' of 75 against both 3125 and 2500. On a tie the 3.125 kHz grid wins, and
                        ' the entry is shown as 155.250000.
                        ScaledTestValue = (Val(CleanVal) * 1000000) + 75
                        'convert to khz conserving decimal
                        IntScaled = ScaledTestValue \ 3125
                        'convert to nearest 3.125khz freq in khz
                        SimpScaled = ScaledTestValue \ 2500
                        'convert to nearest 2.5khz freq in khz
                        IntDiff = ScaledTestValue - (IntScaled * 3125)
                        'find difference between nearest 3.125khz freq and entered freq
                        SimpDiff = ScaledTestValue - (SimpScaled * 2500)
                        'find difference between nearest 2.5khz freq and entered freq
                        If IntDiff <= SimpDiff Then
                            ' The rounding works on the entered MHz value without the 75 Hz
                            ' offset. The offset only decides which grid is used.
                            sender.Text = Format(Math.Round(0.003125 * Math.Round(Val(CleanVal) / 0.003125, 0), 6), "###.000000")
                        Else
                            sender.Text = Format(Math.Round(0.0025 * Math.Round(Val(CleanVal) / 0.0025, 0), 5), "###.000000")
                        End If
                        'Sets the Rx tag freq if Legacy model
                    Else
                        ScaledTestValue = Val(CleanVal) * 1000000 + 75 'convert to hz plus 75hz due to bandedge shift of 37.5Hz

                        IntScaled = ScaledTestValue \ 6250
                        SimpScaled = ScaledTestValue \ 5000
                        IntDiff = ScaledTestValue - (IntScaled * 6250)
                        SimpDiff = ScaledTestValue - (SimpScaled * 5000)
                        ' On a tie the 6.25 kHz grid is preferred.
                        If IntDiff <= SimpDiff Then
                            sender.Text = Format(Math.Round(0.00625 * Math.Round(Val(CleanVal) / 0.00625, 0), 5), "###.000000")
                        Else
                            sender.Text = Format(Math.Round(0.005 * Math.Round(Val(CleanVal) / 0.005, 0), 5), "###.000000")
                        End If
                    End If
                    sender.SelectionAlignment = HorizontalAlignment.Center
                    Refresh()
                    ' Set oldvalue so updatertagvalue Look for changed when user hit <Enter>
                    If Not FreqSetting(TxOrRx, sender.Text) Then sender.Text = OldValue : GoTo CommError
                    OldValue = sender.Text

                    'Changed 3/21/07
                    If TxOrRx = -1 Then
                        ' The &H80 bit marks a value as customized. ChanIndex is 1-based and the
                        ' arrays are 0-based.
                        If ((currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80) Or ((currAlignmentData.CustDEVA(ChanIndex - 1) And &H80) = &H80) Or _
                           ((currAlignmentData.CustDEVN(ChanIndex - 1) And &H80) = &H80) Then
                            Warnformtxt = "Warning! This channel has customized Balance and Deviation data and will be reset!"
                            If ((currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) = &H80) And ((currAlignmentData.CustDEVA(ChanIndex - 1) And &H80) <> &H80) And ((currAlignmentData.CustDEVN(ChanIndex - 1) And &H80) <> &H80) Then
                                Warnformtxt = "Warning! This channel has customized Balance data and will be reset!"
                            ElseIf ((currAlignmentData.CustMODBAL(ChanIndex - 1) And &H80) <> &H80) And (((currAlignmentData.CustDEVA(ChanIndex - 1) And &H80) = &H80) Or ((currAlignmentData.CustDEVN(ChanIndex - 1) And &H80) = &H80)) Then
                                Warnformtxt = "Warning! This channel has customized Deviation data and will be reset!"
                            End If
                            MsgBox(Warnformtxt, MsgBoxStyle.OkOnly, "Warning!")
                            Refresh()
                        End If


                        'Reset Balance, Dev A and Dev N to Default
                        If Not SendCmd("*05" & formattedHexint(((ChanIndex - 1) * 80) + Com_EEChanStart + Com_EE_ModBalOffset, 4) & vbCr, 7, 1) Then GoTo CommError
                        ' Characters 13-14 of the reply hold the value and characters 11-12 hold
                        ' the customization flag.
                        currAlignmentData.MODBAL(ChanIndex - 1) = hex2num(Mid(Echo, 13, 2))
                        currAlignmentData.CustMODBAL(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2))

                        If Not SendCmd("*05" & formattedHexint(((ChanIndex - 1) * 80) + Com_EEChanStart + Com_EE_DeviationOffset, 4) & vbCr, 7, 1) Then GoTo CommError
                        currAlignmentData.DEVIATIONA(ChanIndex - 1) = hex2num(Mid(Echo, 13, 2))
                        currAlignmentData.CustDEVA(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2))

                        If Not SendCmd("*05" & formattedHexint(((ChanIndex - 1) * 80) + Com_EEChanStart + Com_EE_u16DeviationN, 4) & vbCr, 7, 1) Then GoTo CommError
                        currAlignmentData.DEVIATIONN(ChanIndex - 1) = hex2num(Mid(Echo, 13, 2))
                        currAlignmentData.CustDEVN(ChanIndex - 1) = hex2num(Mid(Echo, 11, 2))

                        ' The tables are reloaded so they show the values just reset.
                        LoadDevTable()
                        LoadBalTable()
                        LoadHiPowerTable()
                    End If

                    UpdateRNET()
                    UpdateChanCmbo()

                Else   'user decided they didn't want to use the entered value
                    ' Zero clears the channel. It is written to the radio as 000.000000 and then
                    ' shown as dashes.
                    If Val(CleanVal) = 0 Then
                        sender.Text = "000.000000"
                        If Not FreqSetting(TxOrRx, sender.Text) Then sender.Text = OldValue : GoTo CommError

                        sender.Text = "---.------"
                        OldValue = sender.Text

                        LoadBalTable()
                        LoadDevTable()
                        LoadHiPowerTable()

                        UpdateRNET()
                        UpdateChanCmbo()
                        'Changed 3/21/07
                    Else
                        ' On Cancel nothing is written and the previous text returns.
                        sender.Text = OldValue
                    End If
                End If

            Case "."
                ' Rejects a second decimal point.
                If InStr(1, sender.Text, ".", vbTextCompare) <> 0 Then e.KeyChar = ""
            Case Else
                If InStr("0123456789.", e.KeyChar) > 0 Then
                    SlotLen = sender.TextLength
                    ' After three digits the point is inserted automatically. The current key is
                    ' still added after it, so typing 1552 gives 155.2.
                    If SlotLen = 3 And InStr(1, sender.Text, ".", vbTextCompare) = 0 Then
                        sender.Text = Mid(sender.Text, 1, 3) & "." 'add decimal after first 3 digits are entered
                        SlotLen = 4
                        sender.SelectionStart = SlotLen
                    End If
                Else
                    e.KeyChar = ""
                End If
        End Select

        EnterFreq = True
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Function
CommError:
        MsgBox("Error Writing Data!", MsgBoxStyle.Critical, "Data Write Error!")
        Cursor = System.Windows.Forms.Cursors.Default
        Exit Function

    End Function
#End Region

End Class
