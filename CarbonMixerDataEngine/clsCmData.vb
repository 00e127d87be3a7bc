Imports SAP2005
Imports Common
Imports System.Windows.Forms
Imports C1.Win.C1FlexGrid


''' <summary>
''' Holds the project dataset and the query results. Builds the comparison chart sets and manages
''' scenarios, energy systems, default energy objects and undo snapshots.
''' </summary>
Public Class clsCmData

    'Whole chart sets stored in clsChartDataCollection
    Public ReadOnly chartSets As clsChartDataCollection = New clsChartDataCollection

    ''' <summary>
    ''' Set by UpdateCurrentScenarioEnergyImbalanceFlag and copied by deepClone and CopyInPlace.
    ''' </summary>
    Public currentScenarioUnbalanced As Boolean

    Public sProjectFolder As String
    Public sDatabaseFolder As String
    Public sCurrentProjectFilename As String

    ''' <summary>
    ''' Query result tables in dsQueries_ are named after their queries.
    ''' </summary>
    Private dsCarbonMixer_ As dsCarbonMixerdb
    Private dsQueries_ As DataSet

    ''' <summary>
    ''' Both the manager and the engine are bound to specific dataset instances. They must be
    ''' recreated whenever dsCarbonMixer_ or dsQueries_ is replaced.
    ''' </summary>
    Private eoManager_ As EnergyObjectManager
    Private queryEngine_ As QueryUpdater

    Public Event RefreshCMControls(ByVal sender As Object, ByVal e As EventArgs)

    ''' <summary>
    ''' Raised by Refresh_All with a CommandDefault holding a deep copy of this instance.
    ''' </summary>
    Public Event AddToUndoStack(ByVal sender As Object)
#Region "Energy objects definitions"

    Public Function GetFuelTables() As FuelTable()
        Dim returnFuelTables As New System.Collections.ObjectModel.Collection(Of FuelTable)
        For Each fuelTbl As dsCarbonMixerdb.tblFuelTablesRow In dsCarbonMixer.tblFuelTables
            returnFuelTables.Add(FuelTable.fromDataRow(fuelTbl))
        Next
        Return returnFuelTables.ToArray
    End Function
    Public Function GetCmBuilding(ByVal energyObjectName As String) As CmBuilding
        Return CmBuilding.fromDataRow(dsCarbonMixer.tblCmBuilding.FindByEnergyObjectName(energyObjectName))
    End Function
    Public Function GetSAPBuilding(ByVal name As String) As SAPBuilding
        Return SAPBuilding.fromDataRow(dsCarbonMixer.tblSAPBuilding.FindByEnergyObjectName(name))
    End Function
    Public Function GetEnergyObject(ByVal enObjName As String) As EnergyObject
        Return EnergyObject.fromDataRow(dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(enObjName))
    End Function
    Public Function GetScenario(ByVal siteID As Integer) As Scenario
        Return dsCarbonMixer.tblSite.GetScenario(siteID)
    End Function
    ''' <summary>
    ''' Any exception from the lookup or the conversion returns Nothing.
    ''' </summary>
    Public Function GetInsulation(ByVal name As String) As CmInsulation
        Try
            Return CmInsulation.fromDataRow(dsCarbonMixer.tblInsulation.GetInsulationByName(name))
        Catch ex As Exception
            'probably was thrown because the insulation didn't exist
            Return Nothing
        End Try
    End Function
    Public Function GetGlazing(ByVal name As String) As CmGlazing
        Try
            Return CmGlazing.fromDataRow(dsCarbonMixer.tblGlazing.GetGlazingByName(name))
        Catch ex As Exception
            'probably was thrown because the glazing didn't exist
            Return Nothing
        End Try
    End Function
    Public Function GetLighting(ByVal name As String) As CmLighting
        Try
            Return CmLighting.fromDataRow(dsCarbonMixer.tblLighting.GetLightingByName(name))
        Catch ex As Exception
            'probably was thrown because the lighting didn't exist
            Return Nothing
        End Try
    End Function


    Public Function GetProfileTypeID(ByVal enType As EnergyType, ByVal enGroup As EnergyGroup) As Integer
        Return dsCarbonMixer.tblEnergyTypes.GetTypeID(enType, enGroup)
    End Function

#End Region


    'constructors---------------------------------------------------------------


    Public Sub New()
        dsCarbonMixer_ = New dsCarbonMixerdb()
        dsQueries_ = New DataSet
        ' Must run after both datasets are assigned, since the engine and manager are built from
        ' them.
        CommonConstructor()
        'create a row in the tblCarbonMixerProject table (there should always be one row)
        dsCarbonMixer_.tblCarbonMixerProject.AddProjectInfo("", "", -1)

    End Sub


    ''' <summary>
    ''' No project row is added here, so the dataset passed in must already hold one. dsQueries
    ''' starts empty until queries run.
    ''' </summary>
    Public Sub New(ByVal dsCarbonMixer As dsCarbonMixerdb)
        dsCarbonMixer_ = dsCarbonMixer
        dsQueries_ = New DataSet
        CommonConstructor()
    End Sub

    ''' <summary>
    ''' Used by deepClone. dsQueries is assigned through the property setter.
    ''' </summary>
    Private Sub New(ByVal dsCarbonMixer As dsCarbonMixerdb, ByVal dsQueries As DataSet)
        dsCarbonMixer_ = dsCarbonMixer
        Me.dsQueries = dsQueries
        CommonConstructor()
    End Sub

    Private Sub CommonConstructor()
        queryEngine_ = New QueryUpdater(dsCarbonMixer_, dsQueries_)
        eoManager_ = New EnergyObjectManager(Me.dsCarbonMixer_)
    End Sub

    'serialisation --------------------------------------------------------------
    Public Function deepClone() As clsCmData
        ' The clone starts with no event subscribers and an empty chartSets.
        Dim newCsCmData As clsCmData
        Dim newDsCarbonMixer As dsCarbonMixerdb = DirectCast(deepClone(dsCarbonMixer), dsCarbonMixerdb)
        Dim newDsQueries As DataSet = DirectCast(deepClone(dsQueries), DataSet)
        newCsCmData = New clsCmData(newDsCarbonMixer, newDsQueries)
        With newCsCmData
            .sProjectFolder = sProjectFolder
            .sDatabaseFolder = sDatabaseFolder
            .sCurrentProjectFilename = sCurrentProjectFilename
            .currentScenarioUnbalanced = currentScenarioUnbalanced
            'now update all the variables that were references to the datasets...
            .eoManager_ = New EnergyObjectManager(newDsCarbonMixer)
            .queryEngine_ = New QueryUpdater(newDsCarbonMixer, newDsQueries)
        End With
        Return newCsCmData
    End Function

    ''' <summary>
    ''' DataSet.Copy copies structure and data, and for a typed dataset it returns the same typed
    ''' class, so the DirectCast to dsCarbonMixerdb holds.
    ''' </summary>
    Private Function deepClone(ByVal toClone As Object) As Object
        Return DirectCast(toClone, DataSet).Copy()
    End Function

    ''' <summary>
    ''' Replaces this instance's datasets with copies of cmDataIn's but keeps this object, so its
    ''' event subscribers stay attached. The datasets must be assigned before the manager and engine
    ''' are rebuilt, because both read them through the properties. chartSets keeps the old chart
    ''' data until UpdateComparisonsData runs.
    ''' </summary>
    Public Sub CopyInPlace(ByVal cmDataIn As clsCmData)
        Me.dsCarbonMixer_ = DirectCast(deepClone(cmDataIn.dsCarbonMixer), dsCarbonMixerdb)
        Me.dsQueries = DirectCast(deepClone(cmDataIn.dsQueries), DataSet)
        With Me
            .sProjectFolder = cmDataIn.sProjectFolder
            .sDatabaseFolder = cmDataIn.sDatabaseFolder
            .sCurrentProjectFilename = cmDataIn.sCurrentProjectFilename
            .currentScenarioUnbalanced = cmDataIn.currentScenarioUnbalanced
            'now update all the variables that were references to the datasets...
            .eoManager_ = New EnergyObjectManager(dsCarbonMixer)
            .queryEngine_ = New QueryUpdater(dsCarbonMixer, dsQueries)
        End With
    End Sub

    ''' <summary>
    ''' Compares only the XML of the project dataset. dsQueries, the folder and file fields, and the
    ''' imbalance flag are ignored.
    ''' </summary>
    Public Overrides Function Equals(ByVal otherObj As Object) As Boolean
        If otherObj Is Nothing Then Return False
        Dim other As clsCmData = DirectCast(otherObj, clsCmData)
        'test the datasets are the same
        Return dsCarbonMixer.GetXml.Equals(other.dsCarbonMixer.GetXml)
    End Function


    'Comparisons ------------------------------------------------------------------
    Private Sub UpdateComparisonsData()

        Dim sCol As String
        Dim colNames(), capitalColNames() As String
        Dim i, j, scenarioCount As Integer

        ' Cleared first, so with no scenarios chartSets is left empty.
        chartSets.Clear()

        scenarioCount = dsCarbonMixer_.tblSite.Rows.Count

        'do not attempt to add data if there are no scenarios...
        If scenarioCount < 1 Then
            Return
        End If

        chartSets.add(New clsChartData("CO2", Me, DataType.comparison, chartType.ChtType.CompCO2, "qryCompCO2", "tonnes CO2", False, True))

        colNames = {"ElecAppl", "NEGATIVE-ElecAppl", "HotWater", "Heating", "Cooling", "Total"}
        For Each sCol In colNames
            ' The third argument is True only for the NEGATIVE-ElecAppl series.
            chartSets("CO2").data.add(New clsDataSeries(chartSets("CO2"), sCol, scenarioCount, sCol = "NEGATIVE-ElecAppl", "", True, True))
            If sCol = "Total" Then
                ' Total sums the other columns and appears only in the data, not on the chart.
                chartSets("CO2").data(sCol).sumAll = True
                chartSets("CO2").data(sCol).ShowChart = False
            End If

            chartSets("CO2").data(sCol).ReadComparisonSeries(dsQueries.Tables.Item("qryCompCO2"))
        Next

        chartSets("CO2").data.add(New clsDataSeries(chartSets("CO2"), "BaseLine", scenarioCount, False, "", False, False))
        chartSets("CO2").data.add(New clsDataSeries(chartSets("CO2"), "dBaseLine", scenarioCount, False, "", False, False))
        chartSets("CO2").data.add(New clsDataSeries(chartSets("CO2"), "PercentChange", scenarioCount, False, "", True, False))

        ' Scenario 0 is its own baseline, so its dBaseLine and PercentChange are 0.
        chartSets("CO2").data("BaseLine").yValues(0) = chartSets("CO2").data("Total").yValues(0)
        chartSets("CO2").data("dBaseLine").yValues(0) = 0
        chartSets("CO2").data("PercentChange").yValues(0) = 0

        ' Scenarios are taken in qryTblSite_Sorted order. A scenario flagged Baseline sets the
        ' baseline for the scenario after it; otherwise the previous baseline carries forward.
        ' Example: totals 100, 80, 70 with only scenario 0 flagged give BaseLine 100, 100, 100,
        ' dBaseLine 0, -20, -30 and PercentChange 0, -0.2, -0.3. PercentChange is a fraction, not
        ' a percentage.
        For i = 1 To dsQueries.Tables.Item("qryTblSite_Sorted").Rows.Count() - 1
            'Baseline
            If CBool(dsQueries.Tables.Item("qryTblSite_Sorted").Rows(i - 1).Item("Baseline")) Then
                chartSets("CO2").data("BaseLine").yValues(i) = chartSets("CO2").data("Total").yValues(i - 1)
            Else
                chartSets("CO2").data("BaseLine").yValues(i) = chartSets("CO2").data("BaseLine").yValues(i - 1)
            End If
            chartSets("CO2").data("dBaseLine").yValues(i) = chartSets("CO2").data("Total").yValues(i) - chartSets("CO2").data("BaseLine").yValues(i)
            chartSets("CO2").data("PercentChange").yValues(i) = chartSets("CO2").data("dBaseLine").yValues(i) / chartSets("CO2").data("BaseLine").yValues(i)
        Next i


        ''Do for Fossil
        chartSets.add(New clsChartData("Fossil", Me, DataType.comparison, chartType.ChtType.CompFossil, "qryCompFossil", "MWh", False, True))
        colNames = {"ElecAppl", "NEGATIVE-ElecAppl", "HotWater", "Heating", "Cooling", "Total"}
        For Each sCol In colNames
            chartSets("Fossil").data.add(New clsDataSeries(chartSets("Fossil"), sCol, scenarioCount, sCol = "NEGATIVE-ElecAppl", "", True, True))
            If sCol = "Total" Then
                chartSets("Fossil").data(sCol).sumAll = True
                chartSets("Fossil").data(sCol).ShowChart = False
            End If
            chartSets("Fossil").data(sCol).ReadComparisonSeries(dsQueries.Tables.Item("qryCompFossil"))
        Next

        chartSets("Fossil").data.add(New clsDataSeries(chartSets("Fossil"), "BaseLine", scenarioCount, False, "", False, False))
        chartSets("Fossil").data.add(New clsDataSeries(chartSets("Fossil"), "dBaseLine", scenarioCount, False, "", False, False))
        chartSets("Fossil").data.add(New clsDataSeries(chartSets("Fossil"), "PercentChange", scenarioCount, False, "", True, False))

        chartSets("Fossil").data("BaseLine").yValues(0) = chartSets("Fossil").data("Total").yValues(0)
        chartSets("Fossil").data("dBaseLine").yValues(0) = 0
        chartSets("Fossil").data("PercentChange").yValues(0) = 0

        For j = 1 To dsQueries.Tables.Item("qryTblSite_Sorted").Rows.Count() - 1
            'Baseline
            If CBool(dsQueries.Tables.Item("qryTblSite_Sorted").Rows(j - 1).Item("Baseline")) Then
                chartSets("Fossil").data("BaseLine").yValues(j) = chartSets("Fossil").data("Total").yValues(j - 1)
            Else
                chartSets("Fossil").data("BaseLine").yValues(j) = chartSets("Fossil").data("BaseLine").yValues(j - 1)
            End If
            chartSets("Fossil").data("dBaseLine").yValues(j) = chartSets("Fossil").data("Total").yValues(j) - chartSets("Fossil").data("BaseLine").yValues(j)
            chartSets("Fossil").data("PercentChange").yValues(j) = chartSets("Fossil").data("dBaseLine").yValues(j) / chartSets("Fossil").data("BaseLine").yValues(j)
        Next j

        'Do for Capital
        chartSets.add(New clsChartData("Capital", Me, DataType.comparison, chartType.ChtType.CompCapital, "qryCompCapital", "£k", False, True))
        capitalColNames = {"Purchase", "Installation", "Total"}
        For Each sCol In capitalColNames
            chartSets("Capital").data.add(New clsDataSeries(chartSets("Capital"), sCol, scenarioCount, False, "", True, True))
            If sCol = "Total" Then
                chartSets("Capital").data(sCol).sumAll = True
                chartSets("Capital").data(sCol).ShowChart = False
            End If
            chartSets("Capital").data(sCol).ReadComparisonSeries(dsQueries.Tables.Item("qryCompCapital"))
        Next

        chartSets("Capital").data.add(New clsDataSeries(chartSets("Capital"), "BaseLine", scenarioCount, False, "", False, False))
        chartSets("Capital").data.add(New clsDataSeries(chartSets("Capital"), "dBaseLine", scenarioCount, False, "", False, False))
        ' Capital has no PercentChange series, only BaseLine and dBaseLine.
        chartSets("Capital").data("BaseLine").yValues(0) = chartSets("Capital").data("Total").yValues(0)
        chartSets("Capital").data("dBaseLine").yValues(0) = 0

        For i = 1 To dsQueries.Tables.Item("qryTblSite_Sorted").Rows.Count() - 1
            'Baseline
            If CBool(dsQueries.Tables.Item("qryTblSite_Sorted").Rows(i - 1).Item("Baseline")) Then
                chartSets("Capital").data("BaseLine").yValues(i) = chartSets("Capital").data("Total").yValues(i - 1)
            Else
                chartSets("Capital").data("BaseLine").yValues(i) = chartSets("Capital").data("BaseLine").yValues(i - 1)
            End If
            chartSets("Capital").data("dBaseLine").yValues(i) = chartSets("Capital").data("Total").yValues(i) - chartSets("Capital").data("BaseLine").yValues(i)
        Next i


        'Do for Costs
        chartSets.add(New clsChartData("Costs", Me, DataType.comparison, chartType.ChtType.CompCost, "qryCompCost", "£k", False, True))
        colNames = {"Energy", "NEGATIVE-Energy", "Service", "CO2", "Total"}
        For Each sCol In colNames
            chartSets("Costs").data.add(New clsDataSeries(chartSets("Costs"), sCol, scenarioCount, sCol = "NEGATIVE-Energy", "", True, True))
            If sCol = "Total" Then
                chartSets("Costs").data(sCol).sumAll = True
                chartSets("Costs").data(sCol).ShowChart = False
            End If

            chartSets("Costs").data(sCol).ReadComparisonSeries(dsQueries.Tables.Item("qryCompCost"))
        Next
        chartSets("Costs").data.add(New clsDataSeries(chartSets("Costs"), "BaseLine", scenarioCount, False, "", False, False))
        chartSets("Costs").data.add(New clsDataSeries(chartSets("Costs"), "dBaseLine", scenarioCount, False, "", False, False))
        chartSets("Costs").data("BaseLine").yValues(0) = chartSets("Costs").data("Total").yValues(0)
        chartSets("Costs").data("dBaseLine").yValues(0) = 0

        For i = 1 To dsQueries.Tables.Item("qryTblSite_Sorted").Rows.Count() - 1
            'Baseline
            If CBool(dsQueries.Tables.Item("qryTblSite_Sorted").Rows(i - 1).Item("Baseline")) Then
                chartSets("Costs").data("BaseLine").yValues(i) = chartSets("Costs").data("Total").yValues(i - 1)
            Else
                chartSets("Costs").data("BaseLine").yValues(i) = chartSets("Costs").data("BaseLine").yValues(i - 1)
            End If
            chartSets("Costs").data("dBaseLine").yValues(i) = chartSets("Costs").data("Total").yValues(i) - chartSets("Costs").data("BaseLine").yValues(i)
        Next i

        'Do for Overheating
        chartSets.add(New clsChartData("Overheating", Me, DataType.comparison, chartType.ChtType.CompOverheating, "qryCompOverheating", "days", False, False))
        colNames = {"Overheating"}
        For Each sCol In capitalColNames
            chartSets("Overheating").data.add(New clsDataSeries(chartSets("Overheating"), sCol, scenarioCount, False, "", True, True))
            chartSets("Overheating").data(sCol).ReadComparisonSeries(dsQueries.Tables.Item("qryCompCapital"))
        Next


        ' Payback (dt built from comparison bar chart series

        chartSets.add(New clsChartData("Payback", Me, DataType.comparison, chartType.ChtType.Payback, "qryCompCostBreakdown", "Years", False, False))

        ' Built last among the main charts because it reads Costs and Capital.
        chartSets("Payback").data.add(New clsDataSeries(chartSets("Payback"), "Payback", scenarioCount, False, "", True, True))

        ' Payback uses the Costs and Capital dBaseLine series built above, so those charts must be
        ' built first. A value of -1 means it never pays back; 0 means no wait. Example: capital
        ' up 50 and running cost down 10 give 50 / 10 = 5. Scenario 0 always gets 0.
        For i = 0 To dsQueries.Tables.Item("qryTblSite_Sorted").Rows.Count() - 1
            'Payback Calc
            If chartSets("Costs").data("dBaseLine").yValues(i) = 0.0 Then
                ' costs are the same (marginal or no change) 
                If chartSets("Capital").data("dBaseLine").yValues(i) <= 0 Then
                    chartSets("Payback").data("Payback").yValues(i) = 0
                Else
                    ' Capital cost increase but operational costs were the same - infinite Payback
                    chartSets("Payback").data("Payback").yValues(i) = -1
                End If
            ElseIf chartSets("Costs").data("dBaseLine").yValues(i) > 0.0 Then
                ' costs increase
                chartSets("Payback").data("Payback").yValues(i) = -1
            ElseIf chartSets("Capital").data("dBaseLine").yValues(i) <= 0.0 Then
                ' Capital costs same or reduced - instant return 
                chartSets("Payback").data("Payback").yValues(i) = 0
            Else
                chartSets("Payback").data("Payback").yValues(i) = chartSets("Capital").data("dBaseLine").yValues(i) / -chartSets("Costs").data("dBaseLine").yValues(i)
            End If
            ' isAllZero, max and min are maintained only here for Payback. Any -1 result pulls min
            ' down to -1.
            If chartSets("Payback").data("Payback").yValues(i) <> 0 Then
                chartSets("Payback").data("Payback").isAllZero = False
            End If
            If chartSets("Payback").data("Payback").yValues(i) > chartSets("Payback").data("Payback").max Then
                chartSets("Payback").data("Payback").max = chartSets("Payback").data("Payback").yValues(i)
            End If
            If chartSets("Payback").data("Payback").yValues(i) < chartSets("Payback").data("Payback").min Then
                chartSets("Payback").data("Payback").min = chartSets("Payback").data("Payback").yValues(i)
            End If
        Next i

        ''Do for CO2 Breakdown
        chartSets.add(New clsChartData("CO2 Breakdown", Me, DataType.comparison, chartType.ChtType.CompCO2Breakdown, "qryCompCO2Breakdown", "tonnes CO2", False, False))
        ''add a line for each different energy object in the data
        For Each reportRow As DataRow In dsQueries.Tables("qryCompCO2Breakdown").Rows
            ' One series per distinct MyEnergyObjectDesc. Later rows with the same description are
            ' skipped because each series reads the whole table itself. Objects sharing a
            ' description share one series.
            Dim sEoName = reportRow("MyEnergyObjectDesc").ToString
            'test if this EO has already been added 
            If chartSets("CO2 Breakdown").data(sEoName) Is Nothing Then
                'this is a new EO: need to add it to the chart
                chartSets("CO2 Breakdown").data.add(New clsDataSeries(chartSets("CO2 Breakdown"), sEoName, scenarioCount, False, "", True, True))
                chartSets("CO2 Breakdown").data(sEoName).ReadComparisonSeries(dsQueries.Tables.Item("qryCompCO2Breakdown"))
            End If
        Next
        ''Totals row for CO2 Breakdown
        chartSets("CO2 Breakdown").data.add(New clsDataSeries(chartSets("CO2 Breakdown"), "Total", scenarioCount, False, "", True, False))
        ' sumAll is set before reading, so the Total series is read as a sum.
        chartSets("CO2 Breakdown").data("Total").sumAll = True
        chartSets("CO2 Breakdown").data("Total").ReadComparisonSeries(dsQueries.Tables.Item("qryCompCO2Breakdown"))

        ''Do for Fossil Breakdown
        chartSets.add(New clsChartData("Fossil Breakdown", Me, DataType.comparison, chartType.ChtType.CompCO2Breakdown, "qryCompFossilBreakdown", "MWh", False, False))
        ''add a line for each different energy object in the data
        For Each reportRow As DataRow In dsQueries.Tables("qryCompFossilBreakdown").Rows
            Dim sEoName = reportRow("MyEnergyObjectDesc").ToString
            'test if this EO has already been added 
            If chartSets("Fossil Breakdown").data(sEoName) Is Nothing Then
                'this is a new EO: need to add it to the chart
                chartSets("Fossil Breakdown").data.add(New clsDataSeries(chartSets("Fossil Breakdown"), sEoName, scenarioCount, False, "", True, True))
                chartSets("Fossil Breakdown").data(sEoName).ReadComparisonSeries(dsQueries.Tables.Item("qryCompFossilBreakdown"))
            End If
        Next
        ''Totals row for Fossil Breakdown
        chartSets("Fossil Breakdown").data.add(New clsDataSeries(chartSets("Fossil Breakdown"), "Total", scenarioCount, False, "", True, False))
        chartSets("Fossil Breakdown").data("Total").sumAll = True
        chartSets("Fossil Breakdown").data("Total").ReadComparisonSeries(dsQueries.Tables.Item("qryCompFossilBreakdown"))

        ''Do for Capital Breakdown
        chartSets.add(New clsChartData("Capital Breakdown", Me, DataType.comparison, chartType.ChtType.CompCapitalBreakdown, "qryCompCapitalBreakdown", "£k", False, False))
        ''add a line for each different energy object in the data
        For Each reportRow As DataRow In dsQueries.Tables("qryCompCapitalBreakdown").Rows
            Dim sEoName = reportRow("MyEnergyObjectDesc").ToString
            'test if this EO has already been added 
            If chartSets("Capital Breakdown").data(sEoName) Is Nothing Then
                'this is a new EO: need to add it to the chart
                chartSets("Capital Breakdown").data.add(New clsDataSeries(chartSets("Capital Breakdown"), sEoName, scenarioCount, False, "", True, True))
                chartSets("Capital Breakdown").data(sEoName).ReadComparisonSeries(dsQueries.Tables.Item("qryCompCapitalBreakdown"))
            End If
        Next
        ''Totals row for Capital Breakdown
        chartSets("Capital Breakdown").data.add(New clsDataSeries(chartSets("Capital Breakdown"), "Total", scenarioCount, False, "", True, False))
        chartSets("Capital Breakdown").data("Total").sumAll = True
        chartSets("Capital Breakdown").data("Total").ReadComparisonSeries(dsQueries.Tables.Item("qryCompCapitalBreakdown"))


        ''Do for Costs Breakdown
        chartSets.add(New clsChartData("Costs Breakdown", Me, DataType.comparison, chartType.ChtType.CompCostBreakdown, "qryCompCostBreakdown", "£k", False, False))
        ''add a line for each different energy object in the data
        For Each reportRow As DataRow In dsQueries.Tables("qryCompCostBreakdown").Rows
            Dim sEoName = reportRow("MyEnergyObjectDesc").ToString
            'test if this EO has already been added 
            If chartSets("Costs Breakdown").data(sEoName) Is Nothing Then
                'this is a new EO: need to add it to the chart
                chartSets("Costs Breakdown").data.add(New clsDataSeries(chartSets("Costs Breakdown"), sEoName, scenarioCount, False, "", True, True))
                chartSets("Costs Breakdown").data(sEoName).ReadComparisonSeries(dsQueries.Tables.Item("qryCompCostBreakdown"))
            End If
        Next
        ''Totals row for Costs Breakdown
        chartSets("Costs Breakdown").data.add(New clsDataSeries(chartSets("Costs Breakdown"), "Total", scenarioCount, False, "", True, False))
        chartSets("Costs Breakdown").data("Total").sumAll = True
        chartSets("Costs Breakdown").data("Total").ReadComparisonSeries(dsQueries.Tables.Item("qryCompCostBreakdown"))

        ''Do for Overheating Breakdown
        chartSets.add(New clsChartData("Overheating Breakdown", Me, DataType.comparison, chartType.ChtType.CompOverheatingBreakdown, "qryCompOverheatingBreakdown", "days", False, False))
        ''add a line for each different energy object in the data
        For Each reportRow As DataRow In dsQueries.Tables("qryCompOverheatingBreakdown").Rows
            Dim sEoName = reportRow("MyEnergyObjectDesc").ToString
            'test if this EO has already been added 
            If chartSets("Overheating Breakdown").data(sEoName) Is Nothing Then
                'this is a new EO: need to add it to the chart
                chartSets("Overheating Breakdown").data.add(New clsDataSeries(chartSets("Overheating Breakdown"), sEoName, scenarioCount, False, "", True, True))
                chartSets("Overheating Breakdown").data(sEoName).ReadComparisonSeries(dsQueries.Tables.Item("qryCompOverheatingBreakdown"))
            End If
        Next
        ''Totals row for Overheating Breakdown
        chartSets("Overheating Breakdown").data.add(New clsDataSeries(chartSets("Overheating Breakdown"), "Total", scenarioCount, False, "", True, False))
        chartSets("Overheating Breakdown").data("Total").sumAll = True
        chartSets("Overheating Breakdown").data("Total").ReadComparisonSeries(dsQueries.Tables.Item("qryCompOverheatingBreakdown"))
    End Sub


    'Main Run Query Function
    'Description: Calls private function queryEngine.Make to run queries
    'This will run through all required queries based on dataset general and tblGenEnergyObject
    'for queries that are hardcoded up the hierarchy must be added here in order and before run they will call Make themselves if required
    Public Sub UpdateQueries()

        UpdateQuery("qryEnergyBreakdownInput")

        UpdateCurrentScenarioEnergyImbalanceFlag()


        UpdateQuery("qryTblSite_Sorted")

        UpdateQuery("qrySiteEnergyObjects")

        'Chart Page
        UpdateQuery("qryEnergyBreakdownCurrent")


        '***Bar Carbon Comparator
        UpdateQuery("qryEnergyBreakdownCurrentAnnualCrossPlot")
        UpdateQuery("qryEnergyBreakdownCurrentAnnualCrossPlotTransposed")
        UpdateQuery("qryEnergyDeliveredCO2Current")
        UpdateQuery("qryEnergyDeliveredCO2CurrentAnnualCrossPlot")

        UpdateQuery("qryCompCO2Breakdown")
        UpdateQuery("qryCompCO2")

        UpdateQuery("qryCompFossilBreakdown")
        UpdateQuery("qryCompFossil")

        UpdateQuery("qryCompCostBreakdown")
        UpdateQuery("qryCompCost")

        UpdateQuery("qryCompCapitalBreakdown")
        UpdateQuery("qryCompCapital")

        UpdateQuery("qryCompOverheatingBreakdown")
        UpdateQuery("qryCompOverheating")

        'Update main chart data
        UpdateComparisonsData()


    End Sub

    ''' <summary>
    ''' Demand totals are negative, so the smallest value is the largest demand. Example: -250 gives
    ''' 250. An empty result or a DBNull value gives 0.
    ''' </summary>
    Public Function MaxEnergyDemand() As Double
        'Find the largest number represented on the current comparison graph
        Dim max As Double = 0
        UpdateQuery("qryEnergyDemandTotalsLargest")
        Try
            max = -CDbl(dsQueries.Tables.Item("qryEnergyDemandTotalsLargest").Rows(0).Item("MinOfSumOfAnnual"))
        Catch ex As Exception
            max = 0
        End Try

        Return max

    End Function
    ''' <summary>
    ''' The name must be a query known to the engine.
    ''' </summary>
    Public Sub UpdateQuery(ByVal sQueryName As String)
        queryEngine_.Make(sQueryName)

    End Sub

    ''' <summary>
    ''' iCount receives the row count; the rows stay in qryAvailableEnergyObjects.
    ''' </summary>
    Public Sub UpdateQryAvailableEnergyObjects(ByVal eoType As String, ByRef iCount As Integer)
        ''Create exe and Excecute query.
        '' iCount - returns number of records (energy objects) satifying query
        Dim qEnergyObjects As QryAvailableEnergyObjects
        qEnergyObjects = New QryAvailableEnergyObjects(dsCarbonMixer_, dsQueries, eoType)
        qEnergyObjects.execute()
        iCount = dsQueries.Tables.Item("qryAvailableEnergyObjects").Rows.Count


    End Sub


    ''' <summary>
    ''' Called only after the new row has been added to the current scenario, so Max always has at
    ''' least one value. The new row's own priority takes part. Example: existing 1, 2, 3 plus the
    ''' new row at -1 gives 4. A lone new row at -1 gives 0.
    ''' </summary>
    Private Function nextPriority() As Integer
        Dim maxPriority As Integer = ( _
            From s As dsCarbonMixerdb.tblSiteEnergyObjectsRow In dsCarbonMixer.tblSiteEnergyObjects _
            Where s.SiteID = CurrentScenario.SiteID _
            Select s.Priority).Max
        Return maxPriority + 1
    End Function

    ''' <summary>
    ''' returns the next unqiue id for this table - based on Max(ID) field
    ''' </summary>
    ''' <param name="tbl"></param>
    ''' <param name="sField"></param>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Shared Function IncrementID(ByRef tbl As DataTable, ByVal sField As String) As Integer
        Dim iResult As Object
        Dim iID As Integer

        iResult = tbl.Compute("Max(" & sField & ")", "")
        If iResult.Equals(System.DBNull.Value) Then
            'table is empty
            iID = 0
        Else
            Try
                iID = CInt(iResult) + 1
            Catch ex As Exception
                ' A Max that cannot convert to Integer also gives 0.
                iID = 0
            End Try
        End If
        Return iID
    End Function

    'sets the data in the table and makes this main dataset point to it
    Public Sub setProjectData(ByRef newProjectData As dsCarbonMixerdb)
        copyTableIntoCarbonMixer(newProjectData.tblCarbonMixerProject)
        copyTableIntoCarbonMixer(newProjectData.tblSite)
        copyTableIntoCarbonMixer(newProjectData.tblSiteEnergyObjects)
        copyTableIntoCarbonMixer(newProjectData.tblDefaultEnergyObjects)
    End Sub



    'set database data ------------------------------------------------------------
    Public Sub SetDatabaseData(ByRef newDatabaseData As dsCarbonMixerdb)
        For Each db_table As DataTable In newDatabaseData.Tables
            If DatabaseFile.isDatabaseTable(db_table.TableName) Then
                copyTableIntoCarbonMixer(db_table, db_table.TableName)
            End If
            Application.DoEvents()
        Next
    End Sub

#Region "create and update trees"
    ''' <summary>
    ''' Shows nodes down to level 0, sizes column 0 and turns redraw back on.
    ''' </summary>
    Public Sub PopulateEnergyObjectsTree(ByRef flexGridTree As C1FlexGrid)

        flexGridTree.AutoSizeCol(0)
        flexGridTree.Tree.Show(0)
        flexGridTree.Redraw = True

    End Sub

    ''' <summary>
    ''' gets all the data in the selected dataBranch, creates a node to contain it 
    ''' If the selected dataBranch has sub-branches, creates a node for each of these 
    ''' and creates sub-nodes for EACH entry in this level of the data tha contain the data for that node
    ''' Each new node needs, (might) need mapping to the data row(s) that it applies to 
    ''' - so that the right things happen when it's clicked on
    ''' </summary>
    ''' <param name="flexGridTree"></param>
    ''' <param name="dataBranch"></param>
    ''' <remarks></remarks>
    Friend Sub CreateBranch(ByRef flexGridTree As C1FlexGrid, ByRef dataBranch As clsDataQryBranch, ByVal sqlSearchString As String, ByVal iLevel As Integer)

        Dim i, j, iRowCount As Integer
        Dim returnDs As New DataSet
        Dim myRow As DataRow
        Dim sCurrentDataTable As String = "qryResults" & iLevel.ToString

        iRowCount = flexGridTree.Rows.Count  'increases as branches added so must be set up outside loop
        'count through each row that is the result of the sql produced by the previous branch level.
        For i = 0 To returnDs.Tables(sCurrentDataTable).Rows.Count - 1
            'add the row to display in the tree for this result row, but only if the name is not hidden as per the xml file.
            iRowCount = flexGridTree.Rows.Count
            flexGridTree.Rows.Add()
            flexGridTree.Rows.Item(iRowCount).IsNode = True
            flexGridTree.Rows.Item(iRowCount).Node.Level = iLevel
            flexGridTree(iRowCount, 0) = dataBranch.name
            'if a particular column should be  displayed with the text (e.g. Name) then do it.
            If dataBranch.colToShowWithName >= 0 Then
                flexGridTree(iRowCount, 1) = returnDs.Tables(sCurrentDataTable).Rows(i)(dataBranch.colToShowWithName)
            End If

            'do for each of the other columns in the results of the query - 
            ' but not the one with the name in it 
            For j = 0 To returnDs.Tables(sCurrentDataTable).Columns.Count - 1
                If Not (j = dataBranch.colToShowWithName And dataBranch.hideNameColInData) Then
                    iRowCount = flexGridTree.Rows.Count
                    flexGridTree.Rows.Add()
                    flexGridTree(iRowCount, 0) = returnDs.Tables(sCurrentDataTable).Columns(j).ColumnName
                    flexGridTree(iRowCount, 1) = returnDs.Tables(sCurrentDataTable).Rows(i)(j)
                End If
            Next

            'do for each sub-branch of this branch
            For Each myRow In returnDs.Tables(sCurrentDataTable).Rows

                Dim subData As clsDataQryBranch
                For Each subData In dataBranch.subData
                    'get the result from this level to use as the sql search string  for the next
                    Dim nextSearchString As String = returnDs.Tables(sCurrentDataTable).Rows(i)(subData.sqlSearchColumn).ToString()
                    If nextSearchString <> "" Then
                        nextSearchString = """" & nextSearchString & """"
                    End If
                    'create a new branch of the tree for each sub-branch of the dataset with search string calculated above
                    CreateBranch(flexGridTree, subData, nextSearchString, iLevel + 1)
                Next subData
            Next


        Next i


    End Sub


#End Region

#Region "Scenario Actions"

    Public Function isUniqueScenarioName(ByVal sNewName As String) As Boolean
        Return Not dsCarbonMixer.tblSite.ScenarioExists(sNewName)
    End Function

    ''' <summary>
    ''' A duplicate name throws. An order of -1 skips reordering. The fuel table, incentives table
    ''' and build date set in Create are overwritten when copying from the current scenario.
    ''' </summary>
    Public Function AddScenario(ByVal scenarioName As String, _
                                Optional ByVal description As String = "", _
                                Optional ByVal isBaseline As Boolean = False, _
                                Optional ByVal baselineName As String = "", _
                                Optional ByVal isCopyCurrentScenario As Boolean = True, _
                                Optional ByVal order As Integer = -1) As Scenario
        If dsCarbonMixer.tblSite.ScenarioExists(scenarioName) Then
            Throw New Exception("A scenario called " & scenarioName & " already exists")
        Else
            If Not order = -1 Then
                ' Runs before Create so the new scenario takes the freed position.
                reorderScenarios(order)
            End If
            AddScenario = Scenario.Create(dsCarbonMixer, scenarioName, description, "", isBaseline, baselineName, "UK Feed-in Tariffs 2010", New Date(2010, 4, 1), order)
            ' copy Fueltable and incentivesTable and build date from current scenario if required
            If isCopyCurrentScenario And Not CurrentScenario Is Nothing Then
                AddScenario.FuelTable = CurrentScenario.FuelTable
                AddScenario.IncentivesTable = CurrentScenario.IncentivesTable
                AddScenario.BuildDate = CurrentScenario.BuildDate
                copyAllEnergySystemsBetweenScenarios(CurrentScenario.SiteID, AddScenario.SiteID)
            End If

            SetCurrentScenario(AddScenario.SiteID)
            ' Does not add to the undo stack.
            Refresh_All(True, False)
        End If
    End Function
    ''' <summary>
    ''' Example: orders 0, 1, 2 with newOrder 1 become 0, 2, 3, leaving 1 free.
    ''' </summary>
    Private Sub reorderScenarios(ByVal newOrder As Integer)
        For Each scen As Scenario In scenarios
            If scen.Order >= newOrder Then
                scen.Order += 1
            End If
        Next
    End Sub
    ''' <summary>
    ''' Priority, load, position and isCurrent are copied as they are; only the SiteID changes.
    ''' </summary>
    Private Sub copyAllEnergySystemsBetweenScenarios(ByVal oldScenarioId As Integer, ByVal newScenarioId As Integer)
        Dim oldScenarioSystems As EnergySystemCollection = dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(oldScenarioId)
        Dim newDsHandler As New DatasetHandler(dsCarbonMixer)
        For Each oldEnSys As EnergySystem In oldScenarioSystems
            newDsHandler.addRowToSiteEnergyObjects(oldEnSys.Description, oldEnSys.EnergyObjectName, oldEnSys.EnergyObjectType, _
                                                   newScenarioId, oldEnSys.Quantity, oldEnSys.Priority, oldEnSys.Load, _
                                                   oldEnSys.xPos, oldEnSys.yPos, oldEnSys.zPos, oldEnSys.isCurrent)
        Next

    End Sub
    ''' <summary>
    ''' Tries "&lt;name&gt; - Copy", then "Copy (2) of &lt;name&gt;", "Copy (3) of &lt;name&gt;" and
    ''' so on until unused. Throws NullReferenceException when there is no current scenario.
    ''' </summary>
    Public Function GetNewScenarioName() As String
        Dim suffix As Integer
        Dim sCopy As String
        Dim newName As String
        suffix = 2
        sCopy = CurrentScenario.SiteName
        newName = sCopy & " - Copy"
        'this shouldn't happen if the current scenario name doesn't but this actually checks
        While CInt(dsCarbonMixer_.tblSite.Compute("Count(SiteName)", "SiteName ='" & Utils.escapeString(newName) & "'")) <> 0
            newName = "Copy (" & suffix.ToString & ") of " & sCopy
            suffix += 1
        End While
        GetNewScenarioName = newName
    End Function
    ''' <summary>
    ''' Suffix match, case-sensitive.
    ''' </summary>
    Public Function isClimateLiteBuilding(ByVal buildingName As String) As Boolean
        If buildingName.EndsWith(": CL Building") Then
            isClimateLiteBuilding = True
        Else : isClimateLiteBuilding = False
        End If
    End Function
    ''' <summary>
    ''' Also makes the scenario's current energy system current when it has any. The imbalance flag
    ''' is recalculated after the queries refresh.
    ''' </summary>
    Public Sub SetCurrentScenario(ByVal siteId As Integer)
        Dim currentScn As Scenario = scenarios.ItemBySiteID(siteId)
        currentScn.makeCurrent()
        If dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(currentScn.SiteID).Count > 0 Then
            SetCurrentEnergySystem(currentScn.CurrentSiteEnergyObjectName)
        End If

        UpdateQuery("qryTblSite_Sorted")
        UpdateQuery("qrySiteEnergyObjects")
        UpdateCurrentScenarioEnergyImbalanceFlag()
    End Sub


    ''' <summary>
    ''' Unlike the SiteID overload, this refreshes only qrySiteEnergyObjects and leaves the current
    ''' energy system and the imbalance flag alone.
    ''' </summary>
    Public Sub SetCurrentScenario(ByVal scenarioName As String)
        Dim currentScn As Scenario = scenarios(scenarioName)
        currentScn.makeCurrent()
        UpdateQuery("qrySiteEnergyObjects")
    End Sub

    Public Sub SetCurrentEnergySystem(ByVal siteEnergyObjectName As String)
        enSystems(siteEnergyObjectName).makeCurrent()
    End Sub

#End Region

#Region "EnergySystem Actions"
    Public ReadOnly Property CurrentEnSys As EnergySystem
        Get
            Return dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystem(CurrentScenario.CurrentSiteEnergyObjectName)
        End Get
    End Property
    Public ReadOnly Property scenarios() As ScenarioCollection
        Get
            Return dsCarbonMixer.tblSite.GetScenarios()
        End Get
    End Property
    ''' <summary>
    ''' Can be Nothing; after the parameterless constructor CurrentSiteID is -1.
    ''' </summary>
    Public ReadOnly Property CurrentScenario() As Scenario
        Get
            Return dsCarbonMixer.tblSite.GetScenario(dsCarbonMixer.tblCarbonMixerProject.CurrentSiteID)
        End Get
    End Property
    Public ReadOnly Property enSystems() As EnergySystemCollection
        Get
            Return dsCarbonMixer.tblSiteEnergyObjects.GetAllEnergySystemsInProject()
        End Get
    End Property
    Public ReadOnly Property enSystemsCurrent() As EnergySystemCollection
        Get
            Return dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(CurrentScenario.SiteID)
        End Get
    End Property
    ''' <summary>
    ''' Default property, so cmData(siteID) returns that scenario's energy systems.
    ''' </summary>
    Default Public ReadOnly Property getEnergySystems(ByVal siteID As Integer) As EnergySystemCollection
        Get
            Return dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(siteID)
        End Get
    End Property

    ''' <summary>
    ''' An unknown name returns Nothing, while the EnergyObject overload throws on Nothing.
    ''' </summary>
    Public Function AddEnergySystemToCurrentScenario(ByVal energyObjectName As String, _
                                                     Optional ByVal quantity As Double = 1, _
                                                     Optional ByVal label As String = Nothing, _
                                                     Optional ByVal initialPriority As Integer = -1, _
                                                     Optional ByRef autoRank As Boolean = True, _
                                                     Optional ByVal loadPct As Double = 1) As EnergySystem
        Dim eo As EnergyObject = EnergyObjectManager.GetEnergyObjectByName(energyObjectName)
        If Not eo Is Nothing Then
            Return AddEnergySystemToCurrentScenario(eo, quantity, label, initialPriority, autoRank, loadPct)
        Else
            Return Nothing
        End If

    End Function

    Public Function AddEnergySystemToCurrentScenario(ByVal eo As EnergyObject, _
                                                     Optional ByVal quantity As Double = 1, _
                                                     Optional ByVal label As String = Nothing, _
                                                     Optional ByVal initialPriority As Integer = -1, _
                                                     Optional ByRef autoRank As Boolean = True, _
                                                     Optional ByVal loadPct As Double = 1) As EnergySystem
        If eo Is Nothing Then
            Throw New Exception("No energy object (clsCmData.AddEnergySystem)")
        End If
        If CurrentScenario Is Nothing OrElse scenarios.Count = 0 Then
            'it shouldn't happen that the scenario is not
            Throw New Exception("Cannot add energy system - there are no scenarios in the project")
        End If
        '2) create new energy system row
        If label Is Nothing Then label = eo.EnergyObjectDescription
        Dim newEnSys As EnergySystem
        Dim dsCmHandler As New DatasetHandler(dsCarbonMixer)
        newEnSys = EnergySystem.fromDataRow(dsCmHandler.addRowToSiteEnergyObjects(label, eo.EnergyObjectName, eo.EnergyObjectType, _
                                                                    CurrentScenario.SiteID, quantity, initialPriority, loadPct, _
                                                                    0, 0, 0, False))
        ' The row is stored first with initialPriority, which may be -1, and fixed up here.
        ' nextPriority needs the row to exist.
        If initialPriority < 0 Then
            'set new priority to 1 more than next highest priority
            newEnSys.Priority = nextPriority()
        End If
        newEnSys.makeCurrent()

        'need to select an appropriate place to put this energy object on the screen
        EnergyObjectArranger.findLocationForNewSystem(newEnSys, getEnergySystems(CurrentScenario.SiteID))

        UpdateQuery("qrySiteEnergyObjects")
        UpdateQuery("qrySiteEnergyObjectsAll")
        ' Must follow the two query updates above, because rankNewPriority reads
        ' qrySiteEnergyObjects and expects the new row to be in it.
        If autoRank Then rankNewPriority() 'update priority if this is the first data entry into table
        Return newEnSys
    End Function

    ''' <summary>
    ''' Only these four fields are copied from enSysTemp. Priority, position and SiteID stay
    ''' unchanged.
    ''' </summary>
    Public Sub UpdateEnergySystemInScenario(ByRef enSysTemp As EnergySystem)
        'note enSysTemp will have been edited with new data 
        Dim enSys As EnergySystem = enSystems(enSysTemp.SiteEnergyObjectName)
        With enSys
            .EnergyObjectName = enSysTemp.EnergyObjectName
            .Description = enSysTemp.Description
            .Quantity = enSysTemp.Quantity
            .Load = enSysTemp.Load
        End With

        UpdateQuery("qrySiteEnergyObjects")
    End Sub

    ''' <summary>
    ''' The collection is read once before any deletion.
    ''' </summary>
    Private Sub removeAllEnergySystemsInScenario(ByRef scen As Scenario)
        Dim enSystemCollection As EnergySystemCollection
        enSystemCollection = dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(scen.SiteID)
        For Each enSys As EnergySystem In enSystemCollection
            RemoveEnergySystem(enSys)
        Next
    End Sub
    ''' <summary>
    ''' The next system is found before the delete, because the lookup counts and compares against
    ''' the row being removed.
    ''' </summary>
    Public Sub RemoveEnergySystem(ByRef enSys As EnergySystem)
        'if we are deleting the current energy system first need to pick up a new energy system to make current
        Dim nextEnSys As EnergySystem = getNextEnergySystemAfterDeletion(enSys)
        If Not nextEnSys Is Nothing Then nextEnSys.makeCurrent()
        dsCarbonMixer.tblSiteEnergyObjects.DeleteEnergySystem(enSys)
        UpdateQuery("qrySiteEnergyObjects")
    End Sub

    ''' <summary>
    ''' The count includes the system being deleted, so 1 means it is the last one.
    ''' </summary>
    Private Function getNextEnergySystemAfterDeletion(ByRef prevEnSys As EnergySystem) As EnergySystem
        'returns the next energy system based on priority order
        If dsCarbonMixer.tblSiteEnergyObjects.GetEnergySystemsOnSite(prevEnSys.SiteID).Count <= 1 Then
            'There are no energy systems left on the site
            Return Nothing
        End If
        Dim nextEnSys As EnergySystem = getNextHigherPriorityEnergySystem(prevEnSys)
        If nextEnSys Is Nothing Then
            nextEnSys = getNextLowerPriorityEnergySystem(prevEnSys)
        End If
        Console.WriteLine("deleting energy system with priority " & prevEnSys.Priority & _
                          ", priority " & nextEnSys.Priority & " should become the current energy system")
        Return nextEnSys

    End Function
    ''' <summary>
    ''' Greater-or-equal priority, excluding itself, so a tie is picked before any higher number.
    ''' </summary>
    Private Function getNextHigherPriorityEnergySystem(ByVal prevEnSys As EnergySystem) As EnergySystem
        Dim myQuery = From eo In dsCarbonMixer.tblSiteEnergyObjects _
                          Where eo.SiteID = prevEnSys.SiteID And eo.Priority >= prevEnSys.Priority And eo.SiteEnergyObjectName <> prevEnSys.SiteEnergyObjectName _
                          Order By eo.Priority Ascending _
                          Select eo.SiteEnergyObjectName
        If myQuery.Count > 0 Then
            Return enSystems(myQuery.First)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Strictly lower priority; descending order gives the nearest one.
    ''' </summary>
    Private Function getNextLowerPriorityEnergySystem(ByVal prevEnSys As EnergySystem) As EnergySystem
        Dim myQuery = From eo In dsCarbonMixer.tblSiteEnergyObjects _
                          Where eo.SiteID = prevEnSys.SiteID And eo.Priority < prevEnSys.Priority _
                          Order By eo.Priority Descending _
                          Select eo.SiteEnergyObjectName
        If myQuery.Count > 0 Then
            Return enSystems(myQuery.First)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' An unknown SiteID does nothing. The energy systems and special buildings go first, then the
    ''' current scenario moves on, and only then is the site row deleted.
    ''' </summary>
    Public Sub RemoveScenario(ByVal SiteID As Integer)
        Dim scen As Scenario = scenarios.ItemBySiteID(SiteID)
        If scen IsNot Nothing Then
            removeAllEnergySystemsInScenario(scen)
            removeSpecialBuildingsFromScenario(scen)
            changeCurrentScenario(scen)
            dsCarbonMixer.tblSite.DeleteScenario(scen.SiteID)
            UpdateQuery("qryTblSite_Sorted")
            UpdateQuery("qrySiteEnergyObjects")
        End If
    End Sub
    ''' <summary>
    ''' Example: SiteID 7 matches names ending in " - Scn 7: CL Building", across all energy systems
    ''' in the project.
    ''' </summary>
    Private Sub removeSpecialBuildingsFromScenario(ByRef scen As Scenario)
        Dim suffix As String = " - Scn " & scen.SiteID.ToString & ": CL Building"
        For Each enSys As EnergySystem In enSystems
            If enSys.EnergyObjectName.EndsWith(suffix) Then
                eoManager_.RemoveEnergyObject(enSys.EnergyObjectName)
            End If
        Next
    End Sub
    ''' <summary>
    ''' When this is the only scenario, CurrentSiteID is left unchanged.
    ''' </summary>
    Private Sub changeCurrentScenario(ByVal prevScenario As Scenario)
        Dim nextScen As Scenario = getNextScenarioAfterDeletion(prevScenario)
        If Not nextScen Is Nothing Then dsCarbonMixer.tblCarbonMixerProject.CurrentSiteID = nextScen.SiteID

    End Sub
    ''' <summary>
    ''' Prefers the nearest later scenario by Order, otherwise the nearest earlier one.
    ''' </summary>
    Private Function getNextScenarioAfterDeletion(ByRef prevScenario As Scenario) As Scenario
        If scenarios.Count <= 1 Then
            Return Nothing
        End If
        Dim nextScen As Scenario = getNextHigherOrderScenario(prevScenario.Order)
        If nextScen Is Nothing Then
            nextScen = getNextLowerOrderScenario(prevScenario.Order)
        End If
        Console.WriteLine("deleted scenario at position " & prevScenario.Order & _
                          ", position " & nextScen.Order & " should become the current scenario")
        Return nextScen
    End Function
    Private Function getNextHigherOrderScenario(ByVal prevScenarioOrder As Integer) As Scenario
        Dim myQuery = From scen In dsCarbonMixer.tblSite _
                          Where scen.Order > prevScenarioOrder _
                          Order By scen.Order Ascending
        If myQuery.Count > 0 Then
            Return scenarios.ItemBySiteID(myQuery.First.SiteID)
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Ascending order followed by Last gives the highest Order below prevScenarioOrder.
    ''' </summary>
    Private Function getNextLowerOrderScenario(ByVal prevScenarioOrder As Integer) As Scenario
        Dim myQuery = From scen In dsCarbonMixer.tblSite _
                          Where scen.Order < prevScenarioOrder _
                          Order By scen.Order Ascending
        If myQuery.Count > 0 Then
            Return scenarios.ItemBySiteID(myQuery.Last.SiteID)
        Else
            Return Nothing
        End If
    End Function

    ''' <summary>
    ''' Only the sorted query is refreshed; the comparison charts stay unchanged until UpdateQueries
    ''' runs.
    ''' </summary>
    Public Sub SwapScenarioOrder(ByVal siteID1 As Integer, ByVal siteID2 As Integer)
        Dim scen1 As Scenario = dsCarbonMixer.tblSite.GetScenario(siteID1)
        Dim scen2 As Scenario = dsCarbonMixer.tblSite.GetScenario(siteID2)
        Dim orderTemp As Integer = scen1.Order
        scen1.Order = scen2.Order
        scen2.Order = orderTemp
        UpdateQuery("qryTblSite_Sorted")
    End Sub



#End Region


    Private Sub EnergySystemsDebug()
        System.Diagnostics.Debug.Listeners.Add(New TextWriterTraceListener(Console.Out))
        If enSystems.Count <> dsCarbonMixer.tblSiteEnergyObjects.Rows.Count Then
        End If
        Dim i As Integer
        Dim row As DataRow
        For i = 0 To enSystems.Count - 1
            row = dsCarbonMixer.tblSiteEnergyObjects.Rows(i)
        Next
    End Sub

    ''' <summary>
    ''' Rows.Find needs a primary key on qrySiteEnergyObjects. A missing row gives -1 from
    ''' findRowIndex.
    ''' </summary>
    Public Function currentEnSysRow() As Integer
        With dsQueries
            Return findRowIndex(.Tables("qrySiteEnergyObjects"), .Tables("qrySiteEnergyObjects").Rows.Find(CurrentEnSys.SiteEnergyObjectName))
        End With
    End Function

    ''' <summary>
    ''' Matches by reference, not by value, so the row must come from tbl itself.
    ''' </summary>
    Public Function findRowIndex(ByVal tbl As DataTable, ByVal tblRow As DataRow) As Integer
        Dim i As Integer
        For i = 0 To tbl.Rows.Count - 1
            If ReferenceEquals(tbl.Rows(i), tblRow) Then
                Return i
            End If
        Next
        Return -1
    End Function

    ''' <summary>
    ''' Keeps the priority order of qrySiteEnergyObjects after a record is added. It assumes the
    ''' query is sorted and the new record is its last row. The new record goes after the last old
    ''' "10-Building" row, then after any old rows whose EnergyObjectType text is not greater than
    ''' its own. Every row is then renumbered from 1. Example: old types "10-Building", "20-a",
    ''' "40-b" and new "30-c" give priorities 1, 2, 4 for the old rows and 3 for the new one.
    ''' </summary>
    Private Sub rankNewPriority()
        'Called when a new row of qrysiteenergyobjects is added
        Dim i As Integer
        Dim j As Integer
        Dim iBuildingStart As Integer
        Dim iRowCount As Integer
        ''Retrieve current data from qrysiteenergyobjects
        With dsQueries.Tables.Item("qrySiteEnergyObjects")
            iRowCount = .Rows.Count
            If iRowCount < 2 Then
                'Just one row so no need to reprioritise
                Exit Sub
            Else
                ' If no old row is a building, iBuildingStart stays 1, so the search below starts
                ' at row 0.
                iBuildingStart = 1
                For i = iRowCount - 2 To 0 Step -1
                    If .Rows(i).Item("EnergyObjectType").ToString = "10-Building" Then
                        iBuildingStart = i + 2
                        Exit For
                    End If
                Next i
                ''Identify where to put new record (New records are added to bottom of table in sort order)
                ''New record will be in last row, old records in rows 0 to (Number of rows -2)
                For i = iBuildingStart - 1 To iRowCount - 2
                    ' This is a string comparison, so type codes order by their text, not by
                    ' number.
                    If .Rows(iRowCount - 1).Item("EnergyObjectType").ToString < .Rows(i).Item("EnergyObjectType").ToString Then
                        Exit For 'Insert new record between i -1 and i
                    Else
                        iBuildingStart = i + 2
                    End If
                Next i
                ''Reprioritise
                For j = 0 To iBuildingStart - 2
                    ' Priorities are written to tblSiteEnergyObjects through the row index of the
                    ' query table. The query is refreshed only after all writes, so the indexes
                    ' stay valid while renumbering.
                    tblSiteEnergyObjectsRow(j).Item("Priority") = j + 1
                Next j
                ''New line of data in iPriority
                tblSiteEnergyObjectsRow(iRowCount - 1).Item("Priority") = iBuildingStart
                For j = iBuildingStart - 1 To iRowCount - 2
                    tblSiteEnergyObjectsRow(j).Item("Priority") = j + 2
                Next
            End If

            'Refresh qrysiteenergyobjects
            UpdateQuery("qrySiteEnergyObjects")
        End With
    End Sub


    ''' <summary>
    ''' Maps a row index of qrySiteEnergyObjects to the matching tblSiteEnergyObjects row by
    ''' SiteEnergyObjectName. Returns Nothing when no row has that name.
    ''' </summary>
    Private Function tblSiteEnergyObjectsRow(ByVal iRow As Integer) As DataRow
        ''Returns tblSiteEnergyObjects corresponding to row in EnergyObjectUserControl - not a CM variable as is a temp row (from query)
        Dim sKey As String = dsQueries.Tables("qrySiteEnergyObjects").Rows(iRow).Item("SiteEnergyObjectName").ToString
        Return dsCarbonMixer_.tblSiteEnergyObjects.FindBySiteEnergyObjectName(sKey)

    End Function


    Public Sub SwapEnergyObjectPriorities(ByVal eoName1 As String, ByVal eoName2 As String)
        ''Purpose: swap reorder priorities of two energy objects
        Dim eoRow1 As dsCarbonMixerdb.tblSiteEnergyObjectsRow = dsCarbonMixer.tblSiteEnergyObjects.FindBySiteEnergyObjectName(eoName1)
        Dim eoRow2 As dsCarbonMixerdb.tblSiteEnergyObjectsRow = dsCarbonMixer.tblSiteEnergyObjects.FindBySiteEnergyObjectName(eoName2)
        Dim iPriorityTemp As Integer

        iPriorityTemp = eoRow1.Priority
        eoRow1.Priority = eoRow2.Priority
        eoRow2.Priority = iPriorityTemp
        ''refresh data
        UpdateQuery("qrySiteEnergyObjects")
    End Sub

    'Public Methods for updating all data after one of updating functions above-------------------------------------------------------------------
    Public Sub Refresh_ScenarioChange()
        '' This is performed when any scenario change is made which does not change number of scenarios (e.g. donor site changed)
        UpdateQueries()
    End Sub


    ''' <summary>
    ''' qrySiteEnergyObjects runs before UpdateQueries and again after it, as the comment below
    ''' requires. The undo snapshot is taken after every query has run, so it holds current results.
    ''' </summary>
    Public Sub Refresh_All(Optional ByVal refreshControls As Boolean = True, Optional ByVal bAddToUndoStack As Boolean = True)
        ''Purpose: 1. Update database layer =  all queries run (once only)
        ''         2. Update user interface layer     

        ''Update record of all scenarios in project
        UpdateQuery("qryTblSite_Sorted")
        UpdateQuery("qrySiteEnergyObjects")

        UpdateQueries()

        ''Update energy System tables (note qrysiteenergyobjects cannot be updated          before all other Queries updated due to domino effect
        UpdateQuery("qrySiteEnergyObjects")


        If refreshControls Then
            ''User interface layer-----------------------------------------------------
            RaiseEvent RefreshCMControls(Me, New EventArgs)

        End If
        'Add to undo Stack
        If bAddToUndoStack Then
            ' The snapshot is a deep copy, so later edits to this instance do not change it.
            Dim cmdd As New CommandDefault(deepClone(), "")
            RaiseEvent AddToUndoStack(cmdd)
        End If

    End Sub

    ''' <summary>
    ''' Gives the presumed filename for the current scenario - assumes 1 scenario per database for now  
    ''' (so will fail if the filename is changed!)
    ''' </summary>
    ''' <returns></returns>
    ''' <remarks></remarks>
    Public Function getDatabaseFilename() As String
        ' Joins with "\" without checking whether sDatabaseFolder already ends in one.
        Return sDatabaseFolder & "\" & dsCarbonMixer.tblCarbonMixerProject.TheRow.Database
    End Function

    'Use CarbonMixerProject row to get siteid value of current Scenario
    Public Function GetSiteId(ByVal siteName As String) As Integer
        For Each row As dsCarbonMixerdb.tblSiteRow In dsCarbonMixer.tblSite
            If row.SiteName.Equals(siteName) Then
                Return row.SiteID

            End If
        Next
        Return -1
    End Function

#Region "current energy imbalance"

    ''' <summary>
    ''' With no current scenario the flag is False.
    ''' </summary>
    Public Sub UpdateCurrentScenarioEnergyImbalanceFlag()
        If CurrentScenario Is Nothing Then
            currentScenarioUnbalanced = False
        Else : currentScenarioUnbalanced = Not isCurrentScenarioBalanced()
        End If
    End Sub

    Public Function isCurrentScenarioBalanced() As Boolean
        'runs the query to find how balanced the current scenario is
        UpdateQuery("qryCurrentScenarioEnergyImbalance")

        ' Balanced means the imbalance query returned no rows.
        If dsQueries.Tables("qryCurrentScenarioEnergyImbalance").Rows.Count = 0 Then
            Return True
        Else : Return False
        End If
    End Function

#End Region

    ''' <summary>
    ''' Rows are deleted backwards so indexes stay valid when newly added rows are removed outright.
    ''' Values are copied by position through ItemArray, so both tables need the same column order.
    ''' </summary>
    Private Sub copyTableIntoCarbonMixer(ByRef sourceTable As DataTable, Optional ByVal destinationTableName As String = "")
        Dim dtDest As DataTable
        Dim iRow As Integer
        Dim newRow As DataRow

        If destinationTableName.Equals("") Then
            'didn't specify the destination name so assume the other one
            destinationTableName = sourceTable.TableName
        End If

        dtDest = dsCarbonMixer_.Tables(destinationTableName)

        ' Copying a table onto itself would delete its own rows before reading them.
        If dtDest Is sourceTable Then
            Throw New Exception("Error - Copying to the same object (" & destinationTableName & ")")
        End If

        'Remove all records in destination
        For iRow = dtDest.Rows.Count - 1 To 0 Step -1
            'NB - Should be able to copy rows from one DS to another but not working for some reason
            dtDest.Rows(iRow).Delete()
        Next

        'copy data from source and put in destination
        Try
            ' Errors here go to a message box and are not rethrown. The destination can be left
            ' with its old rows deleted and only some new ones added. Errors during the deletion
            ' above propagate.
            For iRow = 0 To sourceTable.Rows.Count - 1
                newRow = dtDest.NewRow
                newRow.ItemArray = sourceTable.Rows(iRow).ItemArray
                dtDest.Rows.Add(newRow)
            Next iRow

            'Copy data from local table to required table in dsCarbonMixer
            dtDest.AcceptChanges2(QueryEngine.DependencyChecker)
        Catch ex As Exception
            MsgBox("cmData.CopyTableIntoCarbonMixer: error copying table " & destinationTableName & vbCrLf & "(" & ex.Message & ")")
        End Try


    End Sub


#Region "default energy objects"
    ''' <summary>
    ''' Falls back to the first available energy object when no default is set or the stored name is
    ''' not in tblEnergyObjects.
    ''' </summary>
    Public Function getDefaultEnergyObject(ByVal energyObjectType As EnergyObjectType) As EnergyObject
        Dim eoName As String = dsCarbonMixer.tblDefaultEnergyObjects.GetDefault(energyObjectType)
        If (eoName Is Nothing) OrElse (dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(eoName) Is Nothing) Then
            'no default is set for eoType or the one that is set is bogus
            'use the first energy objects
            eoName = getFirstEnergyObjectName(energyObjectType)
        End If
        Return eoManager_.GetEnergyObjectByName(eoName)
    End Function

    Public Function getFirstEnergyObjectName(ByVal energyObjectType As EnergyObjectType) As String
        Dim numberAvailable As Integer
        UpdateQryAvailableEnergyObjects(energyObjectType.ToString, numberAvailable)
        ' Throws IndexOutOfRangeException when no energy object of this type is available.
        Return dsQueries.Tables.Item("qryAvailableEnergyObjects").Rows(0).Item("EnergyObjectName").ToString
    End Function

    Public Sub setDefaultEnergySystem(ByVal EnergyObjectType As EnergyObjectType, ByVal EnergyObjectName As String)
        'when you set a new default energy object you set it as the default
        dsCarbonMixer.tblDefaultEnergyObjects.SetDefault(EnergyObjectType, EnergyObjectName)
    End Sub
#End Region

#Region "energy objects deleted or modified"
    'should be called when the EnergyObjectManager (in common) is called to delete an energy object. 
    'this makes sure the tables in the energy object database are updated (so that other databases can be compared correctly)
    Public Sub energyObjectDeleted(ByVal energyObjectName As String)
        Dim genEnergyObj As DataRow = getGenEnergyObjectRow(energyObjectName)
        If Not genEnergyObj Is Nothing Then
            Dim dtGenEnergyObject As DataTable = dsCarbonMixer.Tables("tblGenEnergyObject")
            'actually delete it
            genEnergyObj.Delete()
            ' AcceptChanges removes the deleted row from the table at once.
            dtGenEnergyObject.AcceptChanges()
        End If
    End Sub
    'returns the energy object row with the correct name if it exists in tblGenEnergyObject (otherwise returns nothing)
    Public Function getGenEnergyObjectRow(ByVal energyObjectName As String) As DataRow
        Return dsCarbonMixer.tblGenEnergyObject.FindByEnergyObjectName(energyObjectName.Replace("'", "''"))
    End Function
    'should be called when the EnergyObjectManager (in common) is called to modify an energy against default task. 
    Public Sub energyObjectModified(ByVal energyObjectName As String)
        ' Adds the name only once; repeated calls change nothing.
        If getGenEnergyObjectRow(energyObjectName) Is Nothing Then
            'if the modified energy object wasn't already modified, add it to tblgenenergyobject
            Dim genEnergyObject As dsCarbonMixerdb.tblGenEnergyObjectRow = dsCarbonMixer.tblGenEnergyObject.AddtblGenEnergyObjectRow(energyObjectName)
            genEnergyObject.Table.AcceptChanges()
        End If
    End Sub


    Public ReadOnly Property dsCarbonMixer() As dsCarbonMixerdb
        Get
            Return dsCarbonMixer_
        End Get
    End Property

    Public ReadOnly Property EnergyObjectManager() As EnergyObjectManager
        Get
            Return eoManager_
        End Get
    End Property
    Public ReadOnly Property QueryEngine() As QueryUpdater
        Get
            Return queryEngine_
        End Get
    End Property
#End Region

#Region "new comparisons properties"

    ''' <summary>
    ''' Setting this does not rebuild queryEngine_, which keeps its old DataSet. CopyInPlace
    ''' rebuilds the engine after setting it.
    ''' </summary>
    Public Property dsQueries() As DataSet
        Get
            Return dsQueries_
        End Get
        Set(ByVal value As DataSet)
            dsQueries_ = value
        End Set
    End Property

#End Region
End Class
