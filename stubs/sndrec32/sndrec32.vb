' Stand-in for the Windows Sound Recorder (sndrec32.exe): it says what it is and exits.
Module SndRec32
    Sub Main()
        Console.WriteLine("sndrec32 stand-in: Sound Recorder started")
    End Sub
End Module
