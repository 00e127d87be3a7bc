' Builds a collapsible breakdown of one building's purchase, installation and annual maintenance
' costs in a C1FlexGrid. Refresh gets each cost from a BuildingCalculator, divides it by 1000,
' formats it and binds the rows as a flat table. GroupBy then inserts outer and inner tree nodes
' from the two grouping columns. AddSubtotals writes the sums into those node rows. Grouping must
' come before subtotalling, because the sums are written into rows that GroupBy inserts.
Imports System.Drawing
Imports C1.Win.C1FlexGrid

Public Class CostsGrid

    Private _flex As C1FlexGrid
    Private _building As CarbonMixerDataEngine.CmBuilding
    ''' <summary>
    ''' Index 0 and 1 hold the styles for level-0 and level-1 group rows. GroupBy clamps the level
    ''' to the last index when it picks one.
    ''' </summary>
    Private _nodeStyle(2) As CellStyle

    Public Sub New(ByRef flex As C1FlexGrid, ByRef building As CarbonMixerDataEngine.CmBuilding)
        _flex = flex
        _building = building

        If Not _flex Is Nothing Then
            ' The grid's built-in subtotal styles are fetched and altered, so level-0 group rows
            ' get bold text on light grey and level-1 rows get italic text on slate grey.
            _nodeStyle(0) = _flex.Styles(CellStyleEnum.Subtotal0)
            _nodeStyle(0).BackColor = Color.LightGray
            _nodeStyle(0).ForeColor = Color.Black
            _nodeStyle(0).Font = New Font(_flex.Font, FontStyle.Bold)

            _nodeStyle(1) = _flex.Styles(CellStyleEnum.Subtotal1)
            _nodeStyle(1).BackColor = Color.LightSlateGray
            _nodeStyle(1).ForeColor = Color.Black
            _nodeStyle(1).Font = New Font(_flex.Font, FontStyle.Italic)
        End If
    End Sub

    Public Sub Refresh()
        If Not _flex Is Nothing Then
            ' Without a building there is nothing to calculate, so the grid keeps whatever it
            ' showed before.
            If _building Is Nothing Then
                Exit Sub
            End If

            Dim calculator As New CarbonMixerDataEngine.BuildingCalculator
            Dim gridData As New GridData
            With gridData
                ' Each cost is divided by 1000 before formatting, so 12,345 becomes 12.3 and is
                ' shown in £k. GroupBy starts a node only when a grouping value changes, so rows
                ' of one category must be added next to each other.
                .Table.Columns(0).Caption = "Name"

                ' Capital costs
                .AddRow(_building.GetGlazingType.Name, _
                FormatCostStr(calculator.PurchaseCostGlazing(_building) / 1000), _
                "£k", -1, 1, "Purchase", "Glazing")
                .AddRow("Primary system", _
                FormatCostStr(calculator.PurchaseCostLightingPrimary(_building) / 1000), _
                "£k", -1, 2, "Purchase", "Lighting")
                .AddRow("Secondary system", _
                FormatCostStr(calculator.PurchaseCostLightingSecondary(_building) / 1000), _
                "£k", -1, 3, "Purchase", "Lighting")
                .AddRow("Roof", _
                FormatCostStr(calculator.PurchaseCostInsulationRoof(_building) / 1000), _
                "£k", -1, 4, "Purchase", "Insulation")
                .AddRow("Walls", _
                FormatCostStr(calculator.PurchaseCostInsulationWalls(_building) / 1000), _
                "£k", -1, 5, "Purchase", "Insulation")
                .AddRow("Floor", _
                FormatCostStr(calculator.PurchaseCostInsulationFloor(_building) / 1000), _
                "£k", -1, 6, "Purchase", "Insulation")

                ' Installation costs
                .AddRow("Roof", _
                FormatCostStr(calculator.InstallationCostInsulationRoof(_building) / 1000), _
                "£k", -1, 11, "Installation", "Insulation")
                .AddRow("Walls", _
                FormatCostStr(calculator.InstallationCostInsulationWalls(_building) / 1000), _
                "£k", -1, 12, "Installation", "Insulation")
                .AddRow("Floor", _
                FormatCostStr(calculator.InstallationCostInsulationFloor(_building) / 1000), _
                "£k", -1, 13, "Installation", "Insulation")
                .AddRow("Primary system", _
                FormatCostStr(calculator.InstallationCostLightingPrimary(_building) / 1000), _
                "£k", -1, 14, "Installation", "Lighting")
                .AddRow("Secondary system", _
                FormatCostStr(calculator.InstallationCostLightingSecondary(_building) / 1000), _
                "£k", -1, 15, "Installation", "Lighting")

                ' Annual maintenance costs
                .AddRow("Primary system", _
                FormatCostStr(calculator.AnnualCostLightingPrimary(_building) / 1000), _
                "£k", -1, 21, "Annual Maintenance", "Lighting")
                .AddRow("Secondary system", _
                FormatCostStr(calculator.AnnualCostLightingSecondary(_building) / 1000), _
                "£k", -1, 22, "Annual Maintenance", "Lighting")
            End With

            ' set datasource
            With _flex
                .DataSource = gridData.Table
                .Cols(4).Visible = False
                .Cols(5).Visible = False
                .Cols(6).Visible = False
                .Tree.Column = 0
                .Tree.Style = TreeStyleFlags.Lines Or TreeStyleFlags.Symbols Or TreeStyleFlags.ButtonBar Or TreeStyleFlags.Leaf
                .Tree.LineColor = Color.Black
                .Tree.Indent = 15
                ' Sizes columns 0 to 3 to their content, adding 5 pixels of extra space.
                .AutoSizeCols(0, 3, 5)
                .Tree.Show(2)
            End With

            ' The outer pass must run first. The inner pass resets at every level-0 node, so
            ' Insulation under Purchase and Insulation under Installation each get their own node.
            GroupBy(_flex, "Grouping1", 0)      'Capital costs, Annual Maintenance
            GroupBy(_flex, "Grouping2", 1)      'Glazing, Insulation, Lighting
            AddSubtotals(_flex, 0, "Value", "£k")
            AddSubtotals(_flex, 1, "Value", "£k")
        End If
    End Sub

    Private Sub AddSubtotals(ByRef _flex As C1.Win.C1FlexGrid.C1FlexGrid, _
        ByVal level As Integer, ByVal colName As String, ByVal units As String)

        Dim valueCol As Integer = _flex.Cols.IndexOf(colName)
        For rowIndex As Integer = _flex.Rows.Fixed To _flex.Rows.Count - 1
            If _flex.Rows(rowIndex).IsNode Then
                Dim node As Node = _flex.Rows(rowIndex).Node
                If node.Level = level Then
                    ' The node's range runs from its own row through all rows beneath it, up to
                    ' the next node of the same or higher level. ExcludeNodes skips the node rows
                    ' inside it, so level-1 subtotals aren't counted again in the level-0 total.
                    ' For example, Insulation rows of 1.2, 0.8 and 0.5 give 2.5.
                    Dim r As CellRange = node.GetCellRange()
                    Dim sum As Double = _flex.Aggregate( _
                        AggregateEnum.Sum, r.r1, valueCol, r.r2, valueCol, AggregateFlags.ExcludeNodes _
                        )
                    _flex(rowIndex, valueCol) = sum

                    ' Units go into the column right of the value only when such a column exists.
                    If valueCol < _flex.Cols.Count - 1 Then
                        _flex(rowIndex, valueCol + 1) = units
                    End If
                End If
            End If
        Next rowIndex
    End Sub

    Private Sub GroupBy(ByRef _flex As C1.Win.C1FlexGrid.C1FlexGrid, _
        ByVal columnName As String, _
        ByVal level As Integer)
        Dim current As Object = Nothing

        ' The bound is checked on every pass because InsertNode adds rows. A loop bound of
        ' Rows.Count - 1 would be computed only once and would miss the rows pushed down by the
        ' inserts.
        For r As Integer = _flex.Rows.Fixed To 9999
            If r > _flex.Rows.Count - 1 Then
                Exit For
            End If

            If Not _flex.Rows(r).IsNode Then
                Dim value As Object = _flex(r, columnName)
                Dim isNewGroup As Boolean = Not value.Equals(current)
                If isNewGroup Then
                    ' InsertNode places the node at r and pushes the data row to r+1. On the next
                    ' pass that row's value equals current, so it joins the new group. For
                    ' example, Purchase, Purchase, Installation gets one node above the first row
                    ' and another above the third.
                    Dim subtotalNode As Node = _flex.Rows.InsertNode(r, level)
                    _flex.Rows(r).Style = _nodeStyle(Math.Min(level, _nodeStyle.Length - 1))
                    subtotalNode.Collapsed = True
                    _flex(r, _flex.Cols.Fixed) = value
                    current = value
                End If
            ElseIf _flex.Rows(r).Node.Level < level Then
                ' Passing a node of a higher level clears current, so the inner grouping starts
                ' afresh inside each outer group.
                current = Nothing
            End If
        Next r
    End Sub

    Private Function FormatCostStr(ByVal costInThousandsOfPounds As Double) As String

        Dim numDecimalPlaces As Integer = 0
        ' Small costs keep more digits: 0.4567 gives 0.457, 45.67 gives 45.7 and 250.4 gives 250.
        ' A negative cost is below 1, so it gets three decimals.
        If costInThousandsOfPounds < 1 Then
            numDecimalPlaces = 3
        ElseIf costInThousandsOfPounds < 100 Then
            numDecimalPlaces = 1
        End If


        ' Math.Round without a MidpointRounding argument rounds exact halves to the nearest even
        ' digit, and ToString uses the current culture's decimal separator.
        Return Math.Round(costInThousandsOfPounds, numDecimalPlaces).ToString()

    End Function

End Class
