''' <summary>
''' Project files as frmMain opens and saves them: ProjectFile over the shipped template and main database,
''' built up with the program's commands.
''' </summary>
Public Class ProjectFileTests
    Friend Const PV As String = "PV array, 2.5 kWp, south facing, 30 degrees"

    ''' <summary>
    ''' A new project from the template: a gas-heated semi-detached house on the grid in the baseline.
    ''' </summary>
    Friend Shared Function NewHouseProject() As ProjectFile
        Dim project As New ProjectFile(FileManager.NEW_PROJECT_FILE)
        For Each name In {"Semi-detached house", "Boiler gas domestic, 78% efficient, 15kW", "Grid", "Grid Export"}
            Dim cmd As New CommandAddToCurrentScenario(project.CmData, name, 1)
            cmd.run()
        Next
        project.CmData.Refresh_All(False, False)
        Return project
    End Function

    ''' <summary>
    ''' The computed comparison totals and feed-in tariffs, one line per row.
    ''' </summary>
    Friend Shared Function Totals(ByVal cmData As clsCmData) As String
        Dim text As New Text.StringBuilder
        For Each query In {"qryCompCO2", "qryCompCost", "qryUKFeedInTariff"}
            For Each row As DataRow In cmData.dsQueries.Tables(query).Rows
                text.AppendLine(query & ": " & String.Join(" | ", row.ItemArray))
            Next
        Next
        Return text.ToString()
    End Function

    Private Shared Function NewFolderPath(ByVal fileName As String) As String
        Dim folder As String = IO.Path.Combine(IO.Path.GetTempPath(), "ProjectFileTests-" & Guid.NewGuid().ToString("N"))
        IO.Directory.CreateDirectory(folder)
        Return IO.Path.Combine(folder, fileName)
    End Function

    Private Shared Function NewTwoScenarioProject() As ProjectFile
        Dim project As ProjectFile = NewHouseProject()
        Dim addScenario As New CommandAddNewScenario(project.CmData, "With PV", "", False, "")
        addScenario.run()
        Dim addPV As New CommandAddToCurrentScenario(project.CmData, PV, 1)
        addPV.run()
        project.CmData.Refresh_All(False, False)
        Return project
    End Function

    <Fact>
    Public Sub ASavedAndReopenedProjectKeepsItsScenariosSystemsAndTotals()
        Dim project As ProjectFile = NewTwoScenarioProject()
        Dim before As String = Totals(project.CmData)
        Dim path As String = NewFolderPath("Two scenarios.cmpx")
        project.saveAs(path)

        Dim reopened As New ProjectFile(path)
        reopened.CmData.Refresh_All(False, False)
        Assert.Equal({"Baseline", "With PV"}, reopened.CmData.scenarios.Cast(Of Scenario).Select(Function(s) s.SiteName))
        Assert.Equal(9, reopened.CmData.enSystems.Count)
        Assert.NotEmpty(reopened.CmData.dsQueries.Tables("qryUKFeedInTariff").Rows)
        Assert.Equal(before, Totals(reopened.CmData))
    End Sub

    <Fact>
    Public Sub SavingKeepsTheFeedInTariffsOfTheSystemsInUse()
        Dim project As ProjectFile = NewTwoScenarioProject()
        Dim path As String = NewFolderPath("Tariffs.cmpx")
        project.saveAs(path)

        Dim saved As New dsCarbonMixerdb
        saved.ReadXml(path)
        Assert.Contains(saved.tblIncentives, Function(row) row.EnergyObjectType = "20-PV" AndAlso row.IncentivesTable = project.CmData.CurrentScenario.IncentivesTable)
    End Sub

    <Fact>
    Public Sub AScenarioNotCopiedFromAnotherGetsTheFeedInTariffs()
        Dim project As New ProjectFile(FileManager.NEW_PROJECT_FILE)
        With project.CmData
            .AddScenario("Own", isCopyCurrentScenario:=False)
            .AddEnergySystemToCurrentScenario(PV)
            .Refresh_All(False, False)
            Dim siteID As Integer = .CurrentScenario.SiteID
            Assert.Contains(.dsQueries.Tables("qryUKFeedInTariff").Rows.Cast(Of DataRow), Function(row) CInt(row("SiteID")) = siteID)
        End With
    End Sub

    <Fact>
    Public Sub TheTemplateOpensReadOnlyAndItsSavedCopyIsWritable()
        Dim project As New ProjectFile(FileManager.NEW_PROJECT_FILE)
        Assert.True(project.isTemplate())
        Assert.True(project.isReadOnly())
        project.saveAs(NewFolderPath("Mine.cmpx"))
        Assert.False(project.isTemplate())
        Assert.False(project.isReadOnly())
    End Sub

    <Fact>
    Public Sub AFileThatIsNotAProjectFailsToLoad()
        Dim path As String = NewFolderPath("Empty.cmpx")
        IO.File.WriteAllText(path, "")
        Assert.Throws(Of FailedToLoadProjectException)(Function() New ProjectFile(path))
    End Sub

    ''' <summary>
    ''' Each product's supplier name, as the reports and Get Quotes look it up: energy objects, glazing, insulation, lighting.
    ''' </summary>
    Private Shared Function ProductSuppliers(ByVal data As dsCarbonMixerdb) As String()
        Dim rows = {"tblEnergyObjects", "tblGlazing", "tblInsulation", "tblLighting"}.SelectMany(Function(t) data.Tables(t).Rows.Cast(Of DataRow))
        Return {PV, "Boiler gas domestic, 78% efficient, 15kW", "Double glazing, air filled", "Loft insulation, mineral wool", "SAP low energy"}.Select(
            Function(name) name & ": " & data.tblSuppliers.FindByID(CInt(rows.Single(Function(r) r(If(r.Table.TableName = "tblEnergyObjects", "EnergyObjectName", "Name")).Equals(name))("SupplierID")))?.SupplierName).ToArray()
    End Function

    <Fact>
    Public Sub TheExampleGivesEachProductItsOwnSupplierAlsoAfterSavingWithOrWithoutTheDatabaseRefresh()
        Dim expected As String() = {PV & ": Example Renewables Ltd", "Boiler gas domestic, 78% efficient, 15kW: Example Heating Ltd",
                                    "Double glazing, air filled: Example Building Products Ltd", "Loft insulation, mineral wool: Example Building Products Ltd",
                                    "SAP low energy: Example Building Products Ltd"}
        Dim project As New ProjectFile(IO.Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx"))
        Assert.Equal(expected, ProductSuppliers(project.CmData.dsCarbonMixer))
        ' Protected, refreshing, protected again, then Refresh from Carbon Mixer Database, which the program follows
        ' with a save and a reload.
        For Each refresh In {False, True, False, True}
            Dim path As String = NewFolderPath("Suppliers.cmpx")
            project.AutoRefreshCarbonMixerDatabase = refresh
            project.saveAs(path)
            project = New ProjectFile(path)
            Assert.Equal(expected, ProductSuppliers(project.CmData.dsCarbonMixer))
        Next
        project.overwriteWithDataFromMainDatabase()
        project.save()
        Assert.Equal(expected, ProductSuppliers(New ProjectFile(project.ProjectFilePath).CmData.dsCarbonMixer))
    End Sub

    <Fact>
    Public Sub AnEditToASupplierThatOnlyAnEnergyObjectNamesIsSavedWithTheProject()
        Dim project As New ProjectFile(IO.Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx"))
        Dim editor As New CarbonMixerControls.SupplierEditor
        editor.Initialise("Example Heating Ltd", project.CmData)
        editor.Controls.Find("EmailTextBox", True).Single().Text = "quotes@heating-supplier.example"
        editor.Controls.Find("ToolStrip1", True).OfType(Of ToolStrip).Single().Items.Cast(Of ToolStripItem).Single(Function(i) i.Text = "&Save").PerformClick()
        Dim path As String = NewFolderPath("Supplier.cmpx")
        project.saveAs(path)
        Assert.Equal("quotes@heating-supplier.example", Supplier.FindBySupplierName(New ProjectFile(path).CmData.dsCarbonMixer, "Example Heating Ltd").EMail)
    End Sub
End Class
