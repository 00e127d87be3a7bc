<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class VariationBuildingDialog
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(VariationBuildingDialog))
        Me.TableLayoutPanel1 = New System.Windows.Forms.TableLayoutPanel
        Me.OK_Button = New System.Windows.Forms.Button
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TemplateBuildingLabel = New System.Windows.Forms.Label
        Me.BuildingNameLabel = New System.Windows.Forms.Label
        Me.BuildingNameTextBox = New System.Windows.Forms.TextBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.FloorAreaUpDown = New System.Windows.Forms.NumericUpDown
        Me.FloorAreaLabel = New System.Windows.Forms.Label
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.ChangeLightingCheckBox = New System.Windows.Forms.CheckBox
        Me.AssumedLightingTab = New C1.Win.C1Command.C1DockingTabPage
        Me.AssumedLightingSystemGroupBox = New System.Windows.Forms.GroupBox
        Me.AssumedSecondaryLightingDialogButton = New System.Windows.Forms.Button
        Me.AssumedPrimaryLightingDialogButton = New System.Windows.Forms.Button
        Me.LabelPrimaryLighting = New System.Windows.Forms.Label
        Me.LabelSecondaryLighting = New System.Windows.Forms.Label
        Me.GroupBoxLightingUse = New System.Windows.Forms.GroupBox
        Me.Label9 = New System.Windows.Forms.Label
        Me.AssumedLightingEnergyTextBox = New System.Windows.Forms.TextBox
        Me.AssumedLightingEnergyLabel = New System.Windows.Forms.Label
        Me.LightingDockingTab = New C1.Win.C1Command.C1DockingTab
        Me.DemandChangesTab = New C1.Win.C1Command.C1DockingTabPage
        Me.ReplacementLightingTab = New C1.Win.C1Command.C1DockingTabPage
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ReplacementSecondaryLightingDialogButton = New System.Windows.Forms.Button
        Me.ReplacementPrimaryLightingDialogButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.ReplacementLightingEnergyTextBox = New System.Windows.Forms.TextBox
        Me.ReplacementLightingEnergyLabel = New System.Windows.Forms.Label
        Me.HeatingSlider = New CarbonMixerControls.ctrlSlider
        Me.CoolingSlider = New CarbonMixerControls.ctrlSlider
        Me.HotWaterSlider = New CarbonMixerControls.ctrlSlider
        Me.ElectricSlider = New CarbonMixerControls.ctrlSlider
        Me.AssumedLightingBalanceSlider = New CarbonMixerControls.ctrlSliderBalance
        Me.AssumedSecondaryLightingPicker = New CarbonMixerControls.ProductPicker
        Me.AssumedPrimaryLightingPicker = New CarbonMixerControls.ProductPicker
        Me.AssumedWm2100luxBox = New CarbonMixerControls.ctrlLabelledTextBox
        Me.AssumedWm2Box = New CarbonMixerControls.ctrlLabelledTextBox
        Me.AssumedLuxLevelBox = New CarbonMixerControls.ctrlLabelledTextBox
        Me.AssumedEflBox = New CarbonMixerControls.ctrlLabelledTextBox
        Me.AssumedAvgHoursBox = New CarbonMixerControls.ctrlLabelledTextBox
        Me.ReplacementSecondaryLightingPicker = New CarbonMixerControls.ProductPicker
        Me.ReplacementPrimaryLightingPicker = New CarbonMixerControls.ProductPicker
        Me.ReplacementWm2100luxBox = New CarbonMixerControls.ctrlLabelledTextBox
        Me.ReplacementWm2Box = New CarbonMixerControls.ctrlLabelledTextBox
        Me.ReplacementLightingBalanceSlider = New CarbonMixerControls.ctrlSliderBalance
        Me.ReplacementLuxLevelBox = New CarbonMixerControls.ctrlLabelledTextBox
        Me.ReplacementEflBox = New CarbonMixerControls.ctrlLabelledTextBox
        Me.ReplacementAvgHoursBox = New CarbonMixerControls.ctrlLabelledTextBox
        Me.TemplateBuildingPicker = New CarbonMixerControls.ProductPicker
        Me.LightingReductionMoreThanTotalLabel = New System.Windows.Forms.Label
        Me.Label5 = New System.Windows.Forms.Label
        Me.LightingEnergyChangeTextBox = New System.Windows.Forms.TextBox
        Me.LightingEnergyChangeLabel = New System.Windows.Forms.Label
        Me.TableLayoutPanel1.SuspendLayout()
        CType(Me.FloorAreaUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.AssumedLightingTab.SuspendLayout()
        Me.AssumedLightingSystemGroupBox.SuspendLayout()
        Me.GroupBoxLightingUse.SuspendLayout()
        CType(Me.LightingDockingTab, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.LightingDockingTab.SuspendLayout()
        Me.DemandChangesTab.SuspendLayout()
        Me.ReplacementLightingTab.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TableLayoutPanel1
        '
        Me.TableLayoutPanel1.ColumnCount = 2
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.ColumnStyles.Add(New System.Windows.Forms.ColumnStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Controls.Add(Me.OK_Button, 0, 0)
        Me.TableLayoutPanel1.Controls.Add(Me.Cancel_Button, 1, 0)
        Me.TableLayoutPanel1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.TableLayoutPanel1.Location = New System.Drawing.Point(0, 498)
        Me.TableLayoutPanel1.Name = "TableLayoutPanel1"
        Me.TableLayoutPanel1.RowCount = 1
        Me.TableLayoutPanel1.RowStyles.Add(New System.Windows.Forms.RowStyle(System.Windows.Forms.SizeType.Percent, 50.0!))
        Me.TableLayoutPanel1.Size = New System.Drawing.Size(379, 29)
        Me.TableLayoutPanel1.TabIndex = 0
        '
        'OK_Button
        '
        Me.OK_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OK_Button.Location = New System.Drawing.Point(3, 3)
        Me.OK_Button.Name = "OK_Button"
        Me.OK_Button.Size = New System.Drawing.Size(183, 23)
        Me.OK_Button.TabIndex = 0
        Me.OK_Button.Text = "OK"
        '
        'Cancel_Button
        '
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Cancel_Button.Location = New System.Drawing.Point(192, 3)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(184, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Cancel"
        '
        'TemplateBuildingLabel
        '
        Me.TemplateBuildingLabel.AutoSize = True
        Me.TemplateBuildingLabel.Location = New System.Drawing.Point(9, 38)
        Me.TemplateBuildingLabel.Name = "TemplateBuildingLabel"
        Me.TemplateBuildingLabel.Size = New System.Drawing.Size(118, 13)
        Me.TemplateBuildingLabel.TabIndex = 16
        Me.TemplateBuildingLabel.Text = "Load Template Building"
        '
        'BuildingNameLabel
        '
        Me.BuildingNameLabel.AutoSize = True
        Me.BuildingNameLabel.Location = New System.Drawing.Point(9, 8)
        Me.BuildingNameLabel.Name = "BuildingNameLabel"
        Me.BuildingNameLabel.Size = New System.Drawing.Size(75, 13)
        Me.BuildingNameLabel.TabIndex = 17
        Me.BuildingNameLabel.Text = "Building Name"
        '
        'BuildingNameTextBox
        '
        Me.BuildingNameTextBox.Location = New System.Drawing.Point(135, 5)
        Me.BuildingNameTextBox.Name = "BuildingNameTextBox"
        Me.BuildingNameTextBox.Size = New System.Drawing.Size(206, 20)
        Me.BuildingNameTextBox.TabIndex = 18
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(346, 69)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 25
        Me.Label3.Text = "m2"
        '
        'FloorAreaUpDown
        '
        Me.FloorAreaUpDown.DecimalPlaces = 2
        Me.FloorAreaUpDown.Location = New System.Drawing.Point(266, 67)
        Me.FloorAreaUpDown.Maximum = New Decimal(New Integer() {999999999, 0, 0, 0})
        Me.FloorAreaUpDown.Name = "FloorAreaUpDown"
        Me.FloorAreaUpDown.Size = New System.Drawing.Size(75, 20)
        Me.FloorAreaUpDown.TabIndex = 24
        Me.FloorAreaUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.FloorAreaUpDown.Value = New Decimal(New Integer() {1, 0, 0, 0})
        '
        'FloorAreaLabel
        '
        Me.FloorAreaLabel.AutoSize = True
        Me.FloorAreaLabel.Location = New System.Drawing.Point(9, 69)
        Me.FloorAreaLabel.Name = "FloorAreaLabel"
        Me.FloorAreaLabel.Size = New System.Drawing.Size(55, 13)
        Me.FloorAreaLabel.TabIndex = 23
        Me.FloorAreaLabel.Text = "Floor Area"
        '
        'ChangeLightingCheckBox
        '
        Me.ChangeLightingCheckBox.AutoSize = True
        Me.ChangeLightingCheckBox.Location = New System.Drawing.Point(12, 94)
        Me.ChangeLightingCheckBox.Name = "ChangeLightingCheckBox"
        Me.ChangeLightingCheckBox.Size = New System.Drawing.Size(109, 17)
        Me.ChangeLightingCheckBox.TabIndex = 26
        Me.ChangeLightingCheckBox.Text = "Change Lighting?"
        Me.ToolTip1.SetToolTip(Me.ChangeLightingCheckBox, "Tick to explore the effect of changing the lighting design.")
        Me.ChangeLightingCheckBox.UseVisualStyleBackColor = True
        '
        'AssumedLightingTab
        '
        Me.AssumedLightingTab.BackColor = System.Drawing.SystemColors.Control
        Me.AssumedLightingTab.CaptionText = "Assumed Lighting"
        Me.AssumedLightingTab.Controls.Add(Me.AssumedLightingSystemGroupBox)
        Me.AssumedLightingTab.Controls.Add(Me.GroupBoxLightingUse)
        Me.AssumedLightingTab.Location = New System.Drawing.Point(1, 24)
        Me.AssumedLightingTab.Name = "AssumedLightingTab"
        Me.AssumedLightingTab.Size = New System.Drawing.Size(377, 315)
        Me.AssumedLightingTab.TabIndex = 1
        Me.AssumedLightingTab.Text = "Assumed Lighting"
        '
        'AssumedLightingSystemGroupBox
        '
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.AssumedLightingBalanceSlider)
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.AssumedSecondaryLightingDialogButton)
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.AssumedPrimaryLightingDialogButton)
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.AssumedSecondaryLightingPicker)
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.AssumedPrimaryLightingPicker)
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.LabelPrimaryLighting)
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.AssumedWm2100luxBox)
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.AssumedWm2Box)
        Me.AssumedLightingSystemGroupBox.Controls.Add(Me.LabelSecondaryLighting)
        Me.AssumedLightingSystemGroupBox.Dock = System.Windows.Forms.DockStyle.Top
        Me.AssumedLightingSystemGroupBox.Location = New System.Drawing.Point(0, 111)
        Me.AssumedLightingSystemGroupBox.Name = "AssumedLightingSystemGroupBox"
        Me.AssumedLightingSystemGroupBox.Size = New System.Drawing.Size(377, 207)
        Me.AssumedLightingSystemGroupBox.TabIndex = 224
        Me.AssumedLightingSystemGroupBox.TabStop = False
        Me.AssumedLightingSystemGroupBox.Text = "Lighting System"
        Me.ToolTip1.SetToolTip(Me.AssumedLightingSystemGroupBox, resources.GetString("AssumedLightingSystemGroupBox.ToolTip"))
        '
        'AssumedSecondaryLightingDialogButton
        '
        Me.AssumedSecondaryLightingDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.AssumedSecondaryLightingDialogButton.Location = New System.Drawing.Point(330, 61)
        Me.AssumedSecondaryLightingDialogButton.Name = "AssumedSecondaryLightingDialogButton"
        Me.AssumedSecondaryLightingDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.AssumedSecondaryLightingDialogButton.TabIndex = 231
        Me.AssumedSecondaryLightingDialogButton.UseVisualStyleBackColor = True
        '
        'AssumedPrimaryLightingDialogButton
        '
        Me.AssumedPrimaryLightingDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.AssumedPrimaryLightingDialogButton.Location = New System.Drawing.Point(5, 61)
        Me.AssumedPrimaryLightingDialogButton.Name = "AssumedPrimaryLightingDialogButton"
        Me.AssumedPrimaryLightingDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.AssumedPrimaryLightingDialogButton.TabIndex = 230
        Me.AssumedPrimaryLightingDialogButton.UseVisualStyleBackColor = True
        '
        'LabelPrimaryLighting
        '
        Me.LabelPrimaryLighting.AutoSize = True
        Me.LabelPrimaryLighting.Location = New System.Drawing.Point(66, 17)
        Me.LabelPrimaryLighting.Name = "LabelPrimaryLighting"
        Me.LabelPrimaryLighting.Size = New System.Drawing.Size(41, 13)
        Me.LabelPrimaryLighting.TabIndex = 223
        Me.LabelPrimaryLighting.Text = "Primary"
        '
        'LabelSecondaryLighting
        '
        Me.LabelSecondaryLighting.AutoSize = True
        Me.LabelSecondaryLighting.Location = New System.Drawing.Point(256, 17)
        Me.LabelSecondaryLighting.Name = "LabelSecondaryLighting"
        Me.LabelSecondaryLighting.Size = New System.Drawing.Size(58, 13)
        Me.LabelSecondaryLighting.TabIndex = 224
        Me.LabelSecondaryLighting.Text = "Secondary"
        '
        'GroupBoxLightingUse
        '
        Me.GroupBoxLightingUse.Controls.Add(Me.Label9)
        Me.GroupBoxLightingUse.Controls.Add(Me.AssumedLightingEnergyTextBox)
        Me.GroupBoxLightingUse.Controls.Add(Me.AssumedLightingEnergyLabel)
        Me.GroupBoxLightingUse.Controls.Add(Me.AssumedLuxLevelBox)
        Me.GroupBoxLightingUse.Controls.Add(Me.AssumedEflBox)
        Me.GroupBoxLightingUse.Controls.Add(Me.AssumedAvgHoursBox)
        Me.GroupBoxLightingUse.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBoxLightingUse.Location = New System.Drawing.Point(0, 0)
        Me.GroupBoxLightingUse.Name = "GroupBoxLightingUse"
        Me.GroupBoxLightingUse.Size = New System.Drawing.Size(377, 111)
        Me.GroupBoxLightingUse.TabIndex = 223
        Me.GroupBoxLightingUse.TabStop = False
        Me.GroupBoxLightingUse.Text = "Lighting Use"
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Location = New System.Drawing.Point(340, 19)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(30, 13)
        Me.Label9.TabIndex = 210
        Me.Label9.Text = "kWh"
        '
        'AssumedLightingEnergyTextBox
        '
        Me.AssumedLightingEnergyTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.AssumedLightingEnergyTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.AssumedLightingEnergyTextBox.Location = New System.Drawing.Point(191, 19)
        Me.AssumedLightingEnergyTextBox.Name = "AssumedLightingEnergyTextBox"
        Me.AssumedLightingEnergyTextBox.ReadOnly = True
        Me.AssumedLightingEnergyTextBox.Size = New System.Drawing.Size(142, 13)
        Me.AssumedLightingEnergyTextBox.TabIndex = 209
        Me.AssumedLightingEnergyTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'AssumedLightingEnergyLabel
        '
        Me.AssumedLightingEnergyLabel.AutoSize = True
        Me.AssumedLightingEnergyLabel.Location = New System.Drawing.Point(11, 19)
        Me.AssumedLightingEnergyLabel.Name = "AssumedLightingEnergyLabel"
        Me.AssumedLightingEnergyLabel.Size = New System.Drawing.Size(175, 13)
        Me.AssumedLightingEnergyLabel.TabIndex = 208
        Me.AssumedLightingEnergyLabel.Text = "Assumed lighting energy in template"
        '
        'LightingDockingTab
        '
        Me.LightingDockingTab.Controls.Add(Me.DemandChangesTab)
        Me.LightingDockingTab.Controls.Add(Me.AssumedLightingTab)
        Me.LightingDockingTab.Controls.Add(Me.ReplacementLightingTab)
        Me.LightingDockingTab.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.LightingDockingTab.Location = New System.Drawing.Point(0, 158)
        Me.LightingDockingTab.Name = "LightingDockingTab"
        Me.LightingDockingTab.SelectedIndex = 2
        Me.LightingDockingTab.Size = New System.Drawing.Size(379, 340)
        Me.LightingDockingTab.TabIndex = 215
        Me.LightingDockingTab.TabsSpacing = 5
        Me.LightingDockingTab.TabStyle = C1.Win.C1Command.TabStyleEnum.Office2007
        Me.LightingDockingTab.VisualStyle = C1.Win.C1Command.VisualStyle.Office2007Blue
        Me.LightingDockingTab.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'DemandChangesTab
        '
        Me.DemandChangesTab.BackColor = System.Drawing.SystemColors.Control
        Me.DemandChangesTab.Controls.Add(Me.HeatingSlider)
        Me.DemandChangesTab.Controls.Add(Me.CoolingSlider)
        Me.DemandChangesTab.Controls.Add(Me.HotWaterSlider)
        Me.DemandChangesTab.Controls.Add(Me.ElectricSlider)
        Me.DemandChangesTab.Location = New System.Drawing.Point(1, 24)
        Me.DemandChangesTab.Name = "DemandChangesTab"
        Me.DemandChangesTab.Size = New System.Drawing.Size(377, 315)
        Me.DemandChangesTab.TabIndex = 0
        Me.DemandChangesTab.Text = "Demand Changes"
        '
        'ReplacementLightingTab
        '
        Me.ReplacementLightingTab.BackColor = System.Drawing.SystemColors.Control
        Me.ReplacementLightingTab.Controls.Add(Me.GroupBox1)
        Me.ReplacementLightingTab.Controls.Add(Me.GroupBox2)
        Me.ReplacementLightingTab.Location = New System.Drawing.Point(1, 24)
        Me.ReplacementLightingTab.Name = "ReplacementLightingTab"
        Me.ReplacementLightingTab.Size = New System.Drawing.Size(377, 315)
        Me.ReplacementLightingTab.TabIndex = 2
        Me.ReplacementLightingTab.Text = "Replacement Lighting"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ReplacementSecondaryLightingDialogButton)
        Me.GroupBox1.Controls.Add(Me.ReplacementPrimaryLightingDialogButton)
        Me.GroupBox1.Controls.Add(Me.ReplacementSecondaryLightingPicker)
        Me.GroupBox1.Controls.Add(Me.ReplacementPrimaryLightingPicker)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.ReplacementWm2100luxBox)
        Me.GroupBox1.Controls.Add(Me.ReplacementWm2Box)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.ReplacementLightingBalanceSlider)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 114)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(377, 207)
        Me.GroupBox1.TabIndex = 226
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Lighting System"
        '
        'ReplacementSecondaryLightingDialogButton
        '
        Me.ReplacementSecondaryLightingDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ReplacementSecondaryLightingDialogButton.Location = New System.Drawing.Point(330, 61)
        Me.ReplacementSecondaryLightingDialogButton.Name = "ReplacementSecondaryLightingDialogButton"
        Me.ReplacementSecondaryLightingDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.ReplacementSecondaryLightingDialogButton.TabIndex = 231
        Me.ReplacementSecondaryLightingDialogButton.UseVisualStyleBackColor = True
        '
        'ReplacementPrimaryLightingDialogButton
        '
        Me.ReplacementPrimaryLightingDialogButton.ForeColor = System.Drawing.SystemColors.ControlDarkDark
        Me.ReplacementPrimaryLightingDialogButton.Location = New System.Drawing.Point(5, 61)
        Me.ReplacementPrimaryLightingDialogButton.Name = "ReplacementPrimaryLightingDialogButton"
        Me.ReplacementPrimaryLightingDialogButton.Size = New System.Drawing.Size(44, 44)
        Me.ReplacementPrimaryLightingDialogButton.TabIndex = 230
        Me.ReplacementPrimaryLightingDialogButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(66, 17)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(41, 13)
        Me.Label1.TabIndex = 223
        Me.Label1.Text = "Primary"
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(256, 17)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(58, 13)
        Me.Label2.TabIndex = 224
        Me.Label2.Text = "Secondary"
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.Label4)
        Me.GroupBox2.Controls.Add(Me.ReplacementLightingEnergyTextBox)
        Me.GroupBox2.Controls.Add(Me.ReplacementLightingEnergyLabel)
        Me.GroupBox2.Controls.Add(Me.ReplacementLuxLevelBox)
        Me.GroupBox2.Controls.Add(Me.ReplacementEflBox)
        Me.GroupBox2.Controls.Add(Me.ReplacementAvgHoursBox)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(377, 114)
        Me.GroupBox2.TabIndex = 225
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Lighting Use"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(335, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(30, 13)
        Me.Label4.TabIndex = 213
        Me.Label4.Text = "kWh"
        '
        'ReplacementLightingEnergyTextBox
        '
        Me.ReplacementLightingEnergyTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.ReplacementLightingEnergyTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ReplacementLightingEnergyTextBox.Location = New System.Drawing.Point(186, 16)
        Me.ReplacementLightingEnergyTextBox.Name = "ReplacementLightingEnergyTextBox"
        Me.ReplacementLightingEnergyTextBox.ReadOnly = True
        Me.ReplacementLightingEnergyTextBox.Size = New System.Drawing.Size(142, 13)
        Me.ReplacementLightingEnergyTextBox.TabIndex = 212
        Me.ReplacementLightingEnergyTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'ReplacementLightingEnergyLabel
        '
        Me.ReplacementLightingEnergyLabel.AutoSize = True
        Me.ReplacementLightingEnergyLabel.Location = New System.Drawing.Point(6, 16)
        Me.ReplacementLightingEnergyLabel.Name = "ReplacementLightingEnergyLabel"
        Me.ReplacementLightingEnergyLabel.Size = New System.Drawing.Size(141, 13)
        Me.ReplacementLightingEnergyLabel.TabIndex = 211
        Me.ReplacementLightingEnergyLabel.Text = "Replacement lighting energy"
        '
        'HeatingSlider
        '
        Me.HeatingSlider.Location = New System.Drawing.Point(7, 5)
        Me.HeatingSlider.Name = "HeatingSlider"
        Me.HeatingSlider.Size = New System.Drawing.Size(369, 41)
        Me.HeatingSlider.TabIndex = 19
        Me.HeatingSlider.Value = 0
        '
        'CoolingSlider
        '
        Me.CoolingSlider.Location = New System.Drawing.Point(6, 43)
        Me.CoolingSlider.Name = "CoolingSlider"
        Me.CoolingSlider.Size = New System.Drawing.Size(369, 41)
        Me.CoolingSlider.TabIndex = 20
        Me.CoolingSlider.Value = 0
        '
        'HotWaterSlider
        '
        Me.HotWaterSlider.Location = New System.Drawing.Point(7, 81)
        Me.HotWaterSlider.Name = "HotWaterSlider"
        Me.HotWaterSlider.Size = New System.Drawing.Size(369, 41)
        Me.HotWaterSlider.TabIndex = 21
        Me.HotWaterSlider.Value = 0
        '
        'ElectricSlider
        '
        Me.ElectricSlider.Location = New System.Drawing.Point(6, 116)
        Me.ElectricSlider.Name = "ElectricSlider"
        Me.ElectricSlider.Size = New System.Drawing.Size(369, 41)
        Me.ElectricSlider.TabIndex = 22
        Me.ElectricSlider.Value = 0
        '
        'AssumedLightingBalanceSlider
        '
        Me.AssumedLightingBalanceSlider.HoursPerDay = 1.32
        Me.AssumedLightingBalanceSlider.IlluminatedArea = 100.0R
        Me.AssumedLightingBalanceSlider.LeftValue = 0.0R
        Me.AssumedLightingBalanceSlider.Location = New System.Drawing.Point(64, 61)
        Me.AssumedLightingBalanceSlider.LuxRequired = 100.0R
        Me.AssumedLightingBalanceSlider.Name = "AssumedLightingBalanceSlider"
        Me.AssumedLightingBalanceSlider.PrimarySystem = Nothing
        Me.AssumedLightingBalanceSlider.RightValue = 100.0R
        Me.AssumedLightingBalanceSlider.SecondarySystem = Nothing
        Me.AssumedLightingBalanceSlider.Size = New System.Drawing.Size(250, 90)
        Me.AssumedLightingBalanceSlider.TabIndex = 226
        '
        'AssumedSecondaryLightingPicker
        '
        Me.AssumedSecondaryLightingPicker.Location = New System.Drawing.Point(198, 33)
        Me.AssumedSecondaryLightingPicker.Name = "AssumedSecondaryLightingPicker"
        Me.AssumedSecondaryLightingPicker.NameOfProduct = Nothing
        Me.AssumedSecondaryLightingPicker.Size = New System.Drawing.Size(176, 22)
        Me.AssumedSecondaryLightingPicker.TabIndex = 229
        '
        'AssumedPrimaryLightingPicker
        '
        Me.AssumedPrimaryLightingPicker.Location = New System.Drawing.Point(5, 33)
        Me.AssumedPrimaryLightingPicker.Name = "AssumedPrimaryLightingPicker"
        Me.AssumedPrimaryLightingPicker.NameOfProduct = Nothing
        Me.AssumedPrimaryLightingPicker.Size = New System.Drawing.Size(176, 22)
        Me.AssumedPrimaryLightingPicker.TabIndex = 228
        '
        'AssumedWm2100luxBox
        '
        Me.AssumedWm2100luxBox.IsReadOnly = False
        Me.AssumedWm2100luxBox.Location = New System.Drawing.Point(1, 175)
        Me.AssumedWm2100luxBox.MaxValue = 99999999.0R
        Me.AssumedWm2100luxBox.Name = "AssumedWm2100luxBox"
        Me.AssumedWm2100luxBox.Size = New System.Drawing.Size(375, 25)
        Me.AssumedWm2100luxBox.TabIndex = 227
        Me.AssumedWm2100luxBox.Value = 0.0R
        '
        'AssumedWm2Box
        '
        Me.AssumedWm2Box.IsReadOnly = False
        Me.AssumedWm2Box.Location = New System.Drawing.Point(1, 152)
        Me.AssumedWm2Box.MaxValue = 99999999.0R
        Me.AssumedWm2Box.Name = "AssumedWm2Box"
        Me.AssumedWm2Box.Size = New System.Drawing.Size(373, 27)
        Me.AssumedWm2Box.TabIndex = 226
        Me.AssumedWm2Box.Value = 0.0R
        '
        'AssumedLuxLevelBox
        '
        Me.AssumedLuxLevelBox.IsReadOnly = False
        Me.AssumedLuxLevelBox.Location = New System.Drawing.Point(10, 35)
        Me.AssumedLuxLevelBox.MaxValue = 99999999.0R
        Me.AssumedLuxLevelBox.Name = "AssumedLuxLevelBox"
        Me.AssumedLuxLevelBox.Size = New System.Drawing.Size(369, 28)
        Me.AssumedLuxLevelBox.TabIndex = 206
        Me.AssumedLuxLevelBox.Value = 0.0R
        '
        'AssumedEflBox
        '
        Me.AssumedEflBox.IsReadOnly = False
        Me.AssumedEflBox.Location = New System.Drawing.Point(10, 82)
        Me.AssumedEflBox.MaxValue = 99999999.0R
        Me.AssumedEflBox.Name = "AssumedEflBox"
        Me.AssumedEflBox.Size = New System.Drawing.Size(373, 28)
        Me.AssumedEflBox.TabIndex = 207
        Me.AssumedEflBox.Value = 0.0R
        '
        'AssumedAvgHoursBox
        '
        Me.AssumedAvgHoursBox.IsReadOnly = False
        Me.AssumedAvgHoursBox.Location = New System.Drawing.Point(10, 59)
        Me.AssumedAvgHoursBox.MaxValue = 99999999.0R
        Me.AssumedAvgHoursBox.Name = "AssumedAvgHoursBox"
        Me.AssumedAvgHoursBox.Size = New System.Drawing.Size(369, 27)
        Me.AssumedAvgHoursBox.TabIndex = 205
        Me.AssumedAvgHoursBox.Value = 0.0R
        '
        'ReplacementSecondaryLightingPicker
        '
        Me.ReplacementSecondaryLightingPicker.Location = New System.Drawing.Point(198, 33)
        Me.ReplacementSecondaryLightingPicker.Name = "ReplacementSecondaryLightingPicker"
        Me.ReplacementSecondaryLightingPicker.NameOfProduct = Nothing
        Me.ReplacementSecondaryLightingPicker.Size = New System.Drawing.Size(176, 22)
        Me.ReplacementSecondaryLightingPicker.TabIndex = 229
        '
        'ReplacementPrimaryLightingPicker
        '
        Me.ReplacementPrimaryLightingPicker.Location = New System.Drawing.Point(5, 33)
        Me.ReplacementPrimaryLightingPicker.Name = "ReplacementPrimaryLightingPicker"
        Me.ReplacementPrimaryLightingPicker.NameOfProduct = Nothing
        Me.ReplacementPrimaryLightingPicker.Size = New System.Drawing.Size(176, 22)
        Me.ReplacementPrimaryLightingPicker.TabIndex = 228
        '
        'ReplacementWm2100luxBox
        '
        Me.ReplacementWm2100luxBox.IsReadOnly = False
        Me.ReplacementWm2100luxBox.Location = New System.Drawing.Point(1, 175)
        Me.ReplacementWm2100luxBox.MaxValue = 99999999.0R
        Me.ReplacementWm2100luxBox.Name = "ReplacementWm2100luxBox"
        Me.ReplacementWm2100luxBox.Size = New System.Drawing.Size(375, 25)
        Me.ReplacementWm2100luxBox.TabIndex = 227
        Me.ReplacementWm2100luxBox.Value = 0.0R
        '
        'ReplacementWm2Box
        '
        Me.ReplacementWm2Box.IsReadOnly = False
        Me.ReplacementWm2Box.Location = New System.Drawing.Point(1, 152)
        Me.ReplacementWm2Box.MaxValue = 99999999.0R
        Me.ReplacementWm2Box.Name = "ReplacementWm2Box"
        Me.ReplacementWm2Box.Size = New System.Drawing.Size(373, 27)
        Me.ReplacementWm2Box.TabIndex = 226
        Me.ReplacementWm2Box.Value = 0.0R
        '
        'ReplacementLightingBalanceSlider
        '
        Me.ReplacementLightingBalanceSlider.HoursPerDay = 1.32
        Me.ReplacementLightingBalanceSlider.IlluminatedArea = 100.0R
        Me.ReplacementLightingBalanceSlider.LeftValue = 0.0R
        Me.ReplacementLightingBalanceSlider.Location = New System.Drawing.Point(66, 53)
        Me.ReplacementLightingBalanceSlider.LuxRequired = 100.0R
        Me.ReplacementLightingBalanceSlider.Name = "ReplacementLightingBalanceSlider"
        Me.ReplacementLightingBalanceSlider.PrimarySystem = Nothing
        Me.ReplacementLightingBalanceSlider.RightValue = 100.0R
        Me.ReplacementLightingBalanceSlider.SecondarySystem = Nothing
        Me.ReplacementLightingBalanceSlider.Size = New System.Drawing.Size(250, 90)
        Me.ReplacementLightingBalanceSlider.TabIndex = 225
        '
        'ReplacementLuxLevelBox
        '
        Me.ReplacementLuxLevelBox.IsReadOnly = False
        Me.ReplacementLuxLevelBox.Location = New System.Drawing.Point(10, 40)
        Me.ReplacementLuxLevelBox.MaxValue = 99999999.0R
        Me.ReplacementLuxLevelBox.Name = "ReplacementLuxLevelBox"
        Me.ReplacementLuxLevelBox.Size = New System.Drawing.Size(369, 28)
        Me.ReplacementLuxLevelBox.TabIndex = 206
        Me.ReplacementLuxLevelBox.Value = 0.0R
        '
        'ReplacementEflBox
        '
        Me.ReplacementEflBox.IsReadOnly = False
        Me.ReplacementEflBox.Location = New System.Drawing.Point(10, 87)
        Me.ReplacementEflBox.MaxValue = 99999999.0R
        Me.ReplacementEflBox.Name = "ReplacementEflBox"
        Me.ReplacementEflBox.Size = New System.Drawing.Size(373, 28)
        Me.ReplacementEflBox.TabIndex = 207
        Me.ReplacementEflBox.Value = 0.0R
        '
        'ReplacementAvgHoursBox
        '
        Me.ReplacementAvgHoursBox.IsReadOnly = False
        Me.ReplacementAvgHoursBox.Location = New System.Drawing.Point(10, 64)
        Me.ReplacementAvgHoursBox.MaxValue = 99999999.0R
        Me.ReplacementAvgHoursBox.Name = "ReplacementAvgHoursBox"
        Me.ReplacementAvgHoursBox.Size = New System.Drawing.Size(369, 27)
        Me.ReplacementAvgHoursBox.TabIndex = 205
        Me.ReplacementAvgHoursBox.Value = 0.0R
        '
        'TemplateBuildingPicker
        '
        Me.TemplateBuildingPicker.Location = New System.Drawing.Point(135, 34)
        Me.TemplateBuildingPicker.Name = "TemplateBuildingPicker"
        Me.TemplateBuildingPicker.NameOfProduct = Nothing
        Me.TemplateBuildingPicker.Size = New System.Drawing.Size(229, 22)
        Me.TemplateBuildingPicker.TabIndex = 15
        Me.ToolTip1.SetToolTip(Me.TemplateBuildingPicker, " Select an existing building that you want to base this building on")
        '
        'LightingReductionMoreThanTotalLabel
        '
        Me.LightingReductionMoreThanTotalLabel.AutoSize = True
        Me.LightingReductionMoreThanTotalLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LightingReductionMoreThanTotalLabel.ForeColor = System.Drawing.Color.Red
        Me.LightingReductionMoreThanTotalLabel.Location = New System.Drawing.Point(3, 133)
        Me.LightingReductionMoreThanTotalLabel.Name = "LightingReductionMoreThanTotalLabel"
        Me.LightingReductionMoreThanTotalLabel.Padding = New System.Windows.Forms.Padding(5, 5, 0, 5)
        Me.LightingReductionMoreThanTotalLabel.Size = New System.Drawing.Size(272, 23)
        Me.LightingReductionMoreThanTotalLabel.TabIndex = 216
        Me.LightingReductionMoreThanTotalLabel.Text = "Lighting reduction is more than total electrical"
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(339, 117)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(30, 13)
        Me.Label5.TabIndex = 219
        Me.Label5.Text = "kWh"
        '
        'LightingEnergyChangeTextBox
        '
        Me.LightingEnergyChangeTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.LightingEnergyChangeTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LightingEnergyChangeTextBox.Location = New System.Drawing.Point(190, 117)
        Me.LightingEnergyChangeTextBox.Name = "LightingEnergyChangeTextBox"
        Me.LightingEnergyChangeTextBox.ReadOnly = True
        Me.LightingEnergyChangeTextBox.Size = New System.Drawing.Size(142, 13)
        Me.LightingEnergyChangeTextBox.TabIndex = 218
        Me.LightingEnergyChangeTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'LightingEnergyChangeLabel
        '
        Me.LightingEnergyChangeLabel.AutoSize = True
        Me.LightingEnergyChangeLabel.Location = New System.Drawing.Point(9, 117)
        Me.LightingEnergyChangeLabel.Name = "LightingEnergyChangeLabel"
        Me.LightingEnergyChangeLabel.Size = New System.Drawing.Size(126, 13)
        Me.LightingEnergyChangeLabel.TabIndex = 217
        Me.LightingEnergyChangeLabel.Text = "Change in lighting energy"
        '
        'VariationBuildingDialog
        '
        Me.AcceptButton = Me.OK_Button
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(379, 527)
        Me.Controls.Add(Me.Label5)
        Me.Controls.Add(Me.LightingEnergyChangeTextBox)
        Me.Controls.Add(Me.LightingEnergyChangeLabel)
        Me.Controls.Add(Me.LightingReductionMoreThanTotalLabel)
        Me.Controls.Add(Me.LightingDockingTab)
        Me.Controls.Add(Me.ChangeLightingCheckBox)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.FloorAreaUpDown)
        Me.Controls.Add(Me.FloorAreaLabel)
        Me.Controls.Add(Me.BuildingNameTextBox)
        Me.Controls.Add(Me.BuildingNameLabel)
        Me.Controls.Add(Me.TemplateBuildingLabel)
        Me.Controls.Add(Me.TemplateBuildingPicker)
        Me.Controls.Add(Me.TableLayoutPanel1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "VariationBuildingDialog"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "VariationBuildingDialog"
        Me.TableLayoutPanel1.ResumeLayout(False)
        CType(Me.FloorAreaUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.AssumedLightingTab.ResumeLayout(False)
        Me.AssumedLightingSystemGroupBox.ResumeLayout(False)
        Me.AssumedLightingSystemGroupBox.PerformLayout()
        Me.GroupBoxLightingUse.ResumeLayout(False)
        Me.GroupBoxLightingUse.PerformLayout()
        CType(Me.LightingDockingTab, System.ComponentModel.ISupportInitialize).EndInit()
        Me.LightingDockingTab.ResumeLayout(False)
        Me.DemandChangesTab.ResumeLayout(False)
        Me.ReplacementLightingTab.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents TableLayoutPanel1 As System.Windows.Forms.TableLayoutPanel
    Friend WithEvents OK_Button As System.Windows.Forms.Button
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TemplateBuildingLabel As System.Windows.Forms.Label
    Friend WithEvents TemplateBuildingPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents BuildingNameLabel As System.Windows.Forms.Label
    Friend WithEvents BuildingNameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HeatingSlider As CarbonMixerControls.ctrlSlider
    Friend WithEvents CoolingSlider As CarbonMixerControls.ctrlSlider
    Friend WithEvents HotWaterSlider As CarbonMixerControls.ctrlSlider
    Friend WithEvents ElectricSlider As CarbonMixerControls.ctrlSlider
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents FloorAreaUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents FloorAreaLabel As System.Windows.Forms.Label
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents ChangeLightingCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents AssumedLightingTab As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents LightingDockingTab As C1.Win.C1Command.C1DockingTab
    Friend WithEvents ReplacementLightingTab As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents DemandChangesTab As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents GroupBoxLightingUse As System.Windows.Forms.GroupBox
    Friend WithEvents AssumedLuxLevelBox As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents AssumedEflBox As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents AssumedAvgHoursBox As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents AssumedLightingSystemGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents AssumedSecondaryLightingDialogButton As System.Windows.Forms.Button
    Friend WithEvents AssumedPrimaryLightingDialogButton As System.Windows.Forms.Button
    Friend WithEvents AssumedSecondaryLightingPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents AssumedPrimaryLightingPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents LabelPrimaryLighting As System.Windows.Forms.Label
    Friend WithEvents AssumedWm2100luxBox As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents AssumedWm2Box As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents LabelSecondaryLighting As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents ReplacementSecondaryLightingDialogButton As System.Windows.Forms.Button
    Friend WithEvents ReplacementPrimaryLightingDialogButton As System.Windows.Forms.Button
    Friend WithEvents ReplacementSecondaryLightingPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents ReplacementPrimaryLightingPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ReplacementWm2100luxBox As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents ReplacementWm2Box As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ReplacementLightingBalanceSlider As CarbonMixerControls.ctrlSliderBalance
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ReplacementLuxLevelBox As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents ReplacementEflBox As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents ReplacementAvgHoursBox As CarbonMixerControls.ctrlLabelledTextBox
    Friend WithEvents AssumedLightingBalanceSlider As CarbonMixerControls.ctrlSliderBalance
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents AssumedLightingEnergyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents AssumedLightingEnergyLabel As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents ReplacementLightingEnergyTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ReplacementLightingEnergyLabel As System.Windows.Forms.Label
    Friend WithEvents LightingReductionMoreThanTotalLabel As System.Windows.Forms.Label
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents LightingEnergyChangeTextBox As System.Windows.Forms.TextBox
    Friend WithEvents LightingEnergyChangeLabel As System.Windows.Forms.Label

End Class
