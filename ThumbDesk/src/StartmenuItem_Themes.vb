''' <summary>
''' Clicking this start menu entry's button, icon or panel starts the start menu's hide timer and
''' shows the theme chooser.
''' </summary>
Public Class StartmenuItem_Themes


    Private Sub StartmenuItem_Themes_Load(sender As Object, e As EventArgs) Handles Me.Load
        ThemesButton.BackgroundImage = First.Menuitemimg
        IconBox1.Parent = ThemesButton
    End Sub

    Private Sub ThemesButton_Click(sender As Object, e As EventArgs) Handles ThemesButton.Click, IconBox1.Click, Panel1.Click
        Startmenu.HideMeTimer.Enabled = True
        ThemeChooser.Show()
    End Sub


End Class
