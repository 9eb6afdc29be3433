<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Startmenu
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
        Me.StartMenuBackgroundImage = New System.Windows.Forms.PictureBox()
        Me.ApplicationsPanel = New System.Windows.Forms.FlowLayoutPanel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.ListViewSearch = New System.Windows.Forms.ListView()
        Me.ColumnHeaderName = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeaderLocation = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.FlowLayoutPanel1 = New System.Windows.Forms.FlowLayoutPanel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.ShowMeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.HideMeTimer = New System.Windows.Forms.Timer(Me.components)
        Me.Button3 = New System.Windows.Forms.Button()
        Me.VScrollBar1 = New System.Windows.Forms.VScrollBar()
        CType(Me.StartMenuBackgroundImage, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ApplicationsPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'StartMenuBackgroundImage
        '
        Me.StartMenuBackgroundImage.BackgroundImageLayout = System.Windows.Forms.ImageLayout.None
        Me.StartMenuBackgroundImage.Dock = System.Windows.Forms.DockStyle.Top
        Me.StartMenuBackgroundImage.Location = New System.Drawing.Point(0, 0)
        Me.StartMenuBackgroundImage.Name = "StartMenuBackgroundImage"
        Me.StartMenuBackgroundImage.Size = New System.Drawing.Size(340, 459)
        Me.StartMenuBackgroundImage.TabIndex = 0
        Me.StartMenuBackgroundImage.TabStop = False
        '
        'ApplicationsPanel
        '
        Me.ApplicationsPanel.AutoScroll = True
        Me.ApplicationsPanel.BackColor = System.Drawing.Color.Transparent
        Me.ApplicationsPanel.Controls.Add(Me.Label1)
        Me.ApplicationsPanel.Location = New System.Drawing.Point(14, 64)
        Me.ApplicationsPanel.Name = "ApplicationsPanel"
        Me.ApplicationsPanel.Size = New System.Drawing.Size(301, 356)
        Me.ApplicationsPanel.TabIndex = 7
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(3, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 1)
        Me.Label1.TabIndex = 8
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(14, 426)
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(301, 20)
        Me.TextBox1.TabIndex = 1
        '
        'ListViewSearch
        '
        Me.ListViewSearch.Activation = System.Windows.Forms.ItemActivation.TwoClick
        Me.ListViewSearch.AllowColumnReorder = True
        Me.ListViewSearch.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.ListViewSearch.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeaderName, Me.ColumnHeaderLocation})
        Me.ListViewSearch.FullRowSelect = True
        Me.ListViewSearch.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.Nonclickable
        Me.ListViewSearch.Location = New System.Drawing.Point(14, 64)
        Me.ListViewSearch.MultiSelect = False
        Me.ListViewSearch.Name = "ListViewSearch"
        Me.ListViewSearch.Size = New System.Drawing.Size(301, 356)
        Me.ListViewSearch.TabIndex = 12
        Me.ListViewSearch.TabStop = False
        Me.ListViewSearch.UseCompatibleStateImageBehavior = False
        Me.ListViewSearch.View = System.Windows.Forms.View.Details
        Me.ListViewSearch.Visible = False
        '
        'ColumnHeaderName
        '
        Me.ColumnHeaderName.Text = "Name"
        Me.ColumnHeaderName.Width = 122
        '
        'ColumnHeaderLocation
        '
        Me.ColumnHeaderLocation.Text = "Location"
        Me.ColumnHeaderLocation.Width = 146
        '
        'FlowLayoutPanel1
        '
        Me.FlowLayoutPanel1.BackColor = System.Drawing.Color.White
        Me.FlowLayoutPanel1.Location = New System.Drawing.Point(0, 7)
        Me.FlowLayoutPanel1.Name = "FlowLayoutPanel1"
        Me.FlowLayoutPanel1.Size = New System.Drawing.Size(280, 19)
        Me.FlowLayoutPanel1.TabIndex = 16
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.Transparent
        Me.Panel1.Controls.Add(Me.FlowLayoutPanel1)
        Me.Panel1.Location = New System.Drawing.Point(16, 385)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(297, 33)
        Me.Panel1.TabIndex = 17
        '
        'ShowMeTimer
        '
        Me.ShowMeTimer.Interval = 10
        '
        'HideMeTimer
        '
        Me.HideMeTimer.Interval = 10
        '
        'Button3
        '
        Me.Button3.BackColor = System.Drawing.Color.White
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Microsoft Sans Serif", 6.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.Location = New System.Drawing.Point(296, 427)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(18, 18)
        Me.Button3.TabIndex = 18
        Me.Button3.Text = "x"
        Me.Button3.TextAlign = System.Drawing.ContentAlignment.TopCenter
        Me.Button3.UseVisualStyleBackColor = False
        Me.Button3.Visible = False
        '
        'VScrollBar1
        '
        Me.VScrollBar1.Enabled = False
        Me.VScrollBar1.LargeChange = 100
        Me.VScrollBar1.Location = New System.Drawing.Point(298, 64)
        Me.VScrollBar1.Name = "VScrollBar1"
        Me.VScrollBar1.Size = New System.Drawing.Size(17, 356)
        Me.VScrollBar1.TabIndex = 19
        '
        'Startmenu
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(340, 459)
        Me.Controls.Add(Me.ListViewSearch)
        Me.Controls.Add(Me.VScrollBar1)
        Me.Controls.Add(Me.Button3)
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.StartMenuBackgroundImage)
        Me.Controls.Add(Me.ApplicationsPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.Name = "Startmenu"
        Me.Opacity = 0.0R
        Me.ShowInTaskbar = False
        Me.Text = "Startmenu"
        Me.TopMost = True
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(255, Byte), Integer))
        CType(Me.StartMenuBackgroundImage, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ApplicationsPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StartMenuBackgroundImage As System.Windows.Forms.PictureBox
    Friend WithEvents ApplicationsPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents ListViewSearch As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderName As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderLocation As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FlowLayoutPanel1 As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents ShowMeTimer As System.Windows.Forms.Timer
    Friend WithEvents HideMeTimer As System.Windows.Forms.Timer
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents VScrollBar1 As System.Windows.Forms.VScrollBar
End Class
