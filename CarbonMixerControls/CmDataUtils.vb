Imports CarbonMixerDataEngine

Public Class CmDataUtils

    Private Sub New()
        ' Empty constructor so that we prevent creating an instance of this class.
    End Sub

    ''' <summary>
    ''' Copy an energy object from source to destination CmData
    ''' </summary>
    ''' <param name="source">Source CmData object</param>
    ''' <param name="dest">Destination CmData object</param>
    ''' <param name="energyObjectName">Energy object name</param>
    ''' <remarks>
    ''' Do not attempt to use the general purpose cloneObjects method for
    ''' physical objects, which doesn't work.
    ''' Take a closer look at the method if you want to generalise the code. 
    ''' </remarks>
    Public Shared Sub importEnergyObject(ByVal source As CarbonMixerDataEngine.clsCmData, ByVal dest As CarbonMixerDataEngine.clsCmData, ByVal energyObjectName As String, ByVal keepIDs As Boolean)
        ' Each manager reads and writes only the dataset it is built on, so lookups go through the
        ' source and imports through the destination.
        Dim destMgr As CarbonMixerDataEngine.BuildingManager = New CarbonMixerDataEngine.BuildingManager(dest.dsCarbonMixer)
        Dim sourceMgr As CarbonMixerDataEngine.BuildingManager = New CarbonMixerDataEngine.BuildingManager(source.dsCarbonMixer)
        Dim sourceBldg As CarbonMixerDataEngine.CmBuilding = sourceMgr.GetCmBuilding(energyObjectName)

        ' The building, SAP building and energy object are looked up by the same name and imported
        ' separately; any that the source lacks is skipped without error.
        If Not (sourceBldg Is Nothing) Then
            destMgr.ImportCmBuilding(sourceBldg, True)
        End If

        Dim sourceSAPBldg As CarbonMixerDataEngine.SAPBuilding = _
            sourceMgr.GetSAPBuilding(energyObjectName)

        If Not (sourceSAPBldg Is Nothing) Then
            destMgr.ImportSAPBuilding(sourceSAPBldg, True)
        End If

        Dim eo As CarbonMixerDataEngine.EnergyObject = sourceMgr.GetEnergyObjectByName(energyObjectName)

        If Not (eo Is Nothing) Then
            destMgr.ImportEnergyObject(eo, True)
        End If
    End Sub

    Public Shared Sub importRow(ByVal sourceRow As DataRow, ByVal destTable As DataTable)
        ' Values are copied by position, so the destination table needs the same column order and
        ' types. Rows.Add throws if the copy breaks a constraint of the destination table, such as
        ' a duplicate key.
        Dim row As DataRow = destTable.NewRow
        row.ItemArray = sourceRow.ItemArray
        destTable.Rows.Add(row)
    End Sub

    Public Shared Sub copyRow(ByVal sourceRow As DataRow, ByVal destRow As DataRow)
        ' Overwrites every field of an existing row, key columns included, matched by position.
        destRow.ItemArray = sourceRow.ItemArray
    End Sub

    ''' <summary>
    ''' Create a copy of the current CmData, removing all but the single selected energy object
    ''' and adjusting its size based on the specified number of systems.
    ''' </summary>
    ''' <param name="cmData">Current CmData object</param>
    ''' <param name="energyObject">Energy object to copy</param>
    ''' <param name="quantity">Number of systems</param>
    ''' <returns>New local CmData object</returns>
    Public Shared Function makeLocalCmData(ByVal cmData As CarbonMixerDataEngine.clsCmData, _
        ByVal energyObject As CarbonMixerDataEngine.EnergyObject, _
        ByVal quantity As Double) As CarbonMixerDataEngine.clsCmData

        Dim result As CarbonMixerDataEngine.clsCmData
        Dim energySystem As CarbonMixerDataEngine.EnergySystem

        result = New CarbonMixerDataEngine.clsCmData

        ' Need arbitrary scenario since this is required before the rest of code
        ' will work properly (this is a legacy issue which should be cleaned up
        ' in due course)
        result.AddScenario("dummy scenario", "", False, "", False, -1)

        ' Appends rows, so this relies on the new dataset's energy type table not already holding
        ' the same keys.
        cloneTable(cmData.dsCarbonMixer.tblEnergyTypes, result.dsCarbonMixer.tblEnergyTypes)

        importEnergyObject(cmData, result, energyObject.EnergyObjectName, False)
        ' The selected object gets a load of 1; demand systems copied below keep their source
        ' load.
        energySystem = result.AddEnergySystemToCurrentScenario(energyObject, quantity, Nothing, -1, True, 1)

        ' Runs after the selected system is added, so the copied demand systems land in the same
        ' current scenario.
        copyDemandItems(cmData, energyObject, result)

        ' Queries are refreshed only after all rows are in place, then the new system is made
        ' current.
        result.UpdateQuery("qryTotals")
        result.UpdateQuery("qryEnergyBreakdownInput")
        result.SetCurrentEnergySystem(energySystem.SiteEnergyObjectName)

        Return result
    End Function

    Private Shared Sub copyDemandItems(ByVal cmData As clsCmData, _
        ByVal energyObject As EnergyObject, _
        ByVal result As clsCmData)

        ' Only boilers, heat pumps and CHP get demand systems copied; any other type returns with
        ' none added.
        Dim isSystem As Boolean = _
            energyObject.EnergyObjectType = EnergyObjectType.Boiler _
            Or energyObject.EnergyObjectType = EnergyObjectType.HeatPump _
            Or energyObject.EnergyObjectType = EnergyObjectType.CHP

        If Not isSystem Then
            ' We only need to import demands from site objects other
            ' than buildings. Demands from buildings are handled by
            ' importEnergyObject
            Exit Sub
        End If

        Dim terminalEnergyObject As EnergyObject
        Dim energySystem As EnergySystem
        Dim energySystems As EnergySystemCollection
        Dim mgr As EnergyObjectManager = New EnergyObjectManager(cmData.dsCarbonMixer)
        Dim destMgr As EnergyObjectManager = New EnergyObjectManager(result.dsCarbonMixer)

        ' Every building system on the source's current site is copied with its quantity and load,
        ' not only the ones linked to this object. Systems whose object is not a building are
        ' skipped.
        energySystems = cmData.getEnergySystems(cmData.CurrentScenario.SiteID)
        For Each energySystem In energySystems
            ' Each system's object must exist in the source, since the result is used without a
            ' null check.
            terminalEnergyObject = mgr.GetEnergyObjectByName(energySystem.EnergyObjectName)
            If terminalEnergyObject.EnergyObjectType = EnergyObjectType.Building Then
                ' A building used by several systems is imported once, but each of those systems
                ' is still added.
                If Not destMgr.EnergyObjectExists(terminalEnergyObject.EnergyObjectName) Then
                    destMgr.ImportEnergyObject(terminalEnergyObject, True)
                End If
                result.AddEnergySystemToCurrentScenario(terminalEnergyObject, energySystem.Quantity, Nothing, -1, True, energySystem.Load)
            End If
        Next energySystem

    End Sub

    ''' <summary>
    ''' Adds to the destination without clearing it first, so running it twice duplicates rows.
    ''' </summary>
    Public Shared Sub cloneTable(ByVal src As DataTable, ByVal dest As DataTable)
        Dim srcRow As DataRow

        For Each srcRow In src.Rows
            importRow(srcRow, dest)
        Next
    End Sub

    Public Shared Sub renameEnergyObject(ByVal cmData As clsCmData, _
        ByVal oldName As String, _
        ByVal newName As String)

        Dim table As DataTable
        Dim row As DataRow

        For Each table In cmData.dsCarbonMixer.Tables
            ' Tables without the column are skipped, since Columns returns Nothing for an unknown
            ' name.
            If table.Columns("EnergyObjectName") Is Nothing Then
                Continue For
            End If

            For Each row In table.Rows
                If row.Field(Of String)("EnergyObjectName") = oldName Then
                    row.SetField(Of String)("EnergyObjectName", newName)
                End If
            Next
        Next
        ' Commits every pending change in the whole dataset, not only the renames. Afterwards the
        ' rows read as unchanged, so a later adapter update will not write the rename.
        cmData.dsCarbonMixer.AcceptChanges()
    End Sub
End Class
