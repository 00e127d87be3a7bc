Imports System.IO

''' <summary>
''' The data engine with the shipped data: opening projects, computing, the query dependencies, buildings and
''' energy objects.
''' </summary>
Public Class EngineTests
    Friend Shared ReadOnly ExampleFile As String = Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx")

    ''' <summary>
    ''' The sum of every number in a query's result table.
    ''' </summary>
    Friend Shared Function Total(ByVal cmData As clsCmData, ByVal query As String) As Double
        cmData.UpdateQueries()
        Dim value As Double
        Return cmData.dsQueries.Tables(query).Rows.Cast(Of DataRow).SelectMany(Function(r) r.ItemArray).
            Sum(Function(x) If(Double.TryParse(x.ToString(), value), value, 0))
    End Function

    <Fact>
    Public Sub ShippedTemplateAndExampleOpenAndTheExampleComputes()
        Dim template As New ProjectFile(FileManager.NEW_PROJECT_FILE)
        Assert.True(template.isReadOnly())
        Assert.Equal(1, template.CmData.scenarios.Count)

        Dim example As New ProjectFile(ExampleFile)
        Assert.Equal(2, example.CmData.scenarios.Count)
        Assert.NotEqual(0.0, Total(example.CmData, "qryCompCO2"))
        Assert.NotEqual(0.0, Total(example.CmData, "qryCompCost"))
        Assert.NotEqual(0.0, Total(example.CmData, "qryEnergyBreakdown"))
    End Sub

    <Fact>
    Public Sub AChangedFuelFactorRerunsTheCO2Queries()
        Dim cmData As clsCmData = New ProjectFile(ExampleFile).CmData
        Dim before As Double = Total(cmData, "qryCompCO2")
        For Each fuel As dsCarbonMixerdb.tblFuelRow In cmData.dsCarbonMixer.tblFuel
            fuel.kgCO2_kWh *= 2
        Next
        Assert.Equal(before * 2, Total(cmData, "qryCompCO2"), 6)
    End Sub

    <Fact>
    Public Sub TheDatasetKeepsItsProjectRowThroughXml()
        Dim cmData As clsCmData = New ProjectFile(ExampleFile).CmData
        Dim file As String = Path.GetTempFileName()
        cmData.dsCarbonMixer.tblCarbonMixerProject.TheRow.ClientName = "A client"
        cmData.dsCarbonMixer.WriteXml(file)
        Dim reread As New dsCarbonMixerdb
        reread.ReadXml(file)
        With reread.tblCarbonMixerProject.TheRow
            Assert.Equal("A client", .ClientName)
            Assert.Equal(cmData.CurrentScenario.SiteID, .CurrentSiteID)
        End With
    End Sub

    <Fact>
    Public Sub ABuildingsEnergyObjectFollowsItsSapCalculation()
        Dim cmData As clsCmData = New ProjectFile(ExampleFile).CmData
        Dim building As CmBuilding = cmData.GetCmBuilding("Semi-detached house")
        Dim manager As New BuildingManager(cmData.dsCarbonMixer)
        Dim eo As EnergyObject = manager.GenerateEnergyObject(building, True, True)
        Dim heating As Profile = eo.GetProfile(EnergyType.Heating, EnergyGroup.Demand)
        Assert.Equal(building.toSap().Box("81") / 1000, -heating.Total, 3)
    End Sub

    <Fact>
    Public Sub AnEnergyObjectIsCopiedRenamedAndDeletedWithItsRows()
        Dim cmData As clsCmData = New ProjectFile(ExampleFile).CmData
        Dim ds As dsCarbonMixerdb = cmData.dsCarbonMixer
        Dim manager As New EnergyObjectManager(ds)
        Dim pv As EnergyObject = manager.GetEnergyObjectsByType(EnergyObjectType.PV).First(Function(eo) Not eo.IsTemplate)
        Dim copy As EnergyObject = manager.CreateCopy(pv, "PV copy")
        Assert.Equal(pv.Profiles().Length, copy.Profiles().Length)

        pv.Rename("Renamed PV")
        Assert.Contains(ds.tblSiteEnergyObjects.Rows.Cast(Of dsCarbonMixerdb.tblSiteEnergyObjectsRow), Function(r) r.EnergyObjectName = "Renamed PV")
        Assert.NotNull(pv.ObjectInfo())

        Dim copyName As String = copy.EnergyObjectName
        copy.Delete()
        Assert.DoesNotContain(ds.tblEnergyProfiles.Rows.Cast(Of DataRow), Function(r) r.RowState <> DataRowState.Deleted AndAlso r("EnergyObjectName").Equals(copyName))
        Assert.DoesNotContain(ds.tblObjectInfoPV.Rows.Cast(Of DataRow), Function(r) r.RowState <> DataRowState.Deleted AndAlso r("EnergyObjectName").Equals(copyName))
    End Sub

    <Fact>
    Public Sub WithoutATypeEveryEnergyObjectIsListedButADeletedOne()
        Dim ds As dsCarbonMixerdb = New ProjectFile(ExampleFile).CmData.dsCarbonMixer
        Dim manager As New EnergyObjectManager(ds)
        Dim copy As EnergyObject = manager.CreateCopy(manager.GetEnergyObjectByName("Grid"), "Grid copy")
        ds.AcceptChanges()
        copy.Delete()

        Dim all As EnergyObject() = manager.GetEnergyObjectsByType()

        Assert.Equal(ds.tblEnergyObjects.Where(Function(r) r.RowState <> DataRowState.Deleted).Count(), all.Length)
        Assert.Contains(all, Function(eo) eo.EnergyObjectType = EnergyObjectType.PV)
        Assert.Contains(all, Function(eo) eo.EnergyObjectType = EnergyObjectType.Boiler)
    End Sub

    <Fact>
    Public Sub BuildingCostsFollowTheBuildingsProducts()
        Dim cmData As clsCmData = New ProjectFile(ExampleFile).CmData
        Dim building As CmBuilding = cmData.GetCmBuilding("Semi-detached house")
        Dim calc As New BuildingCalculator()
        Dim lighting = cmData.dsCarbonMixer.tblLighting.GetLightingByName(building.PrimaryLightingSystem)
        lighting.PurchaseCost = 10
        Dim cost As Double = calc.PurchaseCostLightingPrimary(building)
        Assert.True(cost > 0)
        lighting.PurchaseCost = 30
        Assert.Equal(cost * 3, calc.PurchaseCostLightingPrimary(building), 6)
    End Sub

    ''' <summary>
    ''' A new fuel table is a copy of another (as the fuel table editor makes it); once saved and deleted in the
    ''' explorer, its fuel rows stay marked deleted, and the next copy numbers its fuels past the rest.
    ''' </summary>
    <Fact>
    Public Sub AFuelTableCanBeCopiedAgainAfterASavedCopyIsDeleted()
        Dim ds As dsCarbonMixerdb = New ProjectFile(ExampleFile).CmData.dsCarbonMixer
        Dim sap As FuelTable = FuelTable.fromDataRow(ds.tblFuelTables.FindByFuelTable("SAP 2005"))
        sap.CreateCopy().Rename("Mine")
        ds.AcceptChanges()
        Dim mine As FuelTable = FuelTable.fromDataRow(ds.tblFuelTables.FindByFuelTable("Mine"))
        Assert.False(mine.IsUsedInProject())
        mine.Delete()

        Dim copy As FuelTable = sap.CreateCopy()
        Assert.Equal(sap.GetFuelData().Length, copy.GetFuelData().Length)
        Dim ids As List(Of Integer) = ds.tblFuel.Where(Function(f) f.RowState <> DataRowState.Deleted).Select(Function(f) f.ID).ToList()
        Assert.Equal(ids.Count, ids.Distinct().Count())
    End Sub
End Class
