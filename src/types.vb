Option Strict Off
Option Explicit On

Imports VB = Microsoft.VisualBasic

Module types

    Structure t_Radio
        Dim ReadOnlys As t_ReadOnlys
        Dim Hidden As t_Hidden
        Dim ModemPrefs As t_ModemPrefs
        Dim NXDNPrefs As t_NXDNPrefs
        Dim ANALOGPrefs As t_ANALOGPrefs
        Dim FreqTable() As Single
        Dim QCTable() As String
        Dim BWTable() As Byte
        Dim Hysteresis() As Byte
        Dim ChanStruct(,) As Byte
        Dim ANIList() As t_ANIEntry
        Dim EncodeTableNumber() As Byte

        Dim ProductID As t_ProductID
        Structure t_ProductID
            Dim FirmwareVersion As String '15 bytes + null
            Dim RadioSerialNum As String '9 numbers + null
            Dim CustomerIDNum As String '6 numbers + null
        End Structure

        ''' <summary>
        ''' ReDim bounds are upper indices, so (4) makes five slots 0 to 4 and (64) makes 65. ReDim
        ''' also discards any values already held.
        ''' </summary>
        Public Sub Initialize()
            ReDim RadioData.ChanStruct(9, 18)
            ReDim RadioData.Hysteresis(4)
            ReDim NXDNPrefs.TXCallType(4)
            ReDim NXDNPrefs.SQType(4)
            ReDim NXDNPrefs.RXRAN(4)
            ReDim NXDNPrefs.TXRAN(4)
            ReDim NXDNPrefs.RXGroupVoice(4)
            ReDim NXDNPrefs.DestID(10)
            ReDim RadioData.ANALOGPrefs.bt300HzHPF(4)
            ReDim RadioData.ANALOGPrefs.btTx300HzHPF(4)
            ReDim RadioData.ANALOGPrefs.btTxCTT(4)
            ReDim RadioData.ANALOGPrefs.btTxBCL(4)
            ReDim RadioData.ANALOGPrefs.btNXDNorANALOG(4)

            ReDim RadioData.NXDNPrefs.stchCypherPtr(7)
            ReDim RadioData.NXDNPrefs.chTXkeyDLP(64)
            ReDim RadioData.NXDNPrefs.stRXCypher(64)
            ReDim RadioData.NXDNPrefs.stCypher(64)
            ReDim RadioData.NXDNPrefs.stCypher_2(64)
            ReDim RadioData.NXDNPrefs.stFullrate(16)

        End Sub
    End Structure
    Structure t_ReadOnlys
        Dim ALGNFREQ As Long
        Dim RMODEL As Long
        Dim SERIALN As String
        Dim DOMYR As String
        Dim DOMWK As String
        Dim DOPYR As Short
        Dim DOPMNTH As Short
        Dim DOPDAY As Short
        Dim EERADMOD As Byte
        Dim RADFRQL As String
        Dim RADFRQM As String
        Dim RADFRQH As String
        Dim FREQLOWLIM As String
        Dim FREQHILIM As String
    End Structure
    Structure t_NXDNPrefs
        Dim TXCallType() As Byte
        Dim SQType() As Byte
        Dim SUID As Integer
        Dim RXRAN() As Long
        Dim TXRAN() As Long
        Dim RXGroupVoice() As Long
        Dim DestID() As Integer
        Dim stchCypherPtr() As Byte
        Dim stRXCypher() As Boolean
        Dim chTXkeyDLP() As String
        Dim stCypher() As String
        Dim stCypher_2() As String
        Dim stFullrate() As String
    End Structure
    Structure t_ANALOGPrefs
        Dim bt300HzHPF() As Byte
        Dim btTx300HzHPF() As Byte
        Dim btTxCTT() As Byte
        Dim btTxBCL() As Byte
        Dim btNXDNorANALOG() As Byte
    End Structure
    Structure t_Hidden
        Dim FINGER As String
        Dim EEDLFW As Long
        Dim Password As String
    End Structure
    Structure t_ModemPrefs
        Dim Protocol As Byte
        Dim ModemBaudRate As Byte
        Dim ProgBaudRate As Byte
        Dim OTABaudRate As Byte
        Dim PacketSize As Byte
        Dim PreambleSize As Byte
        Dim RP_ProtocolCfg As Byte
    End Structure
    Structure t_ConvChnl
        Dim TxEnableBeep As Boolean
        Dim TXPwr As Boolean
        Dim TXCompanding As Boolean
        Dim QCEncodePol As Boolean
        Dim TwoTone As Boolean
        Dim TwoToneEnc As Boolean
        Dim TxFreq As Long
        Dim TxSCC As Long
        Dim TableFreq As Byte
    End Structure
    Structure t_ANIEntry
        Dim NumDigits As Byte
        Dim ANIData() As Byte
    End Structure
    Structure t_Alignments

        Dim WDEV As Byte
        Dim NVQCDEV As Byte
        Dim WQCDEV As Byte
        Dim NQCDEV As Byte

        Dim ABALL As UInt16 'All Channel Bal in Low Power
        Dim ABALH As UInt16 'All Channel Bal in High Power

        Dim ADEVAL As UInt16 'All Channel Low Power ADA
        Dim ADEVAH As UInt16 'All Channel High Power ADA
        Dim ADEVSL As UInt16 'All Channel Low Power ADS
        Dim ADEVSH As UInt16 'All Channel High Power ADS
        Dim ADEVNL As UInt16 'All Channel Low Power ADN
        Dim ADEVNH As UInt16 'All Channel High Power ADN
        Dim ATXLOWPwrL() As Byte
        Dim ATXLOWPwrM() As Byte
        Dim ATXLOWPwrH() As Byte
        Dim ATXHIPwrL As Byte 'All Channel Hi PWR Gain Low
        Dim ATXHIPwrM As Byte 'All Channel Hi PWR Gain Med
        Dim ATXHIPwrH As Byte 'All Channel Hi PWR Gain High

        Dim COMNHIPWR() As UInt16 'Common Tx HiPwr

        Dim PWRHSLP1 As Byte 'Hi Power Slope Bias 1
        Dim PWRHSLP2 As Byte 'Hi Power Slope Bias 2
        Dim PWRLSLP1 As Byte 'Low Power Slope Bias 1
        Dim PWRLSLP2 As Byte 'Low Power Slope Bias 2

        Dim MODSLP1 As Byte 'Modulation override Slope Bias 1
        Dim MODSLP2 As Byte 'Modulation override Slope Bias 2
        Dim BALSLP1 As Byte 'Balance Slope Bias 1
        Dim BALSLP2 As Byte 'Balance Slope Bias 2
        Dim WDTMFDEV As Byte 'Word DTMF Deviation Setting
        Dim NDTMFDEV As Byte 'Native DTMF Deviation Setting
        Dim TX_FR_REF(,) As Byte   'TX Freq Ref
        Dim RX_FR_REF(,) As Byte   'RX Freq Ref
        Dim DEVIATIONA() As Byte  'All
        Dim DEVIATIONN() As Byte  'NXDN
        Dim DEVIATIONS() As Byte ' Selectable
        Dim CustDEVA() As Byte  'All
        Dim CustDEVN() As Byte  'NXDN
        Dim CustDEVS() As Byte ' Selectable
        Dim MODBAL() As Byte ' Low Power Balance
        Dim CustMODBAL() As Byte 'CUSTOM modulation balance
        Dim PWRH(,) As Byte   'power for table 4
        Dim PWRL(,) As Byte   'power for table 4
        Dim PowIHi(,) As Byte   'power for High -2ma for LS1/LS2 4
        Dim PowILow(,) As Byte   'power for Low -1ma for LS1/LS2 4

        Dim AuxInGNArray(,) As Byte
        Dim AuxOutGNArray(,) As Byte
        Dim AudPAGNArray(,) As Byte

        Dim CarDetOffSet(,) As Object
        Dim CarDetOnSet(,) As Object

        Dim ChanBandWidth(,) As Object

        Dim PSOFF As Byte

        Dim Data_RX_Gain As Byte
        Dim Data_RX_Offset As Byte

        ''' <summary>
        ''' Arrays not listed here, such as ATXLOWPwrM and AudPAGNArray, stay Nothing after this
        ''' runs.
        ''' </summary>
        Public Sub Initialize()
            ReDim currAlignmentData.COMNHIPWR(2)
            ReDim currAlignmentData.TX_FR_REF(8, 2)
            ReDim currAlignmentData.RX_FR_REF(8, 2)
            ReDim currAlignmentData.DEVIATIONA(4)
            ReDim currAlignmentData.DEVIATIONN(4)
            ReDim currAlignmentData.DEVIATIONS(4)
            ReDim currAlignmentData.MODBAL(4)
            ReDim currAlignmentData.PWRH(4, 2)
            ReDim currAlignmentData.PWRL(4, 2)
            ReDim currAlignmentData.PowIHi(4, 2)
            ReDim currAlignmentData.PowILow(4, 2)
            ReDim currAlignmentData.AuxInGNArray(4, 4)
            ReDim currAlignmentData.AuxOutGNArray(4, 4)
            ReDim currAlignmentData.CarDetOffSet(4, 2)
            ReDim currAlignmentData.CarDetOnSet(4, 2)
            ReDim currAlignmentData.ChanBandWidth(4, 2)
            ReDim currAlignmentData.ATXLOWPwrL(2)
            ReDim currAlignmentData.ATXLOWPwrH(2)
            ReDim currAlignmentData.CustDEVA(4)
            ReDim currAlignmentData.CustDEVN(4)
            ReDim currAlignmentData.CustDEVS(4)
            ReDim currAlignmentData.CustMODBAL(4)
        End Sub

    End Structure

    Public RadioData As t_Radio
    Public currAlignmentData As t_Alignments
    Public RestoreAlignmentData As t_Alignments
    Structure RadioDataStructure
        Dim FileID As String   'must contain VER followed by number.  Number should equal length of file (including CRC) minus 10 (8 bytes ID)
        Dim RadioType As Byte  'Contains the radio type ID
        Dim ModelName As String ' contains name of radio model
        Dim fwrev As Single  'the MPU version of the radio
        Dim Future() As Byte 'for future use
        'Don't change anything above this line.  Each item of a file must be formated exactly the same way between all versions of this program
        'but there is a need, the file ID can be changed if needed (allow program to verify that it is loading the correct file
        Dim BufLen As Integer 'Contains a duplicate of the number that follows VER above.
        Dim Buf() As Byte 'buffer will store the different files seperated by delimiters
    End Structure

    Structure Radio2DataStructure
        Dim FileID As String   'must contain VER followed by number.  Number should equal length of file (including CRC) minus 10 (8 bytes ID)
        Dim RadioType As Byte  'Contains the radio type ID
        Dim ModelName As String ' contains name of radio model
        Dim fwrev As Single  'the MPU version of the radio
        Dim Future() As Byte 'for future use
        'Don't change anything above this line.  Each item of a file must be formated exactly the same way between all versions of this program
        'but there is a need, the file ID can be changed if needed (allow program to verify that it is loading the correct file
        Dim BufLen As Integer 'Contains a duplicate of the number that follows VER above.
        Dim Buf() As Byte 'buffer will store the different files seperated by delimiters

        ''' <summary>
        ''' Buf(2048) holds 2049 bytes and Future(12) holds 13, both on DestRadio.
        ''' </summary>
        Public Sub Initialize()
            ReDim DestRadio.Buf(2048)
            ReDim DestRadio.Future(12)
        End Sub
    End Structure
    Structure KeyDataStructure
        Dim stCypher() As String ' contains ASCII representation of the 64 scrambler/encryption cypher keys

        ''' <summary>
        ''' Upper bound 63 gives exactly 64 key slots, indices 0 to 63.
        ''' </summary>
        Public Sub Initialize()
            ReDim stCypher(63)
        End Sub
    End Structure

    Public stCypherData As KeyDataStructure

    Structure IniDataStructure
        Dim CurrComPort As Int32
        Dim CurrFingerCode As String ' contains Finger code to lock program to specific model
        Dim ModelName As String ' contains name of radio model
        Dim ComSpeed As Int32  'the COM port speed from 2400 to 921600
        Dim iniCfg1 As Byte
        Dim iniCfg2 As Byte
    End Structure
    Structure Print_Data
        Dim P_data() As String
        Dim P_font() As Drawing.Font
        Dim P_brush() As Drawing.Brush
        Dim P_x() As Integer
        Dim P_y() As Integer
    End Structure

    ''' <summary>
    ''' Assignment copies the value fields, but arrays are references, so RadioData shares its
    ''' arrays with RadioDataIn.
    ''' </summary>
    Public Sub setRadioData(RadioDataIn As t_Radio)
        RadioData = RadioDataIn
    End Sub

    ''' <summary>
    ''' Returns a step count above a band base. VHF uses 0.0025 steps from 143.36 (57344 steps), so
    ''' 143.3625 gives 1. Other models use 0.00625 steps from 369.6 (59136 steps). Empty or zero
    ''' input gives 0.
    ''' </summary>
    Public Function strToFreq(inFreq As String) As Long
        If Val(inFreq) = 0 Then
            strToFreq = 0
        Else
            If VHFmodel Then
                strToFreq = CLng(inFreq / 0.0025) - 57344
            Else
                strToFreq = CLng(inFreq / 0.00625) - 59136
            End If
        End If
    End Function

    ''' <summary>
    ''' A code of 0 or below returns an empty string, so the band base frequency itself reads as
    ''' unset. UHF code 1 gives 369.60625, shown with five decimals.
    ''' </summary>
    Public Function freqToStr(inFreq As Long) As String
        Dim dblTemp As Double

        If inFreq <= 0 Then
            freqToStr = ""
        Else
            If VHFmodel Then
                dblTemp = (inFreq + 57344) * 0.0025
                freqToStr = FormatNumber(dblTemp, 4)
            Else
                dblTemp = (inFreq + 59136) * 0.00625
                freqToStr = FormatNumber(dblTemp, 5)
            End If
        End If

    End Function
    ''' <summary>
    ''' Each nibble holds one decimal digit, so &amp;H25 gives 25. Nibbles above 9 are not rejected.
    ''' </summary>
    Public Function BcdToBin(x As Byte) As Byte
        Dim a As Byte
        a = ((x \ 16) * 10) + (x Mod 16)
        BcdToBin = a
    End Function
    ''' <summary>
    ''' 25 gives &amp;H25 (37). Inputs above 99 do not give valid BCD, and 160 or more overflows the
    ''' Byte and throws.
    ''' </summary>
    Public Function BinToBcd(x As Byte) As Byte
        Dim a As Byte
        a = ((x \ 10) * 16) + (x Mod 10)
        BinToBcd = a
    End Function
    ''' <summary>
    ''' Returns eight digits, most significant bit first, so 5 gives "00000101". Values of 256 or
    ''' more give "11111111" and negatives give "00000000".
    ''' </summary>
    Public Function cBIN(iC As Integer) As String
        'Conversion to binary
        Dim iVal As Byte
        Dim conT As Long = 256

        cBIN = ""
        For i As Long = 1 To 8
            iVal = 0
            conT = conT / 2
            If iC >= conT Then
                iVal = 1
                iC = iC - conT
            End If
            cBIN = cBIN & CStr(iVal)
        Next
        Return cBIN
    End Function
    Public Function TableFreqStr(Index)
        Dim QCIndex As Byte

        QCIndex = BcdToBin(RadioData.ChanStruct(Index, 1)) - 1
        TableFreqStr = FormatFreq(RadioData.FreqTable(QCIndex))

    End Function

    ''' <summary>
    ''' Uses one decimal fewer than freqToStr: three on VHF, four otherwise.
    ''' </summary>
    Public Function FormatFreq(freq)
        If VHFmodel Then
            FormatFreq = FormatNumber(freq, 3)
        Else
            FormatFreq = FormatNumber(freq, 4)
        End If

    End Function


    Public Sub ConvertData(ByVal RStructure As Byte, ByVal RadioType As Byte)

    End Sub

    Public Function DQCIndexFromCode(ByVal code As Long) As Integer
        Dim a As Integer
        ' Keeps nine bits, which is three octal digits up to 777, so higher bits are dropped
        ' before comparing.
        code = code And &H1FFS
        For a = 1 To UBound(RadioData.QCTable) ' leave the None code alone
            ' The last three characters of the entry are read as octal. A non-octal ending throws, as
            ' no error handler is set here.
            If Convert.ToInt32(Trim(Right(RadioData.QCTable(a), 3)), 8) = code Then
                Return a
            End If
        Next
        MsgBox("DQC code not found in standard list.  Will be set to 'None'!")
        Return 0
    End Function
End Module
