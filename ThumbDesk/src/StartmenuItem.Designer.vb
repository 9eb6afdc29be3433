<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class StartmenuItem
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
        Me.RealStartMenuItem = New System.Windows.Forms.Button()
        Me.IconBox = New System.Windows.Forms.PictureBox()
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'RealStartMenuItem
        '
        Me.RealStartMenuItem.BackColor = System.Drawing.Color.Transparent
        Me.RealStartMenuItem.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.RealStartMenuItem.FlatAppearance.BorderColor = System.Drawing.Color.White
        Me.RealStartMenuItem.FlatAppearance.BorderSize = 0
        Me.RealStartMenuItem.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RealStartMenuItem.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RealStartMenuItem.ImageAlign = System.Drawing.ContentAlignment.TopLeft
        Me.RealStartMenuItem.Location = New System.Drawing.Point(-1, -1)
        Me.RealStartMenuItem.Name = "RealStartMenuItem"
        Me.RealStartMenuItem.Size = New System.Drawing.Size(273, 43)
        Me.RealStartMenuItem.TabIndex = 0
        Me.RealStartMenuItem.UseVisualStyleBackColor = False
        '
        'IconBox
        '
        Me.IconBox.BackColor = System.Drawing.Color.Transparent
        Me.IconBox.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.IconBox.Location = New System.Drawing.Point(5, 5)
        Me.IconBox.Name = "IconBox"
        Me.IconBox.Size = New System.Drawing.Size(33, 33)
        Me.IconBox.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.IconBox.TabIndex = 1
        Me.IconBox.TabStop = False
        '
        'StartmenuItem
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Purple
        Me.ClientSize = New System.Drawing.Size(271, 41)
        Me.Controls.Add(Me.IconBox)
        Me.Controls.Add(Me.RealStartMenuItem)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "StartmenuItem"
        Me.Text = "StartmenuItem"
        Me.TransparencyKey = System.Drawing.Color.Purple
        CType(Me.IconBox, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents RealStartMenuItem As System.Windows.Forms.Button
    Friend WithEvents IconBox As System.Windows.Forms.PictureBox
End Class
