Imports System.IO
Imports CarbonMixerControls

''' <summary>
''' Scenarios and energy systems of the shipped example project, changed as frmMain and its site view change
''' them: the scenario and energy system dialogs, the explorer tree, the site view's items and the commands,
''' run as frmMain's RunCommand runs them.
''' </summary>
Public Class ScenarioTests
    Private ReadOnly cmData As clsCmData = New ProjectFile(Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx")).CmData
    Private ReadOnly systemDialog As New frmEnergySystemInput

    ''' <summary>
    ''' A scenario's systems in priority order: label, object, type, quantity, priority, load and place.
    ''' </summary>
    Private Function Systems(ByVal siteID As Integer) As String()
        Return cmData(siteID).Cast(Of EnergySystem).OrderBy(Function(s) s.Priority).Select(
            Function(s) String.Join("|", s.Description, s.EnergyObjectName, s.EnergyObjectType.ToString(), s.Quantity, s.Priority, s.Load, s.xPos, s.yPos)).ToArray()
    End Function

    Private Function System(ByVal description As String) As EnergySystem
        Return cmData.enSystemsCurrent.Cast(Of EnergySystem).Single(Function(s) s.Description = description)
    End Function

    ''' <summary>
    ''' The site view (console) over the project on a shown window, joined as frmMain joins it: its commands
    ''' run at once.
    ''' </summary>
    Private Function NewConsole() As consoleScenariosAndEnergyObjects
        Dim console As New consoleScenariosAndEnergyObjects With {.Dock = DockStyle.Fill}
        Dim window As New Form
        window.Controls.Add(console)
        window.Show()
        cmData.UpdateQueries()
        systemDialog.DatabaseEditorPanel = console.DatabaseEditorPanel
        console.Initialise(cmData, New frmScenarioInput, systemDialog)
        AddHandler console.RunCommand, Sub(cmd) cmd.run()
        Return console
    End Function

    Private Shared Function AllControls(ByVal root As Control) As IEnumerable(Of Control)
        Return root.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function

    Private Shared Function Find(Of T As Control)(ByVal root As Control, Optional ByVal name As String = Nothing) As T
        Return AllControls(root).OfType(Of T).First(Function(c) name Is Nothing OrElse c.Name = name)
    End Function

    ''' <summary>
    ''' Works the scenario dialog while it shows: each tick closes a message box over it, or else gives it the
    ''' next name and presses OK; with no names left it presses Cancel. The presses are posted, so the timer
    ''' keeps ticking while a message box holds them.
    ''' </summary>
    Private Shared Function Answering(ByVal dialog As frmScenarioInput, ByVal messages As List(Of String), ByVal ParamArray names() As String) As Timer
        Dim timer As New Timer With {.Interval = 300}
        Dim answers As New Queue(Of String)(names)
        AddHandler timer.Tick,
            Sub()
                Dim box As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f IsNot dialog AndAlso f.Modal)
                If box IsNot Nothing Then
                    messages.Add(box.Text)
                    box.Close()
                ElseIf dialog.Visible AndAlso Not dialog.Enabled Then
                    dialog.DialogResult = DialogResult.Cancel
                ElseIf dialog.Visible AndAlso answers.Count > 0 Then
                    Find(Of TextBox)(dialog).Text = answers.Dequeue()
                    dialog.BeginInvoke(Sub() dialog.AcceptButton.PerformClick())
                ElseIf dialog.Visible Then
                    dialog.BeginInvoke(Sub() dialog.CancelButton.PerformClick())
                End If
            End Sub
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' Closes each modal window (a message box, a file dialog) that shows, keeping its title.
    ''' </summary>
    Private Shared Function ClosingModals(ByVal titles As List(Of String)) As Timer
        Dim timer As New Timer With {.Interval = 300}
        AddHandler timer.Tick, Sub() Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(
            Sub(f)
                titles.Add(f.Text)
                f.Close()
            End Sub)
        timer.Start()
        Return timer
    End Function

    ''' <summary>
    ''' frmMain's Add Scenario on its one dialog: the suggested name, then CommandAddNewScenario if not cancelled.
    ''' A dialog that shows disabled is closed unanswered.
    ''' </summary>
    Private Function AddScenario(ByVal dialog As frmScenarioInput, ByVal messages As List(Of String), ByVal ParamArray names() As String) As frmScenarioInput
        dialog.isNewScenario = True
        dialog.cmData = cmData
        dialog.scenarioTemp = Scenario.makeDummyScenario(cmData)
        dialog.scenarioTemp.SiteName = cmData.GetNewScenarioName
        dialog.scenarioTemp.SiteID = -1
        dialog.Synchronise()
        Using Answering(dialog, messages, names)
            dialog.ShowDialog()
        End Using
        If Not dialog.Cancel Then
            With dialog.scenarioTemp
                Dim command As New CommandAddNewScenario(cmData, .SiteName, .ScenarioDescription, .Baseline, .BaselineName)
                command.run()
            End With
        End If
        Return dialog
    End Function

    <Fact>
    Public Sub AddScenarioWithTheSuggestedNameAddsACopyOfTheCurrentScenarioAndMakesItCurrent()
        Dim copied As Scenario = cmData.CurrentScenario
        Dim dialog As frmScenarioInput = AddScenario(New frmScenarioInput, New List(Of String), "With renewables - Copy")

        Assert.False(dialog.Cancel)
        Dim added As Scenario = cmData.CurrentScenario
        Assert.Equal("With renewables - Copy", added.SiteName)
        Assert.Equal({"Baseline", "With renewables", "With renewables - Copy"}, cmData.scenarios.Cast(Of Scenario).Select(Function(s) s.SiteName))
        Assert.Equal(Systems(copied.SiteID), Systems(added.SiteID))
        Assert.Equal(copied.FuelTable, added.FuelTable)
        Assert.Equal(copied.IncentivesTable, added.IncentivesTable)
    End Sub

    <Fact>
    Public Sub TheScenarioDialogRefusesAnEmptyOrTakenNameAndItsCancelAddsNothing()
        Dim messages As New List(Of String)
        Dim dialog As frmScenarioInput = AddScenario(New frmScenarioInput, messages, "", "Baseline")

        Assert.True(dialog.Cancel)
        Assert.Equal(2, messages.Count)
        Assert.Equal(2, cmData.scenarios.Count)
    End Sub

    <Fact>
    Public Sub AfterAnEditInTheScenariosGridTheSameDialogAddsANewScenario()
        Dim dialog As New frmScenarioInput
        Dim grid As New ctrlScenariosIOGrid
        cmData.UpdateQueries()
        grid.Initialise(cmData, dialog)
        grid.btnEdit_Click(Nothing, EventArgs.Empty)
        Assert.Equal("Edit Scenario", dialog.Text)
        dialog.AcceptButton.PerformClick()
        Assert.False(dialog.Visible)

        AddScenario(dialog, New List(Of String), "Third")

        Assert.False(dialog.Cancel)
        Assert.Equal("Third", cmData.CurrentScenario.SiteName)
    End Sub

    <Fact>
    Public Sub ASystemAddedThroughItsDialogAddsItsEnergyAndCO2ToTheScenario()
        ' The baseline has no PV; the other scenario has one, so one PV's yearly yield is known.
        Dim onePV As Double = PVYield()
        Dim baseline As Scenario = cmData.scenarios("Baseline")
        cmData.SetCurrentScenario(baseline.SiteID)
        cmData.Refresh_All(False, False)
        Dim co2Before As Double = CO2(baseline.SiteName)
        Dim console As consoleScenariosAndEnergyObjects = NewConsole()

        console.frmEnSysNew(EnergyObjectType.PV)
        Assert.True(systemDialog.Visible)
        Find(Of C1.Win.C1Input.C1TextBox)(systemDialog, "tbQuantity").Value = 2
        Find(Of Button)(systemDialog, "btnOK").PerformClick()

        Assert.False(systemDialog.Visible)
        Dim pv As EnergySystem = cmData.enSystemsCurrent.Cast(Of EnergySystem).Single(Function(s) s.EnergyObjectType = EnergyObjectType.PV)
        Assert.Equal(2.0, pv.Quantity)
        Assert.Equal(2 * onePV, PVYield(), 9)
        Dim electricityFactor As Double = cmData.dsCarbonMixer.tblFuel.Single(Function(f) f.FuelTable = baseline.FuelTable AndAlso f.Fuel = "Electricity").kgCO2_kWh
        Assert.Equal(co2Before - 2 * onePV * electricityFactor, CO2(baseline.SiteName), 9)
    End Sub

    ''' <summary>
    ''' The energy the current scenario's PV delivers (MWh a year).
    ''' </summary>
    Private Function PVYield() As Double
        cmData.UpdateQuery("qryFuelUsage01")
        Return cmData.dsQueries.Tables("qryFuelUsage01").Rows.Cast(Of DataRow).
            Where(Function(r) r("EnergyObjectType").ToString = "20-PV" AndAlso r("Fuel").ToString = "Unfuelled").Sum(Function(r) CDbl(r("EnergyDeliveredMWh")))
    End Function

    ''' <summary>
    ''' A scenario's total CO2 (tonnes a year) on the comparison chart.
    ''' </summary>
    Private Function CO2(ByVal scenarioName As String) As Double
        Return cmData.chartSets("CO2").data("Total").yValues(Array.IndexOf(cmData.chartSets("CO2").Titles, scenarioName))
    End Function

    <Fact>
    Public Sub SelectingAScenarioInTheExplorerMakesItCurrent()
        Dim console As consoleScenariosAndEnergyObjects = NewConsole()
        Dim tree As ProjectExplorerTree = Find(Of ProjectExplorerTree)(console)
        Dim baseline As Scenario = cmData.scenarios("Baseline")

        tree.SelectedNode = tree.Nodes(0).Nodes(0).Nodes.Cast(Of TreeNode).Single(Function(n) CInt(n.Tag) = baseline.SiteID)

        Assert.Equal("Baseline", cmData.CurrentScenario.SiteName)
        Assert.Equal(baseline.SiteID, cmData.CurrentEnSys.SiteID)
    End Sub

    <Fact>
    Public Sub MovingRenamingCopyingAndDeletingASiteViewItemChangeItsSystem()
        Dim desktop As New DesktopScenario(cmData, New frmEnergySystemInput)
        Dim item As DesktopEnergyObject = desktop.Items.Single(Function(i) i.Description = "Grid Export")
        Dim export As EnergySystem = item.getEnergySystem()

        Dim move As New CommandIconMoved(cmData, export.SiteEnergyObjectName, New Point(4, 8), New Point(10, 3))
        move.run()
        Assert.Equal({10.0, 3.0}, {System("Grid Export").xPos, System("Grid Export").yPos})
        move.undo()
        Assert.Equal({4.0, 8.0}, {System("Grid Export").xPos, System("Grid Export").yPos})

        item.Description = "Export meter"
        Assert.Equal("Grid Export", System("Export meter").EnergyObjectName)

        Dim copy As DesktopEnergyObject = item.createCopy(New Point(6, 8))
        Dim copied As EnergySystem = System("Copy of Export meter")
        Assert.Equal({"Grid Export", "1", "6", "8"}, {copied.EnergyObjectName, copied.Quantity.ToString(), copied.xPos.ToString(), copied.yPos.ToString()})
        Assert.True(copied.isCurrent())

        copy.delete()
        item.delete()
        Assert.DoesNotContain(cmData.enSystemsCurrent.Cast(Of EnergySystem), Function(s) s.EnergyObjectName = "Grid Export")
        Assert.Equal(5, desktop.Items.Count)
        Assert.NotNull(cmData.CurrentEnSys)
    End Sub

    <Fact>
    Public Sub EverySystemsPropertiesOpenWithItsQuantityAndNoMessage()
        Dim desktop As New DesktopScenario(cmData, systemDialog)
        Dim messages As New List(Of String)
        Using ClosingModals(messages)
            For Each item As DesktopEnergyObject In desktop.Items
                item.showProperties()
                Assert.True(systemDialog.Visible, item.Description)
                Assert.Equal(item.getEnergySystem().Quantity, CDbl(Find(Of C1.Win.C1Input.C1TextBox)(systemDialog, "tbQuantity").Value))
                Application.DoEvents()
            Next
        End Using
        Assert.Empty(messages)
    End Sub

    <Fact>
    Public Sub ABackgroundChangeOnTheRefreshedSiteViewFirstAsksForASavedProject()
        Dim asked As Integer = 0
        Dim desktop As New DesktopScenario(cmData, systemDialog)
        ' The console's handler: the user cancels the Save As of the read-only example.
        AddHandler desktop.SavedProjectRequired, Sub(ByRef cancel As Boolean)
                                                     asked += 1
                                                     cancel = True
                                                 End Sub

        ' Each refresh of the site view puts a new desktop of the current scenario in place.
        Using ClosingModals(New List(Of String))
            desktop.getCurrentDesktop().getCurrentDesktop().changeBackgroundImage()
        End Using

        Assert.Equal(1, asked)
        Assert.False(desktop.hasCustomBackgroundImage())
    End Sub

    <Fact>
    Public Sub ApplyToAllScenariosSetsTheQuantityEverywhereAndLaterANewSystemIsAddedAndANewPickBecomesTheDefault()
        cmData.SetCurrentScenario(cmData.scenarios("Baseline").SiteID)
        Dim house As DesktopEnergyObject = New DesktopScenario(cmData, systemDialog).Items.First(Function(i) i.getEnergySystem().EnergyObjectName = "Semi-detached house")
        house.showProperties()
        Find(Of CheckBox)(systemDialog, "ApplyToAllScenariosCheckBox").Checked = True
        Find(Of C1.Win.C1Input.C1TextBox)(systemDialog, "tbQuantity").Value = 3
        Find(Of Button)(systemDialog, "btnOK").PerformClick()

        Dim houses As EnergySystem() = cmData.enSystems.Cast(Of EnergySystem).Where(Function(s) s.EnergyObjectName = "Semi-detached house").ToArray()
        Assert.Equal(cmData.scenarios.Count, houses.Select(Function(s) s.SiteID).Distinct().Count())
        Assert.All(houses, Sub(s) Assert.Equal(3.0, s.Quantity))

        ' The site view's new system (frmEnSysNew): the same dialog opens on the type's default object, its box hidden.
        Dim count As Integer = cmData.enSystems.Count
        systemDialog.Initialise(cmData.getDefaultEnergyObject(EnergyObjectType.Boiler), cmData)
        systemDialog.Show()
        Find(Of Button)(systemDialog, "btnOK").PerformClick()
        Assert.Equal(count + 1, cmData.enSystems.Count)

        ' Shown again, the dialog edits the added boiler; another boiler is picked for it, which becomes the default.
        systemDialog.Show()
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick, Sub()
                                       For Each picker As SelectEnergyObjectDialog In Application.OpenForms.OfType(Of SelectEnergyObjectDialog).ToList()
                                           picker.NameOfProduct = "Electric heating, small, 15 kW"
                                           picker.DialogResult = DialogResult.OK
                                       Next
                                   End Sub
            timer.Start()
            Find(Of Button)(systemDialog, "SelectEnergySystemButton").PerformClick()
        End Using
        Find(Of Button)(systemDialog, "btnOK").PerformClick()
        Assert.Equal("Electric heating, small, 15 kW", cmData.getDefaultEnergyObject(EnergyObjectType.Boiler).EnergyObjectName)
    End Sub

    <Fact>
    Public Sub ArrangingWrapsTheEleventhBuildingUnderTheFirst()
        ' The database editor's "add to the current scenario", then its arrange.
        Dim siteID As Integer = cmData.CurrentScenario.SiteID
        For i As Integer = 1 To 11
            Dim add As New CommandAddToCurrentScenario(cmData, "Semi-detached house", 1)
            add.run()
        Next
        EnergyObjectArranger.arrange(cmData.getEnergySystems(siteID))
        Dim buildings As EnergySystem() = cmData(siteID).Cast(Of EnergySystem).Where(Function(s) s.EnergyObjectType = EnergyObjectType.Building).ToArray()
        Assert.Equal(12, buildings.Length)
        Assert.Equal({buildings(0).xPos, buildings(0).yPos + 2}, {buildings(10).xPos, buildings(10).yPos})
    End Sub
End Class
