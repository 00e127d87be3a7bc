Imports System.IO

''' <summary>
''' The program's start as the application framework runs it: its Main with a project file as the argument.
''' </summary>
Public Class StartTests

    <Fact>
    Public Sub StartedWithAProjectFileTheProgramOpensItAndComputesItsScenarios()
        Dim example As String = Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx")
        Dim title As String = Nothing, scenarios As String() = Nothing, co2 As String = Nothing
        Dim ticks As Integer = 0
        ' The main window is read and closed once it shows; anything else still open after two minutes
        ' (a message box holding the start) is closed so that the test ends.
        Using timer As New Timer With {.Interval = 500}
            AddHandler timer.Tick,
                Sub()
                    ticks += 1
                    Dim main As frmMain = Application.OpenForms.OfType(Of frmMain)().FirstOrDefault(Function(f) f.Visible)
                    If main IsNot Nothing AndAlso title Is Nothing Then
                        title = main.Text
                        scenarios = main.cmData.scenarios.Cast(Of Scenario).Select(Function(s) s.SiteName).ToArray()
                        co2 = Rows(main.cmData, "qryCompCO2")
                        main.Close()
                    ElseIf ticks > 240 Then
                        Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Close())
                    End If
                End Sub
            timer.Start()
            GetType(frmMain).Assembly.EntryPoint.Invoke(Nothing, {New String() {example}})
        End Using

        Assert.Equal("Carbon Mixer - Example Project.cmpx", title)
        Assert.Equal({"Baseline", "With renewables"}, scenarios)
        Dim expected As clsCmData = New ProjectFile(example).CmData
        expected.UpdateQueries()
        Assert.Equal(Rows(expected, "qryCompCO2"), co2)
    End Sub

    <Fact>
    Public Sub StartedPlainTheTaskScreensContinueLeavesTheMainWindowUsable()
        Dim enabled As Boolean? = Nothing, title As String = Nothing
        Dim ticks As Integer = 0
        Using timer As New Timer With {.Interval = 500}
            AddHandler timer.Tick,
                Sub()
                    ticks += 1
                    Dim taskScreen As Form = Application.OpenForms.OfType(Of CarbonMixerControls.TaskScreenDialog)().FirstOrDefault(Function(f) f.Visible)
                    Dim main As frmMain = Application.OpenForms.OfType(Of frmMain)().FirstOrDefault(Function(f) f.Visible)
                    If taskScreen IsNot Nothing Then
                        taskScreen.Controls.Find("CarryOnButton", True).OfType(Of Button).Single().PerformClick()
                    ElseIf main IsNot Nothing AndAlso main.cmData IsNot Nothing AndAlso main.Cursor Is Cursors.Default Then
                        enabled = main.Enabled
                        title = main.Text
                        ' Mono ignores Close on a disabled window.
                        main.Enabled = True
                        main.Close()
                    ElseIf ticks > 240 Then
                        Application.OpenForms.Cast(Of Form).ToList().ForEach(Sub(f) f.Close())
                    End If
                End Sub
            timer.Start()
            GetType(frmMain).Assembly.EntryPoint.Invoke(Nothing, {New String() {}})
        End Using

        Assert.StartsWith("Carbon Mixer - ", title)
        Assert.True(enabled)
    End Sub

    Private Shared Function Rows(ByVal cmData As clsCmData, ByVal query As String) As String
        Return String.Join(vbLf, cmData.dsQueries.Tables(query).Rows.Cast(Of DataRow).Select(Function(r) String.Join(" | ", r.ItemArray)))
    End Function
End Class
