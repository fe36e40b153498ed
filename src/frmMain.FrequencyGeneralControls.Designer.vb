Partial Class frmMain
    Inherits System.Windows.Forms.Form

    Friend WithEvents tcMain As System.Windows.Forms.TabControl

    Friend WithEvents tpFrequency As System.Windows.Forms.TabPage
    Friend WithEvents tlpFrequency_1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents flpBandwidthCH4 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents rbNXDNbwSCH4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbNXDNbwNCH4 As System.Windows.Forms.RadioButton
    Friend WithEvents rbANALOGCH4 As System.Windows.Forms.RadioButton
    Friend WithEvents flpBandwidthCH1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents rbNXDNbwSCH1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbNXDNbwNCH1 As System.Windows.Forms.RadioButton
    Friend WithEvents rbANALOGCH1 As System.Windows.Forms.RadioButton
    Friend WithEvents flpBandwidthCH3 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents rbNXDNbwSCH3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbNXDNbwNCH3 As System.Windows.Forms.RadioButton
    Friend WithEvents rbANALOGCH3 As System.Windows.Forms.RadioButton
    Friend WithEvents flpBandwidthCH2 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents rbNXDNbwSCH2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbNXDNbwNCH2 As System.Windows.Forms.RadioButton
    Friend WithEvents rbANALOGCH2 As System.Windows.Forms.RadioButton
    Friend WithEvents lblBandwidth As System.Windows.Forms.Label
    Friend WithEvents lblFreqChan As System.Windows.Forms.Label
    Friend WithEvents lblFreqChanNumb_1 As System.Windows.Forms.Label
    Friend WithEvents lblFreqChanNumb_2 As System.Windows.Forms.Label
    Friend WithEvents lblFreqChanNumb_3 As System.Windows.Forms.Label
    Friend WithEvents lblFreqChanNumb_4 As System.Windows.Forms.Label
    Friend WithEvents lblRX_Freq As System.Windows.Forms.Label
    Friend WithEvents rtbRXFreq_1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbRXFreq_2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbRXFreq_3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbRXFreq_4 As System.Windows.Forms.RichTextBox
    Friend WithEvents lblTX_Freq As System.Windows.Forms.Label
    Friend WithEvents rtbTXFreq_1 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbTXFreq_2 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbTXFreq_3 As System.Windows.Forms.RichTextBox
    Friend WithEvents rtbTXFreq_4 As System.Windows.Forms.RichTextBox
    Friend WithEvents tpGeneral As System.Windows.Forms.TabPage
    Friend WithEvents gbUartRate As System.Windows.Forms.GroupBox
    Friend WithEvents rbUart2400 As System.Windows.Forms.RadioButton
    Friend WithEvents rbUart4800 As System.Windows.Forms.RadioButton
    Friend WithEvents rbUart9600 As System.Windows.Forms.RadioButton
    Friend WithEvents rbUart19200 As System.Windows.Forms.RadioButton
    Friend WithEvents rbUart38400 As System.Windows.Forms.RadioButton
    Friend WithEvents rtbCustID As System.Windows.Forms.RichTextBox
    Public WithEvents LblCustomerID As System.Windows.Forms.Label
    Friend WithEvents tlpPower1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents Label51 As System.Windows.Forms.Label
    Public WithEvents chkBCLTxInhibitCH3 As System.Windows.Forms.CheckBox
    Public WithEvents chkBCLTxInhibitCH4 As System.Windows.Forms.CheckBox
    Friend WithEvents Label18 As System.Windows.Forms.Label
    Friend WithEvents lblPerChVal1 As System.Windows.Forms.Label
End Class
