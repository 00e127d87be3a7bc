<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SearchAndFilterControl
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SearchAndFilterControl))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Dim GlazingNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Glazing")
        Dim LightingNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Lighting")
        Dim InsulationNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Insulation")
        Dim BuildingNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Building", New System.Windows.Forms.TreeNode() {GlazingNode, LightingNode, InsulationNode})
        Dim PVNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("PV")
        Dim WindNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Wind")
        Dim SHWNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("SHW")
        Dim BoilerNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Boiler")
        Dim CHPNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("CHP")
        Dim HeatPumpNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Heat Pump")
        Dim FuelTableNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Fuel Table")
        Dim SuppliersNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("Suppliers")
        Dim AllNode As System.Windows.Forms.TreeNode = New System.Windows.Forms.TreeNode("All", New System.Windows.Forms.TreeNode() {BuildingNode, PVNode, WindNode, SHWNode, BoilerNode, CHPNode, HeatPumpNode, FuelTableNode, SuppliersNode})
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.NewEnergyObjectMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.NewBuildingToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.DomesticToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GenericEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SAPInputToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewGlazingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewLightingMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewInsulationMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewWindTurbineMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimpleWindCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomWindEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewPVToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.SimplePVCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomPVEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem4 = New System.Windows.Forms.ToolStripMenuItem
        Me.SimpleSHWCalculatorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CustomSHWEditorToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewCHPSystemToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewBiolerToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewHeatPumpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GridView = New System.Windows.Forms.DataGridView
        Me.NameColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DescriptionColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SupplierColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EditorTypeColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.FilterPanel = New System.Windows.Forms.Panel
        Me.Label2 = New System.Windows.Forms.Label
        Me.SupplierCheckBox = New System.Windows.Forms.CheckBox
        Me.DescriptionCheckBox = New System.Windows.Forms.CheckBox
        Me.NameCheckBox = New System.Windows.Forms.CheckBox
        Me.AllCheckBox = New System.Windows.Forms.CheckBox
        Me.FilterTextBox = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Banner = New CarbonMixerControls.EnergyObjectExplorerBanner
        Me.TreeView = New System.Windows.Forms.TreeView
        Me.TreeImages = New System.Windows.Forms.ImageList(Me.components)
        Me.NewFuelTableMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.NewSupplierMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.IncludeIncompleteCheckBox = New System.Windows.Forms.CheckBox
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.NewEnergyObjectMenu.SuspendLayout()
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.FilterPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BackColor = System.Drawing.Color.Navy
        Me.C1Sizer1.ContextMenuStrip = Me.NewEnergyObjectMenu
        Me.C1Sizer1.Controls.Add(Me.GridView)
        Me.C1Sizer1.Controls.Add(Me.FilterPanel)
        Me.C1Sizer1.Controls.Add(Me.Banner)
        Me.C1Sizer1.Controls.Add(Me.TreeView)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "6.86813186813187:False:True;89.8351648351648:False:False;" & Global.Microsoft.VisualBasic.ChrW(9) & "18.75:True:False;54.4811320" & _
            "754717:True:False;24.8820754716981:False:False;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(848, 364)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'NewEnergyObjectMenu
        '
        Me.NewEnergyObjectMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.NewBuildingToolStripMenuItem, Me.NewGlazingMenuItem, Me.NewLightingMenuItem, Me.NewInsulationMenuItem, Me.NewWindTurbineMenuItem, Me.NewPVToolStripMenuItem, Me.ToolStripMenuItem4, Me.NewCHPSystemToolStripMenuItem, Me.NewBiolerToolStripMenuItem, Me.NewHeatPumpToolStripMenuItem})
        Me.NewEnergyObjectMenu.Name = "NewEnergyObjectMenu"
        Me.NewEnergyObjectMenu.Size = New System.Drawing.Size(174, 224)
        '
        'NewBuildingToolStripMenuItem
        '
        Me.NewBuildingToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.DomesticToolStripMenuItem, Me.GenericEditorToolStripMenuItem, Me.SAPInputToolStripMenuItem})
        Me.NewBuildingToolStripMenuItem.Image = CType(resources.GetObject("NewBuildingToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewBuildingToolStripMenuItem.Name = "NewBuildingToolStripMenuItem"
        Me.NewBuildingToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewBuildingToolStripMenuItem.Text = "New Building"
        '
        'DomesticToolStripMenuItem
        '
        Me.DomesticToolStripMenuItem.Image = CType(resources.GetObject("DomesticToolStripMenuItem.Image"), System.Drawing.Image)
        Me.DomesticToolStripMenuItem.Name = "DomesticToolStripMenuItem"
        Me.DomesticToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.DomesticToolStripMenuItem.Text = "Domestic Calculator"
        '
        'GenericEditorToolStripMenuItem
        '
        Me.GenericEditorToolStripMenuItem.Name = "GenericEditorToolStripMenuItem"
        Me.GenericEditorToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.GenericEditorToolStripMenuItem.Text = "Custom Editor"
        '
        'SAPInputToolStripMenuItem
        '
        Me.SAPInputToolStripMenuItem.Name = "SAPInputToolStripMenuItem"
        Me.SAPInputToolStripMenuItem.Size = New System.Drawing.Size(181, 22)
        Me.SAPInputToolStripMenuItem.Text = "SAP Import"
        '
        'NewGlazingMenuItem
        '
        Me.NewGlazingMenuItem.Image = CType(resources.GetObject("NewGlazingMenuItem.Image"), System.Drawing.Image)
        Me.NewGlazingMenuItem.Name = "NewGlazingMenuItem"
        Me.NewGlazingMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewGlazingMenuItem.Text = "New Glazing"
        '
        'NewLightingMenuItem
        '
        Me.NewLightingMenuItem.Image = CType(resources.GetObject("NewLightingMenuItem.Image"), System.Drawing.Image)
        Me.NewLightingMenuItem.Name = "NewLightingMenuItem"
        Me.NewLightingMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewLightingMenuItem.Text = "New Lighting"
        '
        'NewInsulationMenuItem
        '
        Me.NewInsulationMenuItem.Image = CType(resources.GetObject("NewInsulationMenuItem.Image"), System.Drawing.Image)
        Me.NewInsulationMenuItem.Name = "NewInsulationMenuItem"
        Me.NewInsulationMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewInsulationMenuItem.Text = "New Insulation"
        '
        'NewWindTurbineMenuItem
        '
        Me.NewWindTurbineMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleWindCalculatorToolStripMenuItem, Me.CustomWindEditorToolStripMenuItem})
        Me.NewWindTurbineMenuItem.Image = CType(resources.GetObject("NewWindTurbineMenuItem.Image"), System.Drawing.Image)
        Me.NewWindTurbineMenuItem.Name = "NewWindTurbineMenuItem"
        Me.NewWindTurbineMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewWindTurbineMenuItem.Text = "New Wind Turbine"
        '
        'SimpleWindCalculatorToolStripMenuItem
        '
        Me.SimpleWindCalculatorToolStripMenuItem.Image = CType(resources.GetObject("SimpleWindCalculatorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SimpleWindCalculatorToolStripMenuItem.Name = "SimpleWindCalculatorToolStripMenuItem"
        Me.SimpleWindCalculatorToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SimpleWindCalculatorToolStripMenuItem.Text = "Simple Calculator"
        '
        'CustomWindEditorToolStripMenuItem
        '
        Me.CustomWindEditorToolStripMenuItem.Name = "CustomWindEditorToolStripMenuItem"
        Me.CustomWindEditorToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.CustomWindEditorToolStripMenuItem.Text = "Custom Editor"
        '
        'NewPVToolStripMenuItem
        '
        Me.NewPVToolStripMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimplePVCalculatorToolStripMenuItem, Me.CustomPVEditorToolStripMenuItem})
        Me.NewPVToolStripMenuItem.Image = CType(resources.GetObject("NewPVToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewPVToolStripMenuItem.Name = "NewPVToolStripMenuItem"
        Me.NewPVToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewPVToolStripMenuItem.Text = "New PV System"
        '
        'SimplePVCalculatorToolStripMenuItem
        '
        Me.SimplePVCalculatorToolStripMenuItem.Image = CType(resources.GetObject("SimplePVCalculatorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SimplePVCalculatorToolStripMenuItem.Name = "SimplePVCalculatorToolStripMenuItem"
        Me.SimplePVCalculatorToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SimplePVCalculatorToolStripMenuItem.Text = "Simple Calculator"
        '
        'CustomPVEditorToolStripMenuItem
        '
        Me.CustomPVEditorToolStripMenuItem.Name = "CustomPVEditorToolStripMenuItem"
        Me.CustomPVEditorToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.CustomPVEditorToolStripMenuItem.Text = "Custom Editor"
        '
        'ToolStripMenuItem4
        '
        Me.ToolStripMenuItem4.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SimpleSHWCalculatorToolStripMenuItem, Me.CustomSHWEditorToolStripMenuItem})
        Me.ToolStripMenuItem4.Image = CType(resources.GetObject("ToolStripMenuItem4.Image"), System.Drawing.Image)
        Me.ToolStripMenuItem4.Name = "ToolStripMenuItem4"
        Me.ToolStripMenuItem4.Size = New System.Drawing.Size(173, 22)
        Me.ToolStripMenuItem4.Text = "New SHW System"
        '
        'SimpleSHWCalculatorToolStripMenuItem
        '
        Me.SimpleSHWCalculatorToolStripMenuItem.Image = CType(resources.GetObject("SimpleSHWCalculatorToolStripMenuItem.Image"), System.Drawing.Image)
        Me.SimpleSHWCalculatorToolStripMenuItem.Name = "SimpleSHWCalculatorToolStripMenuItem"
        Me.SimpleSHWCalculatorToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.SimpleSHWCalculatorToolStripMenuItem.Text = "Simple Calculator"
        '
        'CustomSHWEditorToolStripMenuItem
        '
        Me.CustomSHWEditorToolStripMenuItem.Name = "CustomSHWEditorToolStripMenuItem"
        Me.CustomSHWEditorToolStripMenuItem.Size = New System.Drawing.Size(167, 22)
        Me.CustomSHWEditorToolStripMenuItem.Text = "Custom Editor"
        '
        'NewCHPSystemToolStripMenuItem
        '
        Me.NewCHPSystemToolStripMenuItem.Image = CType(resources.GetObject("NewCHPSystemToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewCHPSystemToolStripMenuItem.Name = "NewCHPSystemToolStripMenuItem"
        Me.NewCHPSystemToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewCHPSystemToolStripMenuItem.Text = "New CHP System"
        '
        'NewBiolerToolStripMenuItem
        '
        Me.NewBiolerToolStripMenuItem.Image = CType(resources.GetObject("NewBiolerToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewBiolerToolStripMenuItem.Name = "NewBiolerToolStripMenuItem"
        Me.NewBiolerToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewBiolerToolStripMenuItem.Text = "New Boiler"
        '
        'NewHeatPumpToolStripMenuItem
        '
        Me.NewHeatPumpToolStripMenuItem.Image = CType(resources.GetObject("NewHeatPumpToolStripMenuItem.Image"), System.Drawing.Image)
        Me.NewHeatPumpToolStripMenuItem.Name = "NewHeatPumpToolStripMenuItem"
        Me.NewHeatPumpToolStripMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewHeatPumpToolStripMenuItem.Text = "New Heat Pump"
        '
        'GridView
        '
        Me.GridView.AllowUserToAddRows = False
        Me.GridView.AllowUserToResizeRows = False
        Me.GridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.GridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.GridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.NameColumn, Me.DescriptionColumn, Me.SupplierColumn, Me.EditorTypeColumn})
        DataGridViewCellStyle1.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle1.BackColor = System.Drawing.SystemColors.Window
        DataGridViewCellStyle1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle1.ForeColor = System.Drawing.SystemColors.ControlText
        DataGridViewCellStyle1.SelectionBackColor = System.Drawing.SystemColors.Highlight
        DataGridViewCellStyle1.SelectionForeColor = System.Drawing.SystemColors.HighlightText
        DataGridViewCellStyle1.WrapMode = System.Windows.Forms.DataGridViewTriState.[False]
        Me.GridView.DefaultCellStyle = DataGridViewCellStyle1
        Me.GridView.GridColor = System.Drawing.Color.White
        Me.GridView.Location = New System.Drawing.Point(167, 33)
        Me.GridView.MultiSelect = False
        Me.GridView.Name = "GridView"
        Me.GridView.RowHeadersVisible = False
        Me.GridView.RowHeadersWidthSizeMode = System.Windows.Forms.DataGridViewRowHeadersWidthSizeMode.DisableResizing
        Me.GridView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.GridView.Size = New System.Drawing.Size(462, 327)
        Me.GridView.TabIndex = 7
        '
        'NameColumn
        '
        Me.NameColumn.DataPropertyName = "Name"
        Me.NameColumn.FillWeight = 200.0!
        Me.NameColumn.HeaderText = "Name"
        Me.NameColumn.Name = "NameColumn"
        Me.NameColumn.ReadOnly = True
        '
        'DescriptionColumn
        '
        Me.DescriptionColumn.DataPropertyName = "Description"
        Me.DescriptionColumn.HeaderText = "Description"
        Me.DescriptionColumn.Name = "DescriptionColumn"
        Me.DescriptionColumn.ReadOnly = True
        '
        'SupplierColumn
        '
        Me.SupplierColumn.DataPropertyName = "Supplier"
        Me.SupplierColumn.HeaderText = "Supplier"
        Me.SupplierColumn.Name = "SupplierColumn"
        Me.SupplierColumn.ReadOnly = True
        '
        'EditorTypeColumn
        '
        Me.EditorTypeColumn.DataPropertyName = "EditorType"
        Me.EditorTypeColumn.HeaderText = "Editor Type"
        Me.EditorTypeColumn.Name = "EditorTypeColumn"
        Me.EditorTypeColumn.ReadOnly = True
        '
        'FilterPanel
        '
        Me.FilterPanel.Controls.Add(Me.IncludeIncompleteCheckBox)
        Me.FilterPanel.Controls.Add(Me.Label2)
        Me.FilterPanel.Controls.Add(Me.SupplierCheckBox)
        Me.FilterPanel.Controls.Add(Me.DescriptionCheckBox)
        Me.FilterPanel.Controls.Add(Me.NameCheckBox)
        Me.FilterPanel.Controls.Add(Me.AllCheckBox)
        Me.FilterPanel.Controls.Add(Me.FilterTextBox)
        Me.FilterPanel.Controls.Add(Me.Label1)
        Me.FilterPanel.Location = New System.Drawing.Point(633, 33)
        Me.FilterPanel.Name = "FilterPanel"
        Me.FilterPanel.Padding = New System.Windows.Forms.Padding(5)
        Me.FilterPanel.Size = New System.Drawing.Size(211, 327)
        Me.FilterPanel.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(5, 47)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(71, 13)
        Me.Label2.TabIndex = 6
        Me.Label2.Text = "Search fields:"
        '
        'SupplierCheckBox
        '
        Me.SupplierCheckBox.AutoSize = True
        Me.SupplierCheckBox.Checked = True
        Me.SupplierCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.SupplierCheckBox.Enabled = False
        Me.SupplierCheckBox.Location = New System.Drawing.Point(27, 132)
        Me.SupplierCheckBox.Name = "SupplierCheckBox"
        Me.SupplierCheckBox.Size = New System.Drawing.Size(64, 17)
        Me.SupplierCheckBox.TabIndex = 4
        Me.SupplierCheckBox.Text = "Supplier"
        Me.SupplierCheckBox.UseVisualStyleBackColor = True
        '
        'DescriptionCheckBox
        '
        Me.DescriptionCheckBox.AutoSize = True
        Me.DescriptionCheckBox.Checked = True
        Me.DescriptionCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.DescriptionCheckBox.Enabled = False
        Me.DescriptionCheckBox.Location = New System.Drawing.Point(27, 109)
        Me.DescriptionCheckBox.Name = "DescriptionCheckBox"
        Me.DescriptionCheckBox.Size = New System.Drawing.Size(79, 17)
        Me.DescriptionCheckBox.TabIndex = 3
        Me.DescriptionCheckBox.Text = "Description"
        Me.DescriptionCheckBox.UseVisualStyleBackColor = True
        '
        'NameCheckBox
        '
        Me.NameCheckBox.AutoSize = True
        Me.NameCheckBox.Checked = True
        Me.NameCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.NameCheckBox.Enabled = False
        Me.NameCheckBox.Location = New System.Drawing.Point(27, 86)
        Me.NameCheckBox.Name = "NameCheckBox"
        Me.NameCheckBox.Size = New System.Drawing.Size(54, 17)
        Me.NameCheckBox.TabIndex = 2
        Me.NameCheckBox.Text = "Name"
        Me.NameCheckBox.UseVisualStyleBackColor = True
        '
        'AllCheckBox
        '
        Me.AllCheckBox.AutoSize = True
        Me.AllCheckBox.Checked = True
        Me.AllCheckBox.CheckState = System.Windows.Forms.CheckState.Checked
        Me.AllCheckBox.Location = New System.Drawing.Point(8, 63)
        Me.AllCheckBox.Name = "AllCheckBox"
        Me.AllCheckBox.Size = New System.Drawing.Size(37, 17)
        Me.AllCheckBox.TabIndex = 1
        Me.AllCheckBox.Text = "All"
        Me.AllCheckBox.UseVisualStyleBackColor = True
        '
        'FilterTextBox
        '
        Me.FilterTextBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.FilterTextBox.Location = New System.Drawing.Point(5, 20)
        Me.FilterTextBox.Name = "FilterTextBox"
        Me.FilterTextBox.Size = New System.Drawing.Size(201, 20)
        Me.FilterTextBox.TabIndex = 5
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Label1.Location = New System.Drawing.Point(5, 5)
        Me.Label1.Name = "Label1"
        Me.Label1.Padding = New System.Windows.Forms.Padding(0, 0, 0, 2)
        Me.Label1.Size = New System.Drawing.Size(59, 15)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Search for:"
        '
        'Banner
        '
        Me.Banner.ContextMenuStrip = Me.NewEnergyObjectMenu
        Me.Banner.Location = New System.Drawing.Point(4, 4)
        Me.Banner.Name = "Banner"
        Me.Banner.Size = New System.Drawing.Size(840, 25)
        Me.Banner.TabIndex = 2
        '
        'TreeView
        '
        Me.TreeView.ContextMenuStrip = Me.NewEnergyObjectMenu
        Me.TreeView.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TreeView.ImageIndex = 0
        Me.TreeView.ImageList = Me.TreeImages
        Me.TreeView.Location = New System.Drawing.Point(4, 33)
        Me.TreeView.Name = "TreeView"
        GlazingNode.ImageKey = "Glazing"
        GlazingNode.Name = "GlazingNode"
        GlazingNode.SelectedImageKey = "Glazing"
        GlazingNode.Tag = "Product:Glazing"
        GlazingNode.Text = "Glazing"
        LightingNode.ImageKey = "Lighting"
        LightingNode.Name = "LightingNode"
        LightingNode.SelectedImageKey = "Lighting"
        LightingNode.Text = "Lighting"
        InsulationNode.ImageKey = "Insulation"
        InsulationNode.Name = "InsulationNode"
        InsulationNode.SelectedImageKey = "Insulation"
        InsulationNode.Text = "Insulation"
        BuildingNode.ImageKey = "10-Building"
        BuildingNode.Name = "BuildingNode"
        BuildingNode.SelectedImageKey = "10-Building"
        BuildingNode.Tag = "EnergyObjectType='10-Building'"
        BuildingNode.Text = "Building"
        PVNode.ImageKey = "20-PV"
        PVNode.Name = "PVNode"
        PVNode.SelectedImageKey = "20-PV"
        PVNode.Tag = "EnergyObjectType='20-PV'"
        PVNode.Text = "PV"
        WindNode.ImageKey = "20-Wind"
        WindNode.Name = "WindNode"
        WindNode.SelectedImageKey = "20-Wind"
        WindNode.Tag = "EnergyObjectType='20-Wind'"
        WindNode.Text = "Wind"
        SHWNode.ImageKey = "20-SHW"
        SHWNode.Name = "SHWNode"
        SHWNode.SelectedImageKey = "20-SHW"
        SHWNode.Tag = "EnergyObjectType='20-SHW'"
        SHWNode.Text = "SHW"
        BoilerNode.ImageKey = "30-Boiler"
        BoilerNode.Name = "BoilerNode"
        BoilerNode.SelectedImageKey = "30-Boiler"
        BoilerNode.Tag = "EnergyObjectType='30-Boiler'"
        BoilerNode.Text = "Boiler"
        CHPNode.ImageKey = "32-CHP"
        CHPNode.Name = "CHPNode"
        CHPNode.SelectedImageKey = "32-CHP"
        CHPNode.Tag = "EnergyObjectType='32-CHP'"
        CHPNode.Text = "CHP"
        HeatPumpNode.ImageKey = "30-HeatPump"
        HeatPumpNode.Name = "HeatPumpNode"
        HeatPumpNode.SelectedImageKey = "30-HeatPump"
        HeatPumpNode.Tag = "EnergyObjectType='30-HeatPump'"
        HeatPumpNode.Text = "Heat Pump"
        FuelTableNode.ImageKey = "Fuel"
        FuelTableNode.Name = "FuelTableNode"
        FuelTableNode.SelectedImageKey = "Fuel"
        FuelTableNode.Text = "Fuel Table"
        SuppliersNode.ImageKey = "Fuel"
        SuppliersNode.Name = "SuppliersNode"
        SuppliersNode.SelectedImageKey = "Fuel"
        SuppliersNode.Text = "Suppliers"
        AllNode.Name = "AllNode"
        AllNode.Tag = ""
        AllNode.Text = "All"
        Me.TreeView.Nodes.AddRange(New System.Windows.Forms.TreeNode() {AllNode})
        Me.TreeView.SelectedImageIndex = 0
        Me.TreeView.Size = New System.Drawing.Size(159, 327)
        Me.TreeView.TabIndex = 1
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
        Me.TreeImages.Images.SetKeyName(13, "Fuel")
        Me.TreeImages.Images.SetKeyName(14, "Glazing")
        Me.TreeImages.Images.SetKeyName(15, "Insulation")
        Me.TreeImages.Images.SetKeyName(16, "Lighting")
        '
        'NewFuelTableMenuItem
        '
        Me.NewFuelTableMenuItem.Image = CType(resources.GetObject("NewFuelTableMenuItem.Image"), System.Drawing.Image)
        Me.NewFuelTableMenuItem.Name = "NewFuelTableMenuItem"
        Me.NewFuelTableMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewFuelTableMenuItem.Text = "New Fuel Table"
        '
        'NewSupplierMenuItem
        '
        Me.NewSupplierMenuItem.Name = "NewSupplierMenuItem"
        Me.NewSupplierMenuItem.Size = New System.Drawing.Size(173, 22)
        Me.NewSupplierMenuItem.Text = "New Supplier"
        '
        'IncludeIncompleteCheckBox
        '
        Me.IncludeIncompleteCheckBox.Location = New System.Drawing.Point(8, 155)
        Me.IncludeIncompleteCheckBox.Name = "IncludeIncompleteCheckBox"
        Me.IncludeIncompleteCheckBox.Size = New System.Drawing.Size(195, 46)
        Me.IncludeIncompleteCheckBox.TabIndex = 1
        Me.IncludeIncompleteCheckBox.Text = "Include items requiring more data from supplier"
        Me.ToolTip1.SetToolTip(Me.IncludeIncompleteCheckBox, "These items will typically have zero cost data or other manufacturer data missing" & _
                ". This can be added by editing the item.")
        Me.IncludeIncompleteCheckBox.UseVisualStyleBackColor = True
        '
        'SearchAndFilterControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ContextMenuStrip = Me.NewEnergyObjectMenu
        Me.Controls.Add(Me.C1Sizer1)
        Me.Name = "SearchAndFilterControl"
        Me.Size = New System.Drawing.Size(848, 364)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.NewEnergyObjectMenu.ResumeLayout(False)
        CType(Me.GridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.FilterPanel.ResumeLayout(False)
        Me.FilterPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents TreeView As System.Windows.Forms.TreeView
    Friend WithEvents Banner As EnergyObjectExplorerBanner
    Friend WithEvents NewEnergyObjectMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents NewBuildingToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DomesticToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GenericEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SAPInputToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewPVToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimplePVCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomPVEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewWindTurbineMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleWindCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomWindEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem4 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SimpleSHWCalculatorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CustomSHWEditorToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewCHPSystemToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewBiolerToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewHeatPumpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FilterPanel As System.Windows.Forms.Panel
    Friend WithEvents NameCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AllCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FilterTextBox As System.Windows.Forms.TextBox
    Friend WithEvents SupplierCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DescriptionCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents TreeImages As System.Windows.Forms.ImageList
    Friend WithEvents NewGlazingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewLightingMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewInsulationMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewFuelTableMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents NewSupplierMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GridView As System.Windows.Forms.DataGridView
    Friend WithEvents NameColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DescriptionColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SupplierColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EditorTypeColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IncludeIncompleteCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip

End Class
