Partial Class frmMain
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponentPart7()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmMain))
        Me.rbUHF3.Location = New System.Drawing.Point(15, 62)
        Me.rbUHF3.Name = "rbUHF3"
        Me.rbUHF3.Size = New System.Drawing.Size(74, 19)
        Me.rbUHF3.TabIndex = 2
        Me.rbUHF3.TabStop = True
        Me.rbUHF3.Text = "UHF 360"
        Me.rbUHF3.UseVisualStyleBackColor = True
        '
        'rbVHF2
        '
        Me.rbVHF2.AutoSize = True
        Me.rbVHF2.Enabled = False
        Me.rbVHF2.Location = New System.Drawing.Point(15, 39)
        Me.rbVHF2.Name = "rbVHF2"
        Me.rbVHF2.Size = New System.Drawing.Size(72, 19)
        Me.rbVHF2.TabIndex = 1
        Me.rbVHF2.TabStop = True
        Me.rbVHF2.Text = "VHF 260"
        Me.rbVHF2.UseVisualStyleBackColor = True
        '
        'rbVHF1
        '
        Me.rbVHF1.AutoSize = True
        Me.rbVHF1.Location = New System.Drawing.Point(15, 16)
        Me.rbVHF1.Name = "rbVHF1"
        Me.rbVHF1.Size = New System.Drawing.Size(72, 19)
        Me.rbVHF1.TabIndex = 0
        Me.rbVHF1.TabStop = True
        Me.rbVHF1.Text = "VHF 160"
        Me.rbVHF1.UseVisualStyleBackColor = True
        '
        'gbterminal
        '
        Me.gbterminal.Controls.Add(Me.rtbTerminal)
        Me.gbterminal.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.gbterminal.Location = New System.Drawing.Point(1, 39)
        Me.gbterminal.Name = "gbterminal"
        Me.gbterminal.Size = New System.Drawing.Size(765, 453)
        Me.gbterminal.TabIndex = 55
        Me.gbterminal.TabStop = False
        Me.gbterminal.Text = "Terminal"
        '
        'rtbTerminal
        '
        Me.rtbTerminal.DetectUrls = False
        Me.rtbTerminal.Font = New System.Drawing.Font("Courier New", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.rtbTerminal.HideSelection = False
        Me.rtbTerminal.Location = New System.Drawing.Point(4, 14)
        Me.rtbTerminal.Name = "rtbTerminal"
        Me.rtbTerminal.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.ForcedBoth
        Me.rtbTerminal.Size = New System.Drawing.Size(757, 429)
        Me.rtbTerminal.TabIndex = 38
        Me.rtbTerminal.Text = ""
        '
        'gbStatus
        '
        Me.gbStatus.Controls.Add(Me.ProgressBar2)
        Me.gbStatus.Controls.Add(Me.lblProg)
        Me.gbStatus.Controls.Add(Me.ProgressBar1)
        Me.gbStatus.Location = New System.Drawing.Point(4, 336)
        Me.gbStatus.Name = "gbStatus"
        Me.gbStatus.Size = New System.Drawing.Size(760, 156)
        Me.gbStatus.TabIndex = 56
        Me.gbStatus.TabStop = False
        Me.gbStatus.Visible = False
        '
        'ProgressBar2
        '
        Me.ProgressBar2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar2.Location = New System.Drawing.Point(217, 48)
        Me.ProgressBar2.Name = "ProgressBar2"
        Me.ProgressBar2.Size = New System.Drawing.Size(340, 19)
        Me.ProgressBar2.TabIndex = 2
        Me.ProgressBar2.Visible = False
        '
        'lblProg
        '
        Me.lblProg.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblProg.AutoSize = True
        Me.lblProg.Font = New System.Drawing.Font("Microsoft Sans Serif", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblProg.Location = New System.Drawing.Point(36, 60)
        Me.lblProg.Name = "lblProg"
        Me.lblProg.Size = New System.Drawing.Size(105, 18)
        Me.lblProg.TabIndex = 1
        Me.lblProg.Text = "Reading Radio"
        '
        'ProgressBar1
        '
        Me.ProgressBar1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ProgressBar1.Location = New System.Drawing.Point(107, 88)
        Me.ProgressBar1.Name = "ProgressBar1"
        Me.ProgressBar1.Size = New System.Drawing.Size(551, 42)
        Me.ProgressBar1.TabIndex = 0
        '
        'panSplash
        '
        Me.panSplash.Controls.Add(Me.pnlProgAll2)
        Me.panSplash.Controls.Add(Me.lblWelcome)
        Me.panSplash.Controls.Add(Me.lblcpyrt)
        Me.panSplash.Controls.Add(Me.TableLayoutPanel5)
        Me.panSplash.Location = New System.Drawing.Point(0, 0)
        Me.panSplash.Name = "panSplash"
        Me.panSplash.Size = New System.Drawing.Size(769, 492)
        Me.panSplash.TabIndex = 65
        '
        'pnlProgAll2
        '
        Me.pnlProgAll2.Controls.Add(Me.cmdProgAll2)
        Me.pnlProgAll2.Controls.Add(Me.Label21)
        Me.pnlProgAll2.Location = New System.Drawing.Point(588, 382)
        Me.pnlProgAll2.Name = "pnlProgAll2"
        Me.pnlProgAll2.Size = New System.Drawing.Size(144, 80)
        Me.pnlProgAll2.TabIndex = 110
        '
        'cmdProgAll2
        '
        Me.cmdProgAll2.Location = New System.Drawing.Point(14, 12)
        Me.cmdProgAll2.Name = "cmdProgAll2"
        Me.cmdProgAll2.Size = New System.Drawing.Size(99, 23)
        Me.cmdProgAll2.TabIndex = 109
        Me.cmdProgAll2.Text = "Program All"
        Me.cmdProgAll2.UseVisualStyleBackColor = True
        '
        'Label21
        '
        Me.Label21.AutoSize = True
        Me.Label21.Location = New System.Drawing.Point(9, 45)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(45, 13)
        Me.Label21.TabIndex = 107
        Me.Label21.Text = "Label21"
        '
        'lblWelcome
        '
        Me.lblWelcome.AutoSize = True
        Me.lblWelcome.Font = New System.Drawing.Font("Microsoft Sans Serif", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblWelcome.Location = New System.Drawing.Point(234, 170)
        Me.lblWelcome.Name = "lblWelcome"
        Me.lblWelcome.Size = New System.Drawing.Size(334, 96)
        Me.lblWelcome.TabIndex = 62
        Me.lblWelcome.Text = "Welcome to the RALREDOR DTXP-PCPS." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Please have the unit turned on to" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "prepare for establishing a serial link" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "when we go to the next screen" & _
            "." & "  "
        '
        'lblcpyrt
        '
        Me.lblcpyrt.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.lblcpyrt.AutoSize = True
        Me.lblcpyrt.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.lblcpyrt.Location = New System.Drawing.Point(18, 444)
        Me.lblcpyrt.Name = "lblcpyrt"
        Me.lblcpyrt.Size = New System.Drawing.Size(219, 15)
        Me.lblcpyrt.TabIndex = 63
        Me.lblcpyrt.Text = "(c) 2011 RALREDOR, Inc.  Anytown, Example State"
        '
        'TableLayoutPanel5
        '
        Me.TableLayoutPanel5.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel5.AutoSize = True
        Me.TableLayoutPanel5.ColumnCount = 2
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 38.06189!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 61.93811!))
        Me.TableLayoutPanel5.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Absolute, 20.0!))
        Me.TableLayoutPanel5.Controls.Add(Me.cmdProgCfg, 1, 0)
        Me.TableLayoutPanel5.Controls.Add(Me.cmdProgRadio, 0, 0)
        Me.TableLayoutPanel5.Location = New System.Drawing.Point(454, 12)
        Me.TableLayoutPanel5.Name = "TableLayoutPanel5"
        Me.TableLayoutPanel5.RowCount = 1
        Me.TableLayoutPanel5.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel5.Size = New System.Drawing.Size(297, 27)
        Me.TableLayoutPanel5.TabIndex = 61
        '
        'cmdProgCfg
        '
        Me.cmdProgCfg.AutoSize = True
        Me.cmdProgCfg.Location = New System.Drawing.Point(113, 0)
        Me.cmdProgCfg.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdProgCfg.Name = "cmdProgCfg"
        Me.cmdProgCfg.Size = New System.Drawing.Size(184, 27)
        Me.cmdProgCfg.TabIndex = 37
        Me.cmdProgCfg.Text = "Programmer Configuration"
        Me.cmdProgCfg.UseVisualStyleBackColor = True
        '
        'cmdProgRadio
        '
        Me.cmdProgRadio.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cmdProgRadio.AutoSize = True
        Me.cmdProgRadio.Location = New System.Drawing.Point(20, 0)
        Me.cmdProgRadio.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdProgRadio.Name = "cmdProgRadio"
        Me.cmdProgRadio.Size = New System.Drawing.Size(93, 27)
        Me.cmdProgRadio.TabIndex = 36
        Me.cmdProgRadio.Text = "Read Radio"
        Me.cmdProgRadio.UseVisualStyleBackColor = True
        '
        'Timer1
        '
        Me.Timer1.Interval = 10
        '
        'ToolTip1
        '
        Me.ToolTip1.AutoPopDelay = 10000
        Me.ToolTip1.InitialDelay = 500
        Me.ToolTip1.ReshowDelay = 100
        '
        'MenuStrip1
        '
        Me.MenuStrip1.AllowDrop = True
        Me.MenuStrip1.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileToolStripMenuItem, Me.RadioToolStripMenuItem, Me.EditToolStripMenuItem, Me.HelpToolStripMenuItem})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.System
        Me.MenuStrip1.Size = New System.Drawing.Size(769, 24)
        Me.MenuStrip1.TabIndex = 66
        Me.MenuStrip1.Text = "MenuStrip1"
        '
        'FileToolStripMenuItem
        '
        Me.FileToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.OpenFile, Me.Open4Disp, Me.SaveFile, Me.divider, Me.PageSetup, Me.PrintPreview, Me.Print, Me.divider1, Me.Quit})
        Me.FileToolStripMenuItem.Name = "FileToolStripMenuItem"
        Me.FileToolStripMenuItem.Size = New System.Drawing.Size(35, 20)
        Me.FileToolStripMenuItem.Text = "&File"
        Me.FileToolStripMenuItem.ToolTipText = "To test CTS line radio must be on NXDN channel."
        '
        'OpenFile
        '
        Me.OpenFile.Name = "OpenFile"
        Me.OpenFile.Size = New System.Drawing.Size(173, 22)
        Me.OpenFile.Text = "&Restore EE from File"
        '
        'Open4Disp
        '
        Me.Open4Disp.Name = "Open4Disp"
        Me.Open4Disp.Size = New System.Drawing.Size(173, 22)
        Me.Open4Disp.Text = "&Open for Display File"
        '
        'SaveFile
        '
        Me.SaveFile.Name = "SaveFile"
        Me.SaveFile.Size = New System.Drawing.Size(173, 22)
        Me.SaveFile.Text = "&Save EE to File"
        '
        'divider
        '
        Me.divider.Name = "divider"
        Me.divider.Size = New System.Drawing.Size(170, 6)
        '
        'PageSetup
        '
        Me.PageSetup.Name = "PageSetup"
        Me.PageSetup.Size = New System.Drawing.Size(173, 22)
        Me.PageSetup.Text = "P&age Setup"
        Me.PageSetup.Visible = False
        '
        'PrintPreview
        '
        Me.PrintPreview.Name = "PrintPreview"
        Me.PrintPreview.Size = New System.Drawing.Size(173, 22)
        Me.PrintPreview.Text = "Pr&int Preview"
        '
        'Print
        '
        Me.Print.Name = "Print"
        Me.Print.Size = New System.Drawing.Size(173, 22)
        Me.Print.Text = "&Print"
        '
        'divider1
        '
        Me.divider1.Name = "divider1"
        Me.divider1.Size = New System.Drawing.Size(170, 6)
        '
        'Quit
        '
        Me.Quit.Name = "Quit"
        Me.Quit.Size = New System.Drawing.Size(173, 22)
        Me.Quit.Text = "&Quit"
        '
        'RadioToolStripMenuItem
        '
        Me.RadioToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ReadRadioToolStripMenuItem, Me.ProgramRadioToolStripMenuItem, Me.ChangePassword, Me.ToolStripMenuItem3, Me.TerminalModeToolStripMenuItem, Me.UpgradeFirmwareToolStripMenuItem, Me.ToolStripSeparator2})
        Me.RadioToolStripMenuItem.Name = "RadioToolStripMenuItem"
        Me.RadioToolStripMenuItem.Size = New System.Drawing.Size(46, 20)
        Me.RadioToolStripMenuItem.Text = "&Radio"
        '
        'ReadRadioToolStripMenuItem
        '
        Me.ReadRadioToolStripMenuItem.Name = "ReadRadioToolStripMenuItem"
        Me.ReadRadioToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ReadRadioToolStripMenuItem.Text = "&Read Radio"
        '
        'ProgramRadioToolStripMenuItem
        '
        Me.ProgramRadioToolStripMenuItem.Enabled = False
        Me.ProgramRadioToolStripMenuItem.Name = "ProgramRadioToolStripMenuItem"
        Me.ProgramRadioToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.ProgramRadioToolStripMenuItem.Text = "&Program Radio"
        Me.ProgramRadioToolStripMenuItem.Visible = False
        '
        'ChangePassword
        '
        Me.ChangePassword.Enabled = False
        Me.ChangePassword.Name = "ChangePassword"
        Me.ChangePassword.Size = New System.Drawing.Size(162, 22)
        Me.ChangePassword.Text = "Change Password"
        Me.ChangePassword.Visible = False
        '
        'ToolStripMenuItem3
        '
        Me.ToolStripMenuItem3.Name = "ToolStripMenuItem3"
        Me.ToolStripMenuItem3.Size = New System.Drawing.Size(159, 6)
        '
        'TerminalModeToolStripMenuItem
        '
        Me.TerminalModeToolStripMenuItem.Name = "TerminalModeToolStripMenuItem"
        Me.TerminalModeToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.TerminalModeToolStripMenuItem.Text = "&Terminal Mode"
        '
        'UpgradeFirmwareToolStripMenuItem
        '
        Me.UpgradeFirmwareToolStripMenuItem.Name = "UpgradeFirmwareToolStripMenuItem"
        Me.UpgradeFirmwareToolStripMenuItem.Size = New System.Drawing.Size(162, 22)
        Me.UpgradeFirmwareToolStripMenuItem.Text = "&Upgrade Firmware"
        '
        'ToolStripSeparator2
        '
        Me.ToolStripSeparator2.Name = "ToolStripSeparator2"
        Me.ToolStripSeparator2.Size = New System.Drawing.Size(159, 6)
        Me.ToolStripSeparator2.Visible = False
        '
        'EditToolStripMenuItem
        '
        Me.EditToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RadioPersonalityToolStripMenuItem, Me.ProgramIDToolStripMenuItem, Me.SelcallMenuItem, Me.ToolStripMenuItem4, Me.PTuneRadioToolStripMenuItem})
        Me.EditToolStripMenuItem.Name = "EditToolStripMenuItem"
        Me.EditToolStripMenuItem.Size = New System.Drawing.Size(37, 20)
        Me.EditToolStripMenuItem.Text = "&Edit"
        Me.EditToolStripMenuItem.Visible = False
        '
        'RadioPersonalityToolStripMenuItem
        '
        Me.RadioPersonalityToolStripMenuItem.Enabled = False
        Me.RadioPersonalityToolStripMenuItem.Name = "RadioPersonalityToolStripMenuItem"
        Me.RadioPersonalityToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.RadioPersonalityToolStripMenuItem.Text = "&Radio Personality"
        Me.RadioPersonalityToolStripMenuItem.Visible = False
        '
        'ProgramIDToolStripMenuItem
        '
        Me.ProgramIDToolStripMenuItem.Enabled = False
        Me.ProgramIDToolStripMenuItem.Name = "ProgramIDToolStripMenuItem"
        Me.ProgramIDToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.ProgramIDToolStripMenuItem.Text = "&Program ID"
        '
        'SelcallMenuItem
        '
        Me.SelcallMenuItem.Enabled = False
        Me.SelcallMenuItem.Name = "SelcallMenuItem"
        Me.SelcallMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.SelcallMenuItem.Text = "&Selcall  Frequency Table"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(186, 6)
        '
        'PTuneRadioToolStripMenuItem
        '
        Me.PTuneRadioToolStripMenuItem.Enabled = False
        Me.PTuneRadioToolStripMenuItem.Name = "PTuneRadioToolStripMenuItem"
        Me.PTuneRadioToolStripMenuItem.Size = New System.Drawing.Size(189, 22)
        Me.PTuneRadioToolStripMenuItem.Text = "&Tune Radio"
        '
        'HelpToolStripMenuItem
        '
        Me.HelpToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewHelpToolStripMenuItem, Me.ToolStripSeparator1, Me.ViewAboutToolStripMenuItem})
        Me.HelpToolStripMenuItem.Name = "HelpToolStripMenuItem"
        Me.HelpToolStripMenuItem.Size = New System.Drawing.Size(40, 20)
        Me.HelpToolStripMenuItem.Text = "&Help"
        Me.HelpToolStripMenuItem.Visible = False
        '
        'ViewHelpToolStripMenuItem
        '
        Me.ViewHelpToolStripMenuItem.Enabled = False
        Me.ViewHelpToolStripMenuItem.Name = "ViewHelpToolStripMenuItem"
        Me.ViewHelpToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ViewHelpToolStripMenuItem.Text = "&View Help"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(117, 6)
        '
        'ViewAboutToolStripMenuItem
        '
        Me.ViewAboutToolStripMenuItem.Name = "ViewAboutToolStripMenuItem"
        Me.ViewAboutToolStripMenuItem.Size = New System.Drawing.Size(120, 22)
        Me.ViewAboutToolStripMenuItem.Text = "&About"
        '
        'SerialPort1
        '
        Me.SerialPort1.BaudRate = 38400
        Me.SerialPort1.DtrEnable = True
        Me.SerialPort1.PortName = "COM3"
        '
        'PrintDialog1
        '
        Me.PrintDialog1.UseEXDialog = True
        '
        'PrintPreviewDialog1
        '
        Me.PrintPreviewDialog1.AutoScrollMargin = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.AutoScrollMinSize = New System.Drawing.Size(0, 0)
        Me.PrintPreviewDialog1.ClientSize = New System.Drawing.Size(400, 300)
        Me.PrintPreviewDialog1.Enabled = True
        Me.PrintPreviewDialog1.Icon = CType(resources.GetObject("PrintPreviewDialog1.Icon"), System.Drawing.Icon)
        Me.PrintPreviewDialog1.Name = "PrintPreviewDialog1"
        Me.PrintPreviewDialog1.Visible = False
        '
        'lblSN
        '
        Me.lblSN.AutoSize = True
        Me.lblSN.Location = New System.Drawing.Point(195, 24)
        Me.lblSN.Name = "lblSN"
        Me.lblSN.Size = New System.Drawing.Size(82, 13)
        Me.lblSN.TabIndex = 68
        Me.lblSN.Text = "SN: 000000000"
        '
        'lblModel
        '
        Me.lblModel.AutoSize = True
        Me.lblModel.Location = New System.Drawing.Point(2, 24)
        Me.lblModel.Name = "lblModel"
        Me.lblModel.Size = New System.Drawing.Size(39, 13)
        Me.lblModel.TabIndex = 67
        Me.lblModel.Text = "Model:"
        '
        'TableLayoutPanel2
        '
        Me.TableLayoutPanel2.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TableLayoutPanel2.AutoSize = True
        Me.TableLayoutPanel2.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.TableLayoutPanel2.ColumnCount = 5
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle())
        Me.TableLayoutPanel2.Controls.Add(Me.cmdMonitor, 1, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdCommitROM, 3, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdClone, 2, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdReadRadio, 4, 0)
        Me.TableLayoutPanel2.Controls.Add(Me.cmdTX_RX, 0, 0)
        Me.TableLayoutPanel2.Location = New System.Drawing.Point(298, 1)
        Me.TableLayoutPanel2.Name = "TableLayoutPanel2"
        Me.TableLayoutPanel2.RowCount = 1
        Me.TableLayoutPanel2.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 100.0!))
        Me.TableLayoutPanel2.Size = New System.Drawing.Size(471, 23)
        Me.TableLayoutPanel2.TabIndex = 101
        '
        'cmdMonitor
        '
        Me.cmdMonitor.AutoSize = True
        Me.cmdMonitor.Location = New System.Drawing.Point(85, 0)
        Me.cmdMonitor.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdMonitor.Name = "cmdMonitor"
        Me.cmdMonitor.Size = New System.Drawing.Size(84, 23)
        Me.cmdMonitor.TabIndex = 37
        Me.cmdMonitor.Text = "Monitor"
        Me.cmdMonitor.UseVisualStyleBackColor = True
        '
        'cmdCommitROM
        '
        Me.cmdCommitROM.AutoSize = True
        Me.cmdCommitROM.Location = New System.Drawing.Point(273, 0)
        Me.cmdCommitROM.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdCommitROM.Name = "cmdCommitROM"
        Me.cmdCommitROM.Size = New System.Drawing.Size(105, 23)
        Me.cmdCommitROM.TabIndex = 40
        Me.cmdCommitROM.Text = "Update Radio"
        Me.cmdCommitROM.UseVisualStyleBackColor = True
        '
        'cmdClone
        '
        Me.cmdClone.AutoSize = True
        Me.cmdClone.Location = New System.Drawing.Point(169, 0)
        Me.cmdClone.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdClone.Name = "cmdClone"
        Me.cmdClone.Size = New System.Drawing.Size(104, 23)
        Me.cmdClone.TabIndex = 41
        Me.cmdClone.Text = "Clone Radio"
        Me.cmdClone.UseVisualStyleBackColor = True
        Me.cmdClone.Visible = False
        '
        'cmdReadRadio
        '
        Me.cmdReadRadio.AutoSize = True
        Me.cmdReadRadio.Location = New System.Drawing.Point(378, 0)
        Me.cmdReadRadio.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdReadRadio.Name = "cmdReadRadio"
        Me.cmdReadRadio.Size = New System.Drawing.Size(93, 23)
        Me.cmdReadRadio.TabIndex = 38
        Me.cmdReadRadio.Text = "Read Radio"
        Me.cmdReadRadio.UseVisualStyleBackColor = True
        '
        'cmdTX_RX
        '
        Me.cmdTX_RX.AutoSize = True
        Me.cmdTX_RX.Location = New System.Drawing.Point(0, 0)
        Me.cmdTX_RX.Margin = New System.Windows.Forms.Padding(0)
        Me.cmdTX_RX.Name = "cmdTX_RX"
        Me.cmdTX_RX.Size = New System.Drawing.Size(85, 23)
        Me.cmdTX_RX.TabIndex = 36
        Me.cmdTX_RX.Text = "Receiving"
        Me.cmdTX_RX.UseVisualStyleBackColor = True
        '
        'frmMain
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(769, 489)
        Me.Controls.Add(Me.TableLayoutPanel2)
        Me.Controls.Add(Me.lblSN)
        Me.Controls.Add(Me.lblModel)
        Me.Controls.Add(Me.MenuStrip1)
        Me.Controls.Add(Me.tcMain)
        Me.Controls.Add(Me.gbStatus)
        Me.Controls.Add(Me.gbterminal)
        Me.Controls.Add(Me.panSplash)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MaximizeBox = False
        Me.Name = "frmMain"
        Me.Text = "Form1"
        Me.tcMain.ResumeLayout(False)
        Me.tpFrequency.ResumeLayout(False)
        Me.tpFrequency.PerformLayout()
        Me.tlpFrequency_1.ResumeLayout(False)
        Me.tlpFrequency_1.PerformLayout()
        Me.flpBandwidthCH4.ResumeLayout(False)
        Me.flpBandwidthCH4.PerformLayout()
        Me.flpBandwidthCH1.ResumeLayout(False)
        Me.flpBandwidthCH1.PerformLayout()
        Me.flpBandwidthCH3.ResumeLayout(False)
        Me.flpBandwidthCH3.PerformLayout()
        Me.flpBandwidthCH2.ResumeLayout(False)
        Me.flpBandwidthCH2.PerformLayout()
        Me.tpGeneral.ResumeLayout(False)
        Me.tpGeneral.PerformLayout()
        Me.gbUartRate.ResumeLayout(False)
        Me.gbUartRate.PerformLayout()
        Me.tlpPower1.ResumeLayout(False)
        Me.tlpPower1.PerformLayout()
        Me.gbTXTimeOutTimer.ResumeLayout(False)
        Me.gbTXTimeOutTimer.PerformLayout()
        Me.gbCOMNHIPWR.ResumeLayout(False)
        Me.gbTestPin.ResumeLayout(False)
        Me.gbTestPin.PerformLayout()
        Me.gbRedLed.ResumeLayout(False)
        Me.gbRedLed.PerformLayout()
        Me.gbGreenLed.ResumeLayout(False)
        Me.gbGreenLed.PerformLayout()
        Me.tpNXDN.ResumeLayout(False)
        Me.tpNXDN.PerformLayout()
        Me.tlpNXDNparms_CH2.ResumeLayout(False)
        Me.tlpNXDNparms_CH2.PerformLayout()
        Me.tlpNXDNparms_CH1.ResumeLayout(False)
        Me.tlpNXDNparms_CH1.PerformLayout()
        Me.tlpNXDNparms.ResumeLayout(False)
        Me.tlpNXDNparms.PerformLayout()
        Me.tlpNXDNparms_CH4.ResumeLayout(False)
        Me.tlpNXDNparms_CH4.PerformLayout()
        Me.tlpNXDNparms_CH3.ResumeLayout(False)
        Me.tlpNXDNparms_CH3.PerformLayout()
        Me.tpEncryption.ResumeLayout(False)
        Me.tpEncryption.PerformLayout()
        CType(Me.dgvKeyData, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpAnalogOpt.ResumeLayout(False)
        Me.tpAnalogOpt.PerformLayout()
        Me.tlpAnalogparms_CH3.ResumeLayout(False)
        Me.tlpAnalogparms_CH3.PerformLayout()
        Me.tlpAnalogparms_CH4.ResumeLayout(False)
        Me.tlpAnalogparms_CH4.PerformLayout()
        Me.tlpAnalogparms_CH2.ResumeLayout(False)
        Me.tlpAnalogparms_CH2.PerformLayout()
        Me.tlpAnalogparms_CH1.ResumeLayout(False)
        Me.tlpAnalogparms_CH1.PerformLayout()
        Me.TableLayoutPanel12.ResumeLayout(False)
        Me.TableLayoutPanel12.PerformLayout()
        Me.tpAudio.ResumeLayout(False)
        Me.GroupBox14.ResumeLayout(False)
        Me.GroupBox14.PerformLayout()
        Me.gbTXGN.ResumeLayout(False)
        Me.gbTXGN.PerformLayout()
        Me.gbNXDNTX.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox10.ResumeLayout(False)
        Me.GroupBox10.PerformLayout()
        Me.gbAnalogTx.ResumeLayout(False)
        Me.gbRXDeEmphasis.ResumeLayout(False)
        Me.gbRXDeEmphasis.PerformLayout()
        Me.gbTXPreEmphasis.ResumeLayout(False)
        Me.gbTXPreEmphasis.PerformLayout()
        Me.gbRXGN.ResumeLayout(False)
        Me.gbLoSqSet.ResumeLayout(False)
        Me.gbLoSqSet.PerformLayout()
        Me.gbCDLogicLvl.ResumeLayout(False)
        Me.gbCDLogicLvl.PerformLayout()
        Me.gbSQEnabled.ResumeLayout(False)
        Me.gbSQEnabled.PerformLayout()
        Me.gbHiSq.ResumeLayout(False)
        Me.gbHiSq.PerformLayout()
        Me.tpAlignment.ResumeLayout(False)
        Me.tcAlign.ResumeLayout(False)
        Me.tpDevBal.ResumeLayout(False)
        Me.pnlDevBal.ResumeLayout(False)
        Me.pnlDevBal.PerformLayout()
        Me.tlpDevBal.ResumeLayout(False)
        Me.tlpDevBal.PerformLayout()
        Me.gbRXOffset.ResumeLayout(False)
        Me.gbModemProtocol2.ResumeLayout(False)
        Me.gbModemProtocol2.PerformLayout()
        Me.gbRXGain.ResumeLayout(False)
        Me.gbAAUBE.ResumeLayout(False)
        Me.gbABALH.ResumeLayout(False)
        Me.gbADEVH.ResumeLayout(False)
        Me.gbRXFreq.ResumeLayout(False)
        Me.gbAALBE.ResumeLayout(False)
        Me.gbADEVL.ResumeLayout(False)
        Me.gbABALL.ResumeLayout(False)
        Me.GroupBox8.ResumeLayout(False)
        Me.tpPwrTbl.ResumeLayout(False)
        Me.tpPwrTbl.PerformLayout()
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.dgvPwrPot, System.ComponentModel.ISupportInitialize).EndInit()
        Me.tpRSSI.ResumeLayout(False)
        Me.tpRSSI.PerformLayout()
        Me.tpRadioUsg.ResumeLayout(False)
        Me.tpRadioUsg.PerformLayout()
        Me.TableLayoutPanel4.ResumeLayout(False)
        Me.TableLayoutPanel4.PerformLayout()
        Me.tpSummary.ResumeLayout(False)
        Me.pnllSumBandFrerq.ResumeLayout(False)
        Me.pnllSumBandFrerq.PerformLayout()
        Me.TableLayoutPanel1.ResumeLayout(False)
        Me.TableLayoutPanel1.PerformLayout()
        Me.gbSumRadioID.ResumeLayout(False)
        Me.TableLayoutPanel8.ResumeLayout(False)
        Me.TableLayoutPanel8.PerformLayout()
        Me.tpDebug.ResumeLayout(False)
        Me.tpDebug.PerformLayout()
        Me.pnlProgAll.ResumeLayout(False)
        Me.pnlProgAll.PerformLayout()
        Me.gbDOM.ResumeLayout(False)
        Me.gbDOM.PerformLayout()
        Me.gbDOP.ResumeLayout(False)
        Me.gbDOP.PerformLayout()
        Me.GroupBox32.ResumeLayout(False)
        Me.GroupBox27.ResumeLayout(False)
        Me.GroupBox27.PerformLayout()
        Me.GroupBox29.ResumeLayout(False)
        Me.GroupBox29.PerformLayout()
        Me.GroupBox28.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox26.ResumeLayout(False)
        Me.GroupBox26.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.GroupBox24.ResumeLayout(False)
        Me.GroupBox24.PerformLayout()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.GroupBox25.ResumeLayout(False)
        Me.GroupBox25.PerformLayout()
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox5.PerformLayout()
        Me.gbterminal.ResumeLayout(False)
        Me.gbStatus.ResumeLayout(False)
        Me.gbStatus.PerformLayout()
        Me.panSplash.ResumeLayout(False)
        Me.panSplash.PerformLayout()
        Me.pnlProgAll2.ResumeLayout(False)
        Me.pnlProgAll2.PerformLayout()
        Me.TableLayoutPanel5.ResumeLayout(False)
        Me.TableLayoutPanel5.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.TableLayoutPanel2.ResumeLayout(False)
        Me.TableLayoutPanel2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
