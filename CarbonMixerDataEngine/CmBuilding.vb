' Wraps one row of the tblCmBuilding table as a domestic building model. Geometry, exposure,
' glazing, U-values, hot water and lighting settings are typed properties that read and write that
' row directly. Catalogue items such as glazing, lighting and insulation are held by name and
' looked up on demand. toSap and mergeSap copy the same fields between the row and a Sap2005
' model, and EnergyForLighting and ElectricalDemand build a new model through toSap on each call.
' ApplyNotionalSettings overwrites the settings with fixed and AppendixR values, and it derives
' the glazing ratios from the building's own dimensions.
Imports Common.EnergyTypeModule
Imports Common.Forms
Imports Common.Units
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports SAP2005

Public Class CmBuilding
    Inherits DbObject
    Implements IDbObject(Of tblCmBuildingRow, CmBuilding)

    ''' <summary>
    ''' DefaultBuilding looks up the row with this EnergyObjectName and throws when the dataset has
    ''' no such row.
    ''' </summary>
    Public Const DEFAULT_BUILDING_NAME As String = "New Domestic Building"
    ''' <summary>
    ''' SapLighting looks up these two lighting row names, and ApplyNotionalSettings sets them as
    ''' the primary and secondary lighting.
    ''' </summary>
    Public Const SAP_LIGHTING_NAME As String = "SAP"
    Public Const SAP_LOW_ENERGY_LIGHTING_NAME As String = "SAP low energy"

    ''' <summary>
    ''' Builds the building on a new row in a new standalone tblCmBuildingDataTable, not in a shared
    ''' dataset; the name is set through MyRow before the row is added to that table.
    ''' </summary>
    Private Sub New()
        MyBase.New(New dsCarbonMixerdb.tblCmBuildingDataTable().NewtblCmBuildingRow)
        MyRow.EnergyObjectName = ""
        _row.Table.Rows.Add(_row)
    End Sub

    Private Sub New(row As tblCmBuildingRow)
        MyBase.New(row)
    End Sub

    ''' <summary>
    ''' Casts the base's untyped _row to the typed building row; every property below goes through
    ''' this.
    ''' </summary>
    Function MyRow() As tblCmBuildingRow Implements IDbObject(Of tblCmBuildingRow, CmBuilding).MyRow
        Return CType(_row, tblCmBuildingRow)
    End Function

    ''' <summary>
    ''' Copies every column value into a new row of dsCarbonMixer.tblCmBuilding and renames it
    ''' before Rows.Add. The typed FindByEnergyObjectName lookup shows the name is the table's key,
    ''' so a copy that kept the original name would clash with it. For example, a building named
    ''' "Loft" yields a new row named "Copy of Loft". The returned wrapper refers to the new row and
    ''' leaves the original untouched.
    ''' </summary>
    Public Function CreateCopy() As CmBuilding Implements IDbObject(Of tblCmBuildingRow, CmBuilding).CreateCopy
        Dim dr As tblCmBuildingRow = dsCarbonMixer.tblCmBuilding.NewtblCmBuildingRow()
        dr.ItemArray = _row.ItemArray
        dr.EnergyObjectName = "Copy of " + MyRow.EnergyObjectName
        dsCarbonMixer.tblCmBuilding.Rows.Add(dr)
        Return fromDataRow(dr)
    End Function

    ''' <summary>
    ''' Deletes the linked energy object (the tblEnergyObjects row with the same EnergyObjectName)
    ''' before its own row. The order matters: the lookup reads EnergyObjectName from this row, and
    ''' a deleted DataRow no longer allows its current values to be read.
    ''' </summary>
    Public Overrides Sub Delete()
        If Not (EnergyObject Is Nothing) Then
            EnergyObject.Delete()
        End If
        _row.Delete()
    End Sub

    ''' <summary>
    ''' Returns Nothing for a Nothing row instead of wrapping it; the ByRef argument is never
    ''' reassigned.
    ''' </summary>
    Public Shared Function fromDataRow(ByRef row As tblCmBuildingRow) As CmBuilding
        If Not (row Is Nothing) Then
            Return New CmBuilding(row)
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Reads a CmBuilding from the XML file through deserialize, then calls Attach with
    ''' ds.tblCmBuilding and the EnergyObjectName column before returning it.
    ''' </summary>
    Public Shared Function fromXmlFile(ByVal xmlFilename As String, ByVal ds As dsCarbonMixerdb) _
        As CmBuilding
        Dim b As CmBuilding = deserialize(Of CmBuilding)(xmlFilename)
        b.Attach(ds.tblCmBuilding, "EnergyObjectName")
        Return b
    End Function

    ''' <summary>
    ''' Unlike fromDataRow, this never returns Nothing: a missing default row raises an exception
    ''' naming DEFAULT_BUILDING_NAME.
    ''' </summary>
    Public Shared Function DefaultBuilding(ByRef dsCarbonMixer As dsCarbonMixerdb) As CmBuilding
        Dim tbl As tblCmBuildingRow = dsCarbonMixer.tblCmBuilding.FindByEnergyObjectName(DEFAULT_BUILDING_NAME)
        If tbl Is Nothing Then
            Throw New Exception(DEFAULT_BUILDING_NAME + " is not in the database")
        End If
        Return fromDataRow(tbl)
    End Function

    ''' <summary>
    ''' Finds the energy object that shares this building's EnergyObjectName in
    ''' dsCarbonMixer.tblEnergyObjects and yields Nothing when there is none; Delete checks for that
    ''' case.
    ''' </summary>
    Private ReadOnly Property EnergyObject() As EnergyObject
        Get
            Dim r As tblEnergyObjectsRow = dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(EnergyObjectName)
            If Not (r Is Nothing) Then
                Return CarbonMixerDataEngine.EnergyObject.fromDataRow(r)
            End If
            Return Nothing
        End Get
    End Property

    ''' <summary>
    ''' Footprint area: Width 8 by Length 10 gives 80.
    ''' </summary>
    Public Function GroundFloorArea() As Double
        Return Width * Length
    End Function

    ''' <summary>
    ''' Total floor area is the footprint times the storey count, so a footprint of 80 over 2
    ''' storeys gives 160; ElectricalDemand and ApplyNotionalSettings both use it.
    ''' </summary>
    Public Function TFA() As Double
        Return GroundFloorArea() * Storeys
    End Function

    ''' <summary>
    ''' Resolves the fixed SAP lighting row by name in the dataset holding this row, whatever
    ''' PrimaryLightingSystem is set to.
    ''' </summary>
    Public Function SapLighting() As CmLighting
        Dim r = CType(MyRow.Table.DataSet, dsCarbonMixerdb).tblLighting.GetLightingByName(SAP_LIGHTING_NAME)
        Return CmLighting.fromDataRow(r)
    End Function

    ''' <summary>
    ''' UseAdvancedLightingAlgorithm chooses between two lighting models. When it is true, the work
    ''' goes to BuildingCalculator. Otherwise a Sap2005 model is built with toSap, and its Appendix
    ''' L EL is evaluated from that model's total floor area, low-energy lighting percentage, SAP
    ''' glazing type and total window area, so this path depends on the glazing lookup inside toSap.
    ''' </summary>
    Public Function EnergyForLighting() As Double
        If (Me.UseAdvancedLightingAlgorithm) Then
            Return (New BuildingCalculator).EnergyForLighting(Me)
        End If
        Dim tmpSap As Sap2005.Sap2005 = toSap()
        Return tmpSap.AppendixL.EL(tmpSap.Dimensions.TotalFloorArea, tmpSap.InternalGains.lowEnergyLightingPercentage, _
                            tmpSap.SapGlazingType, tmpSap.SolarGains.TotalWindowArea)
    End Function

    ''' <summary>
    ''' The cost methods each create a new BuildingCalculator per call and pass it this building; no
    ''' state is kept here.
    ''' </summary>
    Public Function PurchaseCost() As Double
        Return (New BuildingCalculator).PurchaseCost(Me)
    End Function

    Public Function InstallationCost() As Double
        Return (New BuildingCalculator).InstallationCost(Me)
    End Function

    Public Function AnnualCostLighting() As Double
        Return (New BuildingCalculator).AnnualCostLighting(Me)
    End Function

    ''' <summary>
    ''' Adds the lighting energy, the SAP model's box "87" value and, when IncludeApplianceLoads is
    ''' set, appliance energy from codeForSustainableHomes for the TFA. On the SAP lighting path,
    ''' two separate Sap2005 models are built from the same fields: one in EnergyForLighting and one
    ''' here.
    ''' </summary>
    Public Function ElectricalDemand() As Double
        Dim res As Double = EnergyForLighting()
        res += toSap.Box("87")
        If (IncludeApplianceLoads) Then res += codeForSustainableHomes.EnergyUseForAppliances(TFA)
        Return res
    End Function

    ''' <summary>
    ''' Resolves the stored GlazingType name to its glazing row in the dataset holding this row;
    ''' toSap calls this twice, once for the window U-value and once for the SAP glazing type.
    ''' </summary>
    Public Function GetGlazingType() As CmGlazing
        Dim r As dsCarbonMixerdb.tblGlazingRow = CType(MyRow.Table.DataSet, dsCarbonMixerdb).tblGlazing.GetGlazingByName(
            MyRow.GlazingType)
        Return CmGlazing.fromDataRow(r)
    End Function

    ''' <summary>
    ''' The lighting and insulation getters follow the same pattern: the name held in this row is
    ''' looked up in the matching catalogue table of the same dataset and wrapped by that type's
    ''' fromDataRow.
    ''' </summary>
    Public Function GetPrimaryLightingSystem() As CmLighting
        Dim r As dsCarbonMixerdb.tblLightingRow =
                CType(MyRow.Table.DataSet, dsCarbonMixerdb).tblLighting.GetLightingByName(MyRow.PrimaryLightingSystem)
        Return CmLighting.fromDataRow(r)
    End Function

    Public Function GetSecondaryLightingSystem() As CmLighting
        Dim r As dsCarbonMixerdb.tblLightingRow =
                CType(MyRow.Table.DataSet, dsCarbonMixerdb).tblLighting.GetLightingByName(
                    MyRow.SecondaryLightingSystem)
        Return CmLighting.fromDataRow(r)
    End Function

    ''' <summary>
    ''' CmInsulation.fromDataRow turns a missing row into Nothing, so an insulation name with no
    ''' matching row yields Nothing here.
    ''' </summary>
    Public Function GetWallsInsulationType() As CmInsulation
        Dim r As dsCarbonMixerdb.tblInsulationRow = _
            CType(MyRow.Table.DataSet, dsCarbonMixerdb).tblInsulation.GetInsulationByName(MyRow.WallsInsulationType)
        Return CmInsulation.fromDataRow(r)
    End Function

    Public Function GetFloorInsulationType() As CmInsulation
        Dim r As dsCarbonMixerdb.tblInsulationRow = _
            CType(MyRow.Table.DataSet, dsCarbonMixerdb).tblInsulation.GetInsulationByName(MyRow.FloorInsulationType)
        Return CmInsulation.fromDataRow(r)
    End Function

    Public Function GetRoofInsulationType() As CmInsulation
        Dim r As dsCarbonMixerdb.tblInsulationRow =
                CType(MyRow.Table.DataSet, dsCarbonMixerdb).tblInsulation.GetInsulationByName(MyRow.RoofInsulationType)
        Return CmInsulation.fromDataRow(r)
    End Function

    ''' <summary>
    ''' Copies the SAP model's fields into this building's row, the reverse of toSap. The window
    ''' U-value and SAP glazing type are not read back, so GlazingType keeps its current name; the
    ''' ByRef model is only read.
    ''' </summary>
    Public Sub mergeSap(ByRef sap As Sap2005.Sap2005)
        With Me
            .Length = sap.Dimensions.Length
            .Width = sap.Dimensions.Width
            .Storeys = sap.Storeys
            .StoreyHeight = sap.Dimensions.StoreyHeight
            .NorthWallExposed = sap.ExposedElements(Direction.North)
            .EastWallExposed = sap.ExposedElements(Direction.East)
            .SouthWallExposed = sap.ExposedElements(Direction.South)
            .WestWallExposed = sap.ExposedElements(Direction.West)
            .RoofExposed = sap.ExposedElements(Direction.Roof)
            .FloorExposed = sap.ExposedElements(Direction.Floor)
            ' Glazing ratios cover only the four walls, while roof and floor have exposure flags
            ' but no glazing.
            .NorthGlazingRatio = sap.GlazingRatio(Direction.North)
            .EastGlazingRatio = sap.GlazingRatio(Direction.East)
            .SouthGlazingRatio = sap.GlazingRatio(Direction.South)
            .WestGlazingRatio = sap.GlazingRatio(Direction.West)
            .WallsUValue = sap.HeatLosses.UValues.Walls1
            .RoofUValue = sap.HeatLosses.UValues.Roof1
            .FloorUValue = sap.HeatLosses.UValues.GroundFloor
            .DoorsUValue = sap.HeatLosses.UValues.Doors
            ' PartLCompiant maps to ThermalBridgingExcellent and AirPermeabilityAt50Pa maps to
            ' AirChanges; toSap maps them back the same way.
            .ThermalBridgingExcellent = sap.HeatLosses.PartLCompiant
            .AirChanges = sap.Ventilation.AirPermeabilityAt50Pa
            .IncludeApplianceLoads = sap.IncludeApplianceLoads
            .CylinderInsulationThickness = sap.WaterHeating.CylinderInsulationThickness
            .CylinderInsulationType = sap.WaterHeating.CylinderInsulationType
            .HotWaterSystem = sap.WaterHeating.HotWaterSystem
        End With
    End Sub

    ''' <summary>
    ''' Builds a new Sap2005 model from the row on every call, using the function name as the return
    ''' value. The fields mirror mergeSap, plus the window U-value and SAP glazing type from the
    ''' glazing row named by GlazingType, so that name has to resolve for the model to be built.
    ''' </summary>
    Public Function toSap() As Sap2005.Sap2005
        toSap = New Sap2005.Sap2005()
        With toSap
            .Dimensions.Length = Me.Length
            .Dimensions.Width = Me.Width
            .Storeys = Me.Storeys
            .Dimensions.StoreyHeight = Me.StoreyHeight
            .ExposedElements(Direction.North) = Me.NorthWallExposed
            .ExposedElements(Direction.East) = Me.EastWallExposed
            .ExposedElements(Direction.South) = Me.SouthWallExposed
            .ExposedElements(Direction.West) = Me.WestWallExposed
            .ExposedElements(Direction.Roof) = Me.RoofExposed
            .ExposedElements(Direction.Floor) = Me.FloorExposed
            .GlazingRatio(Direction.North) = Me.NorthGlazingRatio
            .GlazingRatio(Direction.East) = Me.EastGlazingRatio
            .GlazingRatio(Direction.South) = Me.SouthGlazingRatio
            .GlazingRatio(Direction.West) = Me.WestGlazingRatio
            .HeatLosses.UValues.Windows1 = Me.GetGlazingType.UValue
            .HeatLosses.UValues.Walls1 = Me.WallsUValue
            .HeatLosses.UValues.Roof1 = Me.RoofUValue
            .HeatLosses.UValues.GroundFloor = Me.FloorUValue
            .HeatLosses.UValues.Doors = Me.DoorsUValue
            .HeatLosses.PartLCompiant = Me.ThermalBridgingExcellent
            .Ventilation.AirPermeabilityAt50Pa = Me.AirChanges
            .IncludeApplianceLoads = Me.IncludeApplianceLoads
            .WaterHeating.CylinderInsulationThickness = Me.CylinderInsulationThickness
            .WaterHeating.CylinderInsulationType = Me.CylinderInsulationType
            .WaterHeating.HotWaterSystem = Me.HotWaterSystem
            .SapGlazingType = Me.GetGlazingType.SapEquivalent
        End With
    End Function

    ''' <summary>
    ''' Turns this building into its notional counterpart in place. Fabric U-values come from
    ''' AppendixR, glazing comes from the catalogue row with the nearest U-value, and the hot water,
    ''' cylinder and lighting settings are fixed. Length, Width, Storeys and StoreyHeight stay as
    ''' they are and drive the window area and glazing split below.
    ''' </summary>
    Public Sub ApplyNotionalSettings()
        With Me
            .FloorUValue = AppendixR.FloorUValue
            .RoofUValue = AppendixR.RoofUValue
            .WallsUValue = AppendixR.WallsUValue
            .DoorsUValue = AppendixR.DoorsUValue
            ' Picks the glazing row whose U-value is nearest the notional window U-value and stores
            ' its name, because GlazingType holds a name and not a U-value.
            .GlazingType = dsCarbonMixer.tblGlazing.GetGlazingWithUValueNearestTo(AppendixR.WindowsUValue).Name
            .HotWaterSystem = HotWaterSystem.GasBoilerRegularWithFossilOrGridElecticity
            .CylinderInsulationThickness = 35
            .CylinderInsulationType = CylinderInsulationType.FoamTape
            ' Advanced lighting is switched on, so EnergyForLighting then goes through
            ' BuildingCalculator with the SAP and SAP low energy rows set next and
            ' PercentagePrimaryLighting at 70.
            .UseAdvancedLightingAlgorithm = True
            .PrimaryLightingSystem = SAP_LIGHTING_NAME
            .SecondaryLightingSystem = SAP_LOW_ENERGY_LIGHTING_NAME
            .PercentagePrimaryLighting = 70

            ' The exposed wall area is the full perimeter over all storeys, whatever the exposure
            ' flags say: 10 by 8 with StoreyHeight 2.5 and 2 storeys gives (10+8)*2*2.5*2 = 180.
            Dim exposedWallArea = (.Length + .Width)*2.0*.StoreyHeight*.Storeys
            Dim windowArea = AppendixR.WindowArea(.TFA, exposedWallArea)
            ' Each length wall (east or west) covers Length*StoreyHeight*Storeys, and each width
            ' wall (north or south) covers Width*StoreyHeight*Storeys; in the example above that
            ' is 50 and 40.
            Dim lengthWallArea = .Length*.StoreyHeight*.Storeys
            Dim widthWallArea = .Width*.StoreyHeight*.Storeys
            ' Half the window area goes to each length wall; if it fits, north and south get none.
            ' With a windowArea of 30, each length wall gets 15, so East = West = 15/50 = 0.3.
            Dim lengthWindowArea = windowArea/2.0
            If (lengthWindowArea <= lengthWallArea) Then
                .EastGlazingRatio = lengthWindowArea/lengthWallArea
                .WestGlazingRatio = .EastGlazingRatio
                .NorthGlazingRatio = 0
                .SouthGlazingRatio = 0
            Else
                ' When half the window area exceeds one length wall, east and west are fully
                ' glazed and the excess goes to each width wall. A windowArea of 120 gives 60 per
                ' side, which is 10 over, so North = South = 10/40 = 0.25, and 2*50 + 2*10 still
                ' totals 120.
                Dim widthWindowArea = lengthWindowArea - lengthWallArea
                .EastGlazingRatio = 1.0
                .WestGlazingRatio = .EastGlazingRatio
                .NorthGlazingRatio = widthWindowArea/widthWallArea
                .SouthGlazingRatio = .NorthGlazingRatio
            End If

            ' Thermal bridging is set to the excellent case, and AirChanges is derived from the
            ' fixed rate of 10 through convertM3PerHourToAch with the storey height.
            .ThermalBridgingExcellent = True
            .AirChanges = Common.Utils.convertM3PerHourToAch(10, .StoreyHeight)
        End With
    End Sub

#Region "Properties"

    ''' <summary>
    ''' Each property in this region reads or writes the matching column of MyRow directly, without
    ''' checks, so assignments go straight into the dataset row.
    ''' </summary>
    Public Property EnergyObjectName() As String
        Get
            Return MyRow.EnergyObjectName
        End Get
        Set(ByVal value As String)
            MyRow.EnergyObjectName = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return MyRow.Description
        End Get
        Set(ByVal value As String)
            MyRow.Description = value
        End Set
    End Property

    Public Property Length() As Double
        Get
            Return MyRow.Length
        End Get
        Set(ByVal value As Double)
            MyRow.Length = value
        End Set
    End Property

    Public Property Width() As Double
        Get
            Return MyRow.Width
        End Get
        Set(ByVal value As Double)
            MyRow.Width = value
        End Set
    End Property

    Public Property Storeys() As Integer
        Get
            Return MyRow.Storeys
        End Get
        Set(ByVal value As Integer)
            MyRow.Storeys = value
        End Set
    End Property

    Public Property StoreyHeight() As Double
        Get
            Return MyRow.StoreyHeight
        End Get
        Set(ByVal value As Double)
            MyRow.StoreyHeight = value
        End Set
    End Property

    Public Property NorthWallExposed() As Boolean
        Get
            Return MyRow.NorthWallExposed
        End Get
        Set(ByVal value As Boolean)
            MyRow.NorthWallExposed = value
        End Set
    End Property

    Public Property EastWallExposed() As Boolean
        Get
            Return MyRow.EastWallExposed
        End Get
        Set(ByVal value As Boolean)
            MyRow.EastWallExposed = value
        End Set
    End Property

    Public Property SouthWallExposed() As Boolean
        Get
            Return MyRow.SouthWallExposed
        End Get
        Set(ByVal value As Boolean)
            MyRow.SouthWallExposed = value
        End Set
    End Property

    Public Property WestWallExposed() As Boolean
        Get
            Return MyRow.WestWallExposed
        End Get
        Set(ByVal value As Boolean)
            MyRow.WestWallExposed = value
        End Set
    End Property

    Public Property RoofExposed() As Boolean
        Get
            Return MyRow.RoofExposed
        End Get
        Set(ByVal value As Boolean)
            MyRow.RoofExposed = value
        End Set
    End Property

    Public Property FloorExposed() As Boolean
        Get
            Return MyRow.FloorExposed
        End Get
        Set(ByVal value As Boolean)
            MyRow.FloorExposed = value
        End Set
    End Property

    Public Property GlazingType() As String
        Get
            Return MyRow.GlazingType
        End Get
        Set(ByVal value As String)
            MyRow.GlazingType = value
        End Set
    End Property

    Public Property NorthGlazingRatio() As Double
        Get
            Return MyRow.NorthGlazingRatio
        End Get
        Set(ByVal value As Double)
            MyRow.NorthGlazingRatio = value
        End Set
    End Property

    Public Property EastGlazingRatio() As Double
        Get
            Return MyRow.EastGlazingRatio
        End Get
        Set(ByVal value As Double)
            MyRow.EastGlazingRatio = value
        End Set
    End Property

    Public Property SouthGlazingRatio() As Double
        Get
            Return MyRow.SouthGlazingRatio
        End Get
        Set(ByVal value As Double)
            MyRow.SouthGlazingRatio = value
        End Set
    End Property

    Public Property WestGlazingRatio() As Double
        Get
            Return MyRow.WestGlazingRatio
        End Get
        Set(ByVal value As Double)
            MyRow.WestGlazingRatio = value
        End Set
    End Property

    Public Property WallsUValue() As Double
        Get
            Return MyRow.WallsUValue
        End Get
        Set(ByVal value As Double)
            MyRow.WallsUValue = value
        End Set
    End Property

    Public Property RoofUValue() As Double
        Get
            Return MyRow.RoofUValue
        End Get
        Set(ByVal value As Double)
            MyRow.RoofUValue = value
        End Set
    End Property

    Public Property FloorUValue() As Double
        Get
            Return MyRow.FloorUValue
        End Get
        Set(ByVal value As Double)
            MyRow.FloorUValue = value
        End Set
    End Property

    Public Property DoorsUValue() As Double
        Get
            Return MyRow.DoorsUValue
        End Get
        Set(ByVal value As Double)
            MyRow.DoorsUValue = value
        End Set
    End Property

    Public Property ThermalBridgingExcellent() As Boolean
        Get
            Return MyRow.ThermalBridgingExcellent
        End Get
        Set(ByVal value As Boolean)
            MyRow.ThermalBridgingExcellent = value
        End Set
    End Property

    Public Property AirChanges() As Double
        Get
            Return MyRow.AirChanges
        End Get
        Set(ByVal value As Double)
            MyRow.AirChanges = value
        End Set
    End Property

    Public Property IncludeApplianceLoads() As Boolean
        Get
            Return MyRow.IncludeApplianceLoads
        End Get
        Set(ByVal value As Boolean)
            MyRow.IncludeApplianceLoads = value
        End Set
    End Property

    Public Property CylinderInsulationThickness() As Double
        Get
            Return MyRow.CylinderInsulationThickness
        End Get
        Set(ByVal value As Double)
            MyRow.CylinderInsulationThickness = value
        End Set
    End Property

    ''' <summary>
    ''' Stored in the row as the enum member's name and parsed back case-insensitively; Enum.Parse
    ''' throws if the text names no CylinderInsulationType member.
    ''' </summary>
    Public Property CylinderInsulationType() As CylinderInsulationType
        Get
            Return CType([Enum].Parse(GetType(CylinderInsulationType), MyRow.CylinderInsulationType.ToString(), True),
                        CylinderInsulationType)
        End Get
        Set(ByVal value As CylinderInsulationType)
            MyRow.CylinderInsulationType = value.ToString
        End Set
    End Property

    ''' <summary>
    ''' Uses the same string round trip as CylinderInsulationType, here for HotWaterSystem.
    ''' </summary>
    Public Property HotWaterSystem() As HotWaterSystem
        Get
            Return CType([Enum].Parse(GetType(HotWaterSystem), MyRow.HotWaterSystem.ToString(), True),
                      HotWaterSystem)
        End Get
        Set(ByVal value As HotWaterSystem)
            MyRow.HotWaterSystem = value.ToString
        End Set
    End Property

    Public Property UseAdvancedLightingAlgorithm() As Boolean
        Get
            Return MyRow.UseAdvancedLightingAlgorithm
        End Get
        Set(ByVal value As Boolean)
            MyRow.UseAdvancedLightingAlgorithm = value
        End Set
    End Property

    ''' <summary>
    ''' Holds a lighting row name rather than an object; GetPrimaryLightingSystem resolves it.
    ''' </summary>
    Public Property PrimaryLightingSystem() As String
        Get
            Return MyRow.PrimaryLightingSystem
        End Get
        Set(ByVal value As String)
            MyRow.PrimaryLightingSystem = value
        End Set
    End Property

    Public Property SecondaryLightingSystem() As String
        Get
            Return MyRow.SecondaryLightingSystem
        End Get
        Set(ByVal value As String)
            MyRow.SecondaryLightingSystem = value
        End Set
    End Property

    Public Property PercentagePrimaryLighting() As Double
        Get
            Return MyRow.PercentagePrimaryLighting
        End Get
        Set(ByVal value As Double)
            MyRow.PercentagePrimaryLighting = value
        End Set
    End Property

    ''' <summary>
    ''' The three insulation properties hold catalogue names that GetWallsInsulationType,
    ''' GetFloorInsulationType and GetRoofInsulationType resolve.
    ''' </summary>
    Public Property WallsInsulationType() As String
        Get
            Return MyRow.WallsInsulationType
        End Get
        Set(ByVal value As String)
            MyRow.WallsInsulationType = value
        End Set
    End Property

    Public Property FloorInsulationType() As String
        Get
            Return MyRow.FloorInsulationType
        End Get
        Set(ByVal value As String)
            MyRow.FloorInsulationType = value
        End Set
    End Property

    Public Property RoofInsulationType() As String
        Get
            Return MyRow.RoofInsulationType
        End Get
        Set(ByVal value As String)
            MyRow.RoofInsulationType = value
        End Set
    End Property

    Public Property AvgLuxLevel() As Double
        Get
            Return MyRow.AvgLuxLevel
        End Get
        Set(ByVal Value As Double)
            MyRow.AvgLuxLevel = Value
        End Set
    End Property

    Public Property AvgHoursPerDayLightsOn() As Double
        Get
            Return MyRow.AvgHoursPerDayLightsOn
        End Get
        Set(ByVal Value As Double)
            MyRow.AvgHoursPerDayLightsOn = Value
        End Set
    End Property

    ''' <summary>
    ''' This is the only property here that tests for a null column: the typed row getter throws
    ''' StrongTypingException on DBNull, so a null cost reads as 0.0, and setting a value replaces
    ''' the null.
    ''' </summary>
    Public Property CostOfLostFloorArea() As Double
        Get
            If Me.MyRow.IsCostOfLostFloorAreaNull() Then
                Return 0.0
            End If
            Return Me.MyRow.CostOfLostFloorArea
        End Get
        Set(ByVal Value As Double)
            Me.MyRow.CostOfLostFloorArea = Value
        End Set
    End Property

#End Region
End Class
