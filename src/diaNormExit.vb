''' <summary>
''' Gives the option to save the config before exiting the program.
''' </summary>
Public Class diaNormExit
    ''' <summary>
    ''' OK asks the caller to save first.
    ''' </summary>
    Private Sub cmdSaveCfg_Click(sender As Object, e As EventArgs) Handles cmdSaveCfg.Click
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    ''' <summary>
    ''' Yes, set after the button's own Cancel result, keeps Exit distinct from Cancel.
    ''' </summary>
    Private Sub cmdExit_Click(sender As Object, e As EventArgs) Handles cmdExit.Click
        Me.DialogResult = Windows.Forms.DialogResult.Yes
        Me.Close()
    End Sub
End Class
