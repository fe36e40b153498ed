' Test harness: the radio stand-in on COM1 in a folder of its own, and frmMain on one UI thread
' (the program's modules reach the form as My.Forms.frmMain, which is per thread). Message boxes
' are answered from Answers (default OK) and their texts kept in Messages.
Imports System.Threading

<Assembly: CollectionBehavior(DisableTestParallelization:=True)>

Module Harness
    Public Radio As RadioStandIn.Radio
    Public Form As OBVOMEX.frmMain
    Public Folder As String
    Public DefaultImage As String = IO.Path.Combine(AppContext.BaseDirectory, "../../../../stubs/default.cfg")
    Public ReadOnly Messages As New List(Of String)
    Public ReadOnly Answers As New Queue(Of DialogResult)
    ' Fills in the next dialog (not a message box) instead of answering it.
    Public OnDialog As Action(Of Windows.Forms.Form)
    ' The file that the next file dialog chooses; otherwise it takes the name it was given.
    Public FileToOpen As String
    Public SplashAtStart As Boolean
    Public PortsAtStart As List(Of String)
    Private ReadOnly ready As New ManualResetEvent(False)

    Public Sub Start()
        If Form IsNot Nothing Then Return
        Folder = IO.Path.Combine(IO.Path.GetTempPath(), "obvomex-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(Folder)
        Environment.CurrentDirectory = Folder
        Radio = New RadioStandIn.Radio(1, Folder, DefaultImage, IO.Path.Combine(Folder, "saved.cfg"))
        Radio.Start()
        OBVOMEX.Globals.MyPath = Folder
        Dim uiThread As New Thread(
            Sub()
                Dim closer As New Windows.Forms.Timer With {.Interval = 150}
                AddHandler closer.Tick, AddressOf Answer
                closer.Start()
                Form = OBVOMEX.My.MyProject.Forms.frmMain
                AddHandler Form.Shown, Sub() ready.Set()
                Application.Run(Form)
            End Sub)
        uiThread.SetApartmentState(ApartmentState.STA)
        uiThread.IsBackground = True
        uiThread.Start()
        ready.WaitOne(120000)
        SplashAtStart = UI(Function() Form.panSplash.Visible)
        PortsAtStart = UI(Function() OBVOMEX.My.MyProject.Forms.diaProgCfg.cbComPorts.Items.Cast(Of Object).Select(Function(x) CStr(x)).ToList())
    End Sub

    ' Runs work on the UI thread, as a click would.
    Public Function UI(Of T)(work As Func(Of T)) As T
        Return CType(Form.Invoke(work), T)
    End Function

    Public Sub UI(work As Action)
        Form.Invoke(work)
    End Sub

    ' Answers the modal window that is up: a message box, a dialog or a file dialog (whose file
    ' name the test sets beforehand).
    Private Sub Answer(sender As Object, e As EventArgs)
        For Each f As Windows.Forms.Form In Application.OpenForms.Cast(Of Windows.Forms.Form)().ToList()
            If f.Modal AndAlso f.Visible Then
                Dim text = f.GetType().GetField("msgbox_text", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
                Messages.Add(f.Text & ": " & CStr(text?.GetValue(f)))
                If text Is Nothing AndAlso OnDialog IsNot Nothing Then
                    Dim fill = OnDialog
                    OnDialog = Nothing
                    fill(f)
                    Continue For
                End If
                Dim accept = Controls(f).OfType(Of Button).FirstOrDefault(Function(b) b.Text = "Save" OrElse b.Text = "Open")
                If accept IsNot Nothing AndAlso Answers.Count = 0 Then
                    If FileToOpen IsNot Nothing Then Controls(f).OfType(Of ComboBox).First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = FileToOpen
                    FileToOpen = Nothing
                    accept.PerformClick()
                Else
                    f.DialogResult = If(Answers.Count > 0, Answers.Dequeue(), DialogResult.OK)
                End If
            End If
        Next
    End Sub

    Private Iterator Function Controls(parent As Control) As IEnumerable(Of Control)
        For Each child As Control In parent.Controls
            Yield child
            For Each grandchild In Controls(child)
                Yield grandchild
            Next
        Next
    End Function

    ' Calls a private handler of the form by name, as the control's event would.
    Public Sub Click(handler As String)
        UI(Sub() Invoke(Form, handler))
    End Sub

    ' Types text into a box and presses Enter: the box's Enter handler, then its KeyPress with CR.
    Public Sub Type(box As Control, text As String, keyPress As String, Optional enter As String = Nothing)
        UI(Sub()
               If enter IsNot Nothing Then Invoke(Form, enter, box)
               box.Text = text
               Form.GetType().GetMethod(keyPress, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(Form, {box, New KeyPressEventArgs(ChrW(13))})
           End Sub)
    End Sub

    ' What the radio stand-in has received so far.
    Public Function Sent() As String
        SyncLock Radio.Sent
            Return Radio.Sent.ToString()
        End SyncLock
    End Function

    ' Presses keys on the form, as its KeyDown sees them.
    Public Sub Press(keys As Keys)
        UI(Sub() Form.GetType().GetMethod("frmMain_KeyDown", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(Form, {Form, New KeyEventArgs(keys)}))
    End Sub

    ' Clicks a control: its handler runs with the control as sender.
    Public Sub Click(control As Control, handler As String)
        UI(Sub() Invoke(Form, handler, control))
    End Sub

    ' Programmer Configuration: the dialog's Test, then OK.
    Public Sub Configure()
        Start()
        UI(Sub()
               Dim dialog = OBVOMEX.My.MyProject.Forms.diaProgCfg
               dialog.Show()
               Invoke(dialog, "cmdTest_Click")
               Invoke(dialog, "OK_Button_Click")
           End Sub)
    End Sub

    Private Sub Invoke(target As Object, handler As String, Optional sender As Object = Nothing)
        target.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Public Or Reflection.BindingFlags.Instance).Invoke(target, {If(sender, target), EventArgs.Empty})
    End Sub

    ' Runs work with the program on COM2, where a stand-in takes what is sent and answers
    ' nothing, then puts the program back on the radio's port.
    Public Sub OnSilentPort(work As Action)
        Dim silent As New RadioStandIn.Radio(2, Folder, DefaultImage, "unused.cfg")
        OBVOMEX.Globals.CurrComPort = 2
        Try
            UI(Sub() OBVOMEX.SetSerialPort(38400))
            work()
        Finally
            OBVOMEX.Globals.CurrComPort = 1
            UI(Sub() OBVOMEX.SetSerialPort(38400))
        End Try
    End Sub

    ' Reads the radio from the splash's Read Radio, once; the port is open after it, as the
    ' splash leaves it.
    Public Sub ReadRadio()
        Start()
        Answers.Clear()
        If Not UI(Function() Form.panSplash.Visible) Then
            UI(Sub() If Not Form.SerialPort1.IsOpen Then OBVOMEX.SetSerialPort(OBVOMEX.Globals.ComSpeed))
            Return
        End If
        If Not UI(Function() Form.cmdProgRadio.Enabled) Then Configure()
        Click("cmdProgRadio_Click")
    End Sub
End Module
