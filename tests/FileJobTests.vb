Imports OBVOMEX

Public Class FileJobTests
    ' Save EE to File with the file name the dialog is given.
    Private Function Save(name As String) As String()
        Dim file As String = IO.Path.Combine(Folder, name)
        Globals.SaveFileDialog1.FileName = file
        Click("SaveFileToolStripMenuItem_Click")
        Return IO.File.ReadAllLines(file)
    End Function

    Private Function Hex(image As String, address As Integer, count As Integer) As String
        Return image.Substring(address * 2, count * 2)
    End Function

    <Fact>
    Public Sub SaveWritesTheImageWithTheEditsMade()
        ReadRadio()
        Type(Form.rtbCustID, "EDITED CUSTOMER", "rtbCustID_KeyPress")
        Dim saved() As String = Save("edited.cfg")
        Assert.Equal("rrcp2", saved(0))
        Assert.Equal(9217 * 2, saved(2).Length)
        Assert.Equal("4544495445442043555354", Hex(saved(2), &H1D20, 11))
        Assert.Equal("FFFF", Hex(saved(2), &H1F3E + 8, 2))
        Assert.Equal("44", Hex(saved(2), &H1F72, 1))
        Assert.Equal("54", Hex(saved(2), &H1F7A, 1))
    End Sub

    <Fact>
    Public Sub RestoreWritesTheFileToTheRadioAndOpenForDisplayShowsIt()
        ReadRadio()
        Dim saved() As String = Save("roundtrip.cfg")
        Text.Encoding.ASCII.GetBytes("453000000").CopyTo(Radio.Image, &H1D48)
        Text.Encoding.ASCII.GetBytes("CHANGED").CopyTo(Radio.Image, &H1D20)
        Click("cmdReadRadio_Click")
        Assert.Equal("453.000000", UI(Function() Form.rtbTXFreq_1.Text))
        Globals.OpenFileDialog1.FileName = IO.Path.Combine(Folder, "roundtrip.cfg")
        Click("OpenFileToolStripMenuItem_Click")
        Assert.Equal("451.125000", UI(Function() Form.rtbTXFreq_1.Text))
        Assert.Equal("451125000", Text.Encoding.ASCII.GetString(Radio.Image, &H1D48, 9))
        Assert.Equal(Hex(saved(2), &H1D20, 35), BitConverter.ToString(Radio.Image, &H1D20, 35).Replace("-", ""))
        Text.Encoding.ASCII.GetBytes("453000000").CopyTo(Radio.Image, &H1D48)
        Click("cmdReadRadio_Click")
        Click("tsmOpen4Disp_Click")
        Assert.Equal("451.125000", UI(Function() Form.rtbTXFreq_1.Text))
        Assert.Equal("453000000", Text.Encoding.ASCII.GetString(Radio.Image, &H1D48, 9))
        Click("cmdReadRadio_Click")
    End Sub

    <Fact>
    Public Sub SavedFilesKeepHighPowerAndRedLedThroughRestoreAndOpenForDisplay()
        ReadRadio()
        Dim saved() As String = Save("first.cfg")
        Assert.Equal("B80B", Hex(saved(2), &H1F06, 2))
        Assert.Equal(New String("0"c, 40), Hex(saved(2), &H49C, 20))
        UI(Sub() Form.rbRdOff.Checked = True)
        Radio.Image(&H1F06) = 0
        Globals.OpenFileDialog1.FileName = IO.Path.Combine(Folder, "first.cfg")
        Click("OpenFileToolStripMenuItem_Click")
        Assert.Equal({1, 0, &HB8, &HB}, {Radio.Image(&H1CC4), Radio.Image(&H1CC5), Radio.Image(&H1F06), Radio.Image(&H1F07)})
        Assert.True(UI(Function() Form.rbTX.Checked))
        Assert.Equal(30, Val(UI(Function() Form.rtbCOMNHIPWR.Text)))
        IO.File.WriteAllLines(IO.Path.Combine(Folder, "last.cfg"), {saved(0), saved(1), saved(2).Substring(0, 9216 * 2) & "5A"})
        Globals.OpenFileDialog1.FileName = IO.Path.Combine(Folder, "last.cfg")
        Click("tsmOpen4Disp_Click")
        Assert.Equal(30, Val(UI(Function() Form.rtbCOMNHIPWR.Text)))
        Assert.Equal(&H5A, CInt(Globals.inBuf(9216)))
        Click("cmdReadRadio_Click")
    End Sub

    <Fact>
    Public Sub OpenForDisplaySendsNothingToTheRadio()
        ReadRadio()
        Dim choose = Sub(buttons() As RadioButton) UI(Sub() Array.ForEach(buttons, Sub(b) b.Checked = True))
        choose({Form.rbTX, Form.rbCarDet, Form.rbPTT_Pol_Hi})
        Save("display.cfg")
        choose({Form.rbRdOff, Form.rbRXData, Form.rbPTT_Pol_Lo})
        SyncLock Radio.Sent
            Radio.Sent.Clear()
        End SyncLock
        Globals.OpenFileDialog1.FileName = IO.Path.Combine(Folder, "display.cfg")
        Click("tsmOpen4Disp_Click")
        Assert.Equal({True, True, True}, UI(Function() {Form.rbTX.Checked, Form.rbCarDet.Checked, Form.rbPTT_Pol_Hi.Checked}))
        Assert.DoesNotMatch("\*(41|42|02|70|99)", Sent())
        Click("cmdReadRadio_Click")
        Assert.Equal({True, True, True}, UI(Function() {Form.rbRdOff.Checked, Form.rbRXData.Checked, Form.rbPTT_Pol_Lo.Checked}))
        choose({Form.rbTX, Form.rbCarDet, Form.rbPTT_Pol_Hi})
    End Sub

    <Fact>
    Public Sub RestoreRefusesAFileOfAnotherKind()
        ReadRadio()
        Dim file As String = IO.Path.Combine(Folder, "other.cfg")
        IO.File.WriteAllLines(file, {"other", "3GBN6D", "00"})
        Globals.OpenFileDialog1.FileName = file
        Click("OpenFileToolStripMenuItem_Click")
        Assert.Contains(Messages, Function(m) m.Contains("This file cannot be restored using this option."))
    End Sub
End Class
