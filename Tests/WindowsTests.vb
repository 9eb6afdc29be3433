''' <summary>
''' End-to-end tests for the desktop's other windows, each on a stick made by the installer's own
''' install step. They cover the low-space warning on a small mounted file system, and quitting or
''' safely removing while a program on the stick refuses to close. They also cover the file manager
''' and start-menu search opening files through filemanagerdefaultapps or the system, the Default
''' Apps and Manage Apps windows saving to Settings.txt, and a chosen theme being applied to the
''' taskbar. Programs are native binaries or shell scripts copied onto the stick. Their effects are
''' awaited with Pump, because they happen outside the UI thread.
''' </summary>
Public Class WindowsTests
    <Fact>
    Sub LowSpaceWarningShowsOnAStickWithTenMegabytesOrLessFree()
        ' ThumbDesk reads the drive from the path's first two characters ("E:"); under Linux "/z"
        ' is the mount at /z, here an 8 MB file system.
        Dim image As String = Path.GetTempPath & "small.img"
        ' dd makes an 8 MB file of zeros, mkfs.ext4 formats it (-q quiet, -F needed on a plain
        ' file), and it is loop-mounted at /z. This needs root.
        Process.Start("sh", "-c 'dd if=/dev/zero of=" & image & " bs=1M count=8 && mkfs.ext4 -qF " & image & " && mkdir -p /z && mount -o loop " & image & " /z'").WaitForExit()
        ' The Finally makes sure the unmount runs even when Run throws.
        Try
            Run(Sub()
                    ' The stick is installed onto the small file system instead of a new temp
                    ' folder.
                    StartDesk(InstallStick("/z/"))
                    ' Single also requires that exactly one warning box is open.
                    Dim warning = Application.OpenForms.OfType(Of ThumbDesk.MessageBox).Single
                    Assert.Contains("MB of space left on '/z", warning.Label1.Text)
                    ' Moves the working directory off /z so it doesn't keep the mount busy.
                    ChDir("/")
                End Sub)
        Finally
            ' -l detaches the mount at once, even if something still uses it.
            Process.Start("umount", "-l /z").WaitForExit()
        End Try
    End Sub

    <Fact>
    Sub QuitWithForceEndsTheProgramsThenThumbDeskWithTheSettingsSaved()
        Run(Sub()
                Dim stick As String = InstallStick()
                Dim program As Process = StartDeskFollowingAStubbornProgram(stick)
                ' Deleting the file first means its return shows the quit wrote the settings.
                File.Delete(stick & "Apps/ThumbDesk-Settings/Settings.txt")
                ' force must be set before the form is shown and the button pressed.
                Desk.Forms.SafelyRemoveUSB.force = True
                Desk.Forms.SafelyRemoveUSB.Show()
                Desk.Forms.SafelyRemoveUSB.ButtonQuit.PerformClick()
                ' QuitOnly marks a quit without the eject step.
                Assert.Equal("QuitOnly", Desk.Forms.Taskbar.ExitMode)
                Assert.True(Pump(Function() File.Exists(stick & "Apps/ThumbDesk-Settings/Settings.txt")))
                ' The program ignores TERM, so its exit shows it was forced to end.
                Assert.True(program.HasExited)
                ' The taskbar has faded out completely.
                Assert.True(Desk.Forms.Taskbar.Opacity <= 0)
            End Sub)
    End Sub

    <Fact>
    Sub SafelyRemoveWaitsForTheProgramsToCloseThenRunsTheEjectTool()
        Run(Sub()
                Dim stick As String = InstallStick()
                Dim program As Process = StartDeskFollowingAStubbornProgram(stick)
                ' Deleted first so the file's appearance shows the eject tool was written.
                Dim ejectTool As String = Path.GetTempPath & "e.exe"
                File.Delete(ejectTool)
                Desk.Forms.SafelyRemoveUSB.Show()
                Desk.Forms.SafelyRemoveUSB.ButtonRemove.PerformClick()
                ' Without force the program is only asked to close; ThumbDesk waits for it.
                Pump(Function() program.HasExited, 2)
                Assert.False(program.HasExited)
                ' The item stays as long as its program runs.
                Assert.Equal(1, Desk.Forms.Taskbar.ItemsPanel.Controls.Count)
                ' Once the program ends, ThumbDesk goes on to the eject step.
                program.Kill()
                Assert.True(Pump(Function() File.Exists(ejectTool)))
                ' The eject tool written is a byte-for-byte copy of e999.txt from the settings
                ' folder.
                Assert.Equal(File.ReadAllBytes(stick & "Apps/ThumbDesk-Settings/e999.txt"), File.ReadAllBytes(ejectTool))
            End Sub)
    End Sub

    ''' <summary>
    ''' Starts a program on the stick that ignores being asked to close, then ThumbDesk, which
    ''' gives it a taskbar item.
    ''' </summary>
    Private Function StartDeskFollowingAStubbornProgram(ByVal stick As String) As Process
        ' /bin/sh is copied as Stubborn.exe. trap '' TERM makes it ignore SIGTERM. The trailing
        ' true stops sh from replacing itself with sleep, so the process that ignores TERM stays
        ' the one started.
        Dim program As Process = Process.Start(AddProgram(stick, "Stubborn", "/bin/sh"), "-c ""trap '' TERM; sleep 60; true""")
        StartDesk(stick)
        ' One item shows the program was picked up before the helper returns.
        Assert.True(Pump(Function() Desk.Forms.Taskbar.ItemsPanel.Controls.Count = 1))
        Return program
    End Function

    <Fact>
    Sub FileManagerBrowsesAndOpensAFileWithItsDefaultApp()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' data.xyz has a type with no image of its own.
                File.WriteAllText(stick & "Documents/notes.txt", "")
                File.WriteAllText(stick & "Documents/data.xyz", "")
                ' The year-2000 timestamp makes a later touch by Toucher easy to see.
                File.SetLastWriteTime(stick & "Documents/notes.txt", #1/1/2000#)
                ' /usr/bin/touch copied as Toucher updates the timestamp of the file it is given.
                AddProgram(stick, "Toucher", "/usr/bin/touch")
                StartDesk(stick)
                Desk.Forms.First.SetFilemanagerdefaultapps("txt#Apps/Toucher.exe")
                Dim manager = Desk.Forms.FileManager
                manager.Show()
                ' At the root ("" in FilePathLabel) the Documents folder is listed with the folder
                ' image.
                Dim documents As ListViewItem = manager.FileListView.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "Documents")
                Assert.Equal("folder", documents.ImageKey)
                ' Activating the folder lists it, using the relative path kept in the item's Tag.
                Activate(documents)
                Assert.Equal("Documents", manager.FilePathLabel.Text)
                Dim listed = manager.FileListView.Items.Cast(Of ListViewItem).ToDictionary(Function(i) i.Text, Function(i) i.ImageKey)
                ' With no xyz.png among the file-type images, the entry falls back to document.
                Assert.Equal("document", listed("data.xyz"))
                ' Opening a file lists its folder again. ParentPath turns "Documents/notes.txt"
                ' back into "Documents".
                Activate(manager.FileListView.Items.Cast(Of ListViewItem).Single(Function(i) i.Text = "notes.txt"))
                Assert.Equal("Documents", manager.FilePathLabel.Text)
                ' Toucher runs as its own process, so the timestamp change is awaited.
                Assert.True(Pump(Function() File.GetLastWriteTime(stick & "Documents/notes.txt").Year > 2000))
                ' "Documents" has no separator, so ParentPath gives "", the stick's root.
                manager.ButtonUp.PerformClick()
                Assert.Equal("", manager.FilePathLabel.Text)
                Assert.Contains(manager.FileListView.Items.Cast(Of ListViewItem), Function(i) i.Text = "Documents")
            End Sub)
    End Sub

    <Fact>
    Sub FileWithoutDefaultAppOpensAsTheSystemOpensIt()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' The script sits in Documents and leaves a marker file "ran" when it is executed.
                WriteScript(stick & "Documents/run.sh", "touch " & stick & "ran")
                StartDesk(stick)
                ' Only txt is mapped, so a .sh file falls through to Process.Start(file).
                Desk.Forms.First.SetFilemanagerdefaultapps("txt#Apps/Toucher.exe")
                Desk.Forms.FileManager.Show()
                ' Pointing FilePathLabel at a file and refreshing opens that file, just as
                ' activating its item would.
                Desk.Forms.FileManager.FilePathLabel.Text = "Documents/run.sh"
                Desk.Forms.FileManager.Refreshdata()
                Assert.True(Pump(Function() File.Exists(stick & "ran")))
            End Sub)
    End Sub

    <Fact>
    Sub StartMenuSearchResultOpensItsFile()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' The folder's name is used as the first search term, to show that folder names
                ' are not matched.
                Directory.CreateDirectory(stick & "Documents/Letters")
                File.WriteAllText(stick & "Documents/Letters/notes.txt", "")
                File.SetLastWriteTime(stick & "Documents/Letters/notes.txt", #1/1/2000#)
                AddProgram(stick, "Toucher", "/usr/bin/touch")
                StartDesk(stick)
                Desk.Forms.First.SetFilemanagerdefaultapps("txt#Apps/Toucher.exe")
                Desk.Forms.Startmenu.Show()
                ' Only file names are searched, not the folders that hold them.
                Desk.Forms.Startmenu.TextBox1.Text = "Letters"
                ' Checked at once, with no Pump, so the search is expected to update as soon as
                ' the text changes.
                Assert.Empty(Desk.Forms.Startmenu.ListViewSearch.Items)
                Desk.Forms.Startmenu.TextBox1.Text = "notes"
                Dim result As ListViewItem = Desk.Forms.Startmenu.ListViewSearch.Items.Cast(Of ListViewItem).Single
                Assert.Equal("notes.txt", result.Text)
                ' The result opens through the txt default app, so Toucher updates the timestamp.
                Activate(result)
                Assert.True(Pump(Function() File.GetLastWriteTime(stick & "Documents/Letters/notes.txt").Year > 2000))
            End Sub)
    End Sub

    <Fact>
    Sub DefaultAppsSavesTheTypesLeftAfterARemoveAndShowsTheFileManagerAgain()
        Run(Sub()
                Dim stick As String = InstallStick()
                AddProgram(stick, "Toucher", "/usr/bin/touch")
                StartDesk(stick)
                ' Three entries, so index 1 below is htm.
                Desk.Forms.First.SetFilemanagerdefaultapps("txt#Apps/Toucher.exe!htm#Apps/Toucher.exe!rtf#Apps/Toucher.exe")
                Desk.Forms.FileManager.Show()
                Desk.Forms.FileManager.ButtonDefaultApps.PerformClick()
                Dim window = Desk.Forms.DefaultApplications
                window.AppListBox.Items(1).Selected = True
                window.Button_Remove.PerformClick()
                window.Button_Save.PerformClick()
                ' Save writes the remaining entries in their original order to Settings.txt.
                Assert.Contains("filemanagerdefaultapps=txt#Apps/Toucher.exe!rtf#Apps/Toucher.exe", File.ReadAllLines(stick & "Apps/ThumbDesk-Settings/Settings.txt"))
                ' Save disposes the Default Apps window and brings the file manager back.
                Assert.True(window.IsDisposed)
                Assert.True(Desk.Forms.FileManager.Visible)
            End Sub)
    End Sub

    <Fact>
    Sub ManageAppsSavesTheAppsInTheOrderLeftByUpAndDown()
        Run(Sub()
                Dim stick As String = InstallStick()
                For Each name As String In {"A", "B", "C"}
                    AddProgram(stick, name, "/bin/true")
                Next
                StartDesk(stick)
                ' B's icon file is gone.
                Desk.Forms.First.SetApplications("A#Apps/A.exe#Apps/A.exe!B#Apps/B.exe#Documents/B.png!C#Apps/C.exe#Apps/C.exe")
                Dim window = Desk.Forms.ConfigureApplications
                window.Show()
                ' Order trace: A,B,C; C moved up gives A,C,B; then A moved down gives C,A,B.
                window.AppListBox.Items(2).Selected = True
                window.Button_Up.PerformClick()
                window.AppListBox.Items(0).Selected = True
                window.Button_Down.PerformClick()
                ' A cancelled rename keeps the name.
                Using cancel As Timer = Answer("Cancel")
                    window.Button_Rename.PerformClick()
                End Using
                window.Button_Save.PerformClick()
                ' The saved line keeps the order C,A,B and B's missing icon path.
                Assert.Contains("applications=C#Apps/C.exe#Apps/C.exe!A#Apps/A.exe#Apps/A.exe!B#Apps/B.exe#Documents/B.png", File.ReadAllLines(stick & "Apps/ThumbDesk-Settings/Settings.txt"))
            End Sub)
    End Sub

    <Fact>
    Sub ManageAppsUninstallDeletesTheAppsFolderOrItsExecutableAlone()
        Run(Sub()
                Dim stick As String = InstallStick()
                ' Foo has its own folder, while Bar sits directly in Apps.
                Directory.CreateDirectory(stick & "Apps/Foo")
                File.WriteAllText(stick & "Apps/Foo/Foo.exe", "")
                File.WriteAllText(stick & "Apps/Bar.exe", "")
                ' An executable that can't be deleted, as a locked one on Windows.
                File.WriteAllText(stick & "Apps/Locked.exe", "")
                ' The immutable flag makes deletion fail even for root. The exit code check shows
                ' the file system supports the flag.
                Dim chattr As Process = Process.Start("chattr", "+i " & stick & "Apps/Locked.exe")
                chattr.WaitForExit()
                Assert.Equal(0, chattr.ExitCode)
                StartDesk(stick)
                Desk.Forms.First.SetApplications("Foo#Apps/Foo/Foo.exe#Apps/Foo/Foo.exe!Bar#Apps/Bar.exe#Apps/Bar.exe!Locked#Apps/Locked.exe#Apps/Locked.exe")
                Dim window = Desk.Forms.ConfigureApplications
                window.Show()
                Try
                    ' Answers Yes to each question and OK to the failure, as a user does.
                    Using yes As Timer = Answer("Yes", "OK")
                        For Each app As String In {"Foo", "Bar", "Locked"}
                            ' Index 0 each time: each uninstall is expected to take its entry out
                            ' of the list, even when the delete fails, so the next app moves to
                            ' the top.
                            window.AppListBox.Items(0).Selected = True
                            window.Button_Uninstall.PerformClick()
                        Next
                    End Using
                Finally
                    ' The flag is cleared even if the loop throws, so the file can be removed
                    ' later.
                    Process.Start("chattr", "-i " & stick & "Apps/Locked.exe").WaitForExit()
                End Try
                Assert.Empty(window.AppListBox.Items)
                ' An app in its own folder loses the whole folder, while Bar loses only its
                ' executable.
                Assert.False(Directory.Exists(stick & "Apps/Foo"))
                Assert.False(File.Exists(stick & "Apps/Bar.exe"))
                Assert.True(File.Exists(stick & "Apps/Locked.exe"))
                ' After the dialogs, the Manage Apps window is still expected to be TopMost.
                Assert.True(window.TopMost)
                Assert.True(File.Exists(stick & "Apps/ThumbDesk-Settings/Settings.txt"))
            End Sub)
    End Sub

    <Fact>
    Sub ChosenThemeShowsOnTheTaskbarAtOnce()
        Run(Sub()
                Dim stick As String = InstallStick()
                Dim themes As String = stick & "Apps/ThumbDesk-Settings/Themes/"
                Directory.CreateDirectory(themes & "Dark")
                ' The Dark theme gets every file name that Default has, so no image is missing.
                For Each image As String In Directory.GetFiles(themes & "Default")
                    ' 20×20 images make it easy to tell that Dark's images are the ones shown.
                    Using dark As New Bitmap(20, 20)
                        dark.Save(themes & "Dark/" & Path.GetFileName(image), Imaging.ImageFormat.Png)
                    End Using
                Next
                StartDesk(stick)
                Desk.Forms.ThemeChooser.Show()
                ' Selecting a theme in the list applies and saves it with no further click.
                Desk.Forms.ThemeChooser.ThemeListBox.SelectedItem = "Dark"
                Assert.Equal(20, Desk.Forms.Taskbar.StartButton.Image.Width)
                Assert.Equal(20, Desk.Forms.Taskbar.Panel1.BackgroundImage.Width)
                Assert.Contains("theme=Dark", File.ReadAllLines(stick & "Apps/ThumbDesk-Settings/Settings.txt"))
            End Sub)
    End Sub
End Class
