''' <summary>
''' Tests for the start menu. Showing it scans the stick's Apps folder, subfolders included. Each
''' program found adds a "!"-separated entry to applications and scanned, and can add entries to
''' filemanagerdefaultapps. Programs that have gone are dropped from all three the next time the
''' menu is shown. A menu item starts its program, which then gets a taskbar item. The Download Apps
''' button opens a search with the htm default app, but only on its second click.
''' </summary>
Public Class StartMenuTests
    <Fact>
    Sub OpeningTheStartMenuScansNewAppsAndShowsTheWelcomeItemWhenNoneIsLeft()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' /bin/true is enough here: the programs only need to exist as executables on the
                ' stick.
                AddProgram(stick, "Tool", "/bin/true")
                ' Named VLC so the file-type entry it brings can be checked below.
                AddProgram(stick, "VLC", "/bin/true")
                ' A read-only folder is searched as any other.
                Directory.CreateDirectory(stick & "Apps/Player")
                AddProgram(stick, "Player/Player", "/bin/true")
                ' Mode 555 leaves the folder readable and listable but not writable. The wait
                ' makes sure the mode is set before ThumbDesk starts.
                Process.Start("chmod", "555 " & stick & "Apps/Player").WaitForExit()
                StartDesk(stick)
                ' Showing the menu is what starts the scan.
                Desk.Forms.Startmenu.Show()
                Dim items = Desk.Forms.Startmenu.ApplicationsPanel.Controls
                ' Sorted because the panel's order isn't checked. Player is found inside its own
                ' subfolder.
                Assert.Equal({"Player", "Tool", "VLC"}, items.OfType(Of ThumbDesk.StartmenuItem).Select(Function(i) i.RealStartMenuItem.Text).OrderBy(Function(name) name))
                ' With no PNG of its own, an app's executable also serves as its icon.
                Assert.Contains("Tool#Apps/Tool.exe#Apps/Tool.exe", Desk.Forms.First.applications.Split("!"c))
                Assert.Contains("Apps/VLC.exe", Desk.Forms.First.scanned.Split("!"c))
                ' A VLC.exe on the stick leads to mp3 being given to it as its default app.
                Assert.Contains("mp3#Apps/VLC.exe", Desk.Forms.First.filemanagerdefaultapps.Split("!"c))
                ' While any app is listed, the menu has no Welcome item.
                Assert.Empty(items.OfType(Of ThumbDesk.StartmenuItem_Welcome))
                ' With the programs gone, their entries and file types go too.
                File.Delete(stick & "Apps/Tool.exe")
                File.Delete(stick & "Apps/VLC.exe")
                Directory.Delete(stick & "Apps/Player", True)
                ' Closing and showing the menu again runs the scan again.
                Desk.Forms.Startmenu.Close()
                Desk.Forms.Startmenu.Show()
                ' Both settings become empty strings, not just shorter.
                Assert.Equal("", Desk.Forms.First.applications)
                Assert.Equal("", Desk.Forms.First.filemanagerdefaultapps)
                ' Only the VLC entry is checked; scanned may still hold other entries.
                Assert.DoesNotContain("Apps/VLC.exe", Desk.Forms.First.scanned.Split("!"c))
                ' Single also requires exactly one Welcome item.
                Assert.True(Desk.Forms.Startmenu.ApplicationsPanel.Controls.OfType(Of ThumbDesk.StartmenuItem_Welcome).Single.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub StartMenuItemStartsItsProgramWhichGetsATaskbarItem()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' A native program that runs until it is ended, with no arguments, as an app does.
                Process.Start("sh", "-c 'echo ""int pause(void); int main(void) { for (;;) pause(); }"" | gcc -x c -o " & stick & "Apps/Waiter.exe -'").WaitForExit()
                ' A 7×7 image differs in size from anything taken from the executable, so the
                ' width check shows the PNG was used.
                Using icon As New Bitmap(7, 7)
                    icon.Save(stick & "Apps/Waiter.png", Imaging.ImageFormat.Png)
                End Using
                StartDesk(stick)
                ' As Change Icon saves a PNG on the stick for the app.
                Desk.Forms.First.SetApplications("Waiter#Apps/Waiter.exe#Apps/Waiter.png")
                Desk.Forms.First.SetScanned("Apps/Waiter.exe")
                Desk.Forms.Startmenu.Show()
                Dim menuItem As ThumbDesk.StartmenuItem = Desk.Forms.Startmenu.ApplicationsPanel.Controls.OfType(Of ThumbDesk.StartmenuItem).Single
                Assert.Equal(7, menuItem.IconBox.Image.Width)
                menuItem.RealStartMenuItem.PerformClick()
                Dim items = Desk.Forms.Taskbar.ItemsPanel.Controls
                Assert.True(Pump(Function() items.Count = 1))
                Dim program As Process = CType(items(0), ThumbDesk.TaskBarItem).window.Process
                ' The file name is read before Kill, while the process still has its modules to
                ' read.
                Dim executable As String = program.MainModule.FileName
                program.Kill()
                ' Compared after Kill, so the process is ended even if the path differs.
                Assert.Equal(stick & "Apps/Waiter.exe", executable)
            End Sub)
    End Sub

    <Fact>
    Sub DownloadAppsOpensTheSearchWithTheHtmAppOnTheSecondTap()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' The script writes its first argument into the file "opened".
                WriteScript(stick & "Apps/Browser.exe", "echo ""$1"" > " & stick & "opened")
                StartDesk(stick)
                ' The search is opened with whatever program htm is mapped to.
                Desk.Forms.First.SetFilemanagerdefaultapps("htm#Apps/Browser.exe")
                Desk.Forms.Startmenu.Show()
                Dim button = Desk.Forms.StartmenuItem_DownloadApps.DownloadAppsButton
                ' The first click only changes the button's text.
                button.PerformClick()
                Assert.StartsWith("Download new apps", button.Text)
                ' A 1-second wait that finds no file shows nothing was opened yet.
                Assert.False(Pump(Function() File.Exists(stick & "opened"), 1))
                button.PerformClick()
                Assert.Equal("Download Apps", button.Text)
                Assert.True(Pump(Function() File.Exists(stick & "opened")))
                ' The search terms reach the browser URL-encoded, with %20 for each space. TrimEnd
                ' drops the newline that echo adds.
                Assert.Equal("https://www.google.com/search?q=free%20portable%20applications", File.ReadAllText(stick & "opened").TrimEnd)
            End Sub)
    End Sub
End Class
