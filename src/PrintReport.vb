' Builds a plain-text report of the radio's settings in the RichTextBox PBox, then sends it to a
' printer or to a preview window. Print_Preview and PrintRadioData both rebuild PBox through
' Load_PBox before they hand PrintDocument1 to a dialog. The document's PrintPage handler then
' draws PBox.Text one page at a time and keeps its place in the shared counter m between calls.
' Load_PBox reads module-level radio and alignment data and the captions and text of frmMain
' controls. It lines up columns by padding with spaces, which works only because pages are printed
' in a monospaced font. Page_Setup changes only the paper and printer settings that a later print
' or preview reads.
Option Explicit On
Imports VB = Microsoft.VisualBasic

Imports System.Drawing.Printing
Imports System.Windows.Forms.ToolTip
Imports System.Windows.Forms.Control

''' <summary>
''' All state lives at module level. One document, one set of dialogs and one report buffer serve
''' every print, preview and page setup call, so all of them share the same text and the same page
''' position m.
''' </summary>
Module PrintReport

    'When handling multiple pages, this variable holds
    'the index in the Text to start printing from
    Private m As Integer

    'Used in the page setup window
    Private WithEvents PrintDocument1 As New Printing.PrintDocument
    ''' <summary>
    ''' Page_Setup gives this dialog new settings objects on each call, so it never shows what was
    ''' chosen in an earlier call.
    ''' </summary>
    Public PageSetupDialog1 As New PageSetupDialog

    'Print preview dialog provides preview capability
    Public PrintPreviewDialog1 As New PrintPreviewDialog
    ''' <summary>
    ''' PrintRadioData attaches PrintDocument1 to this dialog each time it runs. Pressing OK in it
    ''' is the only path in this module to PrintDocument1.Print.
    ''' </summary>
    Public PrintDialog1 As New PrintDialog
    Const SEC As String = " sec."
    Const MILSEC As String = " msec."
    Const HRS As String = " hrs."
    Const MIN As String = " min."
    ''' <summary>
    ''' Report width in characters, used to push the date and time to the right end of every page
    ''' header. Load_PBox sets it from the printable width before it builds the first header.
    ''' </summary>
    Public CHtextwidth As Integer

    ''' <summary>
    ''' Report buffer. Load_PBox clears and refills it, and pdoc_PrintPage only reads its Text,
    ''' starting at offset m.
    ''' </summary>
    Public PBox As New RichTextBox

    'Shows the page setup dialog with fresh page and printer settings
    Public Sub Page_Setup()

        ' A new PageSettings and PrinterSettings reflect the default printer's defaults, so the
        ' dialog opens from those values and not from what PrintDocument1 currently holds.
        PageSetupDialog1.PageSettings = New Printing.PageSettings
        PageSetupDialog1.PrinterSettings = New Printing.PrinterSettings
        PageSetupDialog1.ShowNetwork = False
        ' ShowDialog blocks until the user closes the dialog.
        Dim result As DialogResult = PageSetupDialog1.ShowDialog()
        If result = DialogResult.OK Then
            ' Only OK reaches this point. Cancel leaves PrintDocument1 unchanged, and the new
            ' settings stay only in the dialog. Load_PBox and pdoc_PrintPage later read the paper
            ' size and margins through DefaultPageSettings, so a change made here affects both the
            ' layout width and the page breaks.
            PrintDocument1.DefaultPageSettings = PageSetupDialog1.PageSettings
            PrintDocument1.PrinterSettings = PageSetupDialog1.PrinterSettings
        End If

    End Sub

    ''' <summary>
    ''' The event-handler signature lets this be attached to a menu item or button, but neither
    ''' sender nor e is read. The report is rebuilt first, so the preview reflects the current data
    ''' and form contents.
    ''' </summary>
    Public Sub Print_Preview(ByVal sender As Object, ByVal e As EventArgs)
        ' Load_PBox runs outside the Try block, so an exception while the report text is built is
        ' not turned into the message box below.
        Call Load_PBox()

        Try
            'Steps:
            ' 1. Set the document to be previewed. It doesn't print, but you need
            '     to tell the other dialogs what document they are working with.
            ' 2. adjust the height and width of the preview window (optional)
            ' 3. Set the zoom of the preview window (optional)
            ' 4. Show the dialog.  Make sure you use showdialog instead of show.
            PrintPreviewDialog1.Document = PrintDocument1
            ' Sets a fixed window size of 900 by 900 pixels. A zoom of 1 shows each page at full
            ' size and does not fit it to the window.
            PrintPreviewDialog1.Height = 900
            PrintPreviewDialog1.Width = 900

            PrintPreviewDialog1.PrintPreviewControl.Zoom = 1
            ' The preview swaps in its own print controller; the document gets its own back.
            Dim controller As Printing.PrintController = PrintDocument1.PrintController
            ' While ShowDialog runs, the preview raises PrintPage for every page, which moves m
            ' through the whole text and then returns it to 0 after the last page.
            Call PrintPreviewDialog1.ShowDialog()
            PrintDocument1.PrintController = controller

        Catch ex As Exception
            ' Any exception raised by a statement inside the Try ends here. The message always
            ' blames printer access, whatever the actual cause was, and uses the main form's title
            ' as its caption.
            MsgBox("An error occurred while trying to load the document for Print Preview. Make sure you currently have access to a printer. A printer must be connected and accessible for Print Preview to work.", MsgBoxStyle.OkOnly, frmMain.Text)
        End Try

    End Sub

    ''' <summary>
    ''' Rebuilds the whole report in PBox as three blocks. The first holds identity data, general
    ''' settings, four channel sections and the receive-encryption grid. The second holds audio,
    ''' alignment and the power table, and the third holds the encryption key table. TextLine counts
    ''' appended lines so the first two blocks can be padded to 78 counted lines before the next
    ''' header. Values come both from module data (RadioData, currAlignmentData, the power table
    ''' arrays) and from frmMain controls, so several rows print exactly what the form currently
    ''' shows.
    ''' </summary>
    Private Sub Load_PBox()
        Dim HeaderString As String
        ' Holds the line being assembled. Each piece is appended with PadwithSpaces between
        ' pieces, and a finished line ends in vbCrLf.
        Dim outputstring As String
        ' txpwrstr, sqstr and extrastr hold up to three optional lines for the current channel.
        ' Each one, when used, already ends in vbCrLf, and an empty one is not written.
        Dim txpwrstr As String
        Dim sqstr As String
        Dim extrastr As String
        ' Bandwidth caption for the channel's frequency line. It stays empty when the bandwidth
        ' code is not recognised.
        Dim bwstr As String
        ' Holds the spacing plus one "n:Yes/No" entry of the encryption grid before it is appended
        ' to outputstring.
        Dim rxencstr As String
        ' Selects the channel whose data is read: 0 for the section printed as Ch1, up to 3 for
        ' CH4. It is reused later as the 1 to 32 row counter of the key table.
        Dim ChanNo As Short = 0
        ' Holds the destination ID text while the TX line is built, then is reused for the RX RAN
        ' text of the squelch line.
        Dim strNxdnRan As String
        Dim strNxdnGrpId As String
        ' Thirteen power-level column titles, indices 0 to 12. ifreqstrARRAY below holds the five
        ' frequency row titles, indices 0 to 4.
        Dim ipwrstrArray(12) As String
        Dim ifreqstrARRAY(4) As String
        Dim ipwrlevelstr As String
        ' Scratch text, reused for the common TX power value and then for each of the two gain
        ' captions.
        Dim tmpStr As String
        ' Lines appended since the current block's header began. The two 78-line padding loops
        ' depend on it.
        Dim TextLine As Integer = 0
        ' Target column for PadwithSpaces. It is passed by reference, and setting it just before
        ' each call is what selects the column.
        Dim strPrtWidth As Short
        ' A packed gain byte that is read once and decoded twice: its low three bits and then bits
        ' 3 to 5.
        Dim btRet As Byte

        '============================
        ' create page borders
        ' setup margins to begin print

        ' 1. Create lists of settings
        ' 2. Load these settings into the printdocument variable
        Dim psetting As Printing.PageSettings = PrintDocument1.DefaultPageSettings

        ' 3. Adjust the default margins
        psetting.Margins.Top = 50

        ' 4. Determine the height and left margin
        '   don't pre-calculate your page size! It can vary by printer!
        Dim vlen As Integer = psetting.PaperSize.Height _
            - psetting.Margins.Top - psetting.Margins.Bottom
        ' Printable width in hundredths of an inch: paper width minus the left and right margins.
        ' For example, a width of 850 with margins of 100 on each side gives 650. Of the values
        ' derived here, only this width reaches the report layout.
        Dim hlen As Integer = psetting.PaperSize.Width _
            - psetting.Margins.Left - psetting.Margins.Right

        Dim hMargin As Integer = psetting.Margins.Left
        Dim vMargin As Integer = psetting.Margins.Top
        psetting = Nothing

        'calculate width available for text
        CHtextwidth = CInt(hlen / 7)

        ' Clearing first matters because every later step appends, so without it a second print
        ' would repeat the previous report. With hlen 650, the width above becomes CInt(650 / 7) =
        ' CInt(92.86) = 93 characters.
        PBox.Text = ""
        With PBox
            'print headers
            HeaderString = "RALREDOR MODEL: " & Model & Space(Math.Max(1, CHtextwidth - Len("RALREDOR MODEL: " & Model & Today() & "   " & TimeOfDay()))) & Today() & "   " & TimeOfDay()
            ' The header inserts Space(CHtextwidth minus the length of all other header text), so
            ' the time ends at column CHtextwidth. Math.Max keeps at least one space when the
            ' model text is long. With CHtextwidth 93 and 60 other characters, 33 spaces are
            ' inserted and the line is 93 characters long. Today() and TimeOfDay() are converted
            ' with the current culture, so the length of the date text varies by locale.
            PBox.AppendText(HeaderString)
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1

            'print radio serial number
            outputstring = "Customer ID:"
            ' PadwithSpaces pads to strPrtWidth + 1 characters, so a stop of 40 makes every value
            ' in this section start at column 42. "Customer ID:" is 12 characters and receives 29
            ' spaces.
            strPrtWidth = 40
            ' The return value is discarded because the padded text comes back through the ByRef
            ' argument.
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & types.RadioData.ProductID.CustomerIDNum & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            outputstring = "Radio Serial Number:"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & types.RadioData.ProductID.RadioSerialNum & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            outputstring = "Firmware Version:"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            ' FormatNumber with 2 always shows two decimals, so a value of 3.1 prints as 3.10,
            ' using the current culture's separator.
            outputstring = outputstring & FormatNumber(fwrev, 2) & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            ' This label is 26 characters long including its trailing space, so it receives 15 pad
            ' spaces and its value still starts at column 42.
            outputstring = "Manufacture date (Mo/Yr): "
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            ' The manufacture date is copied from the form's summary label as displayed, not
            ' formatted here from stored data.
            outputstring = outputstring & frmMain.lblSUM_DOM.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1

            'print general settings
            outputstring = "General Settings" & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            ' CStr turns the timeout into text, and the comparison with 0 converts that text back
            ' to a number. A zero timeout prints No, and any other value prints the number
            ' followed by "sec".
            If CStr(TX_TimeOut) = 0 Then
                outputstring = "TX Timeout Timer"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & "No" & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            Else
                outputstring = "TX Timeout Timer"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(TX_TimeOut) & " sec" & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            End If

            ' A True PTT_Pol prints the caption of rbPTT_Pol_Lo and a False one the caption of
            ' rbPTT_Pol_Hi, so the printed words always match the form's own button captions.
            If PTT_Pol Then
                outputstring = "Test Pin Input Logic Level (PTT)"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbPTT_Pol_Lo.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            Else
                outputstring = "Test Pin Input Logic Level (PTT)"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbPTT_Pol_Hi.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            End If

            ' Only values 0 and 1 write a Red LED line, using the rbRdOff or rbTX caption.
            Select Case RedLedCntl
                Case 0
                    outputstring = "Red LED"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbRdOff.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 1
                    outputstring = "Red LED"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbTX.Text & vbCrLf
                    PBox.AppendText(outputstring)
            End Select
            TextLine = TextLine + 1

            ' Values 0 to 4 select one of five button captions, from rbGrOFF to rbRXData. Any
            ' other value writes no Green LED line.
            Select Case GreenLedCntl
                Case 0
                    outputstring = "Green LED"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbGrOFF.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 1
                    outputstring = "Green LED"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbPowerOn.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 2
                    outputstring = "Green LED"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbCarDet.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 3
                    outputstring = "Green LED"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbRXSynthLock.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 4
                    outputstring = "Green LED"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbRXData.Text & vbCrLf
                    PBox.AppendText(outputstring)
            End Select
            TextLine = TextLine + 1

            ' The baud rate codes run from fastest to slowest: 0 prints the rbUart38400 caption,
            ' then 1 to 4 print the 19200, 9600, 4800 and 2400 captions. Any other code writes no
            ' line.
            Select Case types.RadioData.ModemPrefs.ModemBaudRate
                Case 0
                    outputstring = "Comm Port Baud Rate"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbUart38400.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 1
                    outputstring = "Comm Port Baud Rate"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbUart19200.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 2
                    outputstring = "Comm Port Baud Rate"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbUart9600.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 3
                    outputstring = "Comm Port Baud Rate"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbUart4800.Text & vbCrLf
                    PBox.AppendText(outputstring)
                Case 4
                    outputstring = "Comm Port Baud Rate"
                    strPrtWidth = 40
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & frmMain.rbUart2400.Text & vbCrLf
                    PBox.AppendText(outputstring)
            End Select
            TextLine = TextLine + 1

            'get Common Tx High Power from alignment data
            tmpStr = (hex2num(formattedHex(currAlignmentData.COMNHIPWR(0), 2) & formattedHex(currAlignmentData.COMNHIPWR(1), 2)) / 100).ToString
            ' The value above formats each COMNHIPWR byte with formattedHex(…, 2), joins them with
            ' byte 0 first, converts the joined text with hex2num and divides by 100. A converted
            ' value of 500 therefore prints as 5.
            outputstring = "Common TX High Power"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & tmpStr & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1

            'print per channel data
            outputstring = "Per Channel Values Ch1:" & vbCrLf
            ' Each of the four channel sections repeats the same steps. It picks a case by
            ' bandwidth code, builds up to three optional lines, writes the frequency line, and
            ' then writes whichever optional lines are not empty.
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' The channel's bandwidth code is read from column 0 of ChanBandWidth. Codes 83 and 78
            ' both build the NXDN TX line and squelch line, each with its own bandwidth caption.
            ' Code 65 builds a single TX BCL line, and any other code leaves the caption and every
            ' optional line empty.
            Select Case currAlignmentData.ChanBandWidth(ChanNo, 0)
                Case 83
                    bwstr = frmMain.rbNXDNbwSCH1.Text
                    ' A destination ID is printed only when the stored call type is nonzero:
                    ' &HFFFF prints All Call, and other IDs print as a number. Call type 0 prints
                    ' N/A.
                    If RadioData.NXDNPrefs.TXCallType(ChanNo) <> 0 Then
                        If (RadioData.NXDNPrefs.DestID(ChanNo) = &HFFFF) Then
                            strNxdnRan = "All Call"
                        Else
                            strNxdnRan = CStr(RadioData.NXDNPrefs.DestID(ChanNo))
                        End If
                    Else
                        strNxdnRan = "N/A"
                    End If
                    ' Padding to 12, 30, 43, 60 and 83 places the five fields at columns 14, 32,
                    ' 45, 62 and 85, counting from 1. A field already longer than the next stop
                    ' gets no space, so the following field starts immediately after it and every
                    ' later field on that line shifts right.
                    txpwrstr = "TX RAN"
                    strPrtWidth = 12
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & RadioData.NXDNPrefs.TXRAN(ChanNo).ToString
                    strPrtWidth = 30
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Call Type"
                    strPrtWidth = 43
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    ' The printed call type is the text of the channel's combo box, while the
                    ' choice of destination text above uses the stored TXCallType.
                    txpwrstr = txpwrstr & frmMain.cmbTXCallType_1.Text
                    strPrtWidth = 60
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Destination ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & strNxdnRan & vbCrLf
                    ' SelectedIndex decides which RX fields apply. Index 0 shows neither, 1 shows
                    ' only RX RAN, 2 only the group ID, and 3 both. An index of -1 (nothing
                    ' selected) or any higher index prints both fields as empty text.
                    If (frmMain.cmbSQType_1.SelectedIndex = 0) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_1.SelectedIndex = 1) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_1.SelectedIndex = 2) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    ElseIf (frmMain.cmbSQType_1.SelectedIndex = 3) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    Else
                        strNxdnRan = ""
                        strNxdnGrpId = ""
                    End If
                    sqstr = "Squelch Type"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    ' The squelch line uses the same column stops as the TX line, so its labels
                    ' and values sit directly under those of the TX line.
                    sqstr = sqstr & frmMain.cmbSQType_1.Text
                    strPrtWidth = 30
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX RAN"
                    strPrtWidth = 43
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnRan
                    strPrtWidth = 60
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX1 Group ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnGrpId & vbCrLf
                    ' For NXDN channels extrastr is kept empty, so no third optional line is
                    ' written.
                    extrastr = ""

                Case 78
                    ' This case is built the same way as code 83. Only the bandwidth caption and
                    ' the wording of the group-ID label differ.
                    bwstr = frmMain.rbNXDNbwNCH1.Text
                    If RadioData.NXDNPrefs.TXCallType(ChanNo) <> 0 Then
                        If (RadioData.NXDNPrefs.DestID(ChanNo) = &HFFFF) Then
                            strNxdnRan = "All Call"
                        Else
                            strNxdnRan = CStr(RadioData.NXDNPrefs.DestID(ChanNo))
                        End If
                    Else
                        strNxdnRan = "N/A"
                    End If
                    txpwrstr = "TX RAN"
                    strPrtWidth = 12
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & RadioData.NXDNPrefs.TXRAN(ChanNo).ToString
                    strPrtWidth = 30
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Call Type"
                    strPrtWidth = 43
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & frmMain.cmbTXCallType_1.Text
                    strPrtWidth = 60
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Destination ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & strNxdnRan & vbCrLf
                    If (frmMain.cmbSQType_1.SelectedIndex = 0) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_1.SelectedIndex = 1) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_1.SelectedIndex = 2) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    ElseIf (frmMain.cmbSQType_1.SelectedIndex = 3) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    Else
                        strNxdnRan = ""
                        strNxdnGrpId = ""
                    End If
                    sqstr = "Squelch Type"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & frmMain.cmbSQType_1.Text
                    strPrtWidth = 30
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX RAN"
                    strPrtWidth = 43
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnRan
                    strPrtWidth = 60
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX Group ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnGrpId & vbCrLf
                    extrastr = ""

                Case 65
                    ' Analog channels print no TX line. Their only optional line reports the
                    ' channel's btTxBCL flag as Yes or No, at the same 12-character stop.
                    bwstr = frmMain.rbANALOGCH1.Text
                    txpwrstr = ""
                    sqstr = "TX BCL"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    ' extrastr is not assigned in this case. On channel 1 it is still an
                    ' unassigned String, which VB compares as equal to "". On later channels every
                    ' earlier branch left it empty, so no extra line is printed.
                    sqstr = sqstr & BoolYesNo(RadioData.ANALOGPrefs.btTxBCL(ChanNo)) & vbCrLf

                Case Else
                    ' An unrecognised code writes only the frequency line, with an empty bandwidth
                    ' column.
                    bwstr = ""
                    txpwrstr = ""
                    sqstr = ""
                    extrastr = ""
            End Select
            'Write TxFrequency, RXFrequency available for each channel
            outputstring = "TX Frequency"
            ' Frequencies are copied from the channel's text boxes with " Mhz" appended. Stops at
            ' 12, 30, 43, 60 and 70 place the TX value, the RX label, the RX value, the Bandwidth
            ' label and the caption.
            strPrtWidth = 12
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbTXFreq_1.Text & " Mhz"
            strPrtWidth = 30
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "RX Frequency"
            strPrtWidth = 43
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbRXFreq_1.Text & " Mhz"
            strPrtWidth = 60
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Bandwidth"
            strPrtWidth = 70
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & bwstr & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' Optional lines already end in vbCrLf, so each is appended as built and counted as
            ' one line. Their order is always TX line, squelch or BCL line, then extra line.
            If (txpwrstr <> "") Then
                PBox.AppendText(txpwrstr)
                TextLine = TextLine + 1
            End If
            If (sqstr <> "") Then
                PBox.AppendText(sqstr)
                TextLine = TextLine + 1
            End If
            If (extrastr <> "") Then
                PBox.AppendText(extrastr)
                TextLine = TextLine + 1
            End If

            ' A blank line separates this channel from the next section header.
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            outputstring = "Per Channel Values Ch2:" & vbCrLf
            PBox.AppendText(outputstring)
            'increment channel number
            ChanNo = CShort(ChanNo + 1)
            TextLine = TextLine + 1
            ' ChanNo is now 1, so the stored data below come from index 1 while the form controls
            ' are the _2 ones. The layout is otherwise identical to channel 1.
            Select Case currAlignmentData.ChanBandWidth(ChanNo, 0)
                Case 83
                    ' For this channel, codes 83 and 78 differ only in the bandwidth caption:
                    ' rbNXDNbwSCH2 or rbNXDNbwNCH2.
                    bwstr = frmMain.rbNXDNbwSCH2.Text
                    If RadioData.NXDNPrefs.TXCallType(ChanNo) <> 0 Then
                        If (RadioData.NXDNPrefs.DestID(ChanNo) = &HFFFF) Then
                            strNxdnRan = "All Call"
                        Else
                            strNxdnRan = CStr(RadioData.NXDNPrefs.DestID(ChanNo))
                        End If
                    Else
                        strNxdnRan = "N/A"
                    End If
                    txpwrstr = "TX RAN"
                    strPrtWidth = 12
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & RadioData.NXDNPrefs.TXRAN(ChanNo).ToString
                    strPrtWidth = 30
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Call Type"
                    strPrtWidth = 43
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & frmMain.cmbTXCallType_2.Text
                    strPrtWidth = 60
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Destination ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & strNxdnRan & vbCrLf
                    ' The same SelectedIndex rule as channel 1, read from cmbSQType_2, so the
                    ' stored RX RAN and group ID appear only when the selected squelch type calls
                    ' for them.
                    If (frmMain.cmbSQType_2.SelectedIndex = 0) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_2.SelectedIndex = 1) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_2.SelectedIndex = 2) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    ElseIf (frmMain.cmbSQType_2.SelectedIndex = 3) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    Else
                        strNxdnRan = ""
                        strNxdnGrpId = ""
                    End If
                    sqstr = "Squelch Type"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & frmMain.cmbSQType_2.Text
                    strPrtWidth = 30
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX RAN"
                    strPrtWidth = 43
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnRan
                    strPrtWidth = 60
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX Group ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnGrpId & vbCrLf
                    extrastr = ""

                Case 78
                    bwstr = frmMain.rbNXDNbwNCH2.Text
                    If RadioData.NXDNPrefs.TXCallType(ChanNo) <> 0 Then
                        If (RadioData.NXDNPrefs.DestID(ChanNo) = &HFFFF) Then
                            strNxdnRan = "All Call"
                        Else
                            strNxdnRan = CStr(RadioData.NXDNPrefs.DestID(ChanNo))
                        End If
                    Else
                        strNxdnRan = "N/A"
                    End If
                    txpwrstr = "TX RAN"
                    strPrtWidth = 12
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & RadioData.NXDNPrefs.TXRAN(ChanNo).ToString
                    strPrtWidth = 30
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Call Type"
                    strPrtWidth = 43
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & frmMain.cmbTXCallType_2.Text
                    strPrtWidth = 60
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Destination ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & strNxdnRan & vbCrLf
                    If (frmMain.cmbSQType_2.SelectedIndex = 0) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_2.SelectedIndex = 1) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_2.SelectedIndex = 2) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    ElseIf (frmMain.cmbSQType_2.SelectedIndex = 3) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    Else
                        strNxdnRan = ""
                        strNxdnGrpId = ""
                    End If
                    sqstr = "Squelch Type"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & frmMain.cmbSQType_2.Text
                    strPrtWidth = 30
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX RAN"
                    strPrtWidth = 43
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnRan
                    strPrtWidth = 60
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX Group ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnGrpId & vbCrLf
                    extrastr = ""

                ' The analog case reads btTxBCL at index 1 and, as for channel 1, writes no TX
                ' line.
                Case 65
                    bwstr = frmMain.rbANALOGCH2.Text
                    txpwrstr = ""
                    sqstr = "TX BCL"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    ' As in channel 1, extrastr keeps its empty value here, so only the BCL line
                    ' follows the frequency line.
                    sqstr = sqstr & BoolYesNo(RadioData.ANALOGPrefs.btTxBCL(ChanNo)) & vbCrLf

                Case Else
                    bwstr = ""
                    txpwrstr = ""
                    sqstr = ""
                    extrastr = ""
            End Select
            'Write TxFrequency, RXFrequency available for each channel
            outputstring = "TX Frequency"
            ' The frequency line for channel 2 reads rtbTXFreq_2 and rtbRXFreq_2 and uses the same
            ' column stops as channel 1.
            strPrtWidth = 12
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbTXFreq_2.Text & " Mhz"
            strPrtWidth = 30
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "RX Frequency"
            strPrtWidth = 43
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbRXFreq_2.Text & " Mhz"
            strPrtWidth = 60
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Bandwidth"
            strPrtWidth = 70
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & bwstr & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' The same conditional output as channel 1: each non-empty optional line is written
            ' and counted.
            If (txpwrstr <> "") Then
                PBox.AppendText(txpwrstr)
                TextLine = TextLine + 1
            End If
            If (sqstr <> "") Then
                PBox.AppendText(sqstr)
                TextLine = TextLine + 1
            End If
            If (extrastr <> "") Then
                PBox.AppendText(extrastr)
                TextLine = TextLine + 1
            End If

            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            outputstring = "Per Channel Values CH3:" & vbCrLf
            PBox.AppendText(outputstring)
            'increment channel number
            ChanNo = CShort(ChanNo + 1)
            TextLine = TextLine + 1
            ' ChanNo is now 2. Stored data come from index 2 and form controls from the _3 set,
            ' with the same layout and rules as the earlier channels.
            Select Case currAlignmentData.ChanBandWidth(ChanNo, 0)
                Case 83
                    bwstr = frmMain.rbNXDNbwSCH3.Text
                    If RadioData.NXDNPrefs.TXCallType(ChanNo) <> 0 Then
                        If (RadioData.NXDNPrefs.DestID(ChanNo) = &HFFFF) Then
                            strNxdnRan = "All Call"
                        Else
                            strNxdnRan = CStr(RadioData.NXDNPrefs.DestID(ChanNo))
                        End If
                    Else
                        strNxdnRan = "N/A"
                    End If
                    txpwrstr = "TX RAN"
                    strPrtWidth = 12
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & RadioData.NXDNPrefs.TXRAN(ChanNo).ToString
                    strPrtWidth = 30
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Call Type"
                    strPrtWidth = 43
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & frmMain.cmbTXCallType_3.Text
                    strPrtWidth = 60
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Destination ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & strNxdnRan & vbCrLf
                    ' Squelch fields for channel 3 follow the same four-way SelectedIndex rule,
                    ' read from cmbSQType_3.
                    If (frmMain.cmbSQType_3.SelectedIndex = 0) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_3.SelectedIndex = 1) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_3.SelectedIndex = 2) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    ElseIf (frmMain.cmbSQType_3.SelectedIndex = 3) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    Else
                        strNxdnRan = ""
                        strNxdnGrpId = ""
                    End If
                    sqstr = "Squelch Type"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & frmMain.cmbSQType_3.Text
                    strPrtWidth = 30
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX RAN"
                    strPrtWidth = 43
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnRan
                    strPrtWidth = 60
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX Group ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnGrpId & vbCrLf
                    extrastr = ""

                Case 78
                    bwstr = frmMain.rbNXDNbwNCH3.Text
                    If RadioData.NXDNPrefs.TXCallType(ChanNo) <> 0 Then
                        If (RadioData.NXDNPrefs.DestID(ChanNo) = &HFFFF) Then
                            strNxdnRan = "All Call"
                        Else
                            strNxdnRan = CStr(RadioData.NXDNPrefs.DestID(ChanNo))
                        End If
                    Else
                        strNxdnRan = "N/A"
                    End If
                    txpwrstr = "TX RAN"
                    strPrtWidth = 12
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & RadioData.NXDNPrefs.TXRAN(ChanNo).ToString
                    strPrtWidth = 30
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Call Type"
                    strPrtWidth = 43
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & frmMain.cmbTXCallType_3.Text
                    strPrtWidth = 60
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Destination ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & strNxdnRan & vbCrLf
                    If (frmMain.cmbSQType_3.SelectedIndex = 0) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_3.SelectedIndex = 1) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_3.SelectedIndex = 2) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    ElseIf (frmMain.cmbSQType_3.SelectedIndex = 3) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    Else
                        strNxdnRan = ""
                        strNxdnGrpId = ""
                    End If
                    sqstr = "Squelch Type"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & frmMain.cmbSQType_3.Text
                    strPrtWidth = 30
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX RAN"
                    strPrtWidth = 43
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnRan
                    strPrtWidth = 60
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX Group ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnGrpId & vbCrLf
                    extrastr = ""

                ' The analog case for channel 3 reads btTxBCL at index 2.
                Case 65
                    bwstr = frmMain.rbANALOGCH3.Text
                    txpwrstr = ""
                    sqstr = "TX BCL"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & BoolYesNo(RadioData.ANALOGPrefs.btTxBCL(ChanNo)) & vbCrLf

                Case Else
                    bwstr = ""
                    txpwrstr = ""
                    sqstr = ""
                    extrastr = ""
            End Select
            'Write TxFrequency, RXFrequency available for each channel
            outputstring = "TX Frequency"
            strPrtWidth = 12
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbTXFreq_3.Text & " Mhz"
            strPrtWidth = 30
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "RX Frequency"
            strPrtWidth = 43
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbRXFreq_3.Text & " Mhz"
            strPrtWidth = 60
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Bandwidth"
            strPrtWidth = 70
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & bwstr & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            If (txpwrstr <> "") Then
                PBox.AppendText(txpwrstr)
                TextLine = TextLine + 1
            End If
            If (sqstr <> "") Then
                PBox.AppendText(sqstr)
                TextLine = TextLine + 1
            End If
            If (extrastr <> "") Then
                PBox.AppendText(extrastr)
                TextLine = TextLine + 1
            End If

            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            outputstring = "Per Channel Values CH4:" & vbCrLf
            PBox.AppendText(outputstring)
            'increment channel number
            ChanNo = CShort(ChanNo + 1)
            TextLine = TextLine + 1
            ' ChanNo is now 3, the last channel. Stored data come from index 3 and controls from
            ' the _4 set.
            Select Case currAlignmentData.ChanBandWidth(ChanNo, 0)
                Case 83
                    bwstr = frmMain.rbNXDNbwSCH4.Text
                    If RadioData.NXDNPrefs.TXCallType(ChanNo) <> 0 Then
                        If (RadioData.NXDNPrefs.DestID(ChanNo) = &HFFFF) Then
                            strNxdnRan = "All Call"
                        Else
                            strNxdnRan = CStr(RadioData.NXDNPrefs.DestID(ChanNo))
                        End If
                    Else
                        strNxdnRan = "N/A"
                    End If
                    txpwrstr = "TX RAN"
                    strPrtWidth = 12
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & RadioData.NXDNPrefs.TXRAN(ChanNo).ToString
                    strPrtWidth = 30
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Call Type"
                    strPrtWidth = 43
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & frmMain.cmbTXCallType_4.Text
                    strPrtWidth = 60
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Destination ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & strNxdnRan & vbCrLf
                    ' Squelch fields for channel 4 follow the same SelectedIndex rule, read from
                    ' cmbSQType_4.
                    If (frmMain.cmbSQType_4.SelectedIndex = 0) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_4.SelectedIndex = 1) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_4.SelectedIndex = 2) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    ElseIf (frmMain.cmbSQType_4.SelectedIndex = 3) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    Else
                        strNxdnRan = ""
                        strNxdnGrpId = ""
                    End If
                    sqstr = "Squelch Type"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & frmMain.cmbSQType_4.Text
                    strPrtWidth = 30
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX RAN"
                    strPrtWidth = 43
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnRan
                    strPrtWidth = 60
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX Group ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnGrpId & vbCrLf
                    extrastr = ""

                Case 78
                    bwstr = frmMain.rbNXDNbwNCH4.Text
                    If RadioData.NXDNPrefs.TXCallType(ChanNo) <> 0 Then
                        If (RadioData.NXDNPrefs.DestID(ChanNo) = &HFFFF) Then
                            strNxdnRan = "All Call"
                        Else
                            strNxdnRan = CStr(RadioData.NXDNPrefs.DestID(ChanNo))
                        End If
                    Else
                        strNxdnRan = "N/A"
                    End If
                    txpwrstr = "TX RAN"
                    strPrtWidth = 12
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & RadioData.NXDNPrefs.TXRAN(ChanNo).ToString
                    strPrtWidth = 30
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Call Type"
                    strPrtWidth = 43
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & frmMain.cmbTXCallType_4.Text
                    strPrtWidth = 60
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & "Destination ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(txpwrstr, strPrtWidth)
                    txpwrstr = txpwrstr & strNxdnRan & vbCrLf
                    If (frmMain.cmbSQType_4.SelectedIndex = 0) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_4.SelectedIndex = 1) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = "N/A"
                    ElseIf (frmMain.cmbSQType_4.SelectedIndex = 2) Then
                        strNxdnRan = "N/A"
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    ElseIf (frmMain.cmbSQType_4.SelectedIndex = 3) Then
                        strNxdnRan = RadioData.NXDNPrefs.RXRAN(ChanNo).ToString
                        strNxdnGrpId = RadioData.NXDNPrefs.RXGroupVoice(ChanNo).ToString
                    Else
                        strNxdnRan = ""
                        strNxdnGrpId = ""
                    End If
                    sqstr = "Squelch Type"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & frmMain.cmbSQType_4.Text
                    strPrtWidth = 30
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX RAN"
                    strPrtWidth = 43
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnRan
                    strPrtWidth = 60
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & "RX Group ID"
                    strPrtWidth = 83
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & strNxdnGrpId & vbCrLf
                    extrastr = ""

                ' The analog case for channel 4 reads btTxBCL at index 3.
                Case 65
                    bwstr = frmMain.rbANALOGCH4.Text
                    txpwrstr = ""
                    sqstr = "TX BCL"
                    strPrtWidth = 12
                    Call PadwithSpaces(sqstr, strPrtWidth)
                    sqstr = sqstr & BoolYesNo(RadioData.ANALOGPrefs.btTxBCL(ChanNo)) & vbCrLf

                Case Else
                    bwstr = ""
                    txpwrstr = ""
                    sqstr = ""
                    extrastr = ""
            End Select
            'Write TxFrequency, RXFrequency available for each channel
            outputstring = "TX Frequency"
            strPrtWidth = 12
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbTXFreq_4.Text & " Mhz"
            strPrtWidth = 30
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "RX Frequency"
            strPrtWidth = 43
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbRXFreq_4.Text & " Mhz"
            strPrtWidth = 60
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Bandwidth"
            strPrtWidth = 70
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & bwstr & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' After this channel's optional lines, the report moves on to the encryption grid. No
            ' further channel sections follow.
            If (txpwrstr <> "") Then
                PBox.AppendText(txpwrstr)
                TextLine = TextLine + 1
            End If
            If (sqstr <> "") Then
                PBox.AppendText(sqstr)
                TextLine = TextLine + 1
            End If
            If (extrastr <> "") Then
                PBox.AppendText(extrastr)
                TextLine = TextLine + 1
            End If
            'skip a line
            PBox.AppendText(vbCrLf)
            ' Two blank lines separate the last channel section from the receive-encryption grid.
            TextLine = TextLine + 1
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            'print RX encryption settings
            outputstring = "RX Encryption Enable"
            ' The label goes on its own line. Five grid rows follow, each with 13 entries except
            ' the last, which has 12.
            PBox.AppendText(outputstring & vbCrLf)
            TextLine = TextLine + 1

            ' Each entry is "n:" followed by Yes or No, and each starts at a multiple of 7
            ' characters. The first entry is padded to 7, and each later one is preceded by
            ' Space(stop minus current length). "1:Yes" is 5 characters and gets 2 spaces; "2:No"
            ' then brings the length to 11, so 3 spaces come before entry 3 at offset 14. The
            ' longest entry, such as "63:Yes", has 6 characters, so the Space argument never
            ' becomes negative.
            outputstring = "1:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(1)) & Space(7 - Len("1:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(1))))
            ' For the second entry the stop is 7 and the length is already 7, so Space(0) adds
            ' nothing.
            rxencstr = Space((7 - Len(outputstring))) & "2:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(2))
            outputstring = outputstring & rxencstr
            rxencstr = Space((14 - Len(outputstring))) & "3:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(3))
            outputstring = outputstring & rxencstr
            rxencstr = Space((21 - Len(outputstring))) & "4:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(4))
            outputstring = outputstring & rxencstr
            rxencstr = Space((28 - Len(outputstring))) & "5:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(5))
            outputstring = outputstring & rxencstr
            rxencstr = Space((35 - Len(outputstring))) & "6:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(6))
            outputstring = outputstring & rxencstr
            rxencstr = Space((42 - Len(outputstring))) & "7:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(7))
            outputstring = outputstring & rxencstr
            rxencstr = Space((49 - Len(outputstring))) & "8:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(8))
            outputstring = outputstring & rxencstr
            rxencstr = Space((56 - Len(outputstring))) & "9:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(9))
            outputstring = outputstring & rxencstr
            rxencstr = Space((63 - Len(outputstring))) & "10:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(10))
            outputstring = outputstring & rxencstr
            rxencstr = Space((70 - Len(outputstring))) & "11:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(11))
            outputstring = outputstring & rxencstr
            rxencstr = Space((77 - Len(outputstring))) & "12:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(12))
            outputstring = outputstring & rxencstr
            rxencstr = Space((84 - Len(outputstring))) & "13:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(13))
            outputstring = outputstring & rxencstr
            ' Row 1 ends with entry 13 at offset 84. The row goes out with its line break and
            ' counts as one line.
            PBox.AppendText(outputstring & vbCrLf)
            TextLine = TextLine + 1

            ' Rows start at keys 1, 14, 27, 40 and 53, each 13 higher than the last, with the same
            ' stops of 7 to 84.
            outputstring = "14:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(14)) & Space(7 - Len("14:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(14))))
            rxencstr = Space((7 - Len(outputstring))) & "15:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(15))
            outputstring = outputstring & rxencstr
            rxencstr = Space((14 - Len(outputstring))) & "16:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(16))
            outputstring = outputstring & rxencstr
            rxencstr = Space((21 - Len(outputstring))) & "17:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(17))
            outputstring = outputstring & rxencstr
            rxencstr = Space((28 - Len(outputstring))) & "18:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(18))
            outputstring = outputstring & rxencstr
            rxencstr = Space((35 - Len(outputstring))) & "19:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(19))
            outputstring = outputstring & rxencstr
            rxencstr = Space((42 - Len(outputstring))) & "20:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(20))
            outputstring = outputstring & rxencstr
            rxencstr = Space((49 - Len(outputstring))) & "21:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(21))
            outputstring = outputstring & rxencstr
            rxencstr = Space((56 - Len(outputstring))) & "22:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(22))
            outputstring = outputstring & rxencstr
            rxencstr = Space((63 - Len(outputstring))) & "23:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(23))
            outputstring = outputstring & rxencstr
            rxencstr = Space((70 - Len(outputstring))) & "24:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(24))
            outputstring = outputstring & rxencstr
            rxencstr = Space((77 - Len(outputstring))) & "25:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(25))
            outputstring = outputstring & rxencstr
            rxencstr = Space((84 - Len(outputstring))) & "26:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(26))
            outputstring = outputstring & rxencstr
            PBox.AppendText(outputstring & vbCrLf)
            TextLine = TextLine + 1

            ' The third row covers keys 27 to 39.
            outputstring = "27:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(27)) & Space(7 - Len("27:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(27))))
            rxencstr = Space((7 - Len(outputstring))) & "28:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(28))
            outputstring = outputstring & rxencstr
            rxencstr = Space((14 - Len(outputstring))) & "29:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(29))
            outputstring = outputstring & rxencstr
            rxencstr = Space((21 - Len(outputstring))) & "30:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(30))
            outputstring = outputstring & rxencstr
            rxencstr = Space((28 - Len(outputstring))) & "31:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(31))
            outputstring = outputstring & rxencstr
            rxencstr = Space((35 - Len(outputstring))) & "32:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(32))
            outputstring = outputstring & rxencstr
            rxencstr = Space((42 - Len(outputstring))) & "33:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(33))
            outputstring = outputstring & rxencstr
            rxencstr = Space((49 - Len(outputstring))) & "34:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(34))
            outputstring = outputstring & rxencstr
            rxencstr = Space((56 - Len(outputstring))) & "35:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(35))
            outputstring = outputstring & rxencstr
            rxencstr = Space((63 - Len(outputstring))) & "36:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(36))
            outputstring = outputstring & rxencstr
            rxencstr = Space((70 - Len(outputstring))) & "37:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(37))
            outputstring = outputstring & rxencstr
            rxencstr = Space((77 - Len(outputstring))) & "38:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(38))
            outputstring = outputstring & rxencstr
            rxencstr = Space((84 - Len(outputstring))) & "39:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(39))
            outputstring = outputstring & rxencstr
            PBox.AppendText(outputstring & vbCrLf)
            TextLine = TextLine + 1

            ' The fourth row covers keys 40 to 52.
            outputstring = "40:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(40)) & Space(7 - Len("40:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(40))))
            rxencstr = Space((7 - Len(outputstring))) & "41:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(41))
            outputstring = outputstring & rxencstr
            rxencstr = Space((14 - Len(outputstring))) & "42:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(42))
            outputstring = outputstring & rxencstr
            rxencstr = Space((21 - Len(outputstring))) & "43:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(43))
            outputstring = outputstring & rxencstr
            rxencstr = Space((28 - Len(outputstring))) & "44:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(44))
            outputstring = outputstring & rxencstr
            rxencstr = Space((35 - Len(outputstring))) & "45:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(45))
            outputstring = outputstring & rxencstr
            rxencstr = Space((42 - Len(outputstring))) & "46:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(46))
            outputstring = outputstring & rxencstr
            rxencstr = Space((49 - Len(outputstring))) & "47:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(47))
            outputstring = outputstring & rxencstr
            rxencstr = Space((56 - Len(outputstring))) & "48:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(48))
            outputstring = outputstring & rxencstr
            rxencstr = Space((63 - Len(outputstring))) & "49:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(49))
            outputstring = outputstring & rxencstr
            rxencstr = Space((70 - Len(outputstring))) & "50:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(50))
            outputstring = outputstring & rxencstr
            rxencstr = Space((77 - Len(outputstring))) & "51:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(51))
            outputstring = outputstring & rxencstr
            rxencstr = Space((84 - Len(outputstring))) & "52:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(52))
            outputstring = outputstring & rxencstr
            PBox.AppendText(outputstring & vbCrLf)
            TextLine = TextLine + 1

            ' The fifth row covers keys 53 to 63, plus the entry labelled 64 at its end.
            outputstring = "53:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(53)) & Space(7 - Len("53:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(53))))
            rxencstr = Space((7 - Len(outputstring))) & "54:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(54))
            outputstring = outputstring & rxencstr
            rxencstr = Space((14 - Len(outputstring))) & "55:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(55))
            outputstring = outputstring & rxencstr
            rxencstr = Space((21 - Len(outputstring))) & "56:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(56))
            outputstring = outputstring & rxencstr
            rxencstr = Space((28 - Len(outputstring))) & "57:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(57))
            outputstring = outputstring & rxencstr
            rxencstr = Space((35 - Len(outputstring))) & "58:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(58))
            outputstring = outputstring & rxencstr
            rxencstr = Space((42 - Len(outputstring))) & "59:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(59))
            outputstring = outputstring & rxencstr
            rxencstr = Space((49 - Len(outputstring))) & "60:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(60))
            outputstring = outputstring & rxencstr
            rxencstr = Space((56 - Len(outputstring))) & "61:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(61))
            outputstring = outputstring & rxencstr
            rxencstr = Space((63 - Len(outputstring))) & "62:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(62))
            outputstring = outputstring & rxencstr
            rxencstr = Space((70 - Len(outputstring))) & "63:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(63))
            outputstring = outputstring & rxencstr
            ' The final entry is labelled 64 but reads index 0 of stRXCypher, as the key table at
            ' the end of the report also does. Indices 1 to 63 cover the entries before it, so
            ' this row has 12 entries and stops at offset 77.
            rxencstr = Space((77 - Len(outputstring))) & "64:" & BoolYesNo(RadioData.NXDNPrefs.stRXCypher(0))
            outputstring = outputstring & rxencstr
            PBox.AppendText(outputstring & vbCrLf)
            TextLine = TextLine + 1

            ' Pads the first block to 78 counted lines so the next header begins a new block. If
            ' the count is already 78 or more, nothing is added. These blocks match printed pages
            ' only when pdoc_PrintPage works out 78 lines per page, because it breaks pages by its
            ' own line count.
            Do While TextLine < 78
                PBox.AppendText(vbCrLf)
                TextLine = TextLine + 1
            Loop
            ' Restarts the count for the second block.
            TextLine = 0
            'add headers
            HeaderString = "   Serial Number:" & RadioData.ProductID.RadioSerialNum
            ' Later headers insert "   Serial Number:" and the serial number after the model. The
            ' date and time are still pushed to column CHtextwidth by the same Space calculation,
            ' with at least one space.
            HeaderString = "RALREDOR MODEL: " & Model & HeaderString & Space(Math.Max(1, CHtextwidth - Len("RALREDOR MODEL: " & Model & HeaderString & Today() & "   " & TimeOfDay()))) & Today() & "   " & TimeOfDay()
            PBox.AppendText(HeaderString)
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1

            'print audio settings
            outputstring = "Audio Settings" & vbCrLf
            ' The second block opens with the audio section.
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            ' A True TX_PreEmph_En prints the rbTXFlat caption and a False one the rbTXPre
            ' caption.
            If TX_PreEmph_En Then
                outputstring = "Analog Mode TX Pre-emphasis"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbTXFlat.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            Else
                outputstring = "Analog Mode TX Pre-emphasis"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbTXPre.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            End If

            ' RXDef_En uses the same mapping: True prints the rbRXFlat caption and False prints
            ' rbRXDE.
            If RXDef_En Then
                outputstring = "Analog Mode RX De-emphasis"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbRXFlat.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            Else
                outputstring = "Analog Mode RX De-emphasis"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbRXDE.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            End If

            'add Auxiliary output for channel 1
            outputstring = "Audio Out for Aux & PA (RX) Gain:"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            ' Only element (0, 0) of AuxOutGNArray is printed. The "###" format writes digits
            ' without forcing any zero, so a stored 0 prints as an empty field.
            outputstring = outputstring & Format(currAlignmentData.AuxOutGNArray(0, 0), "###") & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            ' A set Disable flag prints Disabled, and a clear one prints the gain typed on the
            ' form. The NXDN row below follows the same rule.
            If Analog_Mic_PreAmp_Disable = True Then
                outputstring = "Analog Mic Pre-Amp Gain:"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & "Disabled" & vbCrLf
            Else
                outputstring = "Analog Mic Pre-Amp Gain:"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rtbAnalogGain.Text & vbCrLf
            End If
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            ' Both gain rows decode this one byte: bits 0 to 2 (mask &H7) select the analog TX amp
            ' caption, and bits 3 to 5 (mask &H38) select the NXDN vocoder caption. For &H1A the
            ' low bits give 2, which selects the 6 dB caption, and &H1A And &H38 is &H18, which
            ' selects the 9 dB NXDN caption. Each mask has exactly eight possible results and all
            ' eight are listed, so tmpStr is always replaced.
            btRet = currAlignmentData.AuxInGNArray(0, 3)
            ' Each test is separate, but because the masked values differ, exactly one of the
            ' eight matches.
            If (btRet And &H7S) = 0 Then
                tmpStr = frmMain.rbAnalog_gain0dB.Text
            End If
            If (btRet And &H7S) = 1 Then
                tmpStr = frmMain.rbAnalog_gain3dB.Text
            End If
            If (btRet And &H7S) = 2 Then
                tmpStr = frmMain.rbAnalog_gain6dB.Text
            End If
            If (btRet And &H7S) = 3 Then
                tmpStr = frmMain.rbAnalog_gain9dB.Text
            End If
            If (btRet And &H7S) = 4 Then
                tmpStr = frmMain.rbAnalog_gain12dB.Text
            End If
            If (btRet And &H7S) = 5 Then
                tmpStr = frmMain.rbAnalog_gain16dB.Text
            End If
            If (btRet And &H7S) = 6 Then
                tmpStr = frmMain.rbAnalog_gain19dB.Text
            End If
            If (btRet And &H7S) = 7 Then
                tmpStr = frmMain.rbAnalog_gain22dB.Text
            End If
            ' tmpStr now holds the analog caption chosen from the low bits of btRet.
            outputstring = "Analog TX Amp Gain:"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & tmpStr & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1

            If NXDN_Mic_PreAmp_Disable = True Then
                outputstring = "NXDN Mic Pre-Amp Gain:"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & "Disabled" & vbCrLf
            Else
                outputstring = "NXDN Mic Pre-Amp Gain:"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rtbNXDNGain.Text & vbCrLf
            End If
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' The NXDN tests compare against the masked value without shifting it, so they step by
            ' 8: 0, &H8, &H10 and so on up to &H38.
            If (btRet And &H38S) = 0 Then
                tmpStr = frmMain.rbNXDNgain0dB.Text
            End If
            If (btRet And &H38S) = &H8S Then
                tmpStr = frmMain.rbNXDNgain3dB.Text
            End If
            If (btRet And &H38S) = &H10S Then
                tmpStr = frmMain.rbNXDNgain6dB.Text
            End If
            If (btRet And &H38S) = &H18S Then
                tmpStr = frmMain.rbNXDNgain9dB.Text
            End If
            If (btRet And &H38S) = &H20S Then
                tmpStr = frmMain.rbNXDNgain12dB.Text
            End If
            If (btRet And &H38S) = &H28S Then
                tmpStr = frmMain.rbNXDNgain16dB.Text
            End If
            If (btRet And &H38S) = &H30S Then
                tmpStr = frmMain.rbNXDNgain19dB.Text
            End If
            If (btRet And &H38S) = &H38S Then
                tmpStr = frmMain.rbNXDNgain22dB.Text
            End If
            ' tmpStr now holds the NXDN caption chosen from bits 3 to 5.
            outputstring = "NXDN Vocoder Gain:"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & tmpStr & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' A True CarDetPolOut prints the rbCarDetLo caption, and a False one prints
            ' rbCarDetHi.
            If CarDetPolOut Then
                outputstring = "CD Output Logic Level:"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbCarDetLo.Text & vbCrLf
            Else
                outputstring = "CD Output Logic Level:"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbCarDetHi.Text & vbCrLf
            End If
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' Both carrier-detect thresholds are copied as typed in rtbHiSq and rtbLoSqSet.
            outputstring = "Carrier Detect On (dbm)"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbHiSq.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            outputstring = "Carrier Detect Off (dbm)"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbLoSqSet.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' RX_SQ_En selects between the captions of the squelch On and Off buttons.
            If RX_SQ_En Then
                outputstring = "Squelch Enable:"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbSQ_En_On.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            Else
                outputstring = "Squelch Enable:"
                strPrtWidth = 40
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rbSQ_En_Off.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            End If
            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1

            'print alignment settings
            outputstring = "Alignment Settings" & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' Trim, gain and offset values come straight from the alignment text boxes on the
            ' form.
            outputstring = "TX Frequency Trim"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbTXFreq.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            outputstring = "RX Frequency Trim"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbRXFreq.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            outputstring = "RX Gain"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbRX_Gain.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            outputstring = "RX Offset"
            strPrtWidth = 40
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbRX_Offset.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            ' With SuperNarrowEnable set, the deviation table gains a third column of super-narrow
            ' values (ADEVSH, ADEVSL). Otherwise only the analog and narrow columns are printed,
            ' followed by an extra blank line before the shared blank line below.
            If SuperNarrowEnable Then
                outputstring = "Deviation"
                ' Heading stops are 33, 50 and 70, while value stops are 35, 53 and 73, so each
                ' value starts two or three columns to the right of its heading.
                strPrtWidth = 33
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & "Analog"
                strPrtWidth = 50
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & "NXDN Narrow"
                strPrtWidth = 70
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & "NXDN Super Narrrow" & vbCrLf
                PBox.AppendText(outputstring)
                outputstring = "Auto Alignment-Upper Band Edge"
                strPrtWidth = 35
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVAH)
                strPrtWidth = 53
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVNH)
                strPrtWidth = 73
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & currAlignmentData.ADEVSH.ToString & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
                outputstring = "Auto Alignment-Lower Band Edge"
                strPrtWidth = 35
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVAL)
                strPrtWidth = 53
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVNL)
                strPrtWidth = 73
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVSL) & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            Else
                ' The two-column form of the same table uses the same stops for the columns it
                ' keeps.
                outputstring = "Deviation"
                strPrtWidth = 33
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & "Analog"
                strPrtWidth = 50
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & "NXDN Narrow" & vbCrLf
                PBox.AppendText(outputstring)
                outputstring = "Auto Alignment-Upper Band Edge"
                strPrtWidth = 35
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVAH)
                strPrtWidth = 53
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVNH) & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
                outputstring = "Auto Alignment-Lower Band Edge"
                strPrtWidth = 35
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVAL)
                strPrtWidth = 53
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & CStr(currAlignmentData.ADEVNL) & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
                'skip a line
                PBox.AppendText(vbCrLf)
                TextLine = TextLine + 1
            End If
            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            ' The balance table prints the stored upper and lower band-edge values ABALH and
            ' ABALL, at the same stops as the deviation table.
            outputstring = "Balance"
            strPrtWidth = 33
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Upper Band Edge"
            strPrtWidth = 50
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Lower Band Edge" & vbCrLf
            PBox.AppendText(outputstring)
            ' The row label is padded to 35 and the upper value to 53, matching the deviation rows
            ' above.
            outputstring = "Auto Alignment"
            strPrtWidth = 35
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & CStr(currAlignmentData.ABALH)
            strPrtWidth = 53
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & CStr(currAlignmentData.ABALL) & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            ' Per-channel grid: headings sit at stops 26, 34, 42 and 50 and values at 25, 33, 41
            ' and 49. Columns are therefore 8 characters apart, and each value starts one column
            ' left of its heading.
            outputstring = "Channel"
            strPrtWidth = 26
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "1"
            strPrtWidth = 34
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "2"
            strPrtWidth = 42
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "3"
            strPrtWidth = 50
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "4" & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' The super-narrow row appears only when SuperNarrowEnable is set, matching the
            ' deviation table above.
            If SuperNarrowEnable Then
                outputstring = "Super Narrow Deviation"
                strPrtWidth = 25
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rtbDevSCh1.Text
                strPrtWidth = 33
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rtbDevSCh2.Text
                strPrtWidth = 41
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rtbDevSCh3.Text
                strPrtWidth = 49
                Call PadwithSpaces(outputstring, strPrtWidth)
                outputstring = outputstring & frmMain.rtbDevSCh4.Text & vbCrLf
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            End If
            ' The narrow deviation, analog deviation and balance rows always print, each reading
            ' four channel text boxes on the form.
            outputstring = "Narrow Deviation"
            strPrtWidth = 25
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbDevNCh1.Text
            strPrtWidth = 33
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbDevNCh2.Text
            strPrtWidth = 41
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbDevNCh3.Text
            strPrtWidth = 49
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbDevNCh4.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            outputstring = "Analog Deviation"
            strPrtWidth = 25
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbDevACh1.Text
            strPrtWidth = 33
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbDevACh2.Text
            strPrtWidth = 41
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbDevACh3.Text
            strPrtWidth = 49
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbDevACh4.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            outputstring = "Balance"
            strPrtWidth = 25
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbMODBALCh1.Text
            strPrtWidth = 33
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbMODBALCh2.Text
            strPrtWidth = 41
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbMODBALCh3.Text
            strPrtWidth = 49
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & frmMain.rtbMODBALCh4.Text & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            outputstring = "Power Table" & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' Column title 0 always prints, even when its level is 0, because it is set outside
            ' the loop. Titles 1 to 12 are blank when their level is 0. Levels are divided by 100,
            ' so 250 prints as 2.5.
            ipwrstrArray(0) = (PwrTblPwrLvl(0) / 100).ToString
            Dim j As Short
            ' LastPower ends as the highest index from 1 to 12 with a nonzero level. If all twelve
            ' are zero it is not assigned here and keeps its previous value, which then decides
            ' where zero cells print as 0.
            For j = 1 To 12
                If PwrTblPwrLvl(j) = 0 Then
                    ipwrstrArray(j) = ""
                Else
                    'get index of the last power level in the row
                    LastPower = j
                    ipwrstrArray(j) = (PwrTblPwrLvl(j) / 100).ToString
                End If
            Next j
            'draw table header
            ipwrlevelstr = " "
            ' The title row starts with a one-space label padded to 25, so its columns line up
            ' with the frequency rows below, which also pad their labels to 25.
            strPrtWidth = 25
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(0)
            ' Stops every 5 characters place the titles at offsets 26, 31 and so on up to 86. A
            ' 4-character title such as "2.75" is followed by one space. A 5-character title fills
            ' its column with no gap, and one of 6 or more characters pushes every later title on
            ' the line to the right.
            strPrtWidth = 30
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(1)
            strPrtWidth = 35
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(2)
            strPrtWidth = 40
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(3)
            strPrtWidth = 45
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(4)
            strPrtWidth = 50
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(5)
            strPrtWidth = 55
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(6)
            strPrtWidth = 60
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(7)
            strPrtWidth = 65
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(8)
            strPrtWidth = 70
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(9)
            strPrtWidth = 75
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(10)
            strPrtWidth = 80
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(11)
            strPrtWidth = 85
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & ipwrstrArray(12) & vbCrLf
            PBox.AppendText(ipwrlevelstr)
            TextLine = TextLine + 1
            'print table values
            'freq index
            For j = 0 To 4
                ' Frequency titles are compared as text, and only the exact text "0" counts as
                ' unused. LastFreq ends as the highest index from 0 to 4 whose title is not "0".
                ' If all five are "0", it is not assigned here.
                If PwrTblFreq(j) = "0" Then
                    ifreqstrARRAY(j) = ""
                Else
                    LastFreq = j
                    ifreqstrARRAY(j) = PwrTblFreq(j).ToString
                End If
            Next
            ' pot holds the printable cell for each frequency row and power column: a number, "0"
            ' or empty text. An Object array lets both numbers and text be stored.
            Dim pot(4, 12) As Object
            Dim i As Short
            'freq index
            For i = 0 To 4
                'power level index
                For j = 0 To 12
                    ' This loop has to run after both loops above, because it reads LastPower and
                    ' LastFreq. A zero inside the filled area prints as "0" and a zero outside it
                    ' prints blank. Both comparisons include the last index. With LastPower = 5 and
                    ' LastFreq = 2, zeros at (1, 3), (2, 3) and (1, 5) print 0, while zeros at (3, 3) and
                    ' (1, 6) print blank.
                    If PwrTblPot(i, j) = 0 Then
                        If j <= LastPower And i <= LastFreq Then
                            pot(i, j) = "0"
                        Else
                            pot(i, j) = ""
                        End If
                    Else
                        ' Nonzero entries are stored as the number itself and become text only
                        ' when they are joined into the row.
                        pot(i, j) = PwrTblPot(i, j)
                    End If
                Next
            Next
            'now print the table line by line
            'row (frequency band)
            'column (13 power level)
            ipwrlevelstr = ifreqstrARRAY(0)
            ' Row 0 is always printed, even when its frequency label is blank. Rows 1 to 4 are
            ' printed only when their label is not blank.
            strPrtWidth = 25
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ' Data rows use the same stops as the title row, so each cell sits under its
            ' power-level title, and the same shift applies when a cell is too long.
            ipwrlevelstr = ipwrlevelstr & pot(0, 0)
            strPrtWidth = 30
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 1)
            strPrtWidth = 35
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 2)
            strPrtWidth = 40
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 3)
            strPrtWidth = 45
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 4)
            strPrtWidth = 50
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 5)
            strPrtWidth = 55
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 6)
            strPrtWidth = 60
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 7)
            strPrtWidth = 65
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 8)
            strPrtWidth = 70
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 9)
            strPrtWidth = 75
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 10)
            strPrtWidth = 80
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & pot(0, 11)
            strPrtWidth = 85
            Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
            ipwrlevelstr = ipwrlevelstr & (pot(0, 12) & vbCrLf)
            'output the line
            PBox.AppendText(ipwrlevelstr)
            TextLine = TextLine + 1
            ' Rows 1 to 4 use the same layout as row 0.
            For i = 1 To 4
                ' A row whose frequency title is blank is skipped entirely, even if its cells hold
                ' values.
                If ifreqstrARRAY(i) <> "" Then
                    ipwrlevelstr = ifreqstrARRAY(i)
                    strPrtWidth = 25
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 0)
                    strPrtWidth = 30
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 1)
                    strPrtWidth = 35
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 2)
                    strPrtWidth = 40
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 3)
                    strPrtWidth = 45
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 4)
                    strPrtWidth = 50
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 5)
                    strPrtWidth = 55
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 6)
                    strPrtWidth = 60
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 7)
                    strPrtWidth = 65
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 8)
                    strPrtWidth = 70
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 9)
                    strPrtWidth = 75
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 10)
                    strPrtWidth = 80
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & pot(i, 11)
                    strPrtWidth = 85
                    Call PadwithSpaces(ipwrlevelstr, strPrtWidth)
                    ipwrlevelstr = ipwrlevelstr & (pot(i, 12) & vbCrLf)
                    'output the line
                    PBox.AppendText(ipwrlevelstr)
                    TextLine = TextLine + 1
                End If
            Next i
            ' This second padding to 78 counted lines comes before the key table block, by the
            ' same rule as the first.
            Do While TextLine < 78
                PBox.AppendText(vbCrLf)
                TextLine = TextLine + 1
            Loop
            TextLine = 0
            'add headers
            HeaderString = "   Serial Number:" & RadioData.ProductID.RadioSerialNum
            ' The third header is built the same way as the second, with the serial number and
            ' right-aligned date and time.
            HeaderString = "RALREDOR MODEL: " & Model & HeaderString & Space(Math.Max(1, CHtextwidth - Len("RALREDOR MODEL: " & Model & HeaderString & Today() & "   " & TimeOfDay()))) & Today() & "   " & TimeOfDay()
            PBox.AppendText(HeaderString)
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1
            'skip a line
            PBox.AppendText(vbCrLf)
            TextLine = TextLine + 1

            'print encryption settings
            outputstring = "Encryption" & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' Each row has two key columns. Stops at 12, 25 and 42 hold the left key's number,
            ' status and tag, and stops at 55 and 68 do the same for the right key.
            outputstring = "Key Number"
            strPrtWidth = 12
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Key Status"
            strPrtWidth = 25
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Key Tag"
            strPrtWidth = 42
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Key Number"
            strPrtWidth = 55
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Key Status"
            strPrtWidth = 68
            Call PadwithSpaces(outputstring, strPrtWidth)
            outputstring = outputstring & "Key Tag" & vbCrLf
            PBox.AppendText(outputstring)
            TextLine = TextLine + 1
            ' ChanNo is reused here as the key counter from 1 to 32, since the channel sections no
            ' longer need it.
            For ChanNo = 1 To 32
                ' Each row pairs key n with key n + 32. For n = 32 the partner is key 64, whose
                ' status and tag are stored at index 0, so that row is built separately and
                ' labelled 64.
                If ChanNo = 32 Then
                    outputstring = ChanNo.ToString
                    strPrtWidth = 12
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    ' BoolActiveInactive prints Active for a True flag. The same stRXCypher flags
                    ' drove the Yes/No grid earlier, so both tables reflect the same settings.
                    outputstring = outputstring & BoolActiveInactive(RadioData.NXDNPrefs.stRXCypher(ChanNo))
                    strPrtWidth = 25
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & RadioData.NXDNPrefs.chTXkeyDLP(ChanNo)
                    strPrtWidth = 42
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    ' (64).ToString writes the partner key's label in place of ChanNo + 32,
                    ' because key 64's data are at index 0.
                    outputstring = outputstring & (64).ToString
                    strPrtWidth = 55
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & BoolActiveInactive(RadioData.NXDNPrefs.stRXCypher(0))
                    strPrtWidth = 68
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = (outputstring & RadioData.NXDNPrefs.chTXkeyDLP(0) & vbCrLf)
                Else
                    ' Row n shows key n on the left and key n + 32 on the right, so row 1 pairs
                    ' keys 1 and 33 and row 31 pairs keys 31 and 63.
                    outputstring = ChanNo.ToString
                    strPrtWidth = 12
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & BoolActiveInactive(RadioData.NXDNPrefs.stRXCypher(ChanNo))
                    strPrtWidth = 25
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & RadioData.NXDNPrefs.chTXkeyDLP(ChanNo)
                    strPrtWidth = 42
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & (ChanNo + 32).ToString
                    strPrtWidth = 55
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = outputstring & BoolActiveInactive(RadioData.NXDNPrefs.stRXCypher(ChanNo + 32))
                    strPrtWidth = 68
                    Call PadwithSpaces(outputstring, strPrtWidth)
                    outputstring = (outputstring & RadioData.NXDNPrefs.chTXkeyDLP(ChanNo + 32) & vbCrLf)
                End If
                ' Every row, including row 32, is appended and counted here. The last block gets
                ' no padding.
                PBox.AppendText(outputstring)
                TextLine = TextLine + 1
            Next
        End With

    End Sub

    '   PrintRadioData()
    '   purpose: builds the report text and sends it to the printer
    '   Return value - always true
    Public Function PrintRadioData() As Boolean
        ' Both a cancelled dialog and a finished print return True, so the result does not show
        ' whether anything was printed.
        Dim bRetVal As Boolean
        bRetVal = False
        '------------------------------------
        ' Print the document
        ' 1. Set the document to print
        Call Load_PBox()
        ' Load_PBox runs before the dialog opens, so the report is rebuilt even if the user then
        ' cancels.
        PrintDialog1.Document = PrintDocument1

        ' 2. Show the dialog. It may swap in its own print controller; the document gets its own
        ' back.
        Dim controller As Printing.PrintController = PrintDocument1.PrintController
        ' On OK, Print raises PrintPage once per page, starting at the stored position m. For the
        ' job to start at the top of the report, m must be 0 at this point.
        If PrintDialog1.ShowDialog() = DialogResult.OK Then
            ' 3. Print the page.
            PrintDocument1.Print()
        End If
        ' The saved controller is restored after both OK and Cancel.
        PrintDocument1.PrintController = controller
        bRetVal = True
        PrintRadioData = bRetVal
    End Function

    '------------------------------------
    'YES or NO Function
    Public Function BoolYesNo(ByRef var As Boolean) As String
        ' IIf returns an Object, which is converted to String on return. The argument is ByRef but
        ' never assigned, so the caller's flag is left unchanged.
        BoolYesNo = IIf(var, "Yes", "No")
    End Function

    '------------------------------------
    'Active or Inactive
    Public Function BoolActiveInactive(ByRef var As Boolean) As String
        ' Follows the same pattern as BoolYesNo and is used for the key status columns.
        BoolActiveInactive = IIf(var, "Active", "Inactive")
    End Function
    '   PadwithSpaces(sring to pad with spaces, length to pad to)
    '   purpose: inserts spaces at the end of text (helps keeping fields in line)

    Private Function PadwithSpaces(ByRef text As String, ByRef finalLen As Short) As String
        ' Appends one space for each value from the current length up to finalLen inclusive, so a
        ' shorter text ends up finalLen + 1 characters long. "TX RAN" (6 characters) padded to 12
        ' gains 7 spaces and reaches 13. A text already at length finalLen gains one space, and a
        ' longer one gains none. The text changes in place through ByRef, and the return value
        ' repeats it.
        Dim i As Short
        Dim strLen As Short
        ' CShort limits the text to 32767 characters; a longer text makes this conversion throw an
        ' OverflowException.
        strLen = CShort(Len(text))
        For i = strLen To finalLen
            text = text & " "
        Next i
        PadwithSpaces = text
    End Function

    ' PrintDocument1_PrintPage
    ' This event will be raised when the document should begin printing or
    ' preview
    ' This routine prints exactly one page at a time. The PrintPage
    ' event is called repeatedly until HasMorePages is false.
    ' Page margins are never explicitly checked. Most printers will throw an
    ' error if pages are sent outside their printable range
    Public Sub pdoc_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        ' All units are in 1/100 of an inch
        Const M_SPACE As Integer = 50


        ' Font and StringFormat objects
        Dim myFont As New Font("Courier New", 8) ' Main text font
        ' Courier New is monospaced, so the space padding built by Load_PBox keeps columns aligned
        ' on paper. A new font and format are created on every page.
        Dim printFormat As StringFormat   ' Specifies wrapping properties

        ' Used to track how much is actually printed in a page
        Dim charsFitted As Integer
        ' Lines per page is the printable height divided by the font's Height with the remainder
        ' dropped. It sets the cap on lines drawn per page below.
        Dim linesPerPage As Integer
        Dim linesFilled As Integer

        Dim vlen As Integer
        Dim swp As Integer
        ' Measuring uses a size of hlen by vlen, and drawing uses this rectangle of the same size;
        ' only the characters counted in charsFitted are drawn. A report line wider than
        ' hlen wraps onto a second printed line, which moves every later page break.
        Dim marginbounds As RectangleF
        Dim hlen As Integer
        Dim hMargin As Integer
        Dim vMargin As Integer
        ' Reads the same settings that Page_Setup replaces, so every page uses the paper and
        ' margins chosen there.
        Dim psetting As Printing.PageSettings = PrintDocument1.DefaultPageSettings
        ' Determine the height and left margin
        '   don't pre-calculate your page size! It can vary by printer!
        vlen = psetting.PaperSize.Height _
                - psetting.Margins.Top _
                - psetting.Margins.Bottom
        hlen = psetting.PaperSize.Width _
            - psetting.Margins.Left _
            - psetting.Margins.Right
        hMargin = psetting.Margins.Left
        vMargin = psetting.Margins.Top
        psetting = Nothing

        ' PaperSize gives the sheet's own width and height whatever the orientation, so the two
        ' printable lengths are exchanged for landscape.
        If PrintDocument1.DefaultPageSettings.Landscape Then
            swp = vlen
            vlen = hlen
            hlen = swp
        End If
        ' Calculate number of lines per page
        linesPerPage = vlen \ myFont.Height

        ' Specify the area of the page not including margins
        marginbounds = New RectangleF(hMargin, vMargin, hlen, vlen)

        ' Formating the text
        ' First we create a new string format object and pass any options to
        ' its constuctor.
        printFormat = New StringFormat(StringFormatFlags.LineLimit)

        ' Ask how much of the text will fit in the area allocated
        e.Graphics.MeasureString(Mid(PBox.Text, m + 1), myFont, New SizeF(hlen, vlen), printFormat, _
                                 charsFitted, linesFilled)


        ' A printer may measure more lines than it draws, so a page takes no more than
        ' linesPerPage lines, and only those are drawn: every line is printed once.
        Dim lineEnd As Integer = m
        ' m counts characters already printed, so Mid(…, m + 1) and InStr(m + 1, …) both begin at
        ' the first unprinted character. Each InStr call starts one past the previous line feed,
        ' so after the loop lineEnd is the 1-based position of the linesPerPage-th line feed, and
        ' lineEnd - m is the number of characters up to and including it. For example, with m 0,
        ' one line per page and text "ab" CR LF …, InStr returns 4 and four characters are kept.
        For lineCount As Integer = 1 To linesPerPage
            lineEnd = InStr(lineEnd + 1, PBox.Text, vbLf)
            ' If fewer than linesPerPage line feeds remain, lineEnd becomes 0 and the cap is
            ' skipped, so the last page keeps the count that MeasureString gave.
            If lineEnd = 0 Then Exit For
        Next
        ' The cap can only shorten the count. When MeasureString fits fewer characters, its
        ' smaller count stands.
        If lineEnd > 0 Then charsFitted = Math.Min(charsFitted, lineEnd - m)

        ' Print the text
        e.Graphics.DrawString(Mid(PBox.Text, m + 1, charsFitted), myFont, Brushes.Black, _
                           marginbounds, printFormat)
        ' Disposing here releases the font and format created for this page, since a new pair is
        ' made each time PrintPage runs.
        myFont.Dispose()
        printFormat.Dispose()


        ' Now we know the range of characters available. To print in multiple
        ' pages, we will keep track of what we have already printed. Increment
        ' the first character since the last one that fit in the area
        m += CInt(charsFitted)



        ' If there is more text available, then print another page
        If (m < PBox.Text.Length) Then
            ' HasMorePages True makes the printing framework raise PrintPage again, and m carries
            ' the position to that call. When the text is used up, m goes back to 0 so the next
            ' print or preview starts at the beginning. This is the only place m is reset.
            e.HasMorePages = True
        Else
            ' Otherwise inform the spooler that no more pages exist
            e.HasMorePages = False

            ' reset our current position in the text
            m = 0
        End If
    End Sub

End Module
