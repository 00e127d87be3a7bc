Imports System.IO

''' <summary>
''' The program's start as the application framework runs it: its Main with a project file as the argument.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartedWithAProjectFileTheProgramOpensItAndComputesItsScenarios()
        Dim example As String = Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx")
        Dim title As String = Nothing, scenarios As String() = Nothing, co2 As String = Nothing
        ' The main window is read and closed once it shows.
        Start({example},
              Sub()
                  Dim main As frmMain = MainWindow()
                  If main IsNot Nothing AndAlso title Is Nothing Then
                      title = main.Text
                      scenarios = main.cmData.scenarios.Cast(Of Scenario).Select(Function(s) s.SiteName).ToArray()
                      co2 = Rows(main.cmData, "qryCompCO2")
                      main.Close()
                  End If
              End Sub)

        Assert.Equal("Carbon Mixer - Example Project.cmpx", title)
        Assert.Equal({"Baseline", "With renewables"}, scenarios)
        Dim expected As clsCmData = New ProjectFile(example).CmData
        expected.UpdateQueries()
        Assert.Equal(Rows(expected, "qryCompCO2"), co2)
    End Sub

    <Fact>
    Public Sub StartedPlainTheTaskScreensContinueLeavesTheMainWindowUsable()
        Dim enabled As Boolean? = Nothing, title As String = Nothing
        Start({},
              Sub()
                  Dim taskScreen As Form = Application.OpenForms.OfType(Of CarbonMixerControls.TaskScreenDialog)().FirstOrDefault(Function(f) f.Visible)
                  Dim main As frmMain = MainWindow()
                  If taskScreen IsNot Nothing Then
                      taskScreen.Controls.Find("CarryOnButton", True).OfType(Of Button).Single().PerformClick()
                  ElseIf main IsNot Nothing AndAlso main.cmData IsNot Nothing AndAlso main.Cursor Is Cursors.Default Then
                      enabled = main.Enabled
                      title = main.Text
                      ' Mono ignores Close on a disabled window.
                      main.Enabled = True
                      main.Close()
                  End If
              End Sub)

        Assert.StartsWith("Carbon Mixer - ", title)
        Assert.True(enabled)
    End Sub

    <Fact>
    Public Sub RedoOfASystemAddedFromTheDatabaseComputesTheResultsWithItAgain()
        Dim added As String = Nothing, redone As String = Nothing
        Start({Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx")},
              Sub()
                  Dim main As frmMain = MainWindow()
                  Dim choice As Form = Application.OpenForms.OfType(Of CarbonMixerControls.frmAddToScenario)().FirstOrDefault()
                  If choice IsNot Nothing Then
                      ' Add to the current scenario.
                      choice.Controls.Find("RadioButton1", True).OfType(Of RadioButton).Single().Checked = True
                      choice.Controls.Find("btnOk", True).OfType(Of Button).Single().PerformClick()
                  ElseIf Application.OpenForms.Cast(Of Form).Any(Function(f) f.Modal) Then
                      ' The message that it was added.
                      Application.OpenForms.Cast(Of Form).Where(Function(f) f.Modal).ToList().ForEach(Sub(f) f.Close())
                  ElseIf main IsNot Nothing AndAlso added Is Nothing Then
                      added = ""
                      ' Outside the watch's own tick, so that the watch answers the dialogs on the way.
                      main.BeginInvoke(
                          Sub()
                              main.UIConsole.DatabaseEditorPanel.addToScenario(main.cmData.GetEnergyObject("Wind turbine, 3.5 m diameter, 10 m hub, rural"))
                              added = Rows(main.cmData, "qryCompCO2")
                              ' Every step undone, then the first one, the addition, redone.
                              Dim items = Strips(main).SelectMany(Function(t) t.Items.Cast(Of ToolStripItem))
                              Dim undo As ToolStripItem = items.First(Function(i) i.Text.StartsWith("Undo ("))
                              While undo.Enabled
                                  undo.PerformClick()
                              End While
                              items.First(Function(i) i.Text.StartsWith("Redo (")).PerformClick()
                              redone = Rows(main.cmData, "qryCompCO2")
                              main.bProjectDirty = False
                              main.Close()
                          End Sub)
                  End If
              End Sub)

        Assert.False(String.IsNullOrEmpty(added))
        Assert.Equal(added, redone)
    End Sub

    ''' <summary>
    ''' Runs the program's Main with these arguments; every half second, watch looks at the open windows. Anything
    ''' still open after two minutes (a message box holding the start) is closed so that the test ends.
    ''' </summary>
    Private Shared Sub Start(ByVal args As String(), ByVal watch As Action)
        Dim ticks As Integer = 0
        Using timer As New Timer With {.Interval = 500}
            AddHandler timer.Tick,
                Sub()
                    ticks += 1
                    If ticks > 240 Then Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Close()) Else watch()
                End Sub
            timer.Start()
            GetType(frmMain).Assembly.EntryPoint.Invoke(Nothing, {args})
        End Using
    End Sub

    Private Shared Function MainWindow() As frmMain
        Return Application.OpenForms.OfType(Of frmMain)().FirstOrDefault(Function(f) f.Visible)
    End Function

    Private Shared Function Strips(ByVal root As Control) As IEnumerable(Of ToolStrip)
        Return root.Controls.OfType(Of ToolStrip).Concat(root.Controls.Cast(Of Control).SelectMany(AddressOf Strips))
    End Function

    Friend Shared Function Rows(ByVal cmData As clsCmData, ByVal query As String) As String
        Return String.Join(vbLf, cmData.dsQueries.Tables(query).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" | ", r.ItemArray)))
    End Function
End Class
