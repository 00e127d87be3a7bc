<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomWindEditor
    Inherits EnergyObjectEditor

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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomWindEditor))
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.C1Sizer1 = New C1.Win.C1Sizer.C1Sizer
        Me.chtCarbonMixer = New CarbonMixerControls.chtCarbonMixerStdControls
        Me.Panel3 = New System.Windows.Forms.Panel
        Me.DbEdCostsGroup1 = New CarbonMixerControls.dbEdCostsGroup
        Me.OutputGroup = New System.Windows.Forms.GroupBox
        Me.OutputPerM2TextBox = New System.Windows.Forms.TextBox
        Me.OutputTextBox = New System.Windows.Forms.TextBox
        Me.OutputPerM2Label = New System.Windows.Forms.Label
        Me.Label8 = New System.Windows.Forms.Label
        Me.DbEdReferenceGroup1 = New CarbonMixerControls.dbEdReferenceGroup
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.ProfileTable = New CarbonMixerControls.ProfileTable
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.AverageWindSpeedLabel = New System.Windows.Forms.Label
        Me.AverageWindSpeedUpDown = New System.Windows.Forms.NumericUpDown
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.PowerUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label5 = New System.Windows.Forms.Label
        Me.PowerLabel = New System.Windows.Forms.Label
        Me.SweptAreaUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label1 = New System.Windows.Forms.Label
        Me.DiameterUpDown = New System.Windows.Forms.NumericUpDown
        Me.Label2 = New System.Windows.Forms.Label
        Me.Label3 = New System.Windows.Forms.Label
        Me.SweptAreaLabel = New System.Windows.Forms.Label
        Me.DbEdBanner = New CarbonMixerControls.dbEdBanner
        Me.ToolTips = New System.Windows.Forms.ToolTip(Me.components)
        Me.Panel1.SuspendLayout()
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.C1Sizer1.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.OutputGroup.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.GroupBox2.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        CType(Me.AverageWindSpeedUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        CType(Me.PowerUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SweptAreaUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DiameterUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel1
        '
        Me.Panel1.AutoScroll = True
        Me.Panel1.AutoScrollMinSize = New System.Drawing.Size(679, 481)
        Me.Panel1.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Panel1.Controls.Add(Me.C1Sizer1)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel1.Location = New System.Drawing.Point(0, 0)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(679, 481)
        Me.Panel1.TabIndex = 2
        '
        'C1Sizer1
        '
        Me.C1Sizer1.BackColor = System.Drawing.Color.Navy
        Me.C1Sizer1.Controls.Add(Me.chtCarbonMixer)
        Me.C1Sizer1.Controls.Add(Me.Panel3)
        Me.C1Sizer1.Controls.Add(Me.Panel2)
        Me.C1Sizer1.Controls.Add(Me.DbEdBanner)
        Me.C1Sizer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.C1Sizer1.GridDefinition = "5.1975051975052:False:True;26.1954261954262:False:True;23.0769230769231:False:Tr" & _
            "ue;41.3721413721414:False:False;" & vbTab & "49.9263622974963:False:False;48.3063328424153:F" & _
            "alse:True;"
        Me.C1Sizer1.Location = New System.Drawing.Point(0, 0)
        Me.C1Sizer1.Name = "C1Sizer1"
        Me.C1Sizer1.Size = New System.Drawing.Size(679, 481)
        Me.C1Sizer1.TabIndex = 0
        Me.C1Sizer1.Text = "C1Sizer1"
        '
        'chtCarbonMixer
        '
        Me.chtCarbonMixer.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.chtCarbonMixer.Location = New System.Drawing.Point(4, 278)
        Me.chtCarbonMixer.Margin = New System.Windows.Forms.Padding(3, 3, 15, 15)
        Me.chtCarbonMixer.Name = "chtCarbonMixer"
        Me.chtCarbonMixer.Size = New System.Drawing.Size(339, 199)
        Me.chtCarbonMixer.TabIndex = 9
        '
        'Panel3
        '
        Me.Panel3.Controls.Add(Me.DbEdCostsGroup1)
        Me.Panel3.Controls.Add(Me.OutputGroup)
        Me.Panel3.Controls.Add(Me.DbEdReferenceGroup1)
        Me.Panel3.Location = New System.Drawing.Point(4, 33)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(339, 241)
        Me.Panel3.TabIndex = 25
        '
        'DbEdCostsGroup1
        '
        Me.DbEdCostsGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DbEdCostsGroup1.EnergyObject = Nothing
        Me.DbEdCostsGroup1.Location = New System.Drawing.Point(0, 98)
        Me.DbEdCostsGroup1.Name = "DbEdCostsGroup1"
        Me.DbEdCostsGroup1.Size = New System.Drawing.Size(339, 94)
        Me.DbEdCostsGroup1.TabIndex = 2
        '
        'OutputGroup
        '
        Me.OutputGroup.Controls.Add(Me.OutputPerM2TextBox)
        Me.OutputGroup.Controls.Add(Me.OutputTextBox)
        Me.OutputGroup.Controls.Add(Me.OutputPerM2Label)
        Me.OutputGroup.Controls.Add(Me.Label8)
        Me.OutputGroup.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.OutputGroup.Location = New System.Drawing.Point(0, 191)
        Me.OutputGroup.Name = "OutputGroup"
        Me.OutputGroup.Size = New System.Drawing.Size(339, 50)
        Me.OutputGroup.TabIndex = 23
        Me.OutputGroup.TabStop = False
        Me.OutputGroup.Text = "Output"
        '
        'OutputPerM2TextBox
        '
        Me.OutputPerM2TextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.OutputPerM2TextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutputPerM2TextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputPerM2TextBox.Location = New System.Drawing.Point(161, 19)
        Me.OutputPerM2TextBox.Name = "OutputPerM2TextBox"
        Me.OutputPerM2TextBox.ReadOnly = True
        Me.OutputPerM2TextBox.Size = New System.Drawing.Size(100, 13)
        Me.OutputPerM2TextBox.TabIndex = 1
        Me.OutputPerM2TextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OutputTextBox
        '
        Me.OutputTextBox.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.OutputTextBox.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.OutputTextBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.OutputTextBox.Location = New System.Drawing.Point(6, 19)
        Me.OutputTextBox.Name = "OutputTextBox"
        Me.OutputTextBox.ReadOnly = True
        Me.OutputTextBox.Size = New System.Drawing.Size(100, 13)
        Me.OutputTextBox.TabIndex = 1
        Me.OutputTextBox.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'OutputPerM2Label
        '
        Me.OutputPerM2Label.AutoSize = True
        Me.OutputPerM2Label.Location = New System.Drawing.Point(266, 19)
        Me.OutputPerM2Label.Name = "OutputPerM2Label"
        Me.OutputPerM2Label.Size = New System.Drawing.Size(62, 13)
        Me.OutputPerM2Label.TabIndex = 0
        Me.OutputPerM2Label.Text = "kWh/yr/m2"
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Location = New System.Drawing.Point(112, 19)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(43, 13)
        Me.Label8.TabIndex = 0
        Me.Label8.Text = "kWh/yr"
        '
        'DbEdReferenceGroup1
        '
        Me.DbEdReferenceGroup1.Dock = System.Windows.Forms.DockStyle.Top
        Me.DbEdReferenceGroup1.EnergyObject = Nothing
        Me.DbEdReferenceGroup1.Location = New System.Drawing.Point(0, 0)
        Me.DbEdReferenceGroup1.Name = "DbEdReferenceGroup1"
        Me.DbEdReferenceGroup1.Size = New System.Drawing.Size(339, 98)
        Me.DbEdReferenceGroup1.SuppliersTable = Nothing
        Me.DbEdReferenceGroup1.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.GroupBox2)
        Me.Panel2.Controls.Add(Me.GroupBox3)
        Me.Panel2.Controls.Add(Me.GroupBox1)
        Me.Panel2.Location = New System.Drawing.Point(347, 33)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(328, 444)
        Me.Panel2.TabIndex = 24
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.ProfileTable)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 140)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(328, 304)
        Me.GroupBox2.TabIndex = 3
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Electric energy supplied (kWh)"
        '
        'ProfileTable
        '
        Me.ProfileTable.DemandDriven = False
        Me.ProfileTable.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProfileTable.EnergyObject = Nothing
        Me.ProfileTable.ForcePositiveValues = False
        Me.ProfileTable.Location = New System.Drawing.Point(3, 16)
        Me.ProfileTable.Name = "ProfileTable"
        Me.ProfileTable.ShowBalance = False
        Me.ProfileTable.ShowTotals = False
        Me.ProfileTable.Size = New System.Drawing.Size(322, 285)
        Me.ProfileTable.TabIndex = 0
        Me.ProfileTable.Units = "kWh"
        '
        'GroupBox3
        '
        Me.GroupBox3.Controls.Add(Me.Label4)
        Me.GroupBox3.Controls.Add(Me.AverageWindSpeedLabel)
        Me.GroupBox3.Controls.Add(Me.AverageWindSpeedUpDown)
        Me.GroupBox3.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox3.Location = New System.Drawing.Point(0, 98)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(328, 42)
        Me.GroupBox3.TabIndex = 4
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Site/Installation"
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(297, 16)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(25, 13)
        Me.Label4.TabIndex = 19
        Me.Label4.Text = "m/s"
        '
        'AverageWindSpeedLabel
        '
        Me.AverageWindSpeedLabel.AutoSize = True
        Me.AverageWindSpeedLabel.Location = New System.Drawing.Point(7, 16)
        Me.AverageWindSpeedLabel.Name = "AverageWindSpeedLabel"
        Me.AverageWindSpeedLabel.Size = New System.Drawing.Size(109, 13)
        Me.AverageWindSpeedLabel.TabIndex = 17
        Me.AverageWindSpeedLabel.Text = "Average Wind Speed"
        Me.ToolTips.SetToolTip(Me.AverageWindSpeedLabel, resources.GetString("AverageWindSpeedLabel.ToolTip"))
        '
        'AverageWindSpeedUpDown
        '
        Me.AverageWindSpeedUpDown.DecimalPlaces = 2
        Me.AverageWindSpeedUpDown.Increment = New Decimal(New Integer() {25, 0, 0, 131072})
        Me.AverageWindSpeedUpDown.Location = New System.Drawing.Point(154, 14)
        Me.AverageWindSpeedUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.AverageWindSpeedUpDown.Name = "AverageWindSpeedUpDown"
        Me.AverageWindSpeedUpDown.Size = New System.Drawing.Size(142, 20)
        Me.AverageWindSpeedUpDown.TabIndex = 18
        Me.AverageWindSpeedUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.AverageWindSpeedUpDown, resources.GetString("AverageWindSpeedUpDown.ToolTip"))
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.PowerUpDown)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.PowerLabel)
        Me.GroupBox1.Controls.Add(Me.SweptAreaUpDown)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DiameterUpDown)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Label3)
        Me.GroupBox1.Controls.Add(Me.SweptAreaLabel)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(328, 98)
        Me.GroupBox1.TabIndex = 2
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "System Parameters"
        '
        'PowerUpDown
        '
        Me.PowerUpDown.DecimalPlaces = 2
        Me.PowerUpDown.Location = New System.Drawing.Point(153, 66)
        Me.PowerUpDown.Maximum = New Decimal(New Integer() {99999999, 0, 0, 0})
        Me.PowerUpDown.Name = "PowerUpDown"
        Me.PowerUpDown.Size = New System.Drawing.Size(142, 20)
        Me.PowerUpDown.TabIndex = 19
        Me.PowerUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.PowerUpDown, "Power rating for the wind turbine. This is used e.g. for sizing category in the U" & _
                "K feed-in tariff")
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(300, 66)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(24, 13)
        Me.Label5.TabIndex = 18
        Me.Label5.Text = "kW"
        Me.ToolTips.SetToolTip(Me.Label5, "Power rating for the wind turbine. This is used e.g. for sizing category in the U" & _
                "K feed-in tariff")
        '
        'PowerLabel
        '
        Me.PowerLabel.AutoSize = True
        Me.PowerLabel.Location = New System.Drawing.Point(6, 66)
        Me.PowerLabel.Name = "PowerLabel"
        Me.PowerLabel.Size = New System.Drawing.Size(37, 13)
        Me.PowerLabel.TabIndex = 17
        Me.PowerLabel.Text = "Power"
        Me.ToolTips.SetToolTip(Me.PowerLabel, "Power rating for the wind turbine. This is used e.g. for sizing category in the U" & _
                "K feed-in tariff")
        '
        'SweptAreaUpDown
        '
        Me.SweptAreaUpDown.DecimalPlaces = 2
        Me.SweptAreaUpDown.Location = New System.Drawing.Point(153, 40)
        Me.SweptAreaUpDown.Maximum = New Decimal(New Integer() {-1031185592, 182864, 0, 720896})
        Me.SweptAreaUpDown.Name = "SweptAreaUpDown"
        Me.SweptAreaUpDown.Size = New System.Drawing.Size(142, 20)
        Me.SweptAreaUpDown.TabIndex = 16
        Me.SweptAreaUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.SweptAreaUpDown, "This will be calculated from the diameter, or can be entered directly, e.g. in the" & _
                " case of a vertical axis turbine")
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(300, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(15, 13)
        Me.Label1.TabIndex = 15
        Me.Label1.Text = "m"
        '
        'DiameterUpDown
        '
        Me.DiameterUpDown.DecimalPlaces = 2
        Me.DiameterUpDown.Location = New System.Drawing.Point(153, 14)
        Me.DiameterUpDown.Maximum = New Decimal(New Integer() {-1031185592, 182864, 0, 720896})
        Me.DiameterUpDown.Name = "DiameterUpDown"
        Me.DiameterUpDown.Size = New System.Drawing.Size(142, 20)
        Me.DiameterUpDown.TabIndex = 14
        Me.DiameterUpDown.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        Me.ToolTips.SetToolTip(Me.DiameterUpDown, "This will be calculated from the diameter, or can be entered directly, e.g. in the" & _
                " case of a vertical axis turbine")
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(6, 16)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(49, 13)
        Me.Label2.TabIndex = 13
        Me.Label2.Text = "Diameter"
        Me.ToolTips.SetToolTip(Me.Label2, "This will be calculated from the diameter, or can be entered directly, e.g. in the" & _
                " case of a vertical axis turbine")
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(300, 40)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(21, 13)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "m2"
        '
        'SweptAreaLabel
        '
        Me.SweptAreaLabel.AutoSize = True
        Me.SweptAreaLabel.Location = New System.Drawing.Point(6, 40)
        Me.SweptAreaLabel.Name = "SweptAreaLabel"
        Me.SweptAreaLabel.Size = New System.Drawing.Size(61, 13)
        Me.SweptAreaLabel.TabIndex = 10
        Me.SweptAreaLabel.Text = "Swept area"
        Me.ToolTips.SetToolTip(Me.SweptAreaLabel, "This will be calculated from the diameter, or can be entered directly, e.g. in the" & _
                " case of a vertical axis turbine")
        '
        'DbEdBanner
        '
        Me.DbEdBanner.AllowSave = True
        Me.DbEdBanner.EditorName = Nothing
        Me.DbEdBanner.EnergyObjectName = Nothing
        Me.DbEdBanner.Location = New System.Drawing.Point(4, 4)
        Me.DbEdBanner.Name = "DbEdBanner"
        Me.DbEdBanner.Size = New System.Drawing.Size(671, 25)
        Me.DbEdBanner.TabIndex = 0
        '
        'CustomWindEditor
        '
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.None
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(234, Byte), Integer), CType(CType(241, Byte), Integer), CType(CType(250, Byte), Integer))
        Me.Controls.Add(Me.Panel1)
        Me.Name = "CustomWindEditor"
        Me.Size = New System.Drawing.Size(679, 481)
        Me.Panel1.ResumeLayout(False)
        CType(Me.C1Sizer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.C1Sizer1.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.OutputGroup.ResumeLayout(False)
        Me.OutputGroup.PerformLayout()
        Me.Panel2.ResumeLayout(False)
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        CType(Me.AverageWindSpeedUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        CType(Me.PowerUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SweptAreaUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DiameterUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents C1Sizer1 As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents DbEdBanner As CarbonMixerControls.dbEdBanner
    Friend WithEvents DbEdCostsGroup1 As CarbonMixerControls.dbEdCostsGroup
    Friend WithEvents DbEdReferenceGroup1 As CarbonMixerControls.dbEdReferenceGroup
    Friend WithEvents ToolTips As System.Windows.Forms.ToolTip
    Friend WithEvents OutputGroup As System.Windows.Forms.GroupBox
    Friend WithEvents OutputTextBox As System.Windows.Forms.TextBox
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents OutputPerM2TextBox As System.Windows.Forms.TextBox
    Friend WithEvents OutputPerM2Label As System.Windows.Forms.Label
    Friend WithEvents chtCarbonMixer As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents Panel3 As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents ProfileTable As CarbonMixerControls.ProfileTable
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents SweptAreaLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents DiameterUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents SweptAreaUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AverageWindSpeedUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents AverageWindSpeedLabel As System.Windows.Forms.Label
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents PowerUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents PowerLabel As System.Windows.Forms.Label

End Class
