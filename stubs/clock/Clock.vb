' Stand-in for the VALNORO Clock program, which cannot be had here: the updater installs these
' bytes as clock.exe. It says what it is, with the time, and runs until it is ended, as a clock does.
Module Clock
    Sub Main()
        Console.WriteLine("VALNORO Clock stand-in, " & DateTime.Now.ToString())
        Threading.Thread.Sleep(Threading.Timeout.Infinite)
    End Sub
End Module
