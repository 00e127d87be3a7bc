' Builds a tree-structured table of a building's capital, annual and installation costs, in
' thousands of pounds, and displays it in a C1FlexGrid. Refresh asks BuildingCalculator for each
' cost and fills a GridData table, which it binds to the grid. It then calls GroupBy twice, level
' 0 before level 1, to insert outline node rows, and calls AddSubtotals for each level to sum the
' data rows under every node. The constructor must already have prepared the node styles that
' GroupBy applies.
Imports C1.Win.C1FlexGrid
Imports CarbonMixerDataEngine

''' <summary>
''' Controls the construction and display of an Annual Energy Cost grid
''' </summary>

Public Class CostsGrid
 Private _flex As C1FlexGrid
    Private _building As CmBuilding
    ''' <summary>
    ''' Only slots 0 and 1 are filled by the constructor, and they style the level 0 and level 1
    ''' node rows.
    ''' </summary>
    Private _nodeStyle(2) As C1.Win.C1FlexGrid.CellStyle

    Public Sub New(ByRef flex As C1FlexGrid, ByRef building As CmBuilding)
        _flex = flex
        _building = building

        If Not _flex Is Nothing Then
            ' These are the grid's shared Subtotal styles, changed in place, so every row given
            ' them picks up these colours and fonts.
            _nodeStyle(0) = _flex.Styles(CellStyleEnum.Subtotal0)
            _nodeStyle(0).BackColor = System.Drawing.Color.LightGray
            _nodeStyle(0).ForeColor = System.Drawing.Color.Black
            _nodeStyle(0).Font = New Font(_flex.Font, FontStyle.Bold)
            _nodeStyle(1) = _flex.Styles(CellStyleEnum.Subtotal1)
            _nodeStyle(1).BackColor = System.Drawing.Color.LightSlateGray
            _nodeStyle(1).ForeColor = System.Drawing.Color.Black
            _nodeStyle(1).Font = New Font(_flex.Font, FontStyle.Italic)
        End If
    End Sub

    Public Sub Refresh()
        If Not _flex Is Nothing Then
            If _building Is Nothing Then
                Exit Sub
            End If

            Dim calc As New BuildingCalculator()

            Dim grid As GridData = New GridData()
            With grid
                .Table.Columns(0).Caption = "Name"
                ' Each calculator result is divided by 1000 to match the "£k" unit. Rows are added
                ' in runs sharing the same category strings, because GroupBy starts a new node
                ' only when a value differs from the previous data row.
                .AddRow(_building.GlazingType, FormatCostStr(calc.PurchaseCostGlazing(_building) / 1000), "£k", -1, 1, "Capital Cost", "Glazing")

                .AddRow("Primary system", FormatCostStr(calc.PurchaseCostLightingPrimary(_building) / 1000), "£k", -1, 2, "Capital Cost", "Lighting")
                .AddRow("Secondary system", FormatCostStr(calc.PurchaseCostLightingSecondary(_building) / 1000), "£k", -1, 3, "Capital Cost", "Lighting")

                .AddRow("Roof", FormatCostStr(calc.PurchaseCostInsulationRoof(_building) / 1000), "£k", -1, 4, "Capital Cost", "Insulation")
                .AddRow("Walls", FormatCostStr(calc.PurchaseCostInsulationWalls(_building) / 1000), "£k", -1, 5, "Capital Cost", "Insulation")
                .AddRow("Floor", FormatCostStr(calc.PurchaseCostInsulationFloor(_building) / 1000), "£k", -1, 6, "Capital Cost", "Insulation")

                ' Annual Costs
                .AddRow("Primary system", FormatCostStr(calc.AnnualCostLightingPrimary(_building) / 1000), "£k", -1, 11, "Annual Cost", "Lighting")
                .AddRow("Secondary system", FormatCostStr(calc.AnnualCostLightingSecondary(_building) / 1000), "£k", -1, 12, "Annual Cost", "Lighting")

                ' Insulation Installation costs
                .AddRow("Roof", FormatCostStr(calc.InstallationCostInsulationRoof(_building) / 1000), "£k", -1, 21, "Installation Cost", "Insulation")
                .AddRow("Walls", FormatCostStr(calc.InstallationCostInsulationWalls(_building) / 1000), "£k", -1, 22, "Installation Cost", "Insulation")
                .AddRow("Floor", FormatCostStr(calc.InstallationCostInsulationFloor(_building) / 1000), "£k", -1, 23, "Installation Cost", "Insulation")
                ' Lighting Installation costs
                .AddRow("Primary system", FormatCostStr(calc.InstallationCostLightingPrimary(_building) / 1000), "£k", -1, 24, "Installation Cost", "Lighting")
                .AddRow("Secondary system", FormatCostStr(calc.InstallationCostLightingSecondary(_building) / 1000), "£k", -1, 25, "Installation Cost", "Lighting")
            End With

            With _flex
                .DataSource = grid.Table
                ' Columns 4 to 6 are hidden but stay in the table, so GroupBy can still read its
                ' "Grouping" columns by name.
                .Cols(4).Visible = False
                .Cols(5).Visible = False
                .Cols(6).Visible = False
                .Tree.Column = 0
                .Tree.Style = CType(15, TreeStyleFlags)
                .Tree.LineColor = Color.Black
                .Tree.Indent = 15
                .AutoSizeCols(0, 3, 5)
                .Tree.Show(2)
            End With

            ' Do grouping
            GroupBy(_flex, "Grouping1", 0)
            GroupBy(_flex, "Grouping2", 1)
            ' ExcludeNodes makes each sum count data rows only, so the level 0 totals do not also
            ' add the level 1 subtotal rows.
            AddSubtotals(_flex, 0, "Value", "£k")
            AddSubtotals(_flex, 1, "Value", "£k")
        End If
    End Sub

    Private Sub AddSubtotals(ByRef _flex As C1FlexGrid, ByVal level As Integer, ByVal colName As String, ByVal units As String)
        ' For each node at the requested level, the Value cells in the node's range are summed and
        ' the total is written into the node row. The units string goes in the next column when
        ' one exists.
        Dim col As Integer = _flex.Cols.IndexOf(colName)

        Dim r As Integer
        For r = _flex.Rows.Fixed To _flex.Rows.Count - 1
            If (_flex.Rows(r).IsNode) Then
                Dim node As C1.Win.C1FlexGrid.Node = _flex.Rows(r).Node

                If (node.Level = level) Then
                    Dim rg As C1.Win.C1FlexGrid.CellRange = node.GetCellRange()
                    Dim ave As Double = _flex.Aggregate( _
                        AggregateEnum.Sum, rg.r1, col, rg.r2, col, AggregateFlags.ExcludeNodes)

                    _flex(r, col) = ave

                    ' add units to cell to the right
                    If col < _flex.Cols.Count - 1 Then
                        _flex(r, col + 1) = units
                    End If
                End If
            End If
        Next
    End Sub

    Private Sub GroupBy(ByRef _flex As C1FlexGrid, ByVal columnName As String, ByVal level As Integer)
        Dim _groupValue As Object = Nothing
        Dim r As Integer
        ' InsertNode adds rows while the loop runs, and a VB For bound is evaluated only once. A
        ' large fixed bound, together with the Count check below, lets the scan reach the rows
        ' that shift down.
        For r = _flex.Rows.Fixed To 9999
            If (r > _flex.Rows.Count - 1) Then
                Exit For
            End If
            If Not _flex.Rows(r).IsNode Then
                Dim v As Object = _flex(r, columnName)
                ' After a node is inserted at r, the data row moves to r+1. On the next pass it
                ' equals _groupValue, so no second node is made for it.
                If Not v.Equals(_groupValue) Then
                    Dim nd As C1.Win.C1FlexGrid.Node = _flex.Rows.InsertNode(r, level)
                    ' apply node style
                    _flex.Rows(r).Style = _nodeStyle(Math.Min(level, _nodeStyle.Length - 1))
                    ' quick hack to disable root node
                    nd.Collapsed = level > 0
                    ' add node caption
                    _flex(r, _flex.Cols.Fixed) = v
                    ' save new group value
                    _groupValue = v
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' The number of decimal places shrinks as the value grows. For example, 0.4567 becomes
    ''' "0.457", 45.67 becomes "45.7", and 456.7 becomes "457".
    ''' </summary>
    Private Function FormatCostStr(ByVal costInThousandsOfPounds As Double) As String
        ' Variable number of digits after decimal place.
        Dim digits As Integer = If(costInThousandsOfPounds < 1, 3, If(costInThousandsOfPounds < 100, 1, 0))
        ' Math.Round uses banker's rounding by default, so midpoints go to the even digit: 0.0625
        ' rounded to 3 places gives 0.062.
        Return Math.Round(costInThousandsOfPounds, digits).ToString()
    End Function

End Class
