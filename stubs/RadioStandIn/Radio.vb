' Stand-in for the radio modem, a device these machines lack. It makes a pseudo-terminal, links
' its slave side as COM<n> in the given folder (the program opens "COM" & n there), keeps the
' 9217-byte image that the program reads and writes, and answers each command from that image
' and its own state. *04 writes the image to a .cfg file, as the program's SaveCFG lays it out.
Imports System.Collections.Concurrent
Imports System.Runtime.InteropServices
Imports System.Text

Public Class Radio
    Public Image(9216) As Byte
    Public Backup(9216) As Byte
    Public Keys(64) As String
    Public Model As String
    Public Version As String = "5.012"
    Public BootOnly As Boolean
    Public Transmitting As Boolean
    Public SquelchOpen As Boolean
    Public Protocol As String = "N"
    Public Channel As Integer
    Public Sent As New StringBuilder
    Public Uploaded As New List(Of Byte)
    Public PotValue As Integer
    Public MaxTemp As Integer = 41
    Public MinTemp As Integer = 19
    Private ReadOnly started As DateTime = DateTime.Now
    Private txSince As DateTime
    Private txSeconds As Double
    Private keyUps As Integer
    Private tableFreq, tableLevel As Integer
    Private uploading As Boolean
    Private ReadOnly saveTo As String
    Private ReadOnly master As Integer
    Private ReadOnly slave As Integer
    Public ReadOnly Link As String
    Private ReadOnly inQueue As New BlockingCollection(Of Byte)

    <DllImport("libc", SetLastError:=True)> Private Shared Function posix_openpt(flags As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function grantpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function unlockpt(fd As Integer) As Integer
    End Function
    <DllImport("libc")> Private Shared Function ptsname(fd As Integer) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="open")> Private Shared Function open_(path As String, flags As Integer) As Integer
    End Function
    <DllImport("libc", EntryPoint:="read")> Private Shared Function read_(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc", EntryPoint:="write")> Private Shared Function write_(fd As Integer, buf As Byte(), count As IntPtr) As IntPtr
    End Function
    <DllImport("libc")> Private Shared Function tcgetattr(fd As Integer, termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Shared Sub cfmakeraw(termios As Byte())
    End Sub
    <DllImport("libc")> Private Shared Function tcsetattr(fd As Integer, actions As Integer, termios As Byte()) As Integer
    End Function
    <DllImport("libc")> Private Shared Function symlink(target As String, path As String) As Integer
    End Function

    Public Sub New(port As Integer, folder As String, cfgFile As String, saveFile As String)
        Dim lines() As String = IO.File.ReadAllLines(cfgFile)
        Model = lines(1)
        For i As Integer = 0 To 9216
            Image(i) = Convert.ToByte(lines(2).Substring(i * 2, 2), 16)
        Next
        saveTo = saveFile
        master = posix_openpt(2 Or &H100)
        If master < 0 OrElse grantpt(master) <> 0 OrElse unlockpt(master) <> 0 Then Throw New IO.IOException("no pseudo-terminal")
        Dim slaveName As String = Marshal.PtrToStringAnsi(ptsname(master))
        ' The slave side stays open here, so the program may close and reopen it at will.
        slave = open_(slaveName, 2 Or &H100)
        Dim termios(127) As Byte
        tcgetattr(slave, termios)
        cfmakeraw(termios)
        tcsetattr(slave, 0, termios)
        Link = IO.Path.Combine(folder, "COM" & port)
        IO.File.Delete(Link)
        symlink(slaveName, Link)
        Dim reader As New Threading.Thread(AddressOf ReadLoop) With {.IsBackground = True}
        reader.Start()
    End Sub

    Public Sub Start()
        Dim t As New Threading.Thread(AddressOf Run) With {.IsBackground = True}
        t.Start()
    End Sub

    Private Sub ReadLoop()
        Dim buf(4095) As Byte
        Do
            Dim n As Integer = read_(master, buf, New IntPtr(buf.Length)).ToInt32()
            If n <= 0 Then Threading.Thread.Sleep(10) : Continue Do
            For i As Integer = 0 To n - 1
                inQueue.Add(buf(i))
            Next
        Loop
    End Sub

    ' Takes bytes in and answers each command when its CR arrives; "$" is answered at once.
    Public Sub Run()
        Dim line As New StringBuilder
        Dim b As Byte
        Do
            If Not inQueue.TryTake(b, 800) Then
                If uploading AndAlso Uploaded.Count > 0 Then EndUpload()
                Continue Do
            End If
            If uploading Then Uploaded.Add(b) : Continue Do
            Dim c As Char = ChrW(b)
            SyncLock Sent
                Sent.Append(c)
            End SyncLock
            If c = "$"c Then
                Send("OK")
            ElseIf c = vbCr OrElse (c = vbLf AndAlso BootOnly) Then
                ' A command that cannot be parsed is answered as an unknown one.
                Try
                    If line.Length > 0 Then Execute(line.ToString())
                Catch ex As Exception
                    Send(Ack(line.ToString()))
                End Try
                line.Clear()
            ElseIf c <> vbLf Then
                line.Append(c)
            End If
        Loop
    End Sub

    Private Sub Send(text As String)
        Dim bytes() As Byte = Encoding.GetEncoding(28591).GetBytes(text)
        write_(master, bytes, New IntPtr(bytes.Length))
    End Sub

    ' An echo of the command and CR LF, padded with spaces to at least min bytes.
    Private Function Ack(cmd As String, Optional min As Integer = 0) As String
        Return cmd.PadRight(Math.Max(0, min - 2)) & vbCrLf
    End Function

    Private Function Word(address As Integer) As Integer
        Return Image(address + 1) * 256 + Image(address)
    End Function

    Private Sub SetWord(address As Integer, value As Integer)
        Image(address) = CByte(value And 255)
        Image(address + 1) = CByte((value >> 8) And 255)
    End Sub

    Private Function Frequency(address As Integer) As Long
        Return CLng(Image(address + 3)) << 24 Or CLng(Image(address + 2)) << 16 Or CLng(Image(address + 1)) << 8 Or Image(address)
    End Function

    Private Sub SetFrequency(address As Integer, value As Long)
        For i As Integer = 0 To 3
            Image(address + i) = CByte((value >> (8 * i)) And 255)
        Next
    End Sub

    Private Function Record(ch As Integer) As Integer
        Return &H1D48 + 80 * ch
    End Function

    Public Sub Execute(cmd As String)
        If BootOnly Then
            BootLine(cmd)
            Return
        End If
        If Not cmd.StartsWith("*") OrElse cmd.Length < 3 Then Return
        Dim arg As String = cmd.Substring(3)
        Select Case cmd.Substring(1, 2)
            Case "02"
                Dim address As Integer = Convert.ToInt32(arg.Substring(0, 4), 16)
                For i As Integer = 0 To (arg.Length - 4) \ 2 - 1
                    Image(address + i) = Convert.ToByte(arg.Substring(4 + i * 2, 2), 16)
                Next
                Send(Ack(cmd))
            Case "04"
                Save(saveTo)
                Send(Ack(cmd))
            Case "05"
                Dim address As Integer = Convert.ToInt32(arg, 16)
                Send(cmd & " = " & Image(address + 1).ToString("X2") & Image(address).ToString("X2") & vbCrLf)
            Case "06"
                Send(cmd & vbCrLf & "REV " & Version & vbCrLf)
            Case "07"
                Send(Model)
            Case "08"
                Dim dump As New StringBuilder(cmd & vbCr)
                For i As Integer = &H1B68 To &H1B68 + 1055
                    dump.Append(ChrW(Image(i)))
                Next
                Send(dump.ToString() & vbCrLf)
            Case "09"
                Dim ch As Integer = If(arg.Length > 10, CInt(arg.Substring(10, 1)), -1)
                If ch >= 0 Then
                    Dim offset As Integer = If(arg.Substring(9, 1) = "t", 0, 9)
                    Encoding.ASCII.GetBytes(arg.Substring(0, 9)).CopyTo(Image, Record(ch) + offset)
                End If
                Send(Ack(cmd))
            Case "10"
                For ch As Integer = 0 To 3
                    Image(Record(ch) + &H3F) = CByte(CInt(arg) And 255)
                Next
                Send(Ack(cmd))
            Case "11", "12"
                For ch As Integer = 0 To 3
                    SetWord(Record(ch) + If(cmd(2) = "1"c, &H4A, &H4C), 65536 - CInt(arg))
                Next
                Send(Ack(cmd))
            Case "13"
                If Not Transmitting Then keyUps += 1 : txSince = DateTime.Now
                Transmitting = True
                Send(Ack(cmd))
            Case "14"
                If Transmitting Then txSeconds += (DateTime.Now - txSince).TotalSeconds
                Transmitting = False
                Send(Ack(cmd))
            Case "15"
                ' NXDN level, analog level, a zero byte and the steps, stored highest byte first.
                For ch As Integer = 0 To 3
                    For i As Integer = 0 To 3
                        Image(Record(ch) + &H38 + 3 - i) = Convert.ToByte(arg.Substring(i * 2, 2), 16)
                    Next
                Next
                Send(Ack(cmd))
            Case "16"
                ' Frequency trim: the TX word while keyed, else the RX word, in every channel.
                For ch As Integer = 0 To 3
                    SetWord(Record(ch) + If(Transmitting, &H30, &H32), CInt(arg) And &HFFFF)
                Next
                Send(Ack(cmd))
            Case "17"
                Dim level As Integer = CInt(arg.Substring(0, 4))
                For ch As Integer = 0 To 3
                    If arg.Length = 4 OrElse CInt(arg.Substring(4)) = ch Then SetWord(Record(ch) + &H44, level)
                Next
                Send(Ack(cmd))
            Case "19"
                Image(Record(CInt(arg.Substring(4))) + &H34) = CByte(CInt(arg.Substring(0, 4)) And 255)
                Send(Ack(cmd))
            Case "24", "26", "27", "29"
                Send(EdgeValues(cmd))
            Case "41", "42"
                SetWord(If(cmd(2) = "1"c, &H1CC4, &H1CC6), CInt(arg))
                Send(Ack(cmd))
            Case "44", "45"
                SetWord(If(cmd(2) = "4"c, &H1F2C, &H1F28), 65536 - CInt(arg))
                Send(Ack(cmd))
            Case "46"
                PotValue = Convert.ToInt32(arg, 16)
                Send(Ack(cmd))
            Case "48"
                SquelchOpen = arg = "1"
                Send(Ack(cmd))
            Case "50"
                Image.CopyTo(Backup, 0)
                Send(Ack(cmd))
            Case "51"
                Backup.CopyTo(Image, 0)
                Send(Ack(cmd))
            Case "52"
                SetFrequency(&H1BC0 + 4 * (CInt(arg.Substring(11, 2)) Mod 64), CLng(arg.Substring(0, 10)))
                Send(Ack(cmd))
            Case "54"
                Dim at As Integer = arg.IndexOf("CH")
                Image(&H1BA4 + CInt(arg.Substring(at + 2, 1)) - 1) = CByte(arg.Substring(at + 6, 2))
                Send(Ack(cmd))
            Case "57"
                Send(LoadKey(arg))
            Case "58"
                Dim slot As Integer = CInt(arg.Substring(arg.Length - 2))
                If arg.StartsWith("Zeroize") Then Keys(slot) = Nothing : SetFrequency(&H1BC0 + 4 * (slot Mod 64), 0)
                slot = slot Mod 64
                Dim bit As Byte = CByte(1 << (slot Mod 8))
                If arg.StartsWith("Activate") Then Image(&H1BA8 + slot \ 8) = Image(&H1BA8 + slot \ 8) Or bit
                If arg.StartsWith("Zeroize") OrElse arg.StartsWith("DeActivate") Then Image(&H1BA8 + slot \ 8) = Image(&H1BA8 + slot \ 8) And Not bit
                Send(Ack(cmd))
            Case "60"
                tableFreq = Convert.ToInt32(arg, 16)
                Send(Ack(cmd))
            Case "61"
                tableLevel = Convert.ToInt32(arg, 16)
                Send(Ack(cmd))
            Case "64"
                SetFrequency(&H1EF0 + 4 * tableFreq, CLng(arg))
                Send(Ack(cmd))
            Case "65"
                SetWord(&H1E92 + 2 * tableLevel, Convert.ToInt32(arg, 16))
                Send(Ack(cmd))
            Case "68"
                Image(&H1EAC + 13 * Convert.ToInt32(arg.Substring(0, 2), 16) + Convert.ToInt32(arg.Substring(2, 2), 16)) = Convert.ToByte(arg.Substring(4, 2), 16)
                Send(Ack(cmd))
            Case "70"
                Select Case arg
                    Case "1", "A" : Protocol = "A"
                    Case "2" : Protocol = "S"
                    Case "3" : Protocol = "N"
                End Select
                Send(Ack(cmd, 12))
            Case "72"
                For i As Integer = 0 To 3
                    Image(&H1F30 + i) = Convert.ToByte(arg.Substring(i * 2, 2), 16)
                Next
                Send(Ack(cmd))
            Case "73"
                ' The mode lives in one state: the bandwidth letter and bit &H40 (analog) of the
                ' channel's analog flag byte.
                Dim ch As Integer = CInt(arg.Substring(1))
                Image(Record(ch) + &H4E) = CByte(AscW("ASN"(CInt(arg.Substring(0, 1)) - 1)))
                Image(&H1F62 + 8 * ch) = CByte(If(arg(0) = "1"c, Image(&H1F62 + 8 * ch) Or &H40, Image(&H1F62 + 8 * ch) And &HBF))
                Send(Ack(cmd, 15))
            Case "77"
                Send(Ack(cmd))
                Uploaded.Clear()
                uploading = True
            Case "89"
                Send(cmd & vbCrLf & Usage())
            Case "96"
                Send(cmd & Protocol & "  " & If(Transmitting, "T", "R") & Hex(Channel + 1) & vbCrLf)
            Case "99"
                ' A number past the four channels hands the choice back to the hardware lines,
                ' which here select channel 1.
                Channel = If(CInt(arg) < 4, CInt(arg), 0)
                Protocol = If(ChrW(Image(Record(Channel) + &H4E)) = "A"c, "A", "N")
                Send(Ack(cmd, 12))
            Case Else
                Send(Ack(cmd))
        End Select
    End Sub

    ' *24/*26 balance and *27/*29 deviation: the edge value sent is stored, and each channel's
    ' value is set between the low and high edges by where its TX frequency lies in the band.
    Private Function EdgeValues(cmd As String) As String
        Dim value As Integer = CInt(cmd.Substring(3))
        Dim low, high, field As Integer
        If cmd(2) = "4"c OrElse cmd(2) = "6"c Then
            low = &H1CF6 : high = &H1CF8 : field = &H34
        Else
            Select Case value \ 256
                Case 1 : low = &H1D02 : high = &H1D04 : field = &H36
                Case 2 : low = &H1CFE : high = &H1D00 : field = &H46
                Case Else : low = &H1CFA : high = &H1CFC : field = &H48
            End Select
            value = value Mod 256
        End If
        SetWord(If(cmd(2) = "4"c OrElse cmd(2) = "7"c, low, high), value)
        Dim bandLow As Long = Frequency(&H1CD8), bandHigh As Long = Frequency(&H1CDC)
        Dim reply As New StringBuilder(cmd)
        For ch As Integer = 0 To 3
            Dim f As Long = CLng(Encoding.ASCII.GetString(Image, Record(ch), 9))
            Dim share As Double = Math.Min(1, Math.Max(0, (f - bandLow) / Math.Max(1, bandHigh - bandLow)))
            Dim v As Integer = CInt(Math.Min(255, Word(low) + (Word(high) - Word(low)) * share))
            Image(Record(ch) + field) = CByte(v)
            reply.Append(v.ToString("X4") & " ")
        Next
        Return Ack(reply.ToString(), 40)
    End Function

    ' *57kNN=<64 hex key><8 hex CRC-32, low byte first>: the key is kept when its CRC holds and no other slot
    ' has it; the slot is then active for receive.
    Private Function LoadKey(arg As String) As String
        Dim slot As Integer = CInt(arg.Substring(1, 2))
        Dim key As String = arg.Substring(4, 64)
        Dim bytes(31) As Byte
        For i As Integer = 0 To 31
            bytes(i) = Convert.ToByte(key.Substring(i * 2, 2), 16)
        Next
        If String.Concat(BitConverter.GetBytes(Crc32(bytes)).Select(Function(b) b.ToString("X2"))) <> arg.Substring(68, 8).ToUpper() Then Return Ack("*57k" & arg.Substring(1, 2) & " CRC Error")
        For other As Integer = 1 To 64
            If other <> slot AndAlso Keys(other) = key Then Return Ack("*57k" & arg.Substring(1, 2) & " Duplicate of k" & other.ToString("00"))
        Next
        Keys(slot) = key
        slot = slot Mod 64
        Image(&H1BA8 + slot \ 8) = Image(&H1BA8 + slot \ 8) Or CByte(1 << (slot Mod 8))
        Return Ack("*57k" & arg.Substring(1, 2) & " Loaded")
    End Function

    Public Shared Function Crc32(data() As Byte) As UInteger
        Dim crc As UInteger = &HFFFFFFFFUI
        For Each b As Byte In data
            crc = crc Xor b
            For i As Integer = 0 To 7
                crc = If((crc And 1UI) <> 0, (crc >> 1) Xor &HEDB88320UI, crc >> 1)
            Next
        Next
        Return Not crc
    End Function

    ' Ten counters of 8 hex digits, 13 characters apart.
    Private Function Usage() As String
        Dim onTime As Integer = CInt((DateTime.Now - started).TotalSeconds)
        Dim txTime As Integer = CInt(txSeconds + If(Transmitting, (DateTime.Now - txSince).TotalSeconds, 0))
        Dim counters() As Integer = {onTime, txTime, keyUps, MaxTemp, MinTemp, 0, 0, 0, 0, 0}
        Dim text As New StringBuilder
        For Each counter As Integer In counters
            text.Append(counter.ToString("X8") & "   " & vbCrLf)
        Next
        Return text.ToString()
    End Function

    ' The end of an upload: the version that the uploaded bytes name, else the old one.
    Private Sub EndUpload()
        uploading = False
        Dim text As String = Encoding.GetEncoding(28591).GetString(Uploaded.ToArray())
        Dim at As Integer = text.IndexOf("REV ")
        If at >= 0 AndAlso at + 8 < text.Length Then Version = text.Substring(at + 4, 5)
    End Sub

    ' Bootloader only: "*06" answers boot; each S-record with a good checksum answers g, the S7
    ' record G, after which the uploaded application runs.
    Private Sub BootLine(line As String)
        If line.StartsWith("*06") Then Send(Ack(line & vbCrLf & "boot", 14)) : Return
        If Not line.StartsWith("S") Then Send(Ack(line)) : Return
        Dim sum As Integer = 0
        Dim data As New List(Of Byte)
        ' Data follows the count byte and an address of 2, 3 or 4 bytes (S1, S2, S3).
        Dim dataStart As Integer = 4 + 2 * (AscW(line(1)) - AscW("0"c) + 1)
        For i As Integer = 2 To line.Length - 4 Step 2
            Dim value As Byte = Convert.ToByte(line.Substring(i, 2), 16)
            sum += value
            If i >= dataStart Then data.Add(value)
        Next
        sum += Convert.ToByte(line.Substring(line.Length - 2, 2), 16)
        If (sum And 255) <> 255 Then Send("e") : Return
        If line(1) = "7"c Then
            Send("G")
            EndUpload()
            BootOnly = False
        Else
            Uploaded.AddRange(data)
            Send("g")
        End If
    End Sub

    Public Sub Save(file As String)
        Using w As New IO.StreamWriter(file, False)
            w.WriteLine("rrcp2")
            w.WriteLine(Model)
            For i As Integer = 0 To 9216
                w.Write(Image(i).ToString("X2"))
            Next
        End Using
    End Sub
End Class
