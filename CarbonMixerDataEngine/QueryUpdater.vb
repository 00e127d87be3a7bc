''' <summary>
''' Each public Qry field is a runnable query. Make finds it by reflection, so a field's name must
''' equal its result table name with "qry" changed to "Qry" (table qryCompCO2 uses field
''' QryCompCO2).
''' </summary>
Public Class QueryUpdater
    Dim dsCarbonMixer As New dsCarbonMixerdb
    Dim dsQueries As DataSet

    Public QryUKFeedInTariff As QryUKFeedInTariff
    Public QryUKFeedInTariffCurrent As QryUKFeedInTariffCurrent
    Public QryAvailableLightingSystems As QryAvailableLightingSystems
    Public QryTblSite_Sorted As QryTblSite_Sorted
    Public QrySiteEnergyObjectsAll As QrySiteEnergyObjectsAll
    Public QrySiteEnergyObjects As QrySiteEnergyObjects
    Public QryEnergyDeliveredCO2Std As QryEnergyDeliveredCO2Std
    Public QryEnergyDeliveredCO2Bonus As QryEnergyDeliveredCO2Bonus
    Public QryTotals As QryTotals
    Public QryEnergyBreakdown As QryEnergyBreakdown
    Public QryEnergyBreakdownCurrent As QryEnergyBreakdownCurrent
    Public QryEnergyDeliveredCO2AllScenarios As QryEnergyDeliveredCO2AllScenarios
    Public QryEnergyDeliveredCO2Current As QryEnergyDeliveredCO2Current
    Public QryEnergyBreakdownInput As QryEnergyBreakdownInput
    Public QrySummaryFuelRelated As QrySummaryFuelRelated
    Public QrySummaryFixed As QrySummaryFixed

    Public QryFuelUsage01 As QryFuelUsage01
    Public QryFuelUsage02Summary As QryFuelUsage02Summary
    Public QryFuelTablesList As QryFuelTablesList
    Public QryCharacteristicsDemandDriven As QryCharacteristicsDemandDriven
    Public QryCharacteristics As QryCharacteristics

    Public QryCompCO2 As QryCompareScenarios
    Public QryCompCO2Breakdown As QryCompareScenarios
    Public QryCompFossil As QryCompareScenarios
    Public QryCompFossilBreakdown As QryCompareScenarios
    Public QryCompCostCO2 As QryCompareScenarios
    Public QryCompCostService As QryCompareScenarios
    Public QryCompCostFuel As QryCompareScenarios
    Public QryCompCost As QryUnion
    Public QryCompCostCO2Breakdown As QryCompareScenarios
    Public QryCompCostServiceBreakdown As QryCompareScenarios
    Public QryCompCostFuelBreakdown As QryCompareScenarios
    Public QryCompCostBreakdown As QryUnion
    Public QryCompPurchase As QryCompareScenarios
    Public QryCompInstallation As QryCompareScenarios
    Public QryCompCapital As QryUnion
    Public QryCompPurchaseBreakdown As QryCompareScenarios
    Public QryCompInstallationBreakdown As QryCompareScenarios
    Public QryCompCapitalBreakdown As QryUnion
    Public QryCompOverheating As QryCompareScenarios
    Public QryCompOverheatingBreakdown As QryCompareScenarios

    Public QryEnergyBreakdownCurrentAnnualCrossPlot As QryEnergyBreakdownCrossPlot
    Public QryEnergyBreakdownCurrentAnnualCrossPlotTransposed As QryEnergyBreakdownCrossPlot
    Public QryEnergyDeliveredCO2CurrentAnnualCrossPlot As QryEnergyBreakdownCrossPlot
    Public QryCurrentScenarioEnergyImbalance As QryCurrentScenarioEnergyImbalance


    'lookup of recorded dependencies
    Private depChecker As New Common.DependencyChecker(My.Resources.Dependencies)

    Private queriesRun As Integer
    Private queriesNotRun As Integer


    ''' <summary>
    ''' All query objects share the same source dataset (dsIn) and results dataset (dsOut).
    ''' </summary>
    Friend Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsOut As DataSet)

        dsCarbonMixer = dsIn
        dsQueries = dsOut
        'Create query objects that can be executed
        QryUKFeedInTariff = New QryUKFeedInTariff(dsIn, dsOut)
        QryUKFeedInTariffCurrent = New QryUKFeedInTariffCurrent(dsIn, dsOut)
        QryAvailableLightingSystems = New QryAvailableLightingSystems(dsIn, dsOut)
        QryTblSite_Sorted = New QryTblSite_Sorted(dsIn, dsOut)
        QryEnergyDeliveredCO2Std = New QryEnergyDeliveredCO2Std(dsIn, dsOut)
        QryEnergyDeliveredCO2Bonus = New QryEnergyDeliveredCO2Bonus(dsIn, dsOut)

        QrySiteEnergyObjectsAll = New QrySiteEnergyObjectsAll(dsIn, dsOut)
        QrySiteEnergyObjects = New QrySiteEnergyObjects(dsIn, dsOut)
        QryTotals = New QryTotals(dsIn, dsOut)
        QryEnergyBreakdown = New QryEnergyBreakdown(dsIn, dsOut)
        QryEnergyBreakdownCurrent = New QryEnergyBreakdownCurrent(dsIn, dsOut)
        QryEnergyDeliveredCO2AllScenarios = New QryEnergyDeliveredCO2AllScenarios(dsIn, dsOut)
        QryEnergyDeliveredCO2Current = New QryEnergyDeliveredCO2Current(dsIn, dsOut)

        QryEnergyBreakdownInput = New QryEnergyBreakdownInput(dsIn, dsOut)
        QrySummaryFuelRelated = New QrySummaryFuelRelated(dsIn, dsOut)
        QrySummaryFixed = New QrySummaryFixed(dsIn, dsOut)
        QryFuelUsage01 = New QryFuelUsage01(dsIn, dsOut)
        QryFuelUsage02Summary = New QryFuelUsage02Summary(dsIn, dsOut)

        QryCharacteristicsDemandDriven = New QryCharacteristicsDemandDriven(dsIn, dsOut)
        QryFuelTablesList = New QryFuelTablesList(dsIn, dsOut)
        QryCharacteristics = New QryCharacteristics(dsIn, dsOut)

        QryCurrentScenarioEnergyImbalance = New QryCurrentScenarioEnergyImbalance(dsIn, dsOut)

        'use these when needed to avoid passing table names from the engine
        QryEnergyBreakdownCurrentAnnualCrossPlot = New QryEnergyBreakdownCrossPlot(dsIn, dsOut, "qryEnergyBreakdownCurrent", "qryEnergyBreakdownCurrentAnnualCrossPlot", "energyType", "Annual", False)
        QryEnergyBreakdownCurrentAnnualCrossPlotTransposed = New QryEnergyBreakdownCrossPlot(dsIn, dsOut, "qryEnergyBreakdownCurrent", "qryEnergyBreakdownCurrentAnnualCrossPlotTransposed", "energyType", "Annual", True)
        QryEnergyDeliveredCO2CurrentAnnualCrossPlot = New QryEnergyBreakdownCrossPlot(dsIn, dsOut, "qryEnergyDeliveredCO2Current", "qryEnergyDeliveredCO2CurrentAnnualCrossPlot", "energyType", "AnnualCO2", False)

        QryCompCO2 = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFuelRelated", "qryCompCO2", "energyType", "AnnualCO2", False)
        QryCompCO2Breakdown = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFuelRelated", "qryCompCO2Breakdown", "CO2", "AnnualCO2", True)
        QryCompFossil = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFuelRelated", "qryCompFossil", "energyType", "AnnualFossil", False)
        QryCompFossilBreakdown = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFuelRelated", "qryCompFossilBreakdown", "CO2", "AnnualFossil", True)
        QryCompCostCO2 = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFuelRelated", "qryCompCostCO2", "CO2", "AnnualCO2Cost", False)
        QryCompCostService = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFixed", "qryCompCostService", "Service", "MaintenanceCost", False)
        QryCompCostFuel = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFuelRelated", "qryCompCostFuel", "Energy", "AnnualFuelCost", False)
        ' The union reads the result tables of the three listed queries. Make runs those first
        ' only if the recorded dependencies of qryCompCost list them.
        QryCompCost = New QryUnion(dsIn, dsOut, {"qryCompCostCO2", "qryCompCostService", "qryCompCostFuel"}, "qryCompCost")
        QryCompCostCO2Breakdown = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFuelRelated", "qryCompCostCO2Breakdown", "CO2", "AnnualCO2Cost", True)
        QryCompCostServiceBreakdown = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFixed", "qryCompCostServiceBreakdown", "Service", "MaintenanceCost", True)
        QryCompCostFuelBreakdown = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFuelRelated", "qryCompCostFuelBreakdown", "Energy", "AnnualFuelCost", True)
        QryCompCostBreakdown = New QryUnion(dsIn, dsOut, {"qryCompCostCO2Breakdown", "qryCompCostServiceBreakdown", "qryCompCostFuelBreakdown"}, "qryCompCostBreakdown")
        QryCompPurchase = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFixed", "qryCompPurchase", "Purchase", "Purchase", False)
        QryCompInstallation = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFixed", "qryCompInstallation", "Installation", "Installation", False)
        QryCompCapital = New QryUnion(dsIn, dsOut, {"qryCompPurchase", "qryCompInstallation"}, "qryCompCapital")
        QryCompPurchaseBreakdown = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFixed", "qryCompPurchaseBreakdown", "Purchase", "Purchase", True)
        QryCompInstallationBreakdown = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFixed", "qryCompInstallationBreakdown", "Installation", "Installation", True)
        QryCompCapitalBreakdown = New QryUnion(dsIn, dsOut, {"qryCompPurchaseBreakdown", "qryCompInstallationBreakdown"}, "qryCompCapitalBreakdown")
        QryCompOverheating = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFixed", "qryCompOverheating", "Overheating", "Overheating", False)
        QryCompOverheatingBreakdown = New QryCompareScenarios(dsIn, dsOut, "qrySummaryFixed", "qryCompOverheatingBreakdown", "Overheating", "Overheating", True)


        'start with all source tables marked as updated
        'so we process everything when the first request to make a query comes in
        For Each dt As DataTable In dsIn.Tables
            ' With every source table marked as updated, the first Make of any query runs it,
            ' because nothing is known yet about its results.
            depChecker.markAsUpdated(dt.TableName)
        Next

    End Sub

    Public ReadOnly Property DependencyChecker() As Common.DependencyChecker
        Get
            Return depChecker
        End Get
    End Property


    ''' <summary>
    ''' Only "tbl" names are checked here; "qry" dependencies are handled by makeDependencies. A
    ''' query with no recorded dependencies is left alone.
    ''' </summary>
    Private Sub checkForChangesToDependentDataTables(ByVal qryName As String)


        Dim tableName As String
        Dim listOfTables = depChecker.getAllDependenciesForQuery(qryName)
        If IsNothing(listOfTables) Then
            Exit Sub
        End If
        For Each tableName In listOfTables
            If tableName.StartsWith("tbl") Then
                ' Each dependent table must exist in the source dataset under exactly this name.
                ' AcceptChanges2 marks the table as updated when it has changed rows, and that
                ' marking is what needToMake sees.
                dsCarbonMixer.Tables(tableName).AcceptChanges2(depChecker)
                'if table has any changed records then markAsUpdated is called
            End If
        Next

    End Sub

    ''' <summary>
    ''' The order matters. Source tables are checked first so needToMake sees their changes.
    ''' Dependencies are made before this query so it reads fresh results. It is marked as updated
    ''' last so queries that depend on it rerun.
    ''' </summary>
    Public Sub Make(ByVal sQueryName As String)
        'BIG question of if we need to clear the Results dataset or not first?  
        'I'd say no because then you can't update one result without updating them all
        'however then you will have old data in tables?? but then what really can you
        'do other than also trace all dependencies of a table and delete all dependent 
        'tables whenever something changes?
        'well, this will be exactly what happens as long as we also keep track of dependent
        'queries.  So if a dependent query is rerun then of course we delete all old 
        'records from the table in dsQueries to make it clean for the new results (and so
        'as long as we clear out all dependent tables in dsQueries too then we are safe).
        'Also we should check here if any rows were modified before carrying out the Make.

        'first check dependent tables for updates
        checkForChangesToDependentDataTables(sQueryName)
        Dim reason As String = ""
        ' A query whose inputs have not changed since its last run is skipped and counted in
        ' queriesNotRun.
        If Not depChecker.needToMake(sQueryName, reason) Then
            queriesNotRun += 1
            Exit Sub
        End If

        'carry out all dependent queries first
        'check dependent queries for updates
        makeDependencies(sQueryName)

        'most up to date - carry out the actual make
        Dim qry As LinqQuery = getQueryObjectOrThrow(sQueryName)
        qry.execute()
        queriesRun += 1
        ' This comes after execute, so a failed execute leaves the query unmarked.
        depChecker.markAsUpdated(sQueryName)

    End Sub
    Private Sub makeDependencies(ByVal sQueryName As String)
        Dim tableName As String
        Dim listOfTables = depChecker.getAllDependenciesForQuery(sQueryName)
        If IsNothing(listOfTables) Then Exit Sub
        For Each tableName In listOfTables
            ' Dependencies with the "qry" prefix are made recursively. Each one goes through the
            ' same needToMake check, so unchanged ones are not rerun.
            If tableName.StartsWith("qry") Then
                Make(tableName)
            End If
        Next
    End Sub

    Private Function getQueryObjectOrThrow(ByVal sQueryName As String) As LinqQuery
        Dim fi As System.Reflection.FieldInfo
        Dim bFound As Boolean
        ' Replace changes every "qry" in the name and is case-sensitive, so a name written as
        ' "QRYTotals" finds no field.
        Dim sFieldName = sQueryName.Replace("qry", "Qry")
        bFound = False
        ' GetFields returns only public fields, so query objects must stay public to be found.
        For Each fi In Me.GetType().GetFields()
            If fi.Name.Equals(sFieldName) Then
                Dim qry As LinqQuery = fi.GetValue(Me)
                Return qry
            End If
        Next
        ' Reached when no field matches. Callers get an exception rather than a skipped query.
        Throw New System.Exception("Could not find the right query object to execute for " & sQueryName & " (is the query name spelled correctly?)")
    End Function

    ''' <summary>
    ''' Lists the result table names, for example field QryTotals gives "qryTotals". Any public
    ''' field whose name starts with "Qry" is included, whatever its type.
    ''' </summary>
    Public Function listQueries() As String()
        Dim list As ArrayList
        Dim ty As Type
        Dim de As System.Reflection.MemberInfo
        list = New ArrayList
        ty = Me.GetType
        For Each de In ty.GetMembers()
            If TypeOf de Is System.Reflection.FieldInfo And de.Name.StartsWith("Qry") Then
                'had to disable check that field was of type LINQquery, but
                'this should be filtered out by additional types beginning Qry
                list.Add(de.Name.Replace("Qry", "qry"))
            End If
        Next
        ' Returns a typed String array, not an Object array.
        Return list.ToArray(Type.GetType("System.String"))
    End Function
    Public Function queryExists(ByVal qryName As String) As Boolean
        ' The comparison is case-sensitive, so names must use the lower-case "qry" prefix.
        Return ArrayList.Adapter(listQueries()).Contains(qryName)
    End Function
    ''' <summary>
    ''' Queries come in reflection order, not dependency order. Make builds dependencies first and
    ''' skips unchanged queries, so each one is brought up to date.
    ''' </summary>
    Public Sub MakeAll()
        Dim name As String
        For Each name In listQueries()
            Make(name)
        Next
    End Sub

    ''' <summary>
    ''' Clears all results and recorded dependency state together, so later checks don't treat
    ''' deleted results as current.
    ''' </summary>
    Sub ClearData()
        'reset results database
        dsQueries.Clear()
        'reset dependency info
        DependencyChecker.Clear()
    End Sub
End Class
