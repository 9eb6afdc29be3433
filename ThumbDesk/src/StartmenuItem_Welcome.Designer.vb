<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartmenuItem_Welcome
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
        Me.WelcomeButton = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.IconBox1 = New System.Windows.Forms.PictureBox()
        Me.Panel1.SuspendLayout()
        CType(Me.IconBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WelcomeButton
        '
        Me.WelcomeButton.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.WelcomeButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.WelcomeButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.WelcomeButton.Enabled = False
        Me.WelcomeButton.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.WelcomeButton.FlatAppearance.BorderSize = 0
        Me.WelcomeButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.WelcomeButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.WelcomeButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.WelcomeButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WelcomeButton.ForeColor = System.Drawing.Color.Black
        Me.WelcomeButton.Location = New System.Drawing.Point(24, 0)
        Me.WelcomeButton.Name = "WelcomeButton"
        Me.WelcomeButton.Size = New System.Drawing.Size(240, 102)
        Me.WelcomeButton.TabIndex = 6
        Me.WelcomeButton.Text = "Welcome to ThumbDesk!" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "You do not yet have any" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "portable applic" & _
            "ations installed"
        Me.WelcomeButton.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(230, Byte), Integer), CType(CType(250, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Panel1.Controls.Add(Me.IconBox1)
        Me.Panel1.Controls.Add(Me.WelcomeButton)
        Me.Panel1.Location = New System.Drawing.Point(2, 2)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(267, 102)
        Me.Panel1.TabIndex = 9
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'IconBox1
        '
        Me.IconBox1.Anchor = System.Windows.Forms.AnchorStyles.Left
        Me.IconBox1.BackColor = System.Drawing.Color.Transparent
        Me.IconBox1.Image = My.Resources.Resources.menu_theme
        Me.IconBox1.Location = New System.Drawing.Point(14, 32)
        Me.IconBox1.Name = "IconBox1"
        Me.IconBox1.Size = New System.Drawing.Size(45, 41)
        Me.IconBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.IconBox1.TabIndex = 16
        Me.IconBox1.TabStop = False
        '
        'StartmenuItem_Welcome
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(100, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(220, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(271, 106)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "StartmenuItem_Welcome"
        Me.Text = "StartmenuItem_Apps"
        Me.Panel1.ResumeLayout(False)
        CType(Me.IconBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents WelcomeButton As System.Windows.Forms.Button
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
    Friend WithEvents IconBox1 As System.Windows.Forms.PictureBox
End Class
