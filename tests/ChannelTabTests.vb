Imports OBVOMEX

Public Class ChannelTabTests
    Private Function Record(ch As Integer, offset As Integer, count As Integer) As String
        Return Text.Encoding.ASCII.GetString(Radio.Image, &H1D48 + 80 * ch + offset, count)
    End Function

    <Fact>
    Public Sub ChannelFrequencyInBandIsSentAndOutOfBandRefused()
        ReadRadio()
        Type(Form.rtbTXFreq_2, "452.5", "rtbTXFreq_2_KeyPress", "rtbTXFreq_2_Enter")
        Assert.Equal("452500000", Record(1, 0, 9))
        Assert.Equal("452.500000", UI(Function() Form.rtbTXFreq_2.Text))
        Type(Form.rtbRXFreq_2, "457.5", "rtbRXFreq_2_KeyPress", "rtbRXFreq_2_Enter")
        Assert.Equal("457500000", Record(1, 9, 9))
        Answers.Enqueue(DialogResult.Cancel)
        Type(Form.rtbTXFreq_2, "480.0", "rtbTXFreq_2_KeyPress", "rtbTXFreq_2_Enter")
        Assert.Contains(Messages, Function(m) m.Contains("The frequency is out of band"))
        Assert.Equal("452.500000", UI(Function() Form.rtbTXFreq_2.Text))
        Assert.Equal("452500000", Record(1, 0, 9))
        ' Ten digits are 4525 MHz, out of band, and the entry ends.
        Answers.Enqueue(DialogResult.Cancel)
        Type(Form.rtbTXFreq_2, "452.5000000", "rtbTXFreq_2_KeyPress", "rtbTXFreq_2_Enter")
        Assert.Equal("452.500000", UI(Function() Form.rtbTXFreq_2.Text))
    End Sub

    <Fact>
    Public Sub FrequencyEditsKeepTheSelectedChannelAndRoundToTheUhfGrid()
        ReadRadio()
        SyncLock Radio.Sent
            Radio.Sent.Clear()
        End SyncLock
        Type(Form.rtbTXFreq_4, "463.75", "rtbTXFreq_4_KeyPress", "rtbTXFreq_4_Enter")
        Type(Form.rtbRXFreq_4, "468.75", "rtbRXFreq_4_KeyPress", "rtbRXFreq_4_Enter")
        Type(Form.rtbRXFreq_2, "451.00675", "rtbRXFreq_2_KeyPress", "rtbRXFreq_2_Enter")
        Assert.Equal("451.006250", UI(Function() Form.rtbRXFreq_2.Text))
        Assert.Contains("RX:  451.006250", UI(Function() CStr(Form.cmbSelectChan2.Items(1))))
        Assert.DoesNotContain("*99", Sent())
        Assert.DoesNotContain("*021F34", Sent())
    End Sub

    <Fact>
    Public Sub ChannelModeIsSentToTheRadioAndReadBack()
        ReadRadio()
        UI(Sub() Form.rbANALOGCH2.Checked = True)
        Assert.Equal("A", Record(1, &H4E, 1))
        Click("cmdReadRadio_Click")
        Assert.True(UI(Function() Form.rbANALOGCH2.Checked))
        Assert.NotEqual(0, CInt(types.RadioData.ANALOGPrefs.btNXDNorANALOG(1)))
        UI(Sub() Form.rbNXDNbwNCH2.Checked = True)
        Assert.Equal("N", Record(1, &H4E, 1))
        Assert.Equal(0, Radio.Image(&H1F62 + 8) And &H40)
    End Sub

    <Fact>
    Public Sub CtrlShiftSTogglesTheSuperNarrowControls()
        ReadRadio()
        Dim before As Boolean = Company.SuperNarrowEnable
        Press(Keys.S Or Keys.Control Or Keys.Shift)
        Assert.NotEqual(before, Company.SuperNarrowEnable)
        Press(Keys.S Or Keys.Control Or Keys.Shift)
        Assert.Equal(before, Company.SuperNarrowEnable)
    End Sub

    <Fact>
    Public Sub NxdnSettingsAreWrittenToTheirFields()
        ReadRadio()
        Type(Form.rtbDestID_1, "all call", "rtbDestID_KeyPress", "rtb_Enter")
        Assert.Equal({255, 255}, {Radio.Image(&H1F3E), Radio.Image(&H1F3F)})
        Type(Form.rtbDestID_1, "65530", "rtbDestID_KeyPress", "rtb_Enter")
        Assert.Equal("All Call", UI(Function() Form.rtbDestID_1.Text))
        Type(Form.rtbDestID_1, "1234", "rtbDestID_KeyPress", "rtb_Enter")
        Assert.Equal(1234, Radio.Image(&H1F3F) * 256 + Radio.Image(&H1F3E))
        Type(Form.rtbGenUnitID, "4321", "rtbGenUnitID_KeyPress", "rtb_Enter")
        Assert.Equal(4321, Radio.Image(&H1F3B) * 256 + Radio.Image(&H1F3A))
        Type(Form.rtbRX_RAN_1, "17", "rtb_Rx_RAN_KeyPress", "rtb_Enter")
        Assert.Equal(17, Radio.Image(&H1F42))
        UI(Sub() Form.cmbTXCallType_2.SelectedIndex = 2)
        Assert.Equal(4, Radio.Image(&H1F40 + 8))
        UI(Sub() Form.cmbSQType_2.SelectedIndex = 3)
        Assert.Equal(3, Radio.Image(&H1F41 + 8))
    End Sub

    <Fact>
    Public Sub AnalogOptionsSetTheChannelsFlagByte()
        ReadRadio()
        UI(Sub() Form.rbANALOGCH1.Checked = True)
        UI(Sub() Form.chkBCLTxInhibitCH1.Checked = True)
        Click(Form.chkBCLTxInhibitCH1, "chkBCLTxInhibitCH1_CheckedChanged")
        UI(Sub() Form.chk300HzHPF_CH1.Checked = True)
        Click(Form.chk300HzHPF_CH1, "chk300HzHPF_CH1_CheckedChanged")
        Assert.Equal(&H54, CInt(Radio.Image(&H1F62)))
        UI(Sub() Form.rbNXDNbwNCH1.Checked = True)
    End Sub
End Class
