Public Class clsChartData

    ' Switched from RowAsDataSeries to ColAsDataSeries
    Private _Name As String

    Public cmData As clsCmData    ' Data Parent; Used for Reference to subset of Data... not copy or selection
    Public chtType As Common.chartType.ChtType
    Public Titles() As String = {}
    Public TitlesWrapped() As String = {}
    Public ChartDataType As DataType
    Public isSymmetric As Boolean = False
    Public isBalanced As Boolean = False
    Public isAllZero As Boolean = True   'Minimum Flag for Chart Display if needed
    Public tblData As DataTable
    Public units As String
    Public addTotalColumn As Boolean = False
    Public showBaselines As Boolean = False 'Whether to show the BaselineEnergyObject as a separate series or column data (not for use with Annual)
    Public yMax As Double
    Public yMin As Double
    Private CharacteristicObjectName As String = ""  'Set by setObjectName(ObjName). Pass to DataSeries to set object name to get shadow series for.  Then pass to ChartDataSeries to determine which shadow series to use (since the object the User has selected might not have any shadow series of its own
    Private CharacteristicObjectDescription As String = ""

    'Run Characteristic Chart Data Extensions
    Public data As New clsDataSeriesCollection

    Public Property Name() As String
        Get
            Return _Name
        End Get
        Set(ByVal value As String)
            _Name = value
        End Set
    End Property

    Sub New(ByVal MyName As String, ByRef DataParent As clsCmData, ByVal Type As DataType, ByVal chartType As Common.chartType.ChtType, ByRef DataTableName As String, ByVal sUnits As String, Optional ByVal bAddTotalColumn As Boolean = False, Optional ByVal bShowBaseline As Boolean = False)
        Name = MyName
        cmData = DataParent                  ' References Data for the Parent clsCmData for the ChartData
        ' Comparison, annual and monthly titles do not read tblData. The other data types need a
        ' table name here.
        If DataTableName <> "" Then
            ' The table is looked up only after UpdateQuery has run for it.
            cmData.UpdateQuery(DataTableName)
            tblData = cmData.dsQueries.Tables(DataTableName) ' Points the tblData variable in clsChartData to the wkgDataSet Table
        End If
        units = sUnits               'Set Property of ChartData Class to Units sent (Common.Units)
        chtType = chartType
        addTotalColumn = bAddTotalColumn
        showBaselines = bShowBaseline
        ChartDataType = Type
        Select Case ChartDataType

            Case DataType.comparison
                ReadComparisonTitles()
            Case DataType.scenarioBreakdown
                ReadTitles()
            Case DataType.annual, DataType.DtMonthlySummary, DataType.energyDeliveredCO2
                ReadAnnualTitles()
            Case DataType.monthly, DataType.DtMonthlyDetailed, DataType.Table
                ReadMonthlyTitles()
            Case DataType.stacked, DataType.DtAnnualBreakdown, DataType.DtAnnualBreakdownTransposed
                ReadTitles()
            ' singleBar leaves Titles and TitlesWrapped as empty arrays.
            Case DataType.singleBar, DataType.dvTotal

            Case Else
                ReadTitles()
        End Select

    End Sub

    Sub New()
    End Sub

    Private Sub ReadComparisonTitles()   'Only called from New() No Direct Access
        Dim iFinish As Integer = cmData.dsCarbonMixer.tblSite.Rows.Count
        Dim iOffset As Integer = 0
        Dim sTemp As String

        If addTotalColumn = True Then
            iFinish = iFinish + 1
            iOffset = 1
        End If

        ' Titles are sized from tblSite but filled from qryTblSite_Sorted, so the sorted query
        ' must not have more rows than tblSite. Example: 3 sites with a total column gives 4
        ' titles, "Total" at 0 and the sites at 1 to 3.
        ReDim Titles(0 To iFinish - 1)
        ReDim TitlesWrapped(0 To iFinish - 1)

        If addTotalColumn = True Then
            Titles(0) = "Total"
            TitlesWrapped(0) = "Total"
        End If

        For i As Integer = 0 To cmData.dsQueries.Tables("qryTblSite_Sorted").Rows.Count - 1
            sTemp = Trim(cmData.dsQueries.Tables("qryTblSite_Sorted").Rows(i).Item("SiteName").ToString)
            Titles(i + iOffset) = sTemp
            TitlesWrapped(i + iOffset) = Common.mCommon.wrapString(sTemp, 1, 15)
        Next
    End Sub

    Private Sub ReadTitles()   'Only called from New() No Direct Access
        Dim iFinish As Integer = tblData.Columns.Count - 1
        Dim iOffset As Integer = 0
        Dim sTemp As String

        If addTotalColumn = True Then
            iFinish = iFinish + 1
            iOffset = 1
        End If

        ' Column 0 is the row label and gets no title. Example: 5 columns with a total column
        ' gives 5 titles, "Total" then columns 1 to 4; without it, 4 titles with column i at index
        ' i-1.
        ReDim Titles(0 To iFinish - 1)
        ReDim TitlesWrapped(0 To iFinish - 1)

        If addTotalColumn = True Then
            Titles(0) = "Total"
            TitlesWrapped(0) = "Total"
        End If

        For i As Integer = 1 To tblData.Columns.Count - 1
            sTemp = Common.mCommon.RemovePrefix(tblData.Columns(i).ColumnName, ": ")
            Titles(i + iOffset - 1) = sTemp
            TitlesWrapped(i + iOffset - 1) = Common.mCommon.wrapString(sTemp, 1, 12)
        Next
    End Sub

    Private Sub ReadMonthlyTitles()
        Dim Months() As String = Common.MonthNames.getShortNames
        ' Titles and TitlesWrapped refer to the same array, so a change to one shows in the other.
        Titles = Months
        TitlesWrapped = Months
    End Sub

    Private Sub ReadAnnualTitles()
        Dim Annual() As String = {"Annual"}
        ' Same shared array as in the monthly case: one Annual title for both.
        Titles = Annual
        TitlesWrapped = Annual
    End Sub


    ''' <summary>
    ''' The Total series takes its length and Shadow flag from the first series in the collection.
    ''' If it already exists, values are added to what it holds.
    ''' </summary>
    Public Sub AddTotalSeries()
        'check to make sure that there are rows in collection
        If data.Count < 1 Then Exit Sub
        'Check to see if "Total" series already exists
        If data("Total") Is Nothing Then
            'Create collection of data series where "t" is total; copy first series
            With data.Item(0)
                'Required to add series at end of collection - Must pass whole series to get the length of series correct
                data.add(New clsDataSeries(Me, "Total", .nValues, .Shadow, "Total", True, False))
            End With
        End If

        'create reference object to individual series and initialize its array
        With data.Item("Total")
            ' Total is always flagged as not all zero, whatever it sums to.
            .isAllZero = False  'By definition, set the isAllZero to false
            'loop through all of the series in the collection
            For Each rowSeries As clsDataSeries In data
                'check to see if this is the total series and if so then exit
                If rowSeries.Name = "Total" Then
                Else
                    'Loop through each data element in a individual series and perform operation on it
                    For i As Integer = 0 To rowSeries.yValues.GetUpperBound(0)
                        ' Every series other than Total is summed, including the NEGATIVE- shadow
                        ' series.
                        .yValues(i) += rowSeries.yValues(i)
                    Next
                End If
            Next

        End With

    End Sub

    Public Sub ReadDataFromChartset(ByRef sourceChartset As clsChartData)
        'Used for DataType = Comparison

        'Adding a ChartDataSeries to the ChartDataSeriesCollection
        data.add(New clsDataSeries(Me, Common.chartType.ToString(chtType), 1, False, "", True, True))   'Optimize : For one series, the nValue should be 1

        'Reading the data into the Series
        data(Common.chartType.ToString(chtType)).ReadDataFromChartset(sourceChartset)

    End Sub
    Public Sub ReadYearStackedData(ByVal sColFrom As String, ByVal sColTo As String)
        'Read Year Stacked Data.

        Dim scale As Double = 1.0
        Dim chtPosSeries() As String = {"ElecAppl", "HotWater", "Heating", "Cooling"}
        Dim chtNegSeries() As String = {"NEGATIVE-ElecAppl", "NEGATIVE-HotWater", "NEGATIVE-Heating", "NEGATIVE-Cooling"}
        Dim chtPosSCAddSeries() As String = {"Internal", "Solar", "Heating", "Cooling", "Ventilation", "Infiltration", "Conduction"}
        Dim chtNegSCAddSeries() As String = {"NEGATIVE-Internal", "NEGATIVE-Solar", "NEGATIVE-Heating", "NEGATIVE-Cooling", "NEGATIVE-Ventilation", "NEGATIVE-Infiltration", "NEGATIVE-Conduction"}
        ' Max Electrical and Max Thermal have no NEGATIVE- pair. They are created here so the
        ' CharacteristicsDemandDriven row loop can fill them by name.
        Dim chtPosPSAddSeries() As String = {"ElecAppl", "HotWater", "Heating", "Cooling", "Max Electrical", "Max Thermal"}
        Dim chtNegPSAddSeries() As String = {"NEGATIVE-ElecAppl", "NEGATIVE-HotWater", "NEGATIVE-Heating", "NEGATIVE-Cooling"}

        Dim chtPosSeries2() As String
        Dim chtNegSeries2() As String

        Select Case chtType
            Case Common.chartType.ChtType.CharacteristicsMonthly
                chtPosSeries2 = chtPosSCAddSeries
                chtNegSeries2 = chtNegSCAddSeries
            Case Common.chartType.ChtType.CharacteristicsDemandDriven
                chtPosSeries2 = chtPosPSAddSeries
                chtNegSeries2 = chtNegPSAddSeries
            Case Else
                chtPosSeries2 = chtPosSeries
                chtNegSeries2 = chtNegSeries
        End Select
        '*** Find out how many values to be record per series
        Dim iMaxValues As Integer
        ' Inclusive count of columns from sColFrom to sColTo. Example: ordinals 3 and 14 give 12
        ' values. A missing column name throws inside the Try, and every series is then built with
        ' 0 values.
        Try
            'For EnergyPlus data, sColFrom will be -1 year + 1, Sim data ignores this input.
            iMaxValues = tblData.Columns(sColTo).Ordinal - tblData.Columns(sColFrom).Ordinal + 1
        Catch ex As Exception
            iMaxValues = 0
        End Try

        '*** Loop 1: Create ChartDataSeries
        For Each tmpStr As String In chtPosSeries2
            data.add(New clsDataSeries(Me, tmpStr, iMaxValues, False, "", True, True))
        Next

        For Each tmpStr As String In chtNegSeries2
            data.add(New clsDataSeries(Me, tmpStr, iMaxValues, True, "", True, True)) 'shadow
        Next

        If chtType = Common.chartType.ChtType.CharacteristicsDemandDriven Then
            ' Cooling always exists for this chart type because it is in the list created above.
            data("Cooling").Label = "Heat for cooling"
        End If

        '*** Loop 2: Populate ChartDataSeries With Data
        For row As Integer = 0 To tblData.Rows.Count - 1
            Dim currTblRow As DataRow = tblData.Rows(row)
            Dim seriesName As String
            Dim nameNeg As String
            If chtType = Common.chartType.ChtType.CharacteristicsMonthly Or chtType = Common.chartType.ChtType.CharacteristicsDemandDriven Then
                If Not isValidDataForCharacteristicChart(currTblRow) Then Continue For
                scale = characteristicScalingFactor(currTblRow)
                seriesName = currTblRow.Item("EnergyType").ToString()
            Else
                'Standard Charts
                If currTblRow("EnergyObjectType").ToString = "10-Building" Or chtType = Common.chartType.ChtType.ElecAPplSeasonal Or chtType = Common.chartType.ChtType.CoolingSeasonal Or chtType = Common.chartType.ChtType.HotWaterSeasonal Then
                    seriesName = currTblRow("EnergyType").ToString
                Else
                    Select Case currTblRow("EnergyObjectName").ToString
                        Case "Gen Bonus", "Grid", "Grid Export"
                            seriesName = currTblRow("EnergyObjectName").ToString
                        Case Else
                            seriesName = currTblRow("MyEnergyObjectDesc").ToString
                    End Select
                End If

            End If
            ' Series are created in positive/NEGATIVE- pairs the first time a name is seen. Rows
            ' that map to the same name read into the same pair.
            nameNeg = "NEGATIVE-" & seriesName
            If data(seriesName) Is Nothing Then
                data.add(New clsDataSeries(Me, seriesName, iMaxValues, False, "", True, True))
                data.add(New clsDataSeries(Me, nameNeg, iMaxValues, True, "", True, True))
            End If

            data(seriesName).ReadPosNegSeries(currTblRow, sColFrom, sColTo, 1, scale)
            data(nameNeg).ReadPosNegSeries(currTblRow, sColFrom, sColTo, -1, scale)

            If chtType = Common.chartType.ChtType.CharacteristicsDemandDriven Then
                ' fill in max total elec and thermal series. 
                Dim sc As Double = 8.333333333333333E-05
                data("Max Electrical").ReadDDSupplyPotentialSeries(currTblRow, sColFrom, sColTo, sc) 'Ignore Min_unmet of the power deficit because it is negative and not cuumulative... (way more complicated than I can do here)
                data("Max Thermal").ReadDDSupplyPotentialSeries(currTblRow, sColFrom, sColTo, sc)
            End If
        Next
        ' The total is built only after all rows are read, so it covers every filled series.
        AddTotalSeries()

    End Sub


    Public Sub ReadStackedData(ByVal ColFrom As Integer, ByVal ColTo As Integer)
        ' Indexes are turned into column names. A reversed range, or a start past the last column,
        ' reads nothing and adds no Total.
        If ColFrom <= ColTo And ColFrom <= tblData.Columns.Count - 1 Then
            Dim sColFrom As String = tblData.Columns(ColFrom).ColumnName
            Dim sColTo As String = tblData.Columns(ColTo).ColumnName
            ReadStackedData(sColFrom, sColTo)
        Else
            Exit Sub
        End If
    End Sub
    Public Sub ReadStackedData(ByVal sColFrom As String, ByVal sColTo As String)
        'Reads the tblData for the ChartData into the dataSeriesCollection of this Chart object

        Dim scale As Double = 1.0

        Dim nValues As Integer
        Try
            'For EnergyPlus data sColFrom will be -1 year + 1, Sim data ignores this input
            nValues = tblData.Columns(sColTo).Ordinal - tblData.Columns(sColFrom).Ordinal + 1
        Catch ex As Exception
            nValues = 0
        End Try

        Dim seriesName As String
        Dim nameNeg As String
        Dim currTblRow As DataRow

        'Loop through all of the rows and build a series
        For row As Integer = 0 To tblData.Rows.Count - 1
            currTblRow = tblData.Rows(row)
            ' The series name is the first column with its prefix before ": " removed. Both series
            ' of the pair get the prefix number as priority; when names repeat, the last row sets
            ' it.
            seriesName = Common.mCommon.RemovePrefix(currTblRow(0).ToString, ": ")
            nameNeg = "NEGATIVE-" & seriesName

            'Add chart or get chart to insert series into
            If data(seriesName) Is Nothing Then
                'add new series to collection and create NEGATIVE-Series for charting
                data.add(New clsDataSeries(Me, seriesName, nValues, False, "", True, True))
                data.add(New clsDataSeries(Me, nameNeg, nValues, True, "", True, True))
            End If

            ' no sortation
            data(seriesName).ReadPosNegSeries(currTblRow, sColFrom, sColTo, 1, scale)
            data(seriesName).priority = Common.mCommon.GetPrefixNumber(currTblRow(0).ToString, ": ")

            data(nameNeg).ReadPosNegSeries(currTblRow, sColFrom, sColTo, -1, scale)
            data(nameNeg).priority = Common.mCommon.GetPrefixNumber(currTblRow(0).ToString, ": ")

        Next
        AddTotalSeries()

    End Sub

    ''' <summary>
    ''' The four standard series are created even when the table has no rows. Each series holds one
    ''' value per data column, column 0 being the name. Unlike the stacked reads, a Total is added
    ''' only when addTotalColumn is set.
    ''' </summary>
    Public Sub ReadBreakdownData()

        Dim chtPosSeries() As String = {"ElecAppl", "HotWater", "Heating", "Cooling"}

        Dim seriesName As String
        Dim currTblRow As DataRow

        'Adding a ChartDataSeries to the ChartDataSeriesCollection
        For Each tmpStr As String In chtPosSeries
            data.add(New clsDataSeries(Me, tmpStr, tblData.Columns.Count - 1, False, "", True, True))
        Next

        'Loop through all of the rows and build a series
        For row As Integer = 0 To tblData.Rows.Count - 1
            currTblRow = tblData.Rows(row)
            seriesName = currTblRow(0).ToString           ' Get Chart Series Name
            'check to see if there is a series of that added
            If data(seriesName) Is Nothing Then
                data.add(New clsDataSeries(Me, seriesName, tblData.Columns.Count - 1, False, "", True, True))
            End If

            ' This read passes sign 0 and scale 1.0, unlike the 1 and -1 used by the stacked
            ' reads.
            data(seriesName).ReadPosNegSeries(currTblRow, tblData.Columns(1).ColumnName, tblData.Columns(tblData.Columns.Count - 1).ColumnName, 0, 1.0)

        Next

        If addTotalColumn Then
            AddTotalSeries()
        End If

    End Sub

    ''' <summary>
    ''' SHW and PV are scaled by 1000 per unit of area and Wind by 1000 over the swept circle, with
    ''' pi taken as 3.142. Example: diameter 10 gives 3.142 * 25 = 78.55, so the scale is about
    ''' 12.73. A zero area gives an infinite scale, and a DBNull area makes CDbl throw.
    ''' </summary>
    Private Function characteristicScalingFactor(ByRef tblRow As DataRow) As Double
        Dim scale As Double = 1.0
        Dim anEnergyType As Common.EnergyType
        Dim anEnergyGroup As Common.EnergyGroup
        Dim anObjectType As EnergyObjectType = EnergyObjectType.fromString(tblRow("EnergyObjectType").ToString)
        anEnergyType = Common.EnergyTypeModule.toEnergyType(tblRow("EnergyType").ToString)
        anEnergyGroup = Common.EnergyTypeModule.toEnergyGroup(tblRow("Group").ToString)

        Select Case (anObjectType)
            Case EnergyObjectType.Building
                'Building object is automatically symmetric and balanced
                isSymmetric = True
                isBalanced = True
            Case EnergyObjectType.SHW
                scale = 1000.0 / CDbl(tblRow("AreaSHW"))
            Case EnergyObjectType.PV
                scale = 1000.0 / CDbl(tblRow("AreaPV"))
            Case EnergyObjectType.Wind
                scale = 1000.0 / (3.142 * Math.Pow((CDbl(tblRow("Diameter")) / 2), 2))
            Case Else
        End Select
        ' For CharacteristicsDemandDriven the area scale above is discarded. Only CHP heating rows use
        ' HeatPerCooling; all other rows use 1.0. The Building flags set above still stay set.
        If chtType = Common.chartType.ChtType.CharacteristicsDemandDriven Then

            If anEnergyType = Common.EnergyType.heating And anObjectType = EnergyObjectType.CHP Then
                scale = CDbl(tblRow("HeatPerCooling"))
            Else
                scale = 1.0
            End If
        End If
        characteristicScalingFactor = scale
    End Function

    Private Function isValidDataForCharacteristicChart(ByRef tblRow As DataRow) As Boolean
        Dim anEnergyType As Common.EnergyType
        Dim anEnergyGroup As Common.EnergyGroup
        Dim anObjectType As EnergyObjectType = EnergyObjectType.fromString(tblRow("EnergyObjectType").ToString)
        ' Both Enum.Parse calls run before the object-name check, so a row with an EnergyType or
        ' Group name not in the enum throws even if it belongs to another object. Matching ignores
        ' case.
        anEnergyType = CType([Enum].Parse(GetType(Common.EnergyType), tblRow("EnergyType").ToString, True), Common.EnergyType)
        anEnergyGroup = CType([Enum].Parse(GetType(Common.EnergyGroup), tblRow("Group").ToString, True), Common.EnergyGroup)
        Dim objName As String = tblRow("SiteEnergyObjectName").ToString
        ' CharacteristicObjectName has to be set through setCharacteristicObjectName before a
        ' characteristic chart is read, or rows are matched against its initial value.
        If Not (objName.Equals(CharacteristicObjectName)) Then
            'The row is not valid because its EnergyObject is not the one selected by the user
            Return False
        End If

        Select Case (anObjectType)
            Case EnergyObjectType.Building
                If Not (anEnergyGroup = Common.EnergyGroup.Demand) Then Return False
            Case EnergyObjectType.SHW
                If Not (anEnergyType = Common.EnergyType.hotwater) Then Return False
            Case EnergyObjectType.PV
                If Not (anEnergyType = Common.EnergyType.ElecAppl) Then Return False
            Case EnergyObjectType.Wind
                If Not (anEnergyType = Common.EnergyType.ElecAppl) Then Return False
            Case Else
        End Select

        Return True
    End Function

    Public Sub setCharacteristicObjectName(ByVal objName As String)
        CharacteristicObjectName = objName
    End Sub

    Public Sub setCharacteristicObjectDescription(ByVal objName As String)
        CharacteristicObjectDescription = objName
    End Sub

    Public Sub GetMaxAndMinFromSeries(Optional ByRef source As clsChartData = Nothing)
        'set source to self if no source chartData is provided to the method
        If source Is Nothing Then source = Me
        'this assumes as starting max of 1.0E-6 so that the lower range is always 0 unless data has a better max.  That way 0 axis line is not on the bottom of the chart
        yMax = InitAxisMax
        yMin = -0.000001  'This should always be zero but for simplicity is, my assume that it isn't and calculate it just like the max
        'go through each series in the chart with the exception of the total serie and add up the totals
        For Each chartSeries As clsDataSeries In source.data
            ' Only visible non-shadow series count. Positive maxima are summed for the top and
            ' negative minima for the bottom, as for stacked bars. Example: maxima 5 and 3 give
            ' yMax 8.000001.
            If Not chartSeries.Shadow And chartSeries.ShowChart Then
                'add the max of each positive series together for the max value
                If chartSeries.max > 0 Then
                    yMax = yMax + chartSeries.max
                End If
                'add the max of each negative series and subtract from the yMin
                If chartSeries.min < 0 Then
                    yMin = yMin + chartSeries.min
                End If
            End If

        Next
    End Sub

    ''' <summary>
    ''' The source must hold a Total series, or the lookup fails. Limits start at plus and minus
    ''' 1E-6, so an all-zero total still gives a non-empty range with 0 inside it.
    ''' </summary>
    Public Sub GetMaxAndMinFromTotalSeries(Optional ByRef source As clsChartData = Nothing)
        'set source to self if no source chartData is provided to the method
        If source Is Nothing Then source = Me
        yMax = InitAxisMax
        yMin = -0.000001  'This should always be zero but for simplicity is, my assume that it isn't and calculate it just like the max
        'go through the values of the total series and take its extremes
        For i As Integer = 0 To source.data("Total").yValues.GetUpperBound(0)
            If source.data("Total").yValues(i) > yMax Then yMax = source.data("Total").yValues(i)
            If source.data("Total").yValues(i) < yMin Then yMin = source.data("Total").yValues(i)
        Next
    End Sub

    ''' <summary>
    ''' Array of Column Headers (C)
    ''' </summary>
    Public Sub SetColumnNames(ByVal ParamArray names() As String)
        ColumnNames = names
    End Sub
    ''' <summary>
    ''' Array of Column Headers (C)
    ''' </summary>
    Public Property ColumnNames() As String()
        Get
            Dim colNames As New ObjectModel.Collection(Of String)
            If _ColumnNames Is Nothing Then
                For i As Integer = 0 To tblData.Columns.Count - 1
                    colNames.Add(tblData.Columns(i).ColumnName)
                Next
            Else
                For i As Integer = 0 To tblData.Columns.Count - 1
                    colNames.Add(_ColumnNames(i))
                Next
            End If
            Return colNames.ToArray
        End Get
        Set(ByVal value() As String)
            ' Names missing at the end, or given as empty strings, fall back to the table's column
            ' names. Example: 3 columns and ("", "B") give {column 0, "B", column 2}. tblData must
            ' be set for the getter and setter.
            _ColumnNames = New Dictionary(Of Integer, String)
            For i As Integer = 0 To tblData.Columns.Count - 1
                _ColumnNames(i) = tblData.Columns(i).ColumnName
                If i < value.Length AndAlso value(i).Length > 0 Then _ColumnNames(i) = value(i)
            Next
        End Set
    End Property
    Private _ColumnNames As Dictionary(Of Integer, String)
    ''' <summary>
    ''' Flags column objects as hidden from view (Not Written/Displayed) (C)
    ''' </summary>
    Public Sub SetHiddenColumns(ByVal ParamArray colIndexes() As Integer)
        For Each index As Integer In colIndexes
            ' Indexes are only ever added; a repeated index is stored once.
            _hiddenColumns.Add(index)
        Next
    End Sub
    ''' <summary>
    ''' Flags column objects as hidden from view (Not Written/Displayed) (C)
    ''' </summary>
    Public Property HiddenColumns() As HashSet(Of Integer)
        Get
            Return _hiddenColumns
        End Get
        Set(ByVal value As HashSet(Of Integer))
            ' Setting merges the given indexes into the existing set and never removes any. The
            ' getter returns the live set.
            For Each index As Integer In value
                _hiddenColumns.Add(index)
            Next
        End Set
    End Property
    Private _hiddenColumns As New HashSet(Of Integer)

    ''' <summary>
    ''' Starting floor for yMax, so 0 is not drawn on the bottom edge of the chart.
    ''' </summary>
    Public Const InitAxisMax As Double = 0.000001

End Class

Public Class clsChartDataCollection
    Inherits CollectionBase

    Private _scenarioObjectNameHashTable As New Hashtable

    Public ReadOnly Property scenarioObjectNameHashTable() As Hashtable
        Get
            Return _scenarioObjectNameHashTable
        End Get
    End Property

    Public Sub add(ByVal chartData As clsChartData)
        List.Add(chartData)
        ' Names must be unique, since Hashtable.Add throws on a duplicate key. The key is the Name
        ' at the time of adding, so a later rename is not seen by name lookup.
        scenarioObjectNameHashTable.Add(chartData.Name, chartData)
    End Sub

    Public Sub Insert(ByVal index As Integer, ByVal chartData As clsChartData)
        List.Insert(index, chartData)
        scenarioObjectNameHashTable.Add(chartData.Name, chartData)
    End Sub

    Public Sub remove(ByVal chartData As clsChartData)
        List.Remove(chartData)
        scenarioObjectNameHashTable.Remove(chartData.Name)
    End Sub

    Public Sub RemoveAt(ByVal index As Integer)
        remove(Item(index))
    End Sub

    Default Public Property Item(ByVal index As Integer) As clsChartData
        Get
            Return CType(List(index), clsChartData)
        End Get
        Set(ByVal value As clsChartData)
            List.Item(index) = value
        End Set
    End Property

    Default Public ReadOnly Property Item(ByVal ChartDataName As String) As clsChartData
        Get
            ' An unknown name returns Nothing rather than throwing, and matching is
            ' case-sensitive.
            Return CType(scenarioObjectNameHashTable.Item(ChartDataName), clsChartData)
        End Get
        ' Note: No "set" method is included in the "Item" property.
    End Property


    ''' <summary>
    ''' Removes all items out of the collection (CB).
    ''' </summary>
    Public Overloads Sub Clear()
        ' The list and the name table are cleared together so lookups by index and by name stay in
        ' step.
        MyBase.Clear()
        scenarioObjectNameHashTable.Clear()
    End Sub

End Class
