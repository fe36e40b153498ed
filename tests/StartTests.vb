Public Class StartTests
    <Fact>
    Public Sub ProgramStartsOnSplashWithPortList()
        Start()
        Assert.True(SplashAtStart)
        Assert.Contains("COM 1", PortsAtStart)
        Assert.Equal({"Frequency", "General", "NXDN", "Encryption", "Analog Ch Options", "Audio", "Alignment", "Radio Usage", "Summary"},
                     UI(Function() Form.tcMain.TabPages.Cast(Of TabPage).Select(Function(p) p.Text).ToArray()))
    End Sub

    <Fact>
    Public Sub ReadRadioShowsTheRadiosImage()
        ReadRadio()
        Assert.Contains("N360G00042", UI(Function() Form.lblSN.Text))
        Assert.Contains("360", UI(Function() Form.lblModel.Text))
        Assert.Equal("463.750000", UI(Function() Form.rtbTXFreq_4.Text))
    End Sub
End Class
