Imports System.IO
Imports CarbonMixerControls

''' <summary>
''' The database editor: the panel and its editors set up as frmMain sets them up, on the shipped example
''' project; edits go through the editors' local copy (CmDataUtils) and the edit commands.
''' </summary>
Public Class EditorTests
    Private Const Boiler As String = "Boiler gas domestic, 78% efficient, 15kW"
    Private Const House As String = "Semi-detached house"
    Private Const SapImport As String = "Semi-detached house, SAP import"

    Private Shared Function ExampleProject() As ProjectFile
        Return New ProjectFile(Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx"))
    End Function

    ''' <summary>
    ''' The console's editor panel, joined as frmMain joins it; commands it raises run at once.
    ''' </summary>
    Private Shared Function NewPanel(ByVal project As ProjectFile) As DatabaseEditorPanel
        Dim console As New consoleScenariosAndEnergyObjects
        Dim enSys As New frmEnergySystemInput With {.DatabaseEditorPanel = console.DatabaseEditorPanel}
        project.CmData.UpdateQueries()
        console.Initialise(project.CmData, New frmScenarioInput, enSys)
        Dim panel As DatabaseEditorPanel = console.DatabaseEditorPanel
        panel.UIConsole = console
        panel.DataTab = New C1.Win.C1Ribbon.RibbonTab
        panel.ProjectFile = project
        AddHandler panel.RunCommand, Sub(cmd) cmd.run()
        Return panel
    End Function

    Private Shared Function AllControls(ByVal root As Control) As IEnumerable(Of Control)
        Return root.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Shared Function Find(Of T As Control)(ByVal root As Control, Optional ByVal name As String = Nothing) As T
        Return AllControls(root).OfType(Of T).First(Function(c) name Is Nothing OrElse c.Name = name)
    End Function

    ''' <summary>
    ''' The buttons of the editor's banner (New, Open, Save, Save As...).
    ''' </summary>
    Private Shared Function BannerItems(ByVal editor As Control) As IEnumerable(Of ToolStripItem)
        Return AllControls(editor).OfType(Of ToolStrip).SelectMany(Function(s) s.Items.Cast(Of ToolStripItem))
    End Function

    ''' <summary>
    ''' Clicks an enabled button of the editor's banner by its text.
    ''' </summary>
    Private Shared Sub ClickBanner(ByVal editor As Control, ByVal text As String)
        BannerItems(editor).First(Function(i) i.Text = text AndAlso i.Enabled).PerformClick()
    End Sub

    ''' <summary>
    ''' The SAP import editor's purchase cost box.
    ''' </summary>
    Private Shared Function CostBox(ByVal editor As SapBuildingEditor) As TextBox
        Return Find(Of TextBox)(Find(Of ctrlLabelledTextBox)(editor, "InputItemCost"))
    End Function

    ''' <summary>
    ''' Answers the name dialog of Save As with this name; closes any other window that shows.
    ''' </summary>
    Private Shared Function AnsweringNameDialog(ByVal name As String) As Timer
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick,
            Sub()
                For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                    If TypeOf f Is EnergyObjectNameDialog Then
                        Find(Of TextBox)(f).Text = name
                        f.AcceptButton.PerformClick()
                    ElseIf f.Modal Then
                        f.Close()
                    End If
                Next
            End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' Presses Yes in whatever window asks, such as the undo's warning.
    ''' </summary>
    Private Shared Function AnsweringYes() As Timer
        Dim timer As New Timer With {.Interval = 200}
        AddHandler timer.Tick, Sub() Application.OpenForms.Cast(Of Form).SelectMany(Function(f) AllControls(f).OfType(Of Button)) _
                                   .Where(Function(b) b.Text.Replace("&", "") = "Yes").ToList().ForEach(Sub(b) b.PerformClick())
        timer.Start()
        Return timer
    End Function

    Private Shared Function GasUsed(ByVal cmData As clsCmData) As Double
        cmData.UpdateQuery("qryFuelUsage01")
        Return cmData.dsQueries.Tables("qryFuelUsage01").Rows.Cast(Of DataRow) _
            .Where(Function(r) r("Fuel").ToString = "Gas").Sum(Function(r) CDbl(r("FuelUsed")))
    End Function

    Private Shared Function Demand(ByVal cmData As clsCmData, ByVal name As String, ByVal type As EnergyType) As Double()
        Return cmData.GetEnergyObject(name).GetProfile(type, EnergyGroup.Demand).GetMonthlyData()
    End Function

    <Fact>
    Public Sub ABoilerWhoseEfficiencyIsEditedAndSavedChangesTheScenariosGasUseByTheRatioOfEfficiencies()
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        Dim before As Double = GasUsed(project.CmData)

        Using closer As New FormCloser
            panel.ShowEnergyObjectEditor(Boiler)
            Dim editor As BoilerEditor = Find(Of BoilerEditor)(panel)
            Find(Of NumericUpDown)(editor, "EfficiencyUpDown").Value = 90
            ClickBanner(editor, "&Save")
            Assert.Empty(closer.Closed)
        End Using

        Assert.Equal(0.9, project.CmData.GetEnergyObject(Boiler).Efficiency, 6)
        Assert.Equal(before * 0.78 / 0.9, GasUsed(project.CmData), 6)
        Assert.True(project.CmData.isCurrentScenarioBalanced())
    End Sub

    <Fact>
    Public Sub AddingABoilerToANewScenarioReplacingAllBoilersKeepsTheBuildingAndBalances()
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        Dim newBoiler As EnergyObject = New EnergyObjectManager(project.CmData.dsCarbonMixer).CreateCopy(project.CmData.GetEnergyObject(Boiler))
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    For Each f As Form In Application.OpenForms.Cast(Of Form).ToArray()
                        If TypeOf f Is frmAddToScenario Then
                            Find(Of RadioButton)(f, "RadioButton3").Checked = True
                            Find(Of Button)(f, "btnOk").PerformClick()
                        ElseIf f.Modal Then
                            f.Close()
                        End If
                    Next
                End Sub
            timer.Start()
            panel.addToScenario(newBoiler)
        End Using

        Dim systems As String() = project.CmData.enSystemsCurrent.Cast(Of EnergySystem).Select(Function(s) s.EnergyObjectName).ToArray()
        Assert.Equal(3, project.CmData.scenarios.Count)
        Assert.Contains(House, systems)
        Assert.Contains(newBoiler.EnergyObjectName, systems)
        Assert.DoesNotContain(Boiler, systems)
        Assert.True(project.CmData.isCurrentScenarioBalanced())
    End Sub

    <Fact>
    Public Sub EachKindOfObjectOpensInItsEditorAndItsOutputReadsTheProfileTheQueriesRead()
        ' Windows that earlier tests left open are not this test's.
        Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Dispose())
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        Dim editors As New Dictionary(Of String, Type) From {
            {Boiler, GetType(BoilerEditor)}, {"CHP gas, 5.5 kWe, 12.5 kWth", GetType(CHPEditor)},
            {"Heat pump, ground source, 320% efficient, 8 kW", GetType(HeatPumpEditor)},
            {ProjectFileTests.PV, GetType(SimplePVEditor)}, {"New Custom PV System", GetType(CustomPVEditor)},
            {"Solar hot water, flat plate, 4 m2, south facing, 30 degrees", GetType(SimpleSHWEditor)},
            {"New Custom SHW System", GetType(CustomSHWEditor)},
            {"Wind turbine, 3.5 m diameter, 10 m hub, rural", GetType(dbEdWindSimple)},
            {"New Custom Wind Turbine", GetType(CustomWindEditor)}, {"New Custom Building", GetType(CustomBuildingEditor)},
            {SapImport, GetType(SapBuildingEditor)}, {House, GetType(buildingDomestic)}}
        Using closer As New FormCloser
            For Each pair In editors
                panel.ShowEnergyObjectEditor(pair.Key)
                Dim shown As Control = AllControls(panel).First(Function(c) c.Visible AndAlso c.GetType() Is pair.Value)
                Select Case pair.Value
                    Case GetType(CustomPVEditor), GetType(CustomWindEditor)
                        Assert.Equal((Demand(project.CmData, pair.Key, EnergyType.ElecAppl).Sum() * 1000).ToString("#0"),
                                     Find(Of TextBox)(shown, "OutputTextBox").Text.Split("."c)(0))
                        ' The profile table shows the MWh the profile holds as kWh.
                        Assert.Equal((Demand(project.CmData, pair.Key, EnergyType.ElecAppl)(0) * 1000).ToString("#0.0"),
                                     Find(Of DataGridView)(Find(Of ProfileTable)(shown))(0, 0).Value)
                    Case GetType(SapBuildingEditor)
                        Dim sap As Double = project.CmData.dsCarbonMixer.tblSAPBuilding.FindByEnergyObjectName(pair.Key).HeatingDemandKwh
                        Assert.Equal(Math.Round(sap) & " kWh", DirectCast(shown, SapBuildingEditor).GetPieData()(0))
                    Case GetType(CustomSHWEditor)
                        Assert.Equal((Demand(project.CmData, pair.Key, EnergyType.HotWater).Sum() * 1000).ToString("#0"),
                                     Find(Of TextBox)(shown, "OutputTextBox").Text)
                End Select
            Next
            ' Only the domestic building's notice that it moves to the new lighting systems shows.
            Assert.Single(closer.Closed)
        End Using
    End Sub

    <Fact>
    Public Sub ASapImportsPurchaseCostIsSavedWithItsDemands()
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        panel.ShowEnergyObjectEditor(SapImport)
        Dim sap As SapBuildingEditor = Find(Of SapBuildingEditor)(panel)
        CostBox(sap).Text = "2.5"
        Find(Of NumericUpDown)(sap, "HeatingUpDown").Value = 9000
        ClickBanner(sap, "&Save")

        Assert.Equal(2.5, project.CmData.GetEnergyObject(SapImport).CapitalCost)
        Assert.Equal(9000.0, project.CmData.dsCarbonMixer.tblSAPBuilding.FindByEnergyObjectName(SapImport).HeatingDemandKwh)
        panel.ShowEnergyObjectEditor(SapImport)
        Assert.Equal("2.50", CostBox(AllControls(panel).OfType(Of SapBuildingEditor).Single(Function(e) e IsNot sap)).Text)
    End Sub

    <Fact>
    Public Sub ASapImportsSecondCostEditCountsAtOnceAndItsUndoGivesBackTheFirst()
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        Dim undoer As New UndoRedo
        AddHandler panel.RunCommand, Sub(cmd) undoer.AddToUndoStack(cmd)
        Call New CommandAddToCurrentScenario(project.CmData, SapImport, 1).run()
        panel.ShowEnergyObjectEditor(SapImport)
        Dim sap As SapBuildingEditor = Find(Of SapBuildingEditor)(panel)
        For Each cost In {"2.5", "3.5"}
            CostBox(sap).Text = cost
            ClickBanner(sap, "&Save")
        Next
        Assert.Equal(3.5, project.CmData.GetEnergyObject(SapImport).CapitalCost)
        Dim shown As String = StartTests.Rows(project.CmData, "qryCompPurchase")
        project.CmData.UpdateQueries()
        Assert.Equal(StartTests.Rows(project.CmData, "qryCompPurchase"), shown)

        Using AnsweringYes()
            undoer.Undo()
        End Using
        Assert.Equal(2.5, project.CmData.GetEnergyObject(SapImport).CapitalCost)
    End Sub

    <Fact>
    Public Sub OnANewObjectSaveIsGreyAndSaveAsAsksForItsNameAndSavesIt()
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        panel.ShowEnergyObjectEditor("New Boiler")
        Dim editor As BoilerEditor = Find(Of BoilerEditor)(panel)
        Dim save As ToolStripItem = BannerItems(editor).First(Function(i) i.Text = "&Save")
        Assert.False(save.Enabled)
        Find(Of NumericUpDown)(editor, "EfficiencyUpDown").Value = 90
        Using AnsweringNameDialog("Condensing boiler")
            ClickBanner(editor, "Save As")
        End Using

        Dim saved As EnergyObject = project.CmData.GetEnergyObject("Condensing boiler")
        Assert.False(saved.IsTemplate)
        Assert.Equal(0.9, saved.Efficiency, 6)
        Assert.Equal("Condensing boiler", Find(Of dbEdBanner)(editor).EnergyObjectName)
        Assert.True(save.Enabled)
        Assert.True(project.CmData.GetEnergyObject("New Boiler").IsTemplate)
        Assert.NotEqual(0.9, project.CmData.GetEnergyObject("New Boiler").Efficiency, 6)
    End Sub

    <Fact>
    Public Sub ACustomBuildingSavedAsANewObjectHasTheEnteredHeatingAsItsDemandAndOpensAgain()
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        panel.ShowEnergyObjectEditor("New Custom Building")
        Dim editor As CustomBuildingEditor = Find(Of CustomBuildingEditor)(panel)
        Dim grid As DataGridView = Find(Of DataGridView)(Find(Of ProfileTable)(editor, "ThermalBalanceTable"))
        Dim heating As DataGridViewColumn = grid.Columns.Cast(Of DataGridViewColumn).First(Function(c) c.HeaderText = "Heating")
        grid.CurrentCell = grid(heating.Index, 0)
        grid.BeginEdit(True)
        grid.EditingControl.Text = "20"
        grid.EndEdit()

        Using AnsweringNameDialog("Office")
            ClickBanner(editor, "Save As")
        End Using

        ' 20 kWh/m2 over the template's 100 m2 is 2 MWh of heating in January, a demand read as negative.
        Assert.Equal(-2.0, Demand(project.CmData, "Office", EnergyType.Heating)(0), 6)
        Assert.Equal("Office", project.CmData.GetEnergyObject("Office").EnergyObjectName)
        panel.ShowEnergyObjectEditor("Office")
        Assert.Equal(-2.0, Demand(AllControls(panel).OfType(Of CustomBuildingEditor).Last().LocalCmData, "Office", EnergyType.Heating)(0), 6)
    End Sub

    <Fact>
    Public Sub ADomesticBuildingWhoseInsulationImprovesNeedsLessHeating()
        Dim cmData As clsCmData = ExampleProject().CmData
        Dim saved As Func(Of Action(Of CmBuilding), Double) =
            Function(edit)
                Dim local As clsCmData = CmDataUtils.makeLocalCmData(cmData, cmData.GetEnergyObject(House), 1.0)
                Dim building As CmBuilding = New BuildingManager(local.dsCarbonMixer).GetCmBuilding(House)
                edit(building)
                Dim cmd As New CommandEditCmBuilding(cmData, cmData.GetCmBuilding(House), building)
                cmd.run()
                Return -Demand(cmData, House, EnergyType.Heating).Sum()
            End Function

        Dim asBuilt As Double = saved(Sub(b) b.WallsUValue = b.WallsUValue)
        Dim insulated As Double = saved(Sub(b)
                                            b.WallsUValue = 0.15
                                            b.RoofUValue = 0.1
                                        End Sub)
        Assert.InRange(insulated, 0.1, asBuilt * 0.95)
    End Sub

    <Fact>
    Public Sub AVariationBuildingAtHalfHeatingHasHalfTheTemplatesHeatingProfile()
        Dim project As ProjectFile = ExampleProject()
        Dim dialog As New VariationBuildingDialog
        dialog.Initialise(project)
        Find(Of ProductPicker)(dialog, "TemplateBuildingPicker").NameOfProduct = House
        Find(Of ctrlSlider)(dialog, "HeatingSlider").Value = 50
        Find(Of TextBox)(dialog, "BuildingNameTextBox").Text = "Half-heated house"
        dialog.Show()
        Find(Of Button)(dialog, "OK_Button").PerformClick()

        Dim template As Double() = Demand(project.CmData, House, EnergyType.Heating)
        Assert.Equal(template.Select(Function(v) v / 2), Demand(project.CmData, "Half-heated house", EnergyType.Heating))
        Assert.Equal(Demand(project.CmData, House, EnergyType.HotWater), Demand(project.CmData, "Half-heated house", EnergyType.HotWater))
    End Sub

    <Fact>
    Public Sub AnEditorsCharacteristicChartShowsTheObjectsMonthlyOutputPerSquareMetre()
        Dim cmData As clsCmData = ExampleProject().CmData
        Dim pv As EnergyObject = cmData.GetEnergyObject(ProjectFileTests.PV)
        Dim local As clsCmData = CmDataUtils.makeLocalCmData(cmData, pv, 1.0)
        Dim chart As New clsChartData("Characteristic", local, DataType.Table, chartType.ChtType.CharacteristicsMonthly, "qryCharacteristics", "kWh/m2")
        chart.setCharacteristicObjectName(local.CurrentEnSys.SiteEnergyObjectName)
        chart.ReadYearStackedData("Jan", "Dec")

        Dim area As Double = local.dsCarbonMixer.tblObjectInfoPV.FindByEnergyObjectName(pv.EnergyObjectName).Area
        Assert.Equal(MonthNames.getShortNames(), chart.Titles)
        Assert.Equal(Demand(cmData, pv.EnergyObjectName, EnergyType.ElecAppl).Select(Function(v) Math.Round(v * 1000 / area, 9)),
                     chart.data("ElecAppl").yValues.Select(Function(v) Math.Round(v, 9)))
    End Sub

    <Fact>
    Public Sub AnEnergyObjectImportedIntoAnotherDatasetBringsTheEnergyTypesOfItsProfiles()
        Dim cmData As clsCmData = ExampleProject().CmData
        Dim eo As EnergyObject = cmData.GetEnergyObject(House)
        eo.CreateProfile(EnergyType.FabricLoss, EnergyGroup.Heating, Enumerable.Repeat(1.5, 12).ToArray())

        Dim copy As New dsCarbonMixerdb
        Dim imported As EnergyObject = New EnergyObjectManager(copy).ImportEnergyObject(eo, True)
        Assert.Equal(eo.Profiles.Select(Function(p) p.EnergyType.ToString & "/" & p.EnergyGroup.ToString),
                     imported.Profiles.Select(Function(p) p.EnergyType.ToString & "/" & p.EnergyGroup.ToString))
        Assert.Equal(18.0, imported.GetProfile(EnergyType.FabricLoss, EnergyGroup.Heating).Total, 9)
    End Sub

    <Fact>
    Public Sub TheNameDialogRefusesANameAnotherObjectHasButKeepsItsOwn()
        Dim objects As DataTable = ExampleProject().CmData.dsCarbonMixer.tblEnergyObjects
        Dim dialog As New EnergyObjectNameDialog(House, objects, "")
        Assert.Equal("The name Grid is already used.", dialog.Refusal("Grid"))
        Assert.Equal("", dialog.Refusal(House))
        Assert.Equal("", dialog.Refusal("Detached house"))
        Assert.NotEqual("", dialog.Refusal(""))
    End Sub

    <Fact>
    Public Sub AHeatPumpWithACustomRunProfileKeepsItsFullDutyWhenSavedAgain()
        Const HeatPump As String = "Heat pump, ground source, 320% efficient, 8 kW"
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        panel.ShowEnergyObjectEditor(HeatPump)
        Dim editor As HeatPumpEditor = AllControls(panel).OfType(Of HeatPumpEditor).Last()
        Find(Of ComboBox)(editor, "RunProfileComboBox").SelectedItem = "Custom"
        ClickBanner(editor, "&Save")
        Assert.Equal(0.3301, project.CmData.dsCarbonMixer.tblObjectInfoDemandDriven.FindByEnergyObjectName(HeatPump).TypicalFullDuty, 6)

        panel.ShowEnergyObjectEditor(HeatPump)
        editor = AllControls(panel).OfType(Of HeatPumpEditor).Last()
        Find(Of NumericUpDown)(editor, "CoefficientOfPerformanceUpDown").Value = 3.5D
        ClickBanner(editor, "&Save")
        Assert.Equal(0.3301, project.CmData.dsCarbonMixer.tblObjectInfoDemandDriven.FindByEnergyObjectName(HeatPump).TypicalFullDuty, 6)
    End Sub

    <Fact>
    Public Sub AnInsulationOrGlazingSavedAsANewItemHoldsTheEditsAndTheOriginalDoesNot()
        Dim project As ProjectFile = ExampleProject()
        Dim ds As dsCarbonMixerdb = project.CmData.dsCarbonMixer
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        Dim loftCost As Double = ds.tblInsulation.GetInsulationByName("Loft insulation, mineral wool").U1Cost
        panel.ShowInsulationEditor("Loft insulation, mineral wool")
        Find(Of NumericUpDown)(panel, "ThinCostUpDown").Value = 42
        Using AnsweringNameDialog("Loft roll")
            ClickBanner(Find(Of InsulationEditor)(panel), "Save As")
        End Using
        Assert.Equal(42.0, ds.tblInsulation.GetInsulationByName("Loft roll").U1Cost)
        Assert.Equal(loftCost, ds.tblInsulation.GetInsulationByName("Loft insulation, mineral wool").U1Cost)

        Dim glazingCost As Double = ds.tblGlazing.GetGlazingByName("Double glazing, air filled").Cost
        panel.ShowGlazingEditor("Double glazing, air filled")
        Find(Of NumericUpDown)(Find(Of GlazingEditor)(panel), "ItemCostUpDown").Value = 42
        Using AnsweringNameDialog("Glazing copy")
            ClickBanner(Find(Of GlazingEditor)(panel), "Save As")
        End Using
        Assert.Equal(42.0, ds.tblGlazing.GetGlazingByName("Glazing copy").Cost)
        Assert.Equal(glazingCost, ds.tblGlazing.GetGlazingByName("Double glazing, air filled").Cost)
    End Sub

    ''' <summary>
    ''' A lighting item whose utilisation factor lies between two lighting types shows the downward light of its
    ''' own segment, and saving it unchanged keeps its factor.
    ''' </summary>
    <Fact>
    Public Sub ALightingItemBetweenTwoTypesShowsItsOwnDownwardLightAndSavingKeepsItsFactor()
        Dim project As ProjectFile = ExampleProject()
        Dim lighting = project.CmData.dsCarbonMixer.tblLighting.GetLightingByName("SAP low energy")
        lighting.UtilisationFactor = 0.55
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        panel.ShowLightingEditor("SAP low energy")
        Assert.Equal(0.5, CDbl(Find(Of NumericUpDown)(panel, "DownwardLORUpDown").Value), 6)
        ClickBanner(Find(Of LightingEditor)(panel), "&Save")
        Assert.Equal(0.55, lighting.UtilisationFactor, 6)
    End Sub

    ''' <summary>
    ''' Lighting, glazing and insulation items without a template flag, as an older user database holds them, open
    ''' in their editors with Save on.
    ''' </summary>
    <Fact>
    Public Sub ItemsWithoutATemplateFlagOpenInTheirEditorsWithSaveOn()
        Dim project As ProjectFile = ExampleProject()
        Dim ds As dsCarbonMixerdb = project.CmData.dsCarbonMixer
        ds.tblLighting.GetLightingByName("SAP").SetIsTemplateNull()
        ds.tblGlazing.GetGlazingByName("Double glazing, air filled").SetIsTemplateNull()
        ds.tblInsulation.GetInsulationByName("Loft insulation, mineral wool").SetIsTemplateNull()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        Using closer As New FormCloser
            panel.ShowLightingEditor("SAP")
            Assert.Contains(BannerItems(Find(Of LightingEditor)(panel)), Function(i) i.Text = "&Save" AndAlso i.Enabled)
            panel.ShowGlazingEditor("Double glazing, air filled")
            Assert.Contains(BannerItems(Find(Of GlazingEditor)(panel)), Function(i) i.Text = "&Save" AndAlso i.Enabled)
            panel.ShowInsulationEditor("Loft insulation, mineral wool")
            Assert.Contains(BannerItems(Find(Of InsulationEditor)(panel)), Function(i) i.Text = "&Save" AndAlso i.Enabled)
            Assert.Empty(closer.Closed)
        End Using
    End Sub

    <Fact>
    Public Sub ClosingTheLastOfSeveralOpenedEditorsUncoversNoEarlierEditorButTheList()
        Dim panel As DatabaseEditorPanel = NewPanel(ExampleProject())
        Using form As New Form, closer As New FormCloser
            form.Controls.Add(panel)
            form.Show()
            For Each name In {House, Boiler, House}
                panel.ShowEnergyObjectEditor(name)
            Next
            ' The editor shown last is brought to the front, so it comes first.
            Find(Of Button)(AllControls(panel).OfType(Of buildingDomestic).First(), "btnClose").PerformClick()

            Assert.Empty(AllControls(panel).Where(Function(c) c.Visible AndAlso (TypeOf c Is EnergyObjectEditor OrElse TypeOf c Is buildingDomestic)))
            Assert.True(panel.SearchAndFilterControl.Visible)
        End Using
    End Sub

    <Fact>
    Public Sub SavingAnEnergyObjectTakesTheEditorsEditsAndItsUndoGivesBackTheOldOnes()
        Dim project As ProjectFile = ExampleProject()
        Dim panel As DatabaseEditorPanel = NewPanel(project)
        panel.ShowEnergyObjectEditor("New Custom SHW System")
        Dim shw As CustomSHWEditor = Find(Of CustomSHWEditor)(panel)
        Find(Of NumericUpDown)(shw, "ZeroLossEfficiencyUpDown").Value = 0.7D
        Using AnsweringNameDialog("My SHW")
            ClickBanner(shw, "Save As")
        End Using
        Assert.Equal(0.7, project.CmData.dsCarbonMixer.tblObjectInfoSHW.FindByEnergyObjectName("My SHW").ZeroLossEfficiency, 6)

        Dim undoer As New UndoRedo
        AddHandler panel.RunCommand, Sub(cmd) undoer.AddToUndoStack(cmd)
        Dim heating As Func(Of Double) = Function() project.CmData.dsCarbonMixer.tblSAPBuilding.FindByEnergyObjectName(SapImport).HeatingDemandKwh
        Dim before As Double = heating()
        panel.ShowEnergyObjectEditor(SapImport)
        Dim sap As SapBuildingEditor = AllControls(panel).OfType(Of SapBuildingEditor).Last()
        Find(Of NumericUpDown)(sap, "HeatingUpDown").Value = 9000
        ClickBanner(sap, "&Save")
        Assert.Equal(9000.0, heating())
        Using AnsweringYes()
            undoer.Undo()
        End Using
        Assert.Equal(before, heating())
    End Sub

    <Fact>
    Public Sub ANewCustomBuildingsPieShowsNoNaN()
        Dim panel As DatabaseEditorPanel = NewPanel(ExampleProject())
        panel.ShowEnergyObjectEditor("New Custom Building")
        Dim pie As chtPie.PieData = Find(Of CustomBuildingEditor)(panel).GetPieData()
        Assert.DoesNotContain(Enumerable.Range(0, pie.RowCount).Select(Function(i) pie.Tooltip(i)), Function(t) t.Contains("NaN"))
    End Sub
End Class
