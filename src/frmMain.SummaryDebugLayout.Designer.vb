Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart6()
        '
        'lblSumLowBandEdge2
        '
        Me.lblSumLowBandEdge2.Text = "Lower Band edge"
        '
        'lblSumUpperBandEdge2
        '
        Me.lblSumUpperBandEdge2.AutoSize = True
        Me.lblSumUpperBandEdge2.Location = New System.Drawing.Point(5, 44)
        Me.lblSumUpperBandEdge2.Name = "lblSumUpperBandEdge2"
        Me.lblSumUpperBandEdge2.Size = New System.Drawing.Size(104, 15)
        Me.lblSumUpperBandEdge2.TabIndex = 194
        Me.lblSumUpperBandEdge2.Text = "Upper Band edge"
        '
        'lblSumBandFrerq
        '
        Me.lblSumBandFrerq.AutoSize = True
        Me.lblSumBandFrerq.Location = New System.Drawing.Point(3, 10)
        Me.lblSumBandFrerq.Name = "lblSumBandFrerq"
        Me.lblSumBandFrerq.Size = New System.Drawing.Size(139, 15)
        Me.lblSumBandFrerq.TabIndex = 0
        Me.lblSumBandFrerq.Text = "Band Edge Frequencies"
        '
        'gbSumRadioID
        '
        Me.gbSumRadioID.Controls.Add(Me.TableLayoutPanel8)
        Me.gbSumRadioID.Location = New System.Drawing.Point(7, 6)
        Me.gbSumRadioID.Name = "gbSumRadioID"
        Me.gbSumRadioID.Size = New System.Drawing.Size(426, 181)
        Me.gbSumRadioID.TabIndex = 190
        Me.gbSumRadioID.TabStop = False
        Me.gbSumRadioID.Text = "Radio ID:"
        '
        'TableLayoutPanel8
        '
        Me.TableLayoutPanel8.CellBorderStyle = System.Windows.Forms.TableLayoutPanelCellBorderStyle.Outset
        Me.TableLayoutPanel8.ColumnCount = 2
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 153.0!))
        Me.TableLayoutPanel8.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel8.Controls.Add(Me.lblSUM_DateLastProgrammed, 1, 5)
        Me.TableLayoutPanel8.Controls.Add(Me.lblDateLastProg1, 0, 5)
        Me.TableLayoutPanel8.Controls.Add(Me.lblFirmware, 1, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.lblSUM_CustomerIDNum, 1, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.Label2, 0, 3)
        Me.TableLayoutPanel8.Controls.Add(Me.lblSUM_DOM, 1, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.lblSN2, 1, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.lblModel2, 1, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label57, 0, 0)
        Me.TableLayoutPanel8.Controls.Add(Me.Label85, 0, 1)
        Me.TableLayoutPanel8.Controls.Add(Me.lblDOM1, 0, 2)
        Me.TableLayoutPanel8.Controls.Add(Me.Label11, 0, 4)
        Me.TableLayoutPanel8.Controls.Add(Me.lblICID, 1, 7)
        Me.TableLayoutPanel8.Controls.Add(Me.lblFCCID, 1, 6)
        Me.TableLayoutPanel8.Controls.Add(Me.lblICID1, 0, 7)
        Me.TableLayoutPanel8.Controls.Add(Me.lblFCCID1, 0, 6)
        Me.TableLayoutPanel8.Location = New System.Drawing.Point(0, 16)
        Me.TableLayoutPanel8.Name = "TableLayoutPanel8"
        Me.TableLayoutPanel8.RowCount = 8
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 12.5!))
        Me.TableLayoutPanel8.Size = New System.Drawing.Size(423, 159)
        Me.TableLayoutPanel8.TabIndex = 189
        '
        'lblSUM_DateLastProgrammed
        '
        Me.lblSUM_DateLastProgrammed.AutoSize = True
        Me.lblSUM_DateLastProgrammed.Location = New System.Drawing.Point(160, 97)
        Me.lblSUM_DateLastProgrammed.Name = "lblSUM_DateLastProgrammed"
        Me.lblSUM_DateLastProgrammed.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSUM_DateLastProgrammed.Size = New System.Drawing.Size(65, 15)
        Me.lblSUM_DateLastProgrammed.TabIndex = 192
        Me.lblSUM_DateLastProgrammed.Text = " XX/YY/ZZ"
        '
        'lblDateLastProg1
        '
        Me.lblDateLastProg1.AutoSize = True
        Me.lblDateLastProg1.Location = New System.Drawing.Point(5, 97)
        Me.lblDateLastProg1.Name = "lblDateLastProg1"
        Me.lblDateLastProg1.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.lblDateLastProg1.Size = New System.Drawing.Size(141, 15)
        Me.lblDateLastProg1.TabIndex = 191
        Me.lblDateLastProg1.Text = "Last update (Mo/Day/Yr) "
        '
        'lblFirmware
        '
        Me.lblFirmware.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblFirmware.AutoSize = True
        Me.lblFirmware.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblFirmware.Location = New System.Drawing.Point(160, 22)
        Me.lblFirmware.Name = "lblFirmware"
        Me.lblFirmware.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblFirmware.Size = New System.Drawing.Size(108, 15)
        Me.lblFirmware.TabIndex = 195
        Me.lblFirmware.Text = "Firmware Version"
        '
        'lblSUM_CustomerIDNum
        '
        Me.lblSUM_CustomerIDNum.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSUM_CustomerIDNum.AutoSize = True
        Me.lblSUM_CustomerIDNum.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSUM_CustomerIDNum.Location = New System.Drawing.Point(160, 60)
        Me.lblSUM_CustomerIDNum.Name = "lblSUM_CustomerIDNum"
        Me.lblSUM_CustomerIDNum.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSUM_CustomerIDNum.Size = New System.Drawing.Size(80, 15)
        Me.lblSUM_CustomerIDNum.TabIndex = 194
        Me.lblSUM_CustomerIDNum.Text = "Customer ID"
        '
        'Label2
        '
        Me.Label2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(5, 60)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(75, 15)
        Me.Label2.TabIndex = 194
        Me.Label2.Text = "Customer ID"
        '
        'lblSUM_DOM
        '
        Me.lblSUM_DOM.AutoSize = True
        Me.lblSUM_DOM.Location = New System.Drawing.Point(160, 40)
        Me.lblSUM_DOM.Name = "lblSUM_DOM"
        Me.lblSUM_DOM.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSUM_DOM.Size = New System.Drawing.Size(123, 15)
        Me.lblSUM_DOM.TabIndex = 194
        Me.lblSUM_DOM.Text = "Date of Manufacture"
        '
        'lblSN2
        '
        Me.lblSN2.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.lblSN2.AutoSize = True
        Me.lblSN2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblSN2.Location = New System.Drawing.Point(160, 79)
        Me.lblSN2.Name = "lblSN2"
        Me.lblSN2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblSN2.Size = New System.Drawing.Size(32, 15)
        Me.lblSN2.TabIndex = 75
        Me.lblSN2.Text = "S/N"
        '
        'lblModel2
        '
        Me.lblModel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblModel2.AutoSize = True
        Me.lblModel2.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblModel2.Location = New System.Drawing.Point(160, 3)
        Me.lblModel2.Name = "lblModel2"
        Me.lblModel2.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblModel2.Size = New System.Drawing.Size(258, 15)
        Me.lblModel2.TabIndex = 49
        Me.lblModel2.Text = "Model:"
        '
        'Label57
        '
        Me.Label57.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label57.AutoSize = True
        Me.Label57.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label57.Location = New System.Drawing.Point(5, 3)
        Me.Label57.Name = "Label57"
        Me.Label57.Size = New System.Drawing.Size(42, 15)
        Me.Label57.TabIndex = 50
        Me.Label57.Text = "Model"
        '
        'Label85
        '
        Me.Label85.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label85.AutoSize = True
        Me.Label85.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label85.Location = New System.Drawing.Point(5, 22)
        Me.Label85.Name = "Label85"
        Me.Label85.Size = New System.Drawing.Size(103, 15)
        Me.Label85.TabIndex = 154
        Me.Label85.Text = "Firmware Version"
        '
        'lblDOM1
        '
        Me.lblDOM1.AutoSize = True
        Me.lblDOM1.Location = New System.Drawing.Point(5, 40)
        Me.lblDOM1.Name = "lblDOM1"
        Me.lblDOM1.Size = New System.Drawing.Size(145, 15)
        Me.lblDOM1.TabIndex = 194
        Me.lblDOM1.Text = "Manufacture date (Wk/Yr)"
        '
        'Label11
        '
        Me.Label11.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(5, 79)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(87, 15)
        Me.Label11.TabIndex = 194
        Me.Label11.Text = "Serial Number"
        '
        'lblICID
        '
        Me.lblICID.AutoSize = True
        Me.lblICID.Location = New System.Drawing.Point(160, 135)
        Me.lblICID.Name = "lblICID"
        Me.lblICID.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblICID.Size = New System.Drawing.Size(38, 15)
        Me.lblICID.TabIndex = 196
        Me.lblICID.Text = "IC ID"
        '
        'lblFCCID
        '
        Me.lblFCCID.AutoSize = True
        Me.lblFCCID.Location = New System.Drawing.Point(160, 116)
        Me.lblFCCID.Name = "lblFCCID"
        Me.lblFCCID.Padding = New System.Windows.Forms.Padding(5, 0, 0, 0)
        Me.lblFCCID.Size = New System.Drawing.Size(50, 15)
        Me.lblFCCID.TabIndex = 195
        Me.lblFCCID.Text = " FCCID"
        '
        'lblICID1
        '
        Me.lblICID1.AutoSize = True
        Me.lblICID1.Location = New System.Drawing.Point(5, 135)
        Me.lblICID1.Name = "lblICID1"
        Me.lblICID1.Size = New System.Drawing.Size(33, 15)
        Me.lblICID1.TabIndex = 197
        Me.lblICID1.Text = "IC ID"
        '
        'lblFCCID1
        '
        Me.lblFCCID1.AutoSize = True
        Me.lblFCCID1.Location = New System.Drawing.Point(5, 116)
        Me.lblFCCID1.Name = "lblFCCID1"
        Me.lblFCCID1.Size = New System.Drawing.Size(45, 15)
        Me.lblFCCID1.TabIndex = 194
        Me.lblFCCID1.Text = "FCC ID"
        '
        'tpDebug
        '
        Me.tpDebug.BackColor = System.Drawing.SystemColors.Control
        Me.tpDebug.Controls.Add(Me.cmdTestCTS)
        Me.tpDebug.Controls.Add(Me.pnlProgAll)
        Me.tpDebug.Controls.Add(Me.gbDOM)
        Me.tpDebug.Controls.Add(Me.btnRecallBackUp)
        Me.tpDebug.Controls.Add(Me.btnSaveBackUp)
        Me.tpDebug.Controls.Add(Me.gbDOP)
        Me.tpDebug.Controls.Add(Me.cbCCmode)
        Me.tpDebug.Controls.Add(Me.btnTestS19)
        Me.tpDebug.Controls.Add(Me.GroupBox32)
        Me.tpDebug.Controls.Add(Me.GroupBox28)
        Me.tpDebug.Controls.Add(Me.GroupBox2)
        Me.tpDebug.Location = New System.Drawing.Point(4, 24)
        Me.tpDebug.Name = "tpDebug"
        Me.tpDebug.Padding = New System.Windows.Forms.Padding(3)
        Me.tpDebug.Size = New System.Drawing.Size(759, 425)
        Me.tpDebug.TabIndex = 9
        Me.tpDebug.Text = "Debug"
        '
        'cmdTestCTS
        '
        Me.cmdTestCTS.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdTestCTS.Location = New System.Drawing.Point(562, 385)
        Me.cmdTestCTS.Name = "cmdTestCTS"
        Me.cmdTestCTS.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.cmdTestCTS.Size = New System.Drawing.Size(116, 32)
        Me.cmdTestCTS.TabIndex = 160
        Me.cmdTestCTS.Text = "Test CTS"
        Me.cmdTestCTS.UseVisualStyleBackColor = True
        '
        'pnlProgAll
        '
        Me.pnlProgAll.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlProgAll.Controls.Add(Me.cmdProgAll)
        Me.pnlProgAll.Controls.Add(Me.Label20)
        Me.pnlProgAll.Location = New System.Drawing.Point(606, 125)
        Me.pnlProgAll.Name = "pnlProgAll"
        Me.pnlProgAll.Size = New System.Drawing.Size(140, 88)
        Me.pnlProgAll.TabIndex = 159
        '
        'cmdProgAll
        '
        Me.cmdProgAll.Location = New System.Drawing.Point(7, 15)
        Me.cmdProgAll.Name = "cmdProgAll"
        Me.cmdProgAll.Size = New System.Drawing.Size(99, 23)
        Me.cmdProgAll.TabIndex = 108
        Me.cmdProgAll.Text = "Program All"
        Me.cmdProgAll.UseVisualStyleBackColor = True
        '
        'Label20
        '
        Me.Label20.AutoSize = True
        Me.Label20.Location = New System.Drawing.Point(20, 59)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(52, 15)
        Me.Label20.TabIndex = 107
        Me.Label20.Text = "Label20"
        '
        'gbDOM
        '
        Me.gbDOM.Controls.Add(Me.btnProgDateOfMan)
        Me.gbDOM.Controls.Add(Me.rtbWeek)
        Me.gbDOM.Controls.Add(Me.lblWeek)
        Me.gbDOM.Controls.Add(Me.lblYear)
        Me.gbDOM.Controls.Add(Me.rtbYear)
        Me.gbDOM.Location = New System.Drawing.Point(584, 13)
        Me.gbDOM.Name = "gbDOM"
        Me.gbDOM.Size = New System.Drawing.Size(169, 89)
        Me.gbDOM.TabIndex = 158
        Me.gbDOM.TabStop = False
        Me.gbDOM.Text = "Date of Manufacture"
        '
        'btnProgDateOfMan
        '
        Me.btnProgDateOfMan.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnProgDateOfMan.Location = New System.Drawing.Point(12, 55)
        Me.btnProgDateOfMan.Name = "btnProgDateOfMan"
        Me.btnProgDateOfMan.Size = New System.Drawing.Size(149, 27)
        Me.btnProgDateOfMan.TabIndex = 4
        Me.btnProgDateOfMan.Text = "Set Date of Manu."
        Me.btnProgDateOfMan.UseVisualStyleBackColor = True
        '
        'rtbWeek
        '
        Me.rtbWeek.Location = New System.Drawing.Point(125, 30)
        Me.rtbWeek.Name = "rtbWeek"
        Me.rtbWeek.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbWeek.Size = New System.Drawing.Size(34, 20)
        Me.rtbWeek.TabIndex = 3
        Me.rtbWeek.Text = ""
        '
        'lblWeek
        '
        Me.lblWeek.AutoSize = True
        Me.lblWeek.Location = New System.Drawing.Point(83, 32)
        Me.lblWeek.Name = "lblWeek"
        Me.lblWeek.Size = New System.Drawing.Size(38, 15)
        Me.lblWeek.TabIndex = 2
        Me.lblWeek.Text = "Week"
        '
        'lblYear
        '
        Me.lblYear.AutoSize = True
        Me.lblYear.Location = New System.Drawing.Point(4, 32)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(21, 15)
        Me.lblYear.TabIndex = 1
        Me.lblYear.Text = "Yr."
        '
        'rtbYear
        '
        Me.rtbYear.Location = New System.Drawing.Point(29, 30)
        Me.rtbYear.Name = "rtbYear"
        Me.rtbYear.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbYear.Size = New System.Drawing.Size(48, 20)
        Me.rtbYear.TabIndex = 0
        Me.rtbYear.Text = ""
        '
        'btnRecallBackUp
        '
        Me.btnRecallBackUp.Location = New System.Drawing.Point(437, 374)
        Me.btnRecallBackUp.Name = "btnRecallBackUp"
        Me.btnRecallBackUp.Size = New System.Drawing.Size(101, 26)
        Me.btnRecallBackUp.TabIndex = 157
        Me.btnRecallBackUp.Text = "Recall Backup"
        Me.btnRecallBackUp.UseVisualStyleBackColor = True
        '
        'btnSaveBackUp
        '
        Me.btnSaveBackUp.Location = New System.Drawing.Point(326, 373)
        Me.btnSaveBackUp.Name = "btnSaveBackUp"
        Me.btnSaveBackUp.Size = New System.Drawing.Size(97, 29)
        Me.btnSaveBackUp.TabIndex = 156
        Me.btnSaveBackUp.Text = "Save Backup"
        Me.btnSaveBackUp.UseVisualStyleBackColor = True
        '
        'gbDOP
        '
        Me.gbDOP.Controls.Add(Me.rtbDOPyear)
        Me.gbDOP.Controls.Add(Me.lblyear1)
        Me.gbDOP.Controls.Add(Me.rtbDOPday)
        Me.gbDOP.Controls.Add(Me.lblDay1)
        Me.gbDOP.Controls.Add(Me.rtbDOPmo)
        Me.gbDOP.Controls.Add(Me.lblMo1)
        Me.gbDOP.Controls.Add(Me.btnSetDOP)
        Me.gbDOP.Location = New System.Drawing.Point(324, 273)
        Me.gbDOP.Name = "gbDOP"
        Me.gbDOP.Size = New System.Drawing.Size(196, 89)
        Me.gbDOP.TabIndex = 155
        Me.gbDOP.TabStop = False
        Me.gbDOP.Text = "Date of Last programming"
        '
        'rtbDOPyear
        '
        Me.rtbDOPyear.Location = New System.Drawing.Point(145, 27)
        Me.rtbDOPyear.Name = "rtbDOPyear"
        Me.rtbDOPyear.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDOPyear.Size = New System.Drawing.Size(43, 18)
        Me.rtbDOPyear.TabIndex = 6
        Me.rtbDOPyear.Text = ""
        '
        'lblyear1
        '
        Me.lblyear1.AutoSize = True
        Me.lblyear1.Location = New System.Drawing.Point(123, 28)
        Me.lblyear1.Name = "lblyear1"
        Me.lblyear1.Size = New System.Drawing.Size(18, 15)
        Me.lblyear1.TabIndex = 5
        Me.lblyear1.Text = "Yr"
        '
        'rtbDOPday
        '
        Me.rtbDOPday.Location = New System.Drawing.Point(103, 25)
        Me.rtbDOPday.Name = "rtbDOPday"
        Me.rtbDOPday.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDOPday.Size = New System.Drawing.Size(21, 20)
        Me.rtbDOPday.TabIndex = 4
        Me.rtbDOPday.Text = ""
        '
        'lblDay1
        '
        Me.lblDay1.AutoSize = True
        Me.lblDay1.Location = New System.Drawing.Point(71, 28)
        Me.lblDay1.Name = "lblDay1"
        Me.lblDay1.Size = New System.Drawing.Size(28, 15)
        Me.lblDay1.TabIndex = 3
        Me.lblDay1.Text = "Day"
        '
        'rtbDOPmo
        '
        Me.rtbDOPmo.Location = New System.Drawing.Point(48, 26)
        Me.rtbDOPmo.Name = "rtbDOPmo"
        Me.rtbDOPmo.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.rtbDOPmo.Size = New System.Drawing.Size(21, 20)
        Me.rtbDOPmo.TabIndex = 2
        Me.rtbDOPmo.Text = ""
        '
        'lblMo1
        '
        Me.lblMo1.AutoSize = True
        Me.lblMo1.Location = New System.Drawing.Point(7, 28)
        Me.lblMo1.Name = "lblMo1"
        Me.lblMo1.Size = New System.Drawing.Size(42, 15)
        Me.lblMo1.TabIndex = 1
        Me.lblMo1.Text = "Month"
        '
        'btnSetDOP
        '
        Me.btnSetDOP.Location = New System.Drawing.Point(18, 56)
        Me.btnSetDOP.Name = "btnSetDOP"
        Me.btnSetDOP.Size = New System.Drawing.Size(161, 27)
        Me.btnSetDOP.TabIndex = 0
        Me.btnSetDOP.Text = "Set Date of last Prog."
        Me.btnSetDOP.UseVisualStyleBackColor = True
        '
        'cbCCmode
        '
        Me.cbCCmode.AutoSize = True
        Me.cbCCmode.Location = New System.Drawing.Point(323, 243)
        Me.cbCCmode.Name = "cbCCmode"
        Me.cbCCmode.Size = New System.Drawing.Size(184, 19)
        Me.cbCCmode.TabIndex = 146
        Me.cbCCmode.Text = "Carbon Copy File && Repeater"
        Me.cbCCmode.UseVisualStyleBackColor = True
        '
        'btnTestS19
        '
        Me.btnTestS19.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnTestS19.Location = New System.Drawing.Point(562, 347)
        Me.btnTestS19.Name = "btnTestS19"
        Me.btnTestS19.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.btnTestS19.Size = New System.Drawing.Size(116, 32)
        Me.btnTestS19.TabIndex = 137
        Me.btnTestS19.Text = "Debug S19 App files"
        Me.btnTestS19.UseVisualStyleBackColor = True
        '
        'GroupBox32
        '
        Me.GroupBox32.Controls.Add(Me.GroupBox27)
        Me.GroupBox32.Controls.Add(Me.GroupBox29)
        Me.GroupBox32.Location = New System.Drawing.Point(13, 209)
        Me.GroupBox32.Name = "GroupBox32"
        Me.GroupBox32.Size = New System.Drawing.Size(292, 202)
        Me.GroupBox32.TabIndex = 7
        Me.GroupBox32.TabStop = False
        Me.GroupBox32.Text = "Band Edge Frequencies"
        '
        'GroupBox27
        '
        Me.GroupBox27.Controls.Add(Me.txtAFreqMid)
        Me.GroupBox27.Controls.Add(Me.lblAFreqMid)
        Me.GroupBox27.Controls.Add(Me.txtAFreqHigh)
        Me.GroupBox27.Controls.Add(Me.txtAFreqLow)
        Me.GroupBox27.Controls.Add(Me.lblAFreqHigh)
        Me.GroupBox27.Controls.Add(Me.lblAFreqLow)
        Me.GroupBox27.Location = New System.Drawing.Point(8, 83)
        Me.GroupBox27.Name = "GroupBox27"
        Me.GroupBox27.Size = New System.Drawing.Size(281, 104)
        Me.GroupBox27.TabIndex = 5
        Me.GroupBox27.TabStop = False
        Me.GroupBox27.Text = "Auto-Align Frequencies"
        '
        'txtAFreqMid
        '
        Me.txtAFreqMid.Location = New System.Drawing.Point(192, 45)
        Me.txtAFreqMid.MaxLength = 3
        Me.txtAFreqMid.Multiline = True
        Me.txtAFreqMid.Name = "txtAFreqMid"
        Me.txtAFreqMid.Size = New System.Drawing.Size(83, 21)
        Me.txtAFreqMid.TabIndex = 9
        Me.txtAFreqMid.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAFreqMid
        '
        Me.lblAFreqMid.AutoSize = True
        Me.lblAFreqMid.Location = New System.Drawing.Point(8, 48)
        Me.lblAFreqMid.Name = "lblAFreqMid"
        Me.lblAFreqMid.Size = New System.Drawing.Size(92, 15)
        Me.lblAFreqMid.TabIndex = 8
        Me.lblAFreqMid.Text = "Mid Band (460)"
        '
        'txtAFreqHigh
        '
        Me.txtAFreqHigh.Location = New System.Drawing.Point(192, 72)
        Me.txtAFreqHigh.MaxLength = 3
        Me.txtAFreqHigh.Multiline = True
        Me.txtAFreqHigh.Name = "txtAFreqHigh"
        Me.txtAFreqHigh.Size = New System.Drawing.Size(83, 21)
        Me.txtAFreqHigh.TabIndex = 7
        Me.txtAFreqHigh.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'txtAFreqLow
        '
        Me.txtAFreqLow.Location = New System.Drawing.Point(192, 17)
        Me.txtAFreqLow.MaxLength = 3
        Me.txtAFreqLow.Multiline = True
        Me.txtAFreqLow.Name = "txtAFreqLow"
        Me.txtAFreqLow.Size = New System.Drawing.Size(83, 21)
        Me.txtAFreqLow.TabIndex = 6
        Me.txtAFreqLow.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'lblAFreqHigh
        '
        Me.lblAFreqHigh.AutoSize = True
        Me.lblAFreqHigh.Location = New System.Drawing.Point(8, 75)
        Me.lblAFreqHigh.Name = "lblAFreqHigh"
        Me.lblAFreqHigh.Size = New System.Drawing.Size(136, 15)
        Me.lblAFreqHigh.TabIndex = 2
        Me.lblAFreqHigh.Text = "Upper Band edge (470)"
        '
        'lblAFreqLow
        '
        Me.lblAFreqLow.AutoSize = True
        Me.lblAFreqLow.Location = New System.Drawing.Point(8, 20)
        Me.lblAFreqLow.Name = "lblAFreqLow"
        Me.lblAFreqLow.Size = New System.Drawing.Size(136, 15)
        Me.lblAFreqLow.TabIndex = 1
        Me.lblAFreqLow.Text = "Lower Band edge (450)"
        '
        'GroupBox29
        '
        Me.GroupBox29.Controls.Add(Me.txtFREQHILIM)
        Me.GroupBox29.Controls.Add(Me.Label36)
        Me.GroupBox29.Controls.Add(Me.Label37)
        Me.GroupBox29.Controls.Add(Me.txtFREQLOWLIM)
        Me.GroupBox29.Location = New System.Drawing.Point(8, 15)
        Me.GroupBox29.Name = "GroupBox29"
        Me.GroupBox29.Size = New System.Drawing.Size(281, 67)
        Me.GroupBox29.TabIndex = 3
        Me.GroupBox29.TabStop = False
        Me.GroupBox29.Text = "Frequency Programming Limits"
        '
        'txtFREQHILIM
        '
        Me.txtFREQHILIM.Location = New System.Drawing.Point(192, 45)
        Me.txtFREQHILIM.MaxLength = 9
        Me.txtFREQHILIM.Multiline = True
        Me.txtFREQHILIM.Name = "txtFREQHILIM"
        Me.txtFREQHILIM.Size = New System.Drawing.Size(83, 21)
        Me.txtFREQHILIM.TabIndex = 6
        Me.txtFREQHILIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'Label36
        '
        Me.Label36.AutoSize = True
        Me.Label36.Location = New System.Drawing.Point(8, 48)
        Me.Label36.Name = "Label36"
        Me.Label36.Size = New System.Drawing.Size(178, 15)
        Me.Label36.TabIndex = 2
        Me.Label36.Text = "Upper Band edge (470000000)"
        '
        'Label37
        '
        Me.Label37.AutoSize = True
        Me.Label37.Location = New System.Drawing.Point(8, 21)
        Me.Label37.Name = "Label37"
        Me.Label37.Size = New System.Drawing.Size(178, 15)
        Me.Label37.TabIndex = 1
        Me.Label37.Text = "Lower Band edge (450000000)"
        '
        'txtFREQLOWLIM
        '
        Me.txtFREQLOWLIM.Location = New System.Drawing.Point(192, 18)
        Me.txtFREQLOWLIM.MaxLength = 9
        Me.txtFREQLOWLIM.Multiline = True
        Me.txtFREQLOWLIM.Name = "txtFREQLOWLIM"
        Me.txtFREQLOWLIM.Size = New System.Drawing.Size(83, 21)
        Me.txtFREQLOWLIM.TabIndex = 5
        Me.txtFREQLOWLIM.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'GroupBox28
        '
        Me.GroupBox28.Controls.Add(Me.rtbSerNumb)
        Me.GroupBox28.Controls.Add(Me.cmdProgSerNumb)
        Me.GroupBox28.Location = New System.Drawing.Point(562, 228)
        Me.GroupBox28.Name = "GroupBox28"
        Me.GroupBox28.Size = New System.Drawing.Size(156, 110)
        Me.GroupBox28.TabIndex = 3
        Me.GroupBox28.TabStop = False
        Me.GroupBox28.Text = "Serial Number"
        '
        'rtbSerNumb
        '
        Me.rtbSerNumb.Location = New System.Drawing.Point(6, 20)
        Me.rtbSerNumb.Multiline = False
        Me.rtbSerNumb.Name = "rtbSerNumb"
        Me.rtbSerNumb.Size = New System.Drawing.Size(141, 21)
        Me.rtbSerNumb.TabIndex = 9
        Me.rtbSerNumb.Text = ""
        '
        'cmdProgSerNumb
        '
        Me.cmdProgSerNumb.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.cmdProgSerNumb.Location = New System.Drawing.Point(8, 49)
        Me.cmdProgSerNumb.Name = "cmdProgSerNumb"
        Me.cmdProgSerNumb.Size = New System.Drawing.Size(141, 51)
        Me.cmdProgSerNumb.TabIndex = 7
        Me.cmdProgSerNumb.Text = "Program Serial Number"
        Me.cmdProgSerNumb.UseVisualStyleBackColor = True
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.GroupBox26)
        Me.GroupBox2.Controls.Add(Me.GroupBox3)
        Me.GroupBox2.Controls.Add(Me.GroupBox24)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox25)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Location = New System.Drawing.Point(13, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(566, 203)
        Me.GroupBox2.TabIndex = 1
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Model Information"
        '
        'GroupBox26
        '
        Me.GroupBox26.Controls.Add(Me.rtbRegulator)
        Me.GroupBox26.Controls.Add(Me.lbl_Regulator)
        Me.GroupBox26.Controls.Add(Me.rbReg_Other)
        Me.GroupBox26.Controls.Add(Me.rbReg_H)
        Me.GroupBox26.Controls.Add(Me.rbReg_L)
        Me.GroupBox26.Controls.Add(Me.rbReg_I)
        Me.GroupBox26.Controls.Add(Me.rbReg_D)
        Me.GroupBox26.Location = New System.Drawing.Point(465, 16)
        Me.GroupBox26.Name = "GroupBox26"
        Me.GroupBox26.Size = New System.Drawing.Size(84, 167)
        Me.GroupBox26.TabIndex = 2
        Me.GroupBox26.TabStop = False
        Me.GroupBox26.Text = "Regulator"
        '
        'rtbRegulator
        '
        Me.rtbRegulator.Location = New System.Drawing.Point(14, 135)
        Me.rtbRegulator.MaxLength = 2
        Me.rtbRegulator.Name = "rtbRegulator"
        Me.rtbRegulator.Size = New System.Drawing.Size(36, 21)
        Me.rtbRegulator.TabIndex = 13
        Me.rtbRegulator.Text = ""
        '
        'lbl_Regulator
        '
        Me.lbl_Regulator.AutoSize = True
        Me.lbl_Regulator.Location = New System.Drawing.Point(57, 138)
        Me.lbl_Regulator.Name = "lbl_Regulator"
        Me.lbl_Regulator.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Regulator.TabIndex = 55
        Me.lbl_Regulator.Text = "?"
        '
        'rbReg_Other
        '
        Me.rbReg_Other.AutoSize = True
        Me.rbReg_Other.Location = New System.Drawing.Point(14, 109)
        Me.rbReg_Other.Name = "rbReg_Other"
        Me.rbReg_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbReg_Other.TabIndex = 16
        Me.rbReg_Other.TabStop = True
        Me.rbReg_Other.Text = "Other"
        Me.rbReg_Other.UseVisualStyleBackColor = True
        '
        'rbReg_H
        '
        Me.rbReg_H.AutoSize = True
        Me.rbReg_H.Location = New System.Drawing.Point(14, 86)
        Me.rbReg_H.Name = "rbReg_H"
        Me.rbReg_H.Size = New System.Drawing.Size(34, 19)
        Me.rbReg_H.TabIndex = 14
        Me.rbReg_H.TabStop = True
        Me.rbReg_H.Text = "H"
        Me.rbReg_H.UseVisualStyleBackColor = True
        '
        'rbReg_L
        '
        Me.rbReg_L.AutoSize = True
        Me.rbReg_L.Location = New System.Drawing.Point(14, 61)
        Me.rbReg_L.Name = "rbReg_L"
        Me.rbReg_L.Size = New System.Drawing.Size(32, 19)
        Me.rbReg_L.TabIndex = 13
        Me.rbReg_L.TabStop = True
        Me.rbReg_L.Text = "L"
        Me.rbReg_L.UseVisualStyleBackColor = True
        '
        'rbReg_I
        '
        Me.rbReg_I.AutoSize = True
        Me.rbReg_I.Location = New System.Drawing.Point(14, 38)
        Me.rbReg_I.Name = "rbReg_I"
        Me.rbReg_I.Size = New System.Drawing.Size(28, 19)
        Me.rbReg_I.TabIndex = 12
        Me.rbReg_I.TabStop = True
        Me.rbReg_I.Text = "I"
        Me.rbReg_I.UseVisualStyleBackColor = True
        '
        'rbReg_D
        '
        Me.rbReg_D.AutoSize = True
        Me.rbReg_D.Location = New System.Drawing.Point(14, 16)
        Me.rbReg_D.Name = "rbReg_D"
        Me.rbReg_D.Size = New System.Drawing.Size(34, 19)
        Me.rbReg_D.TabIndex = 11
        Me.rbReg_D.TabStop = True
        Me.rbReg_D.Text = "D"
        Me.rbReg_D.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.lbl_Power)
        Me.GroupBox3.Controls.Add(Me.rtbPower)
        Me.GroupBox3.Controls.Add(Me.rbPwr_Other)
        Me.GroupBox3.Controls.Add(Me.rbPwr_9)
        Me.GroupBox3.Controls.Add(Me.rbPwr_6)
        Me.GroupBox3.Controls.Add(Me.rbPwr_3)
        Me.GroupBox3.Location = New System.Drawing.Point(375, 16)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox3.TabIndex = 3
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Power"
        '
        'lbl_Power
        '
        Me.lbl_Power.AutoSize = True
        Me.lbl_Power.Location = New System.Drawing.Point(58, 113)
        Me.lbl_Power.Name = "lbl_Power"
        Me.lbl_Power.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Power.TabIndex = 56
        Me.lbl_Power.Text = "?"
        '
        'rtbPower
        '
        Me.rtbPower.Location = New System.Drawing.Point(16, 110)
        Me.rtbPower.MaxLength = 2
        Me.rtbPower.Name = "rtbPower"
        Me.rtbPower.Size = New System.Drawing.Size(36, 21)
        Me.rtbPower.TabIndex = 12
        Me.rtbPower.Text = ""
        '
        'rbPwr_Other
        '
        Me.rbPwr_Other.AutoSize = True
        Me.rbPwr_Other.Location = New System.Drawing.Point(16, 85)
        Me.rbPwr_Other.Name = "rbPwr_Other"
        Me.rbPwr_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbPwr_Other.TabIndex = 13
        Me.rbPwr_Other.TabStop = True
        Me.rbPwr_Other.Text = "Other"
        Me.rbPwr_Other.UseVisualStyleBackColor = True
        '
        'rbPwr_9
        '
        Me.rbPwr_9.AutoSize = True
        Me.rbPwr_9.Location = New System.Drawing.Point(16, 62)
        Me.rbPwr_9.Name = "rbPwr_9"
        Me.rbPwr_9.Size = New System.Drawing.Size(32, 19)
        Me.rbPwr_9.TabIndex = 12
        Me.rbPwr_9.TabStop = True
        Me.rbPwr_9.Text = "9"
        Me.rbPwr_9.UseVisualStyleBackColor = True
        '
        'rbPwr_6
        '
        Me.rbPwr_6.AutoSize = True
        Me.rbPwr_6.Location = New System.Drawing.Point(16, 39)
        Me.rbPwr_6.Name = "rbPwr_6"
        Me.rbPwr_6.Size = New System.Drawing.Size(32, 19)
        Me.rbPwr_6.TabIndex = 11
        Me.rbPwr_6.TabStop = True
        Me.rbPwr_6.Text = "6"
        Me.rbPwr_6.UseVisualStyleBackColor = True
        '
        'rbPwr_3
        '
        Me.rbPwr_3.AutoSize = True
        Me.rbPwr_3.Location = New System.Drawing.Point(16, 16)
        Me.rbPwr_3.Name = "rbPwr_3"
        Me.rbPwr_3.Size = New System.Drawing.Size(32, 19)
        Me.rbPwr_3.TabIndex = 10
        Me.rbPwr_3.TabStop = True
        Me.rbPwr_3.Text = "3"
        Me.rbPwr_3.UseVisualStyleBackColor = True
        '
        'GroupBox24
        '
        Me.GroupBox24.Controls.Add(Me.lbl_Connector)
        Me.GroupBox24.Controls.Add(Me.rbCon_Other)
        Me.GroupBox24.Controls.Add(Me.rbCon_S)
        Me.GroupBox24.Controls.Add(Me.rtbConnector)
        Me.GroupBox24.Controls.Add(Me.rbCon_M)
        Me.GroupBox24.Controls.Add(Me.rbCon_B)
        Me.GroupBox24.Location = New System.Drawing.Point(195, 16)
        Me.GroupBox24.Name = "GroupBox24"
        Me.GroupBox24.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox24.TabIndex = 1
        Me.GroupBox24.TabStop = False
        Me.GroupBox24.Text = "Connector"
        '
        'lbl_Connector
        '
        Me.lbl_Connector.AutoSize = True
        Me.lbl_Connector.Location = New System.Drawing.Point(58, 115)
        Me.lbl_Connector.Name = "lbl_Connector"
        Me.lbl_Connector.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Connector.TabIndex = 52
        Me.lbl_Connector.Text = "?"
        '
        'rbCon_Other
        '
        Me.rbCon_Other.AutoSize = True
        Me.rbCon_Other.Location = New System.Drawing.Point(15, 85)
        Me.rbCon_Other.Name = "rbCon_Other"
        Me.rbCon_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbCon_Other.TabIndex = 15
        Me.rbCon_Other.TabStop = True
        Me.rbCon_Other.Text = "Other"
        Me.rbCon_Other.UseVisualStyleBackColor = True
        '
        'rbCon_S
        '
        Me.rbCon_S.AutoSize = True
        Me.rbCon_S.Location = New System.Drawing.Point(15, 62)
        Me.rbCon_S.Name = "rbCon_S"
        Me.rbCon_S.Size = New System.Drawing.Size(33, 19)
        Me.rbCon_S.TabIndex = 13
        Me.rbCon_S.TabStop = True
        Me.rbCon_S.Text = "S"
        Me.rbCon_S.UseVisualStyleBackColor = True
        '
        'rtbConnector
        '
        Me.rtbConnector.Location = New System.Drawing.Point(15, 110)
        Me.rtbConnector.MaxLength = 2
        Me.rtbConnector.Name = "rtbConnector"
        Me.rtbConnector.Size = New System.Drawing.Size(36, 21)
        Me.rtbConnector.TabIndex = 10
        Me.rtbConnector.Text = ""
        '
        'rbCon_M
        '
        Me.rbCon_M.AutoSize = True
        Me.rbCon_M.Location = New System.Drawing.Point(15, 39)
        Me.rbCon_M.Name = "rbCon_M"
        Me.rbCon_M.Size = New System.Drawing.Size(36, 19)
        Me.rbCon_M.TabIndex = 12
        Me.rbCon_M.TabStop = True
        Me.rbCon_M.Text = "M"
        Me.rbCon_M.UseVisualStyleBackColor = True
        '
        'rbCon_B
        '
        Me.rbCon_B.AutoSize = True
        Me.rbCon_B.Location = New System.Drawing.Point(15, 16)
        Me.rbCon_B.Name = "rbCon_B"
        Me.rbCon_B.Size = New System.Drawing.Size(33, 19)
        Me.rbCon_B.TabIndex = 10
        Me.rbCon_B.TabStop = True
        Me.rbCon_B.Text = "B"
        Me.rbCon_B.UseVisualStyleBackColor = True
        '
        'GroupBox4
        '
        Me.GroupBox4.Controls.Add(Me.rtbSubBand)
        Me.GroupBox4.Controls.Add(Me.lbl_SubBand)
        Me.GroupBox4.Controls.Add(Me.rbSBOther)
        Me.GroupBox4.Controls.Add(Me.rbSB_0)
        Me.GroupBox4.Controls.Add(Me.rbSB_M)
        Me.GroupBox4.Controls.Add(Me.rbSB_G)
        Me.GroupBox4.Controls.Add(Me.rbSB_B)
        Me.GroupBox4.Controls.Add(Me.rbSB_A)
        Me.GroupBox4.Location = New System.Drawing.Point(105, 16)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(84, 183)
        Me.GroupBox4.TabIndex = 2
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Sub-Band"
        '
        'rtbSubBand
        '
        Me.rtbSubBand.Location = New System.Drawing.Point(15, 151)
        Me.rtbSubBand.MaxLength = 2
        Me.rtbSubBand.Name = "rtbSubBand"
        Me.rtbSubBand.Size = New System.Drawing.Size(36, 21)
        Me.rtbSubBand.TabIndex = 9
        Me.rtbSubBand.Text = ""
        '
        'lbl_SubBand
        '
        Me.lbl_SubBand.AutoSize = True
        Me.lbl_SubBand.Location = New System.Drawing.Point(57, 154)
        Me.lbl_SubBand.Name = "lbl_SubBand"
        Me.lbl_SubBand.Size = New System.Drawing.Size(14, 15)
        Me.lbl_SubBand.TabIndex = 9
        Me.lbl_SubBand.Text = "?"
        '
        'rbSBOther
        '
        Me.rbSBOther.AutoSize = True
        Me.rbSBOther.Location = New System.Drawing.Point(15, 128)
        Me.rbSBOther.Name = "rbSBOther"
        Me.rbSBOther.Size = New System.Drawing.Size(55, 19)
        Me.rbSBOther.TabIndex = 9
        Me.rbSBOther.TabStop = True
        Me.rbSBOther.Text = "Other"
        Me.rbSBOther.UseVisualStyleBackColor = True
        '
        'rbSB_0
        '
        Me.rbSB_0.AutoSize = True
        Me.rbSB_0.Location = New System.Drawing.Point(15, 109)
        Me.rbSB_0.Name = "rbSB_0"
        Me.rbSB_0.Size = New System.Drawing.Size(32, 19)
        Me.rbSB_0.TabIndex = 8
        Me.rbSB_0.TabStop = True
        Me.rbSB_0.Text = "0"
        Me.rbSB_0.UseVisualStyleBackColor = True
        '
        'rbSB_M
        '
        Me.rbSB_M.AutoSize = True
        Me.rbSB_M.Location = New System.Drawing.Point(15, 86)
        Me.rbSB_M.Name = "rbSB_M"
        Me.rbSB_M.Size = New System.Drawing.Size(36, 19)
        Me.rbSB_M.TabIndex = 7
        Me.rbSB_M.TabStop = True
        Me.rbSB_M.Text = "M"
        Me.rbSB_M.UseVisualStyleBackColor = True
        '
        'rbSB_G
        '
        Me.rbSB_G.AutoSize = True
        Me.rbSB_G.Location = New System.Drawing.Point(15, 63)
        Me.rbSB_G.Name = "rbSB_G"
        Me.rbSB_G.Size = New System.Drawing.Size(34, 19)
        Me.rbSB_G.TabIndex = 6
        Me.rbSB_G.TabStop = True
        Me.rbSB_G.Text = "G"
        Me.rbSB_G.UseVisualStyleBackColor = True
        '
        'rbSB_B
        '
        Me.rbSB_B.AutoSize = True
        Me.rbSB_B.Location = New System.Drawing.Point(15, 40)
        Me.rbSB_B.Name = "rbSB_B"
        Me.rbSB_B.Size = New System.Drawing.Size(33, 19)
        Me.rbSB_B.TabIndex = 5
        Me.rbSB_B.TabStop = True
        Me.rbSB_B.Text = "B"
        Me.rbSB_B.UseVisualStyleBackColor = True
        '
        'rbSB_A
        '
        Me.rbSB_A.AutoSize = True
        Me.rbSB_A.Location = New System.Drawing.Point(15, 17)
        Me.rbSB_A.Name = "rbSB_A"
        Me.rbSB_A.Size = New System.Drawing.Size(32, 19)
        Me.rbSB_A.TabIndex = 4
        Me.rbSB_A.TabStop = True
        Me.rbSB_A.Text = "A"
        Me.rbSB_A.UseVisualStyleBackColor = True
        '
        'GroupBox25
        '
        Me.GroupBox25.Controls.Add(Me.lbl_Bandwidth)
        Me.GroupBox25.Controls.Add(Me.rbBW_Other)
        Me.GroupBox25.Controls.Add(Me.rtbBandwidth)
        Me.GroupBox25.Controls.Add(Me.rbBW_W)
        Me.GroupBox25.Controls.Add(Me.rbBW_N)
        Me.GroupBox25.Controls.Add(Me.rbBW_S)
        Me.GroupBox25.Location = New System.Drawing.Point(285, 16)
        Me.GroupBox25.Name = "GroupBox25"
        Me.GroupBox25.Size = New System.Drawing.Size(84, 144)
        Me.GroupBox25.TabIndex = 1
        Me.GroupBox25.TabStop = False
        Me.GroupBox25.Text = "Bandwidth"
        '
        'lbl_Bandwidth
        '
        Me.lbl_Bandwidth.AutoSize = True
        Me.lbl_Bandwidth.Location = New System.Drawing.Point(58, 113)
        Me.lbl_Bandwidth.Name = "lbl_Bandwidth"
        Me.lbl_Bandwidth.Size = New System.Drawing.Size(14, 15)
        Me.lbl_Bandwidth.TabIndex = 53
        Me.lbl_Bandwidth.Text = "?"
        '
        'rbBW_Other
        '
        Me.rbBW_Other.AutoSize = True
        Me.rbBW_Other.Location = New System.Drawing.Point(16, 85)
        Me.rbBW_Other.Name = "rbBW_Other"
        Me.rbBW_Other.Size = New System.Drawing.Size(55, 19)
        Me.rbBW_Other.TabIndex = 17
        Me.rbBW_Other.TabStop = True
        Me.rbBW_Other.Text = "Other"
        Me.rbBW_Other.UseVisualStyleBackColor = True
        '
        'rtbBandwidth
        '
        Me.rtbBandwidth.Location = New System.Drawing.Point(16, 110)
        Me.rtbBandwidth.MaxLength = 2
        Me.rtbBandwidth.Name = "rtbBandwidth"
        Me.rtbBandwidth.Size = New System.Drawing.Size(36, 21)
        Me.rtbBandwidth.TabIndex = 11
        Me.rtbBandwidth.Text = ""
        '
        'rbBW_W
        '
        Me.rbBW_W.AutoSize = True
        Me.rbBW_W.Location = New System.Drawing.Point(16, 62)
        Me.rbBW_W.Name = "rbBW_W"
        Me.rbBW_W.Size = New System.Drawing.Size(36, 19)
        Me.rbBW_W.TabIndex = 16
        Me.rbBW_W.TabStop = True
        Me.rbBW_W.Text = "W"
        Me.rbBW_W.UseVisualStyleBackColor = True
        '
        'rbBW_N
        '
        Me.rbBW_N.AutoSize = True
        Me.rbBW_N.Location = New System.Drawing.Point(16, 39)
        Me.rbBW_N.Name = "rbBW_N"
        Me.rbBW_N.Size = New System.Drawing.Size(34, 19)
        Me.rbBW_N.TabIndex = 15
        Me.rbBW_N.TabStop = True
        Me.rbBW_N.Text = "N"
        Me.rbBW_N.UseVisualStyleBackColor = True
        '
        'rbBW_S
        '
        Me.rbBW_S.AutoSize = True
        Me.rbBW_S.Location = New System.Drawing.Point(16, 16)
        Me.rbBW_S.Name = "rbBW_S"
        Me.rbBW_S.Size = New System.Drawing.Size(33, 19)
        Me.rbBW_S.TabIndex = 14
        Me.rbBW_S.TabStop = True
        Me.rbBW_S.Text = "S"
        Me.rbBW_S.UseVisualStyleBackColor = True
        '
        'GroupBox5
        '
        Me.GroupBox5.Controls.Add(Me.rbUHF4)
        Me.GroupBox5.Controls.Add(Me.rbUHF3)
        Me.GroupBox5.Controls.Add(Me.rbVHF2)
        Me.GroupBox5.Controls.Add(Me.rbVHF1)
        Me.GroupBox5.Location = New System.Drawing.Point(6, 16)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(93, 126)
        Me.GroupBox5.TabIndex = 0
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "BAND"
        '
        'rbUHF4
        '
        Me.rbUHF4.AutoSize = True
        Me.rbUHF4.Location = New System.Drawing.Point(15, 85)
        Me.rbUHF4.Name = "rbUHF4"
        Me.rbUHF4.Size = New System.Drawing.Size(74, 19)
        Me.rbUHF4.TabIndex = 3
        Me.rbUHF4.TabStop = True
        Me.rbUHF4.Text = "UHF 460"
        Me.rbUHF4.UseVisualStyleBackColor = True
        '
        'rbUHF3
        '
        Me.rbUHF3.AutoSize = True
        Me.rbUHF3.Enabled = False
    End Sub
End Class
