<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmOEM_DVR4000
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmOEM_DVR4000))
        Me.toolTipFreq = New System.Windows.Forms.ToolTip(Me.components)
        Me.toolTipCarDetTrim = New System.Windows.Forms.ToolTip(Me.components)
        Me.statusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.statusLabel = New System.Windows.Forms.ToolStripStatusLabel()
        Me.menuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.FileMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.LoadDataMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SaveDataMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.toolStripSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.HelpMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.ProgrammingManualMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.AboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.EditMenu = New System.Windows.Forms.ToolStripMenuItem()
        Me.CompareMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyToMainMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyFromMainMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.CopyFromSecMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.tabPage1 = New System.Windows.Forms.TabPage()
        Me.GroupBox8 = New System.Windows.Forms.GroupBox()
        Me.btnSelectBW = New System.Windows.Forms.Button()
        Me.cboChannelBandwidth = New System.Windows.Forms.ComboBox()
        Me.grpbxPwrIndxCal = New System.Windows.Forms.GroupBox()
        Me.btnSetOEMCommPt = New System.Windows.Forms.Button()
        Me.btnCalibratePwr = New System.Windows.Forms.Button()
        Me.chkbxAudioPrompts = New System.Windows.Forms.CheckBox()
        Me.GroupBox13 = New System.Windows.Forms.GroupBox()
        Me.Txbx_TOT_Act = New System.Windows.Forms.TextBox()
        Me.Txbx_TimesRadioTurnOff = New System.Windows.Forms.TextBox()
        Me.Txbx_TimesRadioTurnedOn = New System.Windows.Forms.TextBox()
        Me.Txbx_TimeOverFBTemp = New System.Windows.Forms.TextBox()
        Me.Txbx_TimeOver75 = New System.Windows.Forms.TextBox()
        Me.Txbx_MaxTemp = New System.Windows.Forms.TextBox()
        Me.Txbx_MinTemp = New System.Windows.Forms.TextBox()
        Me.Txbx_RadioOnTime = New System.Windows.Forms.TextBox()
        Me.Txbx_NumberofPTTs = New System.Windows.Forms.TextBox()
        Me.Txbx_TotalTXTime = New System.Windows.Forms.TextBox()
        Me.Txbx_TXSynthOOL = New System.Windows.Forms.TextBox()
        Me.Txbx_RXSynthOOL = New System.Windows.Forms.TextBox()
        Me.Label22 = New System.Windows.Forms.Label()
        Me.Label21 = New System.Windows.Forms.Label()
        Me.Label20 = New System.Windows.Forms.Label()
        Me.Label19 = New System.Windows.Forms.Label()
        Me.Label18 = New System.Windows.Forms.Label()
        Me.Label17 = New System.Windows.Forms.Label()
        Me.Label16 = New System.Windows.Forms.Label()
        Me.Label15 = New System.Windows.Forms.Label()
        Me.Label14 = New System.Windows.Forms.Label()
        Me.Label13 = New System.Windows.Forms.Label()
        Me.Lbl_TotalRadioHrs = New System.Windows.Forms.Label()
        Me.GroupBox7 = New System.Windows.Forms.GroupBox()
        Me.Txbx_RXChanger = New System.Windows.Forms.TextBox()
        Me.GroupBox6 = New System.Windows.Forms.GroupBox()
        Me.Txbx_TXChangeFrequency = New System.Windows.Forms.TextBox()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.lblMonitor = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.GroupBox14 = New System.Windows.Forms.GroupBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.GroupBox5 = New System.Windows.Forms.GroupBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.GroupBox11 = New System.Windows.Forms.GroupBox()
        Me.Txbx_IntSerialNbr = New System.Windows.Forms.TextBox()
        Me.Txbx_IntSWRev = New System.Windows.Forms.TextBox()
        Me.Txbx_TechSerialNbr = New System.Windows.Forms.TextBox()
        Me.Txbx_HardwareRev = New System.Windows.Forms.TextBox()
        Me.Label23 = New System.Windows.Forms.Label()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.statusStrip1.SuspendLayout()
        Me.menuStrip1.SuspendLayout()
        Me.tabPage1.SuspendLayout()
        Me.GroupBox8.SuspendLayout()
        Me.grpbxPwrIndxCal.SuspendLayout()
        Me.GroupBox13.SuspendLayout()
        Me.GroupBox7.SuspendLayout()
        Me.GroupBox6.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.GroupBox5.SuspendLayout()
        Me.GroupBox11.SuspendLayout()
        Me.SuspendLayout()
        '
        'toolTipFreq
        '
        '
        'toolTipCarDetTrim
        '
        Me.toolTipCarDetTrim.ShowAlways = True
        '
        'statusStrip1
        '
        Me.statusStrip1.BackColor = System.Drawing.Color.YellowGreen
        Me.statusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.statusLabel})
        Me.statusStrip1.Location = New System.Drawing.Point(0, 585)
        Me.statusStrip1.Name = "statusStrip1"
        Me.statusStrip1.Size = New System.Drawing.Size(1028, 22)
        Me.statusStrip1.TabIndex = 53
        '
        'statusLabel
        '
        Me.statusLabel.BackColor = System.Drawing.Color.Transparent
        Me.statusLabel.Font = New System.Drawing.Font("Arial", 9.0!)
        Me.statusLabel.ForeColor = System.Drawing.Color.Black
        Me.statusLabel.Name = "statusLabel"
        Me.statusLabel.Size = New System.Drawing.Size(20, 17)
        Me.statusLabel.Text = "   "
        '
        'menuStrip1
        '
        Me.menuStrip1.BackColor = System.Drawing.Color.YellowGreen
        Me.menuStrip1.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.menuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenu, Me.EditMenu, Me.HelpMenu})
        Me.menuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.menuStrip1.Name = "menuStrip1"
        Me.menuStrip1.Size = New System.Drawing.Size(1028, 24)
        Me.menuStrip1.TabIndex = 67
        Me.menuStrip1.Text = "menuStrip1"
        '
        'FileMenu
        '
        Me.FileMenu.BackColor = System.Drawing.Color.YellowGreen
        Me.FileMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.LoadDataMenuItem, Me.SaveDataMenuItem, Me.toolStripSeparator, Me.ExitMenuItem})
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Size = New System.Drawing.Size(37, 20)
        Me.FileMenu.Text = "File"
        '
        'LoadDataMenuItem
        '
        Me.LoadDataMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.LoadDataMenuItem.Name = "LoadDataMenuItem"
        Me.LoadDataMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.LoadDataMenuItem.Text = "Load Data"
        '
        'SaveDataMenuItem
        '
        Me.SaveDataMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.SaveDataMenuItem.Name = "SaveDataMenuItem"
        Me.SaveDataMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.SaveDataMenuItem.Text = "Save Data"
        '
        'toolStripSeparator
        '
        Me.toolStripSeparator.Name = "toolStripSeparator"
        Me.toolStripSeparator.Size = New System.Drawing.Size(118, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.ExitMenuItem.Name = "ExitMenuItem"
        Me.ExitMenuItem.Size = New System.Drawing.Size(121, 22)
        Me.ExitMenuItem.Text = "Exit"
        '
        'HelpMenu
        '
        Me.HelpMenu.BackColor = System.Drawing.Color.YellowGreen
        Me.HelpMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ProgrammingManualMenuItem, Me.AboutMenuItem})
        Me.HelpMenu.Name = "HelpMenu"
        Me.HelpMenu.Size = New System.Drawing.Size(44, 20)
        Me.HelpMenu.Text = "Help"
        '
        'ProgrammingManualMenuItem
        '
        Me.ProgrammingManualMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.ProgrammingManualMenuItem.Name = "ProgrammingManualMenuItem"
        Me.ProgrammingManualMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.H), System.Windows.Forms.Keys)
        Me.ProgrammingManualMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.ProgrammingManualMenuItem.Text = "Programming Manual"
        '
        'AboutMenuItem
        '
        Me.AboutMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.AboutMenuItem.Name = "AboutMenuItem"
        Me.AboutMenuItem.Size = New System.Drawing.Size(235, 22)
        Me.AboutMenuItem.Text = "About"
        '
        'EditMenu
        '
        Me.EditMenu.BackColor = System.Drawing.Color.YellowGreen
        Me.EditMenu.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.CompareMenuItem, Me.CopyToMainMenuItem, Me.CopyFromMainMenuItem, Me.CopyFromSecMenuItem})
        Me.EditMenu.Name = "EditMenu"
        Me.EditMenu.Size = New System.Drawing.Size(39, 20)
        Me.EditMenu.Text = "Edit"
        '
        'CompareMenuItem
        '
        Me.CompareMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.CompareMenuItem.Name = "CompareMenuItem"
        Me.CompareMenuItem.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.M), System.Windows.Forms.Keys)
        Me.CompareMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.CompareMenuItem.Text = "Compare"
        '
        'CopyToMainMenuItem
        '
        Me.CopyToMainMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.CopyToMainMenuItem.Name = "CopyToMainMenuItem"
        Me.CopyToMainMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.CopyToMainMenuItem.Text = "Copy to> Main Data Screen"
        '
        'CopyFromMainMenuItem
        '
        Me.CopyFromMainMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.CopyFromMainMenuItem.Name = "CopyFromMainMenuItem"
        Me.CopyFromMainMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.CopyFromMainMenuItem.Text = "Copy from< Main Screen"
        '
        'CopyFromSecMenuItem
        '
        Me.CopyFromSecMenuItem.BackColor = System.Drawing.Color.YellowGreen
        Me.CopyFromSecMenuItem.Name = "CopyFromSecMenuItem"
        Me.CopyFromSecMenuItem.Size = New System.Drawing.Size(205, 22)
        Me.CopyFromSecMenuItem.Text = "Copy from< Secondary"
        '
        'tabPage1
        '
        Me.tabPage1.BackColor = System.Drawing.Color.YellowGreen
        Me.tabPage1.Controls.Add(Me.GroupBox8)
        Me.tabPage1.Controls.Add(Me.grpbxPwrIndxCal)
        Me.tabPage1.Controls.Add(Me.chkbxAudioPrompts)
        Me.tabPage1.Controls.Add(Me.GroupBox13)
        Me.tabPage1.Controls.Add(Me.GroupBox7)
        Me.tabPage1.Controls.Add(Me.GroupBox6)
        Me.tabPage1.Controls.Add(Me.GroupBox3)
        Me.tabPage1.Controls.Add(Me.GroupBox2)
        Me.tabPage1.Controls.Add(Me.GroupBox11)
        Me.tabPage1.Location = New System.Drawing.Point(4, 22)
        Me.tabPage1.Name = "tabPage1"
        Me.tabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.tabPage1.Size = New System.Drawing.Size(1020, 559)
        Me.tabPage1.TabIndex = 0
        Me.tabPage1.Text = "Radio Parameters / Params"
        Me.tabPage1.ToolTipText = "Transmit/Receive Programming"
        '
        'GroupBox8
        '
        Me.GroupBox8.BackColor = System.Drawing.Color.Silver
        Me.GroupBox8.Controls.Add(Me.btnSelectBW)
        Me.GroupBox8.Controls.Add(Me.cboChannelBandwidth)
        Me.GroupBox8.Location = New System.Drawing.Point(594, 149)
        Me.GroupBox8.Name = "GroupBox8"
        Me.GroupBox8.Size = New System.Drawing.Size(250, 89)
        Me.GroupBox8.TabIndex = 172
        Me.GroupBox8.TabStop = False
        Me.GroupBox8.Text = "Channel Bandwidth"
        '
        'btnSelectBW
        '
        Me.btnSelectBW.Location = New System.Drawing.Point(164, 15)
        Me.btnSelectBW.Name = "btnSelectBW"
        Me.btnSelectBW.Size = New System.Drawing.Size(68, 23)
        Me.btnSelectBW.TabIndex = 9
        Me.btnSelectBW.Text = "Select"
        Me.btnSelectBW.UseVisualStyleBackColor = True
        '
        'cboChannelBandwidth
        '
        Me.cboChannelBandwidth.FormattingEnabled = True
        Me.cboChannelBandwidth.Location = New System.Drawing.Point(13, 15)
        Me.cboChannelBandwidth.Name = "cboChannelBandwidth"
        Me.cboChannelBandwidth.Size = New System.Drawing.Size(133, 21)
        Me.cboChannelBandwidth.TabIndex = 8
        '
        'grpbxPwrIndxCal
        '
        Me.grpbxPwrIndxCal.BackColor = System.Drawing.Color.Silver
        Me.grpbxPwrIndxCal.Controls.Add(Me.btnSetOEMCommPt)
        Me.grpbxPwrIndxCal.Controls.Add(Me.btnCalibratePwr)
        Me.grpbxPwrIndxCal.Location = New System.Drawing.Point(594, 260)
        Me.grpbxPwrIndxCal.Name = "grpbxPwrIndxCal"
        Me.grpbxPwrIndxCal.Size = New System.Drawing.Size(250, 100)
        Me.grpbxPwrIndxCal.TabIndex = 169
        Me.grpbxPwrIndxCal.TabStop = False
        Me.grpbxPwrIndxCal.Text = "Power Setup/Calibration"
        '
        'btnSetOEMCommPt
        '
        Me.btnSetOEMCommPt.Location = New System.Drawing.Point(33, 28)
        Me.btnSetOEMCommPt.Name = "btnSetOEMCommPt"
        Me.btnSetOEMCommPt.Size = New System.Drawing.Size(180, 23)
        Me.btnSetOEMCommPt.TabIndex = 7
        Me.btnSetOEMCommPt.Text = "Set Common Power Points"
        Me.btnSetOEMCommPt.UseVisualStyleBackColor = True
        '
        'btnCalibratePwr
        '
        Me.btnCalibratePwr.Location = New System.Drawing.Point(33, 57)
        Me.btnCalibratePwr.Name = "btnCalibratePwr"
        Me.btnCalibratePwr.Size = New System.Drawing.Size(180, 23)
        Me.btnCalibratePwr.TabIndex = 6
        Me.btnCalibratePwr.Text = "Calibrate Front End"
        Me.btnCalibratePwr.UseVisualStyleBackColor = True
        '
        'chkbxAudioPrompts
        '
        Me.chkbxAudioPrompts.AutoSize = True
        Me.chkbxAudioPrompts.BackColor = System.Drawing.Color.Silver
        Me.chkbxAudioPrompts.Location = New System.Drawing.Point(694, 400)
        Me.chkbxAudioPrompts.Name = "chkbxAudioPrompts"
        Me.chkbxAudioPrompts.Size = New System.Drawing.Size(105, 17)
        Me.chkbxAudioPrompts.TabIndex = 168
        Me.chkbxAudioPrompts.Text = "Audio Prompts"
        Me.chkbxAudioPrompts.UseVisualStyleBackColor = False
        '
        'GroupBox13
        '
        Me.GroupBox13.BackColor = System.Drawing.Color.Silver
        Me.GroupBox13.Controls.Add(Me.Txbx_TOT_Act)
        Me.GroupBox13.Controls.Add(Me.Txbx_TimesRadioTurnOff)
        Me.GroupBox13.Controls.Add(Me.Txbx_TimesRadioTurnedOn)
        Me.GroupBox13.Controls.Add(Me.Txbx_TimeOverFBTemp)
        Me.GroupBox13.Controls.Add(Me.Txbx_TimeOver75)
        Me.GroupBox13.Controls.Add(Me.Txbx_MaxTemp)
        Me.GroupBox13.Controls.Add(Me.Txbx_MinTemp)
        Me.GroupBox13.Controls.Add(Me.Txbx_RadioOnTime)
        Me.GroupBox13.Controls.Add(Me.Txbx_NumberofPTTs)
        Me.GroupBox13.Controls.Add(Me.Txbx_TotalTXTime)
        Me.GroupBox13.Controls.Add(Me.Txbx_TXSynthOOL)
        Me.GroupBox13.Controls.Add(Me.Txbx_RXSynthOOL)
        Me.GroupBox13.Controls.Add(Me.Label22)
        Me.GroupBox13.Controls.Add(Me.Label21)
        Me.GroupBox13.Controls.Add(Me.Label20)
        Me.GroupBox13.Controls.Add(Me.Label19)
        Me.GroupBox13.Controls.Add(Me.Label18)
        Me.GroupBox13.Controls.Add(Me.Label17)
        Me.GroupBox13.Controls.Add(Me.Label16)
        Me.GroupBox13.Controls.Add(Me.Label15)
        Me.GroupBox13.Controls.Add(Me.Label14)
        Me.GroupBox13.Controls.Add(Me.Label13)
        Me.GroupBox13.Controls.Add(Me.Lbl_TotalRadioHrs)
        Me.GroupBox13.Location = New System.Drawing.Point(294, 260)
        Me.GroupBox13.Name = "GroupBox13"
        Me.GroupBox13.Size = New System.Drawing.Size(284, 264)
        Me.GroupBox13.TabIndex = 165
        Me.GroupBox13.TabStop = False
        Me.GroupBox13.Text = "Statistics"
        '
        'Txbx_TOT_Act
        '
        Me.Txbx_TOT_Act.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_TOT_Act.Location = New System.Drawing.Point(228, 239)
        Me.Txbx_TOT_Act.Name = "Txbx_TOT_Act"
        Me.Txbx_TOT_Act.ReadOnly = True
        Me.Txbx_TOT_Act.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_TOT_Act.TabIndex = 57
        '
        'Txbx_TimesRadioTurnOff
        '
        Me.Txbx_TimesRadioTurnOff.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_TimesRadioTurnOff.Location = New System.Drawing.Point(228, 195)
        Me.Txbx_TimesRadioTurnOff.Name = "Txbx_TimesRadioTurnOff"
        Me.Txbx_TimesRadioTurnOff.ReadOnly = True
        Me.Txbx_TimesRadioTurnOff.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_TimesRadioTurnOff.TabIndex = 56
        '
        'Txbx_TimesRadioTurnedOn
        '
        Me.Txbx_TimesRadioTurnedOn.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_TimesRadioTurnedOn.Location = New System.Drawing.Point(228, 172)
        Me.Txbx_TimesRadioTurnedOn.Name = "Txbx_TimesRadioTurnedOn"
        Me.Txbx_TimesRadioTurnedOn.ReadOnly = True
        Me.Txbx_TimesRadioTurnedOn.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_TimesRadioTurnedOn.TabIndex = 55
        '
        'Txbx_TimeOverFBTemp
        '
        Me.Txbx_TimeOverFBTemp.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_TimeOverFBTemp.Location = New System.Drawing.Point(228, 149)
        Me.Txbx_TimeOverFBTemp.Name = "Txbx_TimeOverFBTemp"
        Me.Txbx_TimeOverFBTemp.ReadOnly = True
        Me.Txbx_TimeOverFBTemp.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_TimeOverFBTemp.TabIndex = 54
        '
        'Txbx_TimeOver75
        '
        Me.Txbx_TimeOver75.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_TimeOver75.Location = New System.Drawing.Point(228, 126)
        Me.Txbx_TimeOver75.Name = "Txbx_TimeOver75"
        Me.Txbx_TimeOver75.ReadOnly = True
        Me.Txbx_TimeOver75.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_TimeOver75.TabIndex = 53
        '
        'Txbx_MaxTemp
        '
        Me.Txbx_MaxTemp.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_MaxTemp.Location = New System.Drawing.Point(228, 104)
        Me.Txbx_MaxTemp.Name = "Txbx_MaxTemp"
        Me.Txbx_MaxTemp.ReadOnly = True
        Me.Txbx_MaxTemp.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_MaxTemp.TabIndex = 52
        '
        'Txbx_MinTemp
        '
        Me.Txbx_MinTemp.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_MinTemp.Location = New System.Drawing.Point(228, 81)
        Me.Txbx_MinTemp.Name = "Txbx_MinTemp"
        Me.Txbx_MinTemp.ReadOnly = True
        Me.Txbx_MinTemp.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_MinTemp.TabIndex = 51
        '
        'Txbx_RadioOnTime
        '
        Me.Txbx_RadioOnTime.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_RadioOnTime.Location = New System.Drawing.Point(228, 59)
        Me.Txbx_RadioOnTime.Name = "Txbx_RadioOnTime"
        Me.Txbx_RadioOnTime.ReadOnly = True
        Me.Txbx_RadioOnTime.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_RadioOnTime.TabIndex = 50
        '
        'Txbx_NumberofPTTs
        '
        Me.Txbx_NumberofPTTs.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_NumberofPTTs.Location = New System.Drawing.Point(228, 37)
        Me.Txbx_NumberofPTTs.Name = "Txbx_NumberofPTTs"
        Me.Txbx_NumberofPTTs.ReadOnly = True
        Me.Txbx_NumberofPTTs.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_NumberofPTTs.TabIndex = 49
        '
        'Txbx_TotalTXTime
        '
        Me.Txbx_TotalTXTime.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_TotalTXTime.Location = New System.Drawing.Point(228, 14)
        Me.Txbx_TotalTXTime.Name = "Txbx_TotalTXTime"
        Me.Txbx_TotalTXTime.ReadOnly = True
        Me.Txbx_TotalTXTime.Size = New System.Drawing.Size(49, 20)
        Me.Txbx_TotalTXTime.TabIndex = 48
        '
        'Txbx_TXSynthOOL
        '
        Me.Txbx_TXSynthOOL.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_TXSynthOOL.Location = New System.Drawing.Point(141, 226)
        Me.Txbx_TXSynthOOL.Name = "Txbx_TXSynthOOL"
        Me.Txbx_TXSynthOOL.ReadOnly = True
        Me.Txbx_TXSynthOOL.Size = New System.Drawing.Size(26, 20)
        Me.Txbx_TXSynthOOL.TabIndex = 47
        '
        'Txbx_RXSynthOOL
        '
        Me.Txbx_RXSynthOOL.BackColor = System.Drawing.SystemColors.ControlLightLight
        Me.Txbx_RXSynthOOL.Location = New System.Drawing.Point(141, 203)
        Me.Txbx_RXSynthOOL.Name = "Txbx_RXSynthOOL"
        Me.Txbx_RXSynthOOL.ReadOnly = True
        Me.Txbx_RXSynthOOL.Size = New System.Drawing.Size(26, 20)
        Me.Txbx_RXSynthOOL.TabIndex = 46
        '
        'Label22
        '
        Me.Label22.BackColor = System.Drawing.Color.Transparent
        Me.Label22.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label22.Location = New System.Drawing.Point(86, 240)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(136, 13)
        Me.Label22.TabIndex = 45
        Me.Label22.Text = "TX Synth Out of Lock:"
        '
        'Label21
        '
        Me.Label21.BackColor = System.Drawing.Color.Transparent
        Me.Label21.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label21.Location = New System.Drawing.Point(86, 217)
        Me.Label21.Name = "Label21"
        Me.Label21.Size = New System.Drawing.Size(136, 13)
        Me.Label21.TabIndex = 44
        Me.Label21.Text = "RX Synth Out of Lock:"
        '
        'Label20
        '
        Me.Label20.BackColor = System.Drawing.Color.Transparent
        Me.Label20.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label20.Location = New System.Drawing.Point(142, 180)
        Me.Label20.Name = "Label20"
        Me.Label20.Size = New System.Drawing.Size(80, 13)
        Me.Label20.TabIndex = 43
        Me.Label20.Text = "Turn Off:"
        '
        'Label19
        '
        Me.Label19.BackColor = System.Drawing.Color.Transparent
        Me.Label19.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label19.Location = New System.Drawing.Point(9, 198)
        Me.Label19.Name = "Label19"
        Me.Label19.Size = New System.Drawing.Size(213, 13)
        Me.Label19.TabIndex = 42
        Me.Label19.Text = "Times Radio Turned Off:"
        '
        'Label18
        '
        Me.Label18.BackColor = System.Drawing.Color.Transparent
        Me.Label18.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label18.Location = New System.Drawing.Point(2, 174)
        Me.Label18.Name = "Label18"
        Me.Label18.Size = New System.Drawing.Size(220, 13)
        Me.Label18.TabIndex = 41
        Me.Label18.Text = "Times Radio Turned On:"
        '
        'Label17
        '
        Me.Label17.BackColor = System.Drawing.Color.Transparent
        Me.Label17.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label17.Location = New System.Drawing.Point(3, 152)
        Me.Label17.Name = "Label17"
        Me.Label17.Size = New System.Drawing.Size(221, 13)
        Me.Label17.TabIndex = 40
        Me.Label17.Text = "Time in Extreme Temp Operation:"
        '
        'Label16
        '
        Me.Label16.BackColor = System.Drawing.Color.Transparent
        Me.Label16.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label16.Location = New System.Drawing.Point(3, 128)
        Me.Label16.Name = "Label16"
        Me.Label16.Size = New System.Drawing.Size(221, 13)
        Me.Label16.TabIndex = 39
        Me.Label16.Text = "Total Time in Hot Temp Operation:"
        '
        'Label15
        '
        Me.Label15.BackColor = System.Drawing.Color.Transparent
        Me.Label15.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label15.Location = New System.Drawing.Point(89, 106)
        Me.Label15.Name = "Label15"
        Me.Label15.Size = New System.Drawing.Size(135, 13)
        Me.Label15.TabIndex = 38
        Me.Label15.Text = "Max Temperature:"
        '
        'Label14
        '
        Me.Label14.BackColor = System.Drawing.Color.Transparent
        Me.Label14.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label14.Location = New System.Drawing.Point(89, 85)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(135, 13)
        Me.Label14.TabIndex = 37
        Me.Label14.Text = "Min Temperature:"
        '
        'Label13
        '
        Me.Label13.BackColor = System.Drawing.Color.Transparent
        Me.Label13.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label13.Location = New System.Drawing.Point(78, 62)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(146, 13)
        Me.Label13.TabIndex = 36
        Me.Label13.Text = "Radio On Time:"
        '
        'Lbl_TotalRadioHrs
        '
        Me.Lbl_TotalRadioHrs.BackColor = System.Drawing.Color.Transparent
        Me.Lbl_TotalRadioHrs.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Lbl_TotalRadioHrs.Location = New System.Drawing.Point(69, 40)
        Me.Lbl_TotalRadioHrs.Name = "Lbl_TotalRadioHrs"
        Me.Lbl_TotalRadioHrs.Size = New System.Drawing.Size(155, 13)
        Me.Lbl_TotalRadioHrs.TabIndex = 35
        Me.Lbl_TotalRadioHrs.Text = "Number of PTTs:"
        '
        'GroupBox7
        '
        Me.GroupBox7.BackColor = System.Drawing.Color.Silver
        Me.GroupBox7.Controls.Add(Me.Txbx_RXChanger)
        Me.GroupBox7.Location = New System.Drawing.Point(294, 149)
        Me.GroupBox7.Name = "GroupBox7"
        Me.GroupBox7.Size = New System.Drawing.Size(284, 105)
        Me.GroupBox7.TabIndex = 37
        Me.GroupBox7.TabStop = False
        Me.GroupBox7.Text = "RXChanger"
        '
        'Txbx_RXChanger
        '
        Me.Txbx_RXChanger.Location = New System.Drawing.Point(14, 22)
        Me.Txbx_RXChanger.MaxLength = 30
        Me.Txbx_RXChanger.Multiline = True
        Me.Txbx_RXChanger.Name = "Txbx_RXChanger"
        Me.Txbx_RXChanger.Size = New System.Drawing.Size(260, 63)
        Me.Txbx_RXChanger.TabIndex = 27
        '
        'GroupBox6
        '
        Me.GroupBox6.BackColor = System.Drawing.Color.Silver
        Me.GroupBox6.Controls.Add(Me.Txbx_TXChangeFrequency)
        Me.GroupBox6.Location = New System.Drawing.Point(594, 15)
        Me.GroupBox6.Name = "GroupBox6"
        Me.GroupBox6.Size = New System.Drawing.Size(250, 128)
        Me.GroupBox6.TabIndex = 36
        Me.GroupBox6.TabStop = False
        Me.GroupBox6.Text = "TX Frequency"
        '
        'Txbx_TXChangeFrequency
        '
        Me.Txbx_TXChangeFrequency.Location = New System.Drawing.Point(14, 22)
        Me.Txbx_TXChangeFrequency.MaxLength = 30
        Me.Txbx_TXChangeFrequency.Multiline = True
        Me.Txbx_TXChangeFrequency.Name = "Txbx_TXChangeFrequency"
        Me.Txbx_TXChangeFrequency.Size = New System.Drawing.Size(223, 97)
        Me.Txbx_TXChangeFrequency.TabIndex = 25
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.Silver
        Me.GroupBox3.Controls.Add(Me.lblMonitor)
        Me.GroupBox3.Controls.Add(Me.Label10)
        Me.GroupBox3.Controls.Add(Me.Label9)
        Me.GroupBox3.Controls.Add(Me.Label8)
        Me.GroupBox3.Location = New System.Drawing.Point(294, 15)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(284, 128)
        Me.GroupBox3.TabIndex = 35
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "RX Frequency"
        '
        'lblMonitor
        '
        Me.lblMonitor.BackColor = System.Drawing.Color.Silver
        Me.lblMonitor.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.lblMonitor.Font = New System.Drawing.Font("Microsoft Sans Serif", 10.0!, System.Drawing.FontStyle.Bold)
        Me.lblMonitor.ForeColor = System.Drawing.Color.Blue
        Me.lblMonitor.Location = New System.Drawing.Point(14, 22)
        Me.lblMonitor.Name = "lblMonitor"
        Me.lblMonitor.Size = New System.Drawing.Size(255, 97)
        Me.lblMonitor.TabIndex = 41
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.Yellow
        Me.Label10.Location = New System.Drawing.Point(212, 22)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(6, 23)
        Me.Label10.TabIndex = 40
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.Yellow
        Me.Label9.Location = New System.Drawing.Point(133, 22)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(6, 77)
        Me.Label9.TabIndex = 39
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.Yellow
        Me.Label8.Location = New System.Drawing.Point(14, 97)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(254, 6)
        Me.Label8.TabIndex = 38
        '
        'GroupBox2
        '
        Me.GroupBox2.BackColor = System.Drawing.Color.Silver
        Me.GroupBox2.Controls.Add(Me.GroupBox14)
        Me.GroupBox2.Controls.Add(Me.GroupBox4)
        Me.GroupBox2.Controls.Add(Me.GroupBox5)
        Me.GroupBox2.Controls.Add(Me.Label2)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Location = New System.Drawing.Point(5, 112)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(283, 442)
        Me.GroupBox2.TabIndex = 34
        Me.GroupBox2.TabStop = False
        '
        'GroupBox14
        '
        Me.GroupBox14.BackColor = System.Drawing.Color.Silver
        Me.GroupBox14.Location = New System.Drawing.Point(6, 112)
        Me.GroupBox14.Name = "GroupBox14"
        Me.GroupBox14.Size = New System.Drawing.Size(270, 111)
        Me.GroupBox14.TabIndex = 66
        Me.GroupBox14.TabStop = False
        Me.GroupBox14.Text = "Front End Calibration"
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.Silver
        Me.GroupBox4.Location = New System.Drawing.Point(6, 11)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(270, 100)
        Me.GroupBox4.TabIndex = 65
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Bandwidth"
        '
        'GroupBox5
        '
        Me.GroupBox5.BackColor = System.Drawing.Color.Silver
        Me.GroupBox5.Location = New System.Drawing.Point(6, 229)
        Me.GroupBox5.Name = "GroupBox5"
        Me.GroupBox5.Size = New System.Drawing.Size(271, 207)
        Me.GroupBox5.TabIndex = 58
        Me.GroupBox5.TabStop = False
        Me.GroupBox5.Text = "TX/RX Favorites"
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.Transparent
        Me.Label2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label2.Location = New System.Drawing.Point(25, 340)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(40, 20)
        Me.Label2.TabIndex = 31
        Me.Label2.Text = "RX"
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label1.Location = New System.Drawing.Point(24, 321)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(40, 20)
        Me.Label1.TabIndex = 29
        Me.Label1.Text = "TX"
        '
        'GroupBox11
        '
        Me.GroupBox11.BackColor = System.Drawing.Color.Silver
        Me.GroupBox11.Controls.Add(Me.Txbx_IntSerialNbr)
        Me.GroupBox11.Controls.Add(Me.Txbx_IntSWRev)
        Me.GroupBox11.Controls.Add(Me.Txbx_TechSerialNbr)
        Me.GroupBox11.Controls.Add(Me.Txbx_HardwareRev)
        Me.GroupBox11.Controls.Add(Me.Label23)
        Me.GroupBox11.Controls.Add(Me.Label5)
        Me.GroupBox11.Controls.Add(Me.Label4)
        Me.GroupBox11.Controls.Add(Me.Label3)
        Me.GroupBox11.Location = New System.Drawing.Point(593, 368)
        Me.GroupBox11.Name = "GroupBox11"
        Me.GroupBox11.Size = New System.Drawing.Size(251, 156)
        Me.GroupBox11.TabIndex = 33
        Me.GroupBox11.TabStop = False
        Me.GroupBox11.Text = "General Radio Information"
        '
        'Txbx_IntSerialNbr
        '
        Me.Txbx_IntSerialNbr.Location = New System.Drawing.Point(192, 124)
        Me.Txbx_IntSerialNbr.MaxLength = 15
        Me.Txbx_IntSerialNbr.Multiline = True
        Me.Txbx_IntSerialNbr.Name = "Txbx_IntSerialNbr"
        Me.Txbx_IntSerialNbr.Size = New System.Drawing.Size(51, 20)
        Me.Txbx_IntSerialNbr.TabIndex = 28
        '
        'Txbx_IntSWRev
        '
        Me.Txbx_IntSWRev.Location = New System.Drawing.Point(192, 99)
        Me.Txbx_IntSWRev.MaxLength = 15
        Me.Txbx_IntSWRev.Multiline = True
        Me.Txbx_IntSWRev.Name = "Txbx_IntSWRev"
        Me.Txbx_IntSWRev.Size = New System.Drawing.Size(51, 20)
        Me.Txbx_IntSWRev.TabIndex = 27
        '
        'Txbx_TechSerialNbr
        '
        Me.Txbx_TechSerialNbr.Location = New System.Drawing.Point(192, 74)
        Me.Txbx_TechSerialNbr.MaxLength = 15
        Me.Txbx_TechSerialNbr.Multiline = True
        Me.Txbx_TechSerialNbr.Name = "Txbx_TechSerialNbr"
        Me.Txbx_TechSerialNbr.Size = New System.Drawing.Size(51, 20)
        Me.Txbx_TechSerialNbr.TabIndex = 26
        '
        'Txbx_HardwareRev
        '
        Me.Txbx_HardwareRev.Location = New System.Drawing.Point(192, 48)
        Me.Txbx_HardwareRev.MaxLength = 15
        Me.Txbx_HardwareRev.Multiline = True
        Me.Txbx_HardwareRev.Name = "Txbx_HardwareRev"
        Me.Txbx_HardwareRev.Size = New System.Drawing.Size(51, 20)
        Me.Txbx_HardwareRev.TabIndex = 25
        '
        'Label23
        '
        Me.Label23.BackColor = System.Drawing.Color.Transparent
        Me.Label23.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label23.Location = New System.Drawing.Point(12, 125)
        Me.Label23.Name = "Label23"
        Me.Label23.Size = New System.Drawing.Size(175, 21)
        Me.Label23.TabIndex = 11
        Me.Label23.Text = "Internal Serial Number:"
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.Transparent
        Me.Label5.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label5.Location = New System.Drawing.Point(21, 100)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(167, 21)
        Me.Label5.TabIndex = 9
        Me.Label5.Text = "Radio Software Revision:"
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.Transparent
        Me.Label4.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label4.Location = New System.Drawing.Point(18, 74)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(170, 21)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Technician Serial Number"
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.Transparent
        Me.Label3.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Bold)
        Me.Label3.Location = New System.Drawing.Point(22, 50)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(166, 21)
        Me.Label3.TabIndex = 2
        Me.Label3.Text = "Radio Hardware Revision:"
        '
        'frmOEM_DVR4000
        '
        Me.BackColor = System.Drawing.Color.Silver
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.ClientSize = New System.Drawing.Size(1028, 607)
        Me.Controls.Add(Me.statusStrip1)
        Me.Controls.Add(Me.menuStrip1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.MainMenuStrip = Me.menuStrip1
        Me.Name = "frmOEM_DVR4000"
        Me.Text = "OEM - DVR"
        Me.statusStrip1.ResumeLayout(False)
        Me.statusStrip1.PerformLayout()
        Me.menuStrip1.ResumeLayout(False)
        Me.menuStrip1.PerformLayout()
        Me.tabPage1.ResumeLayout(False)
        Me.tabPage1.PerformLayout()
        Me.GroupBox8.ResumeLayout(False)
        Me.grpbxPwrIndxCal.ResumeLayout(False)
        Me.GroupBox13.ResumeLayout(False)
        Me.GroupBox13.PerformLayout()
        Me.GroupBox7.ResumeLayout(False)
        Me.GroupBox7.PerformLayout()
        Me.GroupBox6.ResumeLayout(False)
        Me.GroupBox6.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox5.ResumeLayout(False)
        Me.GroupBox11.ResumeLayout(False)
        Me.GroupBox11.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents toolTipFreq As System.Windows.Forms.ToolTip
    Private WithEvents toolTipCarDetTrim As System.Windows.Forms.ToolTip
    Private WithEvents statusStrip1 As System.Windows.Forms.StatusStrip
    Private WithEvents statusLabel As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents menuStrip1 As System.Windows.Forms.MenuStrip
    Private WithEvents FileMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents LoadDataMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents SaveDataMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents toolStripSeparator As System.Windows.Forms.ToolStripSeparator
    Private WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents HelpMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ProgrammingManualMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents AboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents EditMenu As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CompareMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CopyToMainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CopyFromMainMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents CopyFromSecMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents tabPage1 As System.Windows.Forms.TabPage
    Public WithEvents GroupBox8 As System.Windows.Forms.GroupBox
    Private WithEvents btnSelectBW As System.Windows.Forms.Button
    Public WithEvents cboChannelBandwidth As System.Windows.Forms.ComboBox
    Public WithEvents grpbxPwrIndxCal As System.Windows.Forms.GroupBox
    Private WithEvents btnSetOEMCommPt As System.Windows.Forms.Button
    Private WithEvents btnCalibratePwr As System.Windows.Forms.Button
    Private WithEvents chkbxAudioPrompts As System.Windows.Forms.CheckBox
    Public WithEvents GroupBox13 As System.Windows.Forms.GroupBox
    Public WithEvents Txbx_TOT_Act As System.Windows.Forms.TextBox
    Public WithEvents Txbx_TimesRadioTurnOff As System.Windows.Forms.TextBox
    Public WithEvents Txbx_TimesRadioTurnedOn As System.Windows.Forms.TextBox
    Public WithEvents Txbx_TimeOverFBTemp As System.Windows.Forms.TextBox
    Public WithEvents Txbx_TimeOver75 As System.Windows.Forms.TextBox
    Public WithEvents Txbx_MaxTemp As System.Windows.Forms.TextBox
    Public WithEvents Txbx_MinTemp As System.Windows.Forms.TextBox
    Public WithEvents Txbx_RadioOnTime As System.Windows.Forms.TextBox
    Public WithEvents Txbx_NumberofPTTs As System.Windows.Forms.TextBox
    Public WithEvents Txbx_TotalTXTime As System.Windows.Forms.TextBox
    Public WithEvents Txbx_TXSynthOOL As System.Windows.Forms.TextBox
    Public WithEvents Txbx_RXSynthOOL As System.Windows.Forms.TextBox
    Private WithEvents Label22 As System.Windows.Forms.Label
    Private WithEvents Label21 As System.Windows.Forms.Label
    Private WithEvents Label20 As System.Windows.Forms.Label
    Private WithEvents Label19 As System.Windows.Forms.Label
    Private WithEvents Label18 As System.Windows.Forms.Label
    Private WithEvents Label17 As System.Windows.Forms.Label
    Private WithEvents Label16 As System.Windows.Forms.Label
    Private WithEvents Label15 As System.Windows.Forms.Label
    Private WithEvents Label14 As System.Windows.Forms.Label
    Private WithEvents Label13 As System.Windows.Forms.Label
    Public WithEvents Lbl_TotalRadioHrs As System.Windows.Forms.Label
    Public WithEvents GroupBox7 As System.Windows.Forms.GroupBox
    Public WithEvents Txbx_RXChanger As System.Windows.Forms.TextBox
    Public WithEvents GroupBox6 As System.Windows.Forms.GroupBox
    Public WithEvents Txbx_TXChangeFrequency As System.Windows.Forms.TextBox
    Public WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Private WithEvents lblMonitor As System.Windows.Forms.Label
    Private WithEvents Label10 As System.Windows.Forms.Label
    Private WithEvents Label9 As System.Windows.Forms.Label
    Private WithEvents Label8 As System.Windows.Forms.Label
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox14 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Private WithEvents GroupBox5 As System.Windows.Forms.GroupBox
    Private WithEvents Label2 As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Private WithEvents GroupBox11 As System.Windows.Forms.GroupBox
    Public WithEvents Txbx_IntSerialNbr As System.Windows.Forms.TextBox
    Public WithEvents Txbx_IntSWRev As System.Windows.Forms.TextBox
    Public WithEvents Txbx_TechSerialNbr As System.Windows.Forms.TextBox
    Public WithEvents Txbx_HardwareRev As System.Windows.Forms.TextBox
    Private WithEvents Label23 As System.Windows.Forms.Label
    Private WithEvents Label5 As System.Windows.Forms.Label
    Private WithEvents Label4 As System.Windows.Forms.Label
    Private WithEvents Label3 As System.Windows.Forms.Label
End Class
