<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartmenuItem_Apps
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.AppsButton = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.IconBox1 = New System.Windows.Forms.PictureBox()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.IconBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AppsButton
        '
        Me.AppsButton.BackColor = System.Drawing.Color.White
        Me.AppsButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.AppsButton.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.AppsButton.FlatAppearance.BorderSize = 0
        Me.AppsButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.AppsButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.AppsButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.AppsButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AppsButton.ForeColor = System.Drawing.Color.Black
        Me.AppsButton.Location = New System.Drawing.Point(0, 0)
        Me.AppsButton.Name = "AppsButton"
        Me.AppsButton.Size = New System.Drawing.Size(273, 43)
        Me.AppsButton.TabIndex = 6
        Me.AppsButton.Text = "Manage Apps"
        Me.AppsButton.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.IconBox1)
        Me.Panel1.Controls.Add(Me.AppsButton)
        Me.Panel1.Location = New System.Drawing.Point(-1, -1)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(273, 43)
        Me.Panel1.TabIndex = 9
        '
        'IconBox1
        '
        Me.IconBox1.BackColor = System.Drawing.Color.Transparent
        Me.IconBox1.Image = Global.ThumbDesk.My.Resources.Resources.menu_settings
        Me.IconBox1.Location = New System.Drawing.Point(7, 7)
        Me.IconBox1.Name = "IconBox1"
        Me.IconBox1.Size = New System.Drawing.Size(30, 30)
        Me.IconBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.IconBox1.TabIndex = 15
        Me.IconBox1.TabStop = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'StartmenuItem_Apps
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(271, 41)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "StartmenuItem_Apps"
        Me.Text = "StartmenuItem_Apps"
        Me.Panel1.ResumeLayout(False)
        CType(Me.IconBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents AppsButton As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents IconBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
