Imports OBVOMEX

Public Class PrintJobTests
    Private ReadOnly pdfFolder As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.UserProfile), "PDF")

    ' File > Print, answered OK: the text of the PDF that the printer then writes.
    Private Function Print() As String
        Dim before As DateTime = DateTime.Now
        Dim earlier As New HashSet(Of String)(If(IO.Directory.Exists(pdfFolder), IO.Directory.GetFiles(pdfFolder), {}))
        ' The print dialog is answered with its own OK button, as a user would.
        OnDialog = Sub(f) f.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(c.Controls.Cast(Of Control))).OfType(Of Button).First(Function(x) x.Text = "OK").PerformClick()
        Click("PrintToolStripMenuItem_Click")
        Dim pdf As String = Nothing
        For tries As Integer = 1 To 60
            If IO.Directory.Exists(pdfFolder) Then pdf = IO.Directory.GetFiles(pdfFolder, "*.pdf").FirstOrDefault(Function(f) Not earlier.Contains(f) AndAlso New IO.FileInfo(f).Length > 0)
            If pdf IsNot Nothing Then Exit For
            Threading.Thread.Sleep(500)
        Next
        Assert.True(pdf IsNot Nothing, String.Join("|", Messages))
        Threading.Thread.Sleep(500)
        Return Process.Start(New ProcessStartInfo("pdftotext", "-layout """ & pdf & """ -") With {.RedirectStandardOutput = True, .UseShellExecute = False}).StandardOutput.ReadToEnd()
    End Function

    ' Every line of the report is in the PDF: its start, as the right margin may clip its end,
    ' and without its spaces, which pdftotext lays out its own way.
    Private Sub AssertEveryLine(text As String)
        text = text.Replace(" ", "")
        For Each line As String In UI(Function() PrintReport.PBox.Text).Split(ChrW(10)).Where(Function(l) l.Trim() <> "")
            Assert.Contains(line.Substring(0, Math.Min(20, line.Length)).Replace(" ", "").Trim(), text)
        Next
    End Sub

    <Fact>
    Public Sub PrintWritesEveryLineToThePdfPrinter()
        ReadRadio()
        Dim text As String = Print()
        Assert.Contains("RALREDOR MODEL: IXVIRIO-NXDN-360-GBN6D-M-FIPS", text)
        Assert.Contains("N360G00042", text)
        Assert.Contains("463.750000 Mhz", text)
        Assert.Contains("468.750000 Mhz", text)
        AssertEveryLine(text)
        Assert.Equal(2, text.Split(ChrW(12)).Skip(1).Count(Function(page) page.StartsWith("RALREDOR MODEL:")))
    End Sub

    <Fact>
    Public Sub PrintPreviewAfterAPrintShowsTheSamePagesAndSendsNothing()
        ReadRadio()
        Print()
        Dim pdfs As Integer = IO.Directory.GetFiles(pdfFolder).Length
        ' The preview draws its pages before it is closed.
        OnDialog = Sub(f)
                       PrintReport.PrintPreviewDialog1.PrintPreviewControl.Refresh()
                       f.DialogResult = DialogResult.OK
                   End Sub
        Click("PrintPreview_Click")
        Assert.DoesNotContain(Messages, Function(m) m.Contains("An error occurred while trying to load the document for Print Preview"))
        Dim report As String = UI(Function() PrintReport.PBox.Text)
        Assert.Contains("RALREDOR MODEL: IXVIRIO-NXDN-360-GBN6D-M-FIPS", report)
        Assert.Contains("463.750000 Mhz", report)
        Threading.Thread.Sleep(3000)
        Assert.Equal(pdfs, IO.Directory.GetFiles(pdfFolder).Length)
        AssertEveryLine(Print())
    End Sub
End Class
