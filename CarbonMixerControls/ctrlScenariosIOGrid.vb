''' <summary>
''' Shows the data engine's sorted site query table in a grid and lets the user edit, reorder,
''' delete and open scenarios from it. Initialise must run first, because it stores the data object
''' and the edit form that the other methods use. Edits and button actions write changes into the
''' data engine and call Refresh_All. They then reselect a row by SiteID or by name, since the
''' refresh can reorder the bound rows. A Boolean flag stops the after-edit handler from running
''' again while its own export and refresh are under way.
''' </summary>
Public Class ctrlScenariosIOGrid
    ''' <summary>
    ''' Shared data engine set by Initialise; only SynchroniseScenario checks it for Nothing before
    ''' use.
    ''' </summary>
    Dim cmData As CarbonMixerDataEngine.clsCmData
    Public frmScenario As frmScenarioInput

    Public Sub Initialise(ByRef cmDataPassedIn As CarbonMixerDataEngine.clsCmData, ByVal frmScenarioPassedIn As frmScenarioInput)
        cmData = cmDataPassedIn
        frmScenario = frmScenarioPassedIn

        With Me.C1TrueDBGridScenarios
            ' Binds to the same named table that GetQueryTable returns, so grid row positions can
            ' be matched against that table's rows.
            .SetDataBinding(cmData.dsQueries.Tables("qryTblSite_Sorted"), "", True)
            .Splits(0).ColumnCaptionHeight = 34
            .FetchRowStyles = True
            ' Pressing Enter moves down a row, so a column can be typed in row after row.
            .DirectionAfterEnter = C1.Win.C1TrueDBGrid.DirectionAfterEnterEnum.MoveDown
        End With

        ' Tooltips for buttons
        Dim toolTip1 As New ToolTip()

        ' Set up the delays for the ToolTip.
        toolTip1.AutoPopDelay = 5000
        ' Times are in milliseconds: a tip appears after 1 s, stays for 5 s, and reappears 0.5 s
        ' after the pointer moves to another control.
        toolTip1.InitialDelay = 1000
        toolTip1.ReshowDelay = 500
        ' Force the ToolTip text to be displayed whether or not the form is active.
        toolTip1.ShowAlways = True
        ' Set up the ToolTip text for the Object.
        toolTip1.SetToolTip(Me.btnEdit, "Edit the currently selected scenario")
        toolTip1.SetToolTip(Me.btnMoveUpPriority, "Move scenario up in order")
        toolTip1.SetToolTip(Me.btnMoveDownPriority, "Move scenario down in order")
        toolTip1.SetToolTip(Me.btnDeleteScenario, "Delete scenario")
    End Sub

    ''' <summary>
    ''' Finds the current scenario's row first, then rebinds and selects that row. If the scenario
    ''' is not in the table (index -1), the grid is left as it was.
    ''' </summary>
    Sub SynchroniseScenario()
        If Not cmData Is Nothing Then
            Dim rowIndex As Integer = CurrentScenarioRowIndex()
            If rowIndex >= 0 Then
                Me.C1TrueDBGridScenarios.SetDataBinding(GetQueryTable(), "", True)
                Me.C1TrueDBGridScenarios.Row = rowIndex
            End If
        End If
    End Sub

    ''' <summary>
    ''' Linear scan comparing each row's SiteID with the current scenario's; for SiteIDs 7, 3, 9 and
    ''' current 3 it returns 1, and with no match it returns -1.
    ''' </summary>
    Private Function CurrentScenarioRowIndex() As Integer
        Dim scenarioSiteID As Integer
        For rowIndex As Integer = 0 To GetQueryTable.Rows.Count - 1
            ' CInt throws if SiteID is DBNull or not numeric.
            scenarioSiteID = CInt(GetQueryTable.Rows(rowIndex).Item("SiteID"))
            If scenarioSiteID = cmData.CurrentScenario.SiteID Then Return rowIndex
        Next
        CurrentScenarioRowIndex = -1
    End Function

    ''' <summary>
    ''' Re-entry guard: any AfterColEdit raised while the export and refresh below are running
    ''' returns at once.
    ''' </summary>
    Dim updating As Boolean = False

    Private Sub C1TrueDBGridScenarios_AfterColEdit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.ColEventArgs) Handles C1TrueDBGridScenarios.AfterColEdit
        If updating Then Return

        updating = True
        Try
            exportData()
            cmData.Refresh_All(True, True)
        Catch ex As Exception
            Common.mCommon.DisplayError(ex, Nothing)
        End Try
        ' Reset after the Try block, so an exception shown by DisplayError does not leave later
        ' edits ignored.
        updating = False
    End Sub

    ''' <summary>
    ''' Two passes: validation, then copying grid values onto Scenario objects. A failed check shows
    ''' a message and returns from the whole method, so the copy pass is skipped.
    ''' </summary>
    Private Sub exportData()
        Dim qryTbl_tblSite As DataTable = GetQueryTable()
        Dim tblSite As CarbonMixerDataEngine.dsCarbonMixerdb.tblSiteDataTable = cmData.dsCarbonMixer.tblSite

        ' check that names are unique and site ids are consistent
        For Each rw As DataRow In qryTbl_tblSite.Rows
            For Each rwSite As DataRow In tblSite.Rows
                ' The empty-name check sits inside the inner loop, so it runs only when tblSite
                ' has rows.
                Dim t As String = rw.Field(Of String)("SiteName")
                If String.IsNullOrEmpty(t) Then
                    MessageBox.Show("Scenarios must have a name", "Invalid scenario name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                    Return
                End If

                If t = rwSite.Field(Of String)("SiteName") Then
                    ' SiteID is text in the query table but an Integer in tblSite. For example,
                    ' grid row "4" named Low against tblSite row 2 named Low gives 4 <> 2, which
                    ' is reported as a duplicate name.
                    Dim s As String = rw.Field(Of String)("SiteID")
                    Dim k = Integer.Parse(s)
                    If (k <> rwSite.Field(Of Integer)("SiteID")) Then
                        MessageBox.Show("Scenario name must be unique", "Invalid scenario name", MessageBoxButtons.OK, MessageBoxIcon.Error)
                        Return
                    End If
                End If
            Next
        Next

        ' grid row must have matching siteid in the datasource.
        ' if it doesnt then throw a wobbly (in the future this may have to change)
        For Each rw As DataRow In qryTbl_tblSite.Rows
            ' Integer.Parse and Boolean.Parse throw on text they cannot read; the after-edit
            ' handler catches and shows these.
            Dim id As Integer = Integer.Parse(rw.Field(Of String)("SiteID"))
            Dim scenario As CarbonMixerDataEngine.Scenario = CarbonMixerDataEngine.Scenario.fromDataRow(cmData.dsCarbonMixer.tblSite.FindBySiteID(id))
            scenario.BaselineName = rw.Field(Of String)("BaselineName")
            scenario.Baseline = Boolean.Parse(rw.Field(Of String)("Baseline"))
            scenario.SiteName = rw.Field(Of String)("SiteName")
            scenario.ScenarioDescription = rw.Field(Of String)("ScenarioDescription")
        Next
    End Sub

    Private Function GetQueryTable() As DataTable
        Return cmData.dsQueries.Tables("qryTblSite_Sorted")
    End Function

    Private Sub C1TrueDBGridScenarios_DoubleClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles C1TrueDBGridScenarios.DoubleClick
    End Sub

    ''' <summary>
    ''' Synchronise runs before Show, so the shared form loads the chosen scenario's values before
    ''' it is displayed.
    ''' </summary>
    Private Sub EditCurrentScenario()
        Dim activeScenario As CarbonMixerDataEngine.Scenario = GetCurrentGridScenario()
        With frmScenario
            .Text = "Edit Scenario"
            .isNewScenario = False
            .cmData = cmData
            .scenarioTemp = activeScenario
            .Synchronise()
            .Show()
        End With
    End Sub

    Private Function GetCurrentGridScenario() As CarbonMixerDataEngine.Scenario
        With Me.C1TrueDBGridScenarios
            Dim drv As DataRow
            ' RowBookmark turns the grid's display row into the bookmark used here as an index
            ' into the bound table.
            drv = CType(.DataSource, DataTable).Rows(.RowBookmark(.Row))
            Dim scenarioName As String

            scenarioName = drv.Item("SiteName").ToString
            ' Lookup is by name, so it depends on the scenario names being unique, which
            ' exportData checks.
            GetCurrentGridScenario = cmData.scenarios.Item(scenarioName)
        End With
    End Function

    Private Sub C1TrueDBGridScenarios_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles C1TrueDBGridScenarios.RowColChange
    End Sub

    ''' <summary>
    ''' The name is captured before the swap because Refresh_All can reorder the rows.
    ''' RestoreSelectedScenario then reselects it by name, even after an error.
    ''' </summary>
    Public Sub btnMoveUpPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveUpPriority.Click
        Dim selectedScenarioName As String = GetSelectedScenarioName()
        Try
            Dim dt As DataTable = CType(Me.C1TrueDBGridScenarios.DataSource, DataTable)
            With Me.C1TrueDBGridScenarios
                ' Row 0 has no row above it, so nothing is swapped.
                If .Row > 0 Then
                    Dim upperScenarioSiteId As Integer = CInt(dt.Rows(.RowBookmark(.Row))("SiteID"))
                    Dim lowerScenarioSiteId As Integer = CInt(dt.Rows(.RowBookmark(.Row - 1))("SiteID"))
                    cmData.SwapScenarioOrder(upperScenarioSiteId, lowerScenarioSiteId)
                    cmData.Refresh_All(True, True)
                End If
            End With
        Catch ex As Exception
            Common.mCommon.DisplayError(ex, Nothing)
        End Try
        RestoreSelectedScenario(selectedScenarioName)
    End Sub

    Public Sub btnMoveDownPriority_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnMoveDownPriority.Click
        Dim selectedScenarioName As String = GetSelectedScenarioName()
        Try
            Dim dt As DataTable = CType(Me.C1TrueDBGridScenarios.DataSource, DataTable)
            With Me.C1TrueDBGridScenarios
                ' For 5 rows, Row 4 fails 4 < 4, so the last row cannot move down.
                If .Row < dt.Rows.Count - 1 Then
                    Dim upperScenarioSiteId As Integer = CInt(dt.Rows(.RowBookmark(.Row))("SiteID"))
                    Dim lowerScenarioSiteId As Integer = CInt(dt.Rows(.RowBookmark(.Row + 1))("SiteID"))
                    cmData.SwapScenarioOrder(upperScenarioSiteId, lowerScenarioSiteId)
                    cmData.Refresh_All(True, True)
                End If
            End With
        Catch ex As Exception
            Common.mCommon.DisplayError(ex, Nothing)
        End Try
        RestoreSelectedScenario(selectedScenarioName)
    End Sub

    Public Sub btnDeleteScenario_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDeleteScenario.Click
        Try
            Dim row As Integer = Me.C1TrueDBGridScenarios.Row
            DeleteCurrentScenario()
            ' Deleting the last row leaves the index equal to the new count. For example, with 4
            ' rows, deleting Row 3 leaves 3 rows, so the selection steps back to Row 2.
            If row = GetQueryTable.Rows.Count Then
                row -= 1
            End If
            Me.C1TrueDBGridScenarios.Row = row
        Catch ex As Exception
            Common.mCommon.DisplayError(ex, Nothing)
        End Try
    End Sub

    ''' <summary>
    ''' Delete removes the current scenario straight away, with no confirmation and without the row
    ''' adjustment the delete button makes.
    ''' </summary>
    Private Sub grid_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.Delete Then
            Try
                DeleteCurrentScenario()
            Catch ex As Exception
                Common.mCommon.DisplayError(ex, Nothing)
            End Try
        End If
    End Sub

    Public Sub btnEdit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEdit.Click
        EditCurrentScenario()
    End Sub

    Private Sub DeleteCurrentScenario()
        Dim dt As DataTable = CType(Me.C1TrueDBGridScenarios.DataSource, DataTable)
        ' Refuses to remove the only scenario.
        If dt.Rows.Count = 1 Then
            MsgBox("A project must contain at least one scenario")
        Else
            Dim selectedScenarioName As String = GetSelectedScenarioName()
            Dim selectedScenario As CarbonMixerDataEngine.Scenario = cmData.scenarios.Item(selectedScenarioName)
            cmData.RemoveScenario(selectedScenario.SiteID)
            cmData.Refresh_All(True, True)
            ' Rebinds the grid to the refreshed table and reselects the data engine's current
            ' scenario.
            SynchroniseScenario()
        End If
    End Sub

    Private Function GetSelectedScenarioName() As String
        Dim drv As DataRow
        With Me.C1TrueDBGridScenarios
            drv = CType(.DataSource, DataTable).Rows(.RowBookmark(.Row))
            Return drv.Item("SiteName").ToString()
        End With
    End Function

    ''' <summary>
    ''' Scans every row, so if two rows share the name the later one is selected; with no match the
    ''' selection is left unchanged.
    ''' </summary>
    Private Sub RestoreSelectedScenario(ByVal scenarioName As String)
        Dim dt As DataTable = GetQueryTable()

        For Each row As DataRow In dt.Rows
            If row.Field(Of String)("SiteName") = scenarioName Then
                Me.C1TrueDBGridScenarios.Row = dt.Rows.IndexOf(row)
            End If
        Next
    End Sub
End Class
