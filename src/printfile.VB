Imports System.Drawing.Printing

Module printfile

    Private WithEvents docToPrint As New System.Drawing.Printing.PrintDocument

    Public rpp As Integer ' rpp  = numberoflines/page
    Public AryLines2Print As Integer ' Print string array total lines printed

    Public Sub PrintDoc() ' create and print ascii file using print document to VDU

        frmMain.PrintDialog1.AllowSomePages = True

        frmMain.PrintDialog1.ShowHelp = True

        frmMain.PrintDialog1.Document = docToPrint

        Dim result As DialogResult = frmMain.PrintDialog1.ShowDialog() ' Open 
        If (result = DialogResult.OK) Then

            frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Top = 10

            frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Bottom = 10

            Dim pmargintop, pmarginbottom, pmarginleft, pmarginright As Integer

            pmarginleft = frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Left()
            pmarginright = frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Right()
            pmargintop = frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Top()
            pmarginbottom = frmMain.PrintDialog1.Document.DefaultPageSettings.Margins.Bottom()

            Dim realpwidth, realpheight As Integer

            realpwidth = frmMain.PrintDialog1.Document.DefaultPageSettings.PaperSize.Width() - pmarginleft - pmarginright
            realpheight = frmMain.PrintDialog1.Document.DefaultPageSettings.PaperSize.Height() - pmargintop - pmarginbottom

            rpp = Int(realpheight)

            Call Load_P_Data()

            docToPrint.Print()

        End If

    End Sub

    Private Sub Load_P_Data()
        Dim LPrint, CurrIndex, CurrPage As Integer

        Dim Printheader1, Printheader2, Printrabel_ As System.Drawing.Font

        Printheader1 = New Font("Courier New", 9, FontStyle.Underline) 'header 1 is underline/  ntstrng   
        Printheader2 = New Font("Courier New", 9, FontStyle.Bold) ' HEADER 2 IS BOLD    sstrng 
        Printrabel_ = New Font("Courier New", 9, FontStyle.Regular) ' regular text/  lbstring

        LPrint = 30
        CurrPage = 0 ' line counter 
        CurrIndex = 0 'line number counter / line index (line that is currently being printed into print file array)

        ReDim P_Data.P_data(200)
        ReDim P_Data.P_font(200)
        ReDim P_Data.P_brush(200)
        ReDim P_Data.P_x(200)
        ReDim P_Data.P_y(200)

        P_Data.P_data(CurrIndex) = UCase(frmMain.gbSumRadioID.Text)
        P_Data.P_font(CurrIndex) = Printheader2
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = "Model" & Space(32 - Len("Model")) & Model
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1


        P_Data.P_data(CurrIndex) = "Serial Number" & Space(32 - Len("Serial Number")) & frmMain.lblSN2.Text
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = "Date Printed:" & Space(32 - Len("Date Printed:")) & Today
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 26
        CurrPage = CurrPage + 2
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = UCase("Frequencies:")
        P_Data.P_font(CurrIndex) = Printheader2
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = "Channel"
        P_Data.P_font(CurrIndex) = Printheader1
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = "TX"
        P_Data.P_font(CurrIndex) = Printheader1
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 150
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = "RX"
        P_Data.P_font(CurrIndex) = Printheader1
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 260
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 26
        CurrPage = CurrPage + 2
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = UCase("Modem Settings:")
        P_Data.P_font(CurrIndex) = Printheader2
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10

        If frmMain.rbLowLatPro.Checked Or frmMain.rbStrProt.Checked Then

        ElseIf frmMain.rbAnalogProt.Checked Then
            LPrint = LPrint + 13
            CurrPage = CurrPage + 1
            CurrIndex = CurrIndex + 1

            P_Data.P_font(CurrIndex) = Printrabel_
            P_Data.P_brush(CurrIndex) = Brushes.Black
            P_Data.P_y(CurrIndex) = LPrint
            P_Data.P_x(CurrIndex) = 10
            LPrint = LPrint + 13
            CurrPage = CurrPage + 1
            CurrIndex = CurrIndex + 1

            P_Data.P_font(CurrIndex) = Printrabel_
            P_Data.P_brush(CurrIndex) = Brushes.Black
            P_Data.P_y(CurrIndex) = LPrint
            P_Data.P_x(CurrIndex) = 10
            LPrint = LPrint + 13
            CurrPage = CurrPage + 1
            CurrIndex = CurrIndex + 1

            P_Data.P_font(CurrIndex) = Printrabel_
            P_Data.P_brush(CurrIndex) = Brushes.Black
            P_Data.P_y(CurrIndex) = LPrint
            P_Data.P_x(CurrIndex) = 10
            LPrint = LPrint + 13
            CurrPage = CurrPage + 1
            CurrIndex = CurrIndex + 1

            P_Data.P_font(CurrIndex) = Printrabel_
            P_Data.P_brush(CurrIndex) = Brushes.Black
            P_Data.P_y(CurrIndex) = LPrint
            P_Data.P_x(CurrIndex) = 10
            LPrint = LPrint + 13
            CurrPage = CurrPage + 1
            CurrIndex = CurrIndex + 1

            P_Data.P_font(CurrIndex) = Printrabel_
            P_Data.P_brush(CurrIndex) = Brushes.Black
            P_Data.P_y(CurrIndex) = LPrint
            P_Data.P_x(CurrIndex) = 10
        End If

        LPrint = LPrint + 26
        CurrPage = CurrPage + 2
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printheader2
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 26
        CurrPage = CurrPage + 2
        CurrIndex = CurrIndex + 1



        P_Data.P_data(CurrIndex) = "Per Channel Values: "
        P_Data.P_font(CurrIndex) = Printheader2
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = " Channel A"
        P_Data.P_font(CurrIndex) = Printheader1
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 120
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = " Channel B"
        P_Data.P_font(CurrIndex) = Printheader1
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 240
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = "Deviation Analog"
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = types.currAlignmentData.DEVIATIONA(0)
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 145
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = types.currAlignmentData.DEVIATIONA(1)
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 265
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = "Balance"
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = types.currAlignmentData.MODBAL(0)
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 145
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = types.currAlignmentData.MODBAL(1)
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 265
        LPrint = LPrint + 13
        CurrPage = CurrPage + 1
        CurrIndex = CurrIndex + 1

        P_Data.P_data(CurrIndex) = frmMain.rtbCOMNHIPWR.Text
        P_Data.P_font(CurrIndex) = Printrabel_
        P_Data.P_brush(CurrIndex) = Brushes.Black
        P_Data.P_y(CurrIndex) = LPrint
        P_Data.P_x(CurrIndex) = 10
        AryLines2Print = CurrIndex 'how many lines will print

    End Sub

    ' pass printdocument and event arguments from print or print preview button
    Private Sub document_PrintPage(ByVal sender As Object, ByVal e As PrintPageEventArgs) Handles docToPrint.PrintPage

        Static currIndex As Integer
        Static lineprinted As Integer

        While currIndex <= AryLines2Print

            If lineprinted > rpp Then
                e.Graphics.DrawString(P_Data.P_data(currIndex), P_Data.P_font(currIndex), P_Data.P_brush(currIndex), P_Data.P_x(currIndex), P_Data.P_y(currIndex) - rpp + 30) 'draw print  string   

                lineprinted = P_Data.P_y(currIndex)

            Else
                e.Graphics.DrawString(P_Data.P_data(currIndex), P_Data.P_font(currIndex), P_Data.P_brush(currIndex), P_Data.P_x(currIndex), P_Data.P_y(currIndex)) 'draw print  string

                lineprinted = P_Data.P_y(currIndex + 1)

                If lineprinted > rpp Then 'if next value is > pagelimit in array

                    e.HasMorePages = True
                    currIndex = currIndex + 1
                    Exit Sub

                Else

                    e.HasMorePages = False

                End If

            End If
            currIndex = currIndex + 1
        End While

        currIndex = 0

    End Sub

End Module
