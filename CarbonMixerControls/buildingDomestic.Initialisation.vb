' Sets up a domestic-building editor control that works on its own copy of one energy object taken
' from the desktop panel's shared data. Initialise builds that local copy, merges the lookup
' tables into it, configures the input controls and sliders, opens the building, recalculates, and
' only then clears lockedForUpdates and starts watching the local dataset. Dataset and CmData both
' expose the local copy, not the master data, and that copy is replaced when Initialise runs.
Imports CarbonMixerDataEngine
Imports SAP2005

Partial Public Class buildingDomestic
    Inherits System.Windows.Forms.UserControl

    Public WithEvents SelectBuildingForm As frmSelectBuilding

    ''' <summary>
    ''' Before Initialise runs, this returns the dataset of the empty clsCmData created with the
    ''' field, not the building's data.
    ''' </summary>
    Public ReadOnly Property Dataset() As CarbonMixerDataEngine.dsCarbonMixerdb
        Get
            Return localCmData.dsCarbonMixer
        End Get
    End Property

    ''' <summary>
    ''' Initialise replaces this instance, so any reference taken from CmData or Dataset before then
    ''' points at a discarded object.
    ''' </summary>
    Private localCmData As New clsCmData
    Public ReadOnly Property CmData() As clsCmData
        Get
            Return localCmData
        End Get
    End Property
    ''' <summary>
    ''' Stays True from construction until the very end of Initialise, so it covers all of the setup
    ''' work.
    ''' </summary>
    Dim lockedForUpdates As Boolean = True

    Public Event ResizeMe As ResizeMeEventHandler
    Public Event ImportCmBuilding As ImportCmBuildingEventHandler
    Public Event DeleteBuilding As DeleteBuildingEventHandler
    Public Event RefreshExplorer As RefreshExplorerEventHandler

    Dim exposedFaces As New Dictionary(Of BuildingType, Boolean())
    Dim CurrentCalc As BuildingCalculator
    Dim currentFilename As String = ""
    Dim formClosedWithButton As Boolean = False
    Dim BuildingName As String = ""
    Dim UpdatingControls As Boolean
    Dim hasErrors As Boolean = False
    Dim toolTip As New ToolTip()
    Dim WithEvents CurrentLightingPicker As ProductPicker
    Dim WithEvents CurrentInsulationPicker As ProductPicker
    Dim isNewBuilding As Boolean = False

    ''' <summary>
    ''' Defaulting the current pickers here means both WithEvents fields already refer to a picker
    ''' once the control is constructed.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        CurrentLightingPicker = PrimaryLightingPicker
        CurrentInsulationPicker = WallsInsulationPicker
    End Sub

    ''' <summary>
    ''' The name is looked up twice: once in the master data to build the local copy and read
    ''' IsTemplate, and once in the local copy for the reference group.
    ''' </summary>
    Public Sub Initialise(ByVal energyObjectName As String, ByVal desktopPanel As DesktopPanel)
        Me.desktopPanel = desktopPanel
        lockedForUpdates = True
        Dim masterCmData As clsCmData = desktopPanel.CmData
        Dim masterDataset As dsCarbonMixerdb = masterCmData.dsCarbonMixer
        Dim thisEnergyObject As EnergyObject = EnergyObject.fromDataRow(masterCmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(energyObjectName))
        localCmData = CmDataUtils.makeLocalCmData(masterCmData, thisEnergyObject, 1.0)
        Dim units As String
        ' AcceptChanges after the merges marks the copied lookup rows as unchanged, so they do not
        ' show up as pending edits in the local dataset.
        With localCmData.dsCarbonMixer
            .tblEnergyTypes.Merge(masterDataset.tblEnergyTypes)
            .tblLighting.Merge(masterDataset.tblLighting)
            .tblGlazing.Merge(masterDataset.tblGlazing)
            .tblInsulation.Merge(masterDataset.tblInsulation)
            .tblSuppliers.Merge(masterDataset.tblSuppliers)
            .tblUnits.Merge(masterDataset.tblUnits)
            .AcceptChanges()
        End With
        BuildingCalc = New BuildingCalculator()
        CtrlTfa.Initialise("Total floor area", 0.0, "m2")
        CtrlTfa.IsReadOnly = True
        CtrlTfa.MoveTextBoxHorizontally(24)
        CtrlTotalVolume.Initialise("Total volume", 0.0, "m3")
        CtrlTotalVolume.IsReadOnly = True
        CtrlTotalVolume.MoveTextBoxHorizontally(24)
        CtrlHlp.Initialise("Heat Loss Parameter", 0.0, "W/m2K")
        CtrlHlp.IsReadOnly = True
        CtrlAirChanges.Initialise("Effective air change rate", 5.0, "ac/h")
        CtrlAirChanges.IsReadOnly = True
        CtrlAirChanges.MoveTextBoxHorizontally(23)
        AirChangesSlider.initialise(0, 200, 50, "Air permeability at q50", "ac/h(50Pa)", 10, 1.0)
        NorthGrSlider.initialise(0, 100, 20, "North wall", "%", "m2", 1)
        EastGrSlider.initialise(0, 100, 20, "East wall", "%", "m2", 1)
        SouthGrSlider.initialise(0, 100, 20, "South wall", "%", "m2", 1)
        WestGrSlider.initialise(0, 100, 20, "West wall", "%", "m2", 1)
        CtrlLuxLevel.Initialise("Average Lux Level", SAP2005.Sap2005.AvgLuxLevel, "lux")
        CtrlAvgHours.Initialise("Average hours per day lighting switched on", SAP2005.Sap2005.AvgHoursPerDayLightsOn, "hrs")
        CtrlAvgHours.MaxValue = 24.0
        ' This reads tblUnits from the local dataset, so it must come after the merge above; the
        ' one unit string is shared by the roof, walls, floor and doors sliders.
        units = Dataset.tblUnits.GetUnits("tblGlazing", "UValue")
        RoofUvalueSlider.initialise(0, 300, 20, "U-Value", units, "mm", 100)
        WallsUvalueSlider.initialise(0, 300, 20, "U-Value", units, "mm", 100)
        FloorUvalueSlider.initialise(0, 300, 30, "U-Value", units, "mm", 100)
        DoorsUvalueSlider.initialise(0, 300, 200, "U-Value", units, 100, 1.0)
        CtrlEfl.Initialise("Energy for lighting", 0.0, "kWh")
        CtrlEfl.IsReadOnly = True
        CtrlWm2.Initialise("Lighting power (circuit watts)", 0.0, "W/m2")
        CtrlWm2.IsReadOnly = True
        CtrlWm2100lux.Initialise("", 0.0, "W/m2/100 lux")
        CtrlWm2100lux.IsReadOnly = True
        LightingSlider.initialise()
        populateDropdowns()
        initialiseTooltips()
        ' The order matters: the building must be open before the queries are refreshed and SAP is
        ' calculated, and the charts and insulation sliders further down read the results.
        OpenBuilding(energyObjectName)
        refreshLocalData()
        calculateSAP()
        With chtThermalBalance
            .Initialise(localCmData, Common.chartType.ChtType.CharacteristicsMonthly, False, 40.0, -40.0)
            .RefreshData(True)
            .cmChart.setTitle("")
            .ZoomToFit(True)
        End With
        With ChtPie1
            .Initialise()
            .setTitle("")
        End With
        RoofUvalueSlider.Insulation = CurrentBuilding.GetRoofInsulationType()
        WallsUvalueSlider.Insulation = CurrentBuilding.GetWallsInsulationType()
        FloorUvalueSlider.Insulation = CurrentBuilding.GetFloorInsulationType()
        ' The pickers filter against the master data, not the local copy, so they can offer every
        ' product and not only those merged in here.
        GlazingPicker.Filter(SearchAndFilterControl.ProductType.Glazing, masterCmData)
        PrimaryLightingPicker.Filter(SearchAndFilterControl.ProductType.Lighting, masterCmData)
        SecondaryLightingPicker.Filter(SearchAndFilterControl.ProductType.Lighting, masterCmData)
        RoofInsulationPicker.Filter(SearchAndFilterControl.ProductType.Insulation, masterCmData)
        WallsInsulationPicker.Filter(SearchAndFilterControl.ProductType.Insulation, masterCmData)
        GroundFloorInsulationPicker.Filter(SearchAndFilterControl.ProductType.Insulation, masterCmData)
        DbEdReferenceGroup1.SuppliersTable = masterCmData.dsCarbonMixer.tblSuppliers
        DbEdReferenceGroup1.EnergyObject = EnergyObject.fromDataRow(localCmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(energyObjectName))
        ' Updates are unlocked and the change watcher is created only after every setup write, so
        ' the watcher starts from the dataset as initialisation left it.
        lockedForUpdates = False
        changeWatcher = New DatasetChangeWatcher(localCmData.dsCarbonMixer)
        ' Template objects cannot be saved from the banner.
        DbEdBanner.SaveToolStripButton.Enabled = Not thisEnergyObject.IsTemplate
    End Sub

    Private Sub refreshLocalData()
        forceQryCharacteristicsUpdate()
        checkDataIsInValidState()
    End Sub

    ''' <summary>
    ''' Marking both names as updated makes UpdateQueries treat qryCharacteristics as stale, and
    ''' Refresh_All then reloads the local data.
    ''' </summary>
    Private Sub forceQryCharacteristicsUpdate()
        localCmData.QueryEngine.DependencyChecker.markAsUpdated("tblEnergyObjects")
        localCmData.QueryEngine.DependencyChecker.markAsUpdated("qryCharacteristics")
        localCmData.UpdateQueries()
        localCmData.Refresh_All(True, True)
        ' This assumes the local copy holds at least one energy object row; an empty table throws
        ' here.
        Dim energyObjectRow As dsCarbonMixerdb.tblEnergyObjectsRow = CType(localCmData.dsCarbonMixer.tblEnergyObjects.Rows(0), dsCarbonMixerdb.tblEnergyObjectsRow)
        ' DataRow.SetModified is only allowed on an Unchanged row, so rows that are already Added
        ' or Modified are left as they are.
        If energyObjectRow.RowState = DataRowState.Unchanged Then
            localCmData.dsCarbonMixer.tblEnergyObjects.Rows(0).SetModified()
        End If
        ' Rebuilding qryCharacteristics after the row has been flagged Modified makes the query
        ' pick up the current energy object.
        localCmData.UpdateQuery("qryCharacteristics")
    End Sub

    Private Sub checkDataIsInValidState()
    End Sub

End Class
