Public Class StartTests
    <Fact>
    Public Sub ProgramStartsOnSplashWithPortList()
        Start()
        Assert.True(UI(Function() Form.panSplash.Visible))
        Assert.Contains("COM 1", UI(Function() OBVOMEX.My.MyProject.Forms.diaProgCfg.cbComPorts.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToList()))
        Assert.Equal({"Frequency", "General", "NXDN", "Encryption", "Analog Ch Options", "Audio", "Alignment", "Radio Usage", "Summary"},
                     UI(Function() Form.tcMain.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray()))
    End Sub

    <Fact>
    Public Sub ReadRadioShowsTheRadiosImage()
        ReadRadio()
        Assert.Contains("N360G00042", UI(Function() Form.lblSN.Text))
        Assert.Contains("360", UI(Function() Form.lblModel.Text))
        Assert.Equal("451.125000", UI(Function() Form.rtbTXFreq_1.Text))
    End Sub
End Class
