Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart5()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Dim DataGridViewCellStyle11 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim DataGridViewCellStyle12 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.gbModemProtocol2.Controls.Add(Me.rbSINE_GEN)
        Me.gbModemProtocol2.Controls.Add(Me.rbLowLatPro)
        Me.gbModemProtocol2.Controls.Add(Me.rb600HzModSetup)
        Me.gbModemProtocol2.Controls.Add(Me.rbNXDN1031HzMode)
        Me.gbModemProtocol2.Controls.Add(Me.rbTXCarrierMode)
        Me.gbModemProtocol2.Controls.Add(Me.rbAnalogProt)
        Me.gbModemProtocol2.Controls.Add(Me.rbStrProt)
        Me.gbModemProtocol2.Location = New System.Drawing.Point(462, 3)
        Me.gbModemProtocol2.Name = "gbModemProtocol2"
        Me.gbModemProtocol2.Size = New System.Drawing.Size(272, 164)
        Me.gbModemProtocol2.TabIndex = 103
        Me.gbModemProtocol2.TabStop = False
        Me.gbModemProtocol2.Text = "Alignment patterns"
        '
        'rbNXDN_Prot
        '
        Me.rbNXDN_Prot.AutoSize = True
        Me.rbNXDN_Prot.Location = New System.Drawing.Point(8, 40)
        Me.rbNXDN_Prot.Name = "rbNXDN_Prot"
        Me.rbNXDN_Prot.Size = New System.Drawing.Size(108, 19)
        Me.rbNXDN_Prot.TabIndex = 87
        Me.rbNXDN_Prot.TabStop = True
        Me.rbNXDN_Prot.Text = "NXDN Protocol"
        Me.rbNXDN_Prot.UseVisualStyleBackColor = True
        '
        'rbSINE_GEN
        '
        Me.rbSINE_GEN.AutoSize = True
        Me.rbSINE_GEN.Location = New System.Drawing.Point(8, 109)
        Me.rbSINE_GEN.Name = "rbSINE_GEN"
        Me.rbSINE_GEN.Size = New System.Drawing.Size(217, 19)
        Me.rbSINE_GEN.TabIndex = 84
        Me.rbSINE_GEN.TabStop = True
        Me.rbSINE_GEN.Text = "600Hz Sine Wave (Deviation setup)"
        Me.rbSINE_GEN.UseVisualStyleBackColor = True
        '
        'rbLowLatPro
        '
        Me.rbLowLatPro.AutoSize = True
        Me.rbLowLatPro.Location = New System.Drawing.Point(14, 194)
        Me.rbLowLatPro.Name = "rbLowLatPro"
        Me.rbLowLatPro.Size = New System.Drawing.Size(211, 19)
        Me.rbLowLatPro.TabIndex = 4
        Me.rbLowLatPro.TabStop = True
        Me.rbLowLatPro.Text = "Low Latency Protocol with no CRC"
        Me.rbLowLatPro.UseVisualStyleBackColor = True
        Me.rbLowLatPro.Visible = False
        '
        'rb600HzModSetup
        '
        Me.rb600HzModSetup.AutoSize = True
        Me.rb600HzModSetup.Location = New System.Drawing.Point(8, 63)
        Me.rb600HzModSetup.Name = "rb600HzModSetup"
        Me.rb600HzModSetup.Size = New System.Drawing.Size(226, 19)
        Me.rb600HzModSetup.TabIndex = 3
        Me.rb600HzModSetup.TabStop = True
        Me.rb600HzModSetup.Text = "500Hz Square Wave (Balance setup)"
        Me.rb600HzModSetup.UseVisualStyleBackColor = True
        '
        'rbNXDN1031HzMode
        '
        Me.rbNXDN1031HzMode.AutoSize = True
        Me.rbNXDN1031HzMode.Location = New System.Drawing.Point(8, 86)
        Me.rbNXDN1031HzMode.Name = "rbNXDN1031HzMode"
        Me.rbNXDN1031HzMode.Size = New System.Drawing.Size(152, 19)
        Me.rbNXDN1031HzMode.TabIndex = 83
        Me.rbNXDN1031HzMode.TabStop = True
        Me.rbNXDN1031HzMode.Text = "NXDN 1031 Sine Wave"
        Me.rbNXDN1031HzMode.UseVisualStyleBackColor = True
        '
        'rbTXCarrierMode
        '
        Me.rbTXCarrierMode.AutoSize = True
        Me.rbTXCarrierMode.Location = New System.Drawing.Point(8, 132)
        Me.rbTXCarrierMode.Name = "rbTXCarrierMode"
        Me.rbTXCarrierMode.Size = New System.Drawing.Size(174, 19)
        Me.rbTXCarrierMode.TabIndex = 78
        Me.rbTXCarrierMode.TabStop = True
        Me.rbTXCarrierMode.Text = "TX Carrier only (Trim setup)"
        Me.rbTXCarrierMode.UseVisualStyleBackColor = True
        '
        'rbAnalogProt
        '
        Me.rbAnalogProt.AutoSize = True
        Me.rbAnalogProt.Location = New System.Drawing.Point(8, 17)
        Me.rbAnalogProt.Name = "rbAnalogProt"
        Me.rbAnalogProt.Size = New System.Drawing.Size(111, 19)
        Me.rbAnalogProt.TabIndex = 2
        Me.rbAnalogProt.TabStop = True
        Me.rbAnalogProt.Text = "Analog Protocol"
        Me.rbAnalogProt.UseVisualStyleBackColor = True
        '
        'rbStrProt
        '
        Me.rbStrProt.AutoSize = True
        Me.rbStrProt.Location = New System.Drawing.Point(14, 219)
        Me.rbStrProt.Name = "rbStrProt"
        Me.rbStrProt.Size = New System.Drawing.Size(167, 19)
        Me.rbStrProt.TabIndex = 0
        Me.rbStrProt.TabStop = True
        Me.rbStrProt.Text = "Virtual Streaming Protocol"
        Me.rbStrProt.UseVisualStyleBackColor = True
        Me.rbStrProt.Visible = False
        '
        'gbRXGain
        '
        Me.gbRXGain.Controls.Add(Me.hsRX_Gain)
        Me.gbRXGain.Controls.Add(Me.rtbRX_Gain)
        Me.gbRXGain.Location = New System.Drawing.Point(7, 41)
        Me.gbRXGain.Name = "gbRXGain"
        Me.gbRXGain.Size = New System.Drawing.Size(213, 35)
        Me.gbRXGain.TabIndex = 109
        Me.gbRXGain.TabStop = False
        Me.gbRXGain.Text = " RX Gain"
        '
        'hsRX_Gain
        '
        Me.hsRX_Gain.Location = New System.Drawing.Point(3, 14)
        Me.hsRX_Gain.Maximum = 264
        Me.hsRX_Gain.Name = "hsRX_Gain"
        Me.hsRX_Gain.Size = New System.Drawing.Size(152, 15)
        Me.hsRX_Gain.TabIndex = 43
        '
        'rtbRX_Gain
        '
        Me.rtbRX_Gain.Location = New System.Drawing.Point(160, 10)
        Me.rtbRX_Gain.MaxLength = 3
        Me.rtbRX_Gain.Multiline = False
        Me.rtbRX_Gain.Name = "rtbRX_Gain"
        Me.rtbRX_Gain.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_Gain.Size = New System.Drawing.Size(45, 21)
        Me.rtbRX_Gain.TabIndex = 44
        Me.rtbRX_Gain.Tag = "D|0|255|"
        Me.rtbRX_Gain.Text = ""
        '
        'gbAAUBE
        '
        Me.gbAAUBE.Controls.Add(Me.gbABALH)
        Me.gbAAUBE.Controls.Add(Me.gbADEVH)
        Me.gbAAUBE.Location = New System.Drawing.Point(6, 103)
        Me.gbAAUBE.Name = "gbAAUBE"
        Me.gbAAUBE.Size = New System.Drawing.Size(444, 50)
        Me.gbAAUBE.TabIndex = 68
        Me.gbAAUBE.TabStop = False
        Me.gbAAUBE.Text = "Auto Alignment - Upper Band Edge"
        '
        'gbABALH
        '
        Me.gbABALH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbABALH.Controls.Add(Me.hsABALH)
        Me.gbABALH.Controls.Add(Me.rtbABALH)
        Me.gbABALH.Location = New System.Drawing.Point(218, 11)
        Me.gbABALH.Name = "gbABALH"
        Me.gbABALH.Size = New System.Drawing.Size(213, 35)
        Me.gbABALH.TabIndex = 56
        Me.gbABALH.TabStop = False
        Me.gbABALH.Text = "Balance"
        '
        'hsABALH
        '
        Me.hsABALH.Location = New System.Drawing.Point(3, 16)
        Me.hsABALH.Maximum = 264
        Me.hsABALH.Name = "hsABALH"
        Me.hsABALH.Size = New System.Drawing.Size(152, 15)
        Me.hsABALH.TabIndex = 46
        '
        'rtbABALH
        '
        Me.rtbABALH.Location = New System.Drawing.Point(160, 11)
        Me.rtbABALH.MaxLength = 3
        Me.rtbABALH.Multiline = False
        Me.rtbABALH.Name = "rtbABALH"
        Me.rtbABALH.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbABALH.Size = New System.Drawing.Size(45, 21)
        Me.rtbABALH.TabIndex = 47
        Me.rtbABALH.Tag = "D|0|255|"
        Me.rtbABALH.Text = ""
        '
        'gbADEVH
        '
        Me.gbADEVH.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.gbADEVH.Controls.Add(Me.hsADEVH)
        Me.gbADEVH.Controls.Add(Me.rtbADEVH)
        Me.gbADEVH.Location = New System.Drawing.Point(1, 14)
        Me.gbADEVH.Name = "gbADEVH"
        Me.gbADEVH.Size = New System.Drawing.Size(213, 35)
        Me.gbADEVH.TabIndex = 58
        Me.gbADEVH.TabStop = False
        Me.gbADEVH.Text = "Deviation"
        '
        'hsADEVH
        '
        Me.hsADEVH.Location = New System.Drawing.Point(3, 16)
        Me.hsADEVH.Maximum = 264
        Me.hsADEVH.Name = "hsADEVH"
        Me.hsADEVH.Size = New System.Drawing.Size(152, 15)
        Me.hsADEVH.TabIndex = 46
        '
        'rtbADEVH
        '
        Me.rtbADEVH.Location = New System.Drawing.Point(160, 11)
        Me.rtbADEVH.MaxLength = 3
        Me.rtbADEVH.Multiline = False
        Me.rtbADEVH.Name = "rtbADEVH"
        Me.rtbADEVH.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbADEVH.Size = New System.Drawing.Size(45, 21)
        Me.rtbADEVH.TabIndex = 47
        Me.rtbADEVH.Tag = "D|0|255|"
        Me.rtbADEVH.Text = ""
        '
        'gbRXFreq
        '
        Me.gbRXFreq.Controls.Add(Me.hsRXFreq)
        Me.gbRXFreq.Controls.Add(Me.rtbRXFreq)
        Me.gbRXFreq.Location = New System.Drawing.Point(234, 3)
        Me.gbRXFreq.Name = "gbRXFreq"
        Me.gbRXFreq.Size = New System.Drawing.Size(213, 35)
        Me.gbRXFreq.TabIndex = 108
        Me.gbRXFreq.TabStop = False
        Me.gbRXFreq.Text = "RX Freq Trim"
        '
        'hsRXFreq
        '
        Me.hsRXFreq.Location = New System.Drawing.Point(3, 15)
        Me.hsRXFreq.Maximum = 209
        Me.hsRXFreq.Minimum = -200
        Me.hsRXFreq.Name = "hsRXFreq"
        Me.hsRXFreq.Size = New System.Drawing.Size(152, 15)
        Me.hsRXFreq.TabIndex = 40
        '
        'rtbRXFreq
        '
        Me.rtbRXFreq.Location = New System.Drawing.Point(160, 11)
        Me.rtbRXFreq.MaxLength = 4
        Me.rtbRXFreq.Multiline = False
        Me.rtbRXFreq.Name = "rtbRXFreq"
        Me.rtbRXFreq.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRXFreq.Size = New System.Drawing.Size(45, 21)
        Me.rtbRXFreq.TabIndex = 41
        Me.rtbRXFreq.Tag = "D|-200|200|"
        Me.rtbRXFreq.Text = ""
        '
        'gbAALBE
        '
        Me.gbAALBE.Controls.Add(Me.gbADEVL)
        Me.gbAALBE.Controls.Add(Me.gbABALL)
        Me.gbAALBE.Location = New System.Drawing.Point(7, 154)
        Me.gbAALBE.Name = "gbAALBE"
        Me.gbAALBE.Size = New System.Drawing.Size(443, 51)
        Me.gbAALBE.TabIndex = 69
        Me.gbAALBE.TabStop = False
        Me.gbAALBE.Text = "Auto Alignment - Lower Band Edge"
        '
        'gbADEVL
        '
        Me.gbADEVL.Controls.Add(Me.hsADEVL)
        Me.gbADEVL.Controls.Add(Me.rtbADEVL)
        Me.gbADEVL.Location = New System.Drawing.Point(1, 14)
        Me.gbADEVL.Name = "gbADEVL"
        Me.gbADEVL.Size = New System.Drawing.Size(213, 35)
        Me.gbADEVL.TabIndex = 58
        Me.gbADEVL.TabStop = False
        Me.gbADEVL.Text = "Deviation"
        '
        'hsADEVL
        '
        Me.hsADEVL.Location = New System.Drawing.Point(3, 16)
        Me.hsADEVL.Maximum = 264
        Me.hsADEVL.Name = "hsADEVL"
        Me.hsADEVL.Size = New System.Drawing.Size(152, 15)
        Me.hsADEVL.TabIndex = 46
        '
        'rtbADEVL
        '
        Me.rtbADEVL.Location = New System.Drawing.Point(160, 11)
        Me.rtbADEVL.MaxLength = 3
        Me.rtbADEVL.Multiline = False
        Me.rtbADEVL.Name = "rtbADEVL"
        Me.rtbADEVL.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbADEVL.Size = New System.Drawing.Size(45, 21)
        Me.rtbADEVL.TabIndex = 47
        Me.rtbADEVL.Tag = "D|0|255|"
        Me.rtbADEVL.Text = ""
        '
        'gbABALL
        '
        Me.gbABALL.Controls.Add(Me.hsABALL)
        Me.gbABALL.Controls.Add(Me.rtbABALL)
        Me.gbABALL.Location = New System.Drawing.Point(214, 10)
        Me.gbABALL.Name = "gbABALL"
        Me.gbABALL.Size = New System.Drawing.Size(213, 35)
        Me.gbABALL.TabIndex = 56
        Me.gbABALL.TabStop = False
        Me.gbABALL.Text = "Balance"
        '
        'hsABALL
        '
        Me.hsABALL.Location = New System.Drawing.Point(3, 16)
        Me.hsABALL.Maximum = 264
        Me.hsABALL.Name = "hsABALL"
        Me.hsABALL.Size = New System.Drawing.Size(152, 15)
        Me.hsABALL.TabIndex = 46
        '
        'rtbABALL
        '
        Me.rtbABALL.Location = New System.Drawing.Point(160, 11)
        Me.rtbABALL.MaxLength = 3
        Me.rtbABALL.Multiline = False
        Me.rtbABALL.Name = "rtbABALL"
        Me.rtbABALL.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbABALL.Size = New System.Drawing.Size(45, 21)
        Me.rtbABALL.TabIndex = 47
        Me.rtbABALL.Tag = "D|0|255|"
        Me.rtbABALL.Text = ""
        '
        'cmbSelectChan
        '
        Me.cmbSelectChan.FormattingEnabled = True
        Me.cmbSelectChan.Items.AddRange(New Object() {"Channel 1", "Channel 2", "Channel 3", "Channel 4", "Channel 5", "Channel 6", "Channel 7", "Channel 8", "Channel Controlled by Hardware", "Lower Edge", "Upper Edge"})
        Me.cmbSelectChan.Location = New System.Drawing.Point(6, 78)
        Me.cmbSelectChan.Name = "cmbSelectChan"
        Me.cmbSelectChan.Size = New System.Drawing.Size(423, 23)
        Me.cmbSelectChan.TabIndex = 77
        '
        'GroupBox8
        '
        Me.GroupBox8.Controls.Add(Me.hsTXFreq)
        Me.GroupBox8.Controls.Add(Me.rtbTXFreq)
        Me.GroupBox8.Location = New System.Drawing.Point(7, 3)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(213, 35)
        Me.GroupBox8.TabIndex = 107
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Tx Freq Trim"
        '
        'hsTXFreq
        '
        Me.hsTXFreq.Location = New System.Drawing.Point(3, 16)
        Me.hsTXFreq.Maximum = 137
        Me.hsTXFreq.Minimum = -127
        Me.hsTXFreq.Name = "hsTXFreq"
        Me.hsTXFreq.Size = New System.Drawing.Size(152, 15)
        Me.hsTXFreq.TabIndex = 1
        '
        'rtbTXFreq
        '
        Me.rtbTXFreq.Location = New System.Drawing.Point(160, 11)
        Me.rtbTXFreq.MaxLength = 4
        Me.rtbTXFreq.Multiline = False
        Me.rtbTXFreq.Name = "rtbTXFreq"
        Me.rtbTXFreq.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTXFreq.Size = New System.Drawing.Size(45, 21)
        Me.rtbTXFreq.TabIndex = 2
        Me.rtbTXFreq.Tag = "D|-127|128|"
        Me.rtbTXFreq.Text = ""
        '
        'tpPwrTbl
        '
        Me.tpPwrTbl.BackColor = System.Drawing.SystemColors.Control
        Me.tpPwrTbl.Controls.Add(Me.txtPwrTblInst)
        Me.tpPwrTbl.Controls.Add(Me.GroupBox1)
        Me.tpPwrTbl.Controls.Add(Me.dgvPwrPot)
        Me.tpPwrTbl.Controls.Add(Me.Label29)
        Me.tpPwrTbl.Controls.Add(Me.Label27)
        Me.tpPwrTbl.Controls.Add(Me.cmbPwrTblPwrLvl)
        Me.tpPwrTbl.Controls.Add(Me.cmbPwrTblFreq)
        Me.tpPwrTbl.Location = New System.Drawing.Point(4, 24)
        Me.tpPwrTbl.Name = "tpPwrTbl"
        Me.tpPwrTbl.Padding = New System.Windows.Forms.Padding(3)
        Me.tpPwrTbl.Size = New System.Drawing.Size(742, 391)
        Me.tpPwrTbl.TabIndex = 1
        Me.tpPwrTbl.Text = "Power Table"
        '
        'txtPwrTblInst
        '
        Me.txtPwrTblInst.BackColor = System.Drawing.SystemColors.ButtonHighlight
        Me.txtPwrTblInst.Location = New System.Drawing.Point(18, 95)
        Me.txtPwrTblInst.Multiline = True
        Me.txtPwrTblInst.Name = "txtPwrTblInst"
        Me.txtPwrTblInst.ReadOnly = True
        Me.txtPwrTblInst.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.txtPwrTblInst.Size = New System.Drawing.Size(342, 145)
        Me.txtPwrTblInst.TabIndex = 94
        Me.txtPwrTblInst.Text = resources.GetString("txtPwrTblInst.Text")
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.rtbPwrTblPot)
        Me.GroupBox1.Controls.Add(Me.hsPwrTblPot)
        Me.GroupBox1.Location = New System.Drawing.Point(18, 52)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(342, 38)
        Me.GroupBox1.TabIndex = 90
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Pot Value"
        '
        'rtbPwrTblPot
        '
        Me.rtbPwrTblPot.Location = New System.Drawing.Point(298, 12)
        Me.rtbPwrTblPot.MaxLength = 3
        Me.rtbPwrTblPot.Multiline = False
        Me.rtbPwrTblPot.Name = "rtbPwrTblPot"
        Me.rtbPwrTblPot.ReadOnly = True
        Me.rtbPwrTblPot.Size = New System.Drawing.Size(38, 21)
        Me.rtbPwrTblPot.TabIndex = 85
        Me.rtbPwrTblPot.Tag = "D|0|255|"
        Me.rtbPwrTblPot.Text = ""
        '
        'hsPwrTblPot
        '
        Me.hsPwrTblPot.Location = New System.Drawing.Point(9, 15)
        Me.hsPwrTblPot.Maximum = 264
        Me.hsPwrTblPot.Name = "hsPwrTblPot"
        Me.hsPwrTblPot.Size = New System.Drawing.Size(277, 18)
        Me.hsPwrTblPot.TabIndex = 84
        '
        'dgvPwrPot
        '
        Me.dgvPwrPot.AllowUserToAddRows = False
        Me.dgvPwrPot.AllowUserToDeleteRows = False
        Me.dgvPwrPot.AllowUserToResizeColumns = False
        Me.dgvPwrPot.AllowUserToResizeRows = False
        Me.dgvPwrPot.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.AllCells
        Me.dgvPwrPot.ClipboardCopyMode = System.Windows.Forms.DataGridViewClipboardCopyMode.Disable
        DataGridViewCellStyle11.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        DataGridViewCellStyle11.BackColor = System.Drawing.SystemColors.Control
        DataGridViewCellStyle11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle11.ForeColor = System.Drawing.SystemColors.WindowText
        DataGridViewCellStyle11.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle11.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle11.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgvPwrPot.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle11
        Me.dgvPwrPot.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.DisableResizing
        DataGridViewCellStyle12.Alignment = System.Windows.Forms.DataGridViewContentAlignment.BottomRight
        DataGridViewCellStyle12.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle12.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle12.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle12.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle12.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle12.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPwrPot.DefaultCellStyle = DataGridViewCellStyle12
        Me.dgvPwrPot.Enabled = False
        Me.dgvPwrPot.Location = New System.Drawing.Point(18, 246)
        Me.dgvPwrPot.MultiSelect = False
        Me.dgvPwrPot.Name = "dgvPwrPot"
        Me.dgvPwrPot.ReadOnly = True
        Me.dgvPwrPot.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.AutoSizeToAllHeaders
        Me.dgvPwrPot.RowTemplate.DefaultCellStyle.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleCenter
        Me.dgvPwrPot.RowTemplate.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.dgvPwrPot.Size = New System.Drawing.Size(566, 135)
        Me.dgvPwrPot.TabIndex = 93
        '
        'Label29
        '
        Me.Label29.AutoSize = True
        Me.Label29.Location = New System.Drawing.Point(230, 3)
        Me.Label29.Name = "Label29"
        Me.Label29.Size = New System.Drawing.Size(74, 15)
        Me.Label29.TabIndex = 88
        Me.Label29.Text = "Power Level"
        '
        'Label27
        '
        Me.Label27.AutoSize = True
        Me.Label27.Location = New System.Drawing.Point(49, 3)
        Me.Label27.Name = "Label27"
        Me.Label27.Size = New System.Drawing.Size(64, 15)
        Me.Label27.TabIndex = 87
        Me.Label27.Text = "Frequency"
        '
        'cmbPwrTblPwrLvl
        '
        Me.cmbPwrTblPwrLvl.FormattingEnabled = True
        Me.cmbPwrTblPwrLvl.Location = New System.Drawing.Point(208, 23)
        Me.cmbPwrTblPwrLvl.MaxLength = 4
        Me.cmbPwrTblPwrLvl.Name = "cmbPwrTblPwrLvl"
        Me.cmbPwrTblPwrLvl.Size = New System.Drawing.Size(152, 23)
        Me.cmbPwrTblPwrLvl.TabIndex = 83
        '
        'cmbPwrTblFreq
        '
        Me.cmbPwrTblFreq.FormattingEnabled = True
        Me.cmbPwrTblFreq.Location = New System.Drawing.Point(19, 23)
        Me.cmbPwrTblFreq.MaxLength = 9
        Me.cmbPwrTblFreq.Name = "cmbPwrTblFreq"
        Me.cmbPwrTblFreq.Size = New System.Drawing.Size(152, 23)
        Me.cmbPwrTblFreq.Sorted = True
        Me.cmbPwrTblFreq.TabIndex = 82
        '
        'tpRSSI
        '
        Me.tpRSSI.BackColor = System.Drawing.SystemColors.Control
        Me.tpRSSI.Controls.Add(Me.btCD_CAL_HI)
        Me.tpRSSI.Controls.Add(Me.btCD_CAL_LOW)
        Me.tpRSSI.Controls.Add(Me.rtbRX_AlignFreq)
        Me.tpRSSI.Controls.Add(Me.lblRX_AlignFreq)
        Me.tpRSSI.Controls.Add(Me.rtbCDCalibInst)
        Me.tpRSSI.Controls.Add(Me.lblCD_CAL_HI)
        Me.tpRSSI.Controls.Add(Me.lblCD_CAL_LOW)
        Me.tpRSSI.Controls.Add(Me.rtbCD_CAL_LOW)
        Me.tpRSSI.Controls.Add(Me.rtbCD_CAL_HI)
        Me.tpRSSI.Location = New System.Drawing.Point(4, 24)
        Me.tpRSSI.Name = "tpRSSI"
        Me.tpRSSI.Size = New System.Drawing.Size(742, 391)
        Me.tpRSSI.TabIndex = 2
        Me.tpRSSI.Text = "Carrier Detect Calibration"
        '
        'btCD_CAL_HI
        '
        Me.btCD_CAL_HI.Location = New System.Drawing.Point(125, 36)
        Me.btCD_CAL_HI.Name = "btCD_CAL_HI"
        Me.btCD_CAL_HI.Size = New System.Drawing.Size(70, 25)
        Me.btCD_CAL_HI.TabIndex = 102
        Me.btCD_CAL_HI.Text = "-80 dbm"
        Me.btCD_CAL_HI.UseVisualStyleBackColor = True
        '
        'btCD_CAL_LOW
        '
        Me.btCD_CAL_LOW.Location = New System.Drawing.Point(365, 34)
        Me.btCD_CAL_LOW.Name = "btCD_CAL_LOW"
        Me.btCD_CAL_LOW.Size = New System.Drawing.Size(74, 27)
        Me.btCD_CAL_LOW.TabIndex = 101
        Me.btCD_CAL_LOW.Text = "-110 dbm"
        Me.btCD_CAL_LOW.UseVisualStyleBackColor = True
        '
        'rtbRX_AlignFreq
        '
        Me.rtbRX_AlignFreq.BackColor = System.Drawing.SystemColors.Window
        Me.rtbRX_AlignFreq.Location = New System.Drawing.Point(125, 10)
        Me.rtbRX_AlignFreq.Multiline = False
        Me.rtbRX_AlignFreq.Name = "rtbRX_AlignFreq"
        Me.rtbRX_AlignFreq.ReadOnly = True
        Me.rtbRX_AlignFreq.Size = New System.Drawing.Size(159, 22)
        Me.rtbRX_AlignFreq.TabIndex = 100
        Me.rtbRX_AlignFreq.Tag = ""
        Me.rtbRX_AlignFreq.Text = ""
        '
        'lblRX_AlignFreq
        '
        Me.lblRX_AlignFreq.AutoSize = True
        Me.lblRX_AlignFreq.Location = New System.Drawing.Point(5, 13)
        Me.lblRX_AlignFreq.Name = "lblRX_AlignFreq"
        Me.lblRX_AlignFreq.Size = New System.Drawing.Size(114, 15)
        Me.lblRX_AlignFreq.TabIndex = 99
        Me.lblRX_AlignFreq.Text = "Receive Frequency:"
        '
        'rtbCDCalibInst
        '
        Me.rtbCDCalibInst.BackColor = System.Drawing.SystemColors.Window
        Me.rtbCDCalibInst.Location = New System.Drawing.Point(8, 66)
        Me.rtbCDCalibInst.Name = "rtbCDCalibInst"
        Me.rtbCDCalibInst.ReadOnly = True
        Me.rtbCDCalibInst.Size = New System.Drawing.Size(462, 148)
        Me.rtbCDCalibInst.TabIndex = 98
        Me.rtbCDCalibInst.Text = resources.GetString("rtbCDCalibInst.Text")
        '
        'lblCD_CAL_HI
        '
        Me.lblCD_CAL_HI.AutoSize = True
        Me.lblCD_CAL_HI.Location = New System.Drawing.Point(5, 41)
        Me.lblCD_CAL_HI.Name = "lblCD_CAL_HI"
        Me.lblCD_CAL_HI.Size = New System.Drawing.Size(109, 15)
        Me.lblCD_CAL_HI.TabIndex = 97
        Me.lblCD_CAL_HI.Text = "Carrier Detect high"
        '
        'lblCD_CAL_LOW
        '
        Me.lblCD_CAL_LOW.AutoSize = True
        Me.lblCD_CAL_LOW.Location = New System.Drawing.Point(255, 41)
        Me.lblCD_CAL_LOW.Name = "lblCD_CAL_LOW"
        Me.lblCD_CAL_LOW.Size = New System.Drawing.Size(104, 15)
        Me.lblCD_CAL_LOW.TabIndex = 96
        Me.lblCD_CAL_LOW.Text = "Carrier Detect low"
        '
        'rtbCD_CAL_LOW
        '
        Me.rtbCD_CAL_LOW.Location = New System.Drawing.Point(445, 39)
        Me.rtbCD_CAL_LOW.MaxLength = 6
        Me.rtbCD_CAL_LOW.Name = "rtbCD_CAL_LOW"
        Me.rtbCD_CAL_LOW.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCD_CAL_LOW.Size = New System.Drawing.Size(45, 22)
        Me.rtbCD_CAL_LOW.TabIndex = 94
        Me.rtbCD_CAL_LOW.Tag = "D|-137|-67|"
        Me.rtbCD_CAL_LOW.Text = ""
        Me.rtbCD_CAL_LOW.Visible = False
        '
        'rtbCD_CAL_HI
        '
        Me.rtbCD_CAL_HI.Location = New System.Drawing.Point(201, 37)
        Me.rtbCD_CAL_HI.MaxLength = 6
        Me.rtbCD_CAL_HI.Name = "rtbCD_CAL_HI"
        Me.rtbCD_CAL_HI.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCD_CAL_HI.Size = New System.Drawing.Size(45, 22)
        Me.rtbCD_CAL_HI.TabIndex = 95
        Me.rtbCD_CAL_HI.Tag = "D|-137|-67|"
        Me.rtbCD_CAL_HI.Text = ""
        Me.rtbCD_CAL_HI.Visible = False
        '
        'tpRadioUsg
        '
        Me.tpRadioUsg.BackColor = System.Drawing.SystemColors.Control
        Me.tpRadioUsg.Controls.Add(Me.btnReadUsage)
        Me.tpRadioUsg.Controls.Add(Me.lblTimesTurnOff2)
        Me.tpRadioUsg.Controls.Add(Me.TableLayoutPanel4)
        Me.tpRadioUsg.Controls.Add(Me.lblTimesTurnOn2)
        Me.tpRadioUsg.Controls.Add(Me.lblTimesTurnOff)
        Me.tpRadioUsg.Controls.Add(Me.lblTimesTurnOn)
        Me.tpRadioUsg.Location = New System.Drawing.Point(4, 24)
        Me.tpRadioUsg.Name = "tpRadioUsg"
        Me.tpRadioUsg.Padding = New System.Windows.Forms.Padding(3)
        Me.tpRadioUsg.Size = New System.Drawing.Size(759, 425)
        Me.tpRadioUsg.TabIndex = 7
        Me.tpRadioUsg.Text = "Radio Usage"
        '
        'btnReadUsage
        '
        Me.btnReadUsage.Location = New System.Drawing.Point(575, 13)
        Me.btnReadUsage.Name = "btnReadUsage"
        Me.btnReadUsage.Size = New System.Drawing.Size(128, 33)
        Me.btnReadUsage.TabIndex = 24
        Me.btnReadUsage.Text = "Read Usage"
        Me.btnReadUsage.UseVisualStyleBackColor = True
        '
        'lblTimesTurnOff2
        '
        Me.lblTimesTurnOff2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimesTurnOff2.AutoSize = True
        Me.lblTimesTurnOff2.Location = New System.Drawing.Point(11, 350)
        Me.lblTimesTurnOff2.Name = "lblTimesTurnOff2"
        Me.lblTimesTurnOff2.Size = New System.Drawing.Size(129, 15)
        Me.lblTimesTurnOff2.TabIndex = 22
        Me.lblTimesTurnOff2.Text = "Times Radio Turns Off"
        Me.lblTimesTurnOff2.Visible = False
        '
        'TableLayoutPanel4
        '
        Me.TableLayoutPanel4.AutoSize = True
        Me.TableLayoutPanel4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel4.ColumnCount = 2
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel4.Controls.Add(Me.lblRadioOnTime, 1, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTXSynthOOL2, 0, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.lblRadioOnTime2, 0, 0)
        Me.TableLayoutPanel4.Controls.Add(Me.lblRXSynthOOL2, 0, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTotal_TX_Time, 1, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTOT_Act2, 0, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTXSynthOOL, 1, 9)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTimeOverFBTemp2, 0, 6)
        Me.TableLayoutPanel4.Controls.Add(Me.lblNumofPTTs, 1, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTimeOver752, 0, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMaxTemp, 1, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMinTemp2, 0, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblRXSynthOOL, 1, 8)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMaxTemp2, 0, 3)
        Me.TableLayoutPanel4.Controls.Add(Me.lblMinTemp, 1, 4)
        Me.TableLayoutPanel4.Controls.Add(Me.lblNumofPTTs2, 0, 2)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTimeOver75, 1, 5)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTotal_TX_Time2, 0, 1)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTOT_Act, 1, 7)
        Me.TableLayoutPanel4.Controls.Add(Me.lblTimeOverFBTemp, 1, 6)
        Me.TableLayoutPanel4.Location = New System.Drawing.Point(7, 6)
        Me.TableLayoutPanel4.Name = "TableLayoutPanel4"
        Me.TableLayoutPanel4.RowCount = 10
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 9.090908!))
        Me.TableLayoutPanel4.Size = New System.Drawing.Size(405, 284)
        Me.TableLayoutPanel4.TabIndex = 23
        '
        'lblRadioOnTime
        '
        Me.lblRadioOnTime.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRadioOnTime.AutoSize = True
        Me.lblRadioOnTime.Location = New System.Drawing.Point(307, 7)
        Me.lblRadioOnTime.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRadioOnTime.Name = "lblRadioOnTime"
        Me.lblRadioOnTime.Size = New System.Drawing.Size(97, 15)
        Me.lblRadioOnTime.TabIndex = 1
        Me.lblRadioOnTime.Text = "lblRadioOnTime"
        '
        'lblTXSynthOOL2
        '
        Me.lblTXSynthOOL2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXSynthOOL2.AutoSize = True
        Me.lblTXSynthOOL2.Location = New System.Drawing.Point(4, 260)
        Me.lblTXSynthOOL2.Name = "lblTXSynthOOL2"
        Me.lblTXSynthOOL2.Size = New System.Drawing.Size(197, 15)
        Me.lblTXSynthOOL2.TabIndex = 18
        Me.lblTXSynthOOL2.Text = "Times TX  Synthesizer Out Of Lock."
        '
        'lblRadioOnTime2
        '
        Me.lblRadioOnTime2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRadioOnTime2.AutoSize = True
        Me.lblRadioOnTime2.Location = New System.Drawing.Point(4, 7)
        Me.lblRadioOnTime2.Name = "lblRadioOnTime2"
        Me.lblRadioOnTime2.Size = New System.Drawing.Size(93, 15)
        Me.lblRadioOnTime2.TabIndex = 0
        Me.lblRadioOnTime2.Text = "Radio On Time:"
        '
        'lblRXSynthOOL2
        '
        Me.lblRXSynthOOL2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRXSynthOOL2.AutoSize = True
        Me.lblRXSynthOOL2.Location = New System.Drawing.Point(4, 231)
        Me.lblRXSynthOOL2.Name = "lblRXSynthOOL2"
        Me.lblRXSynthOOL2.Size = New System.Drawing.Size(199, 15)
        Me.lblRXSynthOOL2.TabIndex = 16
        Me.lblRXSynthOOL2.Text = "Times RX  Synthesizer Out Of Lock."
        '
        'lblTotal_TX_Time
        '
        Me.lblTotal_TX_Time.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTotal_TX_Time.AutoSize = True
        Me.lblTotal_TX_Time.Location = New System.Drawing.Point(300, 35)
        Me.lblTotal_TX_Time.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTotal_TX_Time.Name = "lblTotal_TX_Time"
        Me.lblTotal_TX_Time.Size = New System.Drawing.Size(104, 15)
        Me.lblTotal_TX_Time.TabIndex = 3
        Me.lblTotal_TX_Time.Text = "lblTotal_TX_Time"
        '
        'lblTOT_Act2
        '
        Me.lblTOT_Act2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTOT_Act2.AutoSize = True
        Me.lblTOT_Act2.Location = New System.Drawing.Point(4, 203)
        Me.lblTOT_Act2.Name = "lblTOT_Act2"
        Me.lblTOT_Act2.Size = New System.Drawing.Size(90, 15)
        Me.lblTOT_Act2.TabIndex = 14
        Me.lblTOT_Act2.Text = "TOT Activations"
        '
        'lblTXSynthOOL
        '
        Me.lblTXSynthOOL.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTXSynthOOL.AutoSize = True
        Me.lblTXSynthOOL.Location = New System.Drawing.Point(316, 260)
        Me.lblTXSynthOOL.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTXSynthOOL.Name = "lblTXSynthOOL"
        Me.lblTXSynthOOL.Size = New System.Drawing.Size(88, 15)
        Me.lblTXSynthOOL.TabIndex = 19
        Me.lblTXSynthOOL.Text = "lvlTXSynthOOL"
        '
        'lblTimeOverFBTemp2
        '
        Me.lblTimeOverFBTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimeOverFBTemp2.AutoSize = True
        Me.lblTimeOverFBTemp2.Location = New System.Drawing.Point(4, 175)
        Me.lblTimeOverFBTemp2.Name = "lblTimeOverFBTemp2"
        Me.lblTimeOverFBTemp2.Size = New System.Drawing.Size(205, 15)
        Me.lblTimeOverFBTemp2.TabIndex = 12
        Me.lblTimeOverFBTemp2.Text = "Time Over PA FoldbackTemperature"
        '
        'lblNumofPTTs
        '
        Me.lblNumofPTTs.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblNumofPTTs.AutoSize = True
        Me.lblNumofPTTs.Location = New System.Drawing.Point(319, 63)
        Me.lblNumofPTTs.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblNumofPTTs.Name = "lblNumofPTTs"
        Me.lblNumofPTTs.Size = New System.Drawing.Size(85, 15)
        Me.lblNumofPTTs.TabIndex = 5
        Me.lblNumofPTTs.Text = "lblNumofPTTs"
        '
        'lblTimeOver752
        '
        Me.lblTimeOver752.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimeOver752.AutoSize = True
        Me.lblTimeOver752.Location = New System.Drawing.Point(4, 147)
        Me.lblTimeOver752.Name = "lblTimeOver752"
        Me.lblTimeOver752.Size = New System.Drawing.Size(96, 15)
        Me.lblTimeOver752.TabIndex = 10
        Me.lblTimeOver752.Text = "Time Over 75° C"
        '
        'lblMaxTemp
        '
        Me.lblMaxTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMaxTemp.AutoSize = True
        Me.lblMaxTemp.Location = New System.Drawing.Point(328, 91)
        Me.lblMaxTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblMaxTemp.Name = "lblMaxTemp"
        Me.lblMaxTemp.Size = New System.Drawing.Size(76, 15)
        Me.lblMaxTemp.TabIndex = 7
        Me.lblMaxTemp.Text = "lblMaxTemp"
        '
        'lblMinTemp2
        '
        Me.lblMinTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMinTemp2.AutoSize = True
        Me.lblMinTemp2.Location = New System.Drawing.Point(4, 119)
        Me.lblMinTemp2.Name = "lblMinTemp2"
        Me.lblMinTemp2.Size = New System.Drawing.Size(134, 15)
        Me.lblMinTemp2.TabIndex = 8
        Me.lblMinTemp2.Text = "Minimum Temperature"
        '
        'lblRXSynthOOL
        '
        Me.lblRXSynthOOL.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblRXSynthOOL.AutoSize = True
        Me.lblRXSynthOOL.Location = New System.Drawing.Point(314, 231)
        Me.lblRXSynthOOL.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblRXSynthOOL.Name = "lblRXSynthOOL"
        Me.lblRXSynthOOL.Size = New System.Drawing.Size(90, 15)
        Me.lblRXSynthOOL.TabIndex = 17
        Me.lblRXSynthOOL.Text = "lvlRXSynthOOL"
        '
        'lblMaxTemp2
        '
        Me.lblMaxTemp2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblMaxTemp2.AutoSize = True
        Me.lblMaxTemp2.Location = New System.Drawing.Point(4, 91)
        Me.lblMaxTemp2.Name = "lblMaxTemp2"
        Me.lblMaxTemp2.Size = New System.Drawing.Size(137, 15)
        Me.lblMaxTemp2.TabIndex = 6
        Me.lblMaxTemp2.Text = "Maximum Temperature"
        '
        'lblMinTemp
        '
        Me.lblMinTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblMinTemp.AutoSize = True
        Me.lblMinTemp.Location = New System.Drawing.Point(331, 119)
        Me.lblMinTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblMinTemp.Name = "lblMinTemp"
        Me.lblMinTemp.Size = New System.Drawing.Size(73, 15)
        Me.lblMinTemp.TabIndex = 9
        Me.lblMinTemp.Text = "lblMinTemp"
        '
        'lblNumofPTTs2
        '
        Me.lblNumofPTTs2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNumofPTTs2.AutoSize = True
        Me.lblNumofPTTs2.Location = New System.Drawing.Point(4, 63)
        Me.lblNumofPTTs2.Name = "lblNumofPTTs2"
        Me.lblNumofPTTs2.Size = New System.Drawing.Size(98, 15)
        Me.lblNumofPTTs2.TabIndex = 4
        Me.lblNumofPTTs2.Text = "Number Of PTTs"
        '
        'lblTimeOver75
        '
        Me.lblTimeOver75.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimeOver75.AutoSize = True
        Me.lblTimeOver75.Location = New System.Drawing.Point(317, 147)
        Me.lblTimeOver75.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimeOver75.Name = "lblTimeOver75"
        Me.lblTimeOver75.Size = New System.Drawing.Size(87, 15)
        Me.lblTimeOver75.TabIndex = 11
        Me.lblTimeOver75.Text = "lblTimeOver75"
        '
        'lblTotal_TX_Time2
        '
        Me.lblTotal_TX_Time2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTotal_TX_Time2.AutoSize = True
        Me.lblTotal_TX_Time2.Location = New System.Drawing.Point(4, 35)
        Me.lblTotal_TX_Time2.Name = "lblTotal_TX_Time2"
        Me.lblTotal_TX_Time2.Size = New System.Drawing.Size(83, 15)
        Me.lblTotal_TX_Time2.TabIndex = 2
        Me.lblTotal_TX_Time2.Text = "Total TX Time"
        '
        'lblTOT_Act
        '
        Me.lblTOT_Act.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTOT_Act.AutoSize = True
        Me.lblTOT_Act.Location = New System.Drawing.Point(338, 203)
        Me.lblTOT_Act.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTOT_Act.Name = "lblTOT_Act"
        Me.lblTOT_Act.Size = New System.Drawing.Size(66, 15)
        Me.lblTOT_Act.TabIndex = 15
        Me.lblTOT_Act.Text = "lblTOT_Act"
        '
        'lblTimeOverFBTemp
        '
        Me.lblTimeOverFBTemp.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimeOverFBTemp.AutoSize = True
        Me.lblTimeOverFBTemp.Location = New System.Drawing.Point(284, 175)
        Me.lblTimeOverFBTemp.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimeOverFBTemp.Name = "lblTimeOverFBTemp"
        Me.lblTimeOverFBTemp.Size = New System.Drawing.Size(120, 15)
        Me.lblTimeOverFBTemp.TabIndex = 13
        Me.lblTimeOverFBTemp.Text = "lblTimeOverFBTemp"
        '
        'lblTimesTurnOn2
        '
        Me.lblTimesTurnOn2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTimesTurnOn2.AutoSize = True
        Me.lblTimesTurnOn2.Location = New System.Drawing.Point(11, 323)
        Me.lblTimesTurnOn2.Name = "lblTimesTurnOn2"
        Me.lblTimesTurnOn2.Size = New System.Drawing.Size(130, 15)
        Me.lblTimesTurnOn2.TabIndex = 20
        Me.lblTimesTurnOn2.Text = "Times Radio Turns On"
        Me.lblTimesTurnOn2.Visible = False
        '
        'lblTimesTurnOff
        '
        Me.lblTimesTurnOff.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimesTurnOff.AutoSize = True
        Me.lblTimesTurnOff.Location = New System.Drawing.Point(254, 350)
        Me.lblTimesTurnOff.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimesTurnOff.Name = "lblTimesTurnOff"
        Me.lblTimesTurnOff.Size = New System.Drawing.Size(94, 15)
        Me.lblTimesTurnOff.TabIndex = 23
        Me.lblTimesTurnOff.Text = "lblTimesTurnOff"
        Me.lblTimesTurnOff.Visible = False
        '
        'lblTimesTurnOn
        '
        Me.lblTimesTurnOn.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.lblTimesTurnOn.AutoSize = True
        Me.lblTimesTurnOn.Location = New System.Drawing.Point(253, 323)
        Me.lblTimesTurnOn.Margin = New System.Windows.Forms.Padding(3, 0, 0, 0)
        Me.lblTimesTurnOn.Name = "lblTimesTurnOn"
        Me.lblTimesTurnOn.Size = New System.Drawing.Size(95, 15)
        Me.lblTimesTurnOn.TabIndex = 21
        Me.lblTimesTurnOn.Text = "lblTimesTurnOn"
        Me.lblTimesTurnOn.Visible = False
        '
        'tpSummary
        '
        Me.tpSummary.BackColor = System.Drawing.SystemColors.Control
        Me.tpSummary.Controls.Add(Me.pnllSumBandFrerq)
        Me.tpSummary.Controls.Add(Me.gbSumRadioID)
        Me.tpSummary.Location = New System.Drawing.Point(4, 24)
        Me.tpSummary.Name = "tpSummary"
        Me.tpSummary.Padding = New System.Windows.Forms.Padding(23, 1, 0, 0)
        Me.tpSummary.Size = New System.Drawing.Size(759, 425)
        Me.tpSummary.TabIndex = 3
        Me.tpSummary.Text = "Summary"
        '
        'pnllSumBandFrerq
        '
        Me.pnllSumBandFrerq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.pnllSumBandFrerq.Controls.Add(Me.TableLayoutPanel1)
        Me.pnllSumBandFrerq.Controls.Add(Me.lblSumBandFrerq)
        Me.pnllSumBandFrerq.Location = New System.Drawing.Point(7, 197)
        Me.pnllSumBandFrerq.Name = "pnllSumBandFrerq"
        Me.pnllSumBandFrerq.Size = New System.Drawing.Size(426, 217)
        Me.pnllSumBandFrerq.TabIndex = 191
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.lblSumLowBandEdge, 1, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSumUpperBandEdge, 1, 2)
        Me.TableLayoutPanel1.Controls.Add(Me.lblFreqProgLim, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSumLowBandEdge2, 0, 1)
        Me.TableLayoutPanel1.Controls.Add(Me.lblSumUpperBandEdge2, 0, 2)
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(-2, 28)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 3
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(423, 65)
        Me.TableLayoutPanel1.TabIndex = 190
        '
        'lblSumLowBandEdge
        '
        Me.lblSumLowBandEdge.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblSumLowBandEdge.AutoSize = True
        Me.lblSumLowBandEdge.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumLowBandEdge.Location = New System.Drawing.Point(192, 23)
        Me.lblSumLowBandEdge.Name = "lblSumLowBandEdge"
        Me.lblSumLowBandEdge.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSumLowBandEdge.Size = New System.Drawing.Size(132, 19)
        Me.lblSumLowBandEdge.TabIndex = 195
        Me.lblSumLowBandEdge.Text = "lblSumLowBandEdge"
        '
        'lblSumUpperBandEdge
        '
        Me.lblSumUpperBandEdge.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSumUpperBandEdge.AutoSize = True
        Me.lblSumUpperBandEdge.Location = New System.Drawing.Point(192, 46)
        Me.lblSumUpperBandEdge.Name = "lblSumUpperBandEdge"
        Me.lblSumUpperBandEdge.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSumUpperBandEdge.Size = New System.Drawing.Size(143, 15)
        Me.lblSumUpperBandEdge.TabIndex = 194
        Me.lblSumUpperBandEdge.Text = "lblSumUpperBandEdge"
        '
        'lblFreqProgLim
        '
        Me.lblFreqProgLim.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFreqProgLim.AutoSize = True
        Me.lblFreqProgLim.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFreqProgLim.Location = New System.Drawing.Point(5, 4)
        Me.lblFreqProgLim.Name = "lblFreqProgLim"
        Me.lblFreqProgLim.Size = New System.Drawing.Size(179, 15)
        Me.lblFreqProgLim.TabIndex = 50
        Me.lblFreqProgLim.Text = "Frequency Programming Limits"
        '
        'lblSumLowBandEdge2
        '
        Me.lblSumLowBandEdge2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSumLowBandEdge2.AutoSize = True
        Me.lblSumLowBandEdge2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSumLowBandEdge2.Location = New System.Drawing.Point(5, 25)
        Me.lblSumLowBandEdge2.Name = "lblSumLowBandEdge2"
        Me.lblSumLowBandEdge2.Size = New System.Drawing.Size(104, 15)
        Me.lblSumLowBandEdge2.TabIndex = 154
    End Sub

End Class
