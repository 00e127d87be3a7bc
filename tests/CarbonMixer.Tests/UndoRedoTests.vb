''' <summary>
''' UndoRedo with the program's commands on a project's clsCmData, run, recorded and refreshed the way frmMain's
''' RunCommand and Undo/Redo buttons do.
''' </summary>
Public Class UndoRedoTests
    Private ReadOnly project As ProjectFile = ProjectFileTests.NewHouseProject()
    Private ReadOnly undoer As New UndoRedo

    Private Sub RunCommand(ByVal cmd As ICommand)
        cmd.run()
        undoer.AddToUndoStack(cmd)
        project.CmData.UpdateQueries()
    End Sub

    Private Function Undo() As String
        undoer.Undo()
        project.CmData.UpdateQueries()
        Return ProjectFileTests.Totals(project.CmData)
    End Function

    Private Function Redo() As String
        undoer.Redo()
        project.CmData.UpdateQueries()
        Return ProjectFileTests.Totals(project.CmData)
    End Function

    <Fact>
    Public Sub UndoAndRedoOfAScenarioAndASystemGiveBackEachStepsTotals()
        Dim cmData As clsCmData = project.CmData
        Dim alone As String = ProjectFileTests.Totals(cmData)
        RunCommand(New CommandAddNewScenario(cmData, "With PV", "", False, ""))
        Dim twoScenarios As String = ProjectFileTests.Totals(cmData)
        RunCommand(New CommandAddToCurrentScenario(cmData, ProjectFileTests.PV, 1))
        Dim withPV As String = ProjectFileTests.Totals(cmData)
        Assert.NotEqual(twoScenarios, withPV)

        Assert.Equal("Undo Add Energy System to Current Scenario", undoer.UndoTooltip())
        Assert.Equal(twoScenarios, Undo())
        Assert.Equal(alone, Undo())
        Assert.Equal(1, cmData.scenarios.Count)
        Assert.Equal(twoScenarios, Redo())
        Assert.Equal(withPV, Redo())
        Assert.Equal(2, undoer.UndoStackSize())
        Assert.Equal(0, undoer.RedoStackSize())
    End Sub

    <Fact>
    Public Sub ANinthCommandDropsTheFirst()
        Dim cmData As clsCmData = project.CmData
        Dim systems As Integer = cmData.enSystems.Count
        For i As Integer = 1 To 9
            RunCommand(New CommandAddToCurrentScenario(cmData, ProjectFileTests.PV, 1))
        Next
        Assert.Equal(8, undoer.UndoStackSize())
        For i As Integer = 1 To 9
            Undo()
        Next
        Assert.Equal(systems + 1, cmData.enSystems.Count)
    End Sub

    <Fact>
    Public Sub UndoingASnapshotRebuildsTheStateBeforeIt()
        ' frmMain puts the rebuilt or stored state back into its clsCmData (CarbonMixerDataInterface.PutCmData).
        Dim cmData As clsCmData = project.CmData
        undoer.SetInitialState(cmData.deepClone())
        RunCommand(New CommandAddToCurrentScenario(cmData, ProjectFileTests.PV, 1))
        Dim onePV As String = ProjectFileTests.Totals(cmData)
        cmData.CurrentEnSys.Quantity = 3
        Dim snapshot As New CommandDefault(cmData.deepClone())
        AddHandler snapshot.ConstructPreviousState, Sub() cmData.CopyInPlace(undoer.GeneratePreviousState())
        AddHandler snapshot.SwapCmDataIn, Sub(replacement) cmData.CopyInPlace(replacement)
        undoer.AddToUndoStack(snapshot)
        cmData.UpdateQueries()
        Dim threePV As String = ProjectFileTests.Totals(cmData)
        Assert.NotEqual(onePV, threePV)

        Assert.Equal(onePV, Undo())
        Assert.Equal(threePV, Redo())
    End Sub
End Class
