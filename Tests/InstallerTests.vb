Public Class InstallerTests
    <Fact>
    Sub InstallIntoACustomFolderWritesTheStick()
        Run(Sub()
                Dim folder As String = Path.GetTempPath & "custom" & Guid.NewGuid.ToString("N")
                Directory.CreateDirectory(folder)
                Installer.Forms.Form1.Show()
                Assert.True(Pump(Function() Installer.Forms.License.Visible))
                Installer.Forms.License.Button1.PerformClick()
                Dim location = Installer.Forms.Loc
                Assert.True(Pump(Function() location.Visible))
                Assert.False(location.Button1.Enabled)
                location.ComboBox1.Items.Add(folder)
                location.ComboBox1.SelectedIndex = location.ComboBox1.Items.Count - 1
                location.Button1.PerformClick()
                Assert.Equal(folder, Installer.Forms.ProgressInstall.InstallLocation)
                Assert.True(Pump(Function() Installer.Forms.ThankYou.Visible))
                Assert.Equal(Installer.Forms.Form1.Panel3.Width, Installer.Forms.Form1.Panel4.Width)
                For Each written As String In {"ThumbDesk.exe", "Autorun.inf", "Apps/ThumbDesk-Settings/e.txt", "Apps/ThumbDesk-Settings/e999.txt",
                                               "Apps/ThumbDesk-Settings/Filetype-Images/Default/folder.png", "Apps/ThumbDesk-Settings/Filetype-Images/Default/txt.png",
                                               "Apps/ThumbDesk-Settings/Themes/Default/Start-mouseover.png", "Apps/ThumbDesk-Settings/Themes/Default/Taskbar-Item - click.png"}
                    Assert.True(File.Exists(folder & "/" & written), written)
                Next
                Assert.True(Directory.Exists(folder & "/Documents"))
            End Sub)
    End Sub

    <Fact>
    Sub DriveEntryInstallsAtTheDriveRoot()
        Run(Sub()
                Dim location = Installer.Forms.Loc
                location.Show()
                location.ComboBox1.Items.Add("E:\ (STICK)")
                location.ComboBox1.SelectedIndex = location.ComboBox1.Items.Count - 1
                location.Button1.PerformClick()
                Installer.Forms.ProgressInstall.Timer1.Enabled = False
                Assert.Equal("E:\", Installer.Forms.ProgressInstall.InstallLocation)
                Assert.Equal(CInt(Installer.Forms.Form1.Panel3.Width * 0.6), Installer.Forms.Form1.Panel4.Width)
            End Sub)
    End Sub
End Class
