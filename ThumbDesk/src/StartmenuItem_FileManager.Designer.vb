<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartmenuItem_FileManager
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
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.IconBox1 = New System.Windows.Forms.PictureBox()
        Me.FileManagerButton = New System.Windows.Forms.Button()
        Me.Timer1 = New System.Windows.Forms.Timer(Me.components)
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        CType(Me.IconBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.Panel2)
        Me.Panel1.Controls.Add(Me.IconBox1)
        Me.Panel1.Controls.Add(Me.FileManagerButton)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(273, 43)
        Me.Panel1.TabIndex = 8
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer), CType(CType(180, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Panel3)
        Me.Panel2.Location = New System.Drawing.Point(56, 34)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(187, 1)
        Me.Panel2.TabIndex = 16
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer), CType(CType(40, Byte), Integer))
        Me.Panel3.Location = New System.Drawing.Point(0, 0)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(170, 1)
        Me.Panel3.TabIndex = 17
        '
        'IconBox1
        '
        Me.IconBox1.BackColor = System.Drawing.Color.Transparent
        Me.IconBox1.Image = Global.ThumbDesk.My.Resources.Resources.file_manager_small
        Me.IconBox1.Location = New System.Drawing.Point(7, 7)
        Me.IconBox1.Name = "IconBox1"
        Me.IconBox1.Size = New System.Drawing.Size(30, 30)
        Me.IconBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.CenterImage
        Me.IconBox1.TabIndex = 15
        Me.IconBox1.TabStop = False
        '
        'FileManagerButton
        '
        Me.FileManagerButton.BackColor = System.Drawing.Color.White
        Me.FileManagerButton.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.FileManagerButton.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.FileManagerButton.FlatAppearance.BorderSize = 0
        Me.FileManagerButton.FlatAppearance.MouseDownBackColor = System.Drawing.Color.White
        Me.FileManagerButton.FlatAppearance.MouseOverBackColor = System.Drawing.Color.White
        Me.FileManagerButton.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FileManagerButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FileManagerButton.ForeColor = System.Drawing.Color.Black
        Me.FileManagerButton.Location = New System.Drawing.Point(-1, -1)
        Me.FileManagerButton.Name = "FileManagerButton"
        Me.FileManagerButton.Size = New System.Drawing.Size(273, 43)
        Me.FileManagerButton.TabIndex = 6
        Me.FileManagerButton.Text = "My USB-Stick (F:)"
        Me.FileManagerButton.UseVisualStyleBackColor = False
        '
        'Timer1
        '
        Me.Timer1.Enabled = True
        Me.Timer1.Interval = 60000
        '
        'StartmenuItem_FileManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(271, 41)
        Me.Controls.Add(Me.Panel1)
        Me.ForeColor = System.Drawing.Color.White
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "StartmenuItem_FileManager"
        Me.Text = "StartmenuItem_FileManager"
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        CType(Me.IconBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents IconBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents FileManagerButton As System.Windows.Forms.Button
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Timer1 As System.Windows.Forms.Timer
End Class
