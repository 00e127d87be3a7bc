Imports C1.C1Preview
Imports CarbonMixerDataEngine
Imports CarbonMixerControls
Imports System.Collections.ObjectModel
Imports System.Drawing

'<summary>
'Represents a single component of a report. A report component always lives in a section.
'A component holds information about how to render its section onto a <see cref="Document"/>.
'Components may also have 0 or more subcomponents, each of which holds the detail of the report section.
'</summary>
Public MustInherit Class ReportComponent
    '<summary>
    'Does the user want to include this component in the report? Default to yes.
    '</summary>
    Private _included As Boolean = True

    'Data model that components need to represent - Current state of the data in the main application.
    Private _cmData As clsCmData

    'Backup copy of CmData, before any changes were made
    Private _originalCmData As clsCmData

    'Public metadata about the report parameters.
    Private _reportInput As ReportInput

    Private _styles As ReportStyles

    'Subcomponents.
    Private _subComponents As New Collection(Of ReportComponent)

    'The instance of the report that holds this subcomponent
    Private _report As Report

    'Chart generator (used for generating the images shown in the report)
    Private chartGenerator As New chtCarbonMixer

    '<summary>
    'Initialises this component by injecting the relevant dependencies needed to generate
    'the report appropriately.
    '</summary>
    Public Sub initialise(report As Report, _
                          cmData As clsCmData, _
                          originalCmData As clsCmData, _
                          reportInput As ReportInput,
                          styles As ReportStyles)
        ' Must be called before render. Until then CmData, Report, ReportInput and Styles are
        ' Nothing.
        _report = report
        _cmData = cmData
        _originalCmData = originalCmData
        _reportInput = reportInput
        _styles = styles
    End Sub

    '<summary>
    'Returns the subcomponents of this component.
    '</summary>
    Public Function getSubComponents() As IEnumerable(Of ReportComponent)
        ' Leaf components return an empty collection because the field starts initialised.
        Return _subComponents
    End Function


    '<summary>
    'Gets whether this template is included in the report.
    '</summary>
    Public Property Included As Boolean
        Get
            Return _included
        End Get
        Set(value As Boolean)
            _included = value
        End Set
    End Property

    '<summary>
    'Returns the label for this component
    '</summary>
    Public MustOverride Function getLabel() As String

    '<summary>
    'Returns a description for this component
    '</summary>
    Public MustOverride Function getDescription() As String

    '<summary>
    'Renders this component on the specified document.
    '</summary>
    Public Overridable Sub render(document As C1PrintDocument)

    End Sub


    '+++++++++++++++++++++++++++++++++++++++++++++++++++
    'Transition methods

    Public Overridable Function generateBodyContent() As RenderObject
        Return Nothing
    End Function

    Public Overridable Function generateHeaderContent() As RenderObject
        Return Nothing
    End Function

    Public Overridable Function generateFooterContent() As RenderObject
        Return Nothing
    End Function

    Public Overridable ReadOnly Property isCoverPage As Boolean
        Get
            Return False
        End Get
    End Property
    '++++++++++++++++++++++++++++++++++++++++++++++


    '<summary>
    'CmData, to save views needing to have their own.
    '</summary>
    Protected ReadOnly Property CmData As clsCmData
        Get
            Return _cmData
        End Get
    End Property

    Protected ReadOnly Property OriginalCmData As clsCmData
        Get
            Return _originalCmData
        End Get
    End Property

    Protected ReadOnly Property Report As Report
        Get
            Return _report
        End Get
    End Property

    Protected ReadOnly Property ReportInput As ReportInput
        Get
            Return _reportInput
        End Get
    End Property

    Protected ReadOnly Property Styles As ReportStyles
        Get
            Return _styles
        End Get
    End Property

    '<summary>
    'Sets the subcomponents (child sections) of this component.
    'This should only be invoked if components are composite.
    '</summary>
    Protected Sub setSubComponents(ByVal subComponents As Collection(Of ReportComponent))
        ' Replaces the whole list and keeps a reference to the passed collection.
        _subComponents = subComponents
    End Sub

    'Renders a specified chart in a standard fashion
    Protected Function renderGraph(ByVal chartType As Common.chartType.ChtType) As RenderObject
        ' Every renderGraph call re-initialises the same chtCarbonMixer for this component.
        chartGenerator.Initialise(CmData, chartType, False, 40, -40)
        chartGenerator.RefreshData(True)
        Return renderChart(chartGenerator)
    End Function

    'Renders a specified chart in a standard fashion
    Protected Function renderChart(ByVal chart As chtCarbonMixer) As RenderObject
        ' Standard framing for every chart image: 0.25cm padding and spacing with a default
        ' border.
        Dim chartFigure As New RenderImage(chart.GetImage())
        chartFigure.Style.Padding.All = New Unit("0.25cm")
        chartFigure.Style.Spacing.All = New Unit("0.25cm")
        chartFigure.Style.Borders.All = LineDef.Default
        Return chartFigure
    End Function

    ''' <summary>
    ''' Overload that charts a caller-supplied data set, such as OriginalCmData, instead of
    ''' CmData.
    ''' </summary>
    Protected Function renderGraph(ByVal cmData As clsCmData, ByVal chartType As Common.chartType.ChtType) As RenderObject
        chartGenerator.Initialise(cmData, chartType, False, 40, -40)
        chartGenerator.RefreshData(True)
        Return renderChart(chartGenerator)
    End Function

    '<summary>
    'Generates a table from a specfied cross-plot result set
    '</summary>
    Protected Function renderCrossPlotTable(sTable As String) As RenderTable
        'Collect the data
        Dim sTemp As String

        Dim i As Integer
        Dim j As Integer

        Dim table As New RenderTable
        table.Style.Font = New Font("Trebuchet MS", 7)
        table.Style.TextAlignHorz = AlignHorzEnum.Right
        table.Style.TextAlignVert = AlignVertEnum.Center
        table.Style.Padding.Left = New Unit("0.3cm")
        table.Style.Padding.Right = New Unit("0.3cm")
        table.Style.Padding.Bottom = New Unit("0.3cm")
        table.Cols(0).Style.TextAlignHorz = AlignHorzEnum.Left

        table.ColumnSizingMode = TableSizingModeEnum.Default

        ' Transposed output. Source column i becomes report row i, and source row j becomes
        ' report column j+1. Column 0 is copied as text; the other columns are treated as
        ' numbers.
        With CmData.dsQueries.Tables(sTable)
            For i = 0 To .Columns.Count - 1

                sTemp = .Columns(i).ColumnName
                ' Keeps the text after the first colon. "Heat: Boiler" gives " Boiler" with
                ' its leading space, and a name without ": " is kept whole.
                j = InStr(sTemp, ": ")
                sTemp = Right$(sTemp, Len(sTemp) - j)

                table.Cells(i, 0).Text = sTemp
                For j = 0 To .Rows.Count - 1
                    If i = 0 Then
                        table.Cells(i, j + 1).Text = .Rows(j).Item(i).ToString
                    Else
                        If .Rows(j).Item(i).Equals(DBNull.Value) Then
                            table.Cells(i, j + 1).Text = ""
                        Else
                            ' DBNull shows as blank. Other values get at most one decimal, so
                            ' 12.34 prints as "12.3".
                            table.Cells(i, j + 1).Text = Format(.Rows(j).Item(i), "#0.#")
                        End If
                    End If
                Next
            Next i
        End With

        'Sort out the style.
        table.Width = Unit.Auto
        ' Sizing is set after the cells are filled so that the columns fit their content.
        table.ColumnSizingMode = TableSizingModeEnum.Auto


        Styles.applyCleanGridlinesToTable(table)


        Return table
    End Function

    Protected Function createChart(chartType As Common.chartType.ChtType) As chtCarbonMixer
        Dim chart As New chtCarbonMixer
        chart.Initialise(CmData, chartType, False, 40, -40)
        chart.RefreshData(True)
        chart.ZoomToFit(False)
        Return chart
    End Function

    Protected Sub zoomAllChartsToFit(charts As IEnumerable(Of chtCarbonMixer))
        zoomChartsToFit(charts.ToArray)
    End Sub

    'Ensures that all passed charts are zoomed to the smallest common scale
    Protected Sub zoomChartsToFit(ParamArray charts() As chtCarbonMixer)
        'Get the min/max y values
        Dim mostNegative, mostPositive As Integer
        mostPositive = findMaxY(charts)
        mostNegative = findMinY(charts)
        'Set the Y limits on each chart to be the same extremes
        For Each chart As chtCarbonMixer In charts
            chart.setYMax(mostPositive)
            chart.setYMin(mostNegative)
        Next
    End Sub

    Private Function findMinY(ParamArray charts() As chtCarbonMixer) As Integer
        Dim mostNegative As Integer = 0
        Dim minY As Integer
        For Each chart As chtCarbonMixer In charts
            ' CInt rounds to the nearest integer, with halves going to even, so 79.6 becomes
            ' 80. With no charts, both finders return 0.
            minY = CInt(chart.getYMin)
            If minY < mostNegative Then
                mostNegative = minY
            End If
        Next
        Return mostNegative
    End Function

    Private Function findMaxY(ParamArray charts() As chtCarbonMixer) As Integer
        Dim mostPositive As Integer = 0
        Dim maxY As Integer
        For Each chart As chtCarbonMixer In charts
            maxY = CInt(chart.getYMax)
            If maxY > mostPositive Then
                mostPositive = maxY
            End If
        Next
        Return mostPositive
    End Function

End Class
