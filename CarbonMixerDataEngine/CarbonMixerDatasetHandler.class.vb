' Wraps one typed dsCarbonMixerdb dataset, passed in at construction, and appends rows to its
' tables. Each add method builds a new row from its parameters, fills defaults, rounds some
' numeric fields and, where the table needs it, assigns an id before adding the row to the table.
' Ids come from one of two sources: clsCmData.IncrementID (called directly, or through
' generateNextId, which turns a failure into 0), or a LINQ maximum-plus-one over the existing
' rows. Lookups either require exactly one matching row or throw.
' addRowToEnergyTypesTableIfNecessary uses one of those throwing lookups as its existence test.
' The shared helpers can be used without an instance, to compare two datasets or to generate an
' id.
Imports Common
Imports SAP2005

Public Class DatasetHandler


    '#################################################################################################
    '#################### Cm library methods #########################################################
    '#################################################################################################

#Region "libcm"

    ''' <summary>
    ''' The dataset that every add method writes into. It is the caller's object, not a copy, so
    ''' rows added here are visible to whoever supplied it.
    ''' </summary>
    Private dataset_ As dsCarbonMixerdb
    Public Sub New(ByVal ds As dsCarbonMixerdb)
        dataset_ = ds
    End Sub
    ''' <summary>
    ''' Protected so that derived classes read and write the same dataset instance as the add
    ''' methods here.
    ''' </summary>
    Protected ReadOnly Property dsCarbonMixer() As dsCarbonMixerdb
        Get
            Return dataset_
        End Get
    End Property

    ''' <summary>
    ''' Two datasets count as identical when their GetXml output matches character for character
    ''' under String.CompareTo. GetXml carries the data but not the schema, so datasets with equal
    ''' rows but different schemas still compare equal. The same rows in a different order produce
    ''' different XML and compare unequal. A Nothing argument fails with a NullReferenceException
    ''' rather than returning False.
    ''' </summary>
    Public Shared Function datasetsAreIdentical(ByRef dataset1 As dsCarbonMixerdb, ByRef dataset2 As dsCarbonMixerdb) As Boolean
        Dim ds1 As String = dataset1.GetXml
        Dim ds2 As String = dataset2.GetXml
        If ds1.CompareTo(ds2) = 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Returns whatever id clsCmData.IncrementID computes for the named field. Any exception is
    ''' swallowed and 0 is returned, so callers get 0 instead of an error. Methods that call
    ''' IncrementID directly let the exception propagate instead.
    ''' </summary>
    Public Shared Function generateNextId(ByRef table As DataTable, ByVal fieldName As String) As Integer
        Try
            Return clsCmData.IncrementID(table, fieldName)
        Catch ex As Exception
            Return 0
        End Try
    End Function

#End Region

    '#################################################################################################
    '#################### add row methods ############################################################
    '#################################################################################################

#Region "add row methods"

    ''' <summary>
    ''' Adds one project row through the untyped NewRow and the typed column objects. Every field
    ''' except the database name has a default, so a call with only a name stores empty strings,
    ''' AutoSize True and CurrentSiteID 0.
    ''' </summary>
    Public Sub addRowToCarbonMixerProjectTable(ByVal databaseName As String, _
    Optional ByVal projectName As String = "", _
    Optional ByVal location As String = "", _
    Optional ByVal userReference As String = "", _
    Optional ByVal assessor As String = "", _
    Optional ByVal autoSize As Boolean = True, _
    Optional ByVal currentSiteID As Integer = 0)

        Dim CarbonMixerProjectDataTable As dsCarbonMixerdb.tblCarbonMixerProjectDataTable = dsCarbonMixer.tblCarbonMixerProject
        Dim row As DataRow = CarbonMixerProjectDataTable.NewRow()
        row.Item(CarbonMixerProjectDataTable.DatabaseColumn) = databaseName
        row.Item(CarbonMixerProjectDataTable.ProjectNameColumn) = projectName
        row.Item(CarbonMixerProjectDataTable.LocationColumn) = location
        row.Item(CarbonMixerProjectDataTable.UserReferenceColumn) = userReference
        row.Item(CarbonMixerProjectDataTable.AssessorColumn) = assessor
        row.Item(CarbonMixerProjectDataTable.AutoSizeColumn) = autoSize
        row.Item(CarbonMixerProjectDataTable.CurrentSiteIDColumn) = currentSiteID
        CarbonMixerProjectDataTable.Rows.Add(row)

    End Sub

    Public Sub addRowToEnergyObjectTypesTable(ByVal type As EnergyObjectType, ByVal EnergyObjectTypeName As String, ByVal EnergyObjectTypeDesc As String)
        ' The enum is stored by name through ToString, so later lookups on EnergyObjectType must
        ' compare against the enum's name text, not its numeric value.
        Dim r As dsCarbonMixerdb.tblEnergyObjectTypesRow = dsCarbonMixer.tblEnergyObjectTypes.NewtblEnergyObjectTypesRow
        r.EnergyObjectType = type.ToString
        r.EnergyObjectTypeName = EnergyObjectTypeName
        r.EnergyObjectTypeDesc = EnergyObjectTypeDesc
        dsCarbonMixer.tblEnergyObjectTypes.Rows.Add(r)
    End Sub

    ''' <summary>
    ''' Creates the shared energy-object record that the ObjectInfo and building tables refer to by
    ''' EnergyObjectName. CapitalCO2 and ServiceCO2 always start at 0 whatever the caller passes.
    ''' The defaults give a "Unfuelled" object with efficiency 1 and SupplierID -1. The row is built
    ''' as a DataRow and cast, and it is returned only after it has been added to the table.
    ''' </summary>
    Public Function addRowToEnergyObjectsTable _
        (ByVal name As String, _
        ByVal type As EnergyObjectType, _
        Optional ByVal description As String = "", _
        Optional ByVal capitalCost As Double = 0, _
        Optional ByVal annualCost As Double = 0, _
        Optional ByVal sourceOfData As String = "", _
        Optional ByVal unitOfMeasure As String = "", _
        Optional ByVal fuelType As String = "Unfuelled", _
        Optional ByVal efficiency As Double = 1, _
        Optional ByVal power As Double = 0, _
        Optional ByVal installationCost As Double = 0.0, _
        Optional ByVal editorType As String = "", _
        Optional ByVal isTemplate As Boolean = False, _
        Optional ByVal isLegacy As Boolean = False, _
        Optional ByVal url As String = "", _
        Optional ByVal supplierID As Integer = -1, _
        Optional ByVal isIncomplete As Boolean = False _
        ) As dsCarbonMixerdb.tblEnergyObjectsRow

        Dim row As DataRow = dsCarbonMixer.tblEnergyObjects.NewtblEnergyObjectsRow
        With CType(row, dsCarbonMixerdb.tblEnergyObjectsRow)
            .EnergyObjectName = name
            .EnergyObjectDescription = description
            .EnergyObjectType = type.ToString
            ' Math.Round uses banker's rounding, so an annual cost of 12.3455 is stored as 12.346
            ' but 0.0005 rounds to 0.000. InstallationCost, further down, is stored unrounded.
            .CapitalCost = Math.Round(capitalCost, 3)
            .AnnualCost = Math.Round(annualCost, 3)
            .CapitalCO2 = 0#
            .ServiceCO2 = 0#
            .SourceOfData = sourceOfData
            .UnitOfMeasure = unitOfMeasure
            .Fuel = fuelType
            ' Efficiency keeps two decimals, so 0.876 becomes 0.88 and 0.125 becomes 0.12 under
            ' round-half-to-even. Power and both costs keep three.
            .Efficiency = Math.Round(efficiency, 2)
            .Power = Math.Round(power, 3)
            .InstallationCost = installationCost
            .EditorType = editorType
            .IsTemplate = isTemplate
            .IsLegacy = isLegacy
            .Url = url
            .SupplierID = supplierID
            .IsIncomplete = isIncomplete
        End With

        dsCarbonMixer.tblEnergyObjects.Rows.Add(row)
        Return row
    End Function

    ''' <summary>
    ''' Adds the building-specific details that sit beside the energy object of the same name.
    ''' TreatedArea takes floorArea unchanged.
    ''' </summary>
    Public Function addRowToObjectInfoBuildingTable _
        (ByVal name As String, _
        ByVal floorArea As Double, _
        ByVal occupants As Double, _
        Optional ByVal overheating As Double = -1, _
        Optional ByVal location As String = "", _
        Optional ByVal floorAreaSaleValue As Double = 0, _
        Optional ByVal illuminanceRequired As Double = 100, _
        Optional ByVal lightingUse As Double = 2, _
        Optional ByVal refurbInterval As Double = 30 _
        ) As dsCarbonMixerdb.tblObjectInfoBuildingRow

        Dim row As DataRow = dsCarbonMixer.tblObjectInfoBuilding.NewtblObjectInfoBuildingRow
        With CType(row, dsCarbonMixerdb.tblObjectInfoBuildingRow)
            .EnergyObjectName = name
            .Location = location
            .TreatedArea = floorArea
            ' RoofArea is always stored as 0 here; no parameter sets it.
            .RoofArea = 0
            ' Occupants is rounded to four decimals, so 12.34567 is stored as 12.3457.
            .Occupants = Math.Round(occupants, 4)
            ' Overheating defaults to -1 when the caller omits it, and the building defaults are
            ' illuminance 100, lighting use 2 and a refurbishment interval of 30.
            .Overheating = overheating
            .FloorAreaSaleValue = floorAreaSaleValue
            .IlluminanceRequired = illuminanceRequired
            .LightingUse = lightingUse
            .RefurbishmentInterval = refurbInterval

        End With

        dsCarbonMixer.tblObjectInfoBuilding.Rows.Add(row)
        Return row
    End Function

    ''' <summary>
    ''' PV details keyed by energy-object name. Only efficiency is rounded (to three places);
    ''' orientation, inclination and area are stored as given.
    ''' </summary>
    Public Sub addRowToObjectInfoPVTable _
        (ByVal name As String, _
        ByVal location As String, _
        ByVal efficiency As Double, _
        ByVal orientation As Double, _
        ByVal inclination As Double, _
        ByVal area As Double)

        Dim row As DataRow = dsCarbonMixer.tblObjectInfoPV.NewtblObjectInfoPVRow
        With CType(row, dsCarbonMixerdb.tblObjectInfoPVRow)
            .EnergyObjectName = name
            .Location = location
            .Efficiency = Math.Round(efficiency, 3)
            .Orientation = orientation
            .Inclination = inclination
            .Area = area
        End With

        dsCarbonMixer.tblObjectInfoPV.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Solar hot water details keyed by energy-object name. Every value is copied verbatim, with no
    ''' rounding or defaults.
    ''' </summary>
    Public Sub addRowToObjectInfoSHWTable _
        (ByVal name As String, _
        ByVal location As String, _
        ByVal waterTemp As Double, _
        ByVal dailyUsage As Double, _
        ByVal orientation As Double, _
        ByVal inclination As Double, _
        ByVal area As Double)

        Dim row As DataRow = dsCarbonMixer.tblObjectInfoSHW.NewtblObjectInfoSHWRow
        With CType(row, dsCarbonMixerdb.tblObjectInfoSHWRow)
            .EnergyObjectName = name
            .Location = location
            .WaterTemp = waterTemp
            .DailyUsage = dailyUsage
            .Orientation = orientation
            .Inclination = inclination
            .Area = area
        End With

        dsCarbonMixer.tblObjectInfoSHW.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Wind details keyed by energy-object name.
    ''' </summary>
    Public Sub addRowToObjectInfoWindTable _
        (ByVal name As String, _
        ByVal location As String, _
        ByVal diameter As Double)

        Dim row As DataRow = dsCarbonMixer.tblObjectInfoWind.NewtblObjectInfoWindRow
        With CType(row, dsCarbonMixerdb.tblObjectInfoWindRow)
            .EnergyObjectName = name
            .Location = location
            ' The diameter keeps two decimals, so 12.3456 is stored as 12.35.
            .Diameter = Math.Round(diameter, 2)
        End With

        dsCarbonMixer.tblObjectInfoWind.Rows.Add(row)
    End Sub

    ''' <summary>
    ''' Demand-driven details. The efficiency-basis and CHP flags default to False, heat per cooling
    ''' defaults to 0 and the typical full duty defaults to 0.33 when omitted. The typed row is
    ''' returned so the caller can adjust it further.
    ''' </summary>
    Public Function addRowToObjectInfoDemandDrivenTable _
        (ByVal name As String, _
        ByVal thermalOutput As Double, _
        ByVal electricalOutput As Double, _
        Optional ByVal isEfficiencyThermalBased As Boolean = False, _
        Optional ByVal isChp As Boolean = False, _
        Optional ByVal heatPerCooling As Double = 0, _
        Optional ByVal typicalFullDuty As Double = 0.33 _
        ) As dsCarbonMixerdb.tblObjectInfoDemandDrivenRow

        Dim row As DataRow = dsCarbonMixer.tblObjectInfoDemandDriven.NewtblObjectInfoDemandDrivenRow
        With CType(row, dsCarbonMixerdb.tblObjectInfoDemandDrivenRow)
            .EnergyObjectName = name
            .ThermalOutput = thermalOutput
            .ElectricalOutput = electricalOutput
            .EfficiencyThermalBased = isEfficiencyThermalBased
            .CHP = isChp
            .HeatPerCooling = heatPerCooling
            .TypicalFullDuty = typicalFullDuty
        End With

        dsCarbonMixer.tblObjectInfoDemandDriven.Rows.Add(row)
        Return row
    End Function

    ''' <summary>
    ''' Creates a profile row with twelve monthly values read from monthlyData. ProfileID is
    ''' computed before the new row is added, so the new row is not counted in its own id.
    ''' </summary>
    Public Function addRowToProfiles(ByVal description As String, ByVal typeID As Integer, ByVal monthlyData() As Double) As dsCarbonMixerdb.tblProfilesRow
        Dim profileRow = dsCarbonMixer.tblProfiles.NewtblProfilesRow
        With profileRow
            .ProfileID = clsCmData.IncrementID(dsCarbonMixer.tblProfiles, "ProfileID")
            .TypeID = typeID
            .Description = description

            ' Each month from MonthNames.getMonths supplies two things: its enum name, used as the
            ' column name, and its numeric value, used as the array index. monthlyData must
            ' therefore have an element at every month's numeric value, or the loop throws
            ' IndexOutOfRangeException partway through and the row is never added.
            For Each profile As MonthNamesShort In MonthNames.getMonths
                profileRow.Item(profile.ToString) = monthlyData(profile)
            Next
        End With

        dsCarbonMixer.tblProfiles.Rows.Add(profileRow)
        Return profileRow
    End Function

    ''' <summary>
    ''' Links an energy object, by name, to a profile id. EnergyObjectID is a fresh IncrementID
    ''' value on every call, so linking the same object twice yields two rows with different ids.
    ''' </summary>
    Public Function addRowToEnergyProfilesTable _
        (ByVal energyObjectName As String, ByVal profileId As Integer) As dsCarbonMixerdb.tblEnergyProfilesRow
        Dim row = dsCarbonMixer.tblEnergyProfiles.NewtblEnergyProfilesRow()
        row.EnergyObjectName = energyObjectName
        row.EnergyObjectID = clsCmData.IncrementID(dsCarbonMixer.tblEnergyProfiles, "EnergyObjectID")
        row.ProfileID = profileId
        dsCarbonMixer.tblEnergyProfiles.Rows.Add(row)
        Return row
    End Function

    ''' <summary>
    ''' Uses the throwing lookup as an existence test. When a matching EnergyType/Group pair exists,
    ''' nothing happens. Any exception from the lookup, not only the "unknown" one, leads to an
    ''' insert.
    ''' </summary>
    Public Sub addRowToEnergyTypesTableIfNecessary _
        (ByVal energyType As EnergyType, ByVal energyGroup As EnergyGroup)
        Try
            getEnergyTypeIdOrThrow(energyType, energyGroup)
        Catch ex As Exception
            Dim row = Me.dsCarbonMixer.tblEnergyTypes.NewtblEnergyTypesRow
            row.EnergyType = energyType.ToString
            row.Group = energyGroup.ToString
            ' The new TypeID comes from generateNextId, so a failure in IncrementID inserts the
            ' type with TypeID 0 instead of raising.
            row.TypeID = generateNextId(Me.dsCarbonMixer.tblEnergyTypes, "TypeID")
            Me.dsCarbonMixer.tblEnergyTypes.Rows.Add(row)
        End Try
    End Sub

    ''' <summary>
    ''' Registers a fuel table name. The typed AddtblFuelTablesRow adder is used, and the supplier
    ''' defaults to -1.
    ''' </summary>
    Public Function addRowToFuelTablesTable _
        (ByVal tableName As String, _
        Optional ByVal description As String = "", _
        Optional ByVal supplierId As Integer = -1, _
        Optional ByVal url As String = "") As dsCarbonMixerdb.tblFuelTablesRow

        Dim r As DataRow = dsCarbonMixer.tblFuelTables.NewtblFuelTablesRow
        With CType(r, dsCarbonMixerdb.tblFuelTablesRow)
            .FuelTable = tableName
            .Description = description
            .SupplierID = supplierId
            .URL = url

        End With

        dsCarbonMixer.tblFuelTables.AddtblFuelTablesRow(r)
        Return r

    End Function

    ''' <summary>
    ''' Adds an incentive tariff band for one energy object type. The band covers sizes MinSize to
    ''' MaxSize and dates StartDate to EndDate, with the IncentivesTable name grouping rows into a
    ''' tariff set. ID comes from generateNextId, so it is 0 if IncrementID fails.
    ''' </summary>
    Public Sub addRowToIncentivesTable _
        (ByVal IncentivesTable As String, ByVal EOType As EnergyObjectType, ByVal GenTariff As Double, ByVal ExportTariff As Double, _
        ByVal MinSize As Double, ByVal MaxSize As Double, ByVal StartDate As Date, ByVal EndDate As Date, ByVal YearsDuration As Double)

        Dim inctab = dsCarbonMixer.tblIncentives
        Dim r As DataRow = inctab.NewRow
        r(inctab.IDColumn) = generateNextId(dsCarbonMixer.tblIncentives, "ID")
        r(inctab.IncentivesTableColumn) = IncentivesTable
        r(inctab.EnergyObjectTypeColumn) = EOType.ToString
        r(inctab.GenTariffColumn) = GenTariff
        r(inctab.ExportTariffColumn) = ExportTariff
        r(inctab.minSizeColumn) = MinSize
        r(inctab.maxSizeColumn) = MaxSize
        r(inctab.StartDateColumn) = StartDate
        r(inctab.EndDateColumn) = EndDate
        r(inctab.YearsDurationColumn) = YearsDuration
        inctab.Rows.Add(r)
    End Sub

    ''' <summary>
    ''' Adds a supplier. ID is taken from clsCmData.IncrementID directly, so a failure there
    ''' propagates to the caller instead of becoming 0.
    ''' </summary>
    Public Function addRowToSuppliersTable _
        (ByVal supplierName As String, ByVal description As String, _
        ByVal url As String, ByVal email As String, _
        ByVal specSheet As String, ByVal isIncomplete As Boolean) _
        As dsCarbonMixerdb.tblSuppliersRow

        Dim r As DataRow = Me.dsCarbonMixer.tblSuppliers.NewtblSuppliersRow
        With CType(r, dsCarbonMixerdb.tblSuppliersRow)
            .ID = clsCmData.IncrementID(dsCarbonMixer.tblSuppliers, "ID")
            .SupplierName = supplierName
            .Description = description
            .Url = url
            .EMail = email
            .SpecSheet = specSheet
            .IsIncomplete = isIncomplete

        End With

        dsCarbonMixer.tblSuppliers.AddtblSuppliersRow(r)
        Return r

    End Function

    ''' <summary>
    ''' Adds a full building description keyed by energy-object name. Every value is stored as
    ''' given. The two SAP2005 enums, cylinder insulation type and hot water system, are stored by
    ''' name through ToString, and the insulation and glazing choices are stored as name strings.
    ''' </summary>
    Public Function addRowToCmBuildingTable _
        (ByVal name As String, ByVal description As String, ByVal length As Double, ByVal width As Double, _
        ByVal storeys As Integer, ByVal storeyHeight As Double, _
        ByVal northExposed As Boolean, ByVal eastExposed As Boolean, ByVal southExposed As Boolean, _
        ByVal westExposed As Boolean, ByVal roofExposed As Boolean, ByVal floorExposed As Boolean, _
        ByVal glazing As String, _
        ByVal northGR As Double, ByVal eastGR As Double, ByVal southGR As Double, ByVal westGR As Double, _
        ByVal wallsU As Double, ByVal roofU As Double, ByVal floorU As Double, ByVal doorsU As Double, _
        ByVal thermalBridgingExcellent As Boolean, ByVal ach As Double, ByVal includeAppliances As Boolean, _
        ByVal cylInsThicknessInMm As Double, ByVal cylInsType As SAP2005.CylinderInsulationType, ByVal waterHeating As SAP2005.HotWaterSystem, _
        ByVal useAdvancedLightingAlgorithm As Boolean, ByVal primaryLightingSystem As String, ByVal secondaryLightingSystem As String, ByVal percentagePrimaryLighting As Double, _
        ByVal wallsInsulationName As String, ByVal floorInsulationName As String, ByVal roofInsulationName As String, _
        ByVal luxLevel As Double, ByVal hoursLightingPerDay As Double) _
        As dsCarbonMixerdb.tblCmBuildingRow

        Dim row As DataRow = Me.dsCarbonMixer.tblCmBuilding.NewtblCmBuildingRow
        With CType(row, dsCarbonMixerdb.tblCmBuildingRow)
            .EnergyObjectName = name
            .Description = description
            .Length = length
            .Width = width
            .Storeys = storeys
            .StoreyHeight = storeyHeight
            .NorthWallExposed = northExposed
            .EastWallExposed = eastExposed
            .SouthWallExposed = southExposed
            .WestWallExposed = westExposed
            .RoofExposed = roofExposed
            .FloorExposed = floorExposed
            .GlazingType = glazing
            .NorthGlazingRatio = northGR
            .EastGlazingRatio = eastGR
            .SouthGlazingRatio = southGR
            .WestGlazingRatio = westGR
            .WallsUValue = wallsU
            .RoofUValue = roofU
            .FloorUValue = floorU
            .DoorsUValue = doorsU
            .ThermalBridgingExcellent = thermalBridgingExcellent
            .AirChanges = ach
            .IncludeApplianceLoads = includeAppliances
            .CylinderInsulationThickness = cylInsThicknessInMm
            .CylinderInsulationType = cylInsType.ToString
            .HotWaterSystem = waterHeating.ToString
            .UseAdvancedLightingAlgorithm = useAdvancedLightingAlgorithm
            .PrimaryLightingSystem = primaryLightingSystem
            .SecondaryLightingSystem = secondaryLightingSystem
            .PercentagePrimaryLighting = percentagePrimaryLighting
            .WallsInsulationType = wallsInsulationName
            .FloorInsulationType = floorInsulationName
            .RoofInsulationType = roofInsulationName
            .AvgLuxLevel = luxLevel
            .AvgHoursPerDayLightsOn = hoursLightingPerDay
        End With

        dsCarbonMixer.tblCmBuilding.Rows.Add(row)
        Return row
    End Function

    ''' <summary>
    ''' Adds a site (scenario) row. SiteID is one above the highest existing SiteID, or 0 when the
    ''' table is empty. Gaps are not reused: with ids 0 and 2 present, the next id is 3. The queries
    ''' are deferred and are evaluated at Count and Max, before the new row is added.
    ''' </summary>
    Public Function addRowToSiteTable(ByVal scenarioName As String, _
                                           Optional ByVal ScnDescription As String = "", _
                                           Optional ByVal fuelTableName As String = "", _
                                           Optional ByVal isBaseline As Boolean = False, _
                                           Optional ByVal baselineName As String = "", _
                                           Optional ByVal incentivesTable As String = "UK-FIT-2010", _
                                           Optional ByVal buildDate As Date = #4/1/2010#, _
                                           Optional ByVal order As Integer = -1, _
                                           Optional ByVal creator As String = "") As dsCarbonMixerdb.tblSiteRow
        Dim ids = From scen In dsCarbonMixer.tblSite Select scen.SiteID
        Dim scnRow As dsCarbonMixerdb.tblSiteRow = dsCarbonMixer.tblSite.NewtblSiteRow
        With scnRow
            .SiteID = If(ids.Count > 0, ids.Max + 1, 0)
            ' A negative order means append: the new site gets one more than the highest existing
            ' Order, or 1 for the first site. An explicit order is stored as given, with no check
            ' for duplicates.
            If order < 0 Then
                Dim indicies = From scen In dsCarbonMixer.tblSite Select scenOrder = scen.Order
                .Order = If(indicies.Count > 0, indicies.Max + 1, 1)
            Else
                .Order = order
            End If
            .SiteName = scenarioName
            .ScenarioDescription = ScnDescription
            .FuelTable = fuelTableName
            .Baseline = isBaseline
            .BaselineName = baselineName
            ' CurrentSite always receives the constant "DEPRECATED". CurrentSiteEnergyObjectName
            ' starts empty and is only filled by addRowToSiteEnergyObjects when isCurrentObject is
            ' True.
            .CurrentSite = "DEPRECATED"
            .IncentivesTable = incentivesTable
            .BuildDate = buildDate
            .CurrentSiteEnergyObjectName = ""
            .Creator = creator

        End With
        dsCarbonMixer.tblSite.AddtblSiteRow(scnRow)
        Return scnRow
    End Function

    ''' <summary>
    ''' Places an energy object on a site. SiteEnergyObjectID is one above the highest id across all
    ''' sites, not per site, and starts at 1 when the table is empty. The object defaults to
    ''' quantity 1, priority 100, load 1 and position 0,0,0.
    ''' </summary>
    Public Function addRowToSiteEnergyObjects(ByVal description As String, ByVal energyObjectName As String, ByVal nrgObjectType As EnergyObjectType, ByVal siteId As Integer, _
                                               Optional ByVal quantity As Double = 1, _
                                               Optional ByVal priority As Integer = 100, _
                                               Optional ByVal load As Double = 1, _
                                               Optional ByVal xPos As Double = 0.0, _
                                               Optional ByVal yPos As Double = 0.0, _
                                               Optional ByVal zPos As Double = 0.0, _
                                               Optional ByVal isCurrentObject As Boolean = False) As dsCarbonMixerdb.tblSiteEnergyObjectsRow
        Dim eoRow As dsCarbonMixerdb.tblSiteEnergyObjectsRow = dsCarbonMixer.tblSiteEnergyObjects.NewtblSiteEnergyObjectsRow
        Dim siteEnergyObjectIDs = From eo In dsCarbonMixer.tblSiteEnergyObjects Select eo.SiteEnergyObjectID
        With eoRow
            .SiteEnergyObjectID = If(siteEnergyObjectIDs.Count > 0, siteEnergyObjectIDs.Max + 1, 1)
            .SiteID = siteId
            ' The name joins the site id and the object id with a dot. For site 2 with an existing
            ' maximum id of 7, the result is "2.8".
            .SiteEnergyObjectName = .SiteID & "." & .SiteEnergyObjectID
            .Description = description
            .EnergyObjectName = energyObjectName
            .EnergyObjectType = nrgObjectType.ToString
            .Quantity = quantity
            .Priority = priority
            .Load = load
            .xPos = xPos
            .yPos = yPos
            .zPos = zPos

        End With
        ' Marking the object as current writes its name into the parent site row, reached through
        ' the tblSiteRow relation accessor. That relation finds the site from the row's SiteID, so
        ' the site with siteId must already be in tblSite. This step runs before the object row
        ' itself is added.
        If isCurrentObject = True Then
            eoRow.tblSiteRow.CurrentSiteEnergyObjectName = eoRow.SiteEnergyObjectName
        End If
        dsCarbonMixer.tblSiteEnergyObjects.Rows.Add(eoRow)
        Return eoRow
    End Function

    ''' <summary>
    ''' Adds one fuel entry to a named fuel table. ID comes from clsCmData.IncrementID directly, so
    ''' a failure there propagates. The carbon and cost figures are stored as given.
    ''' </summary>
    Public Function addRowToFuelTable _
        (ByVal fuelTableName As String, ByVal fuelName As String, ByVal kgCO2_kWh As Double, _
        ByVal Cost_kWh As Double, ByVal kWh_Unit As Double, _
        ByVal unit As String, ByVal isFossil As Boolean, ByVal Cost_kgCO2 As Double) _
        As dsCarbonMixerdb.tblFuelRow

        Dim r As DataRow = Me.dsCarbonMixer.tblFuel.NewtblFuelRow
        With CType(r, dsCarbonMixerdb.tblFuelRow)
            .ID = clsCmData.IncrementID(dsCarbonMixer.tblFuel, "ID")
            .FuelTable = fuelTableName
            .Fuel = fuelName
            .kgCO2_kWh = kgCO2_kWh
            .Cost_kWh = Cost_kWh
            .kWh_Unit = kWh_Unit
            .unit = unit
            .Fossil = isFossil
            .Cost_kgCO2 = Cost_kgCO2

        End With

        dsCarbonMixer.tblFuel.Rows.Add(r)
        Return r

    End Function

    ''' <summary>
    ''' Adds a fuel type name and returns the new row. If adding the row breaks a table constraint,
    ''' such as a duplicate fuel name where a unique key applies, the method returns Nothing instead
    ''' of throwing. Callers must check for Nothing. Other exception types still propagate.
    ''' </summary>
    Public Function addRowToFuelTypesTable(ByVal fuelName As String) As dsCarbonMixerdb.tblFuelTypesRow
        Dim r As dsCarbonMixerdb.tblFuelTypesRow = Me.dsCarbonMixer.tblFuelTypes.NewtblFuelTypesRow
        r.Fuel = fuelName
        Try
            dsCarbonMixer.tblFuelTypes.Rows.Add(r)
            Return r
        Catch ex As ConstraintException
            Return Nothing
        End Try
    End Function


    ''' <summary>
    ''' Adds an insulation product with two U-value/thickness/cost points (U1/T1/U1Cost and
    ''' U2/T2/U2Cost). ID comes from generateNextId, so it is 0 if IncrementID fails.
    ''' </summary>
    Public Function addRowToInsulationTable _
        (ByVal name As String, ByVal u1 As Double, ByVal u2 As Double, ByVal t1 As Double, ByVal t2 As Double, _
        ByVal u1cost As Double, ByVal u2cost As Double, ByVal installationCost As Double, _
        ByVal supplierId As Integer, ByVal url As String, ByVal desc As String, ByVal isTemplate As Boolean, _
        ByVal isLegacy As Boolean) As dsCarbonMixerdb.tblInsulationRow

        Dim row As DataRow = Me.dsCarbonMixer.tblInsulation.NewtblInsulationRow
        With CType(row, dsCarbonMixerdb.tblInsulationRow)
            .ID = generateNextId(dsCarbonMixer.tblInsulation, "ID")
            .Name = name
            .U1 = u1
            .U2 = u2
            .T1 = t1
            .T2 = t2
            .U1Cost = u1cost
            .U2Cost = u2cost
            .InstallationCost = installationCost
            .SupplierID = supplierId
            .URL = url
            .Description = desc
            .IsTemplate = isTemplate
            .IsLegacy = isLegacy

        End With

        dsCarbonMixer.tblInsulation.Rows.Add(row)
        Return row

    End Function

    ''' <summary>
    ''' Adds a SAP building result keyed by energy-object name. The demand and TER figures are
    ''' required; the loss, gain, utilisation and ventilation figures default to -1 when the caller
    ''' does not supply them.
    ''' </summary>
    Public Function addRowToSapBuildingTable _
        (ByVal name As String, ByVal TFA As Double, ByVal heatingDmd As Double, _
        ByVal coolingDmd As Double, ByVal hotWaterDmd As Double, ByVal pumpsFansDmd As Double, _
        ByVal lightingDmd As Double, ByVal TER As Double, ByVal isGasAvailable As Boolean, _
        ByVal mainFuelType As String, Optional ByVal fabricLoss As Double = -1, _
        Optional ByVal HLP As Double = -1, Optional ByVal internalGains As Double = -1, _
        Optional ByVal isIncludeAppliances As Boolean = False, Optional ByVal solarGains As Double = -1, _
        Optional ByVal thermalBridging As Double = -1, Optional ByVal utilisationFactor As Double = -1, _
        Optional ByVal ventilation As Double = -1) As dsCarbonMixerdb.tblSAPBuildingRow

        Dim row As DataRow = dsCarbonMixer.tblSAPBuilding.NewtblSAPBuildingRow
        With CType(row, dsCarbonMixerdb.tblSAPBuildingRow)
            .EnergyObjectName = name
            .TFA = TFA
            .HeatingDemandKwh = heatingDmd
            .CoolingDemandKwh = coolingDmd
            .HotWaterDemandKwh = hotWaterDmd
            .PumpsAndFansDemandKwh = pumpsFansDmd
            .LightingDemandKwh = lightingDmd
            .IsIncludeAppliances = isIncludeAppliances
            .HeatLossParameter = HLP
            .TER = TER
            .IsGasAvailable = isGasAvailable
            .MainSpaceHeatingFuel = mainFuelType
            .InternalGainsW = internalGains
            .SolarGainsW = solarGains
            .UtilisationFactor = utilisationFactor
            .VentilationWK = ventilation
            .FabricLossWK = fabricLoss
            .ThermalBridgesWK = thermalBridging
            ' SapYear is always written as the fixed string "2006", whatever inputs are given.
            .SapYear = "2006"

        End With

        dsCarbonMixer.tblSAPBuilding.Rows.Add(row)
        Return row
    End Function

    ''' <summary>
    ''' Adds a glazing product, with cost and installation cost both per square metre. SupplierID
    ''' defaults to 0 here, whereas energy objects and fuel tables default to -1.
    ''' </summary>
    Public Function addRowToGlazingTable(ByVal name As String, _
                        ByVal uvalue As Double, _
                        ByVal costPerM2 As Double, _
                        ByVal installationCostPerM2 As Double, _
                        ByVal sapEquivalent As String, _
                        Optional ByVal description As String = "", _
                        Optional ByVal supplierID As Integer = 0, _
                        Optional ByVal url As String = "", _
                        Optional ByVal isTemplate As Boolean = False, _
                        Optional ByVal isLegacy As Boolean = False, _
                        Optional ByVal isIncomplete As Boolean = False _
                        ) As dsCarbonMixerdb.tblGlazingRow


        Dim tableRow As DataRow = Me.dsCarbonMixer.tblGlazing.NewtblGlazingRow()
        With CType(tableRow, dsCarbonMixerdb.tblGlazingRow)
            .Name = name
            .UValue = uvalue
            .Cost = costPerM2
            .InstallationCost = installationCostPerM2
            .SupplierID = supplierID
            .URL = url
            .SapEquivalent = sapEquivalent
            .Description = description
            .IsTemplate = isTemplate
            .IsLegacy = isLegacy
            .IsIncomplete = isIncomplete
        End With

        dsCarbonMixer.tblGlazing.Rows.Add(tableRow)
        Return tableRow

    End Function

    ''' <summary>
    ''' Adds a lighting product. All values are stored as given, and the supplier defaults to 0 and
    ''' the URL to empty.
    ''' </summary>
    Public Function addRowToLightingTable _
        (ByVal name As String, ByVal wattage As Double, _
        ByVal lampLumens As Double, ByVal circuitEff As Double, _
        ByVal lifeInHours As Double, ByVal purchaseCost As Double, _
        ByVal utilisationFactor As Double, ByVal lightLossFactor As Double, _
        ByVal installationCost As Double, Optional ByVal supplierID As Integer = 0, _
        Optional ByVal url As String = "") As dsCarbonMixerdb.tblLightingRow

        Dim tableRow As DataRow = Me.dsCarbonMixer.tblLighting.NewtblLightingRow

        With CType(tableRow, dsCarbonMixerdb.tblLightingRow)

            .Name = name
            .Wattage = wattage
            .LampLumens = lampLumens
            .CircuitEfficiency = circuitEff
            .Life = lifeInHours
            .PurchaseCost = purchaseCost
            .UtilisationFactor = utilisationFactor
            .LightLossFactor = lightLossFactor
            .InstallationCost = installationCost
            .SupplierID = supplierID
            .URL = url
        End With

        dsCarbonMixer.tblLighting.Rows.Add(tableRow)
        Return tableRow

    End Function

    ''' <summary>
    ''' Records that an energy object type and fuel pairing counts for the bonus CO2 table. The type
    ''' is stored by enum name through ToString.
    ''' </summary>
    Public Sub addRowToBonusCo2Table(ByVal type As EnergyObjectType, ByVal fuel As String)
        Dim tableRow As DataRow = Me.dsCarbonMixer.tblBonusCO2.NewtblBonusCO2Row
        With CType(tableRow, dsCarbonMixerdb.tblBonusCO2Row)
            .EnergyObjectType = type.ToString
            .Fuel = fuel
        End With

        dsCarbonMixer.tblBonusCO2.Rows.Add(tableRow)

    End Sub

#End Region

    '#################################################################################################
    '#################### get row methods ############################################################
    '#################################################################################################

#Region "get row methods"

    ''' <summary>
    ''' Builds a DataTable.Select filter of the form keyName='value', with the value first passed
    ''' through Utils.escapeString. The lookup succeeds only when exactly one row matches. Zero rows
    ''' and several rows both throw the same generic Exception, whose message names the value, the
    ''' field and the table.
    ''' </summary>
    Private Function getRowFromTableWithKey(ByRef tbl As DataTable, ByVal keyName As String, ByVal keyValue As String) As DataRow
        Dim expression As String = keyName & "='" & Utils.escapeString(keyValue) & "'"
        Dim rows() As DataRow = tbl.Select(expression)
        If rows.Length = 1 Then
            Return rows(0)
        Else
            Throw New Exception("No such object '" & keyValue & "' for field '" & keyName & "' in table " & tbl.TableName)
        End If
    End Function

    ''' <summary>
    ''' Finds the TypeID of the row whose stored EnergyType and Group strings equal the enum names.
    ''' When several rows match, the first one in table order is returned. The deferred query is
    ''' evaluated twice, once by Count and once by the index.
    ''' </summary>
    Protected Function getEnergyTypeIdOrThrow(ByVal energyType As EnergyType, ByVal energyGroup As EnergyGroup) As Integer
        Dim ids = From enType In dsCarbonMixer.tblEnergyTypes _
                    Where enType.EnergyType.Equals(energyType.ToString) _
                        And enType.Group.Equals(energyGroup.ToString) _
                    Select enType.TypeID

        If ids.Count > 0 Then
            Return ids(0)
        Else
            ' A generic Exception is thrown rather than a sentinel value.
            ' addRowToEnergyTypesTableIfNecessary relies on this to decide when to insert.
            Throw New Exception("Unknown EnergyType: " & energyType.ToString & "/" & energyGroup.ToString)
        End If
    End Function

#End Region

End Class
