''' <summary>
''' Lets the user edit a list of file extensions and the program used for each, kept as one string
''' on First. On load, RefreshData splits that string into rows of AppListBox. Add asks for an
''' extension and then shows the file dialog, whose FileOk handler appends the new row. Save joins
''' the rows back into a string, passes it to First.SetFilemanagerdefaultapps and reopens
''' FileManager. The newextension field carries the typed extension from the input box to the FileOk
''' handler, so a row can only be added through that order of steps.
''' </summary>
Public Class DefaultApplications
    ''' <summary>
    ''' Cursor position inside the form at mouse-down, used by the move handler to drag the
    ''' borderless window.
    ''' </summary>
    Dim MouseDownLocation As New Point  'For moving the dialog
    Dim maximized As Boolean    'Is the window maximized? 
    'Below: Variables to store the position of the window before maximizing
    Dim currentsizetop As Integer
    Dim currentsizeleft As Integer
    Dim currentsizeheight As Integer
    Dim currentsizewidth As Integer
    Dim newextension As String

    Private Sub DefaultApplications_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Places the window 10 pixels above the bottom of the screen's working area and 10 pixels
        ' from its left edge.
        Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 10
        Left = 10
        Icon = My.Resources.thumbdesk
        RefreshData()
    End Sub

    Private Sub FileManager_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        MouseDownLocation.X = e.X
        MouseDownLocation.Y = e.Y
    End Sub

    Private Sub FileManager_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        If e.Button = Windows.Forms.MouseButtons.Left Then
            ' e.X is relative to the form, so adding the change since mouse-down keeps the grabbed
            ' point under the cursor. For example, pressing at X=50 and moving to X=60 shifts the
            ' form 10 pixels right.
            Me.Left = Me.Left + (e.X - MouseDownLocation.X)
            Me.Top = Me.Top + (e.Y - MouseDownLocation.Y)
        End If
    End Sub

    Private Sub PictureBox7_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        WindowState = FormWindowState.Minimized
    End Sub

    Private Sub PictureBox6_Click(ByVal sender As System.Object, ByVal e As System.EventArgs)
        'Make the form maximized/resized.
        If maximized = False Then
            ' The current bounds are saved here so the next click can restore them exactly.
            currentsizetop = Me.Top
            currentsizeleft = Me.Left
            currentsizeheight = Me.Height
            currentsizewidth = Me.Width
            Me.Top = My.Computer.Screen.WorkingArea.Top
            Me.Height = My.Computer.Screen.WorkingArea.Height
            Me.Left = My.Computer.Screen.WorkingArea.Left
            Me.Width = My.Computer.Screen.WorkingArea.Width
            maximized = True
        Else
            Me.Top = currentsizetop
            Me.Left = currentsizeleft
            Me.Height = currentsizeheight
            Me.Width = currentsizewidth
            maximized = False
        End If
    End Sub

    Private Sub RefreshData()
        AppListBox.Items.Clear()
        ' The setting holds entries separated by "!", each written as extension#path. For example,
        ' "rtf#a.exe!htm#b.exe" gives two rows. The length check keeps an empty setting from
        ' producing an entry with no "#" part.
        If First.filemanagerdefaultapps.Length > 0 Then
            For Each i As String In First.filemanagerdefaultapps.Split("!")
                Dim item As New ListViewItem
                item.Text = i.Split("#")(0)
                item.SubItems.Add(i.Split("#")(1))
                ImageList1.Images.Add(StartmenuItem.ReturnIcon(i.Split("#")(1), 0, True).ToBitmap)
                ' The image is keyed by the program path so that ImageKey finds it. Two rows with
                ' the same program share that key name.
                ImageList1.Images.SetKeyName(ImageList1.Images.Count - 1, i.Split("#")(1))
                item.ImageKey = i.Split("#")(1)
                AppListBox.Items.Add(item)
            Next
        End If
    End Sub

    Private Sub AddDefaultApp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Add.Click
        ' TopMost is lowered so the input box and file dialog can appear above this window, and
        ' raised again once they close. With no extension given, no program is asked for.
        TopMost = False
        newextension = InputBox("Choose the extension of the document type you would like to set the default app for ('htm' for webpages, 'rtf' for text files, etc.)")
        If newextension <> "" Then OpenFileDialogAdd.ShowDialog()
        TopMost = True
    End Sub
    Private Sub OpenFileDialogAdd_FileOk(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles OpenFileDialogAdd.FileOk
        TopMost = True
        ' The path returned by Taskbar.RelativePath is used both as the saved value and as the
        ' icon key.
        Dim apppath As String = Taskbar.RelativePath(OpenFileDialogAdd.FileName)
        Dim NewItem As New ListViewItem
        NewItem.Text = newextension
        NewItem.SubItems.Add(apppath)
        ImageList1.Images.Add(StartmenuItem.ReturnIcon(apppath, 0, True).ToBitmap)
        ImageList1.Images.SetKeyName(ImageList1.Images.Count - 1, apppath)
        NewItem.ImageKey = apppath
        AppListBox.Items.Add(NewItem)
        CheckEnabled()
    End Sub
    Private Sub RemoveDefaultApp(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Remove.Click
        ' Only the first selected row is removed. CheckEnabled leaves this button enabled only
        ' while a row is selected.
        AppListBox.Items.Remove(AppListBox.SelectedItems(0))
        CheckEnabled()
    End Sub

    Private Sub AppListBox_SelectedIndexChanged(ByVal sender As Object, ByVal e As EventArgs) Handles AppListBox.SelectedIndexChanged
        CheckEnabled()
    End Sub

    Private Sub SaveDefaultApps(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Save.Click
        Dim newdefaultapps As String = ""
        For Each item As ListViewItem In AppListBox.Items
            newdefaultapps += item.Text & "#" & item.SubItems(1).Text & "!"
        Next
        ' Each row added "ext#path!", so the trailing "!" is dropped to match the format
        ' RefreshData splits. An empty list saves an empty string.
        If newdefaultapps.Length > 0 Then
            newdefaultapps = newdefaultapps.Remove(newdefaultapps.Length - 1)
        End If
        First.SetFilemanagerdefaultapps(newdefaultapps)
        FileManager.Close()
        FileManager.Show()
        Close()
    End Sub

    Private Sub CheckEnabled()
        Button_Remove.Enabled = (AppListBox.SelectedItems.Count > 0)
    End Sub

    Private Sub LabelWindowStateClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelWindowStateClose.Click
        ' Closing through this label runs the save path, so the list is always stored and
        ' FileManager reopened on close.
        Button_Save.PerformClick()

    End Sub

End Class
