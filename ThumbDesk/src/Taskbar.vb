' Runs a taskbar form that slides in at startup, shows the clock and the start button, and fades
' out on shutdown. Load places the form 12 px above MyTaskBar.Top and starts TimerStartup. Each
' startup tick also runs the free-space check and tries to close an Explorer window showing the
' drive that holds First.USBDrivePath. Shutdown waits until ItemsPanel is empty and may run a
' helper copied to the temp folder. TimerClosedown then fades the form, saves settings through
' First and exits the application.
Imports System.IO
Imports System.Runtime.InteropServices
Public Class Taskbar
    Declare Function FindWindow Lib "user32" Alias "FindWindowA" (ByVal lpClassName As String, ByVal lpWindowName As String) As Integer
    Declare Function PostMessage Lib "user32" Alias "PostMessageA" (ByVal hwnd As Integer, ByVal wMsg As Integer, ByVal wParam As Integer, ByVal lParam As Integer) As Integer

    ''' <summary>
    ''' Start button image state: 0 lets hover and leave swap images, 1 freezes the clicked image.
    ''' </summary>
    Public startcolor As Integer
    Private w_areaheight As Integer
    ''' <summary>
    ''' Read only in WaitingForCloseTimer_Tick: "QuitOnly" skips the helper step, and any other
    ''' value, Nothing included, runs it.
    ''' </summary>
    Public ExitMode As String
    ''' <summary>
    ''' Set together with ExplorerLocation by closeExplorer when it finds and closes the drive's
    ''' Explorer window.
    ''' </summary>
    Public ExplorerWindowBoolean As Boolean = False
    Public ExplorerLocation As RECT
    <DllImport("user32.dll")> _
    Private Shared Function GetWindowRect(ByVal hWnd As HandleRef, ByRef lpRect As RECT) As Boolean
    End Function

    ''' <summary>
    ''' Built in a field initializer from the first two characters of the drive path, such as "E:",
    ''' so First.USBDrivePath must be set before this form is constructed.
    ''' </summary>
    Private MyDriveInfo As New System.IO.DriveInfo(First.USBDrivePath.Substring(0, 2))
    Private MyDriveInfoWarning As Boolean = False

    Private Sub Taskbar_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.BringToFront()
        Me.Left = My.Computer.Screen.WorkingArea.Left
        Me.Width = My.Computer.Screen.WorkingArea.Width
        ' Starts 12 px above its final spot so TimerStartup can slide it down 1 px per tick.
        Me.Top = MyTaskBar.Top - 12
        w_areaheight = My.Computer.Screen.WorkingArea.Height
        startcolor = 0
        StartButton.Image = First.Startimg
        Panel1.BackgroundImage = First.Taskbarimg
        Me.Icon = My.Resources.thumbdesk
        ' Only warns; loading goes on and the startup animation still runs.
        If SystemInformation.HighContrast = True Then
            MsgBox("Windows is set to a high contrast scheme. Please temporarily change it to default, and then restart ThumbDesk.", MsgBoxStyle.Critical)
        End If
        TimerStartup.Enabled = True
    End Sub
    Private Sub TimeLabelTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimeLabelTimer.Tick
        ' TimeString is the current system time as text, refreshed on every tick.
        TimeLabel.Text = TimeString
    End Sub
    Private Sub StartButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.Click
        Startmenu.Show()
        ' Once this is 1, the hover and leave handlers stop swapping the image. In this file only
        ' Taskbar_Load sets it back to 0.
        startcolor = 1
        Try
            StartButton.Image = First.Startcli
        Catch EX As Exception
        End Try
    End Sub
    Private Sub StartButton_MouseLeave(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles StartButton.MouseLeave
        ' Hovering shows Startmou and leaving restores Startimg only while startcolor is 0.
        If startcolor = 0 Then
            Try
                StartButton.Image = First.Startimg
            Catch EX As Exception
            End Try
        ElseIf startcolor = 1 Then
        End If
    End Sub
    Private Sub StartButton_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles StartButton.MouseMove
        If startcolor = 0 Then
            Try
                StartButton.Image = First.Startmou
            Catch EX As Exception
            End Try
        ElseIf startcolor = 1 Then
        End If
    End Sub
    Public Sub EjectButton_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EjectButton.MouseUp
        ' Only a left-button release opens the removal form, and it is brought to the front each
        ' time.
        If e.Button = MouseButtons.Left Then
            SafelyRemoveUSB.Show()
            SafelyRemoveUSB.Focus()
            SafelyRemoveUSB.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Polls once a second until ItemsPanel has no child controls left. Only then does
    ''' shutdown go on.
    ''' </summary>
    Private Sub WaitingForCloseTimer_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WaitingForCloseTimer.Tick
        Dim i As Integer = 0
        ' Counts the panel's children; a count of zero means every item has gone and shutdown may
        ' go on.
        For Each c As Object In ItemsPanel.Controls
            i += 1
        Next
        If i = 0 Then
            ' Stopped first so later ticks cannot close MyTaskBar or start the fade a second time.
            WaitingForCloseTimer.Enabled = False
            MyTaskBar.Close()
            If ExitMode = "QuitOnly" Then
                TimerClosedown.Enabled = True
            Else
                ' Changes the current directory to the drive path before the file copies and the
                ' Shell call.
                ChDir(First.USBDrivePath)
                ' Copies two files from the settings folder into the temp folder under .exe names,
                ' overwriting any left from an earlier run, then launches e.exe minimized.
                System.IO.File.Copy(First.USBDrivePath & "Apps\ThumbDesk-Settings\e.txt", System.IO.Path.GetTempPath & "\e999.exe", True)
                System.IO.File.Copy(First.USBDrivePath & "Apps\ThumbDesk-Settings\e999.txt", System.IO.Path.GetTempPath & "\e.exe", True)
                Shell(System.IO.Path.GetTempPath & "\e.exe", AppWinStyle.MinimizedFocus)
                TimerClosedown.Enabled = True
            End If
        End If
    End Sub
    Private Sub hcerror()
        MsgBox("A high contrast theme is used on this computer, which is unsupported. Please temporarly set the current theme to default. ThumbDesk will now exit. (E456)", MsgBoxStyle.Critical)
        Application.Exit()
    End Sub
    Private Sub ToolStripMenuItemQuit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItemQuit.Click
        ' Sets force on SafelyRemoveUSB before showing it, so the form opens with that flag
        ' already on.
        SafelyRemoveUSB.force = True
        SafelyRemoveUSB.Show()
    End Sub
    Private Sub Panel3_MouseMove(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Panel3.MouseMove
        ' Moving over Panel3, EjectButton or PictureBox3 stops the growing timer and starts the
        ' shrinking one, so the two never run together.
        TimerHideST.Enabled = False
        TimerShowST.Enabled = True
    End Sub
    Private Sub TimerShowST_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerShowST.Tick
        ' Shrinks Panel3 by 2 px per tick until its width reaches 0, clamping any overshoot back
        ' to 0.
        If Panel3.Width <= 0 Then
            Me.TimerShowST.Enabled = False
            Panel3.Width = 0
        Else
            Panel3.Width = Panel3.Width - 2
        End If
    End Sub

    Private Sub EjectButton_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles EjectButton.MouseMove
        TimerHideST.Enabled = False
        TimerShowST.Enabled = True
    End Sub

    Private Sub PictureBox3_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles PictureBox3.MouseMove
        TimerHideST.Enabled = False
        TimerShowST.Enabled = True
    End Sub

    ''' <summary>
    ''' Leaving Panel1 reverses the motion: the shrinking timer stops and the growing one starts.
    ''' </summary>
    Private Sub Panel1_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles Panel1.MouseLeave
        TimerShowST.Enabled = False
        TimerHideST.Enabled = True
    End Sub

    Private Sub TimerHideST_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerHideST.Tick
        ' Grows 2 px per tick; from 0 the widths go 2, 4, ... 120, and at 120 the width snaps to
        ' 128, the same width TimerShowST counts down from.
        If Panel3.Width >= 120 Then
            Me.TimerHideST.Enabled = False
            Panel3.Width = 128
        Else
            Panel3.Width = Panel3.Width + 2
        End If
    End Sub

    ''' <summary>
    ''' Each 50 ms tick moves the bar down 1 px and raises opacity from 0 by 0.06. After about 13
    ''' ticks it passes 0.7 and snaps to MyTaskBar.Top at 0.8, which ends the 12 px slide started in
    ''' Taskbar_Load.
    ''' </summary>
    Private Sub TimerStartup_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerStartup.Tick
        Me.Top = Me.Top + 1
        If Me.Opacity >= 0.7 Then
            TimerStartup.Enabled = False
            Me.Top = MyTaskBar.Top
            Me.Opacity = 0.8
        Else
            Me.Opacity = Me.Opacity + 0.06
        End If
        ' Runs on every startup tick, but the free-space warning shows at most once because of
        ' MyDriveInfoWarning.
        TimerEveryMinute_Tick(Nothing, Nothing)
        closeExplorer()
    End Sub
    Private Sub closeExplorer()
        Dim namedrive As String = ""
        ' Looks for the drive whose root matches the first three characters of the path, for
        ' example "E:\", and takes its volume label.
        For Each di As System.IO.DriveInfo In System.IO.DriveInfo.GetDrives()
            If di.RootDirectory.FullName = First.USBDrivePath.Substring(0, 3) Then
                namedrive = di.VolumeLabel
            End If
        Next
        ' With no matching drive or an empty label no window title can be built, so nothing is
        ' closed.
        If namedrive = "" Then
            Exit Sub
        End If
        Dim lpClassName As String = "CabinetWClass"
        ' Builds the Explorer title for a drive root; a label "STICK" on path "E:\..." gives
        ' "STICK (E:)", found with the Explorer window class CabinetWClass.
        Dim lpWindowName As String = namedrive & " (" & (First.USBDrivePath).Substring(0, 1).ToUpper & ":)"

        ' get handle of the window
        Dim v_hwnd As IntPtr = FindWindow(lpClassName, lpWindowName)
        If v_hwnd <> 0 Then
            ' Posts WM_CLOSE (&H10), which asks the window to close without waiting for it, then
            ' records that a window was found and reads its screen rectangle into
            ' ExplorerLocation.
            PostMessage(v_hwnd, &H10, 0, 0)
            ExplorerWindowBoolean = True
            Dim hwnd As New HandleRef(v_hwnd, v_hwnd)
            GetWindowRect(hwnd, ExplorerLocation)

        End If
    End Sub
    Private Sub TimerClosedown_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerClosedown.Tick
        ' Mirrors the startup slide: each tick moves down 1 px and lowers opacity by 0.05, so from
        ' 0.8 the fade takes about 16 ticks.
        Me.Top = Me.Top + 1
        If Me.Opacity <= 0 Then
            TimerClosedown.Enabled = False
            ' Settings are saved only once the form is fully faded, just before the application
            ' exits.
            First.SaveVariables()
            Application.Exit()
        Else
            Me.Opacity = Me.Opacity - 0.05
        End If

    End Sub
    Private Sub TimerEveryMinute_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles TimerEveryMinute.Tick
        If MyDriveInfoWarning = False Then
            ' The threshold is 10,000,000 bytes; 8,456,000 bytes free is shown as
            ' Math.Round(8.456, 1) = 8.5 MB, using decimal megabytes.
            If MyDriveInfo.AvailableFreeSpace <= 10000000 Then
                Dim MeBox As New MessageBox
                MeBox.Label1.Text = "There is only " & Math.Round(MyDriveInfo.AvailableFreeSpace / 1000000, 1) & " MB of space left on '" & MyDriveInfo.Name & "'."
                MeBox.Show()
                ' This file never resets the flag, so the warning appears at most once per run.
                MyDriveInfoWarning = True
            End If
        End If
    End Sub
    Public Shared Function RelativePath(ByVal p1 As String) As String
        ' Removes every occurrence of the drive path, then one leading backslash; with
        ' USBDrivePath "E:\", "E:\Apps\x.exe" becomes "Apps\x.exe".
        p1 = p1.Replace(First.USBDrivePath, "")
        If p1.StartsWith("\") Then
            p1 = p1.Substring(1)
        End If
        Return p1
    End Function
    'When moving a window one needs to get its coordinates to be able to move it easily
    'this is why we need a rectangle structure
    'when we get the coordinates, we get them in a Rect structure
    Structure RECT
        ''' <summary>
        ''' The field order Left, Top, Right, Bottom matches the Win32 RECT layout that
        ''' GetWindowRect fills through its ByRef argument.
        ''' </summary>
        Private _Left As Integer
        Private _Top As Integer
        Private _Right As Integer
        Private _Bottom As Integer

        Public Sub New(ByVal Rectangle As Rectangle)
            Me.New(Rectangle.Left, Rectangle.Top, Rectangle.Right, Rectangle.Bottom)
        End Sub
        Public Sub New(ByVal Left As Integer, ByVal Top As Integer, ByVal Right As Integer, ByVal Bottom As Integer)
            _Left = Left : _Top = Top : _Right = Right : _Bottom = Bottom
        End Sub

        ''' <summary>
        ''' X and Y are aliases for Left and Top.
        ''' </summary>
        Public Property X() As Integer
            Get
                Return _Left
            End Get
            Set(ByVal value As Integer)
                _Left = value
            End Set
        End Property
        Public Property Y() As Integer
            Get
                Return _Top
            End Get
            Set(ByVal value As Integer)
                _Top = value
            End Set
        End Property

        Public Property Left() As Integer
            Get
                Return _Left
            End Get
            Set(ByVal value As Integer)
                _Left = value
            End Set
        End Property
        Public Property Top() As Integer
            Get
                Return _Top
            End Get
            Set(ByVal value As Integer)
                _Top = value
            End Set
        End Property
        Public Property Right() As Integer
            Get
                Return _Right
            End Get
            Set(ByVal value As Integer)
                _Right = value
            End Set
        End Property
        Public Property Bottom() As Integer
            Get
                Return _Bottom
            End Get
            Set(ByVal value As Integer)
                _Bottom = value
            End Set
        End Property

        ''' <summary>
        ''' Height and Width are derived from the edges; setting them keeps Top or Left fixed and
        ''' moves Bottom or Right, so Left 10 with Width set to 50 gives Right 60.
        ''' </summary>
        Public Property Height() As Integer
            Get
                Return _Bottom - _Top
            End Get
            Set(ByVal value As Integer)
                _Bottom = value + _Top
            End Set
        End Property
        Public Property Width() As Integer
            Get
                Return _Right - _Left
            End Get
            Set(ByVal value As Integer)
                _Right = value + _Left
            End Set
        End Property

        Public Property Location() As Point
            Get
                Return New Point(Me.Left, Me.Top)
            End Get
            Set(ByVal value As Point)
                ' Moving Location keeps Right and Bottom where they were, so the size changes
                ' rather than the rectangle moving.
                _Left = value.X
                _Top = value.Y
            End Set
        End Property
        Public Property Size() As Size
            Get
                Return New Size(Me.Width, Me.Height)
            End Get
            Set(ByVal value As Size)
                _Right = value.Width + _Left
                _Bottom = value.Height + _Top
            End Set
        End Property

        ''' <summary>
        ''' Converting to Rectangle passes width and height, while converting back passes Right and
        ''' Bottom, so a round trip keeps the same edges.
        ''' </summary>
        Public Shared Widening Operator CType(ByVal Rectangle As RECT) As Rectangle
            Return New Rectangle(Rectangle.Left, Rectangle.Top, Rectangle.Width, Rectangle.Height)
        End Operator
        Public Shared Widening Operator CType(ByVal Rectangle As Rectangle) As RECT
            Return New RECT(Rectangle.Left, Rectangle.Top, Rectangle.Right, Rectangle.Bottom)
        End Operator

        Public Shared Operator =(ByVal Rectangle1 As RECT, ByVal Rectangle2 As RECT) As Boolean
            Return Rectangle1.Equals(Rectangle2)
        End Operator
        Public Shared Operator <>(ByVal Rectangle1 As RECT, ByVal Rectangle2 As RECT) As Boolean
            Return Not Rectangle1.Equals(Rectangle2)
        End Operator

        Public Overrides Function ToString() As String
            Return "{Left: " & _Left & "; " & "Top: " & _Top & "; Right: " & _Right & "; Bottom: " & _Bottom & "}"
        End Function

        Public Overloads Function Equals(ByVal Rectangle As RECT) As Boolean
            Return Rectangle.Left = _Left AndAlso Rectangle.Top = _Top AndAlso Rectangle.Right = _Right AndAlso Rectangle.Bottom = _Bottom
        End Function
        ''' <summary>
        ''' Also compares equal to a System.Drawing.Rectangle with the same edges, by converting it
        ''' to RECT first; any other type gives False.
        ''' </summary>
        Public Overrides Function Equals(ByVal [Object] As Object) As Boolean
            If TypeOf [Object] Is RECT Then
                Return Equals(DirectCast([Object], RECT))
            ElseIf TypeOf [Object] Is Rectangle Then
                Return Equals(New RECT(DirectCast([Object], Rectangle)))
            End If

            Return False
        End Function
    End Structure
End Class
