' Docks this window along the bottom of the primary screen as a shell application desktop toolbar,
' so that the shell reserves that strip of the screen. RegisterBar registers the window with the
' shell under a registered callback message and then runs ABSetPos. ABSetPos proposes a rectangle,
' lets the shell adjust it, commits it and moves the window to match. WndProc repeats the
' positioning whenever the shell reports a position change. m_registered guards registration and
' removal, and OnClosed removes the bar.
Option Strict On

Imports System.Runtime.InteropServices
Imports System.ComponentModel

Public Class AppBar
#Region "Unmanaged Code"

    ''' <summary>
    ''' Sequential layout makes the four fields match the native RECT that is embedded in
    ''' AppBarData.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure Rect
        Public left As Integer
        Public top As Integer
        Public right As Integer
        Public bottom As Integer
    End Structure

    Private Enum ABEdge

        ABE_LEFT = 0
        ABE_TOP = 1
        ABE_RIGHT = 2
        ABE_BOTTOM = 3
    End Enum

    ''' <summary>
    ''' Field order mirrors the shell's APPBARDATA, and cbSize is set from Marshal.SizeOf before
    ''' every call.
    ''' </summary>
    <StructLayout(LayoutKind.Sequential)> _
    Private Structure AppBarData
        Public cbSize As Integer
        Public hWnd As IntPtr
        Public uCallbackMessage As Integer
        Public uEdge As Integer
        Public rc As Rect
        Public lParam As IntPtr
    End Structure

    ''' <summary>
    ''' These codes arrive in WParam of the callback message, and only ABN_POSCHANGED is acted on.
    ''' </summary>
    Private Enum ABNotify
        ABN_STATECHANGE = 0
        ABN_POSCHANGED
        ABN_FULLSCREENAPP
        ABN_WINDOWARRANGE
    End Enum

    ''' <summary>
    ''' Each value is sent as a message code and comes from implicit numbering from zero, so the
    ''' members must keep this order.
    ''' </summary>
    Private Enum ABMsg
        ABM_NEW = 0
        ABM_REMOVE
        ABM_QUERYPOS
        ABM_SETPOS
        ABM_GETSTATE
        ABM_GETTASKBARPOS
        ABM_ACTIVATE
        ABM_GETAUTOHIDEBAR
        ABM_SETAUTOHIDEBAR
        ABM_WINDOWPOSCHANGED
        ABM_SETSTATE
    End Enum

    <DllImport("Shell32.dll")> _
    Private Shared Function SHAppBarMessage(ByVal dwMessage As Integer, ByRef pData As AppBarData) As Integer
    End Function


    <DllImport("User32.dll")> _
    Private Shared Function GetSystemMetrics(ByVal Index As Integer) As Integer
    End Function

    <DllImport("User32.dll", ExactSpelling:=True, CharSet:=CharSet.Auto)> _
    Private Shared Function MoveWindow(ByVal hWnd As IntPtr, ByVal x As Integer, ByVal y As Integer, ByVal cx As Integer, ByVal cy As Integer, ByVal repaint As Integer) As Integer
    End Function

    <DllImport("User32.dll", CharSet:=CharSet.Auto)> _
    Private Shared Function RegisterWindowMessage(ByVal msg As String) As Integer
    End Function
#End Region


#Region "Vars"

    ''' <summary>
    ''' This is set only after ABM_NEW succeeds, which stops a second registration or a removal when
    ''' the bar was never added.
    ''' </summary>
    Private m_registered As Boolean
    ''' <summary>
    ''' This holds the message id from RegisterWindowMessage, which the shell uses for its
    ''' notifications and WndProc compares against.
    ''' </summary>
    Private m_callBack As Integer
#End Region

    ''' <summary>
    ''' The edge is fixed at ABE_BOTTOM, so only the bottom branches run, and the other branches are
    ''' kept for the remaining edges.
    ''' </summary>
    Private Sub ABSetPos()
        Dim abd As New AppBarData()
        abd.cbSize = Marshal.SizeOf(abd)
        abd.hWnd = Handle
        abd.uEdge = ABEdge.ABE_BOTTOM

        If (abd.uEdge = ABEdge.ABE_LEFT) OrElse (abd.uEdge = ABEdge.ABE_RIGHT) Then
            abd.rc.top = 0
            abd.rc.bottom = SystemInformation.PrimaryMonitorSize.Height
            If abd.uEdge = ABEdge.ABE_LEFT Then
                abd.rc.left = 0
                abd.rc.right = Size.Width
            Else
                abd.rc.right = SystemInformation.PrimaryMonitorSize.Width
                abd.rc.left = abd.rc.right - Size.Width
            End If
        Else
            ' With ABE_BOTTOM the proposal covers the full screen width along the bottom. For
            ' example, on a 1920x1080 screen with a 40-pixel-high form, the proposal is (0, 1040,
            ' 1920, 1080).
            abd.rc.left = 0
            abd.rc.right = SystemInformation.PrimaryMonitorSize.Width
            If abd.uEdge = ABEdge.ABE_TOP Then
                abd.rc.top = 0
                abd.rc.bottom = Size.Height
            Else
                abd.rc.bottom = SystemInformation.PrimaryMonitorSize.Height
                abd.rc.top = abd.rc.bottom - Size.Height
            End If
        End If
        ' pData is passed ByRef, so the shell writes its adjusted rectangle back into abd.rc,
        ' which can be moved to avoid other bars.
        SHAppBarMessage(ABMsg.ABM_QUERYPOS, abd)


        Select Case abd.uEdge
            Case ABEdge.ABE_LEFT
                abd.rc.right = abd.rc.left + Size.Width
            Case ABEdge.ABE_RIGHT
                abd.rc.left = abd.rc.right - Size.Width
            Case ABEdge.ABE_TOP
                abd.rc.bottom = abd.rc.top + Size.Height
            Case ABEdge.ABE_BOTTOM
                ' The bar's thickness is restored from the kept edge using a fixed 40 pixels. For
                ' example, if the shell returns a bottom of 1080, the top becomes 1040.
                abd.rc.top = abd.rc.bottom - 40
        End Select

        SHAppBarMessage(ABMsg.ABM_SETPOS, abd)
        ' Width and height come from the rectangle's sides, and the value -1 is nonzero, which
        ' requests a repaint.
        MoveWindow(abd.hWnd, abd.rc.left, abd.rc.top, abd.rc.right - abd.rc.left, abd.rc.bottom - abd.rc.top, -1)
    End Sub

    ''' <summary>
    ''' Reading Handle here creates the window if needed. If the shell refuses ABM_NEW, a
    ''' Win32Exception is thrown and m_registered stays False.
    ''' </summary>
    Protected Friend Sub RegisterBar()
        If m_registered Then
            Return
        End If

        Dim abd As New AppBarData()
        abd.cbSize = Marshal.SizeOf(abd)
        abd.hWnd = Handle
        m_callBack = RegisterWindowMessage("AppBarMessage")
        abd.uCallbackMessage = m_callBack

        Dim ret = SHAppBarMessage(ABMsg.ABM_NEW, abd)
        If ret = 0 Then
            Throw New Win32Exception()
        End If
        m_registered = True

        ABSetPos()
    End Sub

    Protected Friend Sub UnRegisterBar()
        If Not m_registered Then
            Return
        End If
        Dim abd As New AppBarData()
        abd.cbSize = Marshal.SizeOf(abd)
        abd.hWnd = Handle
        ' Registering the same string again returns the id already held.
        m_callBack = RegisterWindowMessage("AppBarMessage")
        abd.uCallbackMessage = m_callBack

        SHAppBarMessage(ABMsg.ABM_REMOVE, abd)
        m_registered = False
    End Sub

    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = m_callBack Then
            ' The notification code arrives in WParam.
            Select Case m.WParam.ToInt32()
                Case ABNotify.ABN_POSCHANGED
                    ABSetPos()
            End Select
        End If
        ' Every message, including the callback, still reaches the base handler.
        MyBase.WndProc(m)
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            ' In the designer the default styles are kept, so the form shows normally.
            If DesignMode Then
                Return MyBase.CreateParams
            End If
            Dim cp As CreateParams = MyBase.CreateParams
            cp.Style = cp.Style And (Not WS_CAPTION)

            cp.Style = cp.Style And (Not WS_BORDER)

            ' The extended style is assigned rather than combined, which replaces all base
            ' extended styles with a topmost tool window.
            cp.ExStyle = WS_EX_TOOLWINDOW Or WS_EX_TOPMOST
            Return cp
        End Get
    End Property

    Private Const WS_EX_TOOLWINDOW As Integer = &H80
    Private Const WS_EX_TOPMOST As Integer = &H8
    Private Const WS_BORDER As Integer = &H800000
    Private Const WS_CAPTION As Integer = &HC00000

    ''' <summary>
    ''' The screen reservation is released when the window closes.
    ''' </summary>
    Protected Overrides Sub OnClosed(ByVal e As EventArgs)
        If m_registered Then
            UnRegisterBar()
        End If
    End Sub

    Private Sub AppBar_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load
        Hide()
    End Sub
End Class
