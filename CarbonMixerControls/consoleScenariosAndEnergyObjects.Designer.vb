<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class consoleScenariosAndEnergyObjects
    Inherits System.Windows.Forms.UserControl

    'UserControl1 overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(consoleScenariosAndEnergyObjects))
        Me.sizer = New C1.Win.C1Sizer.C1Sizer()
        Me.DatabaseEditorPanel = New CarbonMixerControls.DatabaseEditorPanel()
        Me.projectGrid = New C1.Win.C1TrueDBGrid.C1TrueDBGrid()
        Me.DesktopPanel = New CarbonMixerControls.DesktopPanel()
        Me.TreeView = New CarbonMixerControls.ProjectExplorerTree()
        Me.cmEnergySytemsIOGrid = New CarbonMixerControls.ctrlEnergySytemsIOGrid()
        Me.TreeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.cmScenariosIOGrid = New CarbonMixerControls.ctrlScenariosIOGrid()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ContextMenuStrip2 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ChangeBackgroundImageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.sizer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.sizer.SuspendLayout()
        CType(Me.projectGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuStrip2.SuspendLayout()
        Me.SuspendLayout()
        '
        'sizer
        '
        Me.sizer.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(219, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.sizer.Controls.Add(Me.DatabaseEditorPanel)
        Me.sizer.Controls.Add(Me.projectGrid)
        Me.sizer.Controls.Add(Me.DesktopPanel)
        Me.sizer.Controls.Add(Me.TreeView)
        Me.sizer.Controls.Add(Me.cmEnergySytemsIOGrid)
        Me.sizer.Controls.Add(Me.cmScenariosIOGrid)
        Me.sizer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.sizer.GridDefinition = "51.6025641025641:True:False;44.5512820512821:False:False;" & vbTab & "48.8322717622081:True:Fa" & _
            "lse;48.619957537155:False:False;"
        Me.sizer.Location = New System.Drawing.Point(0, 0)
        Me.sizer.Name = "sizer"
        Me.sizer.Size = New System.Drawing.Size(471, 312)
        Me.sizer.TabIndex = 1
        Me.sizer.Text = "C1Sizer1"
        '
        'DatabaseEditorPanel
        '
        Me.DatabaseEditorPanel.CmData = Nothing
        Me.DatabaseEditorPanel.DataTab = Nothing
        Me.DatabaseEditorPanel.Location = New System.Drawing.Point(4, 4)
        Me.DatabaseEditorPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DatabaseEditorPanel.Name = "DatabaseEditorPanel"
        Me.DatabaseEditorPanel.ProjectFile = Nothing
        Me.DatabaseEditorPanel.Size = New System.Drawing.Size(463, 161)
        Me.DatabaseEditorPanel.TabIndex = 6
        Me.DatabaseEditorPanel.UIConsole = Nothing
        '
        'projectGrid
        '
        Me.projectGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.projectGrid.CaptionHeight = 410
        Me.projectGrid.EmptyRows = True
        Me.projectGrid.GroupByCaption = "Drag a column header here to group by that column"
        Me.projectGrid.Images.Add(CType(resources.GetObject("projectGrid.Images"), System.Drawing.Image))
        Me.projectGrid.Location = New System.Drawing.Point(238, 169)
        Me.projectGrid.Name = "projectGrid"
        Me.projectGrid.PreviewInfo.Location = New System.Drawing.Point(238, 169)
        Me.projectGrid.PreviewInfo.Size = New System.Drawing.Size(0, 0)
        Me.projectGrid.PreviewInfo.ZoomFactor = 75.0R
        Me.projectGrid.PrintInfo.PageSettings = CType(resources.GetObject("projectGrid.PrintInfo.PageSettings"), System.Drawing.Printing.PageSettings)
        Me.projectGrid.RowDivider.Color = System.Drawing.Color.DarkGray
        Me.projectGrid.RowDivider.Style = C1.Win.C1TrueDBGrid.LineStyleEnum.None
        Me.projectGrid.Size = New System.Drawing.Size(229, 139)
        Me.projectGrid.TabIndex = 5
        Me.projectGrid.Text = "C1TrueDBGrid1"
        Me.projectGrid.VisualStyle = C1.Win.C1TrueDBGrid.VisualStyle.Office2007Blue
        Me.projectGrid.PropBag = resources.GetString("projectGrid.PropBag")
        '
        'DesktopPanel
        '
        Me.DesktopPanel.AutoScroll = True
        Me.DesktopPanel.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DesktopPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.DesktopPanel.DatabaseEditorPanel = Nothing
        Me.DesktopPanel.Location = New System.Drawing.Point(4, 4)
        Me.DesktopPanel.Name = "DesktopPanel"
        Me.DesktopPanel.Size = New System.Drawing.Size(463, 161)
        Me.DesktopPanel.TabIndex = 3
        '
        'TreeView
        '
        Me.TreeView.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.TreeView.CmData = Nothing
        Me.TreeView.EnergySystemsGrid = Me.cmEnergySytemsIOGrid
        Me.TreeView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView.HideSelection = False
        Me.TreeView.ImageIndex = 0
        Me.TreeView.ImageList = Me.TreeImages
        Me.TreeView.Location = New System.Drawing.Point(4, 169)
        Me.TreeView.Name = "TreeView"
        Me.TreeView.ProjectGrid = Me.projectGrid
        Me.TreeView.ScenariosGrid = Me.cmScenariosIOGrid
        Me.TreeView.SelectedImageIndex = 0
        Me.TreeView.Size = New System.Drawing.Size(230, 139)
        Me.TreeView.TabIndex = 4
        '
        'cmEnergySytemsIOGrid
        '
        Me.cmEnergySytemsIOGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.cmEnergySytemsIOGrid.Location = New System.Drawing.Point(238, 169)
        Me.cmEnergySytemsIOGrid.Name = "cmEnergySytemsIOGrid"
        Me.cmEnergySytemsIOGrid.Size = New System.Drawing.Size(229, 139)
        Me.cmEnergySytemsIOGrid.TabIndex = 1
        '
        'TreeImages
        '
        Me.TreeImages.ImageStream = CType(resources.GetObject("TreeImages.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.TreeImages.TransparentColor = System.Drawing.Color.Transparent
        Me.TreeImages.Images.SetKeyName(0, "Default")
        Me.TreeImages.Images.SetKeyName(1, "Project")
        Me.TreeImages.Images.SetKeyName(2, "Scenario")
        Me.TreeImages.Images.SetKeyName(3, "Scenarios")
        Me.TreeImages.Images.SetKeyName(4, "30-Boiler")
        Me.TreeImages.Images.SetKeyName(5, "10-Building")
        Me.TreeImages.Images.SetKeyName(6, "32-CHP")
        Me.TreeImages.Images.SetKeyName(7, "36-Grid")
        Me.TreeImages.Images.SetKeyName(8, "30-HeatPump")
        Me.TreeImages.Images.SetKeyName(9, "20-PV")
        Me.TreeImages.Images.SetKeyName(10, "20-SHW")
        Me.TreeImages.Images.SetKeyName(11, "999-Unknown")
        Me.TreeImages.Images.SetKeyName(12, "20-Wind")
        '
        'cmScenariosIOGrid
        '
        Me.cmScenariosIOGrid.BackColor = System.Drawing.Color.FromArgb(CType(CType(231, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.cmScenariosIOGrid.Location = New System.Drawing.Point(238, 169)
        Me.cmScenariosIOGrid.Name = "cmScenariosIOGrid"
        Me.cmScenariosIOGrid.Size = New System.Drawing.Size(229, 139)
        Me.cmScenariosIOGrid.TabIndex = 2
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'ContextMenuStrip2
        '
        Me.ContextMenuStrip2.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ChangeBackgroundImageToolStripMenuItem})
        Me.ContextMenuStrip2.Name = "ContextMenuStrip2"
        Me.ContextMenuStrip2.Size = New System.Drawing.Size(219, 26)
        '
        'ChangeBackgroundImageToolStripMenuItem
        '
        Me.ChangeBackgroundImageToolStripMenuItem.Name = "ChangeBackgroundImageToolStripMenuItem"
        Me.ChangeBackgroundImageToolStripMenuItem.Size = New System.Drawing.Size(218, 22)
        Me.ChangeBackgroundImageToolStripMenuItem.Text = "Change Background Image"
        '
        'consoleScenariosAndEnergyObjects
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.sizer)
        Me.Name = "consoleScenariosAndEnergyObjects"
        Me.Size = New System.Drawing.Size(471, 312)
        CType(Me.sizer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.sizer.ResumeLayout(False)
        CType(Me.projectGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuStrip2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Public WithEvents sizer As C1.Win.C1Sizer.C1Sizer
    Public WithEvents cmScenariosIOGrid As CarbonMixerControls.ctrlScenariosIOGrid
    Public WithEvents cmEnergySytemsIOGrid As CarbonMixerControls.ctrlEnergySytemsIOGrid
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ContextMenuStrip2 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ChangeBackgroundImageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Public WithEvents DesktopPanel As CarbonMixerControls.DesktopPanel
    Friend WithEvents TreeView As CarbonMixerControls.ProjectExplorerTree
    Friend WithEvents TreeImages As System.Windows.Forms.ImageList
    Friend WithEvents projectGrid As C1.Win.C1TrueDBGrid.C1TrueDBGrid
    Public WithEvents DatabaseEditorPanel As CarbonMixerControls.DatabaseEditorPanel

End Class
