' Stand-in for Microsoft.VisualBasic's Beep, which Mono's runtime leaves silent: it rings the
' terminal's bell on standard output instead.
Module Sound
    Public Sub Beep()
        Console.Out.Write(ChrW(7))
        Console.Out.Flush()
    End Sub
End Module
