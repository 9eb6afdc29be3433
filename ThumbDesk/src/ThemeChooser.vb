Imports System.IO
Public Class ThemeChooser

    Private Sub ThemeChooser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 10
        Left = 10
        Icon = My.Resources.thumbdesk
        For Each folder As String In Directory.GetDirectories(First.USBDrivePath & "Apps\ThumbDesk-Settings\Themes")
            ThemeListBox.Items.Add(Path.GetFileName(folder))
        Next
    End Sub

    ''' <summary>
    ''' First loads and keeps the chosen theme. The taskbar shows it at once; the start menu reads it
    ''' when it next opens.
    ''' </summary>
    Private Sub ThemeListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ThemeListBox.SelectedIndexChanged
        First.LoadTheme(ThemeListBox.SelectedItem)
        First.SaveVariables()
        Taskbar.StartButton.Image = First.Startimg
        Taskbar.Panel1.BackgroundImage = First.Taskbarimg
        For Each item As TaskBarItem In Taskbar.ItemsPanel.Controls
            item.Panel1.BackgroundImage = First.Taskbaritemimg
        Next
    End Sub

    Private Sub LabelWindowStateClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelWindowStateClose.Click
        Close()
    End Sub
End Class
