' Start-menu tile for the drive that holds First.USBDrivePath: at load it titles its button with
' the volume label and drive letter, Timer1 keeps a used-space bar current, and a click on any
' part shows FileManager.
Imports System.IO
Public Class StartmenuItem_FileManager

    Private Sub StartmenuItem_FileManager_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        FileManagerButton.BackgroundImage = First.Menuitemimg
        IconBox1.Parent = FileManagerButton
        Try
            ' Reads the volume label of the drive root, e.g. F:\, and falls back to the generic
            ' name when the drive has none or on any failure.
            Dim label As String = Dir(First.USBDrivePath.Substring(0, 3), FileAttribute.Volume)
            ' Substring(0, 2) keeps just the drive letter and colon, so a path like f:\Apps gives
            ' text such as "Label (F:)".
            FileManagerButton.Text = If(label = "", "My USB-Stick", label) + " (" + First.USBDrivePath.Substring(0, 2).ToUpper() + ")"
        Catch ex As Exception
            FileManagerButton.Text = "My USB-Stick (" + First.USBDrivePath.Substring(0, 2).ToUpper() + ")"
        End Try
        ' Calling the tick handler directly sizes the bar at load rather than after the first
        ' timer interval.
        Timer1_Tick(Nothing, Nothing)
    End Sub

    Private Sub Timer1_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer1.Tick
        Dim USB = New DriveInfo(First.USBDrivePath.Substring(0, 2))
        ' With 64 GB total, 16 GB free and Panel2 200 pixels wide, Panel3 gets 48 / 64 * 200 = 150
        ' pixels.
        Panel3.Width = CInt((USB.TotalSize - USB.AvailableFreeSpace) / USB.TotalSize * Panel2.Width)
    End Sub

    Private Sub FileManagerButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileManagerButton.Click, IconBox1.Click, Panel1.Click, Panel2.Click, Panel3.Click
        Me.BeginInvoke(New MethodInvoker(AddressOf StartProcess))
    End Sub

    Private Sub StartProcess()
        FileManager.Show()
    End Sub

End Class
