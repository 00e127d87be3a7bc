' Stand-in for ComponentOne C1Chart (C1.Win.C1Chart): the parts a chart holds (groups, series, data, axes, labels,
' alarm zones, legend, styles) and the enums the project's code uses. C1Chart.vb draws them.
Namespace C1.Win.C1Chart

    Public Enum AlarmZoneShapeEnum
        Rectangle
    End Enum

    Public Enum AlignImageEnum
        East
        Stretch
    End Enum

    Public Enum AttachMethodEnum
        Coordinate
        DataIndex
        DataIndexY
    End Enum

    Public Enum BorderStyleEnum
        None
        Empty
        Raised
        Solid
    End Enum

    Public Enum Chart2DTypeEnum
        Bar
        HiLoOpenClose
        Pie
    End Enum

    Public Enum ChartRegionEnum
        ChartArea
        Legend
    End Enum

    Public Enum CompassEnum
        East
        South
    End Enum

    Public Enum CoordinateFocusEnum
        YCoord
    End Enum

    Public Enum FormatEnum
        NumericGeneral
    End Enum

    Public Enum LabelCompassEnum
        Center
        East
        North
        NorthEast
        NorthWest
        West
    End Enum

    Public Enum LinePatternEnum
        Solid
    End Enum

    Public Enum SeriesDisplayEnum
        Show
        Hide
    End Enum

    Public Enum SymbolShapeEnum
        None
    End Enum

    Public Enum TickLabelsEnum
        NextToAxis
        None
    End Enum

    Public Enum TickMarksEnum
        None
    End Enum

    ''' <summary>A list that asks its chart to repaint whenever items come or go.</summary>
    Public MustInherit Class ChartList(Of T)
        Inherits ObjectModel.Collection(Of T)
        Friend Chart As Control

        Protected Overrides Sub InsertItem(ByVal index As Integer, ByVal item As T)
            MyBase.InsertItem(index, item)
            Chart?.Invalidate()
        End Sub

        Protected Overrides Sub RemoveItem(ByVal index As Integer)
            MyBase.RemoveItem(index)
            Chart?.Invalidate()
        End Sub

        Protected Overrides Sub ClearItems()
            MyBase.ClearItems()
            Chart?.Invalidate()
        End Sub
    End Class

    Public Class ChartGroups
        Private ReadOnly groups() As ChartGroup = {New ChartGroup, New ChartGroup}

        Default Public ReadOnly Property Item(ByVal index As Integer) As ChartGroup
            Get
                Return groups(index)
            End Get
        End Property
    End Class

    Public Class ChartGroup
        Public Property ChartType As Chart2DTypeEnum
        Public Property Stacked As Boolean
        Public Property ShowOutline As Boolean
        Public Property Use3D As Boolean
        Public ReadOnly Property Bar As New Bar
        Public ReadOnly Property Pie As New Pie
        Public ReadOnly Property HiLoData As New HiLoData
        Public ReadOnly Property ChartData As New ChartData
        ''' <summary>The pie slices as last painted on screen, for CoordToDataIndex.</summary>
        Friend ReadOnly Slices As New List(Of (Series As Integer, Point As Integer, Shape As Drawing2D.GraphicsPath))

        ''' <summary>Finds the slice under (x, y); distance is 0 when the point lies on it.</summary>
        Public Function CoordToDataIndex(ByVal x As Integer, ByVal y As Integer, ByVal focus As CoordinateFocusEnum,
                                         ByRef series As Integer, ByRef point As Integer, ByRef distance As Integer) As Boolean
            For Each s In Slices
                If s.Shape.IsVisible(x, y) Then
                    series = s.Series
                    point = s.Point
                    distance = 0
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

    Public Class Bar
        ''' <summary>Width of a category's bars, as a percentage of the category.</summary>
        Public Property ClusterWidth As Integer = 70
    End Class

    Public Class Pie
        Public Property OtherOffset As Integer
        ''' <summary>Angle in degrees where the first slice starts.</summary>
        Public Property Start As Integer
    End Class

    Public Class HiLoData
        Public Property FullWidth As Boolean
    End Class

    Public Class ChartData
        Public ReadOnly Property SeriesList As New ChartDataSeriesCollection
    End Class

    Public Class ChartDataSeriesCollection
        Inherits ChartList(Of ChartDataSeries)

        Public Function AddNewSeries() As ChartDataSeries
            AddNewSeries = New ChartDataSeries
            Add(AddNewSeries)
        End Function
    End Class

    Public Class ChartDataSeries
        Public Property Display As SeriesDisplayEnum
        Public Property Label As String = ""
        Public Property LegendEntry As Boolean = True
        Public ReadOnly Property LineStyle As New LineStyle
        Public ReadOnly Property SymbolStyle As New ChartSymbolStyle
        ''' <summary>Pixels a pie slice is pulled out from the centre.</summary>
        Public Property Offset As Integer
        Public Property TooltipText As String = ""
        Public Property TooltipTextLegend As String = ""
        Public ReadOnly Property X As New ChartDataArray
        Public ReadOnly Property Y As New ChartDataArray
        ''' <summary>Y1 (with Y) makes a high-low series: a line from Y to Y1 at each point.</summary>
        Public ReadOnly Property Y1 As New ChartDataArray
        Public ReadOnly Property Y2 As New ChartDataArray
        Public ReadOnly Property Y3 As New ChartDataArray
        ''' <summary>X and Y seen together as PointF values.</summary>
        Public ReadOnly Property PointData As ChartDataArray

        Friend Sub New()
            PointData = New ChartDataArray(X, Y)
        End Sub
    End Class

    ''' <summary>One data array of a series, or (for PointData) a view of the X and Y arrays as points.</summary>
    Public Class ChartDataArray
        Private values As Object() = {}
        Private ReadOnly xs, ys As ChartDataArray

        Friend Sub New(Optional ByVal x As ChartDataArray = Nothing, Optional ByVal y As ChartDataArray = Nothing)
            xs = x
            ys = y
        End Sub

        Public Sub CopyDataIn(ByVal data As Object)
            values = CType(data, Array).Cast(Of Object)().ToArray()
        End Sub

        Public Property Length As Integer
            Get
                Return If(ys Is Nothing, values.Length, ys.Length)
            End Get
            Set(ByVal value As Integer)
                If ys Is Nothing Then
                    ReDim Preserve values(value - 1)
                Else
                    xs.Length = value
                    ys.Length = value
                End If
            End Set
        End Property

        Default Public Property Item(ByVal index As Integer) As Object
            Get
                If ys Is Nothing Then Return values(index)
                Return New PointF(CSng(xs(index)), CSng(ys(index)))
            End Get
            Set(ByVal value As Object)
                If ys Is Nothing Then
                    values(index) = value
                Else
                    xs(index) = CType(value, PointF).X
                    ys(index) = CType(value, PointF).Y
                End If
            End Set
        End Property

        ''' <summary>The value at index as a number; 0 past the end or where it is not a number.</summary>
        Friend Function Num(ByVal index As Integer) As Double
            Return If(index < values.Length AndAlso IsNumeric(values(index)), CDbl(values(index)), 0.0)
        End Function
    End Class

    Public Class LineStyle
        Public Property Color As Color = Color.SteelBlue
        Public Property Pattern As LinePatternEnum
        Public Property Thickness As Integer = 1
    End Class

    Public Class ChartSymbolStyle
        Public Property Shape As SymbolShapeEnum
    End Class

    Public Class Area
        Public ReadOnly Property AxisX As Axis
        Public ReadOnly Property AxisY As Axis
        Public ReadOnly Property AxisY2 As Axis
        ''' <summary>True puts the categories down the side and the values across.</summary>
        Public Property Inverted As Boolean
        Public ReadOnly Property PlotArea As New PlotArea

        Friend Sub New(ByVal chart As C1Chart)
            AxisX = New Axis(chart)
            AxisY = New Axis(chart)
            AxisY2 = New Axis(chart)
            PlotArea.AlarmZones.Chart = chart
        End Sub
    End Class

    Public Class PlotArea
        Public ReadOnly Property AlarmZones As New AlarmZonesCollection
        Public ReadOnly Property View3D As New View3D
    End Class

    Public Class View3D
        Public Property Depth As Integer
        Public Property Elevation As Integer
    End Class

    ''' <summary>An axis. Min and Max follow the data (rounded out) until the code sets them.</summary>
    Public Class Axis
        Private ReadOnly chart As C1Chart
        Private _min, _max As Double

        Friend Sub New(ByVal owner As C1Chart)
            chart = owner
        End Sub

        Public Property AutoMin As Boolean = True
        Public Property AutoMax As Boolean = True
        Public Property AutoOrigin As Boolean = True
        Public Property AnnoFormat As FormatEnum

        Public Property Min As Double
            Get
                Return If(AutoMin, chart.DataRange().Lo, _min)
            End Get
            Set(ByVal value As Double)
                _min = value
                AutoMin = False
            End Set
        End Property

        Public Property Max As Double
            Get
                Return If(AutoMax, chart.DataRange().Hi, _max)
            End Get
            Set(ByVal value As Double)
                _max = value
                AutoMax = False
            End Set
        End Property

        ''' <summary>The axis title.</summary>
        Public Property Text As String = ""
        Public Property Font As Font = Control.DefaultFont
        Public Property ForeColor As Color = Color.Black
        Public Property Alignment As StringAlignment = StringAlignment.Center
        ''' <summary>Non-zero turns the category labels upright.</summary>
        Public Property AnnotationRotation As Integer
        Public Property Thickness As Integer = 1
        Public Property TickLabels As TickLabelsEnum
        Public Property TickMajor As TickMarksEnum
        Public Property TickMinor As TickMarksEnum
        Public Property Visible As Boolean = True
        Public ReadOnly Property GridMajor As New ChartGridStyle

        Friend ReadOnly Property ShowsLabels As Boolean
            Get
                Return Visible AndAlso TickLabels <> TickLabelsEnum.None
            End Get
        End Property
    End Class

    Public Class ChartGridStyle
        Public Property Visible As Boolean
        ''' <summary>Value between grid lines; empty means the annotation step.</summary>
        Public Property Spacing As Object
        Public Property Color As Color = Color.LightGray
        Public Property Thickness As Integer = 1
        Public Property Pattern As LinePatternEnum
    End Class

    Public Class AlarmZonesCollection
        Inherits ChartList(Of AlarmZone)

        Public Function AddNewZone() As AlarmZone
            AddNewZone = New AlarmZone
            Add(AddNewZone)
        End Function
    End Class

    ''' <summary>A shaded rectangle behind the data: Near..Far across the categories, Lower..Upper in values.</summary>
    Public Class AlarmZone
        Public Property Shape As AlarmZoneShapeEnum
        Public Property BackColor As Color = Color.LightYellow
        Public Property ForeColor As Color
        Public Property NearExtent As Double
        Public Property FarExtent As Double
        Public Property LowerExtent As Double
        Public Property UpperExtent As Double
        ''' <summary>Least thickness in pixels, so a flat zone still shows as a line.</summary>
        Public Property MinHeight As Integer
        Public Property Visible As Boolean = True
    End Class

    Public Class ChartLabels
        Public ReadOnly Property DefaultLabelStyle As New Style
        Public ReadOnly Property LabelsCollection As New LabelsCollection

        Friend Sub New()
            LabelsCollection.DefaultStyle = DefaultLabelStyle
        End Sub
    End Class

    Public Class LabelsCollection
        Inherits ChartList(Of Label)
        Friend DefaultStyle As Style

        ''' <summary>A new label takes a copy of the default label style.</summary>
        Public Function AddNewLabel() As Label
            AddNewLabel = New Label(DefaultStyle.Copy())
            Add(AddNewLabel)
        End Function

        ''' <summary>Walks a copy, so the code may remove labels while it loops.</summary>
        Public Shadows Function GetEnumerator() As IEnumerator(Of Label)
            Return Me.ToList().GetEnumerator()
        End Function
    End Class

    Public Class Label
        Public Property AttachMethod As AttachMethodEnum
        Public ReadOnly Property AttachMethodData As New AttachMethodData
        Public Property Compass As LabelCompassEnum
        Public Property Connected As Boolean
        Public Property Image As Image
        Public Property Name As String = ""
        ''' <summary>Pixels between the attach point and the label.</summary>
        Public Property Offset As Integer
        ''' <summary>Box size; empty means the size of the text.</summary>
        Public Property Size As Size
        Public ReadOnly Property Style As Style
        Public Property Text As String = ""
        Public Property TooltipText As String = ""
        Public Property Visible As Boolean = True

        Friend Sub New(ByVal labelStyle As Style)
            Style = labelStyle
        End Sub
    End Class

    ''' <summary>Where a label sits: a group/series/point and a value, or (Coordinate) pixels X, Y.</summary>
    Public Class AttachMethodData
        Public Property GroupIndex As Integer
        Public Property SeriesIndex As Integer
        Public Property PointIndex As Integer
        Public Property X As Double
        Public Property Y As Double
    End Class

    Public Class Style
        Public Property BackColor As Color = Color.Transparent
        Public Property ForeColor As Color = Color.Black
        Public Property Font As Font = Control.DefaultFont
        Public Property ImageAlignment As AlignImageEnum
        Public ReadOnly Property Border As New Border

        Friend Function Copy() As Style
            Copy = New Style With {.BackColor = BackColor, .ForeColor = ForeColor, .Font = Font, .ImageAlignment = ImageAlignment}
            Copy.Border.BorderStyle = Border.BorderStyle
        End Function
    End Class

    Public Class Border
        Public Property BorderStyle As BorderStyleEnum
    End Class

    Public Class Legend
        Public Property Compass As CompassEnum
        Public Property Visible As Boolean = True
        Public ReadOnly Property Style As New Style
        ''' <summary>Where the legend and its entries were last painted on screen.</summary>
        Friend Bounds As Rectangle
        Friend ReadOnly Entries As New List(Of (Box As Rectangle, Group As Integer, Series As Integer))

        Public ReadOnly Property Size As Size
            Get
                Return Bounds.Size
            End Get
        End Property

        Public Function SeriesFromCoord(ByVal x As Integer, ByVal y As Integer, ByRef group As Integer, ByRef series As Integer) As Boolean
            For Each e In Entries
                If e.Box.Contains(x, y) Then
                    group = e.Group
                    series = e.Series
                    Return True
                End If
            Next
            Return False
        End Function
    End Class

    Public Class Title
        Public Property Text As String = ""
        ''' <summary>Top-left corner in pixels; empty means centred at the top.</summary>
        Public Property Location As Point
    End Class

    Public Class ChartToolTip
        Public Property Enabled As Boolean
    End Class

End Namespace
