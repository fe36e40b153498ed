''' <summary>
''' Lets the user type or generate an encryption key in four hex text boxes, then joins them and
''' stores the result in types.RadioData.NXDNPrefs.stCypher_2 at Globals.KeyIndex. Key presses are
''' filtered to uppercase hex digits. A key press in a box that already holds 15 characters enables
''' and focuses the next box. Entering a box saves its text in OldValue so that Esc can restore it.
''' The caller reads DialogResult to learn whether a key was stored.
''' </summary>
Public Class DiaEnterKeyData
    Public MyLength As Integer

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        Dim ValidData As Boolean
        Dim sMsgResult As String
        Dim sTemp As String

        ' The boxes are joined in order A to D, and any box may hold fewer than 16 characters, so
        ' the stored key is as long as what was typed.
        sTemp = rtbEncryptKey_A.Text + rtbEncryptKey_B.Text + rtbEncryptKey_C.Text + rtbEncryptKey_D.Text
        If sTemp = "" Then
            sMsgResult = MsgBox("The Key data is blank. Sselect Yes to exit without making changes. Select Cancel to continue entering Key data.", MsgBoxStyle.OkCancel) ' Assigns a value to response.
            ' Choosing OK here leaves through the cancel handler, so nothing is stored and the
            ' dialog returns Cancel.
            If sMsgResult = MsgBoxResult.Ok Then ' User chose Yes.
                Cancel_Button_Click(sender, New EventArgs())  ' Performs some action.
            End If
        Else
            ' Only the key slot selected by Globals.KeyIndex is overwritten.
            types.RadioData.NXDNPrefs.stCypher_2(Globals.KeyIndex) = sTemp
            Me.DialogResult = System.Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub


    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub rtbEncryptKey_Enter(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles rtbEncryptKey_A.Enter, rtbEncryptKey_B.Enter, rtbEncryptKey_C.Enter, rtbEncryptKey_D.Enter
        MyLength = sender.MaxLength
        ' OldValue holds this box's text from when it was entered, and Esc in rtb_KeyPress puts it
        ' back.
        OldValue = sender.Text
    End Sub

    Private Sub rtbEncryptKey_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles rtbEncryptKey_A.KeyDown, rtbEncryptKey_B.KeyDown, rtbEncryptKey_B.KeyDown, rtbEncryptKey_C.KeyDown, rtbEncryptKey_D.KeyDown
        Try
            ' The property is read late-bound, so if sender has no MaxLength the read throws and
            ' MyLength becomes 0.
            MyLength = sender.MaxLength
        Catch
            MyLength = 0
        End Try
        If e.KeyCode = Keys.Enter Then
            ' Enter caps the box at its current length, so no more characters fit in it
            ' afterwards.
            sender.MaxLength = sender.TextLength
        End If
    End Sub

    Private Sub rtb_KeyPress(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyPressEventArgs) Handles rtbEncryptKey_A.KeyPress, rtbEncryptKey_B.KeyPress, rtbEncryptKey_C.KeyPress, rtbEncryptKey_D.KeyPress
        Dim R As String
        Dim sTemp As String
        Dim sTemp2 As String

        sTemp = ""
        sTemp2 = ""
        R = ""
        Select Case AscW(e.KeyChar)
            Case 8 ' backspace key
            Case 27 ' esc key
                sender.text = OldValue
            Case 13 ' carriage return
            Case Else
                ' The character is uppercased before the check, so 'a' becomes 'A' and is kept,
                ' while 'G' is marked handled and dropped.
                e.KeyChar = UCase(e.KeyChar)
                If InStr("0123456789ABCDEF", (e.KeyChar)) = 0 Then
                    e.Handled = True
                End If
        End Select
        Select Case sender.name
            Case "rtbEncryptKey_A"
                ' This length is read while the key is still pending, so the next box opens on the
                ' key press after the 15th character, even if that key was just rejected.
                If Len(sender.text) = 15 Then
                    rtbEncryptKey_B.Enabled = True
                    rtbEncryptKey_B.Focus()
                End If
            Case "rtbEncryptKey_B"
                If Len(sender.text) = 15 Then
                    rtbEncryptKey_C.Enabled = True
                    rtbEncryptKey_C.Focus()
                End If
            Case "rtbEncryptKey_C"
                If Len(sender.text) = 15 Then
                    rtbEncryptKey_D.Enabled = True
                    rtbEncryptKey_D.Focus()
                End If
            Case "rtbEncryptKey_D"
        End Select
    End Sub

    Private Sub DiaEnterKeyData_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        rtbEncryptKey_A.Text = ""
        rtbEncryptKey_B.Text = ""
        rtbEncryptKey_C.Text = ""
        rtbEncryptKey_D.Text = ""
    End Sub

    Private Sub cmdGenerateKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cmdGenerateKey.Click
        Dim sTemp As String
        Dim rand_generator As System.Security.Cryptography.RandomNumberGenerator
        Dim randomByte(0) As Byte
        Dim keynumber As Integer
        Dim numberbefore As Integer
        Dim cnt As Integer
        '
        'Prepare hex string
        '
        sTemp = ""
        cnt = 0
        '
        rand_generator = System.Security.Cryptography.RandomNumberGenerator.Create()
        Do
            rand_generator.GetBytes(randomByte)
            ' Keeping only the low four bits gives a value from 0 to 15; for example, byte &H3A
            ' yields 10, which is appended as 'A'.
            keynumber = randomByte(0) And &HF

            ' A digit that repeats the one before it is discarded and drawn again. Because
            ' numberbefore starts at 0, the first digit is never 0.
            If keynumber <> numberbefore Then
                sTemp = sTemp + Hex(keynumber)
                numberbefore = keynumber
                cnt = cnt + 1
                ' cnt counts only accepted digits, so the loop ends after exactly 64 of them.
                If cnt > 63 Then
                    Exit Do
                End If
            End If

        Loop
        rand_generator.Dispose()

        ' Mid counts from 1, so the start positions 1, 17, 33 and 49 split the 64 digits into four
        ' boxes of 16.
        rtbEncryptKey_A.Text = Mid(sTemp, 1, 16)                     'Populate key a textbox with first 16 hex chars
        rtbEncryptKey_B.Text = Mid(sTemp, 17, 16)                    '2nd 16 chars
        rtbEncryptKey_C.Text = Mid(sTemp, 33, 16)                    '3rd 16 chars
        rtbEncryptKey_D.Text = Mid(sTemp, 49, 16)

        'Enable textboxs as we entering values
        rtbEncryptKey_B.Enabled = True
        rtbEncryptKey_C.Enabled = True
        rtbEncryptKey_D.Enabled = True

    End Sub

End Class
