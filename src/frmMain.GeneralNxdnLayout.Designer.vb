Partial Class frmMain
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart2()
        '
        'rtbRXFreq_3
        '
        Me.rtbRXFreq_3.Size = New System.Drawing.Size(85, 19)
        Me.rtbRXFreq_3.TabIndex = 157
        Me.rtbRXFreq_3.Text = ""
        '
        'rtbRXFreq_4
        '
        Me.rtbRXFreq_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRXFreq_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbRXFreq_4.Location = New System.Drawing.Point(452, 155)
        Me.rtbRXFreq_4.MaxLength = 10
        Me.rtbRXFreq_4.Name = "rtbRXFreq_4"
        Me.rtbRXFreq_4.Size = New System.Drawing.Size(85, 19)
        Me.rtbRXFreq_4.TabIndex = 158
        Me.rtbRXFreq_4.Text = ""
        '
        'lblTX_Freq
        '
        Me.lblTX_Freq.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTX_Freq.AutoSize = True
        Me.lblTX_Freq.Location = New System.Drawing.Point(360, 6)
        Me.lblTX_Freq.Name = "lblTX_Freq"
        Me.lblTX_Freq.Size = New System.Drawing.Size(74, 13)
        Me.lblTX_Freq.TabIndex = 101
        Me.lblTX_Freq.Text = "TX Frequency"
        Me.lblTX_Freq.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'rtbTXFreq_1
        '
        Me.rtbTXFreq_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTXFreq_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_1.Location = New System.Drawing.Point(360, 35)
        Me.rtbTXFreq_1.MaxLength = 10
        Me.rtbTXFreq_1.Name = "rtbTXFreq_1"
        Me.rtbTXFreq_1.Size = New System.Drawing.Size(85, 19)
        Me.rtbTXFreq_1.TabIndex = 145
        Me.rtbTXFreq_1.Tag = ""
        Me.rtbTXFreq_1.Text = ""
        '
        'rtbTXFreq_2
        '
        Me.rtbTXFreq_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTXFreq_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_2.Location = New System.Drawing.Point(360, 75)
        Me.rtbTXFreq_2.MaxLength = 10
        Me.rtbTXFreq_2.Name = "rtbTXFreq_2"
        Me.rtbTXFreq_2.Size = New System.Drawing.Size(85, 19)
        Me.rtbTXFreq_2.TabIndex = 149
        Me.rtbTXFreq_2.Tag = ""
        Me.rtbTXFreq_2.Text = ""
        '
        'rtbTXFreq_3
        '
        Me.rtbTXFreq_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTXFreq_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_3.Location = New System.Drawing.Point(360, 115)
        Me.rtbTXFreq_3.MaxLength = 10
        Me.rtbTXFreq_3.Name = "rtbTXFreq_3"
        Me.rtbTXFreq_3.Size = New System.Drawing.Size(85, 19)
        Me.rtbTXFreq_3.TabIndex = 150
        Me.rtbTXFreq_3.Tag = ""
        Me.rtbTXFreq_3.Text = ""
        '
        'rtbTXFreq_4
        '
        Me.rtbTXFreq_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTXFreq_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTXFreq_4.Location = New System.Drawing.Point(360, 155)
        Me.rtbTXFreq_4.MaxLength = 10
        Me.rtbTXFreq_4.Name = "rtbTXFreq_4"
        Me.rtbTXFreq_4.Size = New System.Drawing.Size(85, 19)
        Me.rtbTXFreq_4.TabIndex = 151
        Me.rtbTXFreq_4.Tag = ""
        Me.rtbTXFreq_4.Text = ""
        '
        'tpGeneral
        '
        Me.tpGeneral.BackColor = System.Drawing.SystemColors.Control
        Me.tpGeneral.Controls.Add(Me.gbUartRate)
        Me.tpGeneral.Controls.Add(Me.rtbCustID)
        Me.tpGeneral.Controls.Add(Me.LblCustomerID)
        Me.tpGeneral.Controls.Add(Me.tlpPower1)
        Me.tpGeneral.Controls.Add(Me.gbTXTimeOutTimer)
        Me.tpGeneral.Controls.Add(Me.gbCOMNHIPWR)
        Me.tpGeneral.Controls.Add(Me.gbTestPin)
        Me.tpGeneral.Controls.Add(Me.gbRedLed)
        Me.tpGeneral.Controls.Add(Me.gbGreenLed)
        Me.tpGeneral.Location = New System.Drawing.Point(4, 24)
        Me.tpGeneral.Name = "tpGeneral"
        Me.tpGeneral.Padding = New System.Windows.Forms.Padding(3)
        Me.tpGeneral.Size = New System.Drawing.Size(759, 425)
        Me.tpGeneral.TabIndex = 1
        Me.tpGeneral.Text = "General"
        '
        'gbUartRate
        '
        Me.gbUartRate.Controls.Add(Me.rbUart2400)
        Me.gbUartRate.Controls.Add(Me.rbUart4800)
        Me.gbUartRate.Controls.Add(Me.rbUart9600)
        Me.gbUartRate.Controls.Add(Me.rbUart19200)
        Me.gbUartRate.Controls.Add(Me.rbUart38400)
        Me.gbUartRate.Location = New System.Drawing.Point(595, 191)
        Me.gbUartRate.Name = "gbUartRate"
        Me.gbUartRate.Size = New System.Drawing.Size(150, 130)
        Me.gbUartRate.TabIndex = 151
        Me.gbUartRate.TabStop = False
        Me.gbUartRate.Text = "Comm Port Baud Rate"
        '
        'rbUart2400
        '
        Me.rbUart2400.AutoSize = True
        Me.rbUart2400.Location = New System.Drawing.Point(12, 99)
        Me.rbUart2400.Name = "rbUart2400"
        Me.rbUart2400.Size = New System.Drawing.Size(53, 19)
        Me.rbUart2400.TabIndex = 6
        Me.rbUart2400.TabStop = True
        Me.rbUart2400.Text = "2400"
        Me.rbUart2400.UseVisualStyleBackColor = True
        '
        'rbUart4800
        '
        Me.rbUart4800.AutoSize = True
        Me.rbUart4800.Location = New System.Drawing.Point(12, 79)
        Me.rbUart4800.Name = "rbUart4800"
        Me.rbUart4800.Size = New System.Drawing.Size(53, 19)
        Me.rbUart4800.TabIndex = 5
        Me.rbUart4800.TabStop = True
        Me.rbUart4800.Text = "4800"
        Me.rbUart4800.UseVisualStyleBackColor = True
        '
        'rbUart9600
        '
        Me.rbUart9600.AutoSize = True
        Me.rbUart9600.Location = New System.Drawing.Point(12, 60)
        Me.rbUart9600.Name = "rbUart9600"
        Me.rbUart9600.Size = New System.Drawing.Size(53, 19)
        Me.rbUart9600.TabIndex = 4
        Me.rbUart9600.TabStop = True
        Me.rbUart9600.Text = "9600"
        Me.rbUart9600.UseVisualStyleBackColor = True
        '
        'rbUart19200
        '
        Me.rbUart19200.AutoSize = True
        Me.rbUart19200.Location = New System.Drawing.Point(12, 40)
        Me.rbUart19200.Name = "rbUart19200"
        Me.rbUart19200.Size = New System.Drawing.Size(60, 19)
        Me.rbUart19200.TabIndex = 3
        Me.rbUart19200.TabStop = True
        Me.rbUart19200.Text = "19200"
        Me.rbUart19200.UseVisualStyleBackColor = True
        '
        'rbUart38400
        '
        Me.rbUart38400.AutoSize = True
        Me.rbUart38400.Location = New System.Drawing.Point(12, 20)
        Me.rbUart38400.Name = "rbUart38400"
        Me.rbUart38400.Size = New System.Drawing.Size(60, 19)
        Me.rbUart38400.TabIndex = 2
        Me.rbUart38400.TabStop = True
        Me.rbUart38400.Text = "38400"
        Me.rbUart38400.UseVisualStyleBackColor = True
        '
        'rtbCustID
        '
        Me.rtbCustID.Location = New System.Drawing.Point(78, 9)
        Me.rtbCustID.MaxLength = 35
        Me.rtbCustID.Name = "rtbCustID"
        Me.rtbCustID.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCustID.ShowSelectionMargin = True
        Me.rtbCustID.Size = New System.Drawing.Size(272, 21)
        Me.rtbCustID.TabIndex = 149
        Me.rtbCustID.Text = ""
        '
        'LblCustomerID
        '
        Me.LblCustomerID.AutoSize = True
        Me.LblCustomerID.BackColor = System.Drawing.SystemColors.Control
        Me.LblCustomerID.Cursor = System.Windows.Forms.Cursors.Default
        Me.LblCustomerID.Font = New System.Drawing.Font("Arial", 8.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LblCustomerID.ForeColor = System.Drawing.SystemColors.ControlText
        Me.LblCustomerID.Location = New System.Drawing.Point(7, 14)
        Me.LblCustomerID.Name = "LblCustomerID"
        Me.LblCustomerID.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.LblCustomerID.Size = New System.Drawing.Size(65, 14)
        Me.LblCustomerID.TabIndex = 148
        Me.LblCustomerID.Text = "Customer ID"
        '
        'tlpPower1
        '
        Me.tlpPower1.AutoSize = True
        Me.tlpPower1.BackColor = System.Drawing.Color.Transparent
        Me.tlpPower1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpPower1.ColumnCount = 5
        Me.tlpPower1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpPower1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpPower1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpPower1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpPower1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpPower1.Controls.Add(Me.Label51, 4, 0)
        Me.tlpPower1.Controls.Add(Me.chkBCLTxInhibitCH3, 3, 2)
        Me.tlpPower1.Controls.Add(Me.chkBCLTxInhibitCH4, 4, 2)
        Me.tlpPower1.Controls.Add(Me.Label18, 2, 0)
        Me.tlpPower1.Controls.Add(Me.lblPerChVal1, 1, 0)
        Me.tlpPower1.Controls.Add(Me.rtbPWRHCh2, 1, 1)
        Me.tlpPower1.Controls.Add(Me.chkBCLTxInhibitCH2, 2, 2)
        Me.tlpPower1.Controls.Add(Me.lblPerChVal, 0, 0)
        Me.tlpPower1.Controls.Add(Me.chkBCLTxInhibitCH1, 1, 2)
        Me.tlpPower1.Controls.Add(Me.lblBCLTxInhibit, 0, 2)
        Me.tlpPower1.Controls.Add(Me.Label24, 0, 1)
        Me.tlpPower1.Controls.Add(Me.rtbPWRHCh1, 1, 1)
        Me.tlpPower1.Controls.Add(Me.rtbPWRHCh3, 3, 1)
        Me.tlpPower1.Controls.Add(Me.rtbPWRHCh4, 4, 1)
        Me.tlpPower1.Controls.Add(Me.lblPerChVal2, 3, 0)
        Me.tlpPower1.Location = New System.Drawing.Point(2, 273)
        Me.tlpPower1.Name = "tlpPower1"
        Me.tlpPower1.RowCount = 3
        Me.tlpPower1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpPower1.RowStyles.Add(New System.Windows.Forms.RowStyle)
        Me.tlpPower1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpPower1.Size = New System.Drawing.Size(305, 68)
        Me.tlpPower1.TabIndex = 77
        Me.tlpPower1.Tag = "D|0|10000|"
        '
        'Label51
        '
        Me.Label51.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label51.AutoSize = True
        Me.Label51.Location = New System.Drawing.Point(271, 1)
        Me.Label51.Name = "Label51"
        Me.Label51.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label51.Size = New System.Drawing.Size(14, 17)
        Me.Label51.TabIndex = 83
        Me.Label51.Text = "4"
        '
        'chkBCLTxInhibitCH3
        '
        Me.chkBCLTxInhibitCH3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkBCLTxInhibitCH3.AutoSize = True
        Me.chkBCLTxInhibitCH3.BackColor = System.Drawing.SystemColors.Control
        Me.chkBCLTxInhibitCH3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBCLTxInhibitCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBCLTxInhibitCH3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBCLTxInhibitCH3.Location = New System.Drawing.Point(219, 50)
        Me.chkBCLTxInhibitCH3.Name = "chkBCLTxInhibitCH3"
        Me.chkBCLTxInhibitCH3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBCLTxInhibitCH3.Size = New System.Drawing.Size(15, 14)
        Me.chkBCLTxInhibitCH3.TabIndex = 167
        Me.chkBCLTxInhibitCH3.UseVisualStyleBackColor = False
        '
        'chkBCLTxInhibitCH4
        '
        Me.chkBCLTxInhibitCH4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkBCLTxInhibitCH4.AutoSize = True
        Me.chkBCLTxInhibitCH4.BackColor = System.Drawing.SystemColors.Control
        Me.chkBCLTxInhibitCH4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBCLTxInhibitCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBCLTxInhibitCH4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBCLTxInhibitCH4.Location = New System.Drawing.Point(271, 50)
        Me.chkBCLTxInhibitCH4.Name = "chkBCLTxInhibitCH4"
        Me.chkBCLTxInhibitCH4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBCLTxInhibitCH4.Size = New System.Drawing.Size(15, 14)
        Me.chkBCLTxInhibitCH4.TabIndex = 168
        Me.chkBCLTxInhibitCH4.UseVisualStyleBackColor = False
        '
        'Label18
        '
        Me.Label18.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Label18.AutoSize = True
        Me.Label18.Location = New System.Drawing.Point(167, 1)
        Me.Label18.Name = "Label18"
        Me.Label18.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.Label18.Size = New System.Drawing.Size(14, 17)
        Me.Label18.TabIndex = 83
        Me.Label18.Text = "2"
        '
        'lblPerChVal1
        '
        Me.lblPerChVal1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPerChVal1.AutoSize = True
        Me.lblPerChVal1.Location = New System.Drawing.Point(111, 1)
        Me.lblPerChVal1.Name = "lblPerChVal1"
        Me.lblPerChVal1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal1.Size = New System.Drawing.Size(23, 17)
        Me.lblPerChVal1.TabIndex = 0
        Me.lblPerChVal1.Text = "   1"
        '
        'rtbPWRHCh2
        '
        Me.rtbPWRHCh2.Location = New System.Drawing.Point(152, 22)
        Me.rtbPWRHCh2.MaxLength = 5
        Me.rtbPWRHCh2.Multiline = False
        Me.rtbPWRHCh2.Name = "rtbPWRHCh2"
        Me.rtbPWRHCh2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh2.Size = New System.Drawing.Size(45, 21)
        Me.rtbPWRHCh2.TabIndex = 64
        Me.rtbPWRHCh2.Tag = "D|5|35|"
        Me.rtbPWRHCh2.Text = "125"
        '
        'chkBCLTxInhibitCH2
        '
        Me.chkBCLTxInhibitCH2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkBCLTxInhibitCH2.AutoSize = True
        Me.chkBCLTxInhibitCH2.BackColor = System.Drawing.SystemColors.Control
        Me.chkBCLTxInhibitCH2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBCLTxInhibitCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBCLTxInhibitCH2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBCLTxInhibitCH2.Location = New System.Drawing.Point(167, 50)
        Me.chkBCLTxInhibitCH2.Name = "chkBCLTxInhibitCH2"
        Me.chkBCLTxInhibitCH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBCLTxInhibitCH2.Size = New System.Drawing.Size(15, 14)
        Me.chkBCLTxInhibitCH2.TabIndex = 115
        Me.chkBCLTxInhibitCH2.UseVisualStyleBackColor = False
        '
        'lblPerChVal
        '
        Me.lblPerChVal.AutoSize = True
        Me.lblPerChVal.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblPerChVal.Location = New System.Drawing.Point(4, 3)
        Me.lblPerChVal.Name = "lblPerChVal"
        Me.lblPerChVal.Size = New System.Drawing.Size(89, 15)
        Me.lblPerChVal.TabIndex = 0
        Me.lblPerChVal.Text = "Channel"
        '
        'chkBCLTxInhibitCH1
        '
        Me.chkBCLTxInhibitCH1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.chkBCLTxInhibitCH1.AutoSize = True
        Me.chkBCLTxInhibitCH1.BackColor = System.Drawing.SystemColors.Control
        Me.chkBCLTxInhibitCH1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkBCLTxInhibitCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkBCLTxInhibitCH1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkBCLTxInhibitCH1.Location = New System.Drawing.Point(115, 50)
        Me.chkBCLTxInhibitCH1.Name = "chkBCLTxInhibitCH1"
        Me.chkBCLTxInhibitCH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkBCLTxInhibitCH1.Size = New System.Drawing.Size(15, 14)
        Me.chkBCLTxInhibitCH1.TabIndex = 109
        Me.chkBCLTxInhibitCH1.UseVisualStyleBackColor = False
        '
        'lblBCLTxInhibit
        '
        Me.lblBCLTxInhibit.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblBCLTxInhibit.AutoSize = True
        Me.lblBCLTxInhibit.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblBCLTxInhibit.Location = New System.Drawing.Point(4, 50)
        Me.lblBCLTxInhibit.Name = "lblBCLTxInhibit"
        Me.lblBCLTxInhibit.Size = New System.Drawing.Size(44, 13)
        Me.lblBCLTxInhibit.TabIndex = 143
        Me.lblBCLTxInhibit.Text = "TX BCL"
        Me.lblBCLTxInhibit.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label24
        '
        Me.Label24.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label24.AutoSize = True
        Me.Label24.Location = New System.Drawing.Point(4, 25)
        Me.Label24.Name = "Label24"
        Me.Label24.Size = New System.Drawing.Size(89, 15)
        Me.Label24.TabIndex = 79
        Me.Label24.Text = "TX High Power"
        '
        'rtbPWRHCh1
        '
        Me.rtbPWRHCh1.Location = New System.Drawing.Point(100, 22)
        Me.rtbPWRHCh1.MaxLength = 5
        Me.rtbPWRHCh1.Multiline = False
        Me.rtbPWRHCh1.Name = "rtbPWRHCh1"
        Me.rtbPWRHCh1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh1.Size = New System.Drawing.Size(45, 21)
        Me.rtbPWRHCh1.TabIndex = 82
        Me.rtbPWRHCh1.Tag = "D|5|35|"
        Me.rtbPWRHCh1.Text = "125"
        '
        'rtbPWRHCh3
        '
        Me.rtbPWRHCh3.Location = New System.Drawing.Point(204, 22)
        Me.rtbPWRHCh3.MaxLength = 5
        Me.rtbPWRHCh3.Multiline = False
        Me.rtbPWRHCh3.Name = "rtbPWRHCh3"
        Me.rtbPWRHCh3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh3.Size = New System.Drawing.Size(45, 21)
        Me.rtbPWRHCh3.TabIndex = 81
        Me.rtbPWRHCh3.Tag = "D|5|35|"
        Me.rtbPWRHCh3.Text = "125"
        '
        'rtbPWRHCh4
        '
        Me.rtbPWRHCh4.Location = New System.Drawing.Point(256, 22)
        Me.rtbPWRHCh4.MaxLength = 5
        Me.rtbPWRHCh4.Multiline = False
        Me.rtbPWRHCh4.Name = "rtbPWRHCh4"
        Me.rtbPWRHCh4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbPWRHCh4.Size = New System.Drawing.Size(45, 21)
        Me.rtbPWRHCh4.TabIndex = 84
        Me.rtbPWRHCh4.Tag = "D|5|35|"
        Me.rtbPWRHCh4.Text = "125"
        '
        'lblPerChVal2
        '
        Me.lblPerChVal2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblPerChVal2.AutoSize = True
        Me.lblPerChVal2.Location = New System.Drawing.Point(219, 1)
        Me.lblPerChVal2.Name = "lblPerChVal2"
        Me.lblPerChVal2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblPerChVal2.Size = New System.Drawing.Size(14, 17)
        Me.lblPerChVal2.TabIndex = 74
        Me.lblPerChVal2.Text = "3"
        '
        'gbTXTimeOutTimer
        '
        Me.gbTXTimeOutTimer.Controls.Add(Me.rtbTXTimeOut)
        Me.gbTXTimeOutTimer.Controls.Add(Me.lblTXTimeOut)
        Me.gbTXTimeOutTimer.Controls.Add(Me.rbTXTimerOff)
        Me.gbTXTimeOutTimer.Controls.Add(Me.rbTXTimerOn)
        Me.gbTXTimeOutTimer.Location = New System.Drawing.Point(2, 126)
        Me.gbTXTimeOutTimer.Name = "gbTXTimeOutTimer"
        Me.gbTXTimeOutTimer.Size = New System.Drawing.Size(202, 77)
        Me.gbTXTimeOutTimer.TabIndex = 82
        Me.gbTXTimeOutTimer.TabStop = False
        Me.gbTXTimeOutTimer.Text = "TX Timeout Timer"
        '
        'rtbTXTimeOut
        '
        Me.rtbTXTimeOut.Location = New System.Drawing.Point(150, 44)
        Me.rtbTXTimeOut.MaxLength = 3
        Me.rtbTXTimeOut.Name = "rtbTXTimeOut"
        Me.rtbTXTimeOut.Size = New System.Drawing.Size(47, 21)
        Me.rtbTXTimeOut.TabIndex = 5
        Me.rtbTXTimeOut.Tag = "D|0|255|"
        Me.rtbTXTimeOut.Text = ""
        '
        'lblTXTimeOut
        '
        Me.lblTXTimeOut.AutoSize = True
        Me.lblTXTimeOut.Location = New System.Drawing.Point(1, 47)
        Me.lblTXTimeOut.Name = "lblTXTimeOut"
        Me.lblTXTimeOut.Size = New System.Drawing.Size(144, 15)
        Me.lblTXTimeOut.TabIndex = 4
        Me.lblTXTimeOut.Text = "Timeout Time  1 - 255 (s)"
        '
        'rbTXTimerOff
        '
        Me.rbTXTimerOff.AutoSize = True
        Me.rbTXTimerOff.Location = New System.Drawing.Point(84, 20)
        Me.rbTXTimerOff.Name = "rbTXTimerOff"
        Me.rbTXTimerOff.Size = New System.Drawing.Size(40, 19)
        Me.rbTXTimerOff.TabIndex = 3
        Me.rbTXTimerOff.TabStop = True
        Me.rbTXTimerOff.Text = "Off"
        Me.rbTXTimerOff.UseVisualStyleBackColor = True
        '
        'rbTXTimerOn
        '
        Me.rbTXTimerOn.AutoSize = True
        Me.rbTXTimerOn.Location = New System.Drawing.Point(12, 20)
        Me.rbTXTimerOn.Name = "rbTXTimerOn"
        Me.rbTXTimerOn.Size = New System.Drawing.Size(41, 19)
        Me.rbTXTimerOn.TabIndex = 2
        Me.rbTXTimerOn.TabStop = True
        Me.rbTXTimerOn.Text = "On"
        Me.rbTXTimerOn.UseVisualStyleBackColor = True
        '
        'gbCOMNHIPWR
        '
        Me.gbCOMNHIPWR.Controls.Add(Me.hsCOMNHIPWR)
        Me.gbCOMNHIPWR.Controls.Add(Me.rtbCOMNHIPWR)
        Me.gbCOMNHIPWR.Location = New System.Drawing.Point(2, 221)
        Me.gbCOMNHIPWR.Name = "gbCOMNHIPWR"
        Me.gbCOMNHIPWR.Size = New System.Drawing.Size(285, 46)
        Me.gbCOMNHIPWR.TabIndex = 78
        Me.gbCOMNHIPWR.TabStop = False
        Me.gbCOMNHIPWR.Text = "TX High Power"
        '
        'hsCOMNHIPWR
        '
        Me.hsCOMNHIPWR.LargeChange = 100
        Me.hsCOMNHIPWR.Location = New System.Drawing.Point(10, 20)
        Me.hsCOMNHIPWR.Maximum = 3600
        Me.hsCOMNHIPWR.Minimum = 500
        Me.hsCOMNHIPWR.Name = "hsCOMNHIPWR"
        Me.hsCOMNHIPWR.Size = New System.Drawing.Size(195, 18)
        Me.hsCOMNHIPWR.SmallChange = 10
        Me.hsCOMNHIPWR.TabIndex = 46
        Me.hsCOMNHIPWR.Value = 500
        '
        'rtbCOMNHIPWR
        '
        Me.rtbCOMNHIPWR.Location = New System.Drawing.Point(227, 18)
        Me.rtbCOMNHIPWR.MaxLength = 5
        Me.rtbCOMNHIPWR.Name = "rtbCOMNHIPWR"
        Me.rtbCOMNHIPWR.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbCOMNHIPWR.Size = New System.Drawing.Size(45, 21)
        Me.rtbCOMNHIPWR.TabIndex = 47
        Me.rtbCOMNHIPWR.Tag = "D|5|35|"
        Me.rtbCOMNHIPWR.Text = ""
        '
        'gbTestPin
        '
        Me.gbTestPin.Controls.Add(Me.rbPTT_Pol_Lo)
        Me.gbTestPin.Controls.Add(Me.rbPTT_Pol_Hi)
        Me.gbTestPin.Location = New System.Drawing.Point(0, 59)
        Me.gbTestPin.Name = "gbTestPin"
        Me.gbTestPin.Size = New System.Drawing.Size(202, 52)
        Me.gbTestPin.TabIndex = 18
        Me.gbTestPin.TabStop = False
        Me.gbTestPin.Text = "Test Pin Input Logic Level (PTT)"
        '
        'rbPTT_Pol_Lo
        '
        Me.rbPTT_Pol_Lo.AutoSize = True
        Me.rbPTT_Pol_Lo.Location = New System.Drawing.Point(105, 20)
        Me.rbPTT_Pol_Lo.Name = "rbPTT_Pol_Lo"
        Me.rbPTT_Pol_Lo.Size = New System.Drawing.Size(82, 19)
        Me.rbPTT_Pol_Lo.TabIndex = 3
        Me.rbPTT_Pol_Lo.TabStop = True
        Me.rbPTT_Pol_Lo.Text = "Active Low"
        Me.rbPTT_Pol_Lo.UseVisualStyleBackColor = True
        '
        'rbPTT_Pol_Hi
        '
        Me.rbPTT_Pol_Hi.AutoSize = True
        Me.rbPTT_Pol_Hi.Location = New System.Drawing.Point(12, 20)
        Me.rbPTT_Pol_Hi.Name = "rbPTT_Pol_Hi"
        Me.rbPTT_Pol_Hi.Size = New System.Drawing.Size(85, 19)
        Me.rbPTT_Pol_Hi.TabIndex = 2
        Me.rbPTT_Pol_Hi.TabStop = True
        Me.rbPTT_Pol_Hi.Text = "Active High"
        Me.rbPTT_Pol_Hi.UseVisualStyleBackColor = True
        '
        'gbRedLed
        '
        Me.gbRedLed.Controls.Add(Me.rbTX)
        Me.gbRedLed.Controls.Add(Me.rbRdOff)
        Me.gbRedLed.Location = New System.Drawing.Point(595, 139)
        Me.gbRedLed.Name = "gbRedLed"
        Me.gbRedLed.Size = New System.Drawing.Size(150, 43)
        Me.gbRedLed.TabIndex = 7
        Me.gbRedLed.TabStop = False
        Me.gbRedLed.Text = "Red LED"
        '
        'rbTX
        '
        Me.rbTX.AutoSize = True
        Me.rbTX.Location = New System.Drawing.Point(57, 20)
        Me.rbTX.Name = "rbTX"
        Me.rbTX.Size = New System.Drawing.Size(40, 19)
        Me.rbTX.TabIndex = 3
        Me.rbTX.TabStop = True
        Me.rbTX.Text = "TX"
        Me.rbTX.UseVisualStyleBackColor = True
        '
        'rbRdOff
        '
        Me.rbRdOff.AutoSize = True
        Me.rbRdOff.Location = New System.Drawing.Point(12, 20)
        Me.rbRdOff.Name = "rbRdOff"
        Me.rbRdOff.Size = New System.Drawing.Size(40, 19)
        Me.rbRdOff.TabIndex = 2
        Me.rbRdOff.TabStop = True
        Me.rbRdOff.Text = "Off"
        Me.rbRdOff.UseVisualStyleBackColor = True
        '
        'gbGreenLed
        '
        Me.gbGreenLed.Controls.Add(Me.rbRXData)
        Me.gbGreenLed.Controls.Add(Me.rbCarDet)
        Me.gbGreenLed.Controls.Add(Me.rbPowerOn)
        Me.gbGreenLed.Controls.Add(Me.rbGrOFF)
        Me.gbGreenLed.Controls.Add(Me.rbRXSynthLock)
        Me.gbGreenLed.Location = New System.Drawing.Point(595, 3)
        Me.gbGreenLed.Name = "gbGreenLed"
        Me.gbGreenLed.Size = New System.Drawing.Size(150, 132)
        Me.gbGreenLed.TabIndex = 13
        Me.gbGreenLed.TabStop = False
        Me.gbGreenLed.Text = "Green LED"
        '
        'rbRXData
        '
        Me.rbRXData.AutoSize = True
        Me.rbRXData.Location = New System.Drawing.Point(12, 110)
        Me.rbRXData.Name = "rbRXData"
        Me.rbRXData.Size = New System.Drawing.Size(71, 19)
        Me.rbRXData.TabIndex = 6
        Me.rbRXData.TabStop = True
        Me.rbRXData.Text = "RX Data"
        Me.rbRXData.UseVisualStyleBackColor = True
        '
        'rbCarDet
        '
        Me.rbCarDet.AutoSize = True
        Me.rbCarDet.Location = New System.Drawing.Point(12, 66)
        Me.rbCarDet.Name = "rbCarDet"
        Me.rbCarDet.Size = New System.Drawing.Size(100, 19)
        Me.rbCarDet.TabIndex = 4
        Me.rbCarDet.TabStop = True
        Me.rbCarDet.Text = "Carrier Detect"
        Me.rbCarDet.UseVisualStyleBackColor = True
        '
        'rbPowerOn
        '
        Me.rbPowerOn.AutoSize = True
        Me.rbPowerOn.Location = New System.Drawing.Point(12, 43)
        Me.rbPowerOn.Name = "rbPowerOn"
        Me.rbPowerOn.Size = New System.Drawing.Size(79, 19)
        Me.rbPowerOn.TabIndex = 3
        Me.rbPowerOn.TabStop = True
        Me.rbPowerOn.Text = "Power On"
        Me.rbPowerOn.UseVisualStyleBackColor = True
        '
        'rbGrOFF
        '
        Me.rbGrOFF.AutoSize = True
        Me.rbGrOFF.Location = New System.Drawing.Point(12, 20)
        Me.rbGrOFF.Name = "rbGrOFF"
        Me.rbGrOFF.Size = New System.Drawing.Size(40, 19)
        Me.rbGrOFF.TabIndex = 2
        Me.rbGrOFF.TabStop = True
        Me.rbGrOFF.Text = "Off"
        Me.rbGrOFF.UseVisualStyleBackColor = True
        '
        'rbRXSynthLock
        '
        Me.rbRXSynthLock.AutoSize = True
        Me.rbRXSynthLock.Location = New System.Drawing.Point(12, 89)
        Me.rbRXSynthLock.Name = "rbRXSynthLock"
        Me.rbRXSynthLock.Size = New System.Drawing.Size(137, 19)
        Me.rbRXSynthLock.TabIndex = 5
        Me.rbRXSynthLock.TabStop = True
        Me.rbRXSynthLock.Text = "RX Synthesizer Lock"
        Me.rbRXSynthLock.UseVisualStyleBackColor = True
        '
        'tpNXDN
        '
        Me.tpNXDN.BackColor = System.Drawing.SystemColors.Control
        Me.tpNXDN.Controls.Add(Me.tlpNXDNparms_CH2)
        Me.tpNXDN.Controls.Add(Me.rtbGenUnitID)
        Me.tpNXDN.Controls.Add(Me.tlpNXDNparms_CH1)
        Me.tpNXDN.Controls.Add(Me.tlpNXDNparms)
        Me.tpNXDN.Controls.Add(Me.tlpNXDNparms_CH4)
        Me.tpNXDN.Controls.Add(Me.lblGenUnitID)
        Me.tpNXDN.Controls.Add(Me.tlpNXDNparms_CH3)
        Me.tpNXDN.Location = New System.Drawing.Point(4, 24)
        Me.tpNXDN.Name = "tpNXDN"
        Me.tpNXDN.Padding = New System.Windows.Forms.Padding(3)
        Me.tpNXDN.Size = New System.Drawing.Size(759, 425)
        Me.tpNXDN.TabIndex = 5
        Me.tpNXDN.Text = "NXDN"
        '
        'tlpNXDNparms_CH2
        '
        Me.tlpNXDNparms_CH2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.tlpNXDNparms_CH2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpNXDNparms_CH2.ColumnCount = 1
        Me.tlpNXDNparms_CH2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNXDNparms_CH2.Controls.Add(Me.cmbTX_Encrypt_2, 0, 7)
        Me.tlpNXDNparms_CH2.Controls.Add(Me.lblNXDNparmsCH_2, 0, 0)
        Me.tlpNXDNparms_CH2.Controls.Add(Me.rtbRX_RAN_2, 0, 1)
        Me.tlpNXDNparms_CH2.Controls.Add(Me.rtbRX_Group_2, 0, 2)
        Me.tlpNXDNparms_CH2.Controls.Add(Me.cmbSQType_2, 0, 3)
        Me.tlpNXDNparms_CH2.Controls.Add(Me.rtbTX_RAN_2, 0, 4)
        Me.tlpNXDNparms_CH2.Controls.Add(Me.rtbDestID_2, 0, 5)
        Me.tlpNXDNparms_CH2.Controls.Add(Me.cmbTXCallType_2, 0, 6)
        Me.tlpNXDNparms_CH2.Location = New System.Drawing.Point(183, 44)
        Me.tlpNXDNparms_CH2.Name = "tlpNXDNparms_CH2"
        Me.tlpNXDNparms_CH2.RowCount = 8
        Me.tlpNXDNparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH2.Size = New System.Drawing.Size(79, 260)
        Me.tlpNXDNparms_CH2.TabIndex = 212
        '
        'cmbTX_Encrypt_2
        '
        Me.cmbTX_Encrypt_2.FormattingEnabled = True
        Me.cmbTX_Encrypt_2.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "No Key"})
        Me.cmbTX_Encrypt_2.Location = New System.Drawing.Point(4, 228)
        Me.cmbTX_Encrypt_2.Name = "cmbTX_Encrypt_2"
        Me.cmbTX_Encrypt_2.Size = New System.Drawing.Size(71, 23)
        Me.cmbTX_Encrypt_2.TabIndex = 213
        '
        'lblNXDNparmsCH_2
        '
        Me.lblNXDNparmsCH_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNXDNparmsCH_2.AutoSize = True
        Me.lblNXDNparmsCH_2.Location = New System.Drawing.Point(32, 8)
        Me.lblNXDNparmsCH_2.Name = "lblNXDNparmsCH_2"
        Me.lblNXDNparmsCH_2.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblNXDNparmsCH_2.Size = New System.Drawing.Size(14, 17)
        Me.lblNXDNparmsCH_2.TabIndex = 1
        Me.lblNXDNparmsCH_2.Text = "2"
        '
        'rtbRX_RAN_2
        '
        Me.rtbRX_RAN_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRX_RAN_2.Location = New System.Drawing.Point(7, 38)
        Me.rtbRX_RAN_2.MaxLength = 2
        Me.rtbRX_RAN_2.Name = "rtbRX_RAN_2"
        Me.rtbRX_RAN_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_RAN_2.Size = New System.Drawing.Size(64, 21)
        Me.rtbRX_RAN_2.TabIndex = 200
        Me.rtbRX_RAN_2.Tag = "I|0|63|"
        Me.rtbRX_RAN_2.Text = "0"
        '
        'rtbRX_Group_2
        '
        Me.rtbRX_Group_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRX_Group_2.Location = New System.Drawing.Point(7, 70)
        Me.rtbRX_Group_2.MaxLength = 5
        Me.rtbRX_Group_2.Name = "rtbRX_Group_2"
        Me.rtbRX_Group_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_Group_2.Size = New System.Drawing.Size(64, 21)
        Me.rtbRX_Group_2.TabIndex = 202
        Me.rtbRX_Group_2.Tag = "I|1|65519|"
        Me.rtbRX_Group_2.Text = "1"
        '
        'cmbSQType_2
        '
        Me.cmbSQType_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbSQType_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSQType_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSQType_2.FormattingEnabled = True
        Me.cmbSQType_2.Items.AddRange(New Object() {"Off", "RAN", "ID", "RAN + ID"})
        Me.cmbSQType_2.Location = New System.Drawing.Point(4, 102)
        Me.cmbSQType_2.Name = "cmbSQType_2"
        Me.cmbSQType_2.Size = New System.Drawing.Size(71, 21)
        Me.cmbSQType_2.TabIndex = 204
        '
        'rtbTX_RAN_2
        '
        Me.rtbTX_RAN_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTX_RAN_2.Location = New System.Drawing.Point(7, 134)
        Me.rtbTX_RAN_2.MaxLength = 2
        Me.rtbTX_RAN_2.Name = "rtbTX_RAN_2"
        Me.rtbTX_RAN_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTX_RAN_2.Size = New System.Drawing.Size(64, 21)
        Me.rtbTX_RAN_2.TabIndex = 206
        Me.rtbTX_RAN_2.Tag = "I|0|63|"
        Me.rtbTX_RAN_2.Text = "0"
        '
        'rtbDestID_2
        '
        Me.rtbDestID_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDestID_2.Location = New System.Drawing.Point(7, 166)
        Me.rtbDestID_2.MaxLength = 7
        Me.rtbDestID_2.Name = "rtbDestID_2"
        Me.rtbDestID_2.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDestID_2.Size = New System.Drawing.Size(64, 20)
        Me.rtbDestID_2.TabIndex = 209
        Me.rtbDestID_2.Tag = "I|1|65519|"
        Me.rtbDestID_2.Text = "1"
        '
        'cmbTXCallType_2
        '
        Me.cmbTXCallType_2.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTXCallType_2.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTXCallType_2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTXCallType_2.FormattingEnabled = True
        Me.cmbTXCallType_2.Items.AddRange(New Object() {"Off", "Individual", "Group"})
        Me.cmbTXCallType_2.Location = New System.Drawing.Point(4, 198)
        Me.cmbTXCallType_2.Name = "cmbTXCallType_2"
        Me.cmbTXCallType_2.Size = New System.Drawing.Size(71, 21)
        Me.cmbTXCallType_2.TabIndex = 212
        '
        'rtbGenUnitID
        '
        Me.rtbGenUnitID.DetectUrls = False
        Me.rtbGenUnitID.Location = New System.Drawing.Point(145, 11)
        Me.rtbGenUnitID.MaxLength = 5
        Me.rtbGenUnitID.Name = "rtbGenUnitID"
        Me.rtbGenUnitID.Size = New System.Drawing.Size(47, 21)
        Me.rtbGenUnitID.TabIndex = 64
        Me.rtbGenUnitID.Tag = "I|1|65519|"
        Me.rtbGenUnitID.Text = ""
        Me.rtbGenUnitID.WordWrap = False
        '
        'tlpNXDNparms_CH1
        '
        Me.tlpNXDNparms_CH1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpNXDNparms_CH1.ColumnCount = 1
        Me.tlpNXDNparms_CH1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNXDNparms_CH1.Controls.Add(Me.cmbTX_Encrypt_1, 0, 7)
        Me.tlpNXDNparms_CH1.Controls.Add(Me.lblNXDNparmsCH_1, 0, 0)
        Me.tlpNXDNparms_CH1.Controls.Add(Me.rtbRX_RAN_1, 0, 1)
        Me.tlpNXDNparms_CH1.Controls.Add(Me.rtbRX_Group_1, 0, 2)
        Me.tlpNXDNparms_CH1.Controls.Add(Me.cmbSQType_1, 0, 3)
        Me.tlpNXDNparms_CH1.Controls.Add(Me.rtbTX_RAN_1, 0, 4)
        Me.tlpNXDNparms_CH1.Controls.Add(Me.rtbDestID_1, 0, 5)
        Me.tlpNXDNparms_CH1.Controls.Add(Me.cmbTXCallType_1, 0, 6)
        Me.tlpNXDNparms_CH1.Location = New System.Drawing.Point(105, 44)
        Me.tlpNXDNparms_CH1.Name = "tlpNXDNparms_CH1"
        Me.tlpNXDNparms_CH1.RowCount = 8
        Me.tlpNXDNparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH1.Size = New System.Drawing.Size(79, 260)
        Me.tlpNXDNparms_CH1.TabIndex = 106
        '
        'cmbTX_Encrypt_1
        '
        Me.cmbTX_Encrypt_1.FormattingEnabled = True
        Me.cmbTX_Encrypt_1.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "No Key"})
        Me.cmbTX_Encrypt_1.Location = New System.Drawing.Point(4, 228)
        Me.cmbTX_Encrypt_1.Name = "cmbTX_Encrypt_1"
        Me.cmbTX_Encrypt_1.Size = New System.Drawing.Size(71, 23)
        Me.cmbTX_Encrypt_1.TabIndex = 212
        '
        'lblNXDNparmsCH_1
        '
        Me.lblNXDNparmsCH_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNXDNparmsCH_1.AutoSize = True
        Me.lblNXDNparmsCH_1.Location = New System.Drawing.Point(32, 8)
        Me.lblNXDNparmsCH_1.Name = "lblNXDNparmsCH_1"
        Me.lblNXDNparmsCH_1.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblNXDNparmsCH_1.Size = New System.Drawing.Size(14, 17)
        Me.lblNXDNparmsCH_1.TabIndex = 0
        Me.lblNXDNparmsCH_1.Text = "1"
        '
        'rtbRX_RAN_1
        '
        Me.rtbRX_RAN_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRX_RAN_1.Location = New System.Drawing.Point(7, 38)
        Me.rtbRX_RAN_1.MaxLength = 2
        Me.rtbRX_RAN_1.Name = "rtbRX_RAN_1"
        Me.rtbRX_RAN_1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_RAN_1.Size = New System.Drawing.Size(64, 21)
        Me.rtbRX_RAN_1.TabIndex = 194
        Me.rtbRX_RAN_1.Tag = "I|0|63|"
        Me.rtbRX_RAN_1.Text = "0"
        '
        'rtbRX_Group_1
        '
        Me.rtbRX_Group_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRX_Group_1.Location = New System.Drawing.Point(7, 70)
        Me.rtbRX_Group_1.MaxLength = 5
        Me.rtbRX_Group_1.Name = "rtbRX_Group_1"
        Me.rtbRX_Group_1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_Group_1.Size = New System.Drawing.Size(64, 21)
        Me.rtbRX_Group_1.TabIndex = 201
        Me.rtbRX_Group_1.Tag = "I|1|65519|"
        Me.rtbRX_Group_1.Text = "1"
        '
        'cmbSQType_1
        '
        Me.cmbSQType_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbSQType_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSQType_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSQType_1.FormattingEnabled = True
        Me.cmbSQType_1.Items.AddRange(New Object() {"Off", "RAN", "ID", "RAN + ID"})
        Me.cmbSQType_1.Location = New System.Drawing.Point(4, 102)
        Me.cmbSQType_1.Name = "cmbSQType_1"
        Me.cmbSQType_1.Size = New System.Drawing.Size(71, 21)
        Me.cmbSQType_1.TabIndex = 203
        '
        'rtbTX_RAN_1
        '
        Me.rtbTX_RAN_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTX_RAN_1.Location = New System.Drawing.Point(7, 134)
        Me.rtbTX_RAN_1.MaxLength = 2
        Me.rtbTX_RAN_1.Name = "rtbTX_RAN_1"
        Me.rtbTX_RAN_1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTX_RAN_1.Size = New System.Drawing.Size(64, 21)
        Me.rtbTX_RAN_1.TabIndex = 205
        Me.rtbTX_RAN_1.Tag = "I|0|63|"
        Me.rtbTX_RAN_1.Text = "0"
        '
        'rtbDestID_1
        '
        Me.rtbDestID_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDestID_1.Location = New System.Drawing.Point(7, 166)
        Me.rtbDestID_1.MaxLength = 7
        Me.rtbDestID_1.Name = "rtbDestID_1"
        Me.rtbDestID_1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDestID_1.Size = New System.Drawing.Size(64, 21)
        Me.rtbDestID_1.TabIndex = 208
        Me.rtbDestID_1.Tag = "I|1|65519|"
        Me.rtbDestID_1.Text = "1"
        '
        'cmbTXCallType_1
        '
        Me.cmbTXCallType_1.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTXCallType_1.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTXCallType_1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTXCallType_1.ForeColor = System.Drawing.SystemColors.WindowText
        Me.cmbTXCallType_1.FormattingEnabled = True
        Me.cmbTXCallType_1.Items.AddRange(New Object() {"Off", "Individual", "Group"})
        Me.cmbTXCallType_1.Location = New System.Drawing.Point(4, 198)
        Me.cmbTXCallType_1.Name = "cmbTXCallType_1"
        Me.cmbTXCallType_1.Size = New System.Drawing.Size(71, 21)
        Me.cmbTXCallType_1.TabIndex = 211
        '
        'tlpNXDNparms
        '
        Me.tlpNXDNparms.AutoSize = True
        Me.tlpNXDNparms.BackColor = System.Drawing.Color.Transparent
        Me.tlpNXDNparms.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpNXDNparms.ColumnCount = 1
        Me.tlpNXDNparms.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle)
        Me.tlpNXDNparms.Controls.Add(Me.Label5, 0, 7)
        Me.tlpNXDNparms.Controls.Add(Me.lblTXCallType, 0, 6)
        Me.tlpNXDNparms.Controls.Add(Me.lblDestID, 0, 5)
        Me.tlpNXDNparms.Controls.Add(Me.lblNXDNparmsCH, 0, 0)
        Me.tlpNXDNparms.Controls.Add(Me.lblRX_RAN, 0, 1)
        Me.tlpNXDNparms.Controls.Add(Me.lblRX_Group, 0, 2)
        Me.tlpNXDNparms.Controls.Add(Me.lblSQType, 0, 3)
        Me.tlpNXDNparms.Controls.Add(Me.lblTX_RAN, 0, 4)
        Me.tlpNXDNparms.Location = New System.Drawing.Point(7, 44)
        Me.tlpNXDNparms.Name = "tlpNXDNparms"
        Me.tlpNXDNparms.RowCount = 8
        Me.tlpNXDNparms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
    End Sub

End Class
