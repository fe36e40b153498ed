''' <summary>
''' Public module-level state for the whole program: radio identity and firmware details, serial and
''' record buffers, calibration tables, flags read from radio memory, and the command strings sent
''' to the radio. Two sets of memory-address constants, Plus_ and HP_, give the same named fields at
''' different locations. The Com_ variables carry matching names, so one set of fields can hold
''' either layout's addresses. The enumerations keep both current and Old_ byte codes. The module
''' constructor builds three lookup tables and stores them in untyped fields.
''' </summary>
Module Globals

    'Enumeration of Modem Baud Rates
    Public Enum Modem_Baud_Rate As Byte
        ''' <summary>
        ''' Current and Old_ codes share the byte range, so 0, 1 and 2 each name two members. A raw
        ''' byte alone doesn't say which scheme it follows, and ToString on such a value may return
        ''' either name. Adding 2 to an Old_ code and wrapping to a byte gives the current code for
        ''' the same rate: Old_BR_19200 255 + 2 = 257, which wraps to 1 = BR_19200; Old_BR_2400 2 +
        ''' 2 = 4 = BR_2400.
        ''' </summary>
        BR_38400 = &H0
        BR_19200 = &H1   'OTA Baud Rate - Synch RX Mode (Modee RX)
        BR_9600 = &H2
        BR_4800 = &H3   'OTA Baud Rate
        BR_2400 = &H4   'OTA Baud Rate
        Old_BR_19200 = 255
        Old_BR_9600 = 0
        Old_BR_4800 = 1
        Old_BR_2400 = 2
    End Enum

    ''' <summary>
    ''' As with the baud rates, the Old_ codes reuse the current values in another order. 0 is
    ''' MODE_FC_NONE now but Old_MODE_XON_XOFF in the old scheme, and 1 is MODE_CTS_RTS now but
    ''' Old_MODE_FC_NONE. Code reading a flow-control byte has to know which scheme produced it.
    ''' </summary>
    Public Enum FlowCntlModes As Byte
        MODE_FC_NONE = 0
        MODE_CTS_RTS = 1
        MODE_XON_XOFF = 2
        Old_MODE_CTS_RTS = 255
        Old_MODE_XON_XOFF = 0
        Old_MODE_FC_NONE = 1
    End Enum

    ''' <summary>
    ''' Values 8 to 10, 12 and 13 have no current name. MODE_600HzModSetup and
    ''' Old_MODE_RALREDOR_2_00 are both 2, while the other Old_ codes sit at 128 and above, clear of
    ''' the current ones.
    ''' </summary>
    Public Enum ModeProtocols As Byte
        MODE_UNASSIGNED = 0
        MODE_VSP = 1
        MODE_600HzModSetup = 2
        MODE_ANALOG = 3
        MODE_1KHZ_TEST = 4
        MODE_SINE_GEN = 5
        MODE_TX_CARRIER = 6
        MODE_TX_VOICE = 7

        MODE_NXDN = 11
        MODE_Analog_wTone = 14
        Old_MODE_RALREDOR_2_00 = 2
        Old_MODE_RX_BER = 128
        Old_MODE_TX_BER = 129
        Old_MODE_NORMAL_SYNC = 130
        Old_MODE_FAST_SYNC_3 = 131
        Old_MODE_TX_CARRIER = 132
        Old_MODE_TONE_GEN = 160
    End Enum

    Public Enum Radio_Model As Byte
        Plus = &H1
    End Enum

    Public NewBoot As Boolean = True
    Public debugBoot As Boolean = False
    Public RadioPresent As Boolean = False
    Public LoadingFormData As Boolean = True
    Public debugEn As Boolean = False
    Public NXDNmodel As Boolean = True
    ''' <summary>
    ''' Wide is 0, so an Integer that was never assigned reads as Wide.
    ''' </summary>
    Public Const Narrow As Integer = 1
    Public Const Wide As Integer = 0
    Public Const BD_PW As String = "PASSWORD_PLACEHOLDER"
    Public LastPW As String
    Public StoredPW As String
    Public fwrev As Single
    Public fwrevSTR As String
    Public Upgradefwrev As String
    Public RadioType As Byte
    ''' <summary>
    ''' The model codes run from 1 to 32 with gaps (8, 10 to 13, 17, 19 and 21 to 31 are unused).
    ''' All of them fit in a Byte, so comparing them with RadioType loses nothing.
    ''' </summary>
    Public Const SST454 As Integer = 1
    Public Const RTX454 As Integer = 2
    Public Const JMX444 As Integer = 3
    Public Const JMX141 As Integer = 4
    Public Const SST444 As Integer = 5
    Public Const SST444D As Integer = 6
    Public Const JMX141D As Integer = 7
    Public Const PBS446D As Integer = 9
    Public Const JMX141X As Integer = 14
    Public Const SST444X As Integer = 15
    Public Const PBS446X As Integer = 16
    Public Const RQX456 As Integer = 18
    Public Const RQX457 As Integer = 20
    Public Const RQT151_451 As Integer = 32

    Public Const SZ_CHANNEL_STRUCT As Integer = 80

    Public MemMapId As Integer
    Public ModelName As String
    Public RadioModel As Byte
    Public VHFmodel As Boolean
    Public ModelDescription As String
    Public Model As String
    ''' <summary>
    ''' VB array declarations give the upper index, so EEModelNum holds 7 bytes (0 to 6) and FreqCh
    ''' below is a 9 by 3 grid.
    ''' </summary>
    Public EEModelNum(6) As Byte
    Public FileName As String
    Public FreqCh(8, 2) As Long
    Public ChanIndex As Integer
    Public OldValue As String
    Public TempRamChan As Byte = 0
    Public TempRamChan2 As Byte = 0
    Public AdjRXFreq As Boolean
    Public FreqToolTipText As String
    Public CustModBAL As Byte
    Public CustDevA As Byte
    Public CustDevN As Byte
    Public CustDevS As Byte
    Public LastChannel As Integer
    Public HighPower As Boolean = True
    Public CD_CAL_LOW As Single
    Public CD_CAL_HI As Single
    ''' <summary>
    ''' Both dialogs are created once, when the module initializes, and then reused. Properties such
    ''' as FileName and InitialDirectory therefore carry over from one use to the next.
    ''' </summary>
    Public OpenFileDialog1 As New OpenFileDialog
    Public SaveFileDialog1 As New SaveFileDialog
    ''' <summary>
    ''' Built once at module initialization from the current user's roaming application-data folder
    ''' plus a fixed subfolder name. The folder is only named here, not created.
    ''' </summary>
    Public MyPath As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\IXVIRIO_PCPS_FIPS"
    ''' <summary>
    ''' PwrTblPot matches the two axes: 6 frequencies (indices 0 to 5) by 14 power levels (0 to 13),
    ''' 84 entries in all.
    ''' </summary>
    Public PwrTblFreq(5) As String
    Public PwrTblPwrLvl(13) As Double
    Public PwrTblPot(5, 13) As Integer
    ''' <summary>
    ''' Each buffer holds 9217 bytes, indices 0 to 9216.
    ''' </summary>
    Public inBuf(9216) As Byte
    Public outBuf(9216) As Byte
    Public EEString As String
    Public address As Integer
    Public BootInProcess As Boolean = False
    Public EndofSRecord As Integer
    Public EndofPLRecord As Integer
    Public alignwarn As Boolean = True
    Public Warnformtxt As String
    Public tcMainIndex As Integer
    Public Key_image(32) As Byte
    Public Keystr As String
    Public CRC32str As String
    ''' <summary>
    ''' 45001 rows of 4 bytes, 180004 bytes in all, allocated at module initialization whether or
    ''' not a record is ever loaded.
    ''' </summary>
    Public Srec_image(45000, 3) As Byte
    Public IniData As types.IniDataStructure
    Public TempIniData As types.IniDataStructure
    Public SourceRadio As types.RadioDataStructure
    Public DestRadio As types.Radio2DataStructure
    Public SourceRadio2 As types.Radio2DataStructure
    Public P_Data As types.Print_Data
    Public KeyData As types.KeyDataStructure
    Public JMX141QcTbl(52) As Byte
    Public SearchResult As Integer
    Public outBufCtr As Integer
    Public MyFileName As String
    Public Echo As String
    Public Echo2 As String
    ''' <summary>
    ''' 257 slots, indices 0 to 256.
    ''' </summary>
    Public AvComPorts(256) As String
    Public comavail As Boolean
    Public CurrComPort As Integer
    Public CurrFingerCode As String
    Public ComSpeed As Integer
    Public iniCfg1 As Byte
    Public iniCfg2 As Byte
    Public Splash As Boolean = True
    Public Reading As Boolean
    Public startup As Boolean = True
    Public ChangesMade As Integer = 0
    Public ProgramWait As Integer = 0
    Public ProgBar1Num As Integer
    Public CompLocation As String
    Public PwrTblFreqIndex As Short
    Public PwrTblPwrLvlIndex As Short
    Public LastFreq As Short
    Public LastPower As Short
    Public tcAlignIndex As Short
    Public EEFlag1_0 As Byte
    Public RNET_Enabled As Boolean
    Public NXDN_Mic_PreAmp_Disable As Boolean
    Public Analog_Mic_PreAmp_Disable As Boolean
    Public CTSPol As Boolean
    Public RXDef_En As Boolean
    Public Audio_PA_En As Boolean
    Public EEFlag1_1 As Byte
    Public TX_PreEmph_En As Boolean
    Public RX_SQ_En As Boolean
    Public CarDetPolOut As Boolean
    Public PTT_Pol As Boolean
    Public TX_Aud_In_Mute_En As Boolean
    Public RX_Aud_Out_Mute_En As Boolean
    Public SyncMethod As Boolean
    Public TestPinMode As Byte
    Public full_restore As Boolean
    Public Restore As Boolean
    Public Init As Boolean = False
    Public TX_TimeOut As UShort
    Public RedLedCntl As UShort
    Public GreenLedCntl As UShort
    Public RadioOnTime As String
    Public Total_TX_Time As String
    Public NumofPTTs As String
    Public MaxTemp As String
    Public MinTemp As String
    Public TimeOver75 As String
    Public TimeOverFBTemp As String
    Public TOT_Act As String
    Public RXSynthOOL As String
    Public TXSynthOOL As String
    Public TimesTurnOn As String
    Public TimesTurnOff As String
    Public SaveDataErrorCheck As String = ""
    Public AlignBandWidth As Integer
    Public NewKeys As Byte = 0
    Public mo As Short
    Public day As Short
    Public year As Short
    Public hour As Short
    Public minute As Short
    Public KeyIndex As Short
    Public MyLength As Integer

    '*****   Radio Commands   *****
    Public Const cmd_Reset As String = "*00" & vbCr
    ''' <summary>
    ''' Every command is an asterisk and a two-digit code. Constants built with vbCr are a complete
    ''' line as they stand. The rest, like this one, carry no terminator of their own.
    ''' </summary>
    Public Const cmd_Wrt_RAM_wRst As String = "*02"
    Public Const cmd_Update_EE As String = "*04" & vbCr
    Public Const cmd_Rd_RAM As String = "*05"
    Public Const cmd_Rd_Firm As String = "*06" & vbCr
    Public Const cmd_Rd_Model As String = "*07" & vbCr
    Public Const cmd_Dmp_EE_Term As String = "*08" & vbCr
    Public Const cmd_Wrt_Freq As String = "*09"
    Public Const cmd_Aux_Out_Lvl As String = "*10"
    Public Const cmd_CD_On As String = "*11"
    Public Const cmd_CD_Off As String = "*12"
    Public Const cmd_KEY_PTT As String = "*13" & vbCr
    Public Const cmd_UN_KEY_PTT As String = "*14" & vbCr
    Public Const cmd_Aux_In_Lvl As String = "*15"
    ''' <summary>
    ''' Code 16 is split into two prefixes by the sign after it, and *58 below is split the same way
    ''' by a trailing word, so these constants are more than the bare code.
    ''' </summary>
    Public Const cmd_Pos_Freq_Trm As String = "*16+"
    Public Const cmd_Neg_Freq_Trm As String = "*16-"
    Public Const cmd_Hi_Power As String = "*17"
    Public Const cmd_Bal As String = "*19"
    Public Const cmd_Dev As String = "*20"
    Public Const cmd_Algn_BAL_Lo As String = "*24"
    Public Const cmd_Algn_BAL_Hi As String = "*26"
    Public Const cmd_Algn_Dev_Lo As String = "*27"
    Public Const cmd_Algn_Dev_Hi As String = "*29"
    Public Const cmd_Set_Red_LED As String = "*41"
    Public Const cmd_Set_Grn_LED As String = "*42"
    Public Const cmd_CD_Hi_Cal_Pnt As String = "*44"
    Public Const cmd_CD_Lo_Cal_Pnt As String = "*45"
    Public Const cmd_Set_Pwr_Pot As String = "*46"
    ''' <summary>
    ''' *48 carries its argument inside the constant: a 0 or 1 follows the code, which makes two
    ''' complete commands.
    ''' </summary>
    Public Const cmd_Set_Norm_SQ As String = "*480" & vbCr
    Public Const cmd_Set_Open_SQ As String = "*481" & vbCr
    Public Const cmd_Set_Backup As String = "*50" & vbCr
    Public Const cmd_Get_Backup As String = "*51" & vbCr
    Public Const cmd_KeyTag As String = "*52"
    Public Const cmd_KeyTX_Encrypt As String = "*54"
    Public Const cmd_KeyLoad As String = "*57k"
    Public Const cmd_ZeroKeyData As String = "*58Zeroizek"
    Public Const cmd_ActivatKeyData As String = "*58Activatek"
    Public Const cmd_DeActivatKeyData As String = "*58DeActivatek"
    Public Const cmd_Set_Freq_Idx As String = "*60"
    Public Const cmd_Set_Pwr_Idx As String = "*61"
    Public Const cmd_Set_Pwr_Freq As String = "*64"
    Public Const cmd_Set_Pwr_Ary_Val As String = "*65"
    Public Const cmd_Wr_Pwr_Val As String = "*68"
    Public Const cmd_Set_Bandwidth_Mode As String = "*70"
    Public Const cms_Set_DateLastProgrammed As String = "*72"
    Public Const cms_Set_ChannelBW As String = "*73"
    Public Const cmd_Bootloader As String = "*77"
    Public Const cmd_Dmp_RadioUsage As String = "*89" & vbCr
    Public Const cmd_Radio_Status As String = "*96" & vbCr
    Public Const cmd_Radio_SoftwareChannel As String = "*99"

    ''' <summary>
    ''' These fields are named after the Plus_ and HP_ constants below. Because the two tables place
    ''' the same field at different addresses, one set of Com_ values can hold either layout.
    ''' </summary>
    Public Com_StROMFlags As Integer
    Public Com_StROMFlags1 As Integer
    Public Com_ROMRedLedCntl As Integer
    Public Com_ROMGreenLedCntl As Integer
    Public Com_EETXTOUT As Integer
    Public Com_EEFREQLOW As Integer
    Public Com_EEFREQHI As Integer
    Public Com_AFREQ1 As Integer
    Public Com_AFREQ2 As Integer
    Public Com_AFREQ3 As Integer

    Public Com_EE_ABAL As Integer
    Public Com_EE_ABAH As Integer
    Public Com_EE_u16AutoDevNHi As Integer
    Public Com_EE_u16AutoDevSLo As Integer
    Public Com_EE_u16AutoDevSHi As Integer
    Public Com_EE_u16AutoDevNLo As Integer
    Public Com_EE_ADEVL As Integer
    Public Com_EE_ADEVH As Integer

    ''' <summary>
    ''' Kept as Strings to match the Plus_ and HP_ model-byte constants, which are four hex digits
    ''' rather than numbers. The trailing comments give the Plus address in hex and decimal.
    ''' </summary>
    Public Com_EEModelBand As String             '= &h1D0E       '7438
    Public Com_EEModelSubBand As String          '= &h1D0F       '7439
    Public Com_EEModelConn As String             '= &h1D10       '7440
    Public Com_EEModelChBw As String             '= &h1D11       '7441
    Public Com_EEModelMaxPwr_Reg As String       '= &h1D12       '7442
    Public Com_EEModelReg As String              '= &h1D13       '7443

    Public Com_EE_SerNumb As Integer

    Public Com_s8aManYr As Integer
    Public Com_s8aManWk As Integer
    Public Com_u8CustomerIDNum As Integer

    Public Com_EEChanStart As Integer
    Public Com_EE_TXFreqTrimOffset As Integer
    Public Com_EE_RXFreqTrimOffset As Integer
    Public Com_EE_ModBalOffset As Integer
    Public Com_EE_DeviationOffset As Integer
    Public Com_EE_AuxInGainOffset As Integer
    Public Com_EE_AuxOutGainOffset As Integer
    Public Com_EE_AfPaGainOffset As Integer
    Public Com_EE_PowLowOffset As Integer
    Public Com_EE_PowHiOffset As Integer
    Public Com_EE_u16DeviationS As Integer
    Public Com_EE_u16DeviationN As Integer
    Public Com_EE_CarDetOffOffset As Integer
    Public Com_EE_CarDetOnOffset As Integer
    Public Com_EE_ChanBandWidthOffset As Integer
    Public Com_EE_s8PassWord As Integer
    ''' <summary>
    ''' These three have no As clause, so each is typed Object and takes whatever is assigned. The
    ''' same holds for CTCSS_DQCvalue, CustonDQCvalue and CustonDQCIndex.
    ''' </summary>
    Public Com_EE_u16aPowerLevels
    Public Com_EE_u8aPowerPotValues
    Public Com_EE_u32PotFrequencys

    Public Com_Ram_u16CommonPwrHigh As Integer
    Public Com_Ram_s16CdLowCal As Integer
    Public Com_Ram_s16CdHiCal As Integer
    Public Com_Ram_u32dop As Integer
    Public Com_Ram_u8protocol As Integer
    Public Com_Ram_modem_baud_rate As Integer
    Public Com_Ram_pgmr_baud_rate As Integer
    Public Com_Ram_ota_baud_rate As Integer
    Public Com_Ram_packet_total_size As Integer
    Public Com_Ram_preamble_size As Integer
    Public Com_Ram_FSW As Integer
    Public Com_Ram_Flow_Control As Integer
    Public Com_Ram_Data_u8rx_gain As Integer
    Public Com_Ram_Data_u8rx_offset As Integer
    Public Com_Ram_RP_ProtocolCfg As Integer
    Public Com_Ram_SUID As Integer
    Public Com_Ram_RXGroupVoice As Integer
    Public Com_Ram_DestID As Integer
    Public Com_Ram_CallType As Integer
    Public Com_Ram_SQ_Type As Integer
    Public Com_Ram_RXRAN As Integer
    Public Com_Ram_TXRAN As Integer
    Public Com_Ram_RXGroupVoice_2 As Integer
    Public Com_Ram_DestID_2 As Integer
    Public Com_Ram_TX_CallType_2 As Integer
    Public Com_Ram_SQ_CallType_2 As Integer
    Public Com_Ram_RXRAN_2 As Integer
    Public Com_Ram_TXRAN_2 As Integer

    ''' <summary>
    ''' There are eight entries here, but the Plus table defines only four of these addresses, while
    ''' HP defines all eight.
    ''' </summary>
    Public Com_st2wayAnalog0_stFlags As Integer
    Public Com_st2wayAnalog1_stFlags As Integer
    Public Com_st2wayAnalog2_stFlags As Integer
    Public Com_st2wayAnalog3_stFlags As Integer

    Public Com_st2wayAnalog4_stFlags As Integer
    Public Com_st2wayAnalog5_stFlags As Integer
    Public Com_st2wayAnalog6_stFlags As Integer
    Public Com_st2wayAnalog7_stFlags As Integer

    Public Com_u16toneLevelAttenuation As Integer     'int
    Public Com_EETXchCypher As Integer
    Public Com_EERXCypher As Integer
    Public Com_EEstHIDEFrate As Integer  ', HIDEF part of v17
    Public Com_EEchTXkeyDLP As Integer
    Public Com_EEchkeyDLP As Integer
    Public Com_EEstCypher As Integer

    Public Com_IfOffset As Integer

    '	JMX141D
    Public Const Plus_EEstCypher As Integer = &H0
    '	JMX141D
    Public Const Plus_EE_CMACkey As Integer = &H1B00       '6912
    Public Const Plus_EETXchCypher As Integer = &H1BA4     '7076
    Public Const Plus_EERXCypher As Integer = &H1BA8       '7080
    ''' <summary>
    ''' In Plus these two key addresses are 16 bytes apart. The HP pair is 32 bytes apart (&amp;H56C
    ''' to &amp;H58C).
    ''' </summary>
    Public Const Plus_EEchTXkeyDLP As Integer = &H1BB0     '7088
    Public Const Plus_EEchkeyDLP As Integer = &H1BC0       '7104
    ''' <summary>
    ''' From the flags through the channel start, each Plus address is exactly &amp;H1CC0 above its
    ''' HP counterpart. For example, &amp;H1CC0 + &amp;H16 (HP_EETXTOUT) = &amp;H1CD6
    ''' (Plus_EETXTOUT), and &amp;H1CC0 + &amp;H88 = &amp;H1D48 for the channel start. The serial
    ''' number follows the same rule: &amp;H1CC0 + &amp;HA = &amp;H1CCA.
    ''' </summary>
    Public Const Plus_StROMFlags As Integer = &H1CC0       '7360
    Public Const Plus_StROMFlags1 As Integer = &H1CC2      '7362
    Public Const Plus_ROMRedLedCntl As Integer = &H1CC4    '7364
    Public Const Plus_ROMGreenLedCntl As Integer = &H1CC6  '7366
    Public Const Plus_IfOffset As Integer = &H1CC8         '7368
    Public Const Plus_SerNumb As Integer = &H1CCA          '7370
    Public Const Plus_EETXTOUT As Integer = &H1CD6         '7382
    Public Const Plus_EEFREQLOW As Integer = &H1CD8        '7384
    Public Const Plus_EEFREQHI As Integer = &H1CDC         '7388
    ''' <summary>
    ''' The three AFREQ fields are 3 bytes apart in both layouts: &amp;H1CEC, &amp;H1CEF, &amp;H1CF2
    ''' here and &amp;H2C, &amp;H2F, &amp;H32 in HP. AFREQ1_ to AFREQ3_ in the XP block follow the
    ''' same step.
    ''' </summary>
    Public Const Plus_AFREQ1 As Integer = &H1CEC           '7404
    Public Const Plus_AFREQ2 As Integer = &H1CEF           '7407
    Public Const Plus_AFREQ3 As Integer = &H1CF2           '7410
    Public Const Plus_EE_ABAL As Integer = &H1CF6          '7414
    Public Const Plus_EE_ABAH As Integer = &H1CF8          '7416
    Public Const Plus_EE_u16AutoDevNLo As Integer = &H1CFA '7418
    Public Const Plus_EE_u16AutoDevNHi As Integer = &H1CFC '7420
    Public Const Plus_EE_u16AutoDevSLo As Integer = &H1CFE '7422
    Public Const Plus_EE_u16AutoDevSHi As Integer = &H1D00 '7424
    Public Const Plus_EE_ADEVL As Integer = &H1D02         '7426
    Public Const Plus_EE_ADEVH As Integer = &H1D04         '7428

    ''' <summary>
    ''' The six model bytes are one byte apart, &amp;H1D0E to &amp;H1D13. Read as hex, each is its
    ''' HP string plus the same &amp;H1CC0: &amp;H004E + &amp;H1CC0 = &amp;H1D0E.
    ''' </summary>
    Public Const Plus_EEModelBand As String = "1D0E"       '7438
    Public Const Plus_EEModelSubBand As String = "1D0F"    '7439
    Public Const Plus_EEModelConn As String = "1D10"       '7440
    Public Const Plus_EEModelChBw As String = "1D11"       '7441
    Public Const Plus_EEModelMaxPwr_Reg As String = "1D12" '7442
    Public Const Plus_EEModelReg As String = "1D13"        '7443

    Public Const Plus_s8aManYr As Integer = &H1D1C         '7452
    Public Const Plus_s8aManWk As Integer = &H1D1E         '7454
    Public Const Plus_u8CustomerIDNum As Integer = &H1D20  '7456

    Public Const Plus_EEChanStart As Integer = &H1D48              '7496
    ''' <summary>
    ''' These small values are offsets, not addresses, and the Plus and HP tables give identical
    ''' offsets. The carrier-detect pair is ordered On (&amp;H4A) before Off (&amp;H4C), although
    ''' Off is declared first.
    ''' </summary>
    Public Const Plus_EE_TXFreqTrimOffset As Integer = &H30
    Public Const Plus_EE_RXFreqTrimOffset As Integer = &H32
    Public Const Plus_EE_ModBalOffset As Integer = &H34
    Public Const Plus_EE_DeviationOffset As Integer = &H36
    Public Const Plus_EE_AuxInGainOffset As Integer = &H38
    Public Const Plus_EE_AuxOutGainOffset As Integer = &H3C
    Public Const Plus_EE_AfPaGainOffset As Integer = &H40
    Public Const Plus_EE_PowLowOffset As Integer = &H42
    Public Const Plus_EE_PowHiOffset As Integer = &H44
    Public Const Plus_EE_u16DeviationS As Integer = &H46
    Public Const Plus_EE_u16DeviationN As Integer = &H48
    Public Const Plus_EE_CarDetOffOffset As Integer = &H4C
    Public Const Plus_EE_CarDetOnOffset As Integer = &H4A
    Public Const Plus_EE_ChanBandWidthOffset As Integer = &H4E

    ''' <summary>
    ''' From here the shift from HP changes. The password sits &amp;H1B80 higher (&amp;H308 +
    ''' &amp;H1B80 = &amp;H1E88). The power tables sit &amp;H1A98 higher, e.g. &amp;H414 +
    ''' &amp;H1A98 = &amp;H1EAC for the pot values.
    ''' </summary>
    Public Const Plus_EE_s8PassWord As Integer = &H1E88           '7816
    Public Const Plus_EE_u16aPowerLevels As Integer = &H1E92      '7826
    Public Const Plus_EE_u8aPowerPotValues As Integer = &H1EAC    '7852
    Public Const Plus_EE_u32PotFrequencys As Integer = &H1EF0     '7920


    Public Const Plus_Ram_u16StmonPwrLow As Integer = &H1F04      '7940 - oem power level
    Public Const Plus_Ram_u16StmonPwrHigh As Integer = &H1F06     '7942 - hi power level

    ''' <summary>
    ''' The &amp;H1A98 shift continues through Plus_Ram_modem_baud_rate (&amp;H49D + &amp;H1A98 =
    ''' &amp;H1F35). Plus has no pgmr_baud_rate, ota_baud_rate, packet, preamble or FSW fields, so
    ''' from Flow_Control on the two tables no longer line up: Plus &amp;H1F36 against HP &amp;H4AD.
    ''' </summary>
    Public Const Plus_Ram_s16CdLowCal As Integer = &H1F28
    Public Const Plus_Ram_s16CdHiCal As Integer = &H1F2C
    Public Const Plus_Ram_u32dop As Integer = &H1F30
    Public Const Plus_Ram_u8protocol As Integer = &H1F34
    Public Const Plus_Ram_modem_baud_rate As Integer = &H1F35
    Public Const Plus_Ram_Flow_Control As Integer = &H1F36
    Public Const Plus_Ram_Data_u8rx_gain As Integer = &H1F37
    Public Const Plus_Ram_Data_u8rx_offset As Integer = &H1F38
    Public Const Plus_Ram_SUID As Integer = &H1F3A
    Public Const Plus_Ram_RXGroupVoice As Integer = &H1F3C
    Public Const Plus_Ram_DestID As Integer = &H1F3E
    Public Const Plus_Ram_CallType As Integer = &H1F40
    Public Const Plus_Ram_SQ_Type As Integer = &H1F41
    Public Const Plus_Ram_RXRAN As Integer = &H1F42
    Public Const Plus_Ram_TXRAN As Integer = &H1F43

    ''' <summary>
    ''' In both tables the analog flag blocks are 8 bytes apart. Plus has four of them and HP eight,
    ''' and in each table the tone attenuation address lies 2 bytes past the last block's address.
    ''' </summary>
    Public Const Plus_st2wayAnalog0_stFlags As Integer = &H1F62   '8034
    Public Const Plus_st2wayAnalog1_stFlags As Integer = &H1F6A   '8042
    Public Const Plus_st2wayAnalog2_stFlags As Integer = &H1F72   '8050
    Public Const Plus_st2wayAnalog3_stFlags As Integer = &H1F7A   '8058
    Public Const Plus_u16toneLevelAttenuation As Integer = &H1F7C '	int

    ''' <summary>
    ''' HP addresses start at 0, so each one equals its position inside that memory image. The flag
    ''' and LED words are 2 bytes apart.
    ''' </summary>
    Public Const HP_StROMFlags As Integer = &H0
    Public Const HP_StROMFlags1 As Integer = &H2
    Public Const HP_ROMRedLedCntl As Integer = &H4
    Public Const HP_ROMGreenLedCntl As Integer = &H6
    Public Const HP_EE_PCBSerNum As Integer = &HA
    Public Const HP_EETXTOUT As Integer = &H16
    Public Const HP_EEFREQLOW As Integer = &H18
    Public Const HP_EEFREQHI As Integer = &H1C
    Public Const HP_AFREQ1 As Integer = &H2C
    Public Const HP_AFREQ2 As Integer = &H2F
    Public Const HP_AFREQ3 As Integer = &H32
    Public Const HP_EE_ABAL As Integer = &H36
    Public Const HP_EE_ABAH As Integer = &H38
    Public Const HP_EE_u16AutoDevNLo As Integer = &H3A
    Public Const HP_EE_u16AutoDevNHi As Integer = &H3C
    Public Const HP_EE_u16AutoDevSLo As Integer = &H3E
    Public Const HP_EE_u16AutoDevSHi As Integer = &H40
    Public Const HP_EE_ADEVL As Integer = &H42
    Public Const HP_EE_ADEVH As Integer = &H44

    Public Const HP_EEModelBand As String = "004E"
    Public Const HP_EEModelSubBand As String = "004F"
    Public Const HP_EEModelConn As String = "0050"
    Public Const HP_EEModelChBw As String = "0051"
    Public Const HP_EEModelMaxPwr_Reg As String = "0052"
    Public Const HP_EEModelReg As String = "0053"

    Public Const HP_s8aManYr As Integer = &H5C
    Public Const HP_s8aManWk As Integer = &H5E
    Public Const HP_u8CustomerIDNum As Integer = &H60

    Public Const HP_EEChanStart As Integer = &H88
    Public Const HP_EE_TXFreqTrimOffset As Integer = &H30
    Public Const HP_EE_RXFreqTrimOffset As Integer = &H32
    Public Const HP_EE_ModBalOffset As Integer = &H34
    Public Const HP_EE_DeviationOffset As Integer = &H36
    Public Const HP_EE_AuxInGainOffset As Integer = &H38
    Public Const HP_EE_AuxOutGainOffset As Integer = &H3C
    Public Const HP_EE_AfPaGainOffset As Integer = &H40
    Public Const HP_EE_PowLowOffset As Integer = &H42
    Public Const HP_EE_PowHiOffset As Integer = &H44
    Public Const HP_EE_u16DeviationS As Integer = &H46
    Public Const HP_EE_u16DeviationN As Integer = &H48
    Public Const HP_EE_CarDetOffOffset As Integer = &H4C
    Public Const HP_EE_CarDetOnOffset As Integer = &H4A
    Public Const HP_EE_ChanBandWidthOffset As Integer = &H4E

    Public Const HP_EE_s8PassWord As Integer = &H308
    Public Const HP_EE_u16aPowerLevels As Integer = &H3FA
    Public Const HP_EE_u8aPowerPotValues As Integer = &H414
    Public Const HP_EE_u32PotFrequencys As Integer = &H458

    Public Const HP_Ram_u16CommonPwrLow As Integer = &H46C
    Public Const HP_Ram_u16CommonPwrHigh As Integer = &H46E

    Public Const HP_Ram_s16CdLowCal As Integer = &H490
    Public Const HP_Ram_s16CdHiCal As Integer = &H494
    Public Const HP_Ram_u32dop As Integer = &H498
    Public Const HP_Ram_u8protocol As Integer = &H49C
    Public Const HP_Ram_modem_baud_rate As Integer = &H49D
    Public Const HP_Ram_pgmr_baud_rate As Integer = &H49E
    Public Const HP_Ram_ota_baud_rate As Integer = &H49F
    Public Const HP_Ram_packet_total_size As Integer = &H4A0
    Public Const HP_Ram_preamble_size As Integer = &H4A1
    Public Const HP_Ram_FSW As Integer = &H4A2        '&H4A2 1186 up to &H4B7
    Public Const HP_Ram_Flow_Control As Integer = &H4AD
    Public Const HP_Ram_Data_u8rx_gain As Integer = &H4AE
    Public Const HP_Ram_Data_u8rx_offset As Integer = &H4AF

    Public Const HP_Ram_RP_ProtocolCfg As Integer = &H4C6      '1222
    Public Const HP_Ram_SUID As Integer = &H4CC                '1228
    Public Const HP_Ram_RXGroupVoice As Integer = &H4CE        '1230
    Public Const HP_Ram_DestID As Integer = &H4D0              '1232
    Public Const HP_Ram_TX_CallType As Integer = &H4D2         '1234
    Public Const HP_Ram_SQ_CallType As Integer = &H4D3         '1235
    Public Const HP_Ram_RXRAN As Integer = &H4D4               '1236
    Public Const HP_Ram_TXRAN As Integer = &H4D5               '1237
    ''' <summary>
    ''' The _2 fields repeat the first group's layout 8 bytes higher: &amp;H4CE + 8 = &amp;H4D6 for
    ''' RXGroupVoice_2, and &amp;H4D2 + 8 = &amp;H4DA for TX_CallType_2.
    ''' </summary>
    Public Const HP_Ram_RXGroupVoice_2 As Integer = &H4D6      '1238
    Public Const HP_Ram_DestID_2 As Integer = &H4D8            '1240
    Public Const HP_Ram_TX_CallType_2 As Integer = &H4DA       '1242
    Public Const HP_Ram_SQ_CallType_2 As Integer = &H4DB       '1243
    Public Const HP_Ram_RXRAN_2 As Integer = &H4DC             '1244
    Public Const HP_Ram_TXRAN_2 As Integer = &H4DD             '1245


    Public Const HP_st2wayAnalog0_stFlags As Integer = &H514
    Public Const HP_st2wayAnalog1_stFlags As Integer = &H51C
    Public Const HP_st2wayAnalog2_stFlags As Integer = &H524
    Public Const HP_st2wayAnalog3_stFlags As Integer = &H52C
    Public Const HP_st2wayAnalog4_stFlags As Integer = &H534
    Public Const HP_st2wayAnalog5_stFlags As Integer = &H53C
    Public Const HP_st2wayAnalog6_stFlags As Integer = &H544
    Public Const HP_st2wayAnalog7_stFlags As Integer = &H54C
    Public Const HP_u16toneLevelAttenuation As Integer = &H54E

    Public Const HP_EETXchCypher As Integer = &H554
    Public Const HP_EERXCypher As Integer = &H55C
    Public Const HP_EEstHIDEFrate As Integer = &H564
    Public Const HP_EEchTXkeyDLP As Integer = &H56C
    Public Const HP_EEchkeyDLP As Integer = &H58C
    Public Const HP_EEstCypher As Integer = &H68C

    ''' <summary>
    ''' Both layouts give the same size, &amp;H68C (1676). END_OF_DATA and HP_EEstCypher have this
    ''' value too.
    ''' </summary>
    Public Const HP_sizeof_uFactory0 As Integer = &H68C        '1676
    Public Const Plus_sizeof_uFactory0 As Integer = &H68C      '1676

    Public Read_Keys As Boolean = False

#Region " Globals for OEM DVR "
    Public CTCSS_DQCvalue
    Public CustonDQCvalue
    Public CustonDQCIndex
#End Region

#Region " Globals for XP "

    ''' <summary>
    ''' The flag indices run 0, 1, 2, then jump to 17 for EEFLAG5. No EEFLAG4 is defined.
    ''' </summary>
    Public Const EEFLAG1 As Integer = 0
    Public Const EEFLAG2 As Integer = 1
    Public Const EEFLAG3 As Integer = 2
    Public Const EEFLAG5 As Integer = 17

    Public Const AFREQ1_ As Integer = &H13          '19		NOT OFFSET = just the byte # following the global data array version
    Public Const AFREQ2_ As Integer = &H16          '22
    Public Const AFREQ3_ As Integer = &H19          '25

    Public Const EE_ABAL_ As Integer = &H1C         '28 - 29
    Public Const EE_ADEV_ As Integer = &H1F         '31 - 40
    Public Const SNUM As Integer = &H27             '39 - 51
    ''' <summary>
    ''' TxFreqArray, RxFreqArray and EE_TXFrequencyTrim_ are each &amp;H48 (72) bytes apart:
    ''' &amp;H56 + &amp;H48 = &amp;H9E, and &amp;H9E + &amp;H48 = &amp;HE6. From the trims on,
    ''' fields step by 8 bytes, except for 16-byte gaps before EE_TXGain (&amp;HFE to &amp;H10E) and
    ''' after EETXTOUTArray (&amp;H146 to &amp;H156).
    ''' </summary>
    Public Const TxFreqArray As Integer = &H56      '86
    Public Const RxFreqArray As Integer = &H9E      '158
    Public Const EE_TXFrequencyTrim_ As Integer = &HE6
    Public Const EE_RXFrequencyTrim_ As Integer = &HEE
    Public Const EE_ModBalTrim_ As Integer = &HF6
    Public Const EE_Deviation_ As Integer = &HFE
    Public Const EE_TXGain As Integer = &H10E
    Public Const EE_RXGain As Integer = &H116
    Public Const EE_AudioPAGain As Integer = &H11E
    Public Const EE_HiPower As Integer = &H126        'TC-Pwr-Low Step-1 value = 16-bit value
    Public Const EE_LowPower As Integer = &H12E      'TC-Pwr-Hi Step -0 value = 16-bit value
    Public Const EE_LowSqSet As Integer = &H136        'SQ/TH values, call setLowHighSq()
    Public Const EE_UpSqSet As Integer = &H13E
    Public Const EETXTOUTArray As Integer = &H146      '326
    Public Const EEMODE1 As Integer = &H156          '342
    Public Const EEMODE3 As Integer = &H15A          '346
    Public Const EEMODE5 As Integer = &H15C          '348
    Public Const EETIMOUT1 As Integer = &H15D        '349

    '	Common Data Protocols Between AM/FM
    Public Const RP_SYSTEM_ID As Integer = &H15E     ' 350
    Public Const RP_GROUP_ID As Integer = &H15F      '351
    Public Const RP_UNIT_ID As Integer = &H160       '352
    Public Const RP_SUBUNIT_ID As Integer = &H161    '353
    '	Analog Protocols
    Public Const RP_DD_SYSTEM_ID As Integer = &H164  '356
    Public Const RP_DD_GROUP_ID As Integer = &H165   '357
    Public Const RP_DD_UNIT_ID As Integer = &H166    '358
    Public Const RP_DD_SUBUNIT_ID As Integer = &H167 '359

    Public Const DCARRIER As Integer = &H170     '368
    '	Common Data Protocols Between AM/FM
    Public Const RP_RETRY_LIMIT As Integer = &H175   '373
    Public Const RP_MODE As Integer = &H177          '375
    Public Const RP_TIMOUT As Integer = &H178        '376
    Public Const RP_SYSTEM_MASK As Integer = &H179   '377
    Public Const RP_GROUP_MASK As Integer = &H17A    '378
    Public Const RP_UNIT_MASK As Integer = &H17B     '379
    Public Const RP_SUBUNIT_MASK As Integer = &H17C  '380

    Public Const BAUD_RATE As Integer = &H17D        ' 381

    ''' <summary>
    ''' In a Module, Sub New is shared and runs once, before the module's fields are first accessed.
    ''' So the three tables exist whenever CTCSS_DQCvalue, CustonDQCvalue or CustonDQCIndex is read.
    ''' Each local array goes into an Object field, so readers get an Integer array through late
    ''' binding.
    ''' </summary>
    Sub New()
        'set index values to be used for comparing what changes are different between T.C. and OEM calibration word arrays.
        Dim a(155) As Integer
        'NOTE" index values is subtracted by one to make 0 as the starting index value as it used for file reading and copy functions.
        a(0) = 0
        ' a(1) to a(39) hold 201 to 239 in order. 240 is skipped, so a(40) holds 241. a(44) is 0,
        ' between 244 and 245.
        a(1) = 201  '&HC9
        a(2) = 202  '&HCA
        a(3) = 203  '&HCB
        a(4) = 204  '&HCC
        a(5) = 205  '&HCD
        a(6) = 206  '&HCE
        a(7) = 207  '&HCF
        a(8) = 208  '&HD0
        a(9) = 209  '&HD1
        a(10) = 210  '&HD2
        a(11) = 211  '&HD3
        a(12) = 212  '&HD4
        a(13) = 213  '&HD5
        a(14) = 214  '&HD6
        a(15) = 215  '&HD7
        a(16) = 216  '&HD8
        a(17) = 217  '&HD9
        a(18) = 218  '&HDA
        a(19) = 219  '&HDB
        a(20) = 220  '&HDC
        a(21) = 221  '&HDD
        a(22) = 222  '&HDE
        a(23) = 223  '&HDF
        a(24) = 224  '&HE0
        a(25) = 225  '&HE1
        a(26) = 226  '&HE2
        a(27) = 227  '&HE3
        a(28) = 228  '&HE4
        a(29) = 229  '&HE5
        a(30) = 230  '&HE6
        a(31) = 231  '&HE7
        a(32) = 232  '&HE8
        a(33) = 233  '&HE9
        a(34) = 234  '&HEA
        a(35) = 235  '&HEB
        a(36) = 236  '&HEC
        a(37) = 237  '&HED
        a(38) = 238  '&HEE
        a(39) = 239  '&HEF
        a(40) = 241  '&HF1
        a(41) = 242  '&HF2
        a(42) = 243  '&HF3
        a(43) = 244  '&HF4
        a(44) = 0
        a(45) = 245  '&HF5
        a(46) = 246  '&HF6
        a(47) = 247  '&HF7
        a(48) = 248  '&HF8
        a(49) = 249  '&HF9
        a(50) = 250  '&HFA
        a(51) = 251  '&HFB
        ' From here two ascending runs are interleaved. One counts 1 to 83, from a(52) = 1 to
        ' a(155) = 83. The other counts 1 to 20, from a(61) = 1 to a(144) = 20. a(57) is 0 and
        ' belongs to neither run.
        a(52) = 1
        a(53) = 2
        a(54) = 3
        a(55) = 4
        a(56) = 5
        a(57) = 0
        a(58) = 6
        a(59) = 7
        a(60) = 8
        a(61) = 1
        a(62) = 9
        a(63) = 10
        a(64) = 11
        a(65) = 12
        a(66) = 13
        a(67) = 14
        a(68) = 15
        a(69) = 16
        a(70) = 17
        a(71) = 2
        a(72) = 18
        a(73) = 19
        a(74) = 20
        a(75) = 21
        a(76) = 22
        a(77) = 3
        a(78) = 23
        a(79) = 24
        a(80) = 25
        a(81) = 26
        a(82) = 27
        a(83) = 28
        a(84) = 29
        a(85) = 30
        a(86) = 4
        a(87) = 31
        a(88) = 5
        a(89) = 32
        a(90) = 33
        a(91) = 34
        a(92) = 35
        a(93) = 6
        a(94) = 36
        a(95) = 7
        a(96) = 8
        a(97) = 37
        a(98) = 38
        a(99) = 39
        a(100) = 9
        a(101) = 40
        a(102) = 10
        a(103) = 41
        a(104) = 42
        a(105) = 43
        a(106) = 11
        a(107) = 44
        a(108) = 12
        a(109) = 45
        a(110) = 46
        a(111) = 47
        a(112) = 13
        a(113) = 48
        a(114) = 49
        a(115) = 50
        a(116) = 51
        a(117) = 52
        a(118) = 53
        a(119) = 54
        a(120) = 55
        a(121) = 56
        a(122) = 57
        a(123) = 14
        a(124) = 15
        a(125) = 16
        a(126) = 17
        a(127) = 18
        a(128) = 58
        a(129) = 59
        a(130) = 60
        a(131) = 61
        a(132) = 62
        a(133) = 63
        a(134) = 19
        a(135) = 64
        a(136) = 65
        a(137) = 66
        a(138) = 67
        a(139) = 68
        a(140) = 69
        a(141) = 70
        a(142) = 71
        a(143) = 72
        a(144) = 20
        a(145) = 73
        a(146) = 74
        a(147) = 75
        a(148) = 76
        a(149) = 77
        a(150) = 78
        a(151) = 79
        a(152) = 80
        a(153) = 81
        a(154) = 82
        a(155) = 83
        CTCSS_DQCvalue = a
        'set index values to customized DQC words file
        Dim z(20) As Integer
        ' 21 ascending values, 36 to 645, indices 0 to 20. The trailing hex comments repeat each
        ' value.
        z(0) = 36
        z(1) = 53  '&H35
        z(2) = 122  '&H7A
        z(3) = 145  '&H91
        z(4) = 212  '&HD4
        z(5) = 225  '&HE1
        z(6) = 246  '&HF6
        z(7) = 252        '&HFC
        z(8) = 255      '&HFF
        z(9) = 266    '&H10A
        z(10) = 274      '&H112
        z(11) = 325       '&H145
        z(12) = 332  '&H14C
        z(13) = 356    '&H164
        z(14) = 446      '&H1BE
        z(15) = 452      '&H1C4
        z(16) = 454  '&H1C6
        z(17) = 455  '&H1C7
        z(18) = 462  '&H1CE
        z(19) = 523 '&H20B
        z(20) = 645 '&H285
        CustonDQCvalue = z

        Dim y(20) As Integer
        ' Also 21 ascending values, 57 to 144, the same length as CustonDQCvalue. y(4) is written
        ' as TxFreqArray, which is &H56 = 86 and keeps the order between 77 and 88.
        y(0) = 57
        y(1) = 61
        y(2) = 71  '&H47
        y(3) = 77  '&H4D
        y(4) = TxFreqArray  '&H56
        y(5) = 88  '&H58
        y(6) = 93  '&H5D
        y(7) = 95  '&H5F
        y(8) = 96  '&H60
        y(9) = 100  '&H64
        y(10) = 102  '&H66
        y(11) = 106  '&H6A
        y(12) = 108  '&H6C
        y(13) = 112  '&H70
        y(14) = 123    '&H7B
        y(15) = 124 '&H7C
        y(16) = 125 '&H7D
        y(17) = 126 '&H7E
        y(18) = 127 '&H7F
        y(19) = 134 '&H86
        y(20) = 144 '&H90
        CustonDQCIndex = y
    End Sub
#End Region

    ''' <summary>
    ''' END_OF_DATA equals the &amp;H68C layout size, so START_OF_DATA to END_OF_DATA spans 1676
    ''' bytes. inbuffer below holds 561 bytes, indices 0 to 560.
    ''' </summary>
    Public Const END_OF_DATA As Integer = &H68C    '1676
    Public Const START_OF_DATA As Integer = 0     '0
    Public inbuffer(560) As Byte


    ''' <summary>
    ''' The digit 0 is absent, so only 1 to 9 are in the set.
    ''' </summary>
    Public Const Tonestr As String = "123456789"   'valid CTCSS tone numbers

    Public Const IDstr As String = "0123456789"     'valid DTMF IDcodes
    Public Const IDstr2 As String = "0123456789."   'valid Custom DTMF IDcodes
    Public Const IDstr3 As String = "0123456789-"   'valid H&T PTT Timer
    Public Const IDstr4 As String = "0123456789.-"  'valid Radio Alias

    ''' <summary>
    ''' Each character's index equals its digit value, e.g. C is at index 12 = &amp;HC. Only
    ''' upper-case letters are included, so a lower-case c is not found.
    ''' </summary>
    Public Const HEXstr As String = "0123456789ABCDEF" 'valid Hex numbers


    Public AFreqHigh As Long
    Public AFreqLow As Long
    Public AFreqMid As Long
    Public Password As String

    '*****   Various Constants   *****
    Public Const TX As Integer = -1
    ''' <summary>
    ''' TX = -1 and RX = 0 match the Integer values VB gives True and False, so CInt(True) equals
    ''' TX. Likewise VHF_BAND is 0, so an Integer that was never assigned reads as VHF.
    ''' </summary>
    Public Const RX As Integer = 0
    Public Const UHF_BAND As Integer = 1
    Public Const VHF_BAND As Integer = 0
    Public Const NTABS As Integer = 14
    Public Const NTABS2 As Integer = 32
    Public Const NTABS3 As Integer = 25
    Public Const NTABS4 As Integer = 55

    Public FileCancel As Boolean

End Module
