' Saves and loads repeater data files, each a 48-byte header followed by 1676 data bytes. Saving
' builds the header from a fixed ID, a model string and the firmware label, then writes inBuf
' after it. Loading reads the file into inbuffer and copies it into inBuf only when the header ID
' matches. Both routines set FileCancel when the user cancels the dialog, and they keep the two
' dialogs' folders in step so that saving and loading start in the same place.
Imports System.IO

Module DiskLayer
    Public strFileID As String
    Public strTemp As String
    Public OpenFileDialog2 As New OpenFileDialog()
    Public SaveFileDialog2 As New SaveFileDialog()
    Public FCCID As String
    Public VoiceFilename As String
    Public HelpFileName As String
    ''' <summary>
    ''' Each loop below declares its own Integer i, so those loops never change this module-level
    ''' field.
    ''' </summary>
    Public i As Byte
    ''' <summary>
    ''' Holds 51 bytes (indexes 0 to 50), but only indexes 0 to 47 are filled and written.
    ''' </summary>
    Public FileHeader(50) As Byte
    Public Function saveRadioData() As Boolean
        Dim fs As FileStream
        FileCancel = False
        If (frmMain.cbCCmode.Checked) Then
            SaveFileDialog2.Filter = "Repeater Data Files (*.ccf)|*.ccf"
        Else
            SaveFileDialog2.Filter = "Repeater Data Files (*.rdf)|*.rdf"

        End If
        SaveFileDialog2.FilterIndex = 1
        ' On the first save both dialogs start in the application folder; after that the open
        ' dialog follows the save dialog's folder.
        If SaveFileDialog2.InitialDirectory = "" Then
            SaveFileDialog2.InitialDirectory = Application.StartupPath
            OpenFileDialog2.InitialDirectory = Application.StartupPath
        End If
        OpenFileDialog2.InitialDirectory = SaveFileDialog2.InitialDirectory
        SaveFileDialog2.InitialDirectory = SaveFileDialog2.InitialDirectory
        If (SaveFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK) Then
            FileName = SaveFileDialog2.FileName
            ' Only an extension on the file name itself, not a dot in a folder name, stops .ccf or
            ' .rdf from being appended.
            If System.IO.Path.GetExtension(FileName) = "" Then
                If (frmMain.cbCCmode.Checked) Then
                    FileName &= ".ccf"
                Else
                    FileName &= ".rdf"
                End If
            End If
            Try
                ' Any existing file is deleted first, and errors such as a missing file are
                ' ignored.
                Kill(FileName)
            Catch ex As Exception

            End Try
            fs = New FileStream(FileName, FileMode.Create)

            strFileID = "RRCP4     "
            ' The ten-character ID, trailing spaces included, fills header bytes 0 to 9.
            For i As Integer = 0 To 9

                FileHeader(i) = Asc(Mid$(strFileID, i + 1, 1))
            Next i

            FileHeader(10) = 20   'Number of lines of data
            strTemp = "RLR-460                       "
            ' Only the first 18 characters of the padded model string reach bytes 11 to 28.
            For i As Integer = 11 To 28

                FileHeader(i) = Asc(Mid$(strTemp, i - 10, 1))
            Next i
            Dim fwVersion As String = frmMain.lblFirmware.Text
            If fwVersion = "" Then fwVersion = "0.00"
            ' A four-character label such as "1.05" is stored as '1', '.', '0', '5' in bytes 29 to
            ' 32; any other length is stored as four zeros.
            If Len(fwVersion) = 4 Then
                FileHeader(29) = Asc(Mid$(fwVersion, 1, 1))
                FileHeader(30) = Asc(Mid$(fwVersion, 2, 1))
                FileHeader(31) = Asc(Mid$(fwVersion, 3, 1))
                FileHeader(32) = Asc(Mid$(fwVersion, 4, 1))
            Else
                FileHeader(29) = 0
                FileHeader(30) = 0
                FileHeader(31) = 0
                FileHeader(32) = 0
            End If
            For i As Integer = 33 To 43
                FileHeader(i) = 0  'Filler
            Next i
            FileHeader(44) = 0
            FileHeader(45) = 0
            FileHeader(46) = 0
            FileHeader(47) = &H2

            fs.Write(FileHeader, 0, 48)
            ' The body is always the first 1676 bytes of inBuf, the same count that readRadioData
            ' reads back.
            fs.Write(inBuf, 0, 1676)
            fs.Close()

            Return True
        Else
            FileCancel = True
            ' A cancelled save also returns True, so callers must check FileCancel to tell it
            ' apart from a real save.
            Return True
        End If
    End Function
    Public Function readRadioData() As Boolean
        Dim TestData(0 To 48) As Byte

        Dim FileCode As String
        FileCancel = False
        If (frmMain.cbCCmode.Checked) Then
            OpenFileDialog2.Filter = "Repeater Data Files (*.ccf)|*.ccf"
        Else
            OpenFileDialog2.Filter = "Repeater Data Files (*.rdf)|*.rdf"

        End If
        OpenFileDialog1.FilterIndex = 1
        If (OpenFileDialog1.InitialDirectory = "") Then
            If (SaveFileDialog2.InitialDirectory = "") Then
                SaveFileDialog2.InitialDirectory = Application.StartupPath
                OpenFileDialog2.InitialDirectory = Application.StartupPath
            Else
                OpenFileDialog2.InitialDirectory = SaveFileDialog2.InitialDirectory
            End If
        End If
        If (OpenFileDialog2.ShowDialog() = Windows.Forms.DialogResult.OK) Then

            ' The stored passwords are cleared as soon as a file is chosen, even if the load then
            ' fails.
            StoredPW = ""
            LastPW = ""
            ' Both dialogs remember the opened file's folder for later saves and loads.
            SaveFileDialog2.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog2.FileName)
            OpenFileDialog2.InitialDirectory = System.IO.Path.GetDirectoryName(OpenFileDialog2.FileName)
            FileName = OpenFileDialog2.FileName

            Using br As BinaryReader = New BinaryReader(File.Open(FileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite))

                ' A file shorter than the 48-byte header returns False here.
                Try
                    For i As Integer = 0 To 47

                        TestData(i) = br.ReadByte()
                    Next i
                Catch ex As EndOfStreamException
                    Return False
                End Try

                ' A body shorter than 1676 bytes still loads, because each missing byte becomes
                ' zero.
                For i As Integer = 0 To 1675
                    Try
                        inbuffer(i) = br.ReadByte()
                    Catch ex As Exception
                        inbuffer(i) = 0
                    End Try

                Next i
            End Using
            FileCode = ""
            ' Only the first five characters are compared, so the rest of the 10-byte ID is not
            ' checked.
            For i As Integer = 0 To 4
                FileCode = FileCode & Chr(TestData(i))
            Next i

            If FileCode = "RRCP4" Then
                FileCode = Chr(TestData(29)) & Chr(TestData(30)) & Chr(TestData(31)) & Chr(TestData(32))
                frmMain.lblFirmware.Text = FileCode
                ' inBuf changes only after the ID matches; a file with the wrong ID still
                ' overwrites inbuffer but leaves inBuf as it was.
                For i As Integer = 0 To 1675
                    If frmMain.cbCCmode.Checked Then
                        inBuf(i) = inbuffer(i) ' conditional code
                    Else
                        inBuf(i) = inbuffer(i) ' not conditional code
                    End If
                Next i
                Return True
            End If
        Else
            FileCancel = True
        End If
        ' Reached on a cancelled dialog or a wrong ID; FileCancel tells the two cases apart.
        Return False
    End Function
End Module
