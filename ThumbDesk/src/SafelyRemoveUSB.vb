Public Class SafelyRemoveUSB
    ''' <summary>
    ''' Set by the eject button's "Open Quit Menu": the programs are force-quit instead of asked to
    ''' close.
    ''' </summary>
    Public force As Boolean

    Private Sub ButtonQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonQuit.Click
        CloseProgramsAndExit("QuitOnly")
    End Sub

    Private Sub ButtonRemove_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonRemove.Click
        CloseProgramsAndExit("SafelyRemove")
    End Sub

    Private Sub ButtonCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonCancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Closes the programs that have a taskbar item. WaitingForCloseTimer goes on with the exit
    ''' once no item is left.
    ''' </summary>
    Private Sub CloseProgramsAndExit(ByVal mode As String)
        Taskbar.ExitMode = mode
        For Each item As TaskBarItem In Taskbar.ItemsPanel.Controls
            If force Then
                First.forceQuit(item.window)
            Else
                item.window.Process.CloseMainWindow()
            End If
        Next
        Taskbar.WaitingForCloseTimer.Enabled = True
        Close()
    End Sub
End Class
