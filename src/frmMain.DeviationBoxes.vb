' Validates and commits edits typed into the per-channel deviation boxes (the A, S and N groups)
' and the modulation-balance boxes. Most groups have an Enter handler that saves the current text
' into the shared OldValue field. Each group's KeyPress handler acts when Enter is pressed: it
' maps the control name to a channel index, normalizes the text to an integer and checks it with
' Range.CompareMinMaxRTB. It then sends the value to the device. A successful send copies the
' value into currAlignmentData, marks the channel as customised with 128 and sets a bit in
' ChangesMade. A failed range check puts OldValue back. The handlers use sender late-bound as
' Object, so its Name, Text, MaxLength and Select members are resolved at run time.
Option Explicit On

Imports System.IO.Ports


Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "Richtextbox code"

#Region "DEV A Channel"
    ''' <summary>
    ''' X comes from comparing sender.Name with each control name. It is both the slot in DEVIATIONA
    ''' and CustDEVA and the last argument to SendCmd20, so rtbDevACh3 writes slot 2.
    ''' </summary>
    Private Sub rtbDevACh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
         Handles rtbDevACh1.KeyPress, rtbDevACh2.KeyPress, rtbDevACh3.KeyPress, rtbDevACh4.KeyPress
        ' This sub reads from the user input text box if Enter is pressed, it send the value obtained in the control
        '       to the EEPROM or I2C IC

        Dim X As Integer = 0 ' EEPROM location
        '==============================

        If sender.name = "rtbDevACh1" Then
            X = 0
        End If
        If sender.name = "rtbDevACh2" Then
            X = 1
        End If
        If sender.name = "rtbDevACh3" Then
            X = 2
        End If
        If sender.name = "rtbDevACh4" Then
            X = 3
        End If
        If sender.name = "rtbDevACh5" Then
            X = 4
        End If
        If sender.name = "rtbDevACh6" Then
            X = 5
        End If
        If sender.name = "rtbDevACh7" Then
            X = 6
        End If
        If sender.name = "rtbDevACh8" Then
            X = 7
        End If

        If e.KeyChar = vbCr Then
            ' Val reads only the leading number, so "12abc" becomes 12 and empty text becomes 0.
            ' CInt then rounds, so "3.6" becomes 4. Writing the result back shows the user the
            ' exact number that is checked and sent.
            Dim tempValue As Integer = CInt(Val(sender.Text))
            sender.Text = tempValue
            ' On rejection the box gets back the text saved in OldValue and MaxLength is reset
            ' from MyLength. Focus stays here so the user can type again.
            If Range.CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.MaxLength = MyLength
                sender.Focus()
                sender.Select(X, sender.Text.Length)
            Else

                ' The first argument, built from 1 here (2 for S, 4 for N), selects the deviation
                ' group. The value goes as a two-character formattedHexint of tempValue, and the
                ' channel goes as a byte.
                If Not SendCmd20(formattedString(1, 2), formattedHexint(tempValue, 2), CByte(X)) Then
                    sender.Text = OldValue 'Will re-write old value to screen until "Enter" is hit by the user again.
                    BadWrite()
                    Exit Sub
                Else
                    ' This is reached only after a successful send, so the stored alignment data
                    ' follows what was written. CByte raises an overflow for text outside 0 to
                    ' 255.
                    currAlignmentData.DEVIATIONA(X) = CByte(sender.Text)
                    currAlignmentData.CustDEVA(X) = 128
                    ' Or sets the 128 bit without clearing flags set by other edits, so repeated
                    ' edits leave ChangesMade unchanged.
                    ChangesMade = ChangesMade Or 128
                End If
            End If
            ' The cursor is reset after both rejected and accepted values, but not after a failed
            ' send, which returns early.
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
        ' This runs on every keypress, not just Enter, so the text is re-centred after each
        ' character typed.
        sender.SelectionAlignment = HorizontalAlignment.Center
    End Sub
#End Region

#Region "DEV S Channel"
    ''' <summary>
    ''' Saves the value before editing starts, so the KeyPress handler can restore it when the range
    ''' check or SendCmd20 fails.
    ''' </summary>
    Private Sub rtbDevSCh_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rtbDevSCh1.Enter, rtbDevSCh2.Enter, rtbDevSCh3.Enter, rtbDevSCh4.Enter

        OldValue = sender.Text
    End Sub
    Private Sub rtbDevSCh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles rtbDevSCh1.KeyPress, rtbDevSCh2.KeyPress, rtbDevSCh3.KeyPress, rtbDevSCh4.KeyPress
        ' This sub reads from the user input text box if Enter is pressed, it send the value obtained in the control
        '       to the EEPROM or I2C IC

        Dim X As Integer = 0 ' EEPROM location
        '==============================
        If sender.name = "rtbDevSCh1" Then
            X = 0
        End If
        If sender.name = "rtbDevSCh2" Then
            X = 1
        End If
        If sender.name = "rtbDevSCh3" Then
            X = 2
        End If
        If sender.name = "rtbDevSCh4" Then
            X = 3
        End If

        ' Keys other than Enter are not marked handled and reach the box as usual; only Enter
        ' commits.
        If e.KeyChar = vbCr Then

            Dim tempValue As Integer = CInt(Val(sender.Text))
            sender.Text = tempValue
            If Range.CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.MaxLength = MyLength
                sender.Focus()
                sender.Select(X, sender.Text.Length)
            Else

                ' This follows the same flow as the A group, with 2 as the group argument and
                ' DEVIATIONS and CustDEVS as targets.
                If Not SendCmd20(formattedString(2, 2), formattedHexint(tempValue, 2), CByte(X)) Then
                    sender.Text = OldValue
                    BadWrite()
                    Exit Sub
                Else
                    currAlignmentData.DEVIATIONS(X) = CByte(sender.Text)
                    currAlignmentData.CustDEVS(X) = 128
                    ChangesMade = ChangesMade Or 128
                End If
            End If
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub
#End Region

#Region "DEV N Channel"
    ''' <summary>
    ''' Plays the same role as the S group's Enter handler, for the N boxes.
    ''' </summary>
    Private Sub rtbDevNCh_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
       Handles rtbDevNCh1.Enter, rtbDevNCh2.Enter, rtbDevNCh3.Enter, rtbDevNCh4.Enter
        OldValue = sender.Text
    End Sub

    Private Sub rtbDevNCh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles rtbDevNCh1.KeyPress, rtbDevNCh2.KeyPress, rtbDevNCh3.KeyPress, rtbDevNCh4.KeyPress
        ' This sub reads from the user input text box if Enter is pressed, it send the value obtained in the control
        '       to the EEPROM or I2C IC

        Dim X As Integer = 0 ' EEPROM location
        '==============================

        If sender.name = "rtbDevNCh1" Then
            X = 0
        End If
        If sender.name = "rtbDevNCh2" Then
            X = 1
        End If
        If sender.name = "rtbDevNCh3" Then
            X = 2
        End If
        If sender.name = "rtbDevNCh4" Then
            X = 3
        End If

        If e.KeyChar = vbCr Then

            Dim tempValue As Integer = CInt(Val(sender.Text))
            sender.Text = tempValue
            If Range.CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.MaxLength = MyLength
                sender.Focus()
                sender.Select(X, sender.Text.Length)
            Else

                ' Group argument 4 selects the N deviation set, and results land in DEVIATIONN and
                ' CustDEVN.
                If Not SendCmd20(formattedString(4, 2), formattedHexint(tempValue, 2), CByte(X)) Then
                    sender.Text = OldValue
                    BadWrite()
                    Exit Sub
                Else
                    currAlignmentData.DEVIATIONN(X) = CByte(sender.Text)
                    currAlignmentData.CustDEVN(X) = 128
                    ChangesMade = ChangesMade Or 128
                End If
            End If
            Me.Cursor = Windows.Forms.Cursors.Default
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub
#End Region

#Region "MODBAL Channel"
    Private Sub rtbMODBALCh_Enter(ByVal sender As Object, ByVal e As System.EventArgs) _
        Handles rtbMODBALCh1.Enter, rtbMODBALCh2.Enter, rtbMODBALCh3.Enter, rtbMODBALCh4.Enter

        OldValue = sender.Text
    End Sub

    ''' <summary>
    ''' Unlike the deviation handlers, this one writes through SendCmd19 with a computed address and
    ''' sends the formatted text rather than a hex-formatted integer.
    ''' </summary>
    Private Sub rtbMODBALCh_KeyPress(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) _
        Handles rtbMODBALCh1.KeyPress, rtbMODBALCh2.KeyPress, rtbMODBALCh3.KeyPress, rtbMODBALCh4.KeyPress

        ' This sub reads from the user input text box and if Enter is pressed, it sends the value obtained 
        ' in the control to the internal EEPROM

        Dim ch As Integer = 0

        If sender.name = "rtbMODBALCh1" Then
            ch = 0
        End If
        If sender.name = "rtbMODBALCh2" Then
            ch = 1
        End If
        If sender.name = "rtbMODBALCh3" Then
            ch = 2
        End If
        If sender.name = "rtbMODBALCh4" Then
            ch = 3
        End If

        If e.KeyChar = vbCr Then

            Dim tempValue As Integer = CInt(Val(sender.Text))
            sender.Text = tempValue
            ' The address is ch * 80 + Com_EEChanStart + Com_EE_ModBalOffset + 1, formatted four
            ' characters wide. Each channel therefore spans 80 locations, and channel 2 lands 160
            ' locations after channel 0's modulation-balance cell.
            If Range.CompareMinMaxRTB(sender) = False Then
                sender.Text = OldValue
                sender.MaxLength = MyLength
                sender.Focus()
                sender.Select(ch, sender.Text.Length)
            Else
                'Write to EEPROM
                If Not SendCmd19(formattedHexint((ch * 80) + Com_EEChanStart + Com_EE_ModBalOffset + 1, 4), formattedString(sender.Text, 4), CByte(ch)) Then
                    ' A failed write leaves the typed text in the box and returns before the data
                    ' update and cursor reset.
                    BadWrite()
                    Exit Sub
                End If

                currAlignmentData.MODBAL(ch) = CByte(sender.Text)
                currAlignmentData.CustMODBAL(ch) = 128
                ' Bit 256 marks modulation-balance changes apart from bit 128, which the deviation
                ' groups set.
                ChangesMade = ChangesMade Or 256 '099 - 2011-08-17 [Changed constant from 128 to 256]
                Me.Cursor = Windows.Forms.Cursors.Default
            End If
        End If
        sender.SelectionAlignment = HorizontalAlignment.Center

    End Sub
#End Region

#End Region

End Class
