''' <summary>
''' Tests for the installer wizard and its install step. Form1 leads on to License, then Loc, whose
''' chosen entry sets ProgressInstall.InstallLocation; ThankYou then ends the wizard. The checks
''' cover the files and folders written, the width Panel4 reaches against Panel3, how a drive entry
''' in the list becomes a drive root, and whether Finish starts the installed program. Running finds
''' a started program by looking at each process's command line under /proc.
''' </summary>
Public Class InstallerTests
    <Fact>
    Sub InstallIntoACustomFolderWritesTheStick()
        Run(Sub()
                ' An underscore in the folder's path stays as it is.
                Dim folder As String = Path.GetTempPath & "custom_" & Guid.NewGuid.ToString("N")
                Directory.CreateDirectory(folder)
                Installer.Forms.Form1.Show()
                Assert.True(Pump(Function() Installer.Forms.License.Visible))
                Installer.Forms.License.Button1.PerformClick()
                Dim location = Installer.Forms.Loc
                Assert.True(Pump(Function() location.Visible))
                ' Next stays disabled until a location is chosen.
                Assert.False(location.Button1.Enabled)
                location.ComboBox1.Items.Add(folder)
                ' Selects the entry just added, which is always the last.
                location.ComboBox1.SelectedIndex = location.ComboBox1.Items.Count - 1
                location.Button1.PerformClick()
                ' A plain folder entry is used as the install location exactly as listed.
                Assert.Equal(folder, Installer.Forms.ProgressInstall.InstallLocation)
                Assert.True(Pump(Function() Installer.Forms.ThankYou.Visible))
                ' Once the install finishes, Panel4 is expected to fill Panel3's whole width.
                Assert.Equal(Installer.Forms.Form1.Panel3.Width, Installer.Forms.Form1.Panel4.Width)
                ' A sample across the stick's root, the settings folder, the file-type images and
                ' the theme, including names that contain spaces.
                For Each written As String In {"ThumbDesk.exe", "Autorun.inf", "Apps/ThumbDesk-Settings/e.txt", "Apps/ThumbDesk-Settings/e999.txt",
                                               "Apps/ThumbDesk-Settings/Filetype-Images/Default/folder.png", "Apps/ThumbDesk-Settings/Filetype-Images/Default/txt.png",
                                               "Apps/ThumbDesk-Settings/Themes/Default/Start-mouseover.png", "Apps/ThumbDesk-Settings/Themes/Default/Taskbar-Item - click.png"}
                    Assert.True(File.Exists(folder & "/" & written), written)
                Next
                Assert.True(Directory.Exists(folder & "/Documents"))
            End Sub)
    End Sub

    <Fact>
    Sub FinishLaunchesTheInstalledThumbDeskOnlyWhenTicked()
        For Each ticked As Boolean In {True, False}
            Run(Sub()
                    Dim window = Installer.Forms.Form1
                    window.Show()
                    ' Form1 is shown first so the test can check that Finish disposes it.
                    Dim stick As String = InstallStick()
                    Installer.Forms.ThankYou.CheckBox1.Checked = ticked
                    Installer.Forms.ThankYou.Button1.PerformClick()
                    Assert.True(window.IsDisposed)
                    Dim launched As Process = Nothing
                    ' When ticked, the launch may take up to 10 s to appear. When unticked, a
                    ' 1-second wait that finds nothing shows that no launch happened.
                    Assert.Equal(ticked, Pump(Function() Running(stick & "ThumbDesk.exe", launched), If(ticked, 10, 1)))
                    If ticked Then launched.Kill()
                End Sub)
        Next
    End Sub

    ''' <summary>Finds a process started with file (a managed .exe runs under mono) on its command line.</summary>
    Private Function Running(ByVal file As String, ByRef found As Process) As Boolean
        ' Processes that end while their cmdline is being read throw IOException and are skipped.
        ' The last match found is the one returned.
        For Each p As Process In Process.GetProcesses()
            Try
                If IO.File.ReadAllText("/proc/" & p.Id & "/cmdline").Replace("\", "").Contains(file) Then found = p
            Catch ex As IOException
            End Try
        Next
        Return found IsNot Nothing
    End Function

    <Fact>
    Sub DriveEntryInstallsAtTheDriveRoot()
        Run(Sub()
                Dim location = Installer.Forms.Loc
                location.Show()
                ' A drive entry in the list carries a label after the root, such as "E:\ (STICK)".
                location.ComboBox1.Items.Add("E:\ (STICK)")
                location.ComboBox1.SelectedIndex = location.ComboBox1.Items.Count - 1
                location.Button1.PerformClick()
                ' Timer1 is stopped right after the click so the progress form's state can be
                ' checked before it moves on.
                Installer.Forms.ProgressInstall.Timer1.Enabled = False
                ' The label after the root is dropped, leaving "E:\".
                Assert.Equal("E:\", Installer.Forms.ProgressInstall.InstallLocation)
                ' Here Panel4 starts at 60% of Panel3. A 500 px Panel3 gives 300; CInt rounds
                ' halves to even.
                Assert.Equal(CInt(Installer.Forms.Form1.Panel3.Width * 0.6), Installer.Forms.Form1.Panel4.Width)
            End Sub)
    End Sub
End Class
