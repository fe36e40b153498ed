Imports OBVOMEX

Public Class AlignmentTests
    ' Opens the Alignment page (its warning answered OK) on the given inner page.
    Private Sub OpenAlignment(page As Integer)
        ReadRadio()
        UI(Sub() Form.tcMain.SelectedIndex = 6)
        UI(Sub() Form.tcAlign.SelectedIndex = page)
    End Sub

    Private Sub LeaveAlignment()
        UI(Sub() Form.tcAlign.SelectedIndex = 0)
        UI(Sub() Form.tcMain.SelectedIndex = 0)
    End Sub

    <Fact>
    Public Sub EdgeChoiceTunesAndAutoDeviationAndBalanceFillTheTables()
        OpenAlignment(0)
        UI(Sub() Form.cmbSelectChan.SelectedIndex = 5)
        Assert.Contains("*09450000000t", Sent())
        Assert.Equal("N", Radio.Protocol)
        Type(Form.rtbADEVL, "70", "rtbADEVL_KeyPress", "rtbADEVL_Enter")
        Assert.Equal(70, Radio.Image(&H1CFA))
        For ch As Integer = 0 To 3
            Assert.Equal(Radio.Image(&H1D48 + 80 * ch + &H48), types.currAlignmentData.DEVIATIONN(ch))
        Next
        Type(Form.rtbABALL, "125", "rtbAbalL_KeyPress", "rtbABALL_Enter")
        Assert.Equal(125, Radio.Image(&H1CF6))
        Assert.Equal(Radio.Image(&H1D48 + &H34), types.currAlignmentData.MODBAL(0))
        Type(Form.rtbDevACh2, "98", "rtbDevACh_KeyPress", "rtbDevACh_Enter")
        UI(Sub() Form.cmbSelectChan.SelectedIndex = 8)
        Dim before As Integer = Sent().Length
        Type(Form.rtbADEVH, "110", "rtbADEVH_KeyPress", "rtbADEVH_Enter")
        Assert.Contains("*2001621" & vbCr, Sent().Substring(before))
        LeaveAlignment()
    End Sub

    <Fact>
    Public Sub ChannelBalanceIsSentAndMarkedCustom()
        OpenAlignment(0)
        Radio.Image(&H1D48 + &H35) = &H15
        Type(Form.rtbMODBALCh1, "130", "rtbMODBALCh_KeyPress", "rtbMODBALCh_Enter")
        Assert.Equal(130, CInt(Radio.Image(&H1D48 + &H34)))
        Assert.Equal(&H95, CInt(Radio.Image(&H1D48 + &H35)))
        LeaveAlignment()
    End Sub

    <Fact>
    Public Sub CancelOnTheWarningKeepsThePreviousPage()
        ReadRadio()
        Globals.alignwarn = True
        Answers.Enqueue(DialogResult.Cancel)
        UI(Sub() Form.tcMain.SelectedIndex = 6)
        Assert.Equal(0, UI(Function() Form.tcMain.SelectedIndex))
        Assert.False(UI(Function() Form.tcMain.TabPages(6).Visible))
        Assert.True(Globals.alignwarn)
    End Sub

    <Fact>
    Public Sub FrequencyTrimIsSentAndReadBackSigned()
        OpenAlignment(0)
        Type(Form.rtbTXFreq, "-20", "rtbTXFreq_KeyPress", "rtb_Enter")
        Assert.Contains("*16-0020", Sent())
        Assert.Equal({&HEC, &HFF}, {CInt(types.currAlignmentData.TX_FR_REF(0, 0)), CInt(types.currAlignmentData.TX_FR_REF(0, 1))})
        Type(Form.rtbTXFreq, "128", "rtbTXFreq_KeyPress", "rtb_Enter")
        Type(Form.rtbRXFreq, "-127", "rtbRXFreq_KeyPress", "rtbRXFreq_Enter")
        Click("cmdCommitROM_Click")
        Click("cmdReadRadio_Click")
        Assert.Equal({"128", "-127"}, UI(Function() {Form.rtbTXFreq.Text, Form.rtbRXFreq.Text}))
        LeaveAlignment()
    End Sub

    <Fact>
    Public Sub PowerTableWorksFromAnEmptyTable()
        ReadRadio()
        Array.Clear(Radio.Image, &H1EF0, 20)
        Click("cmdReadRadio_Click")
        OpenAlignment(1)
        Assert.Equal(0, UI(Function() Form.cmbPwrTblFreq.SelectedIndex))
        UI(Sub() Form.cmbPwrTblFreq.Text = "458000000")
        Type(Form.cmbPwrTblFreq, "458000000", "cmbPwrTblFreq_KeyPress")
        Assert.Equal(458000000, BitConverter.ToInt32(Radio.Image, &H1EF0))
        Assert.Equal(0, BitConverter.ToInt32(Radio.Image, &H1EF4))
        LeaveAlignment()
    End Sub

    <Fact>
    Public Sub PowerTableEnterWithNoRowSelectedDeletesNothingAndTheGridIsReadable()
        ReadRadio()
        Dim defaults As String = IO.File.ReadAllLines(DefaultImage)(2)
        For a As Integer = &H1E92 To &H1F03
            Radio.Image(a) = Convert.ToByte(defaults.Substring(a * 2, 2), 16)
        Next
        Click("cmdReadRadio_Click")
        OpenAlignment(1)
        Dim table() As Byte = Radio.Image.Skip(&H1E92).Take(&H1F04 - &H1E92).ToArray()
        UI(Sub() Form.cmbPwrTblFreq.SelectedIndex = 1)
        UI(Sub() Form.cmbPwrTblFreq.SelectedIndex = 2)
        Assert.Equal("Not Selected or Add", UI(Function() Form.cmbPwrTblFreq.Text))
        Type(Form.cmbPwrTblFreq, "", "cmbPwrTblFreq_KeyPress")
        Type(Form.cmbPwrTblPwrLvl, "", "cmbPwrTblPwrLvl_KeyPress")
        Assert.Equal(table, Radio.Image.Skip(&H1E92).Take(&H1F04 - &H1E92).ToArray())
        UI(Sub() Form.cmbPwrTblFreq.SelectedIndex = 0)
        UI(Sub() Form.cmbPwrTblFreq.SelectedIndex = 2)
        Type(Form.cmbPwrTblFreq, "460000000", "cmbPwrTblFreq_KeyPress")
        Assert.Equal({455000000, 460000000, 465000000}, {0, 4, 8}.Select(Function(o) BitConverter.ToInt32(Radio.Image, &H1EF0 + o)))
        UI(Sub() Form.cmbPwrTblFreq.SelectedIndex = 0)
        Type(Form.cmbPwrTblFreq, "0", "cmbPwrTblFreq_KeyPress")
        Assert.Equal({460000000, 465000000, 0}, {0, 4, 8}.Select(Function(o) BitConverter.ToInt32(Radio.Image, &H1EF0 + o)))
        ' Typing into the Frequency box leaves it with no item selected and raises no event.
        UI(Sub()
               Globals.Reading = True
               Form.cmbPwrTblFreq.SelectedIndex = -1
               Globals.Reading = False
           End Sub)
        UI(Sub() Form.cmbPwrTblPwrLvl.SelectedIndex = 1)
        Assert.Equal("Not Selected or Add", UI(Function() Form.cmbPwrTblFreq.Text))
        Dim grid As DataGridView = Form.dgvPwrPot
        Assert.True(UI(Function() grid.RowHeadersWidth > TextRenderer.MeasureText("455000000", grid.Font).Width))
        Assert.True(UI(Function() grid.Columns(2).Width > TextRenderer.MeasureText("100", grid.Font).Width))
        LeaveAlignment()
    End Sub

    <Fact>
    Public Sub CarrierDetectCalibrationTunesToTheMiddleFrequency()
        OpenAlignment(2)
        Assert.Contains("*09460000000t", Sent())
        Assert.StartsWith("460.000000", UI(Function() Form.rtbRX_AlignFreq.Text))
        Click("btCD_CAL_LOW_Click")
        Click("btCD_CAL_HI_Click")
        Assert.Equal(65536 - 1100, BitConverter.ToUInt16(Radio.Image, &H1F28))
        Assert.Equal(65536 - 800, BitConverter.ToUInt16(Radio.Image, &H1F2C))
        LeaveAlignment()
    End Sub
End Class
