''' <summary>
''' A checkbox panel that picks which chart rows of an external sizer grid are shown and resizes
''' them so the visible charts share the grid's height. Each checkbox change counts the checked
''' boxes and refuses to clear the last one. It then spreads the summed row height across the
''' checked charts, with one chart optionally at half height. Finally it fixes, sets and releases
''' the row sizes and raises CheckChanged. The sizer field must be set before any box is toggled,
''' and checkbox i drives grid row i.
''' </summary>
Public Class chartSelector
    Public sizer As C1.Win.C1Sizer.C1Sizer
    ''' <summary>
    ''' 1-based index of the checkbox and row drawn at half height; 0 means none.
    ''' </summary>
    Public HalfHeightChart As Integer = 0
    Private cbNames As String() = New String(4) {"CheckBox1", "CheckBox2", "CheckBox3", "CheckBox4", "CheckBox5"}
    Public Sub New()


        ' This call is required by the Windows Form Designer.
        InitializeComponent()

        ' Add any initialization after the InitializeComponent() call.
        AddHandler CheckBox1.CheckedChanged, AddressOf CheckBox_CheckedChanged
        AddHandler CheckBox2.CheckedChanged, AddressOf CheckBox_CheckedChanged
        AddHandler CheckBox3.CheckedChanged, AddressOf CheckBox_CheckedChanged
        AddHandler CheckBox4.CheckedChanged, AddressOf CheckBox_CheckedChanged
        AddHandler CheckBox5.CheckedChanged, AddressOf CheckBox_CheckedChanged

    End Sub
    Private Sub CheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)
        Dim TotalHeightForCharts As Integer = 0
        Dim ChartHeight As Integer = 0
        Dim nCharts = GetNoChartsChecked()
        If (nCharts = 0) Then
            ' Re-checking the box just cleared keeps one chart visible; this fires the handler
            ' again, which then finds one chart and resizes normally.
            DirectCast(sender, CheckBox).Checked = True
            Exit Sub
        End If

        TotalHeightForCharts = GetTotalHeightForCharts()
        ChartHeight = GetChartHeight(TotalHeightForCharts, nCharts)

        LockChartsToStopAutosizing()
        SizeTheChartRows(ChartHeight)
        UnlockChartsToAllowAutosizing()
        RaiseEvent CheckChanged()

    End Sub
    Private Function GetNoChartsChecked() As Integer
        GetNoChartsChecked = 0
        For Each Item In Me.CheckboxSizer.Controls
            If TypeOf (Item) Is CheckBox Then
                Dim box = DirectCast(Item, CheckBox)
                If box.Checked Then
                    GetNoChartsChecked += 1
                End If
            End If
        Next
    End Function
    Private Function GetTotalHeightForCharts() As Integer
        ' Sums every row after row 0, including the last row that the sizing loops skip.
        For i = 1 To sizer.Grid.Rows.Count - 1
            GetTotalHeightForCharts += sizer.Grid.Rows(i).Size
        Next


    End Function
    Private Function GetChartHeight(ByVal TotalHeightForCharts As Integer, ByVal nCharts As Integer) As Integer
        If ((HalfHeightChart <> 0) AndAlso (DirectCast(Me.CheckboxSizer.Controls.Item(cbNames(HalfHeightChart - 1)), CheckBox).Checked)) Then
            ' The half chart counts as half a share; for example, a total of 500 with 3 charts
            ' gives 2*CInt(500/5) = 200, so the rows become 200, 200 and 100.
            GetChartHeight = 2 * CInt(TotalHeightForCharts / (2 * nCharts - 1))
        Else
            ' For example, a total of 500 with 2 charts gives 2*CInt(500/4) = 250 each.
            GetChartHeight = 2 * CInt(TotalHeightForCharts / (2 * nCharts))
        End If
    End Function

    Private Sub LockChartsToStopAutosizing()
        ' Rows 1 to Count-2 are the chart rows; they are fixed while their sizes are set one by
        ' one.
        For i = 1 To sizer.Grid.Rows.Count - 2
            DirectCast(sizer.Grid.Rows(i), C1.Win.C1Sizer.Band).IsFixedSize = True
        Next
    End Sub
    Private Sub SizeTheChartRows(ByVal chartHeight As Integer)
        For i = 1 To sizer.Grid.Rows.Count - 2
            ' Unchecked charts collapse to zero height.
            If DirectCast(Me.CheckboxSizer.Controls.Item(cbNames(i - 1)), CheckBox).Checked Then
                If (i = HalfHeightChart) Then
                    sizer.Grid.Rows(i).Size = CInt(chartHeight / 2)
                Else
                    sizer.Grid.Rows(i).Size = chartHeight
                End If
            Else
                sizer.Grid.Rows(i).Size = 0
            End If
        Next
    End Sub
    Private Sub UnlockChartsToAllowAutosizing()
        For i = 1 To sizer.Grid.Rows.Count - 2
            DirectCast(sizer.Grid.Rows(i), C1.Win.C1Sizer.Band).IsFixedSize = False
        Next
    End Sub
    Public Event CheckChanged()

End Class
