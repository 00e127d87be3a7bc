<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TaskScreenDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(TaskScreenDialog))
        Me.CarryOnButton = New System.Windows.Forms.Button()
        Me.MoreStuffListView = New System.Windows.Forms.ListView()
        Me.BannerPanel = New System.Windows.Forms.Panel()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.TopFeaturesListView = New System.Windows.Forms.ListView()
        Me.TopFeaturesLabel = New System.Windows.Forms.Label()
        Me.TasksListView = New System.Windows.Forms.ListView()
        Me.TasksLabel = New System.Windows.Forms.Label()
        Me.RecentItemsListView = New System.Windows.Forms.ListView()
        Me.OpenRecentLabel = New System.Windows.Forms.Label()
        Me.BannerPanel.SuspendLayout()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.MainPanel.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CarryOnButton
        '
        Me.CarryOnButton.BackColor = System.Drawing.Color.WhiteSmoke
        Me.CarryOnButton.Cursor = System.Windows.Forms.Cursors.Hand
        Me.CarryOnButton.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.CarryOnButton.Font = New System.Drawing.Font("Microsoft Sans Serif", 16.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CarryOnButton.Location = New System.Drawing.Point(427, 268)
        Me.CarryOnButton.Name = "CarryOnButton"
        Me.CarryOnButton.Size = New System.Drawing.Size(198, 119)
        Me.CarryOnButton.TabIndex = 0
        Me.CarryOnButton.Text = "Continue"
        Me.CarryOnButton.UseVisualStyleBackColor = False
        '
        'MoreStuffListView
        '
        Me.MoreStuffListView.BackColor = System.Drawing.Color.WhiteSmoke
        Me.MoreStuffListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.MoreStuffListView.Location = New System.Drawing.Point(9, 268)
        Me.MoreStuffListView.Name = "MoreStuffListView"
        Me.MoreStuffListView.Size = New System.Drawing.Size(407, 119)
        Me.MoreStuffListView.TabIndex = 6
        Me.MoreStuffListView.UseCompatibleStateImageBehavior = False
        Me.MoreStuffListView.View = System.Windows.Forms.View.List
        '
        'BannerPanel
        '
        Me.BannerPanel.BackColor = System.Drawing.Color.Transparent
        Me.BannerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.BannerPanel.Controls.Add(Me.PictureBox1)
        Me.BannerPanel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BannerPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.BannerPanel.Location = New System.Drawing.Point(0, 0)
        Me.BannerPanel.Name = "BannerPanel"
        Me.BannerPanel.Size = New System.Drawing.Size(636, 106)
        Me.BannerPanel.TabIndex = 3
        '
        'PictureBox1
        '
        Me.PictureBox1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PictureBox1.Image = CType(resources.GetObject("PictureBox1.Image"), System.Drawing.Image)
        Me.PictureBox1.Location = New System.Drawing.Point(130, 5)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(360, 92)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.Zoom
        Me.PictureBox1.TabIndex = 0
        Me.PictureBox1.TabStop = False
        '
        'MainPanel
        '
        Me.MainPanel.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.MainPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.MainPanel.Controls.Add(Me.Panel1)
        Me.MainPanel.Controls.Add(Me.BannerPanel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.MainPanel.Location = New System.Drawing.Point(0, 0)
        Me.MainPanel.Name = "MainPanel"
        Me.MainPanel.Size = New System.Drawing.Size(638, 505)
        Me.MainPanel.TabIndex = 5
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.White
        Me.Panel1.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel1.Controls.Add(Me.TopFeaturesListView)
        Me.Panel1.Controls.Add(Me.CarryOnButton)
        Me.Panel1.Controls.Add(Me.MoreStuffListView)
        Me.Panel1.Controls.Add(Me.TopFeaturesLabel)
        Me.Panel1.Controls.Add(Me.TasksListView)
        Me.Panel1.Controls.Add(Me.TasksLabel)
        Me.Panel1.Controls.Add(Me.RecentItemsListView)
        Me.Panel1.Controls.Add(Me.OpenRecentLabel)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 106)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(636, 397)
        Me.Panel1.TabIndex = 10
        '
        'TopFeaturesListView
        '
        Me.TopFeaturesListView.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TopFeaturesListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TopFeaturesListView.Location = New System.Drawing.Point(427, 31)
        Me.TopFeaturesListView.Name = "TopFeaturesListView"
        Me.TopFeaturesListView.Size = New System.Drawing.Size(198, 227)
        Me.TopFeaturesListView.TabIndex = 9
        Me.TopFeaturesListView.UseCompatibleStateImageBehavior = False
        Me.TopFeaturesListView.View = System.Windows.Forms.View.List
        '
        'TopFeaturesLabel
        '
        Me.TopFeaturesLabel.AutoSize = True
        Me.TopFeaturesLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TopFeaturesLabel.Location = New System.Drawing.Point(424, 9)
        Me.TopFeaturesLabel.Name = "TopFeaturesLabel"
        Me.TopFeaturesLabel.Size = New System.Drawing.Size(51, 16)
        Me.TopFeaturesLabel.TabIndex = 8
        Me.TopFeaturesLabel.Text = "Videos"
        '
        'TasksListView
        '
        Me.TasksListView.BackColor = System.Drawing.Color.WhiteSmoke
        Me.TasksListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TasksListView.Location = New System.Drawing.Point(218, 31)
        Me.TasksListView.Name = "TasksListView"
        Me.TasksListView.Size = New System.Drawing.Size(198, 227)
        Me.TasksListView.TabIndex = 7
        Me.TasksListView.UseCompatibleStateImageBehavior = False
        Me.TasksListView.View = System.Windows.Forms.View.List
        '
        'TasksLabel
        '
        Me.TasksLabel.AutoSize = True
        Me.TasksLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TasksLabel.Location = New System.Drawing.Point(215, 9)
        Me.TasksLabel.Name = "TasksLabel"
        Me.TasksLabel.Size = New System.Drawing.Size(55, 16)
        Me.TasksLabel.TabIndex = 6
        Me.TasksLabel.Text = "How To"
        '
        'RecentItemsListView
        '
        Me.RecentItemsListView.BackColor = System.Drawing.Color.WhiteSmoke
        Me.RecentItemsListView.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RecentItemsListView.Location = New System.Drawing.Point(9, 31)
        Me.RecentItemsListView.Name = "RecentItemsListView"
        Me.RecentItemsListView.Size = New System.Drawing.Size(198, 227)
        Me.RecentItemsListView.TabIndex = 5
        Me.RecentItemsListView.UseCompatibleStateImageBehavior = False
        Me.RecentItemsListView.View = System.Windows.Forms.View.List
        '
        'OpenRecentLabel
        '
        Me.OpenRecentLabel.AutoSize = True
        Me.OpenRecentLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OpenRecentLabel.Location = New System.Drawing.Point(6, 9)
        Me.OpenRecentLabel.Name = "OpenRecentLabel"
        Me.OpenRecentLabel.Size = New System.Drawing.Size(143, 16)
        Me.OpenRecentLabel.TabIndex = 1
        Me.OpenRecentLabel.Text = "Open a Recent Project"
        '
        'TaskScreenDialog
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(638, 505)
        Me.Controls.Add(Me.MainPanel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.None
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TaskScreenDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "TaskScreenDialog"
        Me.TopMost = True
        Me.BannerPanel.ResumeLayout(False)
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.MainPanel.ResumeLayout(False)
        Me.Panel1.ResumeLayout(False)
        Me.Panel1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents CarryOnButton As System.Windows.Forms.Button
    Friend WithEvents BannerPanel As System.Windows.Forms.Panel
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents MoreStuffListView As System.Windows.Forms.ListView
    Friend WithEvents PictureBox1 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents TopFeaturesListView As System.Windows.Forms.ListView
    Friend WithEvents TopFeaturesLabel As System.Windows.Forms.Label
    Friend WithEvents TasksListView As System.Windows.Forms.ListView
    Friend WithEvents TasksLabel As System.Windows.Forms.Label
    Friend WithEvents RecentItemsListView As System.Windows.Forms.ListView
    Friend WithEvents OpenRecentLabel As System.Windows.Forms.Label
End Class
