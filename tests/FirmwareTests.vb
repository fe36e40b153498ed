Imports OBVOMEX

Public Class FirmwareTests
    <Fact>
    Public Sub UpgradeStreamsTheBinaryAndReportsTheNewVersion()
        ReadRadio()
        Dim bin As String = IO.Path.Combine(Folder, "upgrade.bin")
        Dim image As New List(Of Byte)(Enumerable.Range(0, 3000).Select(Function(i) CByte(i Mod 251)))
        image.InsertRange(1500, Text.Encoding.ASCII.GetBytes("REV 5.100"))
        IO.File.WriteAllBytes(bin, image.ToArray())
        FileToOpen = bin
        Click("UpgradeFirmwareToolStripMenuItem_Click")
        Assert.Equal(image.Count, Radio.Uploaded.Count)
        Assert.Contains(Messages, Function(m) m.Contains("The radio upgraded from 5.012 to 5.100."))
        Assert.False(Globals.BootInProcess)
        Radio.Version = "5.012"
    End Sub

    <Fact>
    Public Sub AltShiftF12OpensTheFirmwareFileDialog()
        ReadRadio()
        Dim before As Integer = Messages.Count
        Answers.Enqueue(DialogResult.Cancel)
        Press(Keys.F12 Or Keys.Alt Or Keys.Shift)
        Assert.Contains(Messages.Skip(before), Function(m) m.StartsWith("Open"))
        Assert.False(Globals.BootInProcess)
    End Sub

    ' An S3 record of the given address and data, with its checksum.
    Private Function Record(address As Integer, data() As Byte) As String
        Dim bytes As New List(Of Byte) From {CByte(data.Length + 5)}
        bytes.AddRange(BitConverter.GetBytes(address).Reverse())
        bytes.AddRange(data)
        Return "S3" & String.Concat(bytes.Select(Function(b) b.ToString("X2"))) & (255 - (bytes.Sum(Function(b) CInt(b)) And 255)).ToString("X2")
    End Function

    ' Read Radio with only the bootloader running, answered Yes and given the file; what the
    ' stand-in was sent meanwhile.
    Private Function ReadFromBootloader(file As String) As String
        Dim before As Integer = Sent().Length
        Answers.Enqueue(DialogResult.Yes)
        FileToOpen = file
        Click("cmdReadRadio_Click")
        Return Sent().Substring(before)
    End Function

    <Fact>
    Public Sub BootloaderOnlyRadioRefusesBadFilesThenTakesTheSRecords()
        ReadRadio()
        Radio.BootOnly = True
        Radio.Uploaded.Clear()
        Dim wrong As String = IO.Path.Combine(Folder, "other.txt")
        IO.File.WriteAllLines(wrong, {"RADIOTYPE=OTHER", Record(&H8000, {1, 2, 3})})
        Assert.DoesNotContain("*05", ReadFromBootloader(wrong))
        Assert.Contains(Messages, Function(m) m.Contains("wrong radio type"))

        Dim app() As Byte = Enumerable.Range(0, 100).Select(Function(i) CByte(65 + i Mod 26)).ToArray()
        Text.Encoding.ASCII.GetBytes("REV 6.001").CopyTo(app, 40)
        Dim lines As New List(Of String) From {"RADIOTYPE=DTXAN-460"}
        For at As Integer = 0 To 99 Step 16
            lines.Add(Record(&H8000 + at, app.Skip(at).Take(16).ToArray()))
        Next
        lines.Add("S70500008000" & (255 - ((5 + &H80) And 255)).ToString("X2"))
        Dim bad As String = IO.Path.Combine(Folder, "bad.txt")
        Dim badLines As New List(Of String)(lines)
        badLines(3) = badLines(3).Substring(0, badLines(3).Length - 1) & If(badLines(3).EndsWith("0"), "1", "0")
        IO.File.WriteAllLines(bad, badLines)
        Dim sent As String = ReadFromBootloader(bad)
        Assert.Contains(Messages, Function(m) m.Contains("Failed Checksum at line"))
        Assert.DoesNotContain("*77", sent)
        Assert.Empty(Radio.Uploaded)
        Assert.DoesNotContain(Messages, Function(m) m.Contains("Upgrade firmware complete"))

        Dim file As String = IO.Path.Combine(Folder, "firmware.txt")
        IO.File.WriteAllLines(file, lines)
        ReadFromBootloader(file)
        Assert.Contains(Messages, Function(m) m.Contains("Upgrade firmware complete"))
        Assert.False(Radio.BootOnly)
        Assert.Equal(app(99), Radio.Uploaded.Last())
        Assert.False(Globals.BootInProcess)
        Click("cmdReadRadio_Click")
        Assert.Equal("6.001", Radio.Version)
        Assert.Equal(CSng("6.001").ToString(), UI(Function() Form.lblFirmware.Text))
        Assert.Contains("N360G00042", UI(Function() Form.lblSN.Text))
        Radio.Version = "5.012"
    End Sub
End Class
