' Stand-in for the drive-ejection tool that ThumbDesk's quit path runs (copied to the temp folder as
' e.exe, started with the stick's folder as its working folder). The real tool can't be had here:
' this one only prints which drive it would safely remove, the one that holds its working folder,
' and exits.
Module Eject
    Sub Main()
        Console.WriteLine("Would safely remove the drive " & New IO.DriveInfo(Environment.CurrentDirectory).Name)
    End Sub
End Module
