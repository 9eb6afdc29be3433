' Edits the list of portable applications kept in First.applications, a string of "!"-separated
' entries that each hold a name, a path and an icon key separated by "#". RefreshData turns that
' string into rows of AppListBox at load. The add, remove, move, rename, icon and uninstall
' actions change only the list view and its ImageList, and each one calls CheckEnabled to update
' the buttons. SavePortableApps writes the rows back in the same format through
' First.SetApplications and starts TimerHide, which fades the form out and closes it. The drag and
' maximize handlers share the position fields declared at the top.
Imports System.IO
Public Class ConfigureApplications

    ''' <summary>
    ''' Cursor position relative to the form at mouse down, so dragging keeps the grab point under
    ''' the cursor.
    ''' </summary>
    Dim MouseDownLocation As Point
    ''' <summary>
    ''' Toggled by PictureBox6_Click; while True, the four currentsize fields hold the bounds to
    ''' restore.
    ''' </summary>
    Dim maximized As Boolean
    Dim currentsizetop As Integer
    Dim currentsizeleft As Integer
    Dim currentsizeheight As Integer
    Dim currentsizewidth As Integer
#Region "Form Management"
    Private Sub ConfigureApplications_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Example: working area height 1040 and form height 300 give Top = 1040 - 300 - 10 + 20 =
        ' 750. If the fade-in starts at opacity 0, TimerShow_Tick raises the form 2 pixels on each
        ' of ten ticks, which leaves it 10 pixels above the bottom of the working area.
        Me.Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 10 + 20
        Me.Left = 10

        Me.Icon = My.Resources.thumbdesk
        RefreshData()
    End Sub
    Private Sub FileManager_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseDownLocation.X = e.X
        MouseDownLocation.Y = e.Y
    End Sub
    Private Sub FileManager_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e.X and e.Y are relative to the form, so the form moves by the cursor's offset from
            ' the grab point. Example: grabbed at X 40, now at X 55, so Left grows by 15.
            Me.Left = Me.Left + (e.X - MouseDownLocation.X)
            Me.Top = Me.Top + (e.Y - MouseDownLocation.Y)
        End If
    End Sub
    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Me.WindowState = FormWindowState.Minimized
    End Sub
    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        If Not maximized Then
            'We need to store the values of the form size before maximalisation
            currentsizetop = Me.Top
            currentsizeleft = Me.Left
            currentsizeheight = Me.Height
            currentsizewidth = Me.Width
            ' WorkingArea excludes the taskbar, so the maximized form does not cover it.
            Me.Top = My.Computer.Screen.WorkingArea.Top
            Me.Height = My.Computer.Screen.WorkingArea.Height
            Me.Left = My.Computer.Screen.WorkingArea.Left
            Me.Width = My.Computer.Screen.WorkingArea.Width
            maximized = True
        Else
            'This sets the size back to what it was before maximization
            Me.Top = currentsizetop
            Me.Left = currentsizeleft
            Me.Height = currentsizeheight
            Me.Width = currentsizewidth
            maximized = False
        End If
    End Sub
#End Region

#Region "Applications Management"
    Private Sub RefreshData()
        AppListBox.Items.Clear()
        ' An empty string is skipped, because splitting it would give one empty entry and indexing
        ' field 1 of that entry would throw.
        If First.applications.Length > 0 Then
            ' Parsing expects the format written by SavePortableApps, with at least three "#"
            ' fields per entry. A name or path containing "#" or "!" would split into the wrong
            ' fields.
            Dim ApplicationList() As String = First.applications.Split("!"c)
            Dim app As String
            For Each app In ApplicationList
                Dim ListViewItem1 As New ListViewItem
                ' Field 0 is the display name, field 1 the stored path and field 2 the icon path,
                ' which also serves as the image key.
                ListViewItem1.Text = app.Split("#"c)(0)
                ListViewItem1.SubItems.Add(app.Split("#"c)(1))
                ' An icon file that is gone gives Nothing, and the app is listed with no picture.
                Dim icon As Icon = StartmenuItem.ReturnIcon(app.Split("#"c)(2), 0, False)
                If icon IsNot Nothing Then
                    ImageList1.Images.Add(icon.ToBitmap)
                    ' The image is keyed by its icon path so that ImageKey on the next statement
                    ' can find it. When no icon was found, the key matches no image.
                    ImageList1.Images.SetKeyName(ImageList1.Images.Count - 1, app.Split("#"c)(2))
                End If
                ListViewItem1.ImageKey = app.Split("#"c)(2)
                AppListBox.Items.Add(ListViewItem1)
            Next
        End If

    End Sub
    Private Sub AddPortableApp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Add.Click
        ' TopMost is dropped so the dialog is not hidden behind this window, and restored once
        ' the dialog closes, whether it was cancelled or not.
        Me.TopMost = False
        OpenFileDialogAdd.ShowDialog()
        Me.TopMost = True
    End Sub
    Private Sub OpenFileDialogAdd_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogAdd.FileOk
        Me.TopMost = True
        Dim appname As String = OpenFileDialogAdd.SafeFileName
        ' Drops the last four characters, a four-character extension such as ".exe", so
        ' "Editor.exe" becomes "Editor".
        appname = appname.Remove(appname.Length - 4, 4)
        ' The relative path is used both as the row's path and as its icon key, so a new entry
        ' starts with the executable's own icon.
        Dim apppath As String = Taskbar.RelativePath(OpenFileDialogAdd.FileName)
        Dim ListViewItem1 As New ListViewItem
        ListViewItem1.Text = appname
        ListViewItem1.SubItems.Add(apppath)
        ImageList1.Images.Add(StartmenuItem.ReturnIcon(apppath, 0, False).ToBitmap)
        ImageList1.Images.SetKeyName(ImageList1.Images.Count - 1, apppath)
        ListViewItem1.ImageKey = apppath
        AppListBox.Items.Add(ListViewItem1)
        ' Rechecked because adding a row can enable Down for the item that used to be last.
        CheckEnabled()


    End Sub
    Private Sub RemovePortableApp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Remove.Click
        ' Relies on CheckEnabled having disabled this button when nothing is selected, so
        ' SelectedItems(0) exists.
        AppListBox.Items.Remove(AppListBox.SelectedItems(0))
        CheckEnabled()
    End Sub

    Private Sub MoveUpPortableApp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Up.Click
        ' The index is read before removal. Reinserting at index - 1 swaps the item with the one
        ' above it, for example 3 becomes 2. Up is enabled only for an index above 0, so the
        ' target is never negative.
        Dim index As Integer = AppListBox.SelectedItems(0).Index
        Dim SelectedListViewItem As ListViewItem = AppListBox.SelectedItems(0)
        AppListBox.Items.Remove(AppListBox.SelectedItems(0))
        AppListBox.Items.Insert(index - 1, SelectedListViewItem)
        CheckEnabled()
    End Sub
    Private Sub MoveDownPortableApp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Down.Click
        ' After the removal the list is one shorter. Down is enabled only below the last index, so
        ' index + 1 is at most the new count: with 5 items and index 3, the item goes in at 4, the
        ' end.
        Dim index As Integer = AppListBox.SelectedItems(0).Index
        Dim SelectedListViewItem As ListViewItem = AppListBox.SelectedItems(0)
        AppListBox.Items.Remove(AppListBox.SelectedItems(0))
        AppListBox.Items.Insert(index + 1, SelectedListViewItem)
        CheckEnabled()
    End Sub
    Private Sub RenamePortableApp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Rename.Click
        Me.TopMost = False
        ' Cancelling the box returns an empty string, which leaves the name as it is.
        Dim newname As String = InputBox("Choose a new name for this portable app")
        Me.TopMost = True
        If newname = "" Then Exit Sub
        ' The item is reinserted at the same index, so the order is kept while the new text is
        ' applied.
        Dim index As Integer = AppListBox.SelectedItems(0).Index
        Dim SelectedListViewItem As ListViewItem = AppListBox.SelectedItems(0)
        AppListBox.Items.Remove(AppListBox.SelectedItems(0))
        SelectedListViewItem.Text = newname
        AppListBox.Items.Insert(index, SelectedListViewItem)

    End Sub

    Private Sub ChangeIcon(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Icon.Click
        Me.TopMost = False
        OpenFileDialogIcon.ShowDialog()
        Me.TopMost = True

    End Sub
    Private Sub OpenFileDialogIcon_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogIcon.FileOk
        Me.TopMost = True
        ' The chosen file's relative path becomes the new image key and, on save, the entry's
        ' third field.
        Dim icon As Image = StartmenuItem.ReturnIcon(Taskbar.RelativePath(OpenFileDialogIcon.FileName), 0, False).ToBitmap
        Dim index As Integer = AppListBox.SelectedItems(0).Index
        Dim SelectedListViewItem As ListViewItem = AppListBox.SelectedItems(0)
        AppListBox.Items.Remove(SelectedListViewItem)

        ' The image must be in the ImageList under this key before ImageKey refers to it.
        ImageList1.Images.Add(icon)
        ImageList1.Images.SetKeyName(ImageList1.Images.Count - 1, Taskbar.RelativePath(OpenFileDialogIcon.FileName))
        SelectedListViewItem.ImageKey = Taskbar.RelativePath(OpenFileDialogIcon.FileName)
        AppListBox.Items.Insert(index, SelectedListViewItem)
    End Sub
    Private Sub AppListBox_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles AppListBox.SelectedIndexChanged
        CheckEnabled()

    End Sub
    Private Sub SavePortableApps(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save.Click
        Dim appstring As String = ""
        For Each lvi As ListViewItem In AppListBox.Items
            ' Each row becomes name#path#iconkey!, for example
            ' "Editor#Apps\Editor\ed.exe#Apps\Editor\ed.exe!".
            appstring = appstring & lvi.Text & "#" & lvi.SubItems(1).Text & "#" & lvi.ImageKey & "!"
        Next
        ' Strips the trailing "!" so the string splits back into exactly the saved entries. An
        ' empty list stays "", which RefreshData skips.
        If appstring.Length > 0 Then appstring = appstring.Remove(appstring.Length - 1)
        First.SetApplications(appstring)
        ' The form is not closed here. TimerHide_Tick closes it once the fade-out ends.
        TimerHide.Enabled = True

    End Sub
    Private Sub UninstallPortableApp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Uninstall.Click
        Me.TopMost = False
        ' Only Yes goes on. No and Cancel both leave the list and the files as they were.
        If MsgBox("Are you sure you want to uninstall this portable app?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
            Dim item As String = AppListBox.SelectedItems(0).SubItems(1).Text
            AppListBox.Items.Remove(AppListBox.SelectedItems(0))
            ' Keeps the path up to and including its last separator: "Apps\Editor\ed.exe" gives
            ' "Apps\Editor\".
            Dim dirpath As String = item.Remove(item.LastIndexOf(Path.DirectorySeparatorChar) + 1)
            ' When the folder, with its separators removed, is just "apps", the executable sits
            ' directly in the shared apps folder. In that case only the file is offered for
            ' deletion, never the whole folder.
            If Not dirpath.Replace(Path.DirectorySeparatorChar, "").ToLower = "apps" Then
                If MsgBox("Do you want to delete the directory '" & dirpath & "'?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                    Try
                        ' Deletes the folder and everything under it. A failure is shown to the
                        ' user rather than thrown.
                        Directory.Delete(dirpath, True)
                    Catch ex As Exception
                        MsgBox("The directory could not be deleted: " & ex.Message)
                    End Try

                End If
            Else
                If MsgBox("Do you want to delete the executable '" & item & "'?", MsgBoxStyle.YesNoCancel) = MsgBoxResult.Yes Then
                    Try
                        File.Delete(item)
                    Catch ex As Exception
                        MsgBox("The executable could not be deleted: " & ex.Message)
                    End Try
                End If

            End If
        End If
        Me.TopMost = True
        CheckEnabled()
    End Sub
    Private Sub CheckEnabled()
        ' Every selection button needs a selected item. Up also needs an item above the selection,
        ' and Down needs an item below it.
        Dim isone As Boolean = AppListBox.SelectedItems.Count > 0
        Button_Uninstall.Enabled = isone
        Button_Remove.Enabled = isone
        Button_Rename.Enabled = isone
        Button_Icon.Enabled = isone
        If isone Then
            Button_Up.Enabled = AppListBox.SelectedItems(0).Index > 0
            Button_Down.Enabled = AppListBox.SelectedItems(0).Index < AppListBox.Items.Count - 1
        Else
            Button_Up.Enabled = False
            Button_Down.Enabled = False
        End If
    End Sub
#End Region

    Private Sub LabelWindowStateClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelWindowStateClose.Click
        ' Closing through this label always saves and then fades out through the same path as the
        ' Save button.
        Button_Save.PerformClick()
    End Sub
    Private Sub TimerShow_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShow.Tick
        ' Each tick raises opacity by 0.1 and the form by 2 pixels, until the form is fully
        ' opaque.
        If Me.Opacity >= 1 Then
            TimerShow.Enabled = False
        Else
            Me.Opacity += 0.1
            Me.Top = Me.Top - 2

        End If

    End Sub
    Private Sub TimerHide_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHide.Tick
        ' Opacity falls by 0.1 per tick, about ten ticks from fully opaque, and the form closes
        ' when it reaches 0.
        If Me.Opacity <= 0 Then
            TimerHide.Enabled = False
            Me.Close()
        Else
            Me.Opacity -= 0.1

        End If
    End Sub
End Class
