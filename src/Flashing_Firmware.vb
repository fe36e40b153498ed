Option Explicit On
Imports System.Windows.Forms.Application
Imports System.Convert
Imports System.IO.Ports
Imports System.Threading
Imports System.IO




Module Flashing_Firmware
    Public sData As String
    Public print_debug As Boolean
    Public r_uinteger As UInteger
    Public buffer, OutFilename As String
    Dim fileNo As Short
    Dim StatusBarUpdates As Boolean
    Public gf As UInteger = &HDB710641UI
    Public crc32Table(256) As Double
    Public Srec_image(&H100000) As Byte
    Public Start_of_App As Integer = &H8000
    Public PflashAddress As Integer
    Public SerialPort1_Write_Length As Integer
    Public crc32Result, checksum, check_nonFF As Double
    Public LastRecord As Integer
    Public u32wantedcrc As String = "00000100"
    Public DoFlash As Boolean = True
    Public path As String


    '********************************************************

    Function Process_Boot_srec(ByVal File_name As String) As Boolean
        Dim Flash_crc, record_crc, Iline As Integer
        Dim temp1, Current_Line, temp As String
        Dim Mbyte As Byte
        Dim PRGD As Integer
        Dim FileReader As StreamReader
        For ss As Integer = 0 To &H100000 - 1
            Srec_image(ss) = &HFF
        Next

        LastRecord = 0
        Mbyte = 0
        Iline = 0
        Dim line As Integer
        Dim Bcount As Integer
        Dim I As Integer
        Dim data_byte As Integer
        Dim Address As Integer
        Dim ByteOut As Char
        Dim record_length As Integer

        FileName = UCase(File_name)

        FileReader = My.Computer.FileSystem.OpenTextFileReader(File_name)

        line = 1
        If Strings.Right(FileName, 4) = "SREC" Or Strings.Right(FileName, 3) = "HEX" Or Strings.Right(FileName, 3) = "S19" Or Strings.Right(FileName, 3) = "TXT" Then
            Do While Not FileReader.EndOfStream
                Current_Line = FileReader.ReadLine
                line = line + 1
                If LastRecord < &H80000 - 4 Then
                    If Strings.Mid(Current_Line, 1, 2) = "S2" Then    ' **************** S2 records ********************
                        Bcount = hex2num(Strings.Mid(Current_Line, 3, 2)) - 4
                        PflashAddress = hex2num(UCase(Strings.Mid(Current_Line, 5, 6)))
                        Flash_crc = hex2num(Strings.Mid(Current_Line, 3, 2)) + hex2num(Strings.Mid(Current_Line, 5, 2)) + hex2num(Strings.Mid(Current_Line, 7, 2)) + hex2num(Strings.Mid(Current_Line, 9, 2))
                        data_byte = 0
                        For I = 0 To Bcount - 1
                            temp = Strings.Mid(Current_Line, 11 + data_byte, 2)
                            record_crc = hex2num(temp)
                            Flash_crc = Flash_crc + record_crc
                            If PflashAddress < 0 Or PflashAddress > UBound(Srec_image) Then
                                MsgBox("Address out of range at line =" & Str(line) & ". Address =0x" & Hex(PflashAddress))
                                Exit Function
                            End If
                            Srec_image(PflashAddress) = hex2num(UCase(Strings.Mid(Current_Line, 11 + data_byte, 2)))
                            If PflashAddress > LastRecord Then
                                LastRecord = PflashAddress
                            End If
                            PflashAddress = PflashAddress + 1
                            data_byte = data_byte + 2
                        Next I
                        temp = Strings.Mid(Current_Line, 11 + data_byte, 2)   ' Do checksum check after S record is read in to memory.
                        record_crc = hex2num(temp)
                        Flash_crc = (Flash_crc + record_crc + 1) And &HFF

                        If Flash_crc <> 0 Then
                            MsgBox("Failed Checksum at line =" & Str(line) & ". Address =0x" & Hex(Address))
                            Exit Function
                        End If

                    ElseIf Strings.Mid(Current_Line, 1, 2) = "S3" Then    ' *************** S3 records *************************
                        Bcount = hex2num(Strings.Mid(Current_Line, 3, 2)) - 5
                        PflashAddress = hex2num(UCase(Strings.Mid(Current_Line, 5, 8)))
                        If PflashAddress <= &H1FF00000 Then
                            Flash_crc = hex2num(Strings.Mid(Current_Line, 3, 2)) + hex2num(Strings.Mid(Current_Line, 5, 2)) + hex2num(Strings.Mid(Current_Line, 7, 2)) + hex2num(Strings.Mid(Current_Line, 9, 2)) + hex2num(Strings.Mid(Current_Line, 11, 2))
                            Address = PflashAddress
                            data_byte = 0
                            For I = 0 To Bcount - 1
                                temp = Strings.Mid(Current_Line, 13 + data_byte, 2)
                                record_crc = hex2num(temp)
                                Flash_crc = Flash_crc + record_crc
                                If PflashAddress < 0 Or PflashAddress > UBound(Srec_image) Then
                                    MsgBox("Address out of range at line =" & Str(line) & ". Address =0x" & Hex(PflashAddress))
                                    Exit Function
                                End If
                                Srec_image(PflashAddress) = hex2num(UCase(Strings.Mid(Current_Line, 13 + data_byte, 2)))
                                If PflashAddress > LastRecord Then
                                    LastRecord = PflashAddress
                                End If
                                PflashAddress = PflashAddress + 1
                                data_byte = data_byte + 2
                            Next I
                            temp = Strings.Mid(Current_Line, 13 + data_byte, 2)
                            record_crc = hex2num(temp)
                            Flash_crc = (Flash_crc + record_crc + 1) And &HFF     ' Complement record checksum                        
                            If Flash_crc <> 0 Then
                                MsgBox("Failed Checksum at line =" & Str(line) & ". Address =0x" & Hex(Address))
                                Exit Function
                            End If
                        End If
                    End If
                End If
            Loop
            If LastRecord - Start_of_App < 15 Then
                MsgBox("Not enough firmware data from address 0x" & Hex(Start_of_App))
                Exit Function
            End If
            Replace_CRC32()
            ProcessFlash()
            Process_Boot_srec = True
        End If
    End Function

    '**************************************************************************************************************************
    '
    '   STEPS - first create a buffer for FLASH records using one byte from a SREC file
    '           Bytes range to fill buffer is specified when called by Process_Boot_srec
    '           Alter expected CRC FFFFFFFF and store complement of it at end of the firmware image for faster check like in IXVIRIO PCCS
    '**************************************************************************************************************************

    Sub Replace_CRC32()
        Dim Lsrec As Integer
        Dim b, z As Integer
        Dim usr_crc_loc, Address As Long
        Dim ByteOut As Byte
        Dim expected_crc As String
        Dim dummy, temp1 As String
        Dim ba, bb, bc, bd, bf, bg, bh, bi, bj, bk As Long
        Dim Iline As Integer

        'Calculate and replace the expected CRC value with program + 0xffffffff
        '
        dummy = My.Application.Info.DirectoryPath
        temp1 = dummy & "\crc32.bin"
        CRC32Initialize()
        CalcSrec_imageCrc32()             'calculate crc32 by srec_image

        Try                                                 ' Delete crc32.bin file if it exists
            Kill(temp1)
        Catch ex As Exception
        End Try

        FileOpen(3, temp1, OpenMode.Binary)               ' add bytes from srec image

        For Address = Start_of_App To LastRecord
            ByteOut = Srec_image(Address)
            FilePut(3, ByteOut)
        Next

        FileClose(3)

        funcGetfile(temp1)                                  ' Put bytes into buffer from file
        Lsrec = Len(buffer)                                 ' Use Lsrec as index into buffer
        usr_crc_loc = Lsrec - 7

        ' Store wanted crc at last-4
        '        
        expected_crc = Strings.Right("00000000" & u32wantedcrc, 8)
        Mid(buffer, usr_crc_loc - 4, 1) = Chr(hex2decimal(Strings.Mid(expected_crc, 1, 2)))
        Mid(buffer, usr_crc_loc - 3, 1) = Chr(hex2decimal(Strings.Mid(expected_crc, 3, 2)))
        Mid(buffer, usr_crc_loc - 2, 1) = Chr(hex2decimal(Strings.Mid(expected_crc, 5, 2)))
        Mid(buffer, usr_crc_loc - 1, 1) = Chr(hex2decimal(Strings.Mid(expected_crc, 7, 2)))

        ' Store wanted crc at LastRecord-4 of srec_image
        '                                               
        Srec_image(LastRecord - 4 - 7) = hex2decimal(Strings.Mid(expected_crc, 1, 2))
        Srec_image(LastRecord - 3 - 7) = hex2decimal(Strings.Mid(expected_crc, 3, 2))
        Srec_image(LastRecord - 2 - 7) = hex2decimal(Strings.Mid(expected_crc, 5, 2))
        Srec_image(LastRecord - 1 - 7) = hex2decimal(Strings.Mid(expected_crc, 7, 2))
        ' **********************************************************************************

        ' Store PCPS_start_Add at last-8 of buffer
        '        
        expected_crc = Strings.Right("00000000" & Hex(Start_of_App), 8)
        Mid(buffer, usr_crc_loc - 8, 1) = Chr(hex2decimal(Strings.Mid(expected_crc, 1, 2)))
        Mid(buffer, usr_crc_loc - 7, 1) = Chr(hex2decimal(Strings.Mid(expected_crc, 3, 2)))
        Mid(buffer, usr_crc_loc - 6, 1) = Chr(hex2decimal(Strings.Mid(expected_crc, 5, 2)))
        Mid(buffer, usr_crc_loc - 5, 1) = Chr(hex2decimal(Strings.Mid(expected_crc, 7, 2)))

        ' Store PCPS_start_Add at LastRecord-8 of srec_image 
        '                                               
        Srec_image(LastRecord - 8 - 7) = hex2decimal(Strings.Mid(expected_crc, 1, 2))
        Srec_image(LastRecord - 7 - 7) = hex2decimal(Strings.Mid(expected_crc, 3, 2))
        Srec_image(LastRecord - 6 - 7) = hex2decimal(Strings.Mid(expected_crc, 5, 2))
        Srec_image(LastRecord - 5 - 7) = hex2decimal(Strings.Mid(expected_crc, 7, 2))
        ' **********************************************************************************

        ' Start with 0xffffffff when calculating crc32
        '        
        r_uinteger = &HFFFFFFFFUI
        crcupdate(buffer, Lsrec)

        r_uinteger = Not r_uinteger
        r_uinteger = CType(r_uinteger, ULong) Xor hex2decimal(Strings.Right("00000000" & u32wantedcrc, 8))

        '
        '   clock remaining bits for crc of image without code crc area  
        '
        For b = 1 To ((Lsrec - (usr_crc_loc - 1)) * 8)
            clkrev()
        Next

        '        
        '   xor current CRC at end of image with desired crc 
        '     then replace it with the original crc 
        '
        expected_crc = Strings.Right("00000000" & Hex(r_uinteger), 8)    ' bytes 7,5,3,1 give original crc
        ba = "&h" & Strings.Mid(expected_crc, 7, 2) Xor Asc(Strings.Mid(buffer, usr_crc_loc + 0, 1))
        bb = "&h" & Strings.Mid(expected_crc, 5, 2) Xor Asc(Strings.Mid(buffer, usr_crc_loc + 1, 1))
        bc = "&h" & Strings.Mid(expected_crc, 3, 2) Xor Asc(Strings.Mid(buffer, usr_crc_loc + 2, 1))
        bd = "&h" & Strings.Mid(expected_crc, 1, 2) Xor Asc(Strings.Mid(buffer, usr_crc_loc + 3, 1))

        Mid(buffer, usr_crc_loc + 0, 1) = Chr(ba)
        Mid(buffer, usr_crc_loc + 1, 1) = Chr(bb)
        Mid(buffer, usr_crc_loc + 2, 1) = Chr(bc)
        Mid(buffer, usr_crc_loc + 3, 1) = Chr(bd)

        '        
        '   replace original crc from buffer to srec_image 
        '
        expected_crc = Strings.Right("00 " & Hex(bd), 2) & Strings.Right("00 " & Hex(bc), 2) & Strings.Right("00 " & Hex(bb), 2) & Strings.Right("00 " & Hex(ba), 2)
        srec_image(LastRecord + 0 - 7) = ba
        srec_image(LastRecord + 1 - 7) = bb
        srec_image(LastRecord + 2 - 7) = bc
        srec_image(LastRecord + 3 - 7) = bd

        ' calc crc for whole file with correct bytes : calc crc for new firmware file 
        ' check crc value to make sure the file is not corrupted
        '
        'Old "Newcrc32.bin" deleted, new one created from buffer
        dummy = My.Application.Info.DirectoryPath
        temp1 = dummy & "\Newcrc32.bin"

        Try
            Kill(temp1)
        Catch ex As Exception
        End Try

        FileOpen(3, temp1, OpenMode.Binary)
        FilePut(3, buffer, , False)
        FileClose(3)

        funcGetfile(temp1)
        CRC32Initialize()
        GetBufferCrc32()
        Dim F As Long = crc32Result
    End Sub

    '*******************************************************

    Sub CRC32Initialize()
        Dim l_I, l_R, l_cKeyET As Long

        l_cKeyET = &HEDB88320
        '
        'Create CRC32 table
        '
        ReDim crc32Table(256)

        For l_I = 0 To 255
            l_R = l_I                       'calculate crc32 of each table item
            For j As Integer = 8 To 1 Step -1
                If (l_R And 1) Then
                    l_R = (l_R And &HFFFFFFFE) \ 2 And &H7FFFFFFF
                    l_R = l_R Xor l_cKeyET
                Else
                    l_R = (l_R And &HFFFFFFFE) \ 2 And &H7FFFFFFF
                End If
            Next
            crc32Table(l_I) = l_R           'add crc32 of current item to table
        Next
    End Sub

    '**********************************************************************************

    Sub CalcSrec_imageCrc32()
        Dim l_I, temp As Long
        Dim flashbyte As Long

        crc32Result = -1
        '
        'Get file crc32 checksum
        '
        For l_I = 0 To LastRecord                       'loop through all bytes in buffer
            flashbyte = srec_image(l_I)
            temp = (crc32Result And &HFF) Xor flashbyte
            crc32Result = (crc32Result And &HFFFFFF00) \ &H100 And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(temp)  'create new crc32 checksum
        Next
        '
        'Invert final CRC32 checksum
        '
        crc32Result = Not (crc32Result)
    End Sub


    '*******************************************************

    Sub Calc_Crc32(ByVal Start As Long, ByVal LastRecord As Long)
        Dim l_I, temp As Long
        Dim flashbyte As Long

        crc32Result = -1
        '
        'Get file crc32 checksum
        '
        For l_I = Start To LastRecord                       'loop through all bytes in buffer
            flashbyte = srec_image(l_I)
            temp = (crc32Result And &HFF) Xor flashbyte
            crc32Result = (crc32Result And &HFFFFFF00) \ &H100 And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(temp)  'create new crc32 checksum
        Next
        '
        'Invert final CRC32 checksum
        '
        crc32Result = Not (crc32Result)
    End Sub

    '*******************************************************

    Function funcGetfile(ByVal sFile As String) As Boolean
        'Reads in file to a buffer
        '
        Dim fileNo As Short = CType(FreeFile(), Short)
        Try
            '
            'Open old file in binary mode
            '
            FileOpen(fileNo, sFile, OpenMode.Binary)
            '
            'Read file into a buffer
            '
            buffer = New String(" ", LOF(fileNo))
            FileGet(fileNo, buffer, , False)
            '
            'Close file 
            '
            FileClose(fileNo)
            '
            funcGetfile = True
        Catch ex As Exception
            funcGetfile = False
        End Try
    End Function


    '**************************************************************************

    Function hex2decimal(ByRef hex As String) As Double
        Dim i, j, k As Integer
        k = 0
        For j = 1 To Len(hex)
            i = InStr("0123456789ABCDEF", Mid(hex, j, 1))
            If i Then
                k = k * 16 + (i - 1)
            Else
                k = -9999
                Exit For
            End If
        Next
        hex2decimal = k

    End Function

    Public Sub crcupdate(ByVal pbuf As String, ByVal len As Integer)
        Dim c As Integer
        Dim count As Integer
        Dim I As Integer

        I = 1   ' string buffer

        Do While (len)     ' loop until the length runs out
            c = Asc(Mid(pbuf, I, 1)) 'take the next byte
            I = I + 1
            For count = 0 To 7    'run through all 8 bits
                clk(c And 1)   ' This calls a sub to clock 1 bit in the CRC register
                c = (c And &HFFFFFFFE) \ 2 And &H7FFFFFFF
            Next count

            len = len - 1
        Loop
    End Sub

    Public Sub clk(ByVal i As UInteger)
        r_uinteger = r_uinteger Xor i
        If r_uinteger And 1 Then
            r_uinteger = r_uinteger Xor gf            'if bit 0 is a 1
            r_uinteger = (r_uinteger And &HFFFFFFFE) \ 2 And &H7FFFFFFF
            r_uinteger = r_uinteger Or &H80000000UL  'then push a 1 into the highest bit
        Else
            r_uinteger = (r_uinteger And &HFFFFFFFE) \ 2 And &H7FFFFFFF 'else just push a 0 into the highest bit
        End If
    End Sub

    Public Sub clkrev()
        If (r_uinteger And &H80000000UL) = &H80000000UL Then
            r_uinteger = r_uinteger And &H7FFFFFFF
            r_uinteger = r_uinteger * 2
            r_uinteger = r_uinteger Xor gf
        Else
            r_uinteger = r_uinteger * 2
        End If
    End Sub

    '*******************************************************
    '
    Sub GetBufferCrc32()
        Dim l_I, temp As Long
        Dim flashbyte As Long

        crc32Result = -1
        For l_I = 1 To Len(buffer)                     'loop through all bytes in buffer
            flashbyte = Asc(Mid(buffer, l_I, 1))
            temp = (crc32Result And &HFF) Xor flashbyte
            crc32Result = (crc32Result And &HFFFFFF00) \ &H100 And &HFFFFFF
            crc32Result = crc32Result Xor crc32Table(temp) 'create new crc32 checksum
        Next
        '
        'Invert final CRC32 checksum
        '
        crc32Result = Not (crc32Result)
    End Sub


    '*******************************************************

    Sub ProcessFlash()

        Dim Address, rec_len, check_sum As Integer
        Dim temp2, temp3, dummy, temp1 As String

        temp3 = "FFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFFF"

        dummy = My.Application.Info.DirectoryPath          ' Delete Srec_image file if it exists
        temp1 = dummy & "\Srec_image.txt"

        Try
            Kill(temp1)
        Catch ex As Exception
        End Try


        Using FileWriter As StreamWriter = New StreamWriter(dummy & Convert.ToString("\Srec_image.txt"))

            rec_len = 0
            temp2 = ""

            For Address = Start_of_App To LastRecord
                If rec_len = 0 Then
                    temp2 = "S31D" & Strings.Right("00000" & Hex(Address), 8)
                End If
                temp2 = temp2 & Strings.Right("00" & Hex(Srec_image(Address)), 2)
                If rec_len = 23 Or Address = LastRecord Then
                    If Strings.Right(temp2, Len(temp3)) = temp3 Then
                        ' erased flash, no record written
                    Else
                        check_sum = CDbl((Len(temp2) - 12) / 2 + 5)
                        temp1 = Strings.Right("00" & Hex(check_sum), 2)
                        Mid(temp2, 3, 2) = temp1
                        check_sum = 0
                        For rec_len = 0 To Len(temp2) Step 2
                            check_sum = check_sum + hex2decimal(Mid(temp2, rec_len + 3, 2))
                        Next rec_len
                        check_sum = check_sum And 255
                        check_sum = (0 - check_sum) - 1             ' 1's complement
                        temp1 = Strings.Right("00" & Hex(check_sum), 2)
                        temp2 = temp2 & temp1
                        FileWriter.WriteLine(temp2)
                    End If
                    rec_len = 0
                Else
                    rec_len = rec_len + 1
                End If
            Next Address

            ' Write the jump statement to bl_Start at the end of the file
            FileWriter.WriteLine("S70500001FFDDE")
            FileWriter.Close()

        End Using


    End Sub


    Sub crcupdate_array(ByVal pbuf() As Byte, ByVal len As Integer)
        Dim c As Integer
        Dim count As Integer
        Dim I As Integer

        I = 0   ' string buffer

        Do While (len)     ' loop until the length runs out
            c = pbuf(I) 'take the next byte
            I = I + 1
            For count = 0 To 7    'run through all 8 bits
                clk(c And 1)   ' This calls a sub to clock 1 bit in the CRC32 register
                c = (c And &HFFFFFFFE) \ 2 And &H7FFFFFFF
            Next count

            len = len - 1
        Loop
    End Sub

    Public Function UpgradeDispFirmwareBoot(ByVal fWareName As String) As Boolean
        Dim MsgFWare(40000) As String
        Dim fWareFile, m, n, ret, temp As Integer
        Dim btemp As String
        Dim currentTime, endTime As Double
        Dim i_temp As Single
        Dim Temp1, char1 As String

        UpgradeDispFirmwareBoot = False
        If Not Process_Boot_srec(fWareName) Then Exit Function
        If debugBoot Then Return True
        path = My.Application.Info.DirectoryPath
        fWareName = path & "\Srec_image.txt"
TryAgain:

        fWareFile = FreeFile()
        n = 0
        FileOpen(fWareFile, fWareName, OpenMode.Input)
        Do While Not EOF(fWareFile)
            MsgFWare(n) = LineInput(fWareFile)
            n = n + 1
        Loop
        FileClose(fWareFile)

        i_temp = CDbl(n / 100 + 0.2)  ' determine how many percent each line will mean in progress bar
        FileOpen(fWareFile, fWareName, OpenMode.Input)
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0
        frmMain.ProgressBar1.Refresh()
        m = 1
        '
        Do
            frmMain.SerialPort1.Write("?")
            currentTime = DateAndTime.Timer
            Do
                Echo = frmMain.SerialPort1.ReadExisting
                endTime = DateAndTime.Timer
            Loop While (Echo <> "?" And endTime <= currentTime + 0.5)
            If Echo = "?" Then Exit Do
            Thread.Sleep(200)
            m = m + 1
        Loop While m <= 8
        '
        '
        UpdateStatusBarText("Programming firmware", "Sending Data to Radio...")

        m = 0
        While MsgFWare(m) <> ""
SendP:
            btemp = ""
            For n = 1 To Len(MsgFWare(m))
                char1 = Mid(MsgFWare(m), n, 1)
                If char1 = "S" Or (char1 >= "0" And char1 <= "9") Or (UCase(char1) >= "A" And UCase(char1) <= "F") Then btemp = btemp & char1
            Next n

            frmMain.SerialPort1.Write(btemp & vbCrLf)

            currentTime = DateAndTime.Timer
            Do
                Echo = frmMain.SerialPort1.ReadExisting()
                endTime = DateAndTime.Timer
                System.Windows.Forms.Application.DoEvents()
            Loop Until (Echo <> "" Or endTime > currentTime + 1)
            If Strings.Right(Echo, 1) <> "g" And Strings.Left(btemp, 2) <> "S7" Then
                ret = MsgBox("Error updating firmware. Do you want to retry? (Do not power down radio until you are finished retrying.)", 1 + 32, "Firmware Update Error")
                If ret = 1 Then                             ' yes to retry
                    m = 0
                    GoTo SendP
                ElseIf ret = 2 Then                         ' don't retry, cancel
                    FileClose(fWareFile)
                    Exit Function
                End If
            ElseIf Strings.Right(Echo, 1) <> "G" And Strings.Left(btemp, 2) = "S7" Then
                ret = MsgBox("Error updating firmware. Do you want to retry? (Do not power down radio until you are finished retrying.)", 1 + 32, "Firmware Update Error")
                If ret = 1 Then                             ' yes to retry
                    FileClose(fWareFile)
                    GoTo TryAgain
                ElseIf ret = 2 Then                         ' don't retry, cancel
                    FileClose(fWareFile)
                    Exit Function
                End If
            End If
            m = m + 1
            temp = m / i_temp
            If temp > 100 Then temp = 100
            frmMain.ProgressBar1.Value = temp
        End While

        FileClose(fWareFile)
        ResetStatusBar()

        MsgBox("Upgrade of firmware complete. Cycle the power on the radio.", 0, "Upgrade Successful!")
        UpgradeDispFirmwareBoot = True
        Exit Function
    End Function

    Public Sub UpdateStatusBarText(ByRef inTxt As String, ByRef inTxt2 As String)
        frmMain.Refresh()

    End Sub

    Public Sub SetStatusBar()
        frmMain.ProgressBar1.Visible = True
        frmMain.ProgressBar1.Value = 0
        frmMain.Refresh()
        StatusBarUpdates = True
    End Sub

    Public Sub ResetStatusBar()
        frmMain.ProgressBar1.Visible = False
        frmMain.ProgressBar1.Value = 0
        StatusBarUpdates = False
    End Sub

    Public Sub HideStatusBar()
        frmMain.ProgressBar1.Visible = False
        frmMain.ProgressBar1.Value = 0
        frmMain.Refresh()
    End Sub


    Public Sub UpdateProgressBar(ByRef sender As Object, ByRef PB_Value As Integer)

        If PB_Value + sender.Value > sender.Maximum Then
            sender.Value = 0
        Else
            sender.Value = sender.Value + PB_Value
        End If

        sender.Refresh()

    End Sub

End Module
