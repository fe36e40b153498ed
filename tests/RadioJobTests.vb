Imports OBVOMEX

Public Class RadioJobTests
    <Fact>
    Public Sub ProgrammerConfigurationTestPassesAndSavesThePort()
        Configure()
        Assert.Contains(Messages, Function(m) m.StartsWith("Test Passed: Comport 1, Com Speed 38400"))
        Assert.True(IO.File.Exists(IO.Path.Combine(Folder, "rcps.ini")))
        Assert.True(UI(Function() Form.cmdProgRadio.Enabled))
        UI(Sub() Form.OpenINI(OBVOMEX.My.MyProject.Forms.diaProgCfg.cbComPorts))
        Assert.Equal(1, Globals.CurrComPort)
        Assert.Equal(38400, Globals.ComSpeed)
    End Sub

    <Fact>
    Public Sub ProgrammerConfigurationWithNoRadioSearchesTheSpeedsAndFails()
        Start()
        Dim silent As New RadioStandIn.Radio(3, Folder, DefaultImage, "unused.cfg")
        Dim before As Integer = Messages.Count
        Globals.AvComPorts(3) = "3"
        Globals.CurrComPort = 3
        Try
            UI(Sub()
                   Dim dialog = OBVOMEX.My.MyProject.Forms.diaProgCfg
                   dialog.GetType().GetMethod("cmdTest_Click", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(dialog, {dialog, EventArgs.Empty})
               End Sub)
        Finally
            Globals.AvComPorts(3) = ""
            Globals.CurrComPort = 1
        End Try
        Assert.Equal(5, Messages.Skip(before).Count(Function(m) m.Contains("Please cycle the power on the radio.")))
        Assert.Contains(Messages.Skip(before), Function(m) m.StartsWith("No Radio!: Radio is not detected!"))
    End Sub

    <Fact>
    Public Sub ReadRadioFromTheMenuShowsTheRadiosChanges()
        ReadRadio()
        Text.Encoding.ASCII.GetBytes("NEW CUSTOMER").CopyTo(Radio.Image, &H1D20)
        Click("ReadRadioToolStripMenuItem_Click")
        Assert.StartsWith("NEW CUSTOMER", UI(Function() Form.rtbCustID.Text))
        Assert.Equal(CSng(Radio.Version).ToString(), UI(Function() Form.lblFirmware.Text))
        Assert.Equal("461.500000", UI(Function() Form.rtbTXFreq_3.Text))
        Assert.True(UI(Function() Form.rbANALOGCH3.Checked))
    End Sub

    <Fact>
    Public Sub ReadRadioWithNoRadioAnsweringSaysSo()
        ReadRadio()
        Dim image() As Byte = CType(Globals.inBuf.Clone(), Byte())
        OnSilentPort(Sub()
                         Click("cmdReadRadio_Click")
                         Assert.False(UI(Function() ListenForAllData()))
                     End Sub)
        Assert.Contains(Messages, Function(m) m.Contains("Radio is not detected or radio is busy!"))
        Assert.False(Globals.LoadingFormData)
        Assert.Equal(image, Globals.inBuf)
        Click("cmdReadRadio_Click")
        Assert.False(Globals.LoadingFormData)
    End Sub

    <Fact>
    Public Sub UpdateRadioCommitsTheDateOfProgramming()
        ReadRadio()
        Click("cmdCommitROM_Click")
        Dim saved() As String = IO.File.ReadAllLines(IO.Path.Combine(Folder, "saved.cfg"))
        Dim dop As Integer = Convert.ToInt32(saved(2).Substring(&H1F30 * 2 + 6, 2) & saved(2).Substring(&H1F30 * 2 + 4, 2) & saved(2).Substring(&H1F30 * 2 + 2, 2) & saved(2).Substring(&H1F30 * 2, 2), 16)
        Assert.Equal(Today.Month * 1000000 + Today.Day * 10000 + Today.Year, dop)
    End Sub

    <Fact>
    Public Sub TransmitAndReceiveKeyAndUnkeyTheRadio()
        ReadRadio()
        Click("cmdTX_RX_Click")
        Assert.Equal("Transmitting", UI(Function() Form.cmdTX_RX.Text))
        Assert.True(Radio.Transmitting)
        Click("cmdTX_RX_Click")
        Assert.Equal("Receiving", UI(Function() Form.cmdTX_RX.Text))
        Assert.False(Radio.Transmitting)
    End Sub

    <Fact>
    Public Sub MonitorOpensAndClosesTheSquelch()
        ReadRadio()
        Click("cmdMonitor_Click")
        Assert.Equal("Open Squelch", UI(Function() Form.cmdMonitor.Text))
        Assert.True(Radio.SquelchOpen)
        Click("cmdMonitor_Click")
        Assert.Equal("Monitor", UI(Function() Form.cmdMonitor.Text))
        Assert.False(Radio.SquelchOpen)
    End Sub

    <Fact>
    Public Sub ReadUsageFillsTheCountersOrSaysNotImplemented()
        ReadRadio()
        Radio.MaxTemp = 47
        Click("btnReadUsage_Click")
        Assert.Equal("47 °C", UI(Function() Form.lblMaxTemp.Text))
        Assert.NotEqual("0", UI(Function() Form.lblRadioOnTime.Text))
        Globals.fwrev = 4
        Click("btnReadUsage_Click")
        Globals.fwrev = 5.012
        Assert.Equal("Not Implemented", UI(Function() Form.lblNumofPTTs.Text))
    End Sub

    <Fact>
    Public Sub TerminalModeSendsKeysAndShowsTheReplyAfterOneTheRadioCannotParse()
        ReadRadio()
        Click("TerminalModeToolStripMenuItem_Click")
        UI(Sub()
               For Each key As Char In "*05" & vbCr & "*06" & vbCr
                   Form.GetType().GetMethod("rtbTerminal_KeyPress", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form.rtbTerminal, New KeyPressEventArgs(key)})
               Next
           End Sub)
        Threading.Thread.Sleep(300)
        Dim shown As String = UI(Function() Form.rtbTerminal.Text)
        Click("TerminalModeToolStripMenuItem_Click")
        Assert.Contains("REV 5.012", shown)
    End Sub

    <Fact>
    Public Sub QuitOffersTheExitDialogAndCancelKeepsTheProgram()
        ReadRadio()
        Answers.Enqueue(DialogResult.Cancel)
        Dim before As Integer = Sent().Length
        Click("QuitToolStripMenuItem_Click")
        Assert.True(UI(Function() Form.Visible))
        Assert.DoesNotContain("*00", Sent().Substring(before))
        Assert.Contains(Messages, Function(m) m.StartsWith("Normal Program Exit"))
    End Sub
End Class
