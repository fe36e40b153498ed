Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart3()
        '
        'tlpNXDNparms
        '
        Me.tlpNXDNparms.Size = New System.Drawing.Size(99, 260)
        Me.tlpNXDNparms.TabIndex = 105
        Me.tlpNXDNparms.Tag = "D|0|10000|"
        '
        'Label5
        '
        Me.Label5.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label5.AutoSize = True
        Me.Label5.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(4, 234)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(87, 15)
        Me.Label5.TabIndex = 211
        Me.Label5.Text = "Encryption Key"
        '
        'lblTXCallType
        '
        Me.lblTXCallType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTXCallType.AutoSize = True
        Me.lblTXCallType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTXCallType.Location = New System.Drawing.Point(4, 201)
        Me.lblTXCallType.Name = "lblTXCallType"
        Me.lblTXCallType.Size = New System.Drawing.Size(57, 15)
        Me.lblTXCallType.TabIndex = 210
        Me.lblTXCallType.Text = "Call Type"
        '
        'lblDestID
        '
        Me.lblDestID.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblDestID.AutoSize = True
        Me.lblDestID.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblDestID.Location = New System.Drawing.Point(4, 169)
        Me.lblDestID.Name = "lblDestID"
        Me.lblDestID.Size = New System.Drawing.Size(84, 15)
        Me.lblDestID.TabIndex = 207
        Me.lblDestID.Text = "Destination ID"
        '
        'lblNXDNparmsCH
        '
        Me.lblNXDNparmsCH.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblNXDNparmsCH.AutoSize = True
        Me.lblNXDNparmsCH.Location = New System.Drawing.Point(4, 9)
        Me.lblNXDNparmsCH.Name = "lblNXDNparmsCH"
        Me.lblNXDNparmsCH.Size = New System.Drawing.Size(53, 15)
        Me.lblNXDNparmsCH.TabIndex = 0
        Me.lblNXDNparmsCH.Text = "Channel"
        '
        'lblRX_RAN
        '
        Me.lblRX_RAN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRX_RAN.AutoSize = True
        Me.lblRX_RAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_RAN.Location = New System.Drawing.Point(4, 41)
        Me.lblRX_RAN.Name = "lblRX_RAN"
        Me.lblRX_RAN.Size = New System.Drawing.Size(52, 15)
        Me.lblRX_RAN.TabIndex = 185
        Me.lblRX_RAN.Text = "RX RAN"
        '
        'lblRX_Group
        '
        Me.lblRX_Group.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblRX_Group.AutoSize = True
        Me.lblRX_Group.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblRX_Group.Location = New System.Drawing.Point(4, 73)
        Me.lblRX_Group.Name = "lblRX_Group"
        Me.lblRX_Group.Size = New System.Drawing.Size(76, 15)
        Me.lblRX_Group.TabIndex = 186
        Me.lblRX_Group.Text = "RX Group ID"
        '
        'lblSQType
        '
        Me.lblSQType.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSQType.AutoSize = True
        Me.lblSQType.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSQType.Location = New System.Drawing.Point(4, 105)
        Me.lblSQType.Name = "lblSQType"
        Me.lblSQType.Size = New System.Drawing.Size(81, 15)
        Me.lblSQType.TabIndex = 187
        Me.lblSQType.Text = "Squelch Type"
        '
        'lblTX_RAN
        '
        Me.lblTX_RAN.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblTX_RAN.AutoSize = True
        Me.lblTX_RAN.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTX_RAN.Location = New System.Drawing.Point(4, 137)
        Me.lblTX_RAN.Name = "lblTX_RAN"
        Me.lblTX_RAN.Size = New System.Drawing.Size(50, 15)
        Me.lblTX_RAN.TabIndex = 188
        Me.lblTX_RAN.Text = "TX RAN"
        Me.lblTX_RAN.TextAlign = System.Drawing.ContentAlignment.TopCenter
        '
        'tlpNXDNparms_CH4
        '
        Me.tlpNXDNparms_CH4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpNXDNparms_CH4.ColumnCount = 1
        Me.tlpNXDNparms_CH4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNXDNparms_CH4.Controls.Add(Me.cmbTX_Encrypt_4, 0, 7)
        Me.tlpNXDNparms_CH4.Controls.Add(Me.lblNXDNparmsCH_4, 0, 0)
        Me.tlpNXDNparms_CH4.Controls.Add(Me.rtbRX_RAN_4, 0, 1)
        Me.tlpNXDNparms_CH4.Controls.Add(Me.rtbRX_Group_4, 0, 2)
        Me.tlpNXDNparms_CH4.Controls.Add(Me.cmbSQType_4, 0, 3)
        Me.tlpNXDNparms_CH4.Controls.Add(Me.rtbTX_RAN_4, 0, 4)
        Me.tlpNXDNparms_CH4.Controls.Add(Me.rtbDestID_4, 0, 5)
        Me.tlpNXDNparms_CH4.Controls.Add(Me.cmbTXCallType_4, 0, 6)
        Me.tlpNXDNparms_CH4.Location = New System.Drawing.Point(338, 44)
        Me.tlpNXDNparms_CH4.Name = "tlpNXDNparms_CH4"
        Me.tlpNXDNparms_CH4.RowCount = 8
        Me.tlpNXDNparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH4.Size = New System.Drawing.Size(79, 260)
        Me.tlpNXDNparms_CH4.TabIndex = 214
        '
        'cmbTX_Encrypt_4
        '
        Me.cmbTX_Encrypt_4.FormattingEnabled = True
        Me.cmbTX_Encrypt_4.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "No Key"})
        Me.cmbTX_Encrypt_4.Location = New System.Drawing.Point(4, 228)
        Me.cmbTX_Encrypt_4.Name = "cmbTX_Encrypt_4"
        Me.cmbTX_Encrypt_4.Size = New System.Drawing.Size(71, 23)
        Me.cmbTX_Encrypt_4.TabIndex = 248
        '
        'lblNXDNparmsCH_4
        '
        Me.lblNXDNparmsCH_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNXDNparmsCH_4.AutoSize = True
        Me.lblNXDNparmsCH_4.Location = New System.Drawing.Point(32, 8)
        Me.lblNXDNparmsCH_4.Name = "lblNXDNparmsCH_4"
        Me.lblNXDNparmsCH_4.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblNXDNparmsCH_4.Size = New System.Drawing.Size(14, 17)
        Me.lblNXDNparmsCH_4.TabIndex = 3
        Me.lblNXDNparmsCH_4.Text = "4"
        '
        'rtbRX_RAN_4
        '
        Me.rtbRX_RAN_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRX_RAN_4.Location = New System.Drawing.Point(7, 38)
        Me.rtbRX_RAN_4.MaxLength = 2
        Me.rtbRX_RAN_4.Name = "rtbRX_RAN_4"
        Me.rtbRX_RAN_4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_RAN_4.Size = New System.Drawing.Size(64, 21)
        Me.rtbRX_RAN_4.TabIndex = 217
        Me.rtbRX_RAN_4.Tag = "I|0|63|"
        Me.rtbRX_RAN_4.Text = "0"
        '
        'rtbRX_Group_4
        '
        Me.rtbRX_Group_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRX_Group_4.Location = New System.Drawing.Point(7, 70)
        Me.rtbRX_Group_4.MaxLength = 5
        Me.rtbRX_Group_4.Name = "rtbRX_Group_4"
        Me.rtbRX_Group_4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_Group_4.Size = New System.Drawing.Size(64, 21)
        Me.rtbRX_Group_4.TabIndex = 223
        Me.rtbRX_Group_4.Tag = "I|1|65519|"
        Me.rtbRX_Group_4.Text = "1"
        '
        'cmbSQType_4
        '
        Me.cmbSQType_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbSQType_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSQType_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSQType_4.FormattingEnabled = True
        Me.cmbSQType_4.Items.AddRange(New Object() {"Off", "RAN", "ID", "RAN + ID"})
        Me.cmbSQType_4.Location = New System.Drawing.Point(4, 102)
        Me.cmbSQType_4.Name = "cmbSQType_4"
        Me.cmbSQType_4.Size = New System.Drawing.Size(71, 21)
        Me.cmbSQType_4.TabIndex = 229
        '
        'rtbTX_RAN_4
        '
        Me.rtbTX_RAN_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTX_RAN_4.Location = New System.Drawing.Point(7, 134)
        Me.rtbTX_RAN_4.MaxLength = 2
        Me.rtbTX_RAN_4.Name = "rtbTX_RAN_4"
        Me.rtbTX_RAN_4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTX_RAN_4.Size = New System.Drawing.Size(64, 21)
        Me.rtbTX_RAN_4.TabIndex = 235
        Me.rtbTX_RAN_4.Tag = "I|0|63|"
        Me.rtbTX_RAN_4.Text = "0"
        '
        'rtbDestID_4
        '
        Me.rtbDestID_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDestID_4.Location = New System.Drawing.Point(7, 166)
        Me.rtbDestID_4.MaxLength = 7
        Me.rtbDestID_4.Name = "rtbDestID_4"
        Me.rtbDestID_4.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDestID_4.Size = New System.Drawing.Size(64, 20)
        Me.rtbDestID_4.TabIndex = 241
        Me.rtbDestID_4.Tag = "I|1|65519|"
        Me.rtbDestID_4.Text = "1"
        '
        'cmbTXCallType_4
        '
        Me.cmbTXCallType_4.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTXCallType_4.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTXCallType_4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTXCallType_4.FormattingEnabled = True
        Me.cmbTXCallType_4.Items.AddRange(New Object() {"Off", "Individual", "Group"})
        Me.cmbTXCallType_4.Location = New System.Drawing.Point(4, 198)
        Me.cmbTXCallType_4.Name = "cmbTXCallType_4"
        Me.cmbTXCallType_4.Size = New System.Drawing.Size(71, 21)
        Me.cmbTXCallType_4.TabIndex = 247
        '
        'lblGenUnitID
        '
        Me.lblGenUnitID.AutoSize = True
        Me.lblGenUnitID.Location = New System.Drawing.Point(6, 14)
        Me.lblGenUnitID.Name = "lblGenUnitID"
        Me.lblGenUnitID.Size = New System.Drawing.Size(122, 15)
        Me.lblGenUnitID.TabIndex = 65
        Me.lblGenUnitID.Text = "NXDN Unit ID (SUID)"
        '
        'tlpNXDNparms_CH3
        '
        Me.tlpNXDNparms_CH3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpNXDNparms_CH3.ColumnCount = 1
        Me.tlpNXDNparms_CH3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpNXDNparms_CH3.Controls.Add(Me.cmbTX_Encrypt_3, 0, 7)
        Me.tlpNXDNparms_CH3.Controls.Add(Me.lblNXDNparmsCH_3, 0, 0)
        Me.tlpNXDNparms_CH3.Controls.Add(Me.rtbRX_RAN_3, 0, 1)
        Me.tlpNXDNparms_CH3.Controls.Add(Me.rtbRX_Group_3, 0, 2)
        Me.tlpNXDNparms_CH3.Controls.Add(Me.cmbSQType_3, 0, 3)
        Me.tlpNXDNparms_CH3.Controls.Add(Me.rtbTX_RAN_3, 0, 4)
        Me.tlpNXDNparms_CH3.Controls.Add(Me.rtbDestID_3, 0, 5)
        Me.tlpNXDNparms_CH3.Controls.Add(Me.cmbTXCallType_3, 0, 6)
        Me.tlpNXDNparms_CH3.Location = New System.Drawing.Point(260, 44)
        Me.tlpNXDNparms_CH3.Name = "tlpNXDNparms_CH3"
        Me.tlpNXDNparms_CH3.RowCount = 8
        Me.tlpNXDNparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.tlpNXDNparms_CH3.Size = New System.Drawing.Size(79, 260)
        Me.tlpNXDNparms_CH3.TabIndex = 213
        '
        'cmbTX_Encrypt_3
        '
        Me.cmbTX_Encrypt_3.FormattingEnabled = True
        Me.cmbTX_Encrypt_3.Items.AddRange(New Object() {"1", "2", "3", "4", "5", "6", "7", "8", "9", "10", "11", "12", "13", "14", "15", "16", "17", "18", "19", "20", "21", "22", "23", "24", "25", "26", "27", "28", "29", "30", "31", "32", "33", "34", "35", "36", "37", "38", "39", "40", "41", "42", "43", "44", "45", "46", "47", "48", "49", "50", "51", "52", "53", "54", "55", "56", "57", "58", "59", "60", "61", "62", "63", "64", "No Key"})
        Me.cmbTX_Encrypt_3.Location = New System.Drawing.Point(4, 228)
        Me.cmbTX_Encrypt_3.Name = "cmbTX_Encrypt_3"
        Me.cmbTX_Encrypt_3.Size = New System.Drawing.Size(71, 23)
        Me.cmbTX_Encrypt_3.TabIndex = 247
        '
        'lblNXDNparmsCH_3
        '
        Me.lblNXDNparmsCH_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.lblNXDNparmsCH_3.AutoSize = True
        Me.lblNXDNparmsCH_3.Location = New System.Drawing.Point(32, 8)
        Me.lblNXDNparmsCH_3.Name = "lblNXDNparmsCH_3"
        Me.lblNXDNparmsCH_3.Padding = New System.Windows.Forms.Padding(0, 2, 0, 0)
        Me.lblNXDNparmsCH_3.Size = New System.Drawing.Size(14, 17)
        Me.lblNXDNparmsCH_3.TabIndex = 2
        Me.lblNXDNparmsCH_3.Text = "3"
        '
        'rtbRX_RAN_3
        '
        Me.rtbRX_RAN_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRX_RAN_3.Location = New System.Drawing.Point(7, 38)
        Me.rtbRX_RAN_3.MaxLength = 2
        Me.rtbRX_RAN_3.Name = "rtbRX_RAN_3"
        Me.rtbRX_RAN_3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_RAN_3.Size = New System.Drawing.Size(64, 21)
        Me.rtbRX_RAN_3.TabIndex = 216
        Me.rtbRX_RAN_3.Tag = "I|0|63|"
        Me.rtbRX_RAN_3.Text = "0"
        '
        'rtbRX_Group_3
        '
        Me.rtbRX_Group_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbRX_Group_3.Location = New System.Drawing.Point(7, 70)
        Me.rtbRX_Group_3.MaxLength = 5
        Me.rtbRX_Group_3.Name = "rtbRX_Group_3"
        Me.rtbRX_Group_3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbRX_Group_3.Size = New System.Drawing.Size(64, 21)
        Me.rtbRX_Group_3.TabIndex = 222
        Me.rtbRX_Group_3.Tag = "I|1|65519|"
        Me.rtbRX_Group_3.Text = "1"
        '
        'cmbSQType_3
        '
        Me.cmbSQType_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbSQType_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbSQType_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbSQType_3.FormattingEnabled = True
        Me.cmbSQType_3.Items.AddRange(New Object() {"Off", "RAN", "ID", "RAN + ID"})
        Me.cmbSQType_3.Location = New System.Drawing.Point(4, 102)
        Me.cmbSQType_3.Name = "cmbSQType_3"
        Me.cmbSQType_3.Size = New System.Drawing.Size(71, 21)
        Me.cmbSQType_3.TabIndex = 228
        '
        'rtbTX_RAN_3
        '
        Me.rtbTX_RAN_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbTX_RAN_3.Location = New System.Drawing.Point(7, 134)
        Me.rtbTX_RAN_3.MaxLength = 2
        Me.rtbTX_RAN_3.Name = "rtbTX_RAN_3"
        Me.rtbTX_RAN_3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbTX_RAN_3.Size = New System.Drawing.Size(64, 21)
        Me.rtbTX_RAN_3.TabIndex = 234
        Me.rtbTX_RAN_3.Tag = "I|0|63|"
        Me.rtbTX_RAN_3.Text = "0"
        '
        'rtbDestID_3
        '
        Me.rtbDestID_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.rtbDestID_3.Location = New System.Drawing.Point(7, 166)
        Me.rtbDestID_3.MaxLength = 7
        Me.rtbDestID_3.Name = "rtbDestID_3"
        Me.rtbDestID_3.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDestID_3.Size = New System.Drawing.Size(64, 20)
        Me.rtbDestID_3.TabIndex = 240
        Me.rtbDestID_3.Tag = "I|1|65519|"
        Me.rtbDestID_3.Text = "1"
        '
        'cmbTXCallType_3
        '
        Me.cmbTXCallType_3.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.cmbTXCallType_3.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cmbTXCallType_3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmbTXCallType_3.FormattingEnabled = True
        Me.cmbTXCallType_3.Items.AddRange(New Object() {"Off", "Individual", "Group"})
        Me.cmbTXCallType_3.Location = New System.Drawing.Point(4, 198)
        Me.cmbTXCallType_3.Name = "cmbTXCallType_3"
        Me.cmbTXCallType_3.Size = New System.Drawing.Size(71, 21)
        Me.cmbTXCallType_3.TabIndex = 246
        '
        'tpEncryption
        '
        Me.tpEncryption.BackColor = System.Drawing.SystemColors.ButtonFace
        Me.tpEncryption.Controls.Add(Me.lblKeyTag)
        Me.tpEncryption.Controls.Add(Me.lblKeyReceive)
        Me.tpEncryption.Controls.Add(Me.rtbKeyTag)
        Me.tpEncryption.Controls.Add(Me.cmdZeroKeyData)
        Me.tpEncryption.Controls.Add(Me.dgvKeyData)
        Me.tpEncryption.Controls.Add(Me.cmbKeyReceive)
        Me.tpEncryption.Controls.Add(Me.cmdEntKeyData)
        Me.tpEncryption.Location = New System.Drawing.Point(4, 24)
        Me.tpEncryption.Name = "tpEncryption"
        Me.tpEncryption.Padding = New System.Windows.Forms.Padding(3)
        Me.tpEncryption.Size = New System.Drawing.Size(759, 425)
        Me.tpEncryption.TabIndex = 11
        Me.tpEncryption.Text = "Encryption"
        '
        'lblKeyTag
        '
        Me.lblKeyTag.AutoSize = True
        Me.lblKeyTag.Location = New System.Drawing.Point(547, 60)
        Me.lblKeyTag.Name = "lblKeyTag"
        Me.lblKeyTag.Size = New System.Drawing.Size(51, 15)
        Me.lblKeyTag.TabIndex = 149
        Me.lblKeyTag.Text = "Key Tag"
        '
        'lblKeyReceive
        '
        Me.lblKeyReceive.AutoSize = True
        Me.lblKeyReceive.Location = New System.Drawing.Point(547, 21)
        Me.lblKeyReceive.Name = "lblKeyReceive"
        Me.lblKeyReceive.Size = New System.Drawing.Size(64, 15)
        Me.lblKeyReceive.TabIndex = 148
        Me.lblKeyReceive.Text = "Key Status"
        '
        'rtbKeyTag
        '
        Me.rtbKeyTag.AccessibleName = "Key Tag"
        Me.rtbKeyTag.Location = New System.Drawing.Point(631, 57)
        Me.rtbKeyTag.MaxLength = 10
        Me.rtbKeyTag.Name = "rtbKeyTag"
        Me.rtbKeyTag.Size = New System.Drawing.Size(121, 21)
        Me.rtbKeyTag.TabIndex = 147
        Me.rtbKeyTag.Tag = "D|0|4,294,967,295|"
        Me.rtbKeyTag.Text = ""
        '
        'cmdZeroKeyData
        '
        Me.cmdZeroKeyData.Location = New System.Drawing.Point(566, 365)
        Me.cmdZeroKeyData.Name = "cmdZeroKeyData"
        Me.cmdZeroKeyData.Size = New System.Drawing.Size(151, 31)
        Me.cmdZeroKeyData.TabIndex = 146
        Me.cmdZeroKeyData.Text = "Zero the Key Data"
        Me.cmdZeroKeyData.UseVisualStyleBackColor = True
        '
        'dgvKeyData
        '
        Me.dgvKeyData.AllowUserToAddRows = False
        Me.dgvKeyData.AllowUserToDeleteRows = False
        Me.dgvKeyData.AllowUserToResizeColumns = False
        Me.dgvKeyData.AllowUserToResizeRows = False
        Me.dgvKeyData.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgvKeyData.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.dgvKeyDataKeyNumb, Me.dgvKeyDataKey, Me.dgvKeyDataKeyTag, Me.dgvcolKeyData})
        Me.dgvKeyData.Location = New System.Drawing.Point(3, 7)
        Me.dgvKeyData.Name = "dgvKeyData"
        Me.dgvKeyData.ReadOnly = True
        Me.dgvKeyData.RowHeadersVisible = False
        Me.dgvKeyData.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgvKeyData.Size = New System.Drawing.Size(538, 394)
        Me.dgvKeyData.TabIndex = 16
        '
        'dgvKeyDataKeyNumb
        '
        Me.dgvKeyDataKeyNumb.HeaderText = "Key Number"
        Me.dgvKeyDataKeyNumb.Name = "dgvKeyDataKeyNumb"
        Me.dgvKeyDataKeyNumb.ReadOnly = True
        Me.dgvKeyDataKeyNumb.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'dgvKeyDataKey
        '
        Me.dgvKeyDataKey.HeaderText = "Key Status"
        Me.dgvKeyDataKey.Name = "dgvKeyDataKey"
        Me.dgvKeyDataKey.ReadOnly = True
        Me.dgvKeyDataKey.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'dgvKeyDataKeyTag
        '
        Me.dgvKeyDataKeyTag.HeaderText = "Key Tag"
        Me.dgvKeyDataKeyTag.Name = "dgvKeyDataKeyTag"
        Me.dgvKeyDataKeyTag.ReadOnly = True
        Me.dgvKeyDataKeyTag.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'dgvcolKeyData
        '
        Me.dgvcolKeyData.HeaderText = "Key Data"
        Me.dgvcolKeyData.Name = "dgvcolKeyData"
        Me.dgvcolKeyData.ReadOnly = True
        Me.dgvcolKeyData.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'cmbKeyReceive
        '
        Me.cmbKeyReceive.FormattingEnabled = True
        Me.cmbKeyReceive.Items.AddRange(New Object() {"Active", "Inactive"})
        Me.cmbKeyReceive.Location = New System.Drawing.Point(631, 18)
        Me.cmbKeyReceive.Name = "cmbKeyReceive"
        Me.cmbKeyReceive.Size = New System.Drawing.Size(121, 23)
        Me.cmbKeyReceive.TabIndex = 15
        '
        'cmdEntKeyData
        '
        Me.cmdEntKeyData.Location = New System.Drawing.Point(566, 292)
        Me.cmdEntKeyData.Name = "cmdEntKeyData"
        Me.cmdEntKeyData.Size = New System.Drawing.Size(151, 31)
        Me.cmdEntKeyData.TabIndex = 13
        Me.cmdEntKeyData.Text = "Enter the Key Data"
        Me.cmdEntKeyData.UseVisualStyleBackColor = True
        '
        'tpAnalogOpt
        '
        Me.tpAnalogOpt.BackColor = System.Drawing.SystemColors.Control
        Me.tpAnalogOpt.Controls.Add(Me.tlpAnalogparms_CH3)
        Me.tpAnalogOpt.Controls.Add(Me.tlpAnalogparms_CH4)
        Me.tpAnalogOpt.Controls.Add(Me.tlpAnalogparms_CH2)
        Me.tpAnalogOpt.Controls.Add(Me.lblTxClearToTalkEna)
        Me.tpAnalogOpt.Controls.Add(Me.chkTxClearToTalkEnaCH2)
        Me.tpAnalogOpt.Controls.Add(Me.chkTxClearToTalkEnaCH1)
        Me.tpAnalogOpt.Controls.Add(Me.tlpAnalogparms_CH1)
        Me.tpAnalogOpt.Controls.Add(Me.chkTxClearToTalkEnaCH3)
        Me.tpAnalogOpt.Controls.Add(Me.chkTxClearToTalkEnaCH4)
        Me.tpAnalogOpt.Controls.Add(Me.TableLayoutPanel12)
        Me.tpAnalogOpt.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.tpAnalogOpt.Location = New System.Drawing.Point(4, 24)
        Me.tpAnalogOpt.Name = "tpAnalogOpt"
        Me.tpAnalogOpt.Padding = New System.Windows.Forms.Padding(3)
        Me.tpAnalogOpt.Size = New System.Drawing.Size(759, 425)
        Me.tpAnalogOpt.TabIndex = 0
        Me.tpAnalogOpt.Text = "Analog Ch Options"
        '
        'tlpAnalogparms_CH3
        '
        Me.tlpAnalogparms_CH3.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpAnalogparms_CH3.ColumnCount = 3
        Me.tlpAnalogparms_CH3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpAnalogparms_CH3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpAnalogparms_CH3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tlpAnalogparms_CH3.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAnalogparms_CH3.Controls.Add(Me.chkTx300HzHPF_CH3, 1, 0)
        Me.tlpAnalogparms_CH3.Controls.Add(Me.lblAnalogparms_CH3, 0, 0)
        Me.tlpAnalogparms_CH3.Controls.Add(Me.chk300HzHPF_CH3, 2, 0)
        Me.tlpAnalogparms_CH3.Location = New System.Drawing.Point(6, 108)
        Me.tlpAnalogparms_CH3.Name = "tlpAnalogparms_CH3"
        Me.tlpAnalogparms_CH3.RowCount = 1
        Me.tlpAnalogparms_CH3.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAnalogparms_CH3.Size = New System.Drawing.Size(198, 36)
        Me.tlpAnalogparms_CH3.TabIndex = 182
        '
        'chkTx300HzHPF_CH3
        '
        Me.chkTx300HzHPF_CH3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTx300HzHPF_CH3.AutoSize = True
        Me.chkTx300HzHPF_CH3.BackColor = System.Drawing.SystemColors.Control
        Me.chkTx300HzHPF_CH3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTx300HzHPF_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTx300HzHPF_CH3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTx300HzHPF_CH3.Location = New System.Drawing.Point(65, 11)
        Me.chkTx300HzHPF_CH3.Name = "chkTx300HzHPF_CH3"
        Me.chkTx300HzHPF_CH3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTx300HzHPF_CH3.Size = New System.Drawing.Size(15, 14)
        Me.chkTx300HzHPF_CH3.TabIndex = 173
        Me.chkTx300HzHPF_CH3.UseVisualStyleBackColor = False
        '
        'lblAnalogparms_CH3
        '
        Me.lblAnalogparms_CH3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAnalogparms_CH3.AutoSize = True
        Me.lblAnalogparms_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalogparms_CH3.Location = New System.Drawing.Point(4, 11)
        Me.lblAnalogparms_CH3.Name = "lblAnalogparms_CH3"
        Me.lblAnalogparms_CH3.Size = New System.Drawing.Size(13, 13)
        Me.lblAnalogparms_CH3.TabIndex = 149
        Me.lblAnalogparms_CH3.Text = "3"
        Me.lblAnalogparms_CH3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk300HzHPF_CH3
        '
        Me.chk300HzHPF_CH3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chk300HzHPF_CH3.AutoSize = True
        Me.chk300HzHPF_CH3.BackColor = System.Drawing.SystemColors.Control
        Me.chk300HzHPF_CH3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk300HzHPF_CH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk300HzHPF_CH3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk300HzHPF_CH3.Location = New System.Drawing.Point(141, 11)
        Me.chk300HzHPF_CH3.Name = "chk300HzHPF_CH3"
        Me.chk300HzHPF_CH3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk300HzHPF_CH3.Size = New System.Drawing.Size(15, 14)
        Me.chk300HzHPF_CH3.TabIndex = 185
        Me.chk300HzHPF_CH3.UseVisualStyleBackColor = False
        '
        'tlpAnalogparms_CH4
        '
        Me.tlpAnalogparms_CH4.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpAnalogparms_CH4.ColumnCount = 3
        Me.tlpAnalogparms_CH4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpAnalogparms_CH4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpAnalogparms_CH4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tlpAnalogparms_CH4.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAnalogparms_CH4.Controls.Add(Me.lblAnalogparms_CH4, 0, 0)
        Me.tlpAnalogparms_CH4.Controls.Add(Me.chk300HzHPF_CH4, 2, 0)
        Me.tlpAnalogparms_CH4.Controls.Add(Me.chkTx300HzHPF_CH4, 1, 0)
        Me.tlpAnalogparms_CH4.Location = New System.Drawing.Point(6, 143)
        Me.tlpAnalogparms_CH4.Name = "tlpAnalogparms_CH4"
        Me.tlpAnalogparms_CH4.RowCount = 1
        Me.tlpAnalogparms_CH4.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAnalogparms_CH4.Size = New System.Drawing.Size(198, 36)
        Me.tlpAnalogparms_CH4.TabIndex = 183
        '
        'lblAnalogparms_CH4
        '
        Me.lblAnalogparms_CH4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAnalogparms_CH4.AutoSize = True
        Me.lblAnalogparms_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalogparms_CH4.Location = New System.Drawing.Point(4, 11)
        Me.lblAnalogparms_CH4.Name = "lblAnalogparms_CH4"
        Me.lblAnalogparms_CH4.Size = New System.Drawing.Size(13, 13)
        Me.lblAnalogparms_CH4.TabIndex = 150
        Me.lblAnalogparms_CH4.Text = "4"
        Me.lblAnalogparms_CH4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk300HzHPF_CH4
        '
        Me.chk300HzHPF_CH4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chk300HzHPF_CH4.AutoSize = True
        Me.chk300HzHPF_CH4.BackColor = System.Drawing.SystemColors.Control
        Me.chk300HzHPF_CH4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk300HzHPF_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk300HzHPF_CH4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk300HzHPF_CH4.Location = New System.Drawing.Point(141, 11)
        Me.chk300HzHPF_CH4.Name = "chk300HzHPF_CH4"
        Me.chk300HzHPF_CH4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk300HzHPF_CH4.Size = New System.Drawing.Size(15, 14)
        Me.chk300HzHPF_CH4.TabIndex = 186
        Me.chk300HzHPF_CH4.UseVisualStyleBackColor = False
        '
        'chkTx300HzHPF_CH4
        '
        Me.chkTx300HzHPF_CH4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTx300HzHPF_CH4.AutoSize = True
        Me.chkTx300HzHPF_CH4.BackColor = System.Drawing.SystemColors.Control
        Me.chkTx300HzHPF_CH4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTx300HzHPF_CH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTx300HzHPF_CH4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTx300HzHPF_CH4.Location = New System.Drawing.Point(65, 11)
        Me.chkTx300HzHPF_CH4.Name = "chkTx300HzHPF_CH4"
        Me.chkTx300HzHPF_CH4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTx300HzHPF_CH4.Size = New System.Drawing.Size(15, 14)
        Me.chkTx300HzHPF_CH4.TabIndex = 174
        Me.chkTx300HzHPF_CH4.UseVisualStyleBackColor = False
        '
        'tlpAnalogparms_CH2
        '
        Me.tlpAnalogparms_CH2.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpAnalogparms_CH2.ColumnCount = 3
        Me.tlpAnalogparms_CH2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpAnalogparms_CH2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpAnalogparms_CH2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tlpAnalogparms_CH2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAnalogparms_CH2.Controls.Add(Me.chk300HzHPF_CH2, 2, 0)
        Me.tlpAnalogparms_CH2.Controls.Add(Me.chkTx300HzHPF_CH2, 1, 0)
        Me.tlpAnalogparms_CH2.Controls.Add(Me.lblAnalogparms_CH2, 0, 0)
        Me.tlpAnalogparms_CH2.Location = New System.Drawing.Point(6, 69)
        Me.tlpAnalogparms_CH2.Name = "tlpAnalogparms_CH2"
        Me.tlpAnalogparms_CH2.RowCount = 1
        Me.tlpAnalogparms_CH2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAnalogparms_CH2.Size = New System.Drawing.Size(198, 40)
        Me.tlpAnalogparms_CH2.TabIndex = 150
        '
        'chk300HzHPF_CH2
        '
        Me.chk300HzHPF_CH2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chk300HzHPF_CH2.AutoSize = True
        Me.chk300HzHPF_CH2.BackColor = System.Drawing.SystemColors.Control
        Me.chk300HzHPF_CH2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk300HzHPF_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk300HzHPF_CH2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk300HzHPF_CH2.Location = New System.Drawing.Point(141, 13)
        Me.chk300HzHPF_CH2.Name = "chk300HzHPF_CH2"
        Me.chk300HzHPF_CH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk300HzHPF_CH2.Size = New System.Drawing.Size(15, 14)
        Me.chk300HzHPF_CH2.TabIndex = 122
        Me.chk300HzHPF_CH2.UseVisualStyleBackColor = False
        '
        'chkTx300HzHPF_CH2
        '
        Me.chkTx300HzHPF_CH2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTx300HzHPF_CH2.AutoSize = True
        Me.chkTx300HzHPF_CH2.BackColor = System.Drawing.SystemColors.Control
        Me.chkTx300HzHPF_CH2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTx300HzHPF_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTx300HzHPF_CH2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTx300HzHPF_CH2.Location = New System.Drawing.Point(65, 13)
        Me.chkTx300HzHPF_CH2.Name = "chkTx300HzHPF_CH2"
        Me.chkTx300HzHPF_CH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTx300HzHPF_CH2.Size = New System.Drawing.Size(15, 14)
        Me.chkTx300HzHPF_CH2.TabIndex = 135
        Me.chkTx300HzHPF_CH2.UseVisualStyleBackColor = False
        '
        'lblAnalogparms_CH2
        '
        Me.lblAnalogparms_CH2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAnalogparms_CH2.AutoSize = True
        Me.lblAnalogparms_CH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalogparms_CH2.Location = New System.Drawing.Point(4, 13)
        Me.lblAnalogparms_CH2.Name = "lblAnalogparms_CH2"
        Me.lblAnalogparms_CH2.Size = New System.Drawing.Size(13, 13)
        Me.lblAnalogparms_CH2.TabIndex = 148
        Me.lblAnalogparms_CH2.Text = "2"
        Me.lblAnalogparms_CH2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'lblTxClearToTalkEna
        '
        Me.lblTxClearToTalkEna.AutoSize = True
        Me.lblTxClearToTalkEna.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblTxClearToTalkEna.Location = New System.Drawing.Point(668, 154)
        Me.lblTxClearToTalkEna.Name = "lblTxClearToTalkEna"
        Me.lblTxClearToTalkEna.Size = New System.Drawing.Size(112, 13)
        Me.lblTxClearToTalkEna.TabIndex = 142
        Me.lblTxClearToTalkEna.Text = "TX Clear to Talk Beep"
        Me.lblTxClearToTalkEna.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.lblTxClearToTalkEna.Visible = False
        '
        'chkTxClearToTalkEnaCH2
        '
        Me.chkTxClearToTalkEnaCH2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTxClearToTalkEnaCH2.AutoSize = True
        Me.chkTxClearToTalkEnaCH2.BackColor = System.Drawing.SystemColors.Control
        Me.chkTxClearToTalkEnaCH2.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTxClearToTalkEnaCH2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxClearToTalkEnaCH2.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTxClearToTalkEnaCH2.Location = New System.Drawing.Point(692, 237)
        Me.chkTxClearToTalkEnaCH2.Name = "chkTxClearToTalkEnaCH2"
        Me.chkTxClearToTalkEnaCH2.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTxClearToTalkEnaCH2.Size = New System.Drawing.Size(15, 14)
        Me.chkTxClearToTalkEnaCH2.TabIndex = 113
        Me.chkTxClearToTalkEnaCH2.UseVisualStyleBackColor = False
        Me.chkTxClearToTalkEnaCH2.Visible = False
        '
        'chkTxClearToTalkEnaCH1
        '
        Me.chkTxClearToTalkEnaCH1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTxClearToTalkEnaCH1.AutoSize = True
        Me.chkTxClearToTalkEnaCH1.BackColor = System.Drawing.SystemColors.Control
        Me.chkTxClearToTalkEnaCH1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTxClearToTalkEnaCH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxClearToTalkEnaCH1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTxClearToTalkEnaCH1.Location = New System.Drawing.Point(692, 202)
        Me.chkTxClearToTalkEnaCH1.Name = "chkTxClearToTalkEnaCH1"
        Me.chkTxClearToTalkEnaCH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTxClearToTalkEnaCH1.Size = New System.Drawing.Size(15, 14)
        Me.chkTxClearToTalkEnaCH1.TabIndex = 106
        Me.chkTxClearToTalkEnaCH1.UseVisualStyleBackColor = False
        Me.chkTxClearToTalkEnaCH1.Visible = False
        '
        'tlpAnalogparms_CH1
        '
        Me.tlpAnalogparms_CH1.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.tlpAnalogparms_CH1.ColumnCount = 3
        Me.tlpAnalogparms_CH1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.tlpAnalogparms_CH1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.tlpAnalogparms_CH1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.tlpAnalogparms_CH1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.tlpAnalogparms_CH1.Controls.Add(Me.lblAnalogparms_CH1, 0, 0)
        Me.tlpAnalogparms_CH1.Controls.Add(Me.chk300HzHPF_CH1, 2, 0)
        Me.tlpAnalogparms_CH1.Controls.Add(Me.chkTx300HzHPF_CH1, 1, 0)
        Me.tlpAnalogparms_CH1.Location = New System.Drawing.Point(6, 38)
        Me.tlpAnalogparms_CH1.Name = "tlpAnalogparms_CH1"
        Me.tlpAnalogparms_CH1.RowCount = 1
        Me.tlpAnalogparms_CH1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.tlpAnalogparms_CH1.Size = New System.Drawing.Size(198, 36)
        Me.tlpAnalogparms_CH1.TabIndex = 149
        '
        'lblAnalogparms_CH1
        '
        Me.lblAnalogparms_CH1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblAnalogparms_CH1.AutoSize = True
        Me.lblAnalogparms_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblAnalogparms_CH1.Location = New System.Drawing.Point(4, 11)
        Me.lblAnalogparms_CH1.Name = "lblAnalogparms_CH1"
        Me.lblAnalogparms_CH1.Size = New System.Drawing.Size(13, 13)
        Me.lblAnalogparms_CH1.TabIndex = 140
        Me.lblAnalogparms_CH1.Text = "1"
        Me.lblAnalogparms_CH1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'chk300HzHPF_CH1
        '
        Me.chk300HzHPF_CH1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chk300HzHPF_CH1.AutoSize = True
        Me.chk300HzHPF_CH1.BackColor = System.Drawing.SystemColors.Control
        Me.chk300HzHPF_CH1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chk300HzHPF_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chk300HzHPF_CH1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chk300HzHPF_CH1.Location = New System.Drawing.Point(141, 11)
        Me.chk300HzHPF_CH1.Name = "chk300HzHPF_CH1"
        Me.chk300HzHPF_CH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chk300HzHPF_CH1.Size = New System.Drawing.Size(15, 14)
        Me.chk300HzHPF_CH1.TabIndex = 121
        Me.chk300HzHPF_CH1.UseVisualStyleBackColor = False
        '
        'chkTx300HzHPF_CH1
        '
        Me.chkTx300HzHPF_CH1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTx300HzHPF_CH1.AutoSize = True
        Me.chkTx300HzHPF_CH1.BackColor = System.Drawing.SystemColors.Control
        Me.chkTx300HzHPF_CH1.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTx300HzHPF_CH1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTx300HzHPF_CH1.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTx300HzHPF_CH1.Location = New System.Drawing.Point(65, 11)
        Me.chkTx300HzHPF_CH1.Name = "chkTx300HzHPF_CH1"
        Me.chkTx300HzHPF_CH1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTx300HzHPF_CH1.Size = New System.Drawing.Size(15, 14)
        Me.chkTx300HzHPF_CH1.TabIndex = 134
        Me.chkTx300HzHPF_CH1.UseVisualStyleBackColor = False
        '
        'chkTxClearToTalkEnaCH3
        '
        Me.chkTxClearToTalkEnaCH3.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTxClearToTalkEnaCH3.AutoSize = True
        Me.chkTxClearToTalkEnaCH3.BackColor = System.Drawing.SystemColors.Control
        Me.chkTxClearToTalkEnaCH3.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTxClearToTalkEnaCH3.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxClearToTalkEnaCH3.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTxClearToTalkEnaCH3.Location = New System.Drawing.Point(692, 292)
        Me.chkTxClearToTalkEnaCH3.Name = "chkTxClearToTalkEnaCH3"
        Me.chkTxClearToTalkEnaCH3.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTxClearToTalkEnaCH3.Size = New System.Drawing.Size(15, 14)
        Me.chkTxClearToTalkEnaCH3.TabIndex = 161
        Me.chkTxClearToTalkEnaCH3.UseVisualStyleBackColor = False
        Me.chkTxClearToTalkEnaCH3.Visible = False
        '
        'chkTxClearToTalkEnaCH4
        '
        Me.chkTxClearToTalkEnaCH4.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.chkTxClearToTalkEnaCH4.AutoSize = True
        Me.chkTxClearToTalkEnaCH4.BackColor = System.Drawing.SystemColors.Control
        Me.chkTxClearToTalkEnaCH4.Cursor = System.Windows.Forms.Cursors.Default
        Me.chkTxClearToTalkEnaCH4.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.chkTxClearToTalkEnaCH4.ForeColor = System.Drawing.SystemColors.ControlText
        Me.chkTxClearToTalkEnaCH4.Location = New System.Drawing.Point(692, 335)
        Me.chkTxClearToTalkEnaCH4.Name = "chkTxClearToTalkEnaCH4"
        Me.chkTxClearToTalkEnaCH4.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.chkTxClearToTalkEnaCH4.Size = New System.Drawing.Size(15, 14)
        Me.chkTxClearToTalkEnaCH4.TabIndex = 162
        Me.chkTxClearToTalkEnaCH4.UseVisualStyleBackColor = False
        Me.chkTxClearToTalkEnaCH4.Visible = False
        '
        'TableLayoutPanel12
        '
        Me.TableLayoutPanel12.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.[Single]
        Me.TableLayoutPanel12.ColumnCount = 3
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 60.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 75.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.TableLayoutPanel12.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel12.Controls.Add(Me.lbl300HzHPF, 2, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.lblQCDecodePol, 1, 0)
        Me.TableLayoutPanel12.Controls.Add(Me.lblAnalogparms_CH, 0, 0)
        Me.TableLayoutPanel12.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TableLayoutPanel12.Location = New System.Drawing.Point(6, 6)
        Me.TableLayoutPanel12.Name = "TableLayoutPanel12"
        Me.TableLayoutPanel12.RowCount = 1
        Me.TableLayoutPanel12.RowStyles.Add(New System.Windows.Forms.RowStyle())
        Me.TableLayoutPanel12.Size = New System.Drawing.Size(198, 33)
        Me.TableLayoutPanel12.TabIndex = 139
        '
        'lbl300HzHPF
        '
        Me.lbl300HzHPF.AutoSize = True
        Me.lbl300HzHPF.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lbl300HzHPF.Location = New System.Drawing.Point(141, 1)
        Me.lbl300HzHPF.Name = "lbl300HzHPF"
        Me.lbl300HzHPF.Size = New System.Drawing.Size(57, 26)
        Me.lbl300HzHPF.TabIndex = 146
        Me.lbl300HzHPF.Text = "Rx 300Hz " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "HPF"
        Me.lbl300HzHPF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter

    End Sub

End Class
