' Shows one start-menu entry described by its Tag, in the form label#target#icon, split at the
' first and last "#". Loading sets the text, the background and the icon. ReturnIcon extracts the
' icon from .ico or .exe files; any other icon path is loaded as an image under the drive root.
' Clicking the button or its icon starts the menu's hide timer, then launches the target.
Imports System
Imports System.Windows.Forms
Imports System.Drawing
Imports System.IO

Public Class StartmenuItem

    Public Declare Function ExtractIcon Lib "shell32.dll" Alias "ExtractIconExA" (ByVal lpszFile As String, ByVal nIconIndex As Integer, ByRef phiconLarge As Integer, ByRef phiconSmall As Integer, ByVal nIcons As Integer) As Integer
    ''' <summary>
    ''' Retries index 0 when no large icon comes back; a zero handle yields Nothing.
    ''' </summary>
    Public Function ReturnIcon(ByVal Path As String, ByVal Index As Integer, Optional ByVal small As Boolean = False) As Icon
        'small means just smallicon
        Dim large, small_ As Integer
        ExtractIcon(Path, Index, large, small_, 1)
        If large = 0 Then
            ExtractIcon(Path, 0, large, small_, 1)
        End If
        If large Then
            Return If(small = False, Icon.FromHandle(New IntPtr(large)), Icon.FromHandle(New IntPtr(small_)))
        Else
            Return Nothing
        End If
    End Function
    Private exe As String
    Private Sub StartmenuItem_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' For "Editor#ed.exe#ed.ico" the text is "Editor"; without "#" Substring throws and
            ' the text stays as it was.
            Me.RealStartMenuItem.Text = Me.Tag.Substring(0, Me.Tag.IndexOf("#"))
        Catch ex As Exception

        End Try

        Try
            Me.RealStartMenuItem.BackgroundImage = First.Menuitemimg
        Catch ex As Exception

        End Try

        ' With the button as parent, the transparent backing shows the button's image behind the
        ' icon.
        Me.IconBox.Parent = Me.RealStartMenuItem
        Me.IconBox.BackColor = Color.Transparent
        Dim IconPath As String = Me.Tag.Substring(Me.Tag.LastIndexOf("#") + 1)
        If IconPath.Contains(".ico") Or IconPath.Contains(".exe") Then
            Try
                Me.IconBox.Image = ReturnIcon(IconPath, 0).ToBitmap
            Catch ex As Exception

            End Try

        Else
            Try
                ' Other paths are relative to the drive root, with doubled separators collapsed.
                Me.IconBox.Image = Image.FromFile((First.USBDrivePath + Path.DirectorySeparatorChar + IconPath).Replace(Path.DirectorySeparatorChar & Path.DirectorySeparatorChar, Path.DirectorySeparatorChar))
            Catch ex As Exception

            End Try
        End If
    End Sub

    Private Sub RealStartMenuItem_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles RealStartMenuItem.Click
        Startmenu.HideMeTimer.Enabled = True
        ' The same example Tag yields the target "ed.exe".
        exe = Me.Tag
        exe = exe.Substring(exe.IndexOf("#") + 1)
        exe = exe.Remove(exe.LastIndexOf("#"))
        ' Queued so the launch runs after this handler returns.
        Me.BeginInvoke(New MethodInvoker(AddressOf Me.StartProcess))
    End Sub
    Private Sub StartProcess()
        System.Diagnostics.Process.Start(exe)
    End Sub

    Private Sub IconBox_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles IconBox.Click
        ' Forwarded so a click on the icon acts as a click on the button.
        Me.RealStartMenuItem.PerformClick()
    End Sub
End Class
