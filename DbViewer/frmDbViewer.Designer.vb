<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmDbViewer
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmDbViewer))
        Me.flex = New C1.Win.C1FlexGrid.C1FlexGrid
        Me.C1MainMenu1 = New C1.Win.C1Command.C1MainMenu
        Me.C1CommandHolder1 = New C1.Win.C1Command.C1CommandHolder
        Me.TableMenu = New C1.Win.C1Command.C1CommandMenu
        Me.menuCarbonMixerProject = New C1.Win.C1Command.C1CommandLink
        Me.cmdCarbonMixerProject = New C1.Win.C1Command.C1Command
        Me.menuCmBuilding = New C1.Win.C1Command.C1CommandLink
        Me.cmdCmBuilding = New C1.Win.C1Command.C1Command
        Me.menuEnergyObjects = New C1.Win.C1Command.C1CommandLink
        Me.cmdEnergyObjects = New C1.Win.C1Command.C1Command
        Me.menuEnergyObjectTypes = New C1.Win.C1Command.C1CommandLink
        Me.cmdEnergyObjectType = New C1.Win.C1Command.C1Command
        Me.menuEnergyProfiles = New C1.Win.C1Command.C1CommandLink
        Me.cmdEnergyProfiles = New C1.Win.C1Command.C1Command
        Me.menuEnergyTypes = New C1.Win.C1Command.C1CommandLink
        Me.cmdEnergyTypes = New C1.Win.C1Command.C1Command
        Me.menuFuel = New C1.Win.C1Command.C1CommandLink
        Me.cmdFuel = New C1.Win.C1Command.C1Command
        Me.menuFuelTables = New C1.Win.C1Command.C1CommandLink
        Me.cmdFuelTables = New C1.Win.C1Command.C1Command
        Me.menuFuelTypes = New C1.Win.C1Command.C1CommandLink
        Me.cmdFuelTypes = New C1.Win.C1Command.C1Command
        Me.menuGlazing = New C1.Win.C1Command.C1CommandLink
        Me.cmdViewGlazing = New C1.Win.C1Command.C1Command
        Me.menuIncentives = New C1.Win.C1Command.C1CommandLink
        Me.cmdIncentives = New C1.Win.C1Command.C1Command
        Me.menuInsulation = New C1.Win.C1Command.C1CommandLink
        Me.cmdViewInsulation = New C1.Win.C1Command.C1Command
        Me.menuLighting = New C1.Win.C1Command.C1CommandLink
        Me.cmdViewLighting = New C1.Win.C1Command.C1Command
        Me.menuObjectInfoBuilding = New C1.Win.C1Command.C1CommandLink
        Me.cmdObjectInfoBuilding = New C1.Win.C1Command.C1Command
        Me.menuObjectInfoDemandDriven = New C1.Win.C1Command.C1CommandLink
        Me.cmdObjectInfoDemandDriven = New C1.Win.C1Command.C1Command
        Me.C1CommandLink3 = New C1.Win.C1Command.C1CommandLink
        Me.cmdObjectInfoPV = New C1.Win.C1Command.C1Command
        Me.C1CommandLink4 = New C1.Win.C1Command.C1CommandLink
        Me.cmdObjectInfoSWH = New C1.Win.C1Command.C1Command
        Me.C1CommandLink5 = New C1.Win.C1Command.C1CommandLink
        Me.cmdObjectInfoWind = New C1.Win.C1Command.C1Command
        Me.menuProfiles = New C1.Win.C1Command.C1CommandLink
        Me.cmdProfiles = New C1.Win.C1Command.C1Command
        Me.menuProject = New C1.Win.C1Command.C1CommandLink
        Me.cmdProject = New C1.Win.C1Command.C1Command
        Me.menuSapBuilding = New C1.Win.C1Command.C1CommandLink
        Me.cmdSapBuilding = New C1.Win.C1Command.C1Command
        Me.menuSite = New C1.Win.C1Command.C1CommandLink
        Me.cmdSite = New C1.Win.C1Command.C1Command
        Me.menuSiteEnergyObjects = New C1.Win.C1Command.C1CommandLink
        Me.cmdSiteEnergyObjects = New C1.Win.C1Command.C1Command
        Me.menuSuppliers = New C1.Win.C1Command.C1CommandLink
        Me.cmdSuppliers = New C1.Win.C1Command.C1Command
        Me.menuUnits = New C1.Win.C1Command.C1CommandLink
        Me.cmdUnits = New C1.Win.C1Command.C1Command
        Me.FileMenu = New C1.Win.C1Command.C1CommandMenu
        Me.menuSave = New C1.Win.C1Command.C1CommandLink
        Me.cmdSave = New C1.Win.C1Command.C1Command
        Me.menuOpen = New C1.Win.C1Command.C1CommandLink
        Me.cmdOpen = New C1.Win.C1Command.C1Command
        Me.menuClose = New C1.Win.C1Command.C1CommandLink
        Me.cmdClose = New C1.Win.C1Command.C1Command
        Me.C1CommandLink7 = New C1.Win.C1Command.C1CommandLink
        Me.cmdRecentFiles = New C1.Win.C1Command.C1Command
        Me.menuProperties = New C1.Win.C1Command.C1CommandLink
        Me.cmdProperties = New C1.Win.C1Command.C1Command
        Me.cmdDbInfo = New C1.Win.C1Command.C1CommandMenu
        Me.C1CommandLink6 = New C1.Win.C1Command.C1CommandLink
        Me.Profiles = New C1.Win.C1Command.C1Command
        Me.cmpProfiles = New C1.Win.C1Command.C1Command
        Me.cmdScenarios = New C1.Win.C1Command.C1Command
        Me.C1CommandLink1 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink2 = New C1.Win.C1Command.C1CommandLink
        Me.C1CommandLink8 = New C1.Win.C1Command.C1CommandLink
        Me.cmdBonusCO2 = New C1.Win.C1Command.C1Command
        CType(Me.flex, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'flex
        '
        Me.flex.AllowAddNew = True
        Me.flex.AllowDelete = True
        Me.flex.ColumnInfo = "10,1,0,0,0,85,Columns:0{Width:28;}" & Global.Microsoft.VisualBasic.ChrW(9)
        Me.flex.Dock = System.Windows.Forms.DockStyle.Fill
        Me.flex.Location = New System.Drawing.Point(0, 21)
        Me.flex.Name = "flex"
        Me.flex.Rows.DefaultSize = 17
        Me.flex.Size = New System.Drawing.Size(672, 353)
        Me.flex.TabIndex = 0
        '
        'C1MainMenu1
        '
        Me.C1MainMenu1.AccessibleName = "Menu Bar"
        Me.C1MainMenu1.CommandHolder = Me.C1CommandHolder1
        Me.C1MainMenu1.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink1, Me.C1CommandLink2})
        Me.C1MainMenu1.Dock = System.Windows.Forms.DockStyle.Top
        Me.C1MainMenu1.Location = New System.Drawing.Point(0, 0)
        Me.C1MainMenu1.Name = "C1MainMenu1"
        Me.C1MainMenu1.Size = New System.Drawing.Size(672, 21)
        Me.C1MainMenu1.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'C1CommandHolder1
        '
        Me.C1CommandHolder1.Commands.Add(Me.TableMenu)
        Me.C1CommandHolder1.Commands.Add(Me.cmdViewInsulation)
        Me.C1CommandHolder1.Commands.Add(Me.cmdViewLighting)
        Me.C1CommandHolder1.Commands.Add(Me.cmdViewGlazing)
        Me.C1CommandHolder1.Commands.Add(Me.FileMenu)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSave)
        Me.C1CommandHolder1.Commands.Add(Me.cmdClose)
        Me.C1CommandHolder1.Commands.Add(Me.cmdDbInfo)
        Me.C1CommandHolder1.Commands.Add(Me.cmdProperties)
        Me.C1CommandHolder1.Commands.Add(Me.cmdCmBuilding)
        Me.C1CommandHolder1.Commands.Add(Me.cmdOpen)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSuppliers)
        Me.C1CommandHolder1.Commands.Add(Me.cmdEnergyObjects)
        Me.C1CommandHolder1.Commands.Add(Me.cmdUnits)
        Me.C1CommandHolder1.Commands.Add(Me.Profiles)
        Me.C1CommandHolder1.Commands.Add(Me.cmpProfiles)
        Me.C1CommandHolder1.Commands.Add(Me.cmdProfiles)
        Me.C1CommandHolder1.Commands.Add(Me.cmdEnergyTypes)
        Me.C1CommandHolder1.Commands.Add(Me.cmdFuel)
        Me.C1CommandHolder1.Commands.Add(Me.cmdProject)
        Me.C1CommandHolder1.Commands.Add(Me.cmdScenarios)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSiteEnergyObjects)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSite)
        Me.C1CommandHolder1.Commands.Add(Me.cmdEnergyObjectType)
        Me.C1CommandHolder1.Commands.Add(Me.cmdObjectInfoDemandDriven)
        Me.C1CommandHolder1.Commands.Add(Me.cmdSapBuilding)
        Me.C1CommandHolder1.Commands.Add(Me.cmdObjectInfoBuilding)
        Me.C1CommandHolder1.Commands.Add(Me.cmdEnergyProfiles)
        Me.C1CommandHolder1.Commands.Add(Me.cmdCarbonMixerProject)
        Me.C1CommandHolder1.Commands.Add(Me.cmdFuelTables)
        Me.C1CommandHolder1.Commands.Add(Me.cmdFuelTypes)
        Me.C1CommandHolder1.Commands.Add(Me.cmdRecentFiles)
        Me.C1CommandHolder1.Commands.Add(Me.cmdIncentives)
        Me.C1CommandHolder1.Commands.Add(Me.cmdObjectInfoPV)
        Me.C1CommandHolder1.Commands.Add(Me.cmdObjectInfoSWH)
        Me.C1CommandHolder1.Commands.Add(Me.cmdObjectInfoWind)
        Me.C1CommandHolder1.Commands.Add(Me.cmdBonusCO2)
        Me.C1CommandHolder1.Owner = Me
        '
        'TableMenu
        '
        Me.TableMenu.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink8, Me.menuCarbonMixerProject, Me.menuCmBuilding, Me.menuEnergyObjects, Me.menuEnergyObjectTypes, Me.menuEnergyProfiles, Me.menuEnergyTypes, Me.menuFuel, Me.menuFuelTables, Me.menuFuelTypes, Me.menuGlazing, Me.menuIncentives, Me.menuInsulation, Me.menuLighting, Me.menuObjectInfoBuilding, Me.menuObjectInfoDemandDriven, Me.C1CommandLink3, Me.C1CommandLink4, Me.C1CommandLink5, Me.menuProfiles, Me.menuProject, Me.menuSapBuilding, Me.menuSite, Me.menuSiteEnergyObjects, Me.menuSuppliers, Me.menuUnits})
        Me.TableMenu.HideNonRecentLinks = False
        Me.TableMenu.Name = "TableMenu"
        Me.TableMenu.Text = "Table"
        Me.TableMenu.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'menuCarbonMixerProject
        '
        Me.menuCarbonMixerProject.Command = Me.cmdCarbonMixerProject
        Me.menuCarbonMixerProject.SortOrder = 1
        '
        'cmdCarbonMixerProject
        '
        Me.cmdCarbonMixerProject.Name = "cmdCarbonMixerProject"
        Me.cmdCarbonMixerProject.Text = "CarbonMixerProject"
        '
        'menuCmBuilding
        '
        Me.menuCmBuilding.Command = Me.cmdCmBuilding
        Me.menuCmBuilding.SortOrder = 2
        Me.menuCmBuilding.Text = "CmBuilding"
        '
        'cmdCmBuilding
        '
        Me.cmdCmBuilding.Name = "cmdCmBuilding"
        Me.cmdCmBuilding.Text = "CmBuilding"
        '
        'menuEnergyObjects
        '
        Me.menuEnergyObjects.Command = Me.cmdEnergyObjects
        Me.menuEnergyObjects.SortOrder = 3
        '
        'cmdEnergyObjects
        '
        Me.cmdEnergyObjects.Name = "cmdEnergyObjects"
        Me.cmdEnergyObjects.Text = "EnergyObjects"
        '
        'menuEnergyObjectTypes
        '
        Me.menuEnergyObjectTypes.Command = Me.cmdEnergyObjectType
        Me.menuEnergyObjectTypes.SortOrder = 4
        '
        'cmdEnergyObjectType
        '
        Me.cmdEnergyObjectType.Name = "cmdEnergyObjectType"
        Me.cmdEnergyObjectType.Text = "EnergyObjectType"
        '
        'menuEnergyProfiles
        '
        Me.menuEnergyProfiles.Command = Me.cmdEnergyProfiles
        Me.menuEnergyProfiles.SortOrder = 5
        '
        'cmdEnergyProfiles
        '
        Me.cmdEnergyProfiles.Name = "cmdEnergyProfiles"
        Me.cmdEnergyProfiles.Text = "EnergyProfiles (link table)"
        '
        'menuEnergyTypes
        '
        Me.menuEnergyTypes.Command = Me.cmdEnergyTypes
        Me.menuEnergyTypes.SortOrder = 6
        '
        'cmdEnergyTypes
        '
        Me.cmdEnergyTypes.Name = "cmdEnergyTypes"
        Me.cmdEnergyTypes.Text = "EnergyTypes"
        '
        'menuFuel
        '
        Me.menuFuel.Command = Me.cmdFuel
        Me.menuFuel.SortOrder = 7
        '
        'cmdFuel
        '
        Me.cmdFuel.Name = "cmdFuel"
        Me.cmdFuel.Text = "Fuel"
        '
        'menuFuelTables
        '
        Me.menuFuelTables.Command = Me.cmdFuelTables
        Me.menuFuelTables.SortOrder = 8
        '
        'cmdFuelTables
        '
        Me.cmdFuelTables.Name = "cmdFuelTables"
        Me.cmdFuelTables.Text = "FuelTables"
        '
        'menuFuelTypes
        '
        Me.menuFuelTypes.Command = Me.cmdFuelTypes
        Me.menuFuelTypes.SortOrder = 9
        '
        'cmdFuelTypes
        '
        Me.cmdFuelTypes.Name = "cmdFuelTypes"
        Me.cmdFuelTypes.Text = "FuelTypes"
        '
        'menuGlazing
        '
        Me.menuGlazing.Command = Me.cmdViewGlazing
        Me.menuGlazing.SortOrder = 10
        Me.menuGlazing.Text = "Glazing"
        '
        'cmdViewGlazing
        '
        Me.cmdViewGlazing.Name = "cmdViewGlazing"
        Me.cmdViewGlazing.Text = "Glazing"
        '
        'menuIncentives
        '
        Me.menuIncentives.Command = Me.cmdIncentives
        Me.menuIncentives.SortOrder = 11
        '
        'cmdIncentives
        '
        Me.cmdIncentives.Name = "cmdIncentives"
        Me.cmdIncentives.Text = "Incentives"
        '
        'menuInsulation
        '
        Me.menuInsulation.Command = Me.cmdViewInsulation
        Me.menuInsulation.SortOrder = 12
        '
        'cmdViewInsulation
        '
        Me.cmdViewInsulation.Name = "cmdViewInsulation"
        Me.cmdViewInsulation.Text = "Insulation"
        '
        'menuLighting
        '
        Me.menuLighting.Command = Me.cmdViewLighting
        Me.menuLighting.SortOrder = 13
        Me.menuLighting.Text = "Lighting"
        '
        'cmdViewLighting
        '
        Me.cmdViewLighting.Name = "cmdViewLighting"
        Me.cmdViewLighting.Text = "Lighting"
        '
        'menuObjectInfoBuilding
        '
        Me.menuObjectInfoBuilding.Command = Me.cmdObjectInfoBuilding
        Me.menuObjectInfoBuilding.SortOrder = 14
        '
        'cmdObjectInfoBuilding
        '
        Me.cmdObjectInfoBuilding.Name = "cmdObjectInfoBuilding"
        Me.cmdObjectInfoBuilding.Text = "ObjectInfoBuilding"
        '
        'menuObjectInfoDemandDriven
        '
        Me.menuObjectInfoDemandDriven.Command = Me.cmdObjectInfoDemandDriven
        Me.menuObjectInfoDemandDriven.SortOrder = 15
        Me.menuObjectInfoDemandDriven.Text = "ObjectInfoDemandDriven"
        '
        'cmdObjectInfoDemandDriven
        '
        Me.cmdObjectInfoDemandDriven.Name = "cmdObjectInfoDemandDriven"
        Me.cmdObjectInfoDemandDriven.Text = "EnergyObjectDemandDriven"
        '
        'C1CommandLink3
        '
        Me.C1CommandLink3.Command = Me.cmdObjectInfoPV
        Me.C1CommandLink3.SortOrder = 16
        '
        'cmdObjectInfoPV
        '
        Me.cmdObjectInfoPV.Name = "cmdObjectInfoPV"
        Me.cmdObjectInfoPV.Text = "ObjectInfoPV"
        '
        'C1CommandLink4
        '
        Me.C1CommandLink4.Command = Me.cmdObjectInfoSWH
        Me.C1CommandLink4.SortOrder = 17
        '
        'cmdObjectInfoSWH
        '
        Me.cmdObjectInfoSWH.Name = "cmdObjectInfoSWH"
        Me.cmdObjectInfoSWH.Text = "ObjectInfoSHW"
        '
        'C1CommandLink5
        '
        Me.C1CommandLink5.Command = Me.cmdObjectInfoWind
        Me.C1CommandLink5.SortOrder = 18
        '
        'cmdObjectInfoWind
        '
        Me.cmdObjectInfoWind.Name = "cmdObjectInfoWind"
        Me.cmdObjectInfoWind.Text = "ObjectInfoWind"
        '
        'menuProfiles
        '
        Me.menuProfiles.Command = Me.cmdProfiles
        Me.menuProfiles.SortOrder = 19
        '
        'cmdProfiles
        '
        Me.cmdProfiles.Name = "cmdProfiles"
        Me.cmdProfiles.Text = "Profiles"
        '
        'menuProject
        '
        Me.menuProject.Command = Me.cmdProject
        Me.menuProject.SortOrder = 20
        '
        'cmdProject
        '
        Me.cmdProject.Name = "cmdProject"
        Me.cmdProject.Text = "Project"
        '
        'menuSapBuilding
        '
        Me.menuSapBuilding.Command = Me.cmdSapBuilding
        Me.menuSapBuilding.SortOrder = 21
        Me.menuSapBuilding.Text = "SapBuilding"
        '
        'cmdSapBuilding
        '
        Me.cmdSapBuilding.Name = "cmdSapBuilding"
        Me.cmdSapBuilding.Text = "New Command"
        '
        'menuSite
        '
        Me.menuSite.Command = Me.cmdSite
        Me.menuSite.SortOrder = 22
        '
        'cmdSite
        '
        Me.cmdSite.Name = "cmdSite"
        Me.cmdSite.Text = "Site (Scenarios)"
        '
        'menuSiteEnergyObjects
        '
        Me.menuSiteEnergyObjects.Command = Me.cmdSiteEnergyObjects
        Me.menuSiteEnergyObjects.SortOrder = 23
        '
        'cmdSiteEnergyObjects
        '
        Me.cmdSiteEnergyObjects.Name = "cmdSiteEnergyObjects"
        Me.cmdSiteEnergyObjects.Text = "SiteEnergyObjects"
        '
        'menuSuppliers
        '
        Me.menuSuppliers.Command = Me.cmdSuppliers
        Me.menuSuppliers.SortOrder = 24
        '
        'cmdSuppliers
        '
        Me.cmdSuppliers.Name = "cmdSuppliers"
        Me.cmdSuppliers.Text = "Suppliers"
        '
        'menuUnits
        '
        Me.menuUnits.Command = Me.cmdUnits
        Me.menuUnits.SortOrder = 25
        '
        'cmdUnits
        '
        Me.cmdUnits.Name = "cmdUnits"
        Me.cmdUnits.Text = "Units"
        '
        'FileMenu
        '
        Me.FileMenu.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.menuSave, Me.menuOpen, Me.menuClose, Me.C1CommandLink7, Me.menuProperties})
        Me.FileMenu.HideNonRecentLinks = False
        Me.FileMenu.Name = "FileMenu"
        Me.FileMenu.Text = "File"
        Me.FileMenu.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'menuSave
        '
        Me.menuSave.Command = Me.cmdSave
        '
        'cmdSave
        '
        Me.cmdSave.Image = CType(resources.GetObject("cmdSave.Image"), System.Drawing.Image)
        Me.cmdSave.Name = "cmdSave"
        Me.cmdSave.Text = "&Save"
        '
        'menuOpen
        '
        Me.menuOpen.Command = Me.cmdOpen
        Me.menuOpen.SortOrder = 1
        '
        'cmdOpen
        '
        Me.cmdOpen.Image = CType(resources.GetObject("cmdOpen.Image"), System.Drawing.Image)
        Me.cmdOpen.Name = "cmdOpen"
        Me.cmdOpen.Text = "&Open"
        '
        'menuClose
        '
        Me.menuClose.Command = Me.cmdClose
        Me.menuClose.SortOrder = 2
        '
        'cmdClose
        '
        Me.cmdClose.Image = CType(resources.GetObject("cmdClose.Image"), System.Drawing.Image)
        Me.cmdClose.Name = "cmdClose"
        Me.cmdClose.Text = "&Close"
        '
        'C1CommandLink7
        '
        Me.C1CommandLink7.Command = Me.cmdRecentFiles
        Me.C1CommandLink7.SortOrder = 3
        '
        'cmdRecentFiles
        '
        Me.cmdRecentFiles.Name = "cmdRecentFiles"
        Me.cmdRecentFiles.Text = "Recent Files"
        '
        'menuProperties
        '
        Me.menuProperties.Command = Me.cmdProperties
        Me.menuProperties.SortOrder = 4
        '
        'cmdProperties
        '
        Me.cmdProperties.Name = "cmdProperties"
        Me.cmdProperties.Text = "Properties"
        '
        'cmdDbInfo
        '
        Me.cmdDbInfo.CommandLinks.AddRange(New C1.Win.C1Command.C1CommandLink() {Me.C1CommandLink6})
        Me.cmdDbInfo.HideNonRecentLinks = False
        Me.cmdDbInfo.Name = "cmdDbInfo"
        Me.cmdDbInfo.Text = "Properties"
        Me.cmdDbInfo.VisualStyleBase = C1.Win.C1Command.VisualStyle.Office2007Blue
        '
        'C1CommandLink6
        '
        Me.C1CommandLink6.Text = "New Command"
        '
        'Profiles
        '
        Me.Profiles.Name = "Profiles"
        Me.Profiles.Text = "cmdProfiles"
        '
        'cmpProfiles
        '
        Me.cmpProfiles.Name = "cmpProfiles"
        Me.cmpProfiles.Text = "Profiles"
        '
        'cmdScenarios
        '
        Me.cmdScenarios.Name = "cmdScenarios"
        Me.cmdScenarios.Text = "Scenarios"
        '
        'C1CommandLink1
        '
        Me.C1CommandLink1.Command = Me.FileMenu
        '
        'C1CommandLink2
        '
        Me.C1CommandLink2.Command = Me.TableMenu
        Me.C1CommandLink2.SortOrder = 1
        '
        'C1CommandLink8
        '
        Me.C1CommandLink8.Command = Me.cmdBonusCO2
        '
        'cmdBonusCO2
        '
        Me.cmdBonusCO2.Name = "cmdBonusCO2"
        Me.cmdBonusCO2.Text = "BonusCO2"
        '
        'frmDbViewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(672, 374)
        Me.Controls.Add(Me.flex)
        Me.Controls.Add(Me.C1MainMenu1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "frmDbViewer"
        Me.Text = "Form1"
        CType(Me.flex, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.C1CommandHolder1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents flex As C1.Win.C1FlexGrid.C1FlexGrid
    Friend WithEvents C1MainMenu1 As C1.Win.C1Command.C1MainMenu
    Friend WithEvents C1CommandHolder1 As C1.Win.C1Command.C1CommandHolder
    Friend WithEvents TableMenu As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents menuInsulation As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdViewInsulation As C1.Win.C1Command.C1Command
    Friend WithEvents menuLighting As C1.Win.C1Command.C1CommandLink
    Friend WithEvents menuGlazing As C1.Win.C1Command.C1CommandLink
    Friend WithEvents C1CommandLink2 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdViewLighting As C1.Win.C1Command.C1Command
    Friend WithEvents cmdViewGlazing As C1.Win.C1Command.C1Command
    Friend WithEvents FileMenu As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents menuSave As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdSave As C1.Win.C1Command.C1Command
    Friend WithEvents menuClose As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdClose As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink1 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents menuCmBuilding As C1.Win.C1Command.C1CommandLink
    Friend WithEvents menuProperties As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdProperties As C1.Win.C1Command.C1Command
    Friend WithEvents cmdDbInfo As C1.Win.C1Command.C1CommandMenu
    Friend WithEvents C1CommandLink6 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdCmBuilding As C1.Win.C1Command.C1Command
    Friend WithEvents menuOpen As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdOpen As C1.Win.C1Command.C1Command
    Friend WithEvents menuSuppliers As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdSuppliers As C1.Win.C1Command.C1Command
    Friend WithEvents menuEnergyObjects As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdEnergyObjects As C1.Win.C1Command.C1Command
    Friend WithEvents menuUnits As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdUnits As C1.Win.C1Command.C1Command
    Friend WithEvents cmpProfiles As C1.Win.C1Command.C1Command
    Friend WithEvents Profiles As C1.Win.C1Command.C1Command
    Friend WithEvents menuProfiles As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdProfiles As C1.Win.C1Command.C1Command
    Friend WithEvents menuEnergyTypes As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdEnergyTypes As C1.Win.C1Command.C1Command
    Friend WithEvents menuFuel As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdFuel As C1.Win.C1Command.C1Command
    Friend WithEvents menuProject As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdProject As C1.Win.C1Command.C1Command
    Friend WithEvents cmdScenarios As C1.Win.C1Command.C1Command
    Friend WithEvents menuSiteEnergyObjects As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdSiteEnergyObjects As C1.Win.C1Command.C1Command
    Friend WithEvents menuSite As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdSite As C1.Win.C1Command.C1Command
    Friend WithEvents menuEnergyObjectTypes As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdEnergyObjectType As C1.Win.C1Command.C1Command
    Friend WithEvents menuObjectInfoDemandDriven As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdObjectInfoDemandDriven As C1.Win.C1Command.C1Command
    Friend WithEvents menuSapBuilding As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdSapBuilding As C1.Win.C1Command.C1Command
    Friend WithEvents menuObjectInfoBuilding As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdObjectInfoBuilding As C1.Win.C1Command.C1Command
    Friend WithEvents menuEnergyProfiles As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdEnergyProfiles As C1.Win.C1Command.C1Command
    Friend WithEvents menuCarbonMixerProject As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdCarbonMixerProject As C1.Win.C1Command.C1Command
    Friend WithEvents menuFuelTables As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdFuelTables As C1.Win.C1Command.C1Command
    Friend WithEvents menuFuelTypes As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdFuelTypes As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink7 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdRecentFiles As C1.Win.C1Command.C1Command
    Friend WithEvents menuIncentives As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdIncentives As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink3 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdObjectInfoPV As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink4 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdObjectInfoSWH As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink5 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdObjectInfoWind As C1.Win.C1Command.C1Command
    Friend WithEvents C1CommandLink8 As C1.Win.C1Command.C1CommandLink
    Friend WithEvents cmdBonusCO2 As C1.Win.C1Command.C1Command

End Class
