''' <summary>
''' Builds, shows and hides the start menu form. On load it scans the Apps folder for .exe files
''' that are not yet in First's "!"-separated scanned list, adds them to the application list and
''' the file-type handler list, and drops entries whose files are gone. It saves all three lists
''' back through First and adds one StartmenuItem per remaining application to ApplicationsPanel.
''' ShowMeTimer fades the form in, and only then does deactivateallowed let a Deactivate start
''' HideMeTimer, which fades it out and closes it. The search box lists files under the Documents
''' folder of First.USBDrivePath whose names contain the typed text.
''' </summary>
Public Class Startmenu
    ''' <summary>
    ''' Cleared on each activation and set to True only when the fade-in finishes, so losing focus
    ''' during the fade-in never starts the hide animation.
    ''' </summary>
    Public deactivateallowed As Boolean
    Private Sub Startmenu_Activated(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Activated
        deactivateallowed = False
    End Sub
    Private Sub Startmenu_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' The form starts fully transparent, and ShowMeTimer raises the opacity in steps of 0.1.
        Me.Opacity = 0
        ShowMeTimer.Enabled = True

        ApplicationsPanel.Parent = StartMenuBackgroundImage
        Panel1.Parent = StartMenuBackgroundImage
        StartMenuBackgroundImage.Image = First.Menuimg
        Me.Left = My.Computer.Screen.WorkingArea.Left
        ' Puts the bottom edge 22 pixels below the working area, and each fade-in tick moves the
        ' form up 2 pixels until the opacity reaches 1.
        Me.Top = ((My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height) - Me.Height) + 2 + 20


       
        StartmenuItem_FileManager.TopLevel = False
        ApplicationsPanel.Controls.Add(StartmenuItem_FileManager)
        StartmenuItem_FileManager.Show()


        Dim data As String = First.applications
        Dim extdata As String = First.filemanagerdefaultapps
        Dim scanned As String = First.scanned
        ' Paths already in scanned are skipped, so each entry under Apps is processed once. A
        ' folder, once recorded, is not searched again for new .exe files.
        Dim scanneddata As String() = scanned.Split("!")
        ' Takes both the files and the subfolders directly under the relative folder "Apps".
        For Each path As String In IO.Directory.EnumerateFiles("Apps").Union(IO.Directory.EnumerateDirectories("Apps")).ToArray
            Dim scannedbefore As Boolean = False
            For Each item In scanneddata
                If path = item Then
                    scannedbefore = True
                End If
            Next
            If scannedbefore = False Then
                ' A separator is added only between entries, so the list never starts with "!".
                If scanned.Length > 0 Then
                    scanned += "!"
                End If

                scanned += path
                Dim appname As String = ""
                Dim apppath As String = ""

                If (IO.File.GetAttributes(path) And IO.FileAttributes.Directory) <> IO.FileAttributes.Directory Then
                    If path.EndsWith(".exe") Then
                        If data.Length > 0 Then
                            data += "!"

                        End If
                        ' The name is the file name without its extension, so "Apps\VLC.exe" gives
                        ' "VLC".
                        appname = path.Substring(path.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
                        appname = appname.Remove(appname.LastIndexOf("."))
                        apppath = path
                        AddAppToData(data, extdata, appname, apppath)
                    End If
                Else
                    ' Only files directly inside the subfolder are checked. For example,
                    ' "Apps\VLC\VLC.exe" loses "Apps\VLC\" and then ".exe", which gives "VLC".
                    For Each subfile In IO.Directory.EnumerateFiles(path)
                        If subfile.EndsWith(".exe") Then
                            If data.Length > 0 Then
                                data += "!"
                            End If
                            appname = subfile.Replace(path + IO.Path.DirectorySeparatorChar, "")
                            appname = appname.Remove(appname.LastIndexOf("."))
                            apppath = subfile
                            AddAppToData(data, extdata, appname, apppath)
                        End If
                    Next

                End If

            End If
        Next

        ' Paths that no longer exist are removed from scanned, so an app put back at the same path
        ' is picked up again on a later load.
        For Each item As String In scanned.Split("!")
            If IO.Directory.Exists(item) = False And IO.File.Exists(item) = False Then
                If scanned.Length > 0 Then
                    scanned = String.Join("!", scanned.Split("!").Where(Function(other) other <> item))
                End If
            End If
        Next
        First.SetScanned(scanned)

        If extdata.Length > 0 Then
            For Each item In extdata.Split("!")
                ' Each handler entry has the form "ext#path". The three Replace calls remove the
                ' entry whether it sits in the middle or at the end, at the start, or alone.
                If IO.File.Exists(item.Split("#")(1)) = False Then
                    extdata = extdata.Replace("!" + item, "").Replace(item + "!", "").Replace(item, "")
                End If
            Next
        End If
        First.SetFilemanagerdefaultapps(extdata)

        If data.Length > 0 Then


            ' Each application entry has the form "name#path#path", and field 1 is the executable
            ' that is checked.
            For Each item In data.Split("!")


                If IO.File.Exists(item.Split("#")(1)) Then
                    Dim Startmenuitem_application As New StartmenuItem
                    Startmenuitem_application.TopLevel = False
                    ApplicationsPanel.Controls.Add(Startmenuitem_application)
                    ' The item receives the whole entry string through Tag.
                    Startmenuitem_application.Tag = item
                    Startmenuitem_application.Show()
                Else
                    data = data.Replace("!" + item, "").Replace(item + "!", "").Replace(item, "")
                End If

            Next

        End If
        First.SetApplications(data)
        If data.Length = 0 Then
            StartmenuItem_Welcome.TopLevel = False
            ApplicationsPanel.Controls.Add(StartmenuItem_Welcome)
            StartmenuItem_Welcome.Show()
        End If


        StartmenuItem_DownloadApps.TopLevel = False
        ApplicationsPanel.Controls.Add(StartmenuItem_DownloadApps)
        StartmenuItem_DownloadApps.Show()
        StartmenuItem_Apps.TopLevel = False
        ApplicationsPanel.Controls.Add(StartmenuItem_Apps)
        StartmenuItem_Apps.Show()
        StartmenuItem_Themes.TopLevel = False
        ApplicationsPanel.Controls.Add(StartmenuItem_Themes)
        StartmenuItem_Themes.Show()

        ' The = on the right compares the two heights, so the scroll bar is visible only when the
        ' panel's display height equals its own height.
        VScrollBar1.Visible = ApplicationsPanel.DisplayRectangle.Height = ApplicationsPanel.Height
    End Sub
    ''' <summary>
    ''' Appends "name#path#path" to data through ByRef, and the caller must already have added any
    ''' "!". For the listed names it also appends handler entries to extdata, so FoxitReaderPortable
    ''' at p adds "pdf#p", and VLC adds five entries, one for each media extension.
    ''' </summary>
    Private Sub AddAppToData(ByRef data As String, ByRef extdata As String, ByVal appname As String, ByVal apppath As String)
        data = data + appname + "#" + apppath + "#" + apppath
        If appname = "opera" Or appname = "FirefoxPortable" Or appname = "GoogleChromePortable" Or appname = "OperaPortable" Or appname = "VLC" Or appname = "OpenOfficePortable" Or appname = "LibreOfficePortable" Or appname = "FoxitReaderPortable" Then
            If extdata.Length > 0 Then
                extdata += "!"
            End If
            If appname = "opera" Or appname = "FirefoxPortable" Or appname = "GoogleChromePortable" Or appname = "OperaPortable" Then
                extdata += "htm#" + apppath
            ElseIf appname = "VLC" Then
                extdata += "mp3#" + apppath + "!mp4#" + apppath + "!mkv#" + apppath + "!mov#" + apppath + "!wmv#" + apppath
            ElseIf appname = "OpenOfficePortable" Or appname = "LibreOfficePortable" Then
                extdata += "odt#" + apppath + "!ods#" + apppath + "!odp#" + apppath + "!doc#" + apppath + "!docx#" + apppath + "!xls#" + apppath + "!xlsx#" + apppath + "!ppt#" + apppath + "!pptx#" + apppath + "!pps#" + apppath + "!ppsx#" + apppath
            ElseIf appname = "FoxitReaderPortable" Then
                extdata += "pdf#" + apppath
            End If
        End If

    End Sub

    ''' <summary>
    ''' Hiding starts only after the fade-in has completed.
    ''' </summary>
    Private Sub Startmenu_Deactivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Deactivate
        If deactivateallowed = True Then
            HideMeTimer.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Clearing the box clicks Button3, which hides the results. The search still runs, and because
    ''' Contains("") is true, every file is added to the hidden list.
    ''' </summary>
    Private Sub TextBox1_TextChanged(sender As Object, e As EventArgs) Handles TextBox1.TextChanged
        ListViewSearch.Items.Clear()
        If TextBox1.Text = "" Then
            Button3.PerformClick()
        Else
            Button3.Show()
            ListViewSearch.Show()
        End If

        ListViewSearch.Items.Clear()
        ' Walks the whole Documents tree again on every keystroke. The match is an ordinal,
        ' case-sensitive Contains on the file name only, and the second column holds the path with
        ' USBDrivePath removed.
        Dim strFiles As List(Of String) = Startmenu.FileHelper.GetFilesRecursive(First.USBDrivePath + "Documents")

        For Each item In strFiles

            If item.Substring(item.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1).Contains(TextBox1.Text) Then
                Dim lvi As New ListViewItem
                lvi.Text = item.Substring(item.LastIndexOf(IO.Path.DirectorySeparatorChar) + 1)
                lvi.SubItems.Add(item.Replace(First.USBDrivePath, ""))
                ListViewSearch.Items.Add(lvi)
            End If
        Next
    End Sub
    Public Class FileHelper

        ''' <summary>
        ''' Walks the tree depth-first with an explicit stack instead of recursion. If a folder
        ''' throws, for example because access is denied, its remaining contents are skipped
        ''' silently and the files gathered so far are kept.
        ''' </summary>
        Public Shared Function GetFilesRecursive(ByVal initial As String) As List(Of String)
            ' This list stores the results.
            Dim result As New List(Of String)

            ' This stack stores the directories to process.
            Dim stack As New Stack(Of String)

            ' Add the initial directory
            stack.Push(initial)

            ' Continue processing for each stacked directory
            Do While (stack.Count > 0)
                ' Get top directory string
                Dim dir As String = stack.Pop
                Try
                    ' Add all immediate file paths
                    result.AddRange(IO.Directory.GetFiles(dir, "*.*"))

                    ' Loop through all subdirectories and add them to the stack.
                    Dim directoryName As String
                    For Each directoryName In IO.Directory.GetDirectories(dir)
                        stack.Push(directoryName)
                    Next

                Catch ex As Exception
                End Try
            Loop

            ' Return the list
            Return result
        End Function

    End Class

    Private Sub Button3_Click(sender As Object, e As EventArgs) Handles Button3.Click
        ListViewSearch.Hide()
        Button3.Hide()
        TextBox1.Text = ""
    End Sub

    Private Sub ListViewSearch_ItemActivate(sender As Object, e As EventArgs) Handles ListViewSearch.ItemActivate
        FileManager.Show()
        FileManager.Hide()
        ' Subitem 1 is the path relative to USBDrivePath. It is placed in FileManager's path label
        ' before Refreshdata is called on the default instance.
        FileManager.FilePathLabel.Text = ListViewSearch.SelectedItems(0).SubItems.Item(1).Text
        FileManager.Refreshdata()
        FileManager.Close()
    End Sub


    ''' <summary>
    ''' Once the opacity reaches 1, the timer stops, the form becomes topmost, the search box takes
    ''' focus, and hiding on deactivate is allowed.
    ''' </summary>
    Private Sub ShowMeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles ShowMeTimer.Tick
        If (Opacity = 1) Then
            ShowMeTimer.Enabled = False
            TopMost = True
            TextBox1.Focus()
            deactivateallowed = True
        Else
            Opacity += 0.1
            Me.Top -= 2
        End If
    End Sub

    Private Sub HideMeTimer_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles HideMeTimer.Tick
        Taskbar.StartButton.Image = First.Startmou
        ' Stops a fade-in that is still running so the two timers don't change the opacity in
        ' opposite directions.
        If (ShowMeTimer.Enabled = True) Then
            ShowMeTimer.Enabled = False
        End If
        If Opacity = 0 Then
            HideMeTimer.Enabled = False
            Taskbar.startcolor = 0

            Taskbar.StartButton.Image = First.Startimg
            Opacity = 0.0
            ' Restores the starting position and the start button image before closing, so the
            ' next load starts from the same place.
            Me.Top = ((My.Computer.Screen.WorkingArea.Top + My.Computer.Screen.WorkingArea.Height) - Me.Height) + 2 + 20
            Me.Close()
        Else
            Opacity -= 0.1
        End If
    End Sub
End Class
