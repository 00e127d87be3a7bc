Imports CarbonMixerDataEngine

''' <summary>
''' Lets the user pick the fuel table, the incentives scheme and the build date. Each change is
''' written to every tblSite row and followed by a full recalculation.
''' </summary>
Public Class ctrlScenarioDetails
    Private cmData As clsCmData
    ''' <summary>
    ''' These hold the last accepted selection, which is put back when typed text matches no list
    ''' entry.
    ''' </summary>
    Private currentFuelTable As String = ""
    Private currentIncentivesTable As String = ""
    Private currentDate As Date = Today

    ''' <summary>
    ''' initialise form and declare public variables
    ''' </summary>
    ''' <param name="cmDataPassedIn"></param>
    ''' <remarks></remarks>
    Public Sub Initialise(ByRef cmDataPassedIn As clsCmData)
        Me.Cursor = Cursors.WaitCursor
        ' tblSite must hold at least one row, since Rows(0) is read here. The lists are filled
        ' before their text is synchronised because updateTables checks the text against the list.
        cmData = cmDataPassedIn

        'Load fuel table picklists
        LoadListBox(C1DropDownFuel, "FuelTable")

        'Synchronise current selection in combo with database entries
        currentFuelTable = SynchroniseTable(C1DropDownFuel, "FuelTable")

        'CDM incentives table
        LoadListBox(C1DropDownFeedInTariff, "IncentivesTable")

        'Synchronise current selection in combo with database entries
        currentIncentivesTable = SynchroniseTable(C1DropDownFeedInTariff, "IncentivesTable")

        ' Set build Date
        BuildDatePicker.Value = cmData.dsCarbonMixer.tblSite.Rows(0)("BuildDate")
        ' Only Rows(0) is read. The change handlers keep every row equal.
        currentDate = BuildDatePicker.Value

        Me.Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Loads data into combo boxes
    ''' </summary>
    ''' <param name="DropDown">Drop down control to be updated</param>
    ''' <param name="TableType">Which type of table (FuelTable or IncentivesTable)</param>
    ''' <remarks>This is copied from the Raw Data form to the same effect.</remarks>
    Private Sub LoadListBox(ByRef DropDown As C1.Win.C1Input.C1DropDownControl, ByVal TableType As String)
        ' The designer sets DropDownFormClassName to C1DropDownList, so this cast holds.
        Dim objDropDown As C1DropDownList = DropDown.DropDownForm
        Dim intItem As Integer

        'Clear drop-down lists
        For intItem = objDropDown.ListBox1.Items.Count - 1 To 0 Step -1
            objDropDown.ListBox1.Items.RemoveAt(intItem)
        Next

        'Load Fuel Drop Down Lists
        Dim dRow As DataRow
        If TableType = "FuelTable" Then
            ' Each item's text comes from the query column named after TableType.
            For Each dRow In cmData.dsQueries.Tables("qryFuelTablesList").Rows
                objDropDown.ListBox1.Items.Add(dRow(TableType))
            Next
        ElseIf TableType = "IncentivesTable" Then
            'Load incentives into drop-down lists
            objDropDown.ListBox1.Items.Add("UK Feed-in Tariffs 2010")
            ' Any other TableType leaves the list empty.
            objDropDown.ListBox1.Items.Add("None")
        End If
    End Sub

    ''' <summary>
    ''' Synchronise current selection in combo with database entries
    ''' </summary>
    ''' <param name="DropDown">Drop down control</param>
    ''' <param name="TableType">Type of table, i.e. fuels or incentives</param>
    ''' <remarks></remarks>
    Private Function SynchroniseTable(ByRef DropDown As C1.Win.C1Input.C1DropDownControl, ByVal TableType As String) As String
        If cmData Is Nothing Then Return ""

        With DropDown
            'Synchronise current selection in combo with database entries
            If (cmData.dsCarbonMixer.tblSite.Rows(0)(TableType) IsNot Nothing) Then
                ' An equal value is not reassigned.
                If .Text <> cmData.dsCarbonMixer.tblSite.Rows(0)(TableType).ToString Then
                    .Text = cmData.dsCarbonMixer.tblSite.Rows(0)(TableType).ToString
                End If
            Else
                .Text = ""
            End If
            SynchroniseTable = .Text
        End With
    End Function

    ''' <summary>
    ''' Update screen and data tables from drop-down combos
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub C1DropDownFeedInTariff_ValueChanged(sender As Object, e As System.EventArgs) Handles C1DropDownFeedInTariff.ValueChanged
        currentIncentivesTable = updateTables(C1DropDownFeedInTariff, "IncentivesTable", currentIncentivesTable)
    End Sub

    Private Sub C1DropDownFuel_ValueChanged(sender As Object, e As System.EventArgs) Handles C1DropDownFuel.ValueChanged
        currentFuelTable = updateTables(C1DropDownFuel, "FuelTable", currentFuelTable)
    End Sub

    ''' <summary>
    ''' Update screen and data tables from drop-down combos
    ''' </summary>
    ''' <param name="DropDown">Drop down control</param>
    ''' <param name="TableType">Type of table, i.e. fuels or incentives</param>
    ''' <param name="currentSelection">Current table selection to return</param>
    ''' <remarks>Returns current / updated table selection</remarks>
    Private Function updateTables(ByRef DropDown As C1.Win.C1Input.C1DropDownControl, ByVal TableType As String, ByVal currentSelection As String) As String
        Dim objDropDown As C1DropDownList = DropDown.DropDownForm
        Dim index As Integer = objDropDown.ListBox1.FindStringExact(DropDown.Text)

        ' Before Initialise this returns an empty string, so the tracked selection becomes empty.
        If cmData Is Nothing Then Return ""

        'If user has typed in some gibberish put back the last selection
        If index < 0 Then
            DropDown.Text = currentSelection
        Else
            objDropDown.ListBox1.SelectedIndex = index
        End If
        updateTables = DropDown.Text
        'Now set table accordingly
        Dim dRow As DataRow
        ' Every site row gets the same value.
        For Each dRow In cmData.dsCarbonMixer.Tables("tblSite").Rows
            dRow(TableType) = updateTables
        Next
        ' This also runs when the typed text was rejected, which rewrites the previous value and
        ' recalculates.
        cmData.Refresh_All(True, True)
    End Function

    ''' <summary>
    ''' action changes in build date
    ''' </summary>
    ''' <param name="sender"></param>
    ''' <param name="e"></param>
    ''' <remarks></remarks>
    Private Sub BuildDatePicker_ValueChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles BuildDatePicker.ValueChanged
        ' Changes raised before Initialise are ignored.
        If cmData Is Nothing Then Exit Sub
        Dim dRow As DataRow
        For Each dRow In cmData.dsCarbonMixer.Tables("tblSite").Rows
            dRow("BuildDate") = BuildDatePicker.Value
        Next
        cmData.Refresh_All(True, True)
    End Sub

End Class
