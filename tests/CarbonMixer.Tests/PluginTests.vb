Imports CarbonMixer.Extensibility
Imports CarbonMixerControls

''' <summary>
''' The Code for Sustainable Homes plug-in run through its PluginAPI as frmMain's plug-in button runs it, on projects
''' built in the test from the template; and the database viewer that the developer tab opens.
''' </summary>
Public Class PluginTests
    Private Const House As String = "Semi-detached house"

    Private Shared Function Project(ByVal ParamArray systems As String()) As clsCmData
        Dim cmData As clsCmData = New ProjectFile(FileManager.NEW_PROJECT_FILE).CmData
        For Each name In systems
            Dim cmd As New CommandAddToCurrentScenario(cmData, name, 1)
            cmd.run()
        Next
        cmData.Refresh_All(False, False)
        Return cmData
    End Function

    ''' <summary>
    ''' Runs the plug-in, answering its checks dialog with OK (what a user does) after reading the checks it lists;
    ''' reads the five level lines of the result window, if it shows, and closes it.
    ''' </summary>
    Private Shared Function Execute(ByVal plugin As PluginAPI, ByVal cmData As clsCmData, ByRef checks As String(), Optional ByRef levels As String() = Nothing) As clsCmData
        Dim listed As String() = Nothing
        Using timer As New Timer With {.Interval = 200}
            AddHandler timer.Tick,
                Sub()
                    Dim dialog As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(f) f.Modal AndAlso f.AcceptButton IsNot Nothing)
                    If dialog Is Nothing Then Return
                    listed = dialog.Controls.OfType(Of ListBox).Single().Items.Cast(Of String).ToArray()
                    dialog.AcceptButton.PerformClick()
                End Sub
            timer.Start()
            Try
                Return plugin.execute(cmData)
            Finally
                checks = listed
                For Each form In Application.OpenForms.OfType(Of CshPlugin.frmResult).ToArray()
                    levels = Enumerable.Range(1, 5).Select(Function(n) form.Controls.Find("lblResult" & n, True).Single().Text).ToArray()
                    form.Close()
                Next
            End Try
        End Using
    End Function

    ''' <summary>
    ''' DER is the base scenario's CO2 per m2 of floor area, and the targets of levels 1-5 are fractions of the 2006
    ''' TER (the notional building's rate improved by the 2006 factor); the result window lists each level's target.
    ''' The program then puts the result back and rebuilds its console on it.
    ''' </summary>
    <Fact>
    Public Sub TheCodeLevelsFollowTheProjectsDerAndTerAndTheScenariosJoinTheProgram()
        Dim cmData As clsCmData = Project(House, "Boiler gas domestic, 78% efficient, 15kW", "Grid", "Grid Export")
        Dim baseline As String = cmData.CurrentScenario.SiteName
        Dim plugin As New CshPlugin.CshPlugin
        Dim checks As String() = Nothing, levels As String() = Nothing
        Dim result As clsCmData = Execute(plugin, cmData.deepClone(), checks, levels)

        Assert.Equal({"All checks passed."}, checks)
        Assert.Equal(PluginStatus.Success, plugin.status)
        Assert.Equal({baseline, "TER 2006", "TER Notional"}.OrderBy(Function(s) s), result.scenarios.Cast(Of Scenario).Select(Function(s) s.SiteName).OrderBy(Function(s) s))
        Dim co2 As DataTable = result.dsQueries.Tables("qryCompCO2")
        Dim tfa As Double = result.GetCmBuilding(House).TFA()
        Dim rate = Function(scenario As String) co2.Rows.Cast(Of DataRow).Sum(Function(r) If(IsDBNull(r(scenario)), 0, CDbl(r(scenario)))) / tfa
        Assert.Equal(rate(baseline), plugin.DER, 9)
        Dim ter2006 As Double = rate("TER Notional") * SAP2005.SapYear.Sap2006.ImprovementFactor()
        Dim fractions As Double() = {0.9, 0.82, 0.75, 0.56, 0.0}
        For level As Integer = 1 To 5
            Assert.Equal(ter2006 * fractions(level - 1), plugin(level), 9)
            Assert.EndsWith(String.Format("{0:0.00} kg CO2/m2/year)", plugin(level) * 1000), levels(level - 1))
        Next

        Dim console As New consoleScenariosAndEnergyObjects
        result.Refresh_All(True, False)
        console.Initialise(result, New frmScenarioInput, New frmEnergySystemInput With {.DatabaseEditorPanel = console.DatabaseEditorPanel})
    End Sub

    <Fact>
    Public Sub AProjectWithTwoBuildingsIsRefusedAndLeftAsItWas()
        Dim cmData As clsCmData = Project(House, House, "Grid")
        Dim plugin As PluginAPI = New CshPlugin.CshPlugin
        Dim checks As String() = Nothing
        Assert.Null(Execute(plugin, cmData, checks))
        Assert.Equal({"The final scenario must hold exactly one building."}, checks)
        Assert.Equal(PluginStatus.Failure, plugin.status)
        Assert.Equal("Unable to proceed", plugin.message)
        Assert.Equal(1, cmData.scenarios.Count)
    End Sub

    <Fact>
    Public Sub TheViewersObjectInfoShwItemOpensItsTable()
        Using viewer As New DbViewer.frmDbViewer With {.IsStandalone = False}
            viewer.Show()
            Dim menu As MenuStrip = viewer.Controls.OfType(Of MenuStrip).Single()
            Dim items = menu.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem))
            items.Single(Function(i) i.Text = "ObjectInfoSHW").PerformClick()
            Assert.Equal("DbViewer - CarbonMixerDatabase.cdbx - tblObjectInfoSHW", viewer.Text)
            Dim grid As DataGridView = viewer.Controls.OfType(Of DataGridView).Single()
            Assert.Equal("tblObjectInfoSHW", DirectCast(DirectCast(grid, C1.Win.C1FlexGrid.C1FlexGrid).DataSource, DataTable).TableName)
            Assert.Equal(3, grid.RowCount)
        End Using
    End Sub

    ''' <summary>
    ''' Close answered No drops the unsaved edit: a Save after it writes nothing, so the file keeps the edit saved
    ''' before and not the dropped one.
    ''' </summary>
    <Fact>
    Public Sub TheViewersCloseAnsweredNoDropsTheUnsavedEditAndALaterSaveWritesNothing()
        Dim database As String = IO.Path.Combine(IO.Path.GetTempPath(), "DbViewer-" & Guid.NewGuid().ToString("N") & ".cdbx")
        IO.File.Copy(IO.Path.Combine(FileManager.DATA_LIBRARY_PATH, "CarbonMixerDatabase.cdbx"), database)
        Using viewer As New DbViewer.frmDbViewer With {.IsStandalone = True, .FilePath = database}
            viewer.Show()
            Dim menu As MenuStrip = viewer.Controls.OfType(Of MenuStrip).Single()
            Dim items = menu.Items.Cast(Of ToolStripMenuItem).SelectMany(Function(m) m.DropDownItems.OfType(Of ToolStripMenuItem)).ToList()
            items.Single(Function(i) i.Text = "ObjectInfoSHW").PerformClick()
            Dim table As DataTable = DirectCast(DirectCast(viewer.Controls.OfType(Of DataGridView).Single(), C1.Win.C1FlexGrid.C1FlexGrid).DataSource, DataTable)

            table.Rows(0)("Location") = "First edit"
            items.Single(Function(i) i.Text = "&Save").PerformClick()
            table.Rows(1)("Location") = "Second edit"
            Using timer As New Timer With {.Interval = 200}
                AddHandler timer.Tick, Sub() Application.OpenForms.Cast(Of Form).SelectMany(Function(f) f.Controls.OfType(Of Button)) _
                                           .Where(Function(b) b.Text.Replace("&", "") = "No").ToList().ForEach(Sub(b) b.PerformClick())
                timer.Start()
                items.Single(Function(i) i.Text = "&Close").PerformClick()
            End Using
            items.Single(Function(i) i.Text = "&Save").PerformClick()
        End Using
        Dim saved As String = IO.File.ReadAllText(database)
        Assert.Contains("First edit", saved)
        Assert.DoesNotContain("Second edit", saved)
    End Sub
End Class
