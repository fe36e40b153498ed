' Stand-in for the radio modem, a device these machines lack: starts Radio on COM<n>.
' Usage: RadioStandIn n image.cfg [saved.cfg] [boot]
Module Program
    Sub Main(args As String())
        Dim saveTo As String = If(args.Length > 2 AndAlso args(2) <> "boot", args(2), args(1))
        Dim radio As New Radio(CInt(args(0)), Environment.CurrentDirectory, args(1), saveTo)
        radio.BootOnly = args.Contains("boot")
        Console.WriteLine("radio stand-in on COM" & args(0))
        radio.Run()
    End Sub
End Module
