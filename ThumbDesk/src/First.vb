Imports System.IO
''' <summary>
''' The start form. It shows no window of its own: it keeps the settings and the theme, sets up the
''' app bar and the taskbar, and follows the programs started from the stick.
''' </summary>
Public Class First
    ''' <summary>
    ''' The folder that ThumbDesk.exe runs from, ending in a path separator ("E:\" at a stick's
    ''' root). Set before Taskbar is created, since Taskbar's field initializer reads it.
    ''' </summary>
    Public USBDrivePath As String = Application.StartupPath.TrimEnd(Path.DirectorySeparatorChar) & Path.DirectorySeparatorChar
    ''' <summary>"name#path#icon" entries joined by "!".</summary>
    Public applications As String = ""
    ''' <summary>"ext#path" entries joined by "!".</summary>
    Public filemanagerdefaultapps As String = ""
    ''' <summary>The paths under Apps already scanned, joined by "!".</summary>
    Public scanned As String = ""
    Private theme As String = "Default"
    Public Startimg, Startcli, Startmou, Taskbarimg, Menuimg, Menuitemimg, Taskbaritemimg As Image

    ''' <summary>A program started from the stick, followed by one TaskBarItem.</summary>
    Public Class Window
        Public Process As Process
    End Class

    Private Sub First_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        ' Startmenu scans the relative "Apps".
        ChDir(USBDrivePath)
        If File.Exists(SettingsFile()) Then
            For Each line As String In File.ReadAllLines(SettingsFile())
                Dim value As String = line.Substring(line.IndexOf("=") + 1)
                Select Case line.Remove(line.IndexOf("="))
                    Case "applications" : applications = value
                    Case "filemanagerdefaultapps" : filemanagerdefaultapps = value
                    Case "scanned" : scanned = value
                    Case "theme" : theme = value
                End Select
            Next
        End If
        LoadTheme(theme)
        ' The bar reserves its strip along the bottom edge before Taskbar settles on it; the moved
        ' bounds arrive through the message loop.
        MyTaskBar = New AppBar
        MyTaskBar.Show()
        MyTaskBar.RegisterBar()
        Application.DoEvents()
        Taskbar.Show()
        TimerFollowProcesses.Enabled = True
    End Sub

    Private Sub First_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        Hide()
    End Sub

    Private Function SettingsFile() As String
        Return USBDrivePath & "Apps\ThumbDesk-Settings\Settings.txt"
    End Function

    ''' <summary>
    ''' Writes every setting as a "name=value" line; none of the values holds a line break.
    ''' </summary>
    Public Sub SaveVariables()
        File.WriteAllLines(SettingsFile(), {"applications=" & applications, "filemanagerdefaultapps=" & filemanagerdefaultapps, "scanned=" & scanned, "theme=" & theme})
    End Sub

    Public Sub SetApplications(ByVal value As String)
        applications = value
        SaveVariables()
    End Sub

    Public Sub SetFilemanagerdefaultapps(ByVal value As String)
        filemanagerdefaultapps = value
        SaveVariables()
    End Sub

    Public Sub SetScanned(ByVal value As String)
        scanned = value
        SaveVariables()
    End Sub

    ''' <summary>
    ''' Loads the images of Apps\ThumbDesk-Settings\Themes\name\, named as the installer writes
    ''' them, and keeps name as the theme.
    ''' </summary>
    Public Sub LoadTheme(ByVal name As String)
        Dim folder As String = USBDrivePath & "Apps\ThumbDesk-Settings\Themes\" & name & "\"
        Startimg = ThemeImage(folder & "Start.png")
        Startcli = ThemeImage(folder & "Start-click.png")
        Startmou = ThemeImage(folder & "Start-mouseover.png")
        Taskbarimg = ThemeImage(folder & "Taskbar.png")
        Menuimg = ThemeImage(folder & "Menu.png")
        Menuitemimg = ThemeImage(folder & "Menu-Item.png")
        Taskbaritemimg = ThemeImage(folder & "Taskbar-Item.png")
        theme = name
    End Sub

    Private Function ThemeImage(ByVal file As String) As Image
        ' Read from the bytes, so the theme's files stay free.
        Return Image.FromStream(New MemoryStream(IO.File.ReadAllBytes(file)))
    End Function

    ''' <summary>
    ''' Adds a taskbar item for each new running program whose executable lies on the stick,
    ''' ThumbDesk left out, and removes the items of the programs that have ended.
    ''' </summary>
    Private Sub TimerFollowProcesses_Tick(ByVal sender As Object, ByVal e As System.EventArgs) Handles TimerFollowProcesses.Tick
        Dim followed As New List(Of Integer)
        For Each item As TaskBarItem In Taskbar.ItemsPanel.Controls.OfType(Of TaskBarItem).ToArray
            If item.window.Process.HasExited Then
                item.Dispose()
            Else
                followed.Add(item.window.Process.Id)
            End If
        Next
        For Each p As Process In Process.GetProcesses()
            Dim executable As String = ""
            Try
                ' Another user's process, or one that has just ended, has no readable module.
                executable = p.MainModule.FileName
            Catch ex As Exception
            End Try
            If executable.StartsWith(USBDrivePath) AndAlso p.Id <> Process.GetCurrentProcess.Id AndAlso Not followed.Contains(p.Id) Then
                Dim item As New TaskBarItem
                item.TopLevel = False
                item.window = New Window With {.Process = p}
                ' A program with no main window has no title to show.
                item.LabelName.Text = If(p.MainWindowHandle = IntPtr.Zero, p.ProcessName, p.MainWindowTitle)
                Dim icon As Icon = StartmenuItem.ReturnIcon(executable, 0)
                If icon IsNot Nothing Then item.IconBox.Image = icon.ToBitmap
                item.LoadItem()
                item.Dock = DockStyle.Left
                Taskbar.ItemsPanel.Controls.Add(item)
                item.Show()
            End If
        Next
    End Sub

    Public Sub activateWindow(ByVal window As Window)
        AppActivate(window.Process.Id)
    End Sub

    Public Sub forceQuit(ByVal window As Window)
        window.Process.Kill()
    End Sub
End Class

''' <summary>
''' The app bar that reserves the taskbar's strip, under the bare name that Taskbar reads. First
''' creates and registers it.
''' </summary>
Public Module AppBars
    Public MyTaskBar As AppBar
End Module
