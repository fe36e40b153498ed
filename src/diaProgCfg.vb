''' <summary>
''' Lets the user pick the serial port and speed used to reach the radio, test them, and save them.
''' On load it fills the port list through frmMain.FindPorts and reads saved settings through
''' frmMain.OpenINI. While this runs, startup is raised so that the selection events it fires do not
''' reconfigure the port. Picking a port reconfigures the serial port at once, while picking a speed
''' only updates the shared ComSpeed. OK copies TempIniData into IniData, adds the current port and
''' speed, and writes the result to rcps.ini under MyPath.
''' </summary>
Public Class diaProgCfg
    Public Sub New()
        InitializeComponent()
    End Sub
    Private Sub OK_Button_Click(sender As Object, e As EventArgs) Handles OK_Button.Click
        If startup = False Then
            ' With no port found, nothing is saved, but the dialog still closes with OK.
            If (cbComPorts.Text = "No Comport Available") Then
            Else
                IniData = TempIniData ' Save the TEMP INI data to global
                ' Mid from character 5 drops the four-letter prefix, so "COM3" gives 3 and "COM12"
                ' gives 12.
                CurrComPort = CInt(Mid(cbComPorts.Text, 5)) ' Convert to current com port
                IniData.CurrComPort = CurrComPort           ' Save the current com port to INIT
                IniData.ComSpeed = ComSpeed                 ' Save the current com speed to INIT

                Dim BinFileHandle As Integer = FreeFile() ' Write the structure to the file
                ' Binary mode writes the structure's fields as raw bytes, so the file's layout
                ' follows IniData's field order.
                FileOpen(BinFileHandle, MyPath + "\rcps.ini", OpenMode.Binary)
                FilePut(BinFileHandle, IniData)
                ' Radio programming on the main form is enabled only after a port has been saved.
                frmMain.cmdProgRadio.Enabled = True
                FileClose(BinFileHandle)
            End If
        End If
        Me.DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub cbComPorts_MouseDown(sender As Object, e As MouseEventArgs) Handles cbComPorts.MouseDown
        ' Port discovery runs again when the list was empty at load, so a port attached later can
        ' be picked up by clicking the combo.
        If (cbComPorts.Text = "No Comport Available") Then
            If frmMain.FindPorts(cbComPorts) = True Then
                frmMain.OpenINI(cbComPorts)
                ' Unlike in Load, startup is False here, so setting the index fires
                ' SelectedIndexChanged and opens the chosen port.
                cbComPorts.SelectedIndex = 0
                cbComSpeed.Text = CStr(ComSpeed)
                OK_Button.Enabled = True
                cmdTest.Enabled = True
            Else
                cbComSpeed.Text = ""
                OK_Button.Enabled = False
                cmdTest.Enabled = False
            End If
        End If
    End Sub

    Private Sub cbComPorts_PreviewKeyDown(sender As Object, e As PreviewKeyDownEventArgs) Handles cbComPorts.PreviewKeyDown

    End Sub

    Private Sub cbComPorts_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbComPorts.SelectedIndexChanged
        ' Load keeps startup True while it sets the first index, so that event does not touch the
        ' port.
        If startup = False Then
            If (cbComPorts.Text = "No Comport Available") Then
            Else
                Dim Temp As Integer
                Temp = CInt(Mid(cbComPorts.Text, 5)) ' Convert to current com port
                ' A parsed value of 0 is ignored, and the previous CurrComPort stays.
                If Temp <> 0 Then
                    CurrComPort = Temp
                    If Not SetSerialPort(ComSpeed) Then
                    End If
                    Me.Focus()
                End If
            End If
        End If
    End Sub

    Private Sub Cancel_Button_Click(sender As Object, e As EventArgs) Handles Cancel_Button.Click
        Me.DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub diaProgCfg_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        startup = True
        comavail = False
        OK_Button.Enabled = True
        If frmMain.FindPorts(cbComPorts) = True Then ' Search for COM ports in the system
            cbComPorts.SelectedIndex = 0 ' Select the first entry in the combo box
            frmMain.OpenINI(cbComPorts) ' Open the INI file
            cbComSpeed.Text = CStr(ComSpeed)
            OK_Button.Enabled = True
            cmdTest.Enabled = True
        Else ' No ports found in the system.
            cbComSpeed.Text = ""
            OK_Button.Enabled = False
            cmdTest.Enabled = False
        End If
        startup = False
    End Sub

    Private Sub cmdTest_Click(sender As Object, e As EventArgs) Handles cmdTest.Click
        Dim TestPassed As Boolean
        Dim TestFailed As Boolean

        ' When the current port's slot in AvComPorts is empty, the first non-empty entry from 0 to
        ' 255 is taken as the port number.
        If AvComPorts(CurrComPort) = "" Then ' If the CurrComPort hasn't been found, find another.
            For i = 0 To 255
                If AvComPorts(i) <> "" Then
                    CurrComPort = CInt(AvComPorts(i))
                    Exit For
                End If
            Next
        End If
        SetSerialPort(ComSpeed)
        TestPassed = False
        TestFailed = False
        cmdTest.Text = "Testing at " & CStr(ComSpeed)
        Me.Refresh()
        PingRadioModem() ' Flush the buffer
        ' A false result means no reply at the current speed. TestSerialPort is then tried, and on
        ' success the speed box is refreshed from ComSpeed.
        If Read_FWVer() = False Then ' No response
            If TestSerialPort() Then ' Test the connection by checking the firmware version number.
                cbComSpeed.Text = CStr(ComSpeed)
                MsgBox("Comport " & CurrComPort & ", Com Speed " & ComSpeed & ".", , "Com Port and Speed Found")
            Else
                MsgBox("Radio is not detected!", MsgBoxStyle.Critical, "No Radio!") ' Test failed.
            End If
        Else ' Radio is good!
            MsgBox("Comport " & CurrComPort & ", Com Speed " & ComSpeed & ".", , "Test Passed")
        End If
        ' The port is closed after the test whatever the outcome.
        If frmMain.SerialPort1.IsOpen Then frmMain.SerialPort1.Close()
        cmdTest.Text = "Test Configuration"
        Me.Refresh()
        frmMain.Cursor = Cursors.Default
    End Sub

    Private Sub cbComSpeed_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cbComSpeed.SelectedIndexChanged
        ' Only the shared ComSpeed changes; the port itself is set to the new speed on the next
        ' port pick or test.
        ComSpeed = CInt(cbComSpeed.SelectedItem)
    End Sub
End Class
