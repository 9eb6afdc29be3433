' Stand-in for Visual Basic's AppActivate(ProcessId), compiled into ThumbDesk.exe where it is built
' off Windows, since the run-time for Mono only looks another process up and returns. This one hands
' that process's X window to the user through stubs/winapi.c: the window is raised and gets the
' input focus. On Windows the run-time's own AppActivate stays.
Module AppActivation
    Private Declare Function ActivateProcessWindow Lib "winapi" (ByVal ProcessId As Integer) As Integer

    Sub AppActivate(ByVal ProcessId As Integer)
        ActivateProcessWindow(ProcessId)
    End Sub
End Module
