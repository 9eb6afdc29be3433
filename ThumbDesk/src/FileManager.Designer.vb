<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class FileManager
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelWindowStateClose = New System.Windows.Forms.Label()
        Me.FilePathLabel = New System.Windows.Forms.Label()
        Me.ButtonUp = New System.Windows.Forms.Button()
        Me.ButtonDefaultApps = New System.Windows.Forms.Button()
        Me.FileListView = New System.Windows.Forms.ListView()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Black
        Me.Label1.Location = New System.Drawing.Point(9, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(83, 15)
        Me.Label1.TabIndex = 20
        Me.Label1.Text = "File Manager"
        '
        'LabelWindowStateClose
        '
        Me.LabelWindowStateClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelWindowStateClose.AutoSize = True
        Me.LabelWindowStateClose.BackColor = System.Drawing.Color.Transparent
        Me.LabelWindowStateClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LabelWindowStateClose.ForeColor = System.Drawing.Color.Silver
        Me.LabelWindowStateClose.Location = New System.Drawing.Point(592, 4)
        Me.LabelWindowStateClose.Name = "LabelWindowStateClose"
        Me.LabelWindowStateClose.Size = New System.Drawing.Size(25, 19)
        Me.LabelWindowStateClose.TabIndex = 24
        Me.LabelWindowStateClose.Text = "r"
        '
        'FilePathLabel
        '
        Me.FilePathLabel.ForeColor = System.Drawing.Color.Gray
        Me.FilePathLabel.Location = New System.Drawing.Point(9, 28)
        Me.FilePathLabel.Name = "FilePathLabel"
        Me.FilePathLabel.Size = New System.Drawing.Size(479, 15)
        Me.FilePathLabel.TabIndex = 21
        '
        'ButtonUp
        '
        Me.ButtonUp.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ButtonUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonUp.Location = New System.Drawing.Point(494, 49)
        Me.ButtonUp.Name = "ButtonUp"
        Me.ButtonUp.Size = New System.Drawing.Size(119, 38)
        Me.ButtonUp.TabIndex = 1
        Me.ButtonUp.Text = "&Up"
        Me.ButtonUp.UseVisualStyleBackColor = True
        '
        'ButtonDefaultApps
        '
        Me.ButtonDefaultApps.FlatAppearance.BorderColor = System.Drawing.Color.Gray
        Me.ButtonDefaultApps.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ButtonDefaultApps.Location = New System.Drawing.Point(494, 93)
        Me.ButtonDefaultApps.Name = "ButtonDefaultApps"
        Me.ButtonDefaultApps.Size = New System.Drawing.Size(119, 38)
        Me.ButtonDefaultApps.TabIndex = 2
        Me.ButtonDefaultApps.Text = "&Default Apps"
        Me.ButtonDefaultApps.UseVisualStyleBackColor = True
        '
        'FileListView
        '
        Me.FileListView.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.FileListView.LargeImageList = Me.ImageList1
        Me.FileListView.Location = New System.Drawing.Point(8, 49)
        Me.FileListView.MultiSelect = False
        Me.FileListView.Name = "FileListView"
        Me.FileListView.Size = New System.Drawing.Size(480, 300)
        Me.FileListView.TabIndex = 4
        Me.FileListView.UseCompatibleStateImageBehavior = False
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(32, 32)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'FileManager
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(621, 357)
        Me.Controls.Add(Me.FileListView)
        Me.Controls.Add(Me.ButtonDefaultApps)
        Me.Controls.Add(Me.ButtonUp)
        Me.Controls.Add(Me.FilePathLabel)
        Me.Controls.Add(Me.LabelWindowStateClose)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "FileManager"
        Me.ShowInTaskbar = False
        Me.Text = "File Manager"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelWindowStateClose As System.Windows.Forms.Label
    Friend WithEvents FilePathLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonUp As System.Windows.Forms.Button
    Friend WithEvents ButtonDefaultApps As System.Windows.Forms.Button
    Friend WithEvents FileListView As System.Windows.Forms.ListView
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
