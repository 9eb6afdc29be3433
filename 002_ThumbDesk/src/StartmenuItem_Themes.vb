Public Class StartmenuItem_Themes


    Private Sub StartmenuItem_FileManager_Load(sender As Object, e As EventArgs) Handles Me.Load
        FileManagerButton.BackgroundImage = First.Menuitemimg
        ' With a transparent background, the reparented icon shows the button's image behind it.
        IconBox1.Parent = FileManagerButton
    End Sub

    Private Sub FileManagerButton_Click(sender As Object, e As EventArgs) Handles FileManagerButton.Click, IconBox1.Click, Panel1.Click
        Startmenu.HideMeTimer.Enabled = True
        ThemeChooser.Show()
    End Sub


End Class
