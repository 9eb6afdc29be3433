Imports System.IO
Public Class FileManager

    Private Sub FileManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Placed like DefaultApplications, 10 px from the left and bottom edges of the working area.
        Top = My.Computer.Screen.WorkingArea.Height - Me.Height - 10
        Left = 10
        Icon = My.Resources.thumbdesk
        Refreshdata()
    End Sub

    ''' <summary>
    ''' FilePathLabel holds the shown path relative to the stick ("" is its root). A folder has its
    ''' folders and files listed; a file is opened and its folder listed.
    ''' </summary>
    Public Sub Refreshdata()
        If File.Exists(First.USBDrivePath & FilePathLabel.Text) Then
            OpenFile(First.USBDrivePath & FilePathLabel.Text)
            FilePathLabel.Text = ParentPath(FilePathLabel.Text)
        End If
        FileListView.Items.Clear()
        For Each folder As String In Directory.GetDirectories(First.USBDrivePath & FilePathLabel.Text)
            AddEntry(folder, "folder")
        Next
        For Each file As String In Directory.GetFiles(First.USBDrivePath & FilePathLabel.Text)
            AddEntry(file, Path.GetExtension(file).TrimStart("."c).ToLower)
        Next
    End Sub

    ''' <summary>
    ''' Lists an entry with the file-type image that the installer writes, document.png where
    ''' there is none for its type. Its Tag is its path relative to the stick.
    ''' </summary>
    Private Sub AddEntry(ByVal entry As String, ByVal imagename As String)
        Dim images As String = First.USBDrivePath & "Apps\ThumbDesk-Settings\Filetype-Images\Default\"
        If Not File.Exists(images & imagename & ".png") Then imagename = "document"
        If Not ImageList1.Images.ContainsKey(imagename) Then
            ImageList1.Images.Add(imagename, Image.FromStream(New MemoryStream(File.ReadAllBytes(images & imagename & ".png"))))
        End If
        Dim item As New ListViewItem(Path.GetFileName(entry), imagename)
        item.Tag = Taskbar.RelativePath(entry)
        FileListView.Items.Add(item)
    End Sub

    ''' <summary>
    ''' Opens the file with the program that First.filemanagerdefaultapps names for its extension
    ''' ("ext#path"), or else as the system opens it.
    ''' </summary>
    Private Sub OpenFile(ByVal file As String)
        Dim ext As String = Path.GetExtension(file).TrimStart("."c)
        For Each entry As String In First.filemanagerdefaultapps.Split("!"c)
            If entry.StartsWith(ext & "#", StringComparison.OrdinalIgnoreCase) Then
                Process.Start(entry.Substring(ext.Length + 1), """" & file & """")
                Exit Sub
            End If
        Next
        Process.Start(file)
    End Sub

    Private Function ParentPath(ByVal relative As String) As String
        Dim separator As Integer = relative.LastIndexOfAny({"\"c, "/"c})
        Return If(separator < 0, "", relative.Remove(separator))
    End Function

    Private Sub FileListView_ItemActivate(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileListView.ItemActivate
        FilePathLabel.Text = FileListView.SelectedItems(0).Tag
        Refreshdata()
    End Sub

    Private Sub ButtonUp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonUp.Click
        FilePathLabel.Text = ParentPath(FilePathLabel.Text)
        Refreshdata()
    End Sub

    Private Sub ButtonDefaultApps_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ButtonDefaultApps.Click
        DefaultApplications.Show()
    End Sub

    Private Sub LabelWindowStateClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles LabelWindowStateClose.Click
        Close()
    End Sub
End Class
