Imports OBVOMEX

Public Class EncryptionTests
    Private Sub SelectRow(row As Integer)
        UI(Sub()
               Form.dgvKeyData.CurrentCell = Form.dgvKeyData.Rows(row).Cells(0)
               Form.GetType().GetMethod("dgvKeyData_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form.dgvKeyData, EventArgs.Empty})
           End Sub)
    End Sub

    Private Function Row(index As Integer) As String
        Return UI(Function() CStr(Form.dgvKeyData.Rows(index).Cells(1).Value) & "/" & CStr(Form.dgvKeyData.Rows(index).Cells(2).Value))
    End Function

    Private Sub EnterKey(key As String)
        OnDialog = Sub(f)
                       Dim dialog = DirectCast(f, DiaEnterKeyData)
                       If key Is Nothing Then
                           dialog.cmdGenerateKey.PerformClick()
                           dialog.OK_Button.PerformClick()
                       ElseIf key = "" Then
                           dialog.Cancel_Button.PerformClick()
                       Else
                           dialog.rtbEncryptKey_A.Text = key.Substring(0, 16)
                           dialog.rtbEncryptKey_B.Text = key.Substring(16, 16)
                           dialog.rtbEncryptKey_C.Text = key.Substring(32, 16)
                           dialog.rtbEncryptKey_D.Text = key.Substring(48, 16)
                           dialog.OK_Button.PerformClick()
                       End If
                   End Sub
        Click("cmdEntKeyData_Click")
    End Sub

    <Fact>
    Public Sub EnterZeroiseAndDuplicateKeys()
        ReadRadio()
        SelectRow(9)
        EnterKey(Nothing)
        Assert.Equal(64, Radio.Keys(10).Length)
        Assert.StartsWith("Active", Row(9))
        Dim key As String = Radio.Keys(10)
        SelectRow(10)
        EnterKey(key)
        Assert.Contains(Messages, Function(m) m.Contains("Duplicate"))
        Assert.Null(Radio.Keys(11))
        Dim duplicates As Integer = Messages.Where(Function(m) m.Contains("Duplicate")).Count()
        SelectRow(10)
        EnterKey("")
        Assert.Null(Radio.Keys(11))
        Assert.Equal(duplicates, Messages.Where(Function(m) m.Contains("Duplicate")).Count())
        SelectRow(9)
        Click("cmdZeroKeyData_Click")
        Assert.Null(Radio.Keys(10))
        Assert.Equal(0, Radio.Image(&H1BA8 + 1) And 4)
    End Sub

    <Fact>
    Public Sub ActivateTagAndTransmitKeyShowAfterTheNextRead()
        ReadRadio()
        SelectRow(2)
        UI(Sub() Form.cmbKeyReceive.SelectedIndex = 1)
        Assert.Equal(0, Radio.Image(&H1BA8) And 8)
        Type(Form.rtbKeyTag, "3000000001", "rtb_KeyPress", "rtb_Enter")
        SelectRow(63)
        UI(Sub() Form.cmbKeyReceive.SelectedIndex = 0)
        UI(Sub() Form.cmbTX_Encrypt_1.SelectedIndex = 63)
        UI(Sub() Form.cmbTX_Encrypt_2.SelectedIndex = 64)
        UI(Sub() Form.cmbTX_Encrypt_3.SelectedIndex = 4)
        Assert.Equal({0, 64, 5}, {CInt(Radio.Image(&H1BA4)), CInt(Radio.Image(&H1BA5)), CInt(Radio.Image(&H1BA6))})
        Assert.Equal(64, CInt(types.RadioData.NXDNPrefs.stchCypherPtr(1)))
        Assert.Equal({False, True, "3000000001"}, {types.RadioData.NXDNPrefs.stRXCypher(3), types.RadioData.NXDNPrefs.stRXCypher(0), types.RadioData.NXDNPrefs.chTXkeyDLP(3)})
        Click("cmdReadRadio_Click")
        Assert.Equal("Inactive/3000000001", Row(2))
        Assert.StartsWith("Active", Row(63))
        Assert.Equal({63, 64, 4}, UI(Function() {Form.cmbTX_Encrypt_1.SelectedIndex, Form.cmbTX_Encrypt_2.SelectedIndex, Form.cmbTX_Encrypt_3.SelectedIndex}))
    End Sub
End Class
