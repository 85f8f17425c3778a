''' <summary>
''' Run as "mono WelreNo.Tests.exe ARGS": opens the main screen with this process's command line, as the
''' program would, and prints what the command line changed.
''' </summary>
Friend Module Launcher
    Sub Main()
        Dim frm As New TagPrintForm
        frm.Show()
        Pump(1500)
        Console.WriteLine("F12=" & frm.btn12.Text)
        Console.WriteLine("timer=" & frm.tmrAutoManual.Enabled.ToString & " auto=" & gblnAutoManual.ToString)
        frm.Close()
    End Sub
End Module
