<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Taskbar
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Taskbar))
        Me.TimeLabelTimer = New System.Windows.Forms.Timer(Me.components)
        Me.EjectButton = New System.Windows.Forms.PictureBox
        Me.ContextMenuStripEjectButton = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemQuit = New System.Windows.Forms.ToolStripMenuItem
        Me.WaitingForCloseTimer = New System.Windows.Forms.Timer(Me.components)
        Me.StartButton = New System.Windows.Forms.PictureBox
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.ItemsPanel = New System.Windows.Forms.Panel
        Me.TimeLabel = New System.Windows.Forms.Label
        Me.Warning = New System.Windows.Forms.PictureBox
        Me.PictureBox3 = New System.Windows.Forms.PictureBox
        Me.WarningLabel = New System.Windows.Forms.Label
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.TimerShowST = New System.Windows.Forms.Timer(Me.components)
        Me.TimerHideST = New System.Windows.Forms.Timer(Me.components)
        Me.TimerStartup = New System.Windows.Forms.Timer(Me.components)
        Me.TimerClosedown = New System.Windows.Forms.Timer(Me.components)
        Me.TimerEveryMinute = New System.Windows.Forms.Timer(Me.components)
        CType(Me.EjectButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStripEjectButton.SuspendLayout()
        CType(Me.StartButton, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel1.SuspendLayout()
        CType(Me.Warning, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TimeLabelTimer
        '
        Me.TimeLabelTimer.Enabled = True
        '
        'EjectButton
        '
        Me.EjectButton.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EjectButton.BackColor = System.Drawing.Color.Transparent
        Me.EjectButton.ContextMenuStrip = Me.ContextMenuStripEjectButton
        Me.EjectButton.Image = My.Resources.Resources.close
        Me.EjectButton.Location = New System.Drawing.Point(916, 11)
        Me.EjectButton.Name = "EjectButton"
        Me.EjectButton.Size = New System.Drawing.Size(20, 20)
        Me.EjectButton.TabIndex = 19
        Me.EjectButton.TabStop = False
        '
        'ContextMenuStripEjectButton
        '
        Me.ContextMenuStripEjectButton.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemQuit})
        Me.ContextMenuStripEjectButton.Name = "ContextMenuStripEjectButton"
        Me.ContextMenuStripEjectButton.Size = New System.Drawing.Size(164, 26)
        '
        'ToolStripMenuItemQuit
        '
        Me.ToolStripMenuItemQuit.Name = "ToolStripMenuItemQuit"
        Me.ToolStripMenuItemQuit.Size = New System.Drawing.Size(163, 22)
        Me.ToolStripMenuItemQuit.Text = "Open Quit Menu"
        '
        'WaitingForCloseTimer
        '
        Me.WaitingForCloseTimer.Interval = 1000
        '
        'StartButton
        '
        Me.StartButton.AccessibleName = ""
        Me.StartButton.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.StartButton.Dock = System.Windows.Forms.DockStyle.Left
        Me.StartButton.Location = New System.Drawing.Point(0, 0)
        Me.StartButton.Name = "StartButton"
        Me.StartButton.Size = New System.Drawing.Size(56, 40)
        Me.StartButton.TabIndex = 15
        Me.StartButton.TabStop = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.BackColor = System.Drawing.Color.DimGray
        Me.Panel1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel1.Controls.Add(Me.Panel3)
        Me.Panel1.Controls.Add(Me.ItemsPanel)
        Me.Panel1.Controls.Add(Me.TimeLabel)
        Me.Panel1.Controls.Add(Me.Warning)
        Me.Panel1.Controls.Add(Me.EjectButton)
        Me.Panel1.Controls.Add(Me.PictureBox3)
        Me.Panel1.Controls.Add(Me.WarningLabel)
        Me.Panel1.Controls.Add(Me.TextBox1)
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(1014, 40)
        Me.Panel1.TabIndex = 1
        '
        'Panel3
        '
        Me.Panel3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel3.BackColor = System.Drawing.Color.Transparent
        Me.Panel3.Location = New System.Drawing.Point(738, 4)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(128, 32)
        Me.Panel3.TabIndex = 34
        Me.Panel3.Visible = False
        '
        'ItemsPanel
        '
        Me.ItemsPanel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Top) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ItemsPanel.BackColor = System.Drawing.Color.Transparent
        Me.ItemsPanel.Location = New System.Drawing.Point(58, 0)
        Me.ItemsPanel.Name = "ItemsPanel"
        Me.ItemsPanel.Size = New System.Drawing.Size(705, 40)
        Me.ItemsPanel.TabIndex = 18
        '
        'TimeLabel
        '
        Me.TimeLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TimeLabel.AutoSize = True
        Me.TimeLabel.BackColor = System.Drawing.Color.Transparent
        Me.TimeLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeLabel.ForeColor = System.Drawing.Color.White
        Me.TimeLabel.Location = New System.Drawing.Point(943, 12)
        Me.TimeLabel.Name = "TimeLabel"
        Me.TimeLabel.Size = New System.Drawing.Size(61, 15)
        Me.TimeLabel.TabIndex = 5
        Me.TimeLabel.Text = "EE:EE:EE"
        Me.TimeLabel.TextAlign = System.Drawing.ContentAlignment.TopRight
        '
        'Warning
        '
        Me.Warning.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Warning.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Warning.Location = New System.Drawing.Point(777, 7)
        Me.Warning.Name = "Warning"
        Me.Warning.Size = New System.Drawing.Size(18, 18)
        Me.Warning.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.Warning.TabIndex = 24
        Me.Warning.TabStop = False
        Me.Warning.Visible = False
        '
        'PictureBox3
        '
        Me.PictureBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PictureBox3.BackColor = System.Drawing.Color.Transparent
        Me.PictureBox3.Image = My.Resources.Resources.mode_seamless
        Me.PictureBox3.Location = New System.Drawing.Point(889, 11)
        Me.PictureBox3.Name = "PictureBox3"
        Me.PictureBox3.Size = New System.Drawing.Size(20, 20)
        Me.PictureBox3.TabIndex = 27
        Me.PictureBox3.TabStop = False
        Me.PictureBox3.Visible = False
        '
        'WarningLabel
        '
        Me.WarningLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WarningLabel.BackColor = System.Drawing.Color.White
        Me.WarningLabel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.WarningLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.WarningLabel.ForeColor = System.Drawing.Color.Black
        Me.WarningLabel.Location = New System.Drawing.Point(777, 24)
        Me.WarningLabel.Name = "WarningLabel"
        Me.WarningLabel.Size = New System.Drawing.Size(18, 10)
        Me.WarningLabel.TabIndex = 25
        Me.WarningLabel.Text = "hc"
        Me.WarningLabel.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.WarningLabel.Visible = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(604, 13)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 33
        '
        'TimerShowST
        '
        Me.TimerShowST.Interval = 1
        '
        'TimerHideST
        '
        Me.TimerHideST.Interval = 1
        '
        'TimerStartup
        '
        Me.TimerStartup.Interval = 50
        '
        'TimerClosedown
        '
        Me.TimerClosedown.Interval = 10
        '
        'TimerEveryMinute
        '
        Me.TimerEveryMinute.Enabled = True
        Me.TimerEveryMinute.Interval = 60000
        '
        'Taskbar
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1014, 40)
        Me.Controls.Add(Me.StartButton)
        Me.Controls.Add(Me.Panel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Taskbar"
        Me.Opacity = 0
        Me.ShowInTaskbar = False
        Me.Text = "Taskbar"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.EjectButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStripEjectButton.ResumeLayout(False)
        CType(Me.StartButton, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        CType(Me.Warning, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox3, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TimeLabelTimer As System.Windows.Forms.Timer
    Friend WithEvents WaitingForCloseTimer As System.Windows.Forms.Timer
    Friend WithEvents StartButton As System.Windows.Forms.PictureBox
    Friend WithEvents EjectButton As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ItemsPanel As System.Windows.Forms.Panel
    Friend WithEvents Warning As System.Windows.Forms.PictureBox
    Friend WithEvents WarningLabel As System.Windows.Forms.Label
    Friend WithEvents ContextMenuStripEjectButton As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PictureBox3 As System.Windows.Forms.PictureBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents TimerShowST As System.Windows.Forms.Timer
    Friend WithEvents TimerHideST As System.Windows.Forms.Timer
    Friend WithEvents TimerStartup As System.Windows.Forms.Timer
    Friend WithEvents TimerClosedown As System.Windows.Forms.Timer
    Friend WithEvents TimerEveryMinute As System.Windows.Forms.Timer
    Friend WithEvents TimeLabel As System.Windows.Forms.Label
End Class
