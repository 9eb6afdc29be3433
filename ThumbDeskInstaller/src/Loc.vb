''' <summary>
''' Lets the user choose an install target from removable drives or a browsed folder, then passes it
''' to ProgressInstall and shows that form inside Form1. Load fills the list, selection changes
''' enable or disable Button1, and the click strips any drive label before passing the path on.
''' </summary>
Public Class Loc

    Private Sub Button1_Click(sender As System.Object, e As System.EventArgs) Handles Button1.Click
        ' Drive entries look like "E:\ (Label)", so characters 3–4 are " (" and only "E:\" is
        ' kept.
        If CStr(ComboBox1.SelectedItem).Length >= 5 AndAlso ComboBox1.SelectedItem.Substring(3, 2) = " (" Then
            ProgressInstall.InstallLocation = ComboBox1.SelectedItem.Substring(0, 3)
        Else
            ProgressInstall.InstallLocation = ComboBox1.SelectedItem
        End If

        ' Sets Panel4 to 60% of Panel3's width, for example 500 gives 300.
        Form1.Panel4.Width = Form1.Panel3.Width / 100 * 60
        ' A form must stop being top-level before it can be added as a child control.
        ProgressInstall.TopLevel = False
        Form1.Panel1.Controls.Add(ProgressInstall)
        ProgressInstall.Show()
        ProgressInstall.BringToFront()

        Me.Close()
    End Sub

    Private Sub Loc_Load(sender As Object, e As System.EventArgs) Handles MyBase.Load
        For Each d As IO.DriveInfo In My.Computer.FileSystem.Drives
            If d.DriveType = IO.DriveType.Removable Then
                Try
                    ComboBox1.Items.Add(d.RootDirectory.FullName & " (" & d.VolumeLabel & ")")
                Catch ex As Exception
                    ComboBox1.Items.Add(d.RootDirectory.FullName & " (Untitled)")
                End Try

            End If
        Next

        ComboBox1.Items.Add("Custom Location...")

        ' More than one item means at least one drive besides the custom entry.
        If ComboBox1.Items.Count > 1 Then
            ComboBox1.SelectedIndex = 0
        Else
            Button1.Enabled = False
        End If
    End Sub

    Private Sub ComboBox1_SelectedIndexChanged(sender As System.Object, e As System.EventArgs) Handles ComboBox1.SelectedIndexChanged
        If ComboBox1.SelectedItem = "Custom Location..." Then
            If FolderBrowserDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
                ComboBox1.Items.Add(FolderBrowserDialog1.SelectedPath)
                ComboBox1.SelectedIndex = ComboBox1.Items.Count - 1
                Button1.Enabled = True
            Else
                ' Cancelling the folder dialog clears the selection so the custom entry cannot be
                ' submitted.
                ComboBox1.SelectedItem = Nothing
                Button1.Enabled = False
            End If
        Else
            Button1.Enabled = True
        End If
    End Sub
End Class
