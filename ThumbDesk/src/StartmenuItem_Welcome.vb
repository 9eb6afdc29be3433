''' <summary>
''' Clicking the welcome entry's button or panel starts the start menu's hide timer and opens the
''' theme chooser.
''' </summary>
Public Class StartmenuItem_Welcome


    Private Sub StartmenuItem_Welcome_Load(sender As Object, e As EventArgs) Handles Me.Load
        IconBox1.Parent = Panel1
        IconBox1.Image = My.Resources.thumbdesk.ToBitmap()
    End Sub

    Private Sub WelcomeButton_Click(sender As Object, e As EventArgs) Handles WelcomeButton.Click, Panel1.Click
        Startmenu.HideMeTimer.Enabled = True
        ThemeChooser.Show()
    End Sub


End Class
