' Shows the energy systems of a site in an editable grid and writes grid edits back to the data
' engine. The grid is bound to a private copy of the "qrySiteEnergyObjects" query table, with Load
' turned into a percentage; after each cell edit every row is copied back into its EnergySystem
' object and the whole model is refreshed. Selection, deletion and priority swaps go through the
' shared clsCmData, and the copy is rebuilt by Synchronise whenever the site energy objects table
' changes. Load and Quantity cells are greyed out and locked together, using the same per-row
' checks.
Imports CarbonMixerDataEngine

Public Class ctrlEnergySytemsIOGrid
	''' <summary>
	''' Grid row index of the latest row/column change, also set when a row is selected by name.
	''' </summary>
	Dim iLastRow As Integer = -1
	Dim cmData As CarbonMixerDataEngine.clsCmData
	Dim frmEnSys As CarbonMixerControls.frmEnergySystemInput
	Public Event SetCurrentEnergyObject(ByVal siteObjName As String)
	Public Event CurrentEnergySystemDeleted()

	''' <summary>
	''' True from BeforeColEdit until AfterColEdit, so the Delete key removes text in a cell instead
	''' of deleting the whole energy system.
	''' </summary>
	Dim cellBeingEdited As Boolean

    Private _queryTable As DataTable
	Private WithEvents siteEnergyObjectsTable As dsCarbonMixerdb.tblSiteEnergyObjectsDataTable

	''' <summary>
	''' Guards AfterColEdit against running again while its own export and refresh are in progress.
	''' </summary>
	Dim updating As Boolean = False

    Public Sub Initialise(ByRef cmDataPassedIn As clsCmData, ByRef frmEnSysPassedIn As frmEnergySystemInput)
		Me.cmData = cmDataPassedIn
		Me.siteEnergyObjectsTable = cmDataPassedIn.dsCarbonMixer.tblSiteEnergyObjects
		Me.frmEnSys = frmEnSysPassedIn

		With Me.Grid
            ' The copy must exist before binding, as the grid shows it rather than the query table
            ' itself.
            RegenerateQueryTable()
			.SetDataBinding(_queryTable, "", True)
			.Splits(0).ColumnCaptionHeight = 34

			Dim dc As C1.Win.C1TrueDBGrid.C1DisplayColumn
			For Each dc In .Splits(0).DisplayColumns
				dc.DataColumn.NumberFormat = "#,##0.0"
			Next

			' Load holds whole percentages after RegenerateQueryTable scales it, so it gets no
			' decimal place.
			.Columns("Load").NumberFormat = "#0"

			.FetchRowStyles = True
			.DirectionAfterEnter = C1.Win.C1TrueDBGrid.DirectionAfterEnterEnum.MoveDown
		End With
	End Sub

	Private Sub Grid_AfterColEdit(ByVal sender As Object, ByVal e As System.EventArgs) Handles Grid.AfterColEdit
		cellBeingEdited = False
		' The flag is cleared again only after the export and refresh, including when they throw,
		' since errors are caught.
		If updating Then Exit Sub
		updating = True
		Try
			Me.exportData()
			Me.cmData.Refresh_All(True, True)
		Catch ex As Exception
			common.mCommon.DisplayError(ex, Nothing)
		End Try
		updating = False
	End Sub

    Private Sub exportData()
        Dim energySystemsTable = cmData.dsCarbonMixer.tblSiteEnergyObjects
        ' Every row is written back, not only the edited one, and each is found by its site energy
        ' object name.
        For Each row As DataRow In _queryTable.Rows
            Dim systemName As String = row.Field(Of String)("SiteEnergyObjectName")
            Dim energySystem As EnergySystem = cmData.dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystem(systemName)
            energySystem.Description = row.Field(Of String)("Description")
            energySystem.EnergyObjectName = row.Field(Of String)("EnergyObjectName")
            ' Field(Of Double) cannot read DBNull, so empty cells are set to 0 in the copy before
            ' they are read.
            FixNull(row, "Load", 0)
            ' Undoes the scaling in RegenerateQueryTable: a cell showing 75 is stored as 0.75.
            energySystem.Load = row.Field(Of Double)("Load") / 100
            FixNull(row, "Quantity", 0)
            energySystem.Quantity = row.Field(Of Double)("Quantity")
            FixNull(row, "xPos", 0)
            energySystem.xPos = row.Field(Of Double)("xpos")
            FixNull(row, "yPos", 0)
            energySystem.yPos = row.Field(Of Double)("ypos")

            energySystemsTable.AcceptChanges()
            cmData.QueryEngine.DependencyChecker.markAsUpdated("tblSiteEnergyObjects")
            cmData.UpdateQueries()
        Next
    End Sub

    Private Sub FixNull(ByVal row As DataRow, ByVal fieldName As String, ByVal defaultValue As Object)
        If row.IsNull(fieldName) Then
            row(fieldName) = defaultValue
        End If
    End Sub

	Private Sub C1TrueDBGridEnergyObjects_BeforeDelete(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.CancelEventArgs) Handles Grid.BeforeDelete
		Try
			' The grid's own row removal is cancelled so deletion goes through the data engine and
			' the grid is then rebuilt from the query.
			e.Cancel = True
			Me.DeleteCurrentEnergySystem()
		Catch ex As Exception
			common.mCommon.DisplayError(ex, Nothing)
		End Try
	End Sub

	Private Sub C1TrueDBGridEnergyObjects_RowColChange(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.RowColChangeEventArgs) Handles Grid.RowColChange
		Me.iLastRow = Me.Grid.Row
		If Me.Grid.RowCount = 0 Then Exit Sub
		Me.Grid.SelectedStyle.BackColor = Color.White
		Me.Grid.SelectedStyle.BackColor2 = Color.White

		With Me.Grid
			' RowBookmark maps the displayed row to its index in the bound table, which is needed
			' if the display order differs from the table order.
			Dim newCurrentRow As DataRow = CType(.DataSource, DataTable).Rows(.RowBookmark(.Row))
			Dim newCurrentEnSys As String = newCurrentRow("SiteEnergyObjectName").ToString
			' Raises the event only when the selection really changes, so selecting the current
			' system again does nothing.
			If Not Me.cmData.CurrentEnSys.SiteEnergyObjectName = newCurrentEnSys Then
				RaiseEvent SetCurrentEnergyObject(newCurrentEnSys)
			End If
		End With
	End Sub

    Public Sub SelectEnergyObject(ByVal siteObjName As String)
        Dim row As Integer
        With Me.Grid
            ' Linear search over displayed rows; if no name matches, the selection is left
            ' unchanged.
            For row = 0 To .RowCount - 1
                Dim r As DataRowView = CType(Me.Grid(row), DataRowView)
                If r("SiteEnergyObjectName").ToString.Equals(siteObjName) Then
                    Me.iLastRow = row
                    .Row = row
                    Exit Sub
                End If
            Next
        End With
    End Sub

	Private Sub grid_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Grid.KeyDown
		If e.KeyCode = Keys.Delete Then
			If cellBeingEdited Then Exit Sub
			Me.DeleteCurrentEnergySystem()
		End If
	End Sub

	Private Sub DeleteCurrentEnergySystem()
		' Listeners are told before the removal, while CurrentEnSys still refers to the system
		' being deleted.
		RaiseEvent CurrentEnergySystemDeleted()
		With Me.Grid
			Dim dvTable As DataTable = CType(.DataSource, DataTable)
			Dim ensysArray As CarbonMixerDataEngine.EnergySystemCollection = Me.cmData.dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(Me.cmData.CurrentScenario.SiteID)

			' With no rows there is no current system to remove, so nothing else happens.
			If dvTable.Rows.Count > 0 Then
				Me.cmData.RemoveEnergySystem(Me.cmData.CurrentEnSys)
				Me.cmData.UpdateQuery("qrySiteEnergyObjects")
				Me.Synchronise()
				Me.cmData.Refresh_All(True, True)
			End If
		End With
	End Sub

	Public Sub Synchronise()
        If Me.cmData Is Nothing Then Exit Sub
        Me.RegenerateQueryTable()

		With Me.Grid

            .SetDataBinding(_queryTable, "", True)
			' Restores the selection to the row the query marks as current, because rebinding
			' resets the grid position.
			.Row = Me.getCurrentRow

		End With
	End Sub

	Private Function getCurrentRow() As Integer
        Dim dt As DataTable = Me.cmData.dsQueries.Tables("qrySiteEnergyObjects")

        With dt
            Dim i As Integer
            ' Returns the first row flagged IsCurrent; if none is flagged the function ends
            ' without a Return and VB yields 0, selecting the first row.
            For i = 0 To .Rows.Count - 1
                If CBool(.Rows(i)("IsCurrent")) Then
                    Return i
                End If
            Next
        End With
    End Function

	Public Sub btnMoveUpPriority_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveUpPriority.Click
		Try
            Dim dvTable As DataTable = CType(Me.Grid.DataSource, DataTable)
            With Me.Grid
                ' The top row has nothing above it, so it cannot move up.
                If .Row > 0 Then
                    Dim rr1 As DataRow = dvTable.Rows(.RowBookmark(.Row))
                    Dim rr2 As DataRow = dvTable.Rows(.RowBookmark(.Row - 1))
                    ' Swaps priorities with the row displayed just above, e.g. selected row 3
                    ' trades with row 2; the refresh then reorders the grid.
                    Me.cmData.SwapEnergyObjectPriorities(rr1("SiteEnergyObjectName").ToString, rr2("SiteEnergyObjectName").ToString)
                    Me.cmData.Refresh_All(True, True)
                End If
            End With
        Catch ex As Exception
            common.mCommon.DisplayError(ex, Nothing)
        End Try
    End Sub

  	Public Sub btnMoveDownPriority_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnMoveDownPriority.Click
		Try
			Dim dvTable As DataTable = CType(Me.Grid.DataSource, DataTable)

			With Me.Grid
                ' The last row cannot move down; otherwise it trades priorities with the row
                ' displayed below it.
                If .Row < dvTable.Rows.Count - 1 Then
                    Dim rr1 As DataRow = dvTable.Rows(.RowBookmark(.Row))
                    Dim rr2 As DataRow = dvTable.Rows(.RowBookmark(.Row + 1))
                    Me.cmData.SwapEnergyObjectPriorities(rr1("SiteEnergyObjectName").ToString, rr2("SiteEnergyObjectName").ToString)
                    Me.cmData.Refresh_All(True, True)
                End If
            End With
        Catch ex As Exception
            common.mCommon.DisplayError(ex, Nothing)
        End Try
    End Sub

	Public Sub btnDeleteEnergySystem_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDeleteEnergySystem.Click
		Try
			Me.DeleteCurrentEnergySystem()
		Catch ex As Exception
			common.mCommon.DisplayError(ex, Nothing)
		End Try
	End Sub

	Public Sub btnEdit_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnEdit.Click
		Me.EditCurrentEnSys()
	End Sub

    Private Sub RegenerateQueryTable()
        ' Copy keeps grid edits away from the shared query table until exportData writes them
        ' through the EnergySystem objects.
        _queryTable = cmData.dsQueries.Tables("qrySiteEnergyObjects").Copy()
        For Each row As DataRow In _queryTable.Rows
            ' Load is stored as a fraction and shown as a percentage: 0.75 becomes 75.
            row("Load") = row.Field(Of Double)("Load") * 100
        Next
    End Sub

	Private Sub EditCurrentEnSys()
        frmEnSys.Initialise(Me.cmData.CurrentEnSys, Me.cmData)
        frmEnSys.Show()
    End Sub

	' Disable load for appropriate energy systems:
	Private Sub Grid_FetchCellStyle(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.FetchCellStyleEventArgs) Handles Grid.FetchCellStyle

		' Column 0 of the grid holds the object type name used to decide whether Load applies to
		' this row.
		If e.Column.Name = "Load (%)" Then
			Dim objectType As EnergyObjectType = EnergyObjectType.fromString(CStr(Me.Grid(e.Row, 0)))
			If Not frmEnergySystemInput.ShouldShowLoad(objectType) Then
				e.CellStyle.ForeColor = Color.Gray
			End If
		End If

		' Uses the same check as BeforeColEdit, so grey Quantity cells are exactly the ones that
		' cannot be edited.
		If e.Column.Name = "Quantity" Then
			If Not AllowQuantityEdit(e.Row) Then
				e.CellStyle.ForeColor = Color.Gray
			End If
		End If
	End Sub

	Private Sub Grid_BeforeColEdit(ByVal sender As Object, ByVal e As C1.Win.C1TrueDBGrid.BeforeColEditEventArgs) Handles Grid.BeforeColEdit
		cellBeingEdited = True
		' Prevent editing sites in the wrong column:

		If e.Column.Name = "Load (%)" Then
			Dim objectType As EnergyObjectType = EnergyObjectType.fromString(CStr(Me.Grid(Me.Grid.Row, 0)))
			If Not frmEnergySystemInput.ShouldShowLoad(objectType) Then
				e.Cancel = True
				Exit Sub
			End If
		End If

		If e.Column.Name = "Quantity" Then
			If Not AllowQuantityEdit(Me.Grid.Row) Then
				e.Cancel = True
				Exit Sub
			End If
		End If

		' This column is never typed into; a replacement is picked in a dialog listing only
		' objects of the current object's type.
		If e.Column.Name = "Energy System" Then
			' Prevent direct editing of the energy system column; show the select dialog to make this field editable:
			e.Cancel = True
			Using ESO As New SelectEnergyObjectDialog
				ESO.Initialise(Me.cmData)
				Dim eName As String = CStr(e.Column.DataColumn.Value)
				ESO.Filter(cmData.EnergyObjectManager.GetEnergyObjectByName(eName).EnergyObjectType)
				ESO.NameOfProduct = Me.Grid.Columns("Energy System").Text
				If ESO.ShowDialog() = Windows.Forms.DialogResult.OK Then
					Me.Grid.Columns("Energy System").Text = ESO.NameOfProduct
					' UpdateData pushes the new text into the bound row, and since the normal edit
					' was cancelled, AfterColEdit is called directly to export it.
					Me.Grid.UpdateData()
					Grid_AfterColEdit(Me, Nothing)
				End If
			End Using
		End If
	End Sub

	Private Function AllowQuantityEdit(ByVal rowIndex As Integer) As Boolean
        Dim table As DataTable = cmData.dsCarbonMixer.tblCarbonMixerProject
        Dim row As DataRow = table.Rows(0)
		' The project-wide AutoSize setting comes from the first project row, where 1 means
		' enabled.
		Dim autoSizeEnabled As Boolean = row.Field(Of Short)("AutoSize") = 1
        Dim objectType As EnergyObjectType = EnergyObjectType.fromString(CStr(Me.Grid(rowIndex, 0)))
        Dim autoSizedEnergyObject As Boolean = (objectType = EnergyObjectType.Boiler _
                                            Or objectType = EnergyObjectType.CHP _
                                            Or objectType = EnergyObjectType.HeatPump)
        ' Quantity is locked only when auto-size is on and the row is a Boiler, CHP or HeatPump;
        ' e.g. a CHP with AutoSize 0 stays editable.
        Return Not (autoSizeEnabled And autoSizedEnergyObject)

	End Function

	Private Sub siteEnergyObjectsTable_RowDeleted(ByVal sender As Object, ByVal e As System.Data.DataRowChangeEventArgs) Handles siteEnergyObjectsTable.RowDeleted
		' Both tables are marked changed so UpdateQueries rebuilds the queries built on them
		' before the grid copy is regenerated.
		Me.cmData.QueryEngine.DependencyChecker.markAsUpdated("tblSiteEnergyObjects")
		Me.cmData.QueryEngine.DependencyChecker.markAsUpdated("tblEnergyObjects")

		Me.cmData.UpdateQueries()
		Me.Synchronise()
	End Sub
End Class
