Imports OBVOMEX

Public Class PrintJobTests
    <Fact>
    Public Sub PrintWritesThePagesToThePdfPrinter()
        ReadRadio()
        Dim pdfFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")
        Dim before As DateTime = DateTime.Now
        Click("PrintToolStripMenuItem_Click")
        Dim pdf As String = Nothing
        For tries As Integer = 1 To 60
            If IO.Directory.Exists(pdfFolder) Then pdf = IO.Directory.GetFiles(pdfFolder, "*.pdf").FirstOrDefault(Function(f) IO.File.GetLastWriteTime(f) >= before.AddSeconds(-1) AndAlso New IO.FileInfo(f).Length > 0)
            If pdf IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.True(pdf IsNot Nothing, String.Join("|", Messages))
        Threading.Thread.Sleep(500)
        Dim text As String = Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False}).StandardOutput.ReadToEnd()
        Assert.Contains("RALREDOR MODEL: IXVIRIO-NXDN-360-GBN6D-M-FIPS", text)
        Assert.Contains("N360G00042", text)
        Assert.Contains("463.750000 Mhz", text)
        Assert.Contains("468.750000 Mhz", text)
    End Sub

    <Fact>
    Public Sub PrintPreviewShowsTheSamePages()
        ReadRadio()
        Click("PrintPreview_Click")
        Assert.DoesNotContain(Messages, Function(m) m.Contains("An error occurred while trying to load the document for Print Preview"))
        Dim report As String = UI(Function() Print_Renamed.PBox.Text)
        Assert.Contains("RALREDOR MODEL: IXVIRIO-NXDN-360-GBN6D-M-FIPS", report)
        Assert.Contains("463.750000 Mhz", report)
    End Sub
End Class
