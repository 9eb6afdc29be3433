''' <summary>
''' Start-menu tile whose button, icon or panel click enables the start menu's hide timer and then
''' shows ConfigureApplications.
''' </summary>
Public Class StartmenuItem_Apps

    Private Sub StartmenuItem_Apps_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        AppsButton.BackgroundImage = First.Menuitemimg
        IconBox1.Parent = AppsButton
    End Sub

    Private Sub AppsButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppsButton.Click, IconBox1.Click, Panel1.Click
        Startmenu.HideMeTimer.Enabled = True
        ' BeginInvoke queues Open to run after this click handler has returned.
        Me.BeginInvoke(New MethodInvoker(AddressOf Open))
    End Sub

    Private Sub Open()
        ConfigureApplications.Show()
    End Sub


End Class
