''' <summary>
''' A taskbar button for one window: LoadItem nests icon and label in Panel1, clicks on any of them
''' activate the window through First, and the menu force-quits it. Hovering greys the label and
''' starts a timer that restores white after the cursor leaves the taskbar's height band.
''' </summary>
Public Class TaskBarItem
    Public window As First.Window

    Sub LoadItem()
        IconBox.Parent = Panel1
        LabelName.Parent = Panel1
        Panel1.Parent = Me
        ' With no icon, the label shifts 21 pixels left into the icon's space.
        If IconBox.Image Is Nothing Then
            LabelName.BringToFront()
            LabelName.Left = LabelName.Left - 21

        End If
        Panel1.BackgroundImage = First.Taskbaritemimg

    End Sub

    Private Sub ItemClick(sender As Object, e As System.EventArgs) Handles LabelName.Click, IconBox.Click, Panel1.Click
        First.activateWindow(window)
    End Sub

    Private Sub ForceQuitToolStripMenuItem_Click(sender As Object, e As EventArgs) Handles ForceQuitToolStripMenuItem.Click
        First.forceQuit(window)
    End Sub

    Private Sub Panel1_MouseMove(sender As Object, e As MouseEventArgs) Handles Panel1.MouseMove
        ' Only the first move starts the timer, so later moves change nothing.
        If TimerMouseLeave.Enabled = False Then
            TimerMouseLeave.Enabled = True
            Me.LabelName.ForeColor = Color.LightGray
        End If
    End Sub

    Private Sub TimerMouseLeave_Tick(sender As Object, e As EventArgs) Handles TimerMouseLeave.Tick
        ' Only Y is tested, so a cursor anywhere along the taskbar's band keeps the grey label.
        If MousePosition.Y > Taskbar.DesktopLocation.Y And MousePosition.Y < Taskbar.DesktopLocation.Y + Me.Height Then

        Else
            TimerMouseLeave.Enabled = False
            Me.LabelName.ForeColor = Color.White
        End If
    End Sub
End Class
