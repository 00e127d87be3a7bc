Imports System.Windows.Forms
Imports Common

''' <summary>
''' One chart series: values per column (scenarios or months) with running max, min and
''' all-zero/all-negative flags. The Read methods fill it from query tables and report to the parent
''' clsChartData.
''' </summary>
Public Class clsDataSeries
    Public Property Name() As String
    Public Parent As clsChartData
    Dim cmData As clsCmData
    ''' <summary>
    ''' The constructor resizes this to nValues slots, or to nValues + 1 when the parent adds a
    ''' total column in slot 0.
    ''' </summary>
    Public yValues(11) As Double   ' array of monthly values for each scenario name in chart
    ''' <summary>
    ''' Cleared by any nonzero value. ReadComparisonSeries, ReadDDSupplyPotentialSeries and
    ''' ReadPosNegSeries then clear Parent.isAllZero too.
    ''' </summary>
    Public isAllZero As Boolean = True    ' to suppress all-zero  or blank data charts
    Public isAllNegative As Boolean = True    ' to render data as filled shading rather than line
    Public priority As Integer = 0
    Public nValues As Integer
    Public Shadow As Boolean = False
    Public Label As String = ""
    ''' <summary>
    ''' max and min start at 0, so max never falls below 0 and min never rises above it: values 3
    ''' and 5 give max 5, min 0.
    ''' </summary>
    Public max As Double
    Public min As Double
    ''' <summary>
    ''' When set, ReadComparisonSeries sums every table row instead of only the row whose first cell
    ''' equals Label.
    ''' </summary>
    Public sumAll As Boolean = False
    Public ShowTable As Boolean = True
    Public ShowChart As Boolean = True

    Public Sub New(ByRef ParentObj As clsChartData, ByVal sName As String, ByVal noOfValues As Integer, Optional ByVal bShadow As Boolean = False, _
    Optional ByVal sLabel As String = "", Optional bShowTable As Boolean = True, Optional bShowChart As Boolean = True)

        Parent = ParentObj
        cmData = Parent.cmData
        Name = sName
        Label = sLabel
        nValues = noOfValues
        Shadow = bShadow
        ShowTable = bShowTable
        ShowChart = bShowChart
        ' Shadow series drop the nine-character "NEGATIVE-" prefix from the label, so
        ' "NEGATIVE-Gas" is labelled "Gas".
        If Shadow Then
            If Name.StartsWith("NEGATIVE-") Then
                Label = Right(Name, Len(Name) - 9)
            Else
                Label = Name
            End If
        ElseIf Label = "" Then
            Label = Name
        End If


        If Parent.addTotalColumn Then
           
            ' With nValues 12 this gives 13 slots, 0 to 12.
            ReDim yValues(nValues)    ' reset max number of members if totals are to be included
        Else
            ReDim yValues(nValues - 1)
        End If
    End Sub

    ''' <summary>
    ''' Slot i takes the cell under the column named after the i-th site in qryTblSite_Sorted; a
    ''' missing column counts as 0. Values add up over matching rows. A shadow series keeps only
    ''' negatives with the sign flipped, so -4 adds 4 and 3 adds nothing. Slots start at 0 even with
    ''' a total column.
    ''' </summary>
    Public Sub ReadComparisonSeries(ByRef tbl As DataTable)
        Dim EnObjOrSiteName As String        ' look for matching row name in 'comparison series'
        Dim selectedCol As Integer
        Dim value As Double
        For Each row As DataRow In tbl.Rows
            If row(0).ToString = Label Or sumAll Then
                For selectedCol = 0 To cmData.dsQueries.Tables("qryTblSite_Sorted").Rows.Count - 1

                    EnObjOrSiteName = Trim(cmData.dsQueries.Tables("qryTblSite_Sorted").Rows(selectedCol)("SiteName").ToString)
                    Try
                        value = ZeroIfNull(row(EnObjOrSiteName))
                    Catch ex As Exception
                        value = 0
                    End Try
                    If Shadow Then
                        If value < 0 Then
                            yValues(selectedCol) -= value
                        End If
                    Else
                        yValues(selectedCol) += value
                    End If
                    ' Flags and extremes follow the running total of the slot, not the single
                    ' cell.
                    UpdateDataNegOrZeroFlags(yValues(selectedCol))

                    UpdateDataMaxMinFromValue(yValues(selectedCol))
                Next

            End If
        Next

        ' check that all data items are not zero - used in Charting only 
        If Not isAllZero Then Parent.isAllZero = False
    End Sub

    ''' <summary>
    ''' One potential value, picked by series name and scaled by factor, is copied into slots from
    ''' 0, one per column between sColFrom and sColTo; any other name gives 0. Columns at ordinals 2
    ''' to 13 fill slots 0 to 11.
    ''' </summary>
    Public Sub ReadDDSupplyPotentialSeries(ByRef tblRow As DataRow, ByVal sColFrom As String, ByVal sColTo As String, Optional ByVal factor As Double = 1)
        Dim value As Double
        Dim Member As Integer = 0
        Dim col As Integer

        Select Case Name
            Case "Max Electrical"
                value = ZeroIfNull(tblRow("ElectricalPotential")) * factor
            Case "Max Thermal"
                value = ZeroIfNull(tblRow("ThermalPotential")) * factor
        End Select
        UpdateDataNegOrZeroFlags(value)

        UpdateDataMaxMinFromValue(value)
        For col = tblRow.Table.Columns(sColFrom).Ordinal To tblRow.Table.Columns(sColTo).Ordinal

            yValues(Member) = value
            Member += 1
        Next
        ' check that all data series are not zero
        If Not isAllZero Then Parent.isAllZero = False

    End Sub

    ''' <summary>
    ''' Reads columns sColFrom to sColTo into slots from 0, or from 1 when slot 0 holds the total.
    ''' PosNegAll 0 adds every value, 1 only values &gt;= 0, and -1 only negatives; any other code
    ''' adds nothing.
    ''' </summary>
    Public Sub ReadPosNegSeries(ByRef tblRow As DataRow, ByVal sColFrom As String, ByVal sColTo As String, Optional ByVal PosNegAll As Integer = 0, Optional ByVal factor As Double = 1)
        Dim Member As Integer = 0
        Dim value As Double
        Dim col As Integer
        If Parent.addTotalColumn Then Member = 1

        For col = tblRow.Table.Columns(sColFrom).Ordinal To tblRow.Table.Columns(sColTo).Ordinal

            value = ZeroIfNull(tblRow(col))

            ' The flags see the raw cell before the sign filter, so with PosNegAll = 1 a cell of
            ' -3 still clears isAllZero.
            UpdateDataNegOrZeroFlags(value)

            Select Case PosNegAll
                Case 0  ' show as-is
                    yValues(Member) += value * factor
                Case 1  ' show +ve only
                    If value >= 0 Then
                        yValues(Member) += value * factor
                    Else
                        yValues(Member) += 0
                    End If
                Case -1  ' show -ve only
                    If value >= 0 Then
                        yValues(Member) += 0
                    Else
                        yValues(Member) += value * factor
                    End If
            End Select
            UpdateDataMaxMinFromValue(yValues(Member))
            ' update total column if applicable
            If Parent.addTotalColumn Then
                ' With a total column, PosNegAll 1 and factor 1, cells 2 and -3 give slot 1 = 2,
                ' slot 2 = 0 and slot 0 = 2.
                yValues(0) += yValues(Member)
            End If
            Member += 1
        Next
        ' check that all data items are not zero
        If Not isAllZero Then Parent.isAllZero = False

    End Sub

    ''' <summary>
    ''' Takes the current scenario's value from the source chartset's "dBaseLine" or "PercentChange"
    ''' series, at the site name's index in Titles. A name not in Titles gives -1 and the array
    ''' access throws. Other series names leave yValues(0) as it was.
    ''' </summary>
    Public Sub ReadDataFromChartset(ByRef sourceChartset As clsChartData)
        Select Case Name
            Case chartType.ChtType.MEUSC.ToString, chartType.ChtType.MER.ToString, chartType.ChtType.BuildCosts.ToString, chartType.ChtType.OperationalCost.ToString
                ' this code pulls site-specific year-end values into the reference chart's data series (plotted against energy system names or phases) 
                yValues(0) = sourceChartset.data("dBaseLine").yValues(FindArrayMember(sourceChartset.Titles, cmData.CurrentScenario.SiteName))

            Case chartType.ChtType.MEUSCPercentChange.ToString, chartType.ChtType.MERPercentChange.ToString, chartType.ChtType.ChtCO2Emissions.ToString, chartType.ChtType.ChtFossilFuel.ToString
                yValues(0) = sourceChartset.data("PercentChange").yValues(FindArrayMember(sourceChartset.Titles, cmData.CurrentScenario.SiteName))

        End Select
        UpdateDataNegOrZeroFlags(yValues(0))

        UpdateDataMaxMinFromValue(yValues(0))
    End Sub

    Private Sub UpdateDataNegOrZeroFlags(ByVal value As Double)

        If value <> 0 Then
            isAllZero = False
        End If

        If value > 0 Then
            isAllNegative = False
        End If
    End Sub

    Private Sub UpdateDataMaxMinFromValue(ByVal value As Double)
        If value > max Then max = value
        If value < min Then min = value
    End Sub

    ''' <summary>
    ''' A query cell as a number: DBNull or Nothing count as 0.
    ''' </summary>
    Private Shared Function ZeroIfNull(ByVal value As Object) As Double
        If value Is Nothing OrElse IsDBNull(value) Then Return 0
        Return CDbl(value)
    End Function

    ''' <summary>
    ''' The index of value in arr, or -1 when it is not there.
    ''' </summary>
    Private Shared Function FindArrayMember(ByVal arr As String(), ByVal value As String) As Integer
        Return Array.IndexOf(arr, value)
    End Function
  
End Class

''' <summary>
''' Keeps series both in list order and in a Hashtable keyed by Name, so they can be fetched by
''' index or by name; add, Insert, remove and Clear keep the two in step.
''' </summary>
Public Class clsDataSeriesCollection
    Inherits System.Collections.CollectionBase

    Public ReadOnly Property scenarioObjectNameHashTable() As Hashtable
        Get
            Return _scenarioObjectNameHashTable
        End Get
    End Property

    Public Sub add(ByVal dataMonthly As clsDataSeries)
        List.Add(dataMonthly)
        ' A duplicate Name makes Hashtable.Add throw after the list has already taken the series.
        scenarioObjectNameHashTable.Add(dataMonthly.Name, dataMonthly)
    End Sub

    Public Sub Insert(ByVal index As Integer, ByVal dataMonthly As clsDataSeries)
        List.Insert(index, dataMonthly)
        scenarioObjectNameHashTable.Add(dataMonthly.Name, dataMonthly)
    End Sub

    Public Sub remove(ByVal dataMonthly As clsDataSeries)
        List.Remove(dataMonthly)
        scenarioObjectNameHashTable.Remove(dataMonthly.Name)
    End Sub

    Public Sub RemoveAt(ByVal index As Integer)
        remove(Item(index))
    End Sub

    Default Public Property Item(ByVal index As Integer) As clsDataSeries
        Get
            Return CType(List(index), clsDataSeries)
        End Get
        Set(ByVal value As clsDataSeries)
            ' The setter changes only the list, so lookup by name still returns the series first
            ' stored under that name.
            List(index) = value
        End Set
    End Property

    Default Public ReadOnly Property Item(ByVal DataMonthlyName As String) As clsDataSeries
        Get
            ' An unknown name returns Nothing.
            Return CType(scenarioObjectNameHashTable.Item(DataMonthlyName), clsDataSeries)
        End Get
    End Property


    Public Shadows Sub Clear()
        MyBase.Clear()
        scenarioObjectNameHashTable.Clear()
    End Sub

    Private _scenarioObjectNameHashTable As New Hashtable

End Class
