<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ThemeChooser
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
        Me.Label1 = New System.Windows.Forms.Label()
        Me.LabelWindowStateClose = New System.Windows.Forms.Label()
        Me.ThemeListBox = New System.Windows.Forms.ListBox()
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
        Me.Label1.Text = "Change Theme"
        '
        'LabelWindowStateClose
        '
        Me.LabelWindowStateClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.LabelWindowStateClose.AutoSize = True
        Me.LabelWindowStateClose.BackColor = System.Drawing.Color.Transparent
        Me.LabelWindowStateClose.Font = New System.Drawing.Font("Webdings", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.LabelWindowStateClose.ForeColor = System.Drawing.Color.Silver
        Me.LabelWindowStateClose.Location = New System.Drawing.Point(343, 4)
        Me.LabelWindowStateClose.Name = "LabelWindowStateClose"
        Me.LabelWindowStateClose.Size = New System.Drawing.Size(25, 19)
        Me.LabelWindowStateClose.TabIndex = 24
        Me.LabelWindowStateClose.Text = "r"
        '
        'ThemeListBox
        '
        Me.ThemeListBox.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ThemeListBox.ItemHeight = 15
        Me.ThemeListBox.Location = New System.Drawing.Point(8, 31)
        Me.ThemeListBox.Name = "ThemeListBox"
        Me.ThemeListBox.Size = New System.Drawing.Size(356, 197)
        Me.ThemeListBox.TabIndex = 1
        '
        'ThemeChooser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(7.0!, 15.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(372, 236)
        Me.Controls.Add(Me.ThemeListBox)
        Me.Controls.Add(Me.LabelWindowStateClose)
        Me.Controls.Add(Me.Label1)
        Me.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "ThemeChooser"
        Me.ShowInTaskbar = False
        Me.Text = "Change Theme"
        Me.TopMost = True
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents LabelWindowStateClose As System.Windows.Forms.Label
    Friend WithEvents ThemeListBox As System.Windows.Forms.ListBox
End Class
