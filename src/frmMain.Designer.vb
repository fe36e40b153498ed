Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.tcMain = New System.Windows.Forms.TabControl
        Me.tpFrequency = New System.Windows.Forms.TabPage
        Me.tlpFrequency_1 = New System.Windows.Forms.TableLayoutPanel
        Me.flpBandwidthCH4 = New System.Windows.Forms.FlowLayoutPanel
        Me.rbNXDNbwSCH4 = New System.Windows.Forms.RadioButton
        Me.rbNXDNbwNCH4 = New System.Windows.Forms.RadioButton
        Me.rbANALOGCH4 = New System.Windows.Forms.RadioButton
        Me.flpBandwidthCH1 = New System.Windows.Forms.FlowLayoutPanel
        Me.rbNXDNbwSCH1 = New System.Windows.Forms.RadioButton
        Me.rbNXDNbwNCH1 = New System.Windows.Forms.RadioButton
        Me.rbANALOGCH1 = New System.Windows.Forms.RadioButton
        Me.flpBandwidthCH3 = New System.Windows.Forms.FlowLayoutPanel
        Me.rbNXDNbwSCH3 = New System.Windows.Forms.RadioButton
        Me.rbNXDNbwNCH3 = New System.Windows.Forms.RadioButton
        Me.rbANALOGCH3 = New System.Windows.Forms.RadioButton
        Me.flpBandwidthCH2 = New System.Windows.Forms.FlowLayoutPanel
        Me.rbNXDNbwSCH2 = New System.Windows.Forms.RadioButton
        Me.rbNXDNbwNCH2 = New System.Windows.Forms.RadioButton
        Me.rbANALOGCH2 = New System.Windows.Forms.RadioButton
        Me.lblBandwidth = New System.Windows.Forms.Label
        Me.lblFreqChan = New System.Windows.Forms.Label
        Me.lblFreqChanNumb_1 = New System.Windows.Forms.Label
        Me.lblFreqChanNumb_2 = New System.Windows.Forms.Label
        Me.lblFreqChanNumb_3 = New System.Windows.Forms.Label
        Me.lblFreqChanNumb_4 = New System.Windows.Forms.Label
        Me.lblRX_Freq = New System.Windows.Forms.Label
        Me.rtbRXFreq_1 = New System.Windows.Forms.RichTextBox
        Me.rtbRXFreq_2 = New System.Windows.Forms.RichTextBox
        Me.rtbRXFreq_3 = New System.Windows.Forms.RichTextBox
        Me.rtbRXFreq_4 = New System.Windows.Forms.RichTextBox
        Me.lblTX_Freq = New System.Windows.Forms.Label
        Me.rtbTXFreq_1 = New System.Windows.Forms.RichTextBox
        Me.rtbTXFreq_2 = New System.Windows.Forms.RichTextBox
        Me.rtbTXFreq_3 = New System.Windows.Forms.RichTextBox
        Me.rtbTXFreq_4 = New System.Windows.Forms.RichTextBox
        Me.tpGeneral = New System.Windows.Forms.TabPage
        Me.gbUartRate = New System.Windows.Forms.GroupBox
        Me.rbUart2400 = New System.Windows.Forms.RadioButton
        Me.rbUart4800 = New System.Windows.Forms.RadioButton
        Me.rbUart9600 = New System.Windows.Forms.RadioButton
        Me.rbUart19200 = New System.Windows.Forms.RadioButton
        Me.rbUart38400 = New System.Windows.Forms.RadioButton
        Me.rtbCustID = New System.Windows.Forms.RichTextBox
        Me.LblCustomerID = New System.Windows.Forms.Label
        Me.tlpPower1 = New System.Windows.Forms.TableLayoutPanel
        Me.Label51 = New System.Windows.Forms.Label
        Me.chkBCLTxInhibitCH3 = New System.Windows.Forms.CheckBox
        Me.chkBCLTxInhibitCH4 = New System.Windows.Forms.CheckBox
        Me.Label18 = New System.Windows.Forms.Label
        Me.lblPerChVal1 = New System.Windows.Forms.Label
        Me.rtbPWRHCh2 = New System.Windows.Forms.RichTextBox
        Me.chkBCLTxInhibitCH2 = New System.Windows.Forms.CheckBox
        Me.lblPerChVal = New System.Windows.Forms.Label
        Me.chkBCLTxInhibitCH1 = New System.Windows.Forms.CheckBox
        Me.lblBCLTxInhibit = New System.Windows.Forms.Label
        Me.Label24 = New System.Windows.Forms.Label
        Me.rtbPWRHCh1 = New System.Windows.Forms.RichTextBox
        Me.rtbPWRHCh3 = New System.Windows.Forms.RichTextBox
        Me.rtbPWRHCh4 = New System.Windows.Forms.RichTextBox
        Me.lblPerChVal2 = New System.Windows.Forms.Label
        Me.gbTXTimeOutTimer = New System.Windows.Forms.GroupBox
        Me.rtbTXTimeOut = New System.Windows.Forms.RichTextBox
        Me.lblTXTimeOut = New System.Windows.Forms.Label
        Me.rbTXTimerOff = New System.Windows.Forms.RadioButton
        Me.rbTXTimerOn = New System.Windows.Forms.RadioButton
        Me.gbCOMNHIPWR = New System.Windows.Forms.GroupBox
        Me.hsCOMNHIPWR = New System.Windows.Forms.HScrollBar
        Me.rtbCOMNHIPWR = New System.Windows.Forms.RichTextBox
        Me.gbTestPin = New System.Windows.Forms.GroupBox
        Me.rbPTT_Pol_Lo = New System.Windows.Forms.RadioButton
        Me.rbPTT_Pol_Hi = New System.Windows.Forms.RadioButton
        Me.gbRedLed = New System.Windows.Forms.GroupBox
        Me.rbTX = New System.Windows.Forms.RadioButton
        Me.rbRdOff = New System.Windows.Forms.RadioButton
        Me.gbGreenLed = New System.Windows.Forms.GroupBox
        Me.rbRXData = New System.Windows.Forms.RadioButton
        Me.rbCarDet = New System.Windows.Forms.RadioButton
        Me.rbPowerOn = New System.Windows.Forms.RadioButton
        Me.rbGrOFF = New System.Windows.Forms.RadioButton
        Me.rbRXSynthLock = New System.Windows.Forms.RadioButton
        Me.tpNXDN = New System.Windows.Forms.TabPage
        Me.tlpNXDNparms_CH2 = New System.Windows.Forms.TableLayoutPanel
        Me.cmbTX_Encrypt_2 = New System.Windows.Forms.ComboBox
        Me.lblNXDNparmsCH_2 = New System.Windows.Forms.Label
        Me.rtbRX_RAN_2 = New System.Windows.Forms.RichTextBox
        Me.rtbRX_Group_2 = New System.Windows.Forms.RichTextBox
        Me.cmbSQType_2 = New System.Windows.Forms.ComboBox
        Me.rtbTX_RAN_2 = New System.Windows.Forms.RichTextBox
        Me.rtbDestID_2 = New System.Windows.Forms.RichTextBox
        Me.cmbTXCallType_2 = New System.Windows.Forms.ComboBox
        Me.rtbGenUnitID = New System.Windows.Forms.RichTextBox
        Me.tlpNXDNparms_CH1 = New System.Windows.Forms.TableLayoutPanel
        Me.cmbTX_Encrypt_1 = New System.Windows.Forms.ComboBox
        Me.lblNXDNparmsCH_1 = New System.Windows.Forms.Label
        Me.rtbRX_RAN_1 = New System.Windows.Forms.RichTextBox
        Me.rtbRX_Group_1 = New System.Windows.Forms.RichTextBox
        Me.cmbSQType_1 = New System.Windows.Forms.ComboBox
        Me.rtbTX_RAN_1 = New System.Windows.Forms.RichTextBox
        Me.rtbDestID_1 = New System.Windows.Forms.RichTextBox
        Me.cmbTXCallType_1 = New System.Windows.Forms.ComboBox
        Me.tlpNXDNparms = New System.Windows.Forms.TableLayoutPanel
        Me.Label5 = New System.Windows.Forms.Label
        Me.lblTXCallType = New System.Windows.Forms.Label
        Me.lblDestID = New System.Windows.Forms.Label
        Me.lblNXDNparmsCH = New System.Windows.Forms.Label
        Me.lblRX_RAN = New System.Windows.Forms.Label
        Me.lblRX_Group = New System.Windows.Forms.Label
        Me.lblSQType = New System.Windows.Forms.Label
        Me.lblTX_RAN = New System.Windows.Forms.Label
        Me.tlpNXDNparms_CH4 = New System.Windows.Forms.TableLayoutPanel
        Me.cmbTX_Encrypt_4 = New System.Windows.Forms.ComboBox
        Me.lblNXDNparmsCH_4 = New System.Windows.Forms.Label
        Me.rtbRX_RAN_4 = New System.Windows.Forms.RichTextBox
        Me.rtbRX_Group_4 = New System.Windows.Forms.RichTextBox
        Me.cmbSQType_4 = New System.Windows.Forms.ComboBox
        Me.rtbTX_RAN_4 = New System.Windows.Forms.RichTextBox
        Me.rtbDestID_4 = New System.Windows.Forms.RichTextBox
        Me.cmbTXCallType_4 = New System.Windows.Forms.ComboBox
        Me.lblGenUnitID = New System.Windows.Forms.Label
        Me.tlpNXDNparms_CH3 = New System.Windows.Forms.TableLayoutPanel
        Me.cmbTX_Encrypt_3 = New System.Windows.Forms.ComboBox
        Me.lblNXDNparmsCH_3 = New System.Windows.Forms.Label
        Me.rtbRX_RAN_3 = New System.Windows.Forms.RichTextBox
        Me.rtbRX_Group_3 = New System.Windows.Forms.RichTextBox
        Me.cmbSQType_3 = New System.Windows.Forms.ComboBox
        Me.rtbTX_RAN_3 = New System.Windows.Forms.RichTextBox
        Me.rtbDestID_3 = New System.Windows.Forms.RichTextBox
        Me.cmbTXCallType_3 = New System.Windows.Forms.ComboBox
        Me.tpEncryption = New System.Windows.Forms.TabPage
        Me.lblKeyTag = New System.Windows.Forms.Label
        Me.lblKeyReceive = New System.Windows.Forms.Label
        Me.rtbKeyTag = New System.Windows.Forms.RichTextBox
        Me.cmdZeroKeyData = New System.Windows.Forms.Button
        Me.dgvKeyData = New System.Windows.Forms.DataGridView
        Me.dgvKeyDataKeyNumb = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvKeyDataKey = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvKeyDataKeyTag = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.dgvcolKeyData = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.cmbKeyReceive = New System.Windows.Forms.ComboBox
        Me.cmdEntKeyData = New System.Windows.Forms.Button
        Me.tpAnalogOpt = New System.Windows.Forms.TabPage
        Me.tlpAnalogparms_CH3 = New System.Windows.Forms.TableLayoutPanel
        Me.chkTx300HzHPF_CH3 = New System.Windows.Forms.CheckBox
        Me.lblAnalogparms_CH3 = New System.Windows.Forms.Label
        Me.chk300HzHPF_CH3 = New System.Windows.Forms.CheckBox
        Me.tlpAnalogparms_CH4 = New System.Windows.Forms.TableLayoutPanel
        Me.lblAnalogparms_CH4 = New System.Windows.Forms.Label
        Me.chk300HzHPF_CH4 = New System.Windows.Forms.CheckBox
        Me.chkTx300HzHPF_CH4 = New System.Windows.Forms.CheckBox
        Me.tlpAnalogparms_CH2 = New System.Windows.Forms.TableLayoutPanel
        Me.chk300HzHPF_CH2 = New System.Windows.Forms.CheckBox
        Me.chkTx300HzHPF_CH2 = New System.Windows.Forms.CheckBox
        Me.lblAnalogparms_CH2 = New System.Windows.Forms.Label
        Me.lblTxClearToTalkEna = New System.Windows.Forms.Label
        Me.chkTxClearToTalkEnaCH2 = New System.Windows.Forms.CheckBox
        Me.chkTxClearToTalkEnaCH1 = New System.Windows.Forms.CheckBox
        Me.tlpAnalogparms_CH1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblAnalogparms_CH1 = New System.Windows.Forms.Label
        Me.chk300HzHPF_CH1 = New System.Windows.Forms.CheckBox
        Me.chkTx300HzHPF_CH1 = New System.Windows.Forms.CheckBox
        Me.chkTxClearToTalkEnaCH3 = New System.Windows.Forms.CheckBox
        Me.chkTxClearToTalkEnaCH4 = New System.Windows.Forms.CheckBox
        Me.TableLayoutPanel12 = New System.Windows.Forms.TableLayoutPanel
        Me.lbl300HzHPF = New System.Windows.Forms.Label
        Me.lblQCDecodePol = New System.Windows.Forms.Label
        Me.lblAnalogparms_CH = New System.Windows.Forms.Label
        Me.tpAudio = New System.Windows.Forms.TabPage
        Me.cmbSelectChan2 = New System.Windows.Forms.ComboBox
        Me.GroupBox14 = New System.Windows.Forms.GroupBox
        Me.cbDisAbleNXDNMicPreAmp = New System.Windows.Forms.CheckBox
        Me.gbTXGN = New System.Windows.Forms.GroupBox
        Me.rbNXDNgain22dB = New System.Windows.Forms.RadioButton
        Me.rbNXDNgain19dB = New System.Windows.Forms.RadioButton
        Me.rbNXDNgain16dB = New System.Windows.Forms.RadioButton
        Me.rbNXDNgain12dB = New System.Windows.Forms.RadioButton
        Me.rbNXDNgain9dB = New System.Windows.Forms.RadioButton
        Me.rbNXDNgain6dB = New System.Windows.Forms.RadioButton
        Me.rbNXDNgain3dB = New System.Windows.Forms.RadioButton
        Me.rbNXDNgain0dB = New System.Windows.Forms.RadioButton
        Me.gbNXDNTX = New System.Windows.Forms.GroupBox
        Me.hsNXDNgain = New System.Windows.Forms.HScrollBar
        Me.rtbNXDNGain = New System.Windows.Forms.RichTextBox
        Me.GroupBox13 = New System.Windows.Forms.GroupBox
        Me.cbDisAbleAnalogMicPreAmp = New System.Windows.Forms.CheckBox
        Me.GroupBox10 = New System.Windows.Forms.GroupBox
        Me.rbAnalog_gain22dB = New System.Windows.Forms.RadioButton
        Me.rbAnalog_gain19dB = New System.Windows.Forms.RadioButton
        Me.rbAnalog_gain16dB = New System.Windows.Forms.RadioButton
        Me.rbAnalog_gain12dB = New System.Windows.Forms.RadioButton
        Me.rbAnalog_gain9dB = New System.Windows.Forms.RadioButton
        Me.rbAnalog_gain6dB = New System.Windows.Forms.RadioButton
        Me.rbAnalog_gain3dB = New System.Windows.Forms.RadioButton
        Me.rbAnalog_gain0dB = New System.Windows.Forms.RadioButton
        Me.gbAnalogTx = New System.Windows.Forms.GroupBox
        Me.hsAnalogGain = New System.Windows.Forms.HScrollBar
        Me.rtbAnalogGain = New System.Windows.Forms.RichTextBox
        Me.gbRXDeEmphasis = New System.Windows.Forms.GroupBox
        Me.rbRXFlat = New System.Windows.Forms.RadioButton
        Me.rbRXDE = New System.Windows.Forms.RadioButton
        Me.gbTXPreEmphasis = New System.Windows.Forms.GroupBox
        Me.rbTXFlat = New System.Windows.Forms.RadioButton
        Me.rbTXPre = New System.Windows.Forms.RadioButton
        Me.gbRXGN = New System.Windows.Forms.GroupBox
        Me.hsRXGN = New System.Windows.Forms.HScrollBar
        Me.rtbRXGN = New System.Windows.Forms.RichTextBox
        Me.gbLoSqSet = New System.Windows.Forms.GroupBox
        Me.hsLoSqSet = New System.Windows.Forms.HScrollBar
        Me.lbLoSq = New System.Windows.Forms.Label
        Me.rtbLoSqSet = New System.Windows.Forms.RichTextBox
        Me.gbCDLogicLvl = New System.Windows.Forms.GroupBox
        Me.rbCarDetLo = New System.Windows.Forms.RadioButton
        Me.rbCarDetHi = New System.Windows.Forms.RadioButton
        Me.gbSQEnabled = New System.Windows.Forms.GroupBox
        Me.rbSQ_En_Off = New System.Windows.Forms.RadioButton
        Me.rbSQ_En_On = New System.Windows.Forms.RadioButton
        Me.gbHiSq = New System.Windows.Forms.GroupBox
        Me.hsHiSq = New System.Windows.Forms.HScrollBar
        Me.lblHiSq = New System.Windows.Forms.Label
        Me.rtbHiSq = New System.Windows.Forms.RichTextBox
        Me.tpAlignment = New System.Windows.Forms.TabPage
        Me.tcAlign = New System.Windows.Forms.TabControl
        Me.tpDevBal = New System.Windows.Forms.TabPage
        Me.pnlDevBal = New System.Windows.Forms.Panel
        Me.tlpDevBal = New System.Windows.Forms.TableLayoutPanel
        Me.rtbMODBALCh4 = New System.Windows.Forms.RichTextBox
        Me.rtbMODBALCh3 = New System.Windows.Forms.RichTextBox
        Me.rtbMODBALCh2 = New System.Windows.Forms.RichTextBox
        Me.rtbMODBALCh1 = New System.Windows.Forms.RichTextBox
        Me.rtbDevSCh4 = New System.Windows.Forms.RichTextBox
        Me.rtbDevACh4 = New System.Windows.Forms.RichTextBox
        Me.rtbDevACh3 = New System.Windows.Forms.RichTextBox
        Me.rtbDevACh2 = New System.Windows.Forms.RichTextBox
        Me.rtbDevACh1 = New System.Windows.Forms.RichTextBox
        Me.rtbDevSCh3 = New System.Windows.Forms.RichTextBox
        Me.rtbDevNCh4 = New System.Windows.Forms.RichTextBox
        Me.rtbDevNCh3 = New System.Windows.Forms.RichTextBox
        Me.rtbDevNCh2 = New System.Windows.Forms.RichTextBox
        Me.rtbDevNCh1 = New System.Windows.Forms.RichTextBox
        Me.Label66 = New System.Windows.Forms.Label
        Me.Label64 = New System.Windows.Forms.Label
        Me.Label62 = New System.Windows.Forms.Label
        Me.rtbDevSCh2 = New System.Windows.Forms.RichTextBox
        Me.rtbDevSCh1 = New System.Windows.Forms.RichTextBox
        Me.Label70 = New System.Windows.Forms.Label
        Me.Label59 = New System.Windows.Forms.Label
        Me.lblDevSCh = New System.Windows.Forms.Label
        Me.Label69 = New System.Windows.Forms.Label
        Me.Label71 = New System.Windows.Forms.Label
        Me.Label68 = New System.Windows.Forms.Label
        Me.gbRXOffset = New System.Windows.Forms.GroupBox
        Me.hsRX_Offset = New System.Windows.Forms.HScrollBar
        Me.rtbRX_Offset = New System.Windows.Forms.RichTextBox
        Me.gbModemProtocol2 = New System.Windows.Forms.GroupBox
        Me.rbNXDN_Prot = New System.Windows.Forms.RadioButton
        Me.rbSINE_GEN = New System.Windows.Forms.RadioButton
        Me.rbLowLatPro = New System.Windows.Forms.RadioButton
        Me.rb600HzModSetup = New System.Windows.Forms.RadioButton
        Me.rbNXDN1031HzMode = New System.Windows.Forms.RadioButton
        Me.rbTXCarrierMode = New System.Windows.Forms.RadioButton
        Me.rbAnalogProt = New System.Windows.Forms.RadioButton
        Me.rbStrProt = New System.Windows.Forms.RadioButton
        Me.gbRXGain = New System.Windows.Forms.GroupBox
        Me.hsRX_Gain = New System.Windows.Forms.HScrollBar
        Me.rtbRX_Gain = New System.Windows.Forms.RichTextBox
        Me.gbAAUBE = New System.Windows.Forms.GroupBox
        Me.gbABALH = New System.Windows.Forms.GroupBox
        Me.hsABALH = New System.Windows.Forms.HScrollBar
        Me.rtbABALH = New System.Windows.Forms.RichTextBox
        Me.gbADEVH = New System.Windows.Forms.GroupBox
        Me.hsADEVH = New System.Windows.Forms.HScrollBar
        Me.rtbADEVH = New System.Windows.Forms.RichTextBox
        Me.gbRXFreq = New System.Windows.Forms.GroupBox
        Me.hsRXFreq = New System.Windows.Forms.HScrollBar
        Me.rtbRXFreq = New System.Windows.Forms.RichTextBox
        Me.gbAALBE = New System.Windows.Forms.GroupBox
        Me.gbADEVL = New System.Windows.Forms.GroupBox
        Me.hsADEVL = New System.Windows.Forms.HScrollBar
        Me.rtbADEVL = New System.Windows.Forms.RichTextBox
        Me.gbABALL = New System.Windows.Forms.GroupBox
        Me.hsABALL = New System.Windows.Forms.HScrollBar
        Me.rtbABALL = New System.Windows.Forms.RichTextBox
        Me.cmbSelectChan = New System.Windows.Forms.ComboBox
        Me.GroupBox8 = New System.Windows.Forms.GroupBox
        Me.hsTXFreq = New System.Windows.Forms.HScrollBar
        Me.rtbTXFreq = New System.Windows.Forms.RichTextBox
        Me.tpPwrTbl = New System.Windows.Forms.TabPage
        Me.txtPwrTblInst = New System.Windows.Forms.TextBox
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.rtbPwrTblPot = New System.Windows.Forms.RichTextBox
        Me.hsPwrTblPot = New System.Windows.Forms.HScrollBar
        Me.dgvPwrPot = New System.Windows.Forms.DataGridView
        Me.Label29 = New System.Windows.Forms.Label
        Me.Label27 = New System.Windows.Forms.Label
        Me.cmbPwrTblPwrLvl = New System.Windows.Forms.ComboBox
        Me.cmbPwrTblFreq = New System.Windows.Forms.ComboBox
        Me.tpRSSI = New System.Windows.Forms.TabPage
        Me.btCD_CAL_HI = New System.Windows.Forms.Button
        Me.btCD_CAL_LOW = New System.Windows.Forms.Button
        Me.rtbRX_AlignFreq = New System.Windows.Forms.RichTextBox
        Me.lblRX_AlignFreq = New System.Windows.Forms.Label
        Me.rtbCDCalibInst = New System.Windows.Forms.RichTextBox
        Me.lblCD_CAL_HI = New System.Windows.Forms.Label
        Me.lblCD_CAL_LOW = New System.Windows.Forms.Label
        Me.rtbCD_CAL_LOW = New System.Windows.Forms.RichTextBox
        Me.rtbCD_CAL_HI = New System.Windows.Forms.RichTextBox
        Me.tpRadioUsg = New System.Windows.Forms.TabPage
        Me.btnReadUsage = New System.Windows.Forms.Button
        Me.lblTimesTurnOff2 = New System.Windows.Forms.Label
        Me.TableLayoutPanel4 = New System.Windows.Forms.TableLayoutPanel
        Me.lblRadioOnTime = New System.Windows.Forms.Label
        Me.lblTXSynthOOL2 = New System.Windows.Forms.Label
        Me.lblRadioOnTime2 = New System.Windows.Forms.Label
        Me.lblRXSynthOOL2 = New System.Windows.Forms.Label
        Me.lblTotal_TX_Time = New System.Windows.Forms.Label
        Me.lblTOT_Act2 = New System.Windows.Forms.Label
        Me.lblTXSynthOOL = New System.Windows.Forms.Label
        Me.lblTimeOverFBTemp2 = New System.Windows.Forms.Label
        Me.lblNumofPTTs = New System.Windows.Forms.Label
        Me.lblTimeOver752 = New System.Windows.Forms.Label
        Me.lblMaxTemp = New System.Windows.Forms.Label
        Me.lblMinTemp2 = New System.Windows.Forms.Label
        Me.lblRXSynthOOL = New System.Windows.Forms.Label
        Me.lblMaxTemp2 = New System.Windows.Forms.Label
        Me.lblMinTemp = New System.Windows.Forms.Label
        Me.lblNumofPTTs2 = New System.Windows.Forms.Label
        Me.lblTimeOver75 = New System.Windows.Forms.Label
        Me.lblTotal_TX_Time2 = New System.Windows.Forms.Label
        Me.lblTOT_Act = New System.Windows.Forms.Label
        Me.lblTimeOverFBTemp = New System.Windows.Forms.Label
        Me.lblTimesTurnOn2 = New System.Windows.Forms.Label
        Me.lblTimesTurnOff = New System.Windows.Forms.Label
        Me.lblTimesTurnOn = New System.Windows.Forms.Label
        Me.tpSummary = New System.Windows.Forms.TabPage
        Me.pnllSumBandFrerq = New System.Windows.Forms.Panel
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.lblSumLowBandEdge = New System.Windows.Forms.Label
        Me.lblSumUpperBandEdge = New System.Windows.Forms.Label
        Me.lblFreqProgLim = New System.Windows.Forms.Label
        Me.lblSumLowBandEdge2 = New System.Windows.Forms.Label
        Me.lblSumUpperBandEdge2 = New System.Windows.Forms.Label
        Me.lblSumBandFrerq = New System.Windows.Forms.Label
        Me.gbSumRadioID = New System.Windows.Forms.GroupBox
        Me.TableLayoutPanel8 = New System.Windows.Forms.TableLayoutPanel
        Me.lblSUM_DateLastProgrammed = New System.Windows.Forms.Label
        Me.lblDateLastProg1 = New System.Windows.Forms.Label
        Me.lblFirmware = New System.Windows.Forms.Label
        Me.lblSUM_CustomerIDNum = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.lblSUM_DOM = New System.Windows.Forms.Label
        Me.lblSN2 = New System.Windows.Forms.Label
        Me.lblModel2 = New System.Windows.Forms.Label
        Me.Label57 = New System.Windows.Forms.Label
        Me.Label85 = New System.Windows.Forms.Label
        Me.lblDOM1 = New System.Windows.Forms.Label
        Me.Label11 = New System.Windows.Forms.Label
        Me.lblICID = New System.Windows.Forms.Label
        Me.lblFCCID = New System.Windows.Forms.Label
        Me.lblICID1 = New System.Windows.Forms.Label
        Me.lblFCCID1 = New System.Windows.Forms.Label
        Me.tpDebug = New System.Windows.Forms.TabPage
        Me.cmdTestCTS = New System.Windows.Forms.Button
        Me.pnlProgAll = New System.Windows.Forms.Panel
        Me.cmdProgAll = New System.Windows.Forms.Button
        Me.Label20 = New System.Windows.Forms.Label
        Me.gbDOM = New System.Windows.Forms.GroupBox
        Me.btnProgDateOfMan = New System.Windows.Forms.Button
        Me.rtbWeek = New System.Windows.Forms.RichTextBox
        Me.lblWeek = New System.Windows.Forms.Label
        Me.lblYear = New System.Windows.Forms.Label
        Me.rtbYear = New System.Windows.Forms.RichTextBox
        Me.btnRecallBackUp = New System.Windows.Forms.Button
        Me.btnSaveBackUp = New System.Windows.Forms.Button
        Me.gbDOP = New System.Windows.Forms.GroupBox
        Me.rtbDOPyear = New System.Windows.Forms.RichTextBox
        Me.lblyear1 = New System.Windows.Forms.Label
        Me.rtbDOPday = New System.Windows.Forms.RichTextBox
        Me.lblDay1 = New System.Windows.Forms.Label
        Me.rtbDOPmo = New System.Windows.Forms.RichTextBox
        Me.lblMo1 = New System.Windows.Forms.Label
        Me.btnSetDOP = New System.Windows.Forms.Button
        Me.cbCCmode = New System.Windows.Forms.CheckBox
        Me.btnTestS19 = New System.Windows.Forms.Button
        Me.GroupBox32 = New System.Windows.Forms.GroupBox
        Me.GroupBox27 = New System.Windows.Forms.GroupBox
        Me.txtAFreqMid = New System.Windows.Forms.TextBox
        Me.lblAFreqMid = New System.Windows.Forms.Label
        Me.txtAFreqHigh = New System.Windows.Forms.TextBox
        Me.txtAFreqLow = New System.Windows.Forms.TextBox
        Me.lblAFreqHigh = New System.Windows.Forms.Label
        Me.lblAFreqLow = New System.Windows.Forms.Label
        Me.GroupBox29 = New System.Windows.Forms.GroupBox
        Me.txtFREQHILIM = New System.Windows.Forms.TextBox
        Me.Label36 = New System.Windows.Forms.Label
        Me.Label37 = New System.Windows.Forms.Label
        Me.txtFREQLOWLIM = New System.Windows.Forms.TextBox
        Me.GroupBox28 = New System.Windows.Forms.GroupBox
        Me.rtbSerNumb = New System.Windows.Forms.RichTextBox
        Me.cmdProgSerNumb = New System.Windows.Forms.Button
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.GroupBox26 = New System.Windows.Forms.GroupBox
        Me.rtbRegulator = New System.Windows.Forms.RichTextBox
        Me.lbl_Regulator = New System.Windows.Forms.Label
        Me.rbReg_Other = New System.Windows.Forms.RadioButton
        Me.rbReg_H = New System.Windows.Forms.RadioButton
        Me.rbReg_L = New System.Windows.Forms.RadioButton
        Me.rbReg_I = New System.Windows.Forms.RadioButton
        Me.rbReg_D = New System.Windows.Forms.RadioButton
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.lbl_Power = New System.Windows.Forms.Label
        Me.rtbPower = New System.Windows.Forms.RichTextBox
        Me.rbPwr_Other = New System.Windows.Forms.RadioButton
        Me.rbPwr_9 = New System.Windows.Forms.RadioButton
        Me.rbPwr_6 = New System.Windows.Forms.RadioButton
        Me.rbPwr_3 = New System.Windows.Forms.RadioButton
        Me.GroupBox24 = New System.Windows.Forms.GroupBox
        Me.lbl_Connector = New System.Windows.Forms.Label
        Me.rbCon_Other = New System.Windows.Forms.RadioButton
        Me.rbCon_S = New System.Windows.Forms.RadioButton
        Me.rtbConnector = New System.Windows.Forms.RichTextBox
        Me.rbCon_M = New System.Windows.Forms.RadioButton
        Me.rbCon_B = New System.Windows.Forms.RadioButton
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.rtbSubBand = New System.Windows.Forms.RichTextBox
        Me.lbl_SubBand = New System.Windows.Forms.Label
        Me.rbSBOther = New System.Windows.Forms.RadioButton
        Me.rbSB_0 = New System.Windows.Forms.RadioButton
        Me.rbSB_M = New System.Windows.Forms.RadioButton
        Me.rbSB_G = New System.Windows.Forms.RadioButton
        Me.rbSB_B = New System.Windows.Forms.RadioButton
        Me.rbSB_A = New System.Windows.Forms.RadioButton
        Me.GroupBox25 = New System.Windows.Forms.GroupBox
        Me.lbl_Bandwidth = New System.Windows.Forms.Label
        Me.rbBW_Other = New System.Windows.Forms.RadioButton
        Me.rtbBandwidth = New System.Windows.Forms.RichTextBox
        Me.rbBW_W = New System.Windows.Forms.RadioButton
        Me.rbBW_N = New System.Windows.Forms.RadioButton
        Me.rbBW_S = New System.Windows.Forms.RadioButton
        Me.GroupBox5 = New System.Windows.Forms.GroupBox
        Me.rbUHF4 = New System.Windows.Forms.RadioButton
        Me.rbUHF3 = New System.Windows.Forms.RadioButton
        Me.rbVHF2 = New System.Windows.Forms.RadioButton
        Me.rbVHF1 = New System.Windows.Forms.RadioButton
        Me.gbterminal = New System.Windows.Forms.GroupBox
        Me.rtbTerminal = New System.Windows.Forms.RichTextBox
        Me.gbStatus = New System.Windows.Forms.GroupBox
        Me.ProgressBar2 = New System.Windows.Forms.ProgressBar
        Me.lblProg = New System.Windows.Forms.Label
        Me.ProgressBar1 = New System.Windows.Forms.ProgressBar
        Me.panSplash = New System.Windows.Forms.Panel
        Me.pnlProgAll2 = New System.Windows.Forms.Panel
        Me.cmdProgAll2 = New System.Windows.Forms.Button
        Me.Label21 = New System.Windows.Forms.Label
        Me.lblWelcome = New System.Windows.Forms.Label
        Me.lblcpyrt = New System.Windows.Forms.Label
        Me.TableLayoutPanel5 = New System.Windows.Forms.TableLayoutPanel
        Me.cmdProgCfg = New System.Windows.Forms.Button
        Me.cmdProgRadio = New System.Windows.Forms.Button
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip
        Me.FileToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.OpenFile = New System.Windows.Forms.ToolStripMenuItem
        Me.Open4Disp = New System.Windows.Forms.ToolStripMenuItem
        Me.SaveFile = New System.Windows.Forms.ToolStripMenuItem
        Me.divider = New System.Windows.Forms.ToolStripSeparator
        Me.PageSetup = New System.Windows.Forms.ToolStripMenuItem
        Me.PrintPreview = New System.Windows.Forms.ToolStripMenuItem
        Me.Print = New System.Windows.Forms.ToolStripMenuItem
        Me.divider1 = New System.Windows.Forms.ToolStripSeparator
        Me.Quit = New System.Windows.Forms.ToolStripMenuItem
        Me.RadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReadRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgramRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ChangePassword = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem3 = New System.Windows.Forms.ToolStripSeparator
        Me.TerminalModeToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.UpgradeFirmwareToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator2 = New System.Windows.Forms.ToolStripSeparator
        Me.EditToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RadioPersonalityToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ProgramIDToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SelcallMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripSeparator
        Me.PTuneRadioToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.HelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewHelpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator
        Me.ViewAboutToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SerialPort1 = New System.IO.Ports.SerialPort(Me.components)
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog
        Me.Timer2 = New System.Windows.Forms.Timer(Me.components)
        Me.PrintPreviewDialog1 = New System.Windows.Forms.PrintPreviewDialog
        Me.PageSetupDialog1 = New System.Windows.Forms.PageSetupDialog
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument
        Me.lblSN = New System.Windows.Forms.Label
        Me.lblModel = New System.Windows.Forms.Label
        Me.TableLayoutPanel2 = New System.Windows.Forms.TableLayoutPanel
        Me.cmdMonitor = New System.Windows.Forms.Button
        Me.cmdCommitROM = New System.Windows.Forms.Button
        Me.cmdClone = New System.Windows.Forms.Button
        Me.cmdReadRadio = New System.Windows.Forms.Button
        Me.cmdTX_RX = New System.Windows.Forms.Button
        Me.tcMain.SuspendLayout()
        Me.tpFrequency.SuspendLayout()
        Me.tlpFrequency_1.SuspendLayout()
        Me.flpBandwidthCH4.SuspendLayout()
        Me.flpBandwidthCH1.SuspendLayout()
        Me.flpBandwidthCH3.SuspendLayout()
        Me.flpBandwidthCH2.SuspendLayout()
        Me.tpGeneral.SuspendLayout()
        Me.gbUartRate.SuspendLayout()
        Me.tlpPower1.SuspendLayout()
        Me.gbTXTimeOutTimer.SuspendLayout()
        Me.gbCOMNHIPWR.SuspendLayout()
        Me.gbTestPin.SuspendLayout()
        Me.gbRedLed.SuspendLayout()
        Me.gbGreenLed.SuspendLayout()
        Me.tpNXDN.SuspendLayout()
        Me.tlpNXDNparms_CH2.SuspendLayout()
        Me.tlpNXDNparms_CH1.SuspendLayout()
        Me.tlpNXDNparms.SuspendLayout()
        Me.tlpNXDNparms_CH4.SuspendLayout()
        Me.tlpNXDNparms_CH3.SuspendLayout()
        Me.tpEncryption.SuspendLayout()
        CType(Me.dgvKeyData, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpAnalogOpt.SuspendLayout()
        Me.tlpAnalogparms_CH3.SuspendLayout()
        Me.tlpAnalogparms_CH4.SuspendLayout()
        Me.tlpAnalogparms_CH2.SuspendLayout()
        Me.tlpAnalogparms_CH1.SuspendLayout()
        Me.TableLayoutPanel12.SuspendLayout()
        Me.tpAudio.SuspendLayout()
        Me.GroupBox14.SuspendLayout()
        Me.gbTXGN.SuspendLayout()
        Me.gbNXDNTX.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox10.SuspendLayout()
        Me.gbAnalogTx.SuspendLayout()
        Me.gbRXDeEmphasis.SuspendLayout()
        Me.gbTXPreEmphasis.SuspendLayout()
        Me.gbRXGN.SuspendLayout()
        Me.gbLoSqSet.SuspendLayout()
        Me.gbCDLogicLvl.SuspendLayout()
        Me.gbSQEnabled.SuspendLayout()
        Me.gbHiSq.SuspendLayout()
        Me.tpAlignment.SuspendLayout()
        Me.tcAlign.SuspendLayout()
        Me.tpDevBal.SuspendLayout()
        Me.pnlDevBal.SuspendLayout()
        Me.tlpDevBal.SuspendLayout()
        Me.gbRXOffset.SuspendLayout()
        Me.gbModemProtocol2.SuspendLayout()
        Me.gbRXGain.SuspendLayout()
        Me.gbAAUBE.SuspendLayout()
        Me.gbABALH.SuspendLayout()
        Me.gbADEVH.SuspendLayout()
        Me.gbRXFreq.SuspendLayout()
        Me.gbAALBE.SuspendLayout()
        Me.gbADEVL.SuspendLayout()
        Me.gbABALL.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.tpPwrTbl.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.dgvPwrPot, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.tpRSSI.SuspendLayout()
        Me.tpRadioUsg.SuspendLayout()
        Me.TableLayoutPanel4.SuspendLayout()
        Me.tpSummary.SuspendLayout()
        Me.pnllSumBandFrerq.SuspendLayout()
        Me.TableLayoutPanel1.SuspendLayout()
        Me.gbSumRadioID.SuspendLayout()
        Me.TableLayoutPanel8.SuspendLayout()
        Me.tpDebug.SuspendLayout()
        Me.pnlProgAll.SuspendLayout()
        Me.gbDOM.SuspendLayout()
        Me.gbDOP.SuspendLayout()
        Me.GroupBox32.SuspendLayout()
        Me.GroupBox27.SuspendLayout()
        Me.GroupBox29.SuspendLayout()
        Me.GroupBox28.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox26.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox24.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox25.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.gbterminal.SuspendLayout()
        Me.gbStatus.SuspendLayout()
        Me.panSplash.SuspendLayout()
        Me.pnlProgAll2.SuspendLayout()
        Me.TableLayoutPanel5.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.TableLayoutPanel2.SuspendLayout()
        Me.SuspendLayout()
        '
        'tcMain
        '
        Me.tcMain.Controls.Add(Me.tpFrequency)
        Me.tcMain.Controls.Add(Me.tpGeneral)
        Me.tcMain.Controls.Add(Me.tpNXDN)
        Me.tcMain.Controls.Add(Me.tpEncryption)
        Me.tcMain.Controls.Add(Me.tpAnalogOpt)
        Me.tcMain.Controls.Add(Me.tpAudio)
        Me.tcMain.Controls.Add(Me.tpAlignment)
        Me.tcMain.Controls.Add(Me.tpRadioUsg)
        Me.tcMain.Controls.Add(Me.tpSummary)
        Me.tcMain.Controls.Add(Me.tpDebug)
        Me.tcMain.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tcMain.Location = New System.Drawing.Point(1, 39)
        Me.tcMain.Name = "tcMain"
        Me.tcMain.SelectedIndex = 0
        Me.tcMain.Size = New System.Drawing.Size(767, 453)
        Me.tcMain.TabIndex = 54
        '
        'tpFrequency
        '
        Me.tpFrequency.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tpFrequency.Controls.Add(Me.tlpFrequency_1)
        Me.tpFrequency.Location = New System.Drawing.Point(4, 24)
        Me.tpFrequency.Name = "tpFrequency"
        Me.tpFrequency.Padding = New System.Windows.Forms.Padding(3)
        Me.tpFrequency.Size = New System.Drawing.Size(759, 425)
        Me.tpFrequency.TabIndex = 10
        Me.tpFrequency.Text = "Frequency"
        '
        'tlpFrequency_1
        '
        Me.tlpFrequency_1.AutoSize = True
        Me.tlpFrequency_1.BackColor = System.Drawing.Color.Transparent
        Me.tlpFrequency_1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpFrequency_1.ColumnCount = 4
        Me.tlpFrequency_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpFrequency_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpFrequency_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpFrequency_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.tlpFrequency_1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpFrequency_1.Controls.Add(Me.flpBandwidthCH4, 1, 4)
        Me.tlpFrequency_1.Controls.Add(Me.flpBandwidthCH1, 1, 1)
        Me.tlpFrequency_1.Controls.Add(Me.flpBandwidthCH3, 1, 3)
        Me.tlpFrequency_1.Controls.Add(Me.flpBandwidthCH2, 1, 2)
        Me.tlpFrequency_1.Controls.Add(Me.lblBandwidth, 1, 0)
        Me.tlpFrequency_1.Controls.Add(Me.lblFreqChan, 0, 0)
        Me.tlpFrequency_1.Controls.Add(Me.lblFreqChanNumb_1, 0, 1)
        Me.tlpFrequency_1.Controls.Add(Me.lblFreqChanNumb_2, 0, 2)
        Me.tlpFrequency_1.Controls.Add(Me.lblFreqChanNumb_3, 0, 3)
        Me.tlpFrequency_1.Controls.Add(Me.lblFreqChanNumb_4, 0, 4)
        Me.tlpFrequency_1.Controls.Add(Me.lblRX_Freq, 3, 0)
        Me.tlpFrequency_1.Controls.Add(Me.rtbRXFreq_1, 3, 1)
        Me.tlpFrequency_1.Controls.Add(Me.rtbRXFreq_2, 3, 2)
        Me.tlpFrequency_1.Controls.Add(Me.rtbRXFreq_3, 3, 3)
        Me.tlpFrequency_1.Controls.Add(Me.rtbRXFreq_4, 3, 4)
        Me.tlpFrequency_1.Controls.Add(Me.lblTX_Freq, 2, 0)
        Me.tlpFrequency_1.Controls.Add(Me.rtbTXFreq_1, 2, 1)
        Me.tlpFrequency_1.Controls.Add(Me.rtbTXFreq_2, 2, 2)
        Me.tlpFrequency_1.Controls.Add(Me.rtbTXFreq_3, 2, 3)
        Me.tlpFrequency_1.Controls.Add(Me.rtbTXFreq_4, 2, 4)
        Me.tlpFrequency_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tlpFrequency_1.Location = New System.Drawing.Point(5, 6)
        Me.tlpFrequency_1.Name = "tlpFrequency_1"
        Me.tlpFrequency_1.RowCount = 5
        Me.tlpFrequency_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpFrequency_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpFrequency_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpFrequency_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpFrequency_1.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.tlpFrequency_1.Size = New System.Drawing.Size(541, 185)
        Me.tlpFrequency_1.TabIndex = 144
        '
        'flpBandwidthCH4
        '
        Me.flpBandwidthCH4.AutoSize = True
        Me.flpBandwidthCH4.Controls.Add(Me.rbNXDNbwSCH4)
        Me.flpBandwidthCH4.Controls.Add(Me.rbNXDNbwNCH4)
        Me.flpBandwidthCH4.Controls.Add(Me.rbANALOGCH4)
        Me.flpBandwidthCH4.Location = New System.Drawing.Point(60, 153)
        Me.flpBandwidthCH4.Margin = New System.Windows.Forms.Padding(3, 8, 3, 8)
        Me.flpBandwidthCH4.Name = "flpBandwidthCH4"
        Me.flpBandwidthCH4.Size = New System.Drawing.Size(293, 23)
        Me.flpBandwidthCH4.TabIndex = 146
        '
        'rbNXDNbwSCH4
        '
        Me.rbNXDNbwSCH4.AutoSize = True
        Me.rbNXDNbwSCH4.Location = New System.Drawing.Point(3, 3)
        Me.rbNXDNbwSCH4.Name = "rbNXDNbwSCH4"
        Me.rbNXDNbwSCH4.Size = New System.Drawing.Size(124, 17)
        Me.rbNXDNbwSCH4.TabIndex = 148
        Me.rbNXDNbwSCH4.Text = "NXDN Super Narrow"
        Me.rbNXDNbwSCH4.UseVisualStyleBackColor = True
        '
        'rbNXDNbwNCH4
        '
        Me.rbNXDNbwNCH4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbNXDNbwNCH4.AutoSize = True
        Me.rbNXDNbwNCH4.Location = New System.Drawing.Point(133, 3)
        Me.rbNXDNbwNCH4.Name = "rbNXDNbwNCH4"
        Me.rbNXDNbwNCH4.Size = New System.Drawing.Size(93, 17)
        Me.rbNXDNbwNCH4.TabIndex = 3
        Me.rbNXDNbwNCH4.Text = "NXDN Narrow"
        Me.rbNXDNbwNCH4.UseVisualStyleBackColor = True
        '
        'rbANALOGCH4
        '
        Me.rbANALOGCH4.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbANALOGCH4.AutoSize = True
        Me.rbANALOGCH4.Location = New System.Drawing.Point(232, 3)
        Me.rbANALOGCH4.Name = "rbANALOGCH4"
        Me.rbANALOGCH4.Size = New System.Drawing.Size(58, 17)
        Me.rbANALOGCH4.TabIndex = 147
        Me.rbANALOGCH4.Text = "Analog"
        Me.rbANALOGCH4.UseVisualStyleBackColor = True
        '
        'flpBandwidthCH1
        '
        Me.flpBandwidthCH1.AutoSize = True
        Me.flpBandwidthCH1.Controls.Add(Me.rbNXDNbwSCH1)
        Me.flpBandwidthCH1.Controls.Add(Me.rbNXDNbwNCH1)
        Me.flpBandwidthCH1.Controls.Add(Me.rbANALOGCH1)
        Me.flpBandwidthCH1.Location = New System.Drawing.Point(60, 33)
        Me.flpBandwidthCH1.Margin = New System.Windows.Forms.Padding(3, 8, 3, 8)
        Me.flpBandwidthCH1.Name = "flpBandwidthCH1"
        Me.flpBandwidthCH1.Size = New System.Drawing.Size(293, 23)
        Me.flpBandwidthCH1.TabIndex = 148
        '
        'rbNXDNbwSCH1
        '
        Me.rbNXDNbwSCH1.AutoSize = True
        Me.rbNXDNbwSCH1.Location = New System.Drawing.Point(3, 3)
        Me.rbNXDNbwSCH1.Name = "rbNXDNbwSCH1"
        Me.rbNXDNbwSCH1.Size = New System.Drawing.Size(124, 17)
        Me.rbNXDNbwSCH1.TabIndex = 147
        Me.rbNXDNbwSCH1.Text = "NXDN Super Narrow"
        Me.rbNXDNbwSCH1.UseVisualStyleBackColor = True
        '
        'rbNXDNbwNCH1
        '
        Me.rbNXDNbwNCH1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbNXDNbwNCH1.AutoSize = True
        Me.rbNXDNbwNCH1.Location = New System.Drawing.Point(133, 3)
        Me.rbNXDNbwNCH1.Name = "rbNXDNbwNCH1"
        Me.rbNXDNbwNCH1.Size = New System.Drawing.Size(93, 17)
        Me.rbNXDNbwNCH1.TabIndex = 3
        Me.rbNXDNbwNCH1.Text = "NXDN Narrow"
        Me.rbNXDNbwNCH1.UseVisualStyleBackColor = True
        '
        'rbANALOGCH1
        '
        Me.rbANALOGCH1.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbANALOGCH1.AutoSize = True
        Me.rbANALOGCH1.Location = New System.Drawing.Point(232, 3)
        Me.rbANALOGCH1.Name = "rbANALOGCH1"
        Me.rbANALOGCH1.Size = New System.Drawing.Size(58, 17)
        Me.rbANALOGCH1.TabIndex = 147
        Me.rbANALOGCH1.Text = "Analog"
        Me.rbANALOGCH1.UseVisualStyleBackColor = True
        '
        'flpBandwidthCH3
        '
        Me.flpBandwidthCH3.AutoSize = True
        Me.flpBandwidthCH3.Controls.Add(Me.rbNXDNbwSCH3)
        Me.flpBandwidthCH3.Controls.Add(Me.rbNXDNbwNCH3)
        Me.flpBandwidthCH3.Controls.Add(Me.rbANALOGCH3)
        Me.flpBandwidthCH3.Location = New System.Drawing.Point(60, 113)
        Me.flpBandwidthCH3.Margin = New System.Windows.Forms.Padding(3, 8, 3, 8)
        Me.flpBandwidthCH3.Name = "flpBandwidthCH3"
        Me.flpBandwidthCH3.Size = New System.Drawing.Size(293, 23)
        Me.flpBandwidthCH3.TabIndex = 146
        '
        'rbNXDNbwSCH3
        '
        Me.rbNXDNbwSCH3.AutoSize = True
        Me.rbNXDNbwSCH3.Location = New System.Drawing.Point(3, 3)
        Me.rbNXDNbwSCH3.Name = "rbNXDNbwSCH3"
        Me.rbNXDNbwSCH3.Size = New System.Drawing.Size(124, 17)
        Me.rbNXDNbwSCH3.TabIndex = 148
        Me.rbNXDNbwSCH3.Text = "NXDN Super Narrow"
        Me.rbNXDNbwSCH3.UseVisualStyleBackColor = True
        '
        'rbNXDNbwNCH3
        '
        Me.rbNXDNbwNCH3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbNXDNbwNCH3.AutoSize = True
        Me.rbNXDNbwNCH3.Location = New System.Drawing.Point(133, 3)
        Me.rbNXDNbwNCH3.Name = "rbNXDNbwNCH3"
        Me.rbNXDNbwNCH3.Size = New System.Drawing.Size(93, 17)
        Me.rbNXDNbwNCH3.TabIndex = 3
        Me.rbNXDNbwNCH3.Text = "NXDN Narrow"
        Me.rbNXDNbwNCH3.UseVisualStyleBackColor = True
        '
        'rbANALOGCH3
        '
        Me.rbANALOGCH3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbANALOGCH3.AutoSize = True
        Me.rbANALOGCH3.Location = New System.Drawing.Point(232, 3)
        Me.rbANALOGCH3.Name = "rbANALOGCH3"
        Me.rbANALOGCH3.Size = New System.Drawing.Size(58, 17)
        Me.rbANALOGCH3.TabIndex = 147
        Me.rbANALOGCH3.Text = "Analog"
        Me.rbANALOGCH3.UseVisualStyleBackColor = True
        '
        'flpBandwidthCH2
        '
        Me.flpBandwidthCH2.AutoSize = True
        Me.flpBandwidthCH2.Controls.Add(Me.rbNXDNbwSCH2)
        Me.flpBandwidthCH2.Controls.Add(Me.rbNXDNbwNCH2)
        Me.flpBandwidthCH2.Controls.Add(Me.rbANALOGCH2)
        Me.flpBandwidthCH2.Location = New System.Drawing.Point(60, 73)
        Me.flpBandwidthCH2.Margin = New System.Windows.Forms.Padding(3, 8, 3, 8)
        Me.flpBandwidthCH2.Name = "flpBandwidthCH2"
        Me.flpBandwidthCH2.Size = New System.Drawing.Size(293, 23)
        Me.flpBandwidthCH2.TabIndex = 145
        '
        'rbNXDNbwSCH2
        '
        Me.rbNXDNbwSCH2.AutoSize = True
        Me.rbNXDNbwSCH2.Location = New System.Drawing.Point(3, 3)
        Me.rbNXDNbwSCH2.Name = "rbNXDNbwSCH2"
        Me.rbNXDNbwSCH2.Size = New System.Drawing.Size(124, 17)
        Me.rbNXDNbwSCH2.TabIndex = 148
        Me.rbNXDNbwSCH2.Text = "NXDN Super Narrow"
        Me.rbNXDNbwSCH2.UseVisualStyleBackColor = True
        '
        'rbNXDNbwNCH2
        '
        Me.rbNXDNbwNCH2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbNXDNbwNCH2.AutoSize = True
        Me.rbNXDNbwNCH2.Location = New System.Drawing.Point(133, 3)
        Me.rbNXDNbwNCH2.Name = "rbNXDNbwNCH2"
        Me.rbNXDNbwNCH2.Size = New System.Drawing.Size(93, 17)
        Me.rbNXDNbwNCH2.TabIndex = 3
        Me.rbNXDNbwNCH2.Text = "NXDN Narrow"
        Me.rbNXDNbwNCH2.UseVisualStyleBackColor = True
        '
        'rbANALOGCH2
        '
        Me.rbANALOGCH2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rbANALOGCH2.AutoSize = True
        Me.rbANALOGCH2.Location = New System.Drawing.Point(232, 3)
        Me.rbANALOGCH2.Name = "rbANALOGCH2"
        Me.rbANALOGCH2.Size = New System.Drawing.Size(58, 17)
        Me.rbANALOGCH2.TabIndex = 147
        Me.rbANALOGCH2.Text = "Analog"
        Me.rbANALOGCH2.UseVisualStyleBackColor = True
        '
        'lblBandwidth
        '
        Me.lblBandwidth.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBandwidth.AutoSize = True
        Me.lblBandwidth.Location = New System.Drawing.Point(60, 6)
        Me.lblBandwidth.Margin = New System.Windows.Forms.Padding(3, 5, 3, 5)
        Me.lblBandwidth.Name = "lblBandwidth"
        Me.lblBandwidth.Size = New System.Drawing.Size(86, 13)
        Me.lblBandwidth.TabIndex = 148
        Me.lblBandwidth.Text = "NXDN or Analog"
        '
        'lblFreqChan
        '
        Me.lblFreqChan.AutoSize = True
        Me.lblFreqChan.Location = New System.Drawing.Point(4, 3)
        Me.lblFreqChan.Margin = New System.Windows.Forms.Padding(3, 2, 3, 5)
        Me.lblFreqChan.Name = "lblFreqChan"
        Me.lblFreqChan.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblFreqChan.Size = New System.Drawing.Size(49, 15)
        Me.lblFreqChan.TabIndex = 0
        Me.lblFreqChan.Text = " Channel"
        Me.lblFreqChan.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFreqChanNumb_1
        '
        Me.lblFreqChanNumb_1.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFreqChanNumb_1.AutoSize = True
        Me.lblFreqChanNumb_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqChanNumb_1.Location = New System.Drawing.Point(4, 38)
        Me.lblFreqChanNumb_1.Name = "lblFreqChanNumb_1"
        Me.lblFreqChanNumb_1.Size = New System.Drawing.Size(49, 13)
        Me.lblFreqChanNumb_1.TabIndex = 140
        Me.lblFreqChanNumb_1.Text = "1"
        Me.lblFreqChanNumb_1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFreqChanNumb_2
        '
        Me.lblFreqChanNumb_2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFreqChanNumb_2.AutoEllipsis = True
        Me.lblFreqChanNumb_2.AutoSize = True
        Me.lblFreqChanNumb_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqChanNumb_2.Location = New System.Drawing.Point(4, 78)
        Me.lblFreqChanNumb_2.Name = "lblFreqChanNumb_2"
        Me.lblFreqChanNumb_2.Size = New System.Drawing.Size(49, 13)
        Me.lblFreqChanNumb_2.TabIndex = 139
        Me.lblFreqChanNumb_2.Text = "2"
        Me.lblFreqChanNumb_2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFreqChanNumb_3
        '
        Me.lblFreqChanNumb_3.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFreqChanNumb_3.AutoSize = True
        Me.lblFreqChanNumb_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqChanNumb_3.Location = New System.Drawing.Point(4, 118)
        Me.lblFreqChanNumb_3.Name = "lblFreqChanNumb_3"
        Me.lblFreqChanNumb_3.Size = New System.Drawing.Size(49, 13)
        Me.lblFreqChanNumb_3.TabIndex = 136
        Me.lblFreqChanNumb_3.Text = "3"
        Me.lblFreqChanNumb_3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblFreqChanNumb_4
        '
        Me.lblFreqChanNumb_4.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblFreqChanNumb_4.AutoSize = True
        Me.lblFreqChanNumb_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqChanNumb_4.Location = New System.Drawing.Point(4, 158)
        Me.lblFreqChanNumb_4.Name = "lblFreqChanNumb_4"
        Me.lblFreqChanNumb_4.Size = New System.Drawing.Size(49, 13)
        Me.lblFreqChanNumb_4.TabIndex = 137
        Me.lblFreqChanNumb_4.Text = "4"
        Me.lblFreqChanNumb_4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblRX_Freq
        '
        Me.lblRX_Freq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRX_Freq.AutoSize = True
        Me.lblRX_Freq.Location = New System.Drawing.Point(452, 6)
        Me.lblRX_Freq.Name = "lblRX_Freq"
        Me.lblRX_Freq.Size = New System.Drawing.Size(75, 13)
        Me.lblRX_Freq.TabIndex = 102
        Me.lblRX_Freq.Text = "RX Frequency"
        '
        'rtbRXFreq_1
        '
        Me.rtbRXFreq_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_1.Location = New System.Drawing.Point(452, 35)
        Me.rtbRXFreq_1.MaxLength = 10
        Me.rtbRXFreq_1.Name = "rtbRXFreq_1"
        Me.rtbRXFreq_1.Size = New System.Drawing.Size(85, 19)
        Me.rtbRXFreq_1.TabIndex = 146
        Me.rtbRXFreq_1.Text = ""
        '
        'rtbRXFreq_2
        '
        Me.rtbRXFreq_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_2.Location = New System.Drawing.Point(452, 75)
        Me.rtbRXFreq_2.MaxLength = 10
        Me.rtbRXFreq_2.Name = "rtbRXFreq_2"
        Me.rtbRXFreq_2.Size = New System.Drawing.Size(85, 19)
        Me.rtbRXFreq_2.TabIndex = 156
        Me.rtbRXFreq_2.Text = ""
        '
        'rtbRXFreq_3
        '
        Me.rtbRXFreq_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRXFreq_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_3.Location = New System.Drawing.Point(452, 115)
        Me.rtbRXFreq_3.MaxLength = 10
        Me.rtbRXFreq_3.Name = "rtbRXFreq_3"
        InitializeComponentPart2()
        InitializeComponentPart3()
        InitializeComponentPart4()
        InitializeComponentPart5()
        InitializeComponentPart6()
        InitializeComponentPart7()
    End Sub

End Class
