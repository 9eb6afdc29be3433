Public Class DeskTests
    <Fact>
    Sub SettingsRoundTripThroughTheFile()
        Dim stick As String = Nothing
        Run(Sub()
                stick = InstallStick()
                StartDesk(stick)
                Assert.Equal("", Desk.Forms.First.applications)
                Desk.Forms.First.SetApplications("VLC#Apps\VLC.exe#Apps\VLC.exe")
                Desk.Forms.First.SetFilemanagerdefaultapps("mp3#Apps\VLC.exe")
                Desk.Forms.First.SetScanned("Apps\VLC.exe")
            End Sub)
        Run(Sub()
                StartDesk(stick)
                Assert.Equal("VLC#Apps\VLC.exe#Apps\VLC.exe", Desk.Forms.First.applications)
                Assert.Equal("mp3#Apps\VLC.exe", Desk.Forms.First.filemanagerdefaultapps)
                Assert.Equal("Apps\VLC.exe", Desk.Forms.First.scanned)
            End Sub)
    End Sub

    <Fact>
    Sub TaskbarSettlesOnTheAppBarStripAtTheBottom()
        Run(Sub()
                StartDesk(InstallStick())
                Assert.Equal(Screen.PrimaryScreen.Bounds.Height - 40, MyTaskBar.Top)
                Assert.Equal(MyTaskBar.Top, Desk.Forms.Taskbar.Top)
                Assert.Same(Desk.Forms.First.Startimg, Desk.Forms.Taskbar.Button5.Image)
            End Sub)
    End Sub

    <Fact>
    Sub StartedProgramGetsAnItemUntilForceQuit()
        Run(Sub()
                Dim stick As String = InstallStick()
                Dim program As Process = Process.Start(AddProgram(stick, "Sleeper", "/bin/sleep"), "60")
                StartDesk(stick)
                Dim items = Desk.Forms.Taskbar.FlowLayoutPanel1.Controls
                Assert.True(Pump(Function() items.Count = 1))
                Dim item As ThumbDesk.TaskBarItem = items(0)
                Assert.Equal(program.Id, item.window.Process.Id)
                Assert.StartsWith("Sleeper", item.LabelName.Text)
                item.ForeQuitToolStripMenuItem.PerformClick()
                Assert.True(Pump(Function() items.Count = 0))
                Assert.True(program.HasExited)
            End Sub)
    End Sub
End Class
