''' <summary>
''' A RenderTable that fills itself one row at a time, with currentRow as the cursor that addHeaders
''' and addRow share and each advance by one. The constructor writes the headers to row 0, so data
''' rows start at row 1. addRow right-aligns values that parse as Double or end in "%", places
''' RenderObject values directly into cells, and writes any other value as text.
''' </summary>
Public Class ReportTable
    Inherits C1.C1Preview.RenderTable

    Private currentRow As Integer = 0

    Public Sub New(ByVal ParamArray headers As String())

        ' Display grid lines.
        With Me.Style.GridLines
            .Horz = C1.C1Preview.LineDef.Empty
            .Vert = New C1.C1Preview.LineDef(New C1.C1Preview.Unit("0.25cm"), Color.White)
            .Top = C1.C1Preview.LineDef.Default
            .Bottom = C1.C1Preview.LineDef.Default
        End With

        ' Format the first row: bold.
        Rows(0).Style.FontBold = True
        ColumnSizingMode = C1.C1Preview.TableSizingModeEnum.Default
        Height = C1.C1Preview.Unit.Auto
        RowSizingMode = C1.C1Preview.TableSizingModeEnum.Auto

        ' Even with no headers the cursor still moves on, leaving row 0 empty.
        addHeaders(headers)

    End Sub

    Public Sub addHeaders(ByVal ParamArray values As String())
        ' Add cells and content to first row.
        For i As Integer = 0 To values.Length - 1
            Cells(currentRow, i).Text = values(i)
        Next
        currentRow += 1
    End Sub

    ' Fill a table row with data
    Public Function addRow(ByVal ParamArray values As Object()) As Integer

        ' For example, addRow("Steel", "12%", Nothing) puts "Steel" in column 0, right-aligns
        ' "12%" in column 1, leaves column 2 blank, and returns the index of that row.
        For x As Integer = 0 To values.Length - 1

            ' skip nulls
            If values(x) Is Nothing Then
                Cells(currentRow, x).Text = ""
            Else

                Dim s As Double

                ' if number, right-justify
                If (Double.TryParse(values(x).ToString, s) OrElse (values(x).ToString.EndsWith("%"))) Then
                    Cells(currentRow, x).Text = values(x)
                    Cells(currentRow, x).Style.TextAlignHorz = C1.C1Preview.AlignHorzEnum.Right
                ElseIf TypeOf (values(x)) Is C1.C1Preview.RenderObject Then
                    Cells(currentRow, x).RenderObject = values(x)
                Else
                    Cells(currentRow, x).Text = values(x)
                End If
            End If
        Next
        'increment current row
        currentRow += 1
        ' return current row
        Return currentRow - 1

    End Function

End Class
