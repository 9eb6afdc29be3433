Partial Class AppBar
    Inherits System.Windows.Forms.Form

    Private Sub InitializeComponent()
        Me.SuspendLayout()
        '
        'AppBar
        '
        Me.ClientSize = New System.Drawing.Size(40, 40)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "AppBar"
        Me.TransparencyKey = System.Drawing.Color.Blue
        Me.ResumeLayout(False)

    End Sub
End Class
