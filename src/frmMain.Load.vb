Imports System
Imports System.Threading
Imports System.IO.Ports
Imports System.IO.IsolatedStorage
Imports System.Runtime.InteropServices

Partial Public Class frmMain
    Inherits System.Windows.Forms.Form

#Region "FINALLY"
    Private Sub frmMain_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        RadioData.Initialize()
        currAlignmentData.Initialize()
        stCypherData.Initialize()
        TrimAudio()
        ' The comp and terminal tab pages are always removed, but the debug tab only when debugEn
        ' is False.
        tcMain.Controls.Remove(tcMain.TabPages(TabPages.stComp))
        If debugEn = False Then
            tcMain.Controls.Remove(tcMain.TabPages(TabPages.stDebug))
            pnlProgAll2.Visible = False
        End If
        tcMain.Controls.Remove(tcMain.TabPages(TabPages.stTerminal))
        gbterminal.Visible = False
        ' With super-narrow off, the four SCH rows are hidden and the panels shrink to close the
        ' gap: the frequency table narrows from 541 to 423 and the deviation table drops from 131
        ' to 105 high.
        If Company.SuperNarrowEnable = False Then
            rbNXDNbwSCH1.Visible = False
            rbNXDNbwSCH2.Visible = False
            rbNXDNbwSCH3.Visible = False
            rbNXDNbwSCH4.Visible = False
            lblDevSCh.Visible = False
            rtbDevSCh1.Visible = False
            rtbDevSCh2.Visible = False
            rtbDevSCh3.Visible = False
            rtbDevSCh4.Visible = False
            tlpFrequency_1.Size = New System.Drawing.Size(423, 148)
            tlpDevBal.Size = New System.Drawing.Size(343, 105)
        Else
            rbNXDNbwSCH1.Visible = True
            rbNXDNbwSCH2.Visible = True
            rbNXDNbwSCH3.Visible = True
            rbNXDNbwSCH4.Visible = True
            lblDevSCh.Visible = True
            rtbDevSCh1.Visible = True
            rtbDevSCh2.Visible = True
            rtbDevSCh3.Visible = True
            rtbDevSCh4.Visible = True
            tlpFrequency_1.Size = New System.Drawing.Size(541, 148)
            tlpDevBal.Size = New System.Drawing.Size(343, 131)
        End If
        RadioModel = 1
        CompLocation = "Anytown, USA"

        If My.Application.Info.Version.MinorRevision > 0 Then
            Me.Text = Application.ProductName & " ver: " & Application.ProductVersion _
            & " Beta"
        Else
            Me.Text = Application.ProductName & " ver: " & My.Application.Info.Version.Major _
            & "." & My.Application.Info.Version.Minor & "." & My.Application.Info.Version.Build
        End If

        lblWelcome.Text = "Welcome to the " & Application.CompanyName & " " & Application.ProductName & ControlChars.NewLine _
            & "programmer. Please have the unit turned" & ControlChars.NewLine & "on to prepare for establishing a serial" _
            & ControlChars.NewLine & "link when we goto the next screen."
        If Application.CompanyName = "Ralredor" Then
            lblcpyrt.Text = My.Application.Info.Copyright _
            & " " & Application.CompanyName & ", Inc. " & CompLocation
        Else
            lblcpyrt.Text = My.Application.Info.Copyright _
            & " " & Application.CompanyName & " " & CompLocation
        End If
        DestRadio.Initialize()

        DestRadio.Initialize()

        OpenFileDialog1.InitialDirectory = Application.StartupPath
        SaveFileDialog1.InitialDirectory = Application.StartupPath

        Load_Tool_Tips()
        MenuStrip1.Visible = False
        panSplash.Visible = True
        cmdMonitor.Enabled = False
        panSplash.BringToFront()

        ' Showing the form here puts the splash on screen while the port search and INI read run.
        Me.Show()

        FindPorts(My.Forms.diaProgCfg.cbComPorts)
        FindPath()
        OpenINI(My.Forms.diaProgCfg.cbComPorts)
        ' If the selected port's AvComPorts entry is zero, radio programming is disabled and
        ' CurrComPort resets to 0.
        If AvComPorts(CurrComPort) = 0 Then
            cmdProgRadio.Enabled = False
            CurrComPort = 0
        End If
        ' Clearing startup last marks initialization as done.
        startup = False


    End Sub

#End Region


End Class
