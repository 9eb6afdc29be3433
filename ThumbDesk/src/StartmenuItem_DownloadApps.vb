''' <summary>
''' Makes the download-apps start menu entry a two-click control. The first click switches to Tapped
''' and shows a prompt. The second click resets the entry, starts the start menu's hide timer and
''' opens a web search for portable apps. The search opens in the program named after "htm#" in
''' First.filemanagerdefaultapps when that marker exists, and otherwise with the system's default
''' handler.
''' </summary>
Public Class StartmenuItem_DownloadApps

    Enum mode
        Normal
        Tapped
    End Enum
    Private buttonmode As mode
    Private Sub StartmenuItem_DownloadApps_Load(sender As Object, e As EventArgs) Handles Me.Load
        DownloadAppsButton.BackgroundImage = First.Menuitemimg
        IconBox1.Parent = DownloadAppsButton
    End Sub


    ''' <summary>
    ''' The click handler sets this just before it queues OpenWithApp, which reads it later, so it
    ''' must be filled first.
    ''' </summary>
    Dim app As String
    Private Sub DownloadAppsButton_Click(sender As Object, e As EventArgs) Handles DownloadAppsButton.Click, IconBox1.Click, Panel1.Click

        If buttonmode = mode.Tapped Then
            buttonmode = mode.Normal
            DownloadAppsButton.Text = "Download Apps"
            Startmenu.HideMeTimer.Enabled = True
            If First.filemanagerdefaultapps.Contains("htm#") Then
                ' Takes everything after the first "htm#" and cuts it at the first "!", so
                ' "txt#a.exe!htm#b.exe!" gives "b.exe"; with no "!", the rest of the string is
                ' kept.
                app = First.filemanagerdefaultapps.Substring(First.filemanagerdefaultapps.IndexOf("htm#") + 4)
                If app.Contains("!") Then
                    app = app.Remove(app.IndexOf("!"))
                End If
                ' BeginInvoke queues the launch on the UI thread, so this handler finishes before
                ' the process starts.
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.OpenWithApp))
            Else
                Me.BeginInvoke(New MethodInvoker(AddressOf Me.Open))
            End If

        Else
            buttonmode = mode.Tapped
            DownloadAppsButton.Text = "Download new apps to" & vbNewLine & "'Apps\' Click to continue"
        End If
    End Sub
    Private Sub Open()
        System.Diagnostics.Process.Start("https://www.google.com/search?q=free%20portable%20applications")
    End Sub
    Private Sub OpenWithApp()
        System.Diagnostics.Process.Start(app, "https://www.google.com/search?q=free%20portable%20applications")
    End Sub

End Class
