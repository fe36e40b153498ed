Imports OBVOMEX

Public Class GeneralAudioTests
    <Fact>
    Public Sub GeneralSettingsGoToTheRadio()
        ReadRadio()
        Type(Form.rtbTXTimeOut, "90", "rtbTXTimeOut_KeyPress", "rtbTXTimeOut_Enter")
        Assert.Equal(90, CInt(Radio.Image(&H1CD6)))
        Type(Form.rtbTXTimeOut, "300", "rtbTXTimeOut_KeyPress", "rtbTXTimeOut_Enter")
        Assert.Equal(90, CInt(Radio.Image(&H1CD6)))
        UI(Sub() Form.rbGrOFF.Checked = True)
        Assert.Equal(0, CInt(Radio.Image(&H1CC6)))
        UI(Sub() Form.rbTXPre.Checked = True)
        Assert.Equal(0, Radio.Image(&H1CC1) And 1)
        Answers.Enqueue(DialogResult.Yes)
        UI(Sub() Form.rbUart19200.Checked = True)
        Assert.Equal(1, CInt(Radio.Image(&H1F35)))
        Assert.Equal(19200, UI(Function() Form.SerialPort1.BaudRate))
        Answers.Enqueue(DialogResult.Yes)
        UI(Sub() Form.rbUart38400.Checked = True)
        Assert.Equal(0, CInt(Radio.Image(&H1F35)))
        Assert.Equal(38400, Globals.ComSpeed)
        ' A modem that does not answer keeps its speed, and so do the port and the button.
        Dim silent As New RadioStandIn.Radio(2, Folder, DefaultImage, "unused.cfg")
        Globals.CurrComPort = 2
        Try
            UI(Sub() SetSerialPort(38400))
            Answers.Enqueue(DialogResult.Yes)
            UI(Sub() Form.rbUart9600.Checked = True)
            Assert.True(UI(Function() Form.rbUart38400.Checked))
            Assert.Equal(38400, UI(Function() Form.SerialPort1.BaudRate))
            Assert.Equal(38400, Globals.ComSpeed)
        Finally
            Globals.CurrComPort = 1
            UI(Sub() SetSerialPort(38400))
        End Try
    End Sub

    <Fact>
    Public Sub AudioSettingsGoToTheRadioAndTheSavedImage()
        ReadRadio()
        UI(Sub() Form.GetType().GetMethod("rtb_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form.hsNXDNgain, New KeyEventArgs(Keys.Return)}))
        Type(Form.rtbRXGN, "100", "rtbRXGN_KeyPress", "rtbRXGN_Enter")
        Assert.Equal(100, CInt(Radio.Image(&H1D48 + &H3F)))
        Type(Form.rtbHiSq, "-95", "rtbHiSq_KeyPress", "rtbHiSq_Enter")
        Type(Form.rtbLoSqSet, "-105", "rtbLoSqSet_KeyPress", "rtbLoSqSet_Enter")
        Assert.Equal(65536 - 950, Radio.Image(&H1D48 + &H4B) * 256 + Radio.Image(&H1D48 + &H4A))
        UI(Sub() Form.rbNXDNgain16dB.Checked = True)
        Click("cmdReadRadio_Click")
        Assert.True(UI(Function() Form.rbNXDNgain16dB.Checked))
        UI(Sub() Form.rbNXDNgain9dB.Checked = True)
        UI(Sub() Form.cbDisAbleNXDNMicPreAmp.Checked = True)
        Assert.Equal(2, Radio.Image(&H1CC0) And 2)
        UI(Sub() RadioDataToOutbuf(types.RadioData, Globals.RadioType, Globals.ModelName, Globals.fwrev, Globals.MemMapId))
        Assert.Equal(65536 - 950, Globals.outBuf(&H1D48 + &H4B) * 256 + Globals.outBuf(&H1D48 + &H4A))
        Assert.Equal(65536 - 1050, Globals.outBuf(&H1D48 + &H4D) * 256 + Globals.outBuf(&H1D48 + &H4C))
        Assert.Equal(24, Globals.outBuf(&H1D48 + &H38) And 56)
        Assert.Equal(CInt(Val(UI(Function() Form.rtbNXDNGain.Text))), CInt(Globals.outBuf(&H1D48 + &H3B)))
        UI(Sub() Form.cbDisAbleNXDNMicPreAmp.Checked = False)
    End Sub
End Class
