' Merges an imported dsCarbonMixerdb into the original one, table by table, with constraint
' checking switched off during the merge and switched back on for the original when it ends. Rows
' that match on a natural key (a name, type plus group, or table plus field) replace the original
' row and keep its ID. Unmatched rows get IDs above the original's current maximum. Several
' imports record old-to-new IDs in dictionary fields, and later steps rewrite foreign keys through
' fixReference, so mergeDataSets' call order matters. Imported rows are edited in place (SetField)
' before being copied, so the imported dataset is changed as well.
Imports System.Collections.ObjectModel
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports Common

Public Class DatabaseMerger

    ''' <summary>
    ''' Target of the merge: every imported row ends up here, and matched rows already here are
    ''' deleted and replaced.
    ''' </summary>
    Private originalData As dsCarbonMixerdb
    ''' <summary>
    ''' Source of the merge; its rows get new IDs and rewritten references written into them before
    ''' DataTable.ImportRow copies them into originalData.
    ''' </summary>
    Private importedData As dsCarbonMixerdb

    ''' <summary>
    ''' Each map is keyed by a row's ID in importedData, and the value is the ID that row received
    ''' in originalData. They are filled by Add, so an imported table holding the same ID twice
    ''' makes the merge throw.
    ''' </summary>
    Private importedSupplierIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private importedGlazingIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private importedInsulationIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private importedLightingIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private importedProfileIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private importedEnergyTypeIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private importedIncentivesIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private importedUnitIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)
    Private importedFuelTableIDs As Dictionary(Of Integer, Integer) = New Dictionary(Of Integer, Integer)

    Public Sub New(originalData As dsCarbonMixerdb, importedData As dsCarbonMixerdb)
        Me.originalData = originalData
        Me.importedData = importedData
    End Sub

    ''' <summary>
    ''' Only the target is taken, from currentData.dsCarbonMixer; this constructor leaves
    ''' importedData unset.
    ''' </summary>
    Public Sub New(ByRef currentData As clsCmData)
        originalData = currentData.dsCarbonMixer
    End Sub

    ''' <summary>
    ''' Runs the whole merge in one pass over both datasets.
    ''' </summary>
    Friend Sub mergeDataSets()

        ' With constraints off on both sets, rows can be deleted and re-imported under the same
        ' key, and references can dangle for a while, without a ConstraintException during the
        ' steps below.
        originalData.EnforceConstraints = False
        importedData.EnforceConstraints = False

        ' The order matters. Suppliers come before glazing, insulation, lighting and energy objects,
        ' energy types before profiles, and profiles before energy profiles, because each later step
        ' reads the ID map the earlier one filled.
        importUnits()
        importIncentives()
        importFuelTypes()
        importEnergyTypes()
        importSuppliers()
        importGlazing()
        importInsulation()
        importLighting()
        ' Runs before the string-keyed imports so that, for every energy object name in the
        ' import, the original's rows in the object tables and its profiles are already deleted
        ' when the imported rows arrive.
        removeDuplicateEnergyObjectsFromTargetDataSet()

        ' Object types are merged before importEnergyObjects and tblBonusCO2, which carry the same
        ' EnergyObjectType key.
        importSimpleTableWithStringPK("tblEnergyObjectTypes", "EnergyObjectType")
        importEnergyObjects()
        importSimpleTableWithStringPK("tblBonusCO2", "EnergyObjectType")
        importSimpleTableWithStringPK("tblObjectInfoPV", "EnergyObjectName")
        importSimpleTableWithStringPK("tblObjectInfoSHW", "EnergyObjectName")
        importSimpleTableWithStringPK("tblObjectInfoWind", "EnergyObjectName")
        importSimpleTableWithStringPK("tblObjectInfoDemandDriven", "EnergyObjectName")
        importSimpleTableWithStringPK("tblObjectInfoBuilding", "EnergyObjectName")
        importSimpleTableWithStringPK("tblCmBuilding", "EnergyObjectName")
        importSimpleTableWithStringPK("tblSAPBuilding", "EnergyObjectName")
        ' The fuel table names are merged here, before importFuelTable copies the tblFuel rows
        ' that carry a FuelTable value.
        importSimpleTableWithStringPK("tblFuelTables", "FuelTable")
        ' importProfiles must precede importEnergyProfiles, which looks up every ProfileID in
        ' importedProfileIDs through the dictionary indexer and throws KeyNotFoundException for
        ' one that is missing.
        importProfiles()
        importEnergyProfiles()
        importFuelTable()

        ' Turning constraints back on makes ADO.NET validate the merged original as a whole; any
        ' broken key or relation throws here. importedData is left with constraints off.
        originalData.EnforceConstraints = True
    End Sub

    Private Sub importIncentives()
        ' Incentives have no natural key here, so they are matched by a hash of the whole row
        ' rather than by name.
        union(originalData.tblIncentives, importedData.tblIncentives)
    End Sub

    Private Sub union(targetTable As tblIncentivesDataTable, additionalData As tblIncentivesDataTable)
        ' Both lookups map a row hash to that row's ID. makeHashLut throws on duplicate hashes, so
        ' each key in additionalLut stands for exactly one imported row.
        Dim targetLut As Dictionary(Of Long, Integer) = makeHashLut(targetTable)
        Dim additionalLut As Dictionary(Of Long, Integer) = makeHashLut(additionalData)

        For Each hash As Long In additionalLut.Keys
            Dim row As tblIncentivesRow = additionalData.FindByID(additionalLut(hash))
            ' An imported row whose hash already exists in the target is skipped, not replaced.
            ' targetLut is not updated as rows are added, which is harmless because the imported
            ' hashes are already unique.
            If Not targetLut.Keys.Contains(hash) Then
                importRow(targetTable, row)
            End If
        Next
    End Sub

    ''' <summary>
    ''' Returns a hash of primarykey vs datarow
    ''' </summary>
    ''' <param name="tbl">DataTable with multiField PK</param>
    Private Function makeHashLut(tbl As tblIncentivesDataTable) As Dictionary(Of Long, Integer)
        ' Builds hash-to-ID pairs from Utils.MakeHashCode(row, "ID"), one entry per row in tbl.
        Dim targetLut As Dictionary(Of Long, Integer) = New Dictionary(Of Long, Integer)
        Dim hash As Long
        For Each row As tblIncentivesRow In tbl
            hash = Utils.MakeHashCode(row, "ID")
            ' Dictionary.Add throws ArgumentException on a repeated hash. The catch rethrows it
            ' with both rows printed, which aborts the whole merge while constraints are still
            ' off.
            Try
                targetLut.Add(hash, row.ID)
            Catch ex As Exception
                Dim msg As String = "duplicate row: " & Utils.printArray(row.ItemArray) & " dup of " & Utils.printArray(tbl.FindByID(targetLut(hash)).ItemArray)
                Throw New Exception(ex.Message & ": " & msg)
            End Try

        Next
        Return targetLut
    End Function


    Private Sub importRow(tbl As tblIncentivesDataTable, row As tblIncentivesRow)
        ' Copies every value, including the source ID, then overwrites the ID with one from
        ' clsCmData.IncrementID, so the source row's ID is never kept.
        Dim newRow As tblIncentivesRow = tbl.NewtblIncentivesRow
        newRow.ItemArray = row.ItemArray
        newRow.ID = clsCmData.IncrementID(tbl, "ID")
        tbl.Rows.Add(newRow)
    End Sub

    Private Sub importFuelTypes()
        ' Fuel types are matched on the Fuel string. An existing type is left untouched, and only
        ' unknown fuels are copied. No ID map is kept for them.
        Dim targetFuelTypesTable = originalData.Tables("tblFuelTypes")
        Dim sourceFuelTypesTable = importedData.Tables("tblFuelTypes")
        For Each row As DataRow In sourceFuelTypesTable.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim fuel As String = row.Field(Of String)("Fuel")

            Dim existingRow As DataRow = Nothing
            ' Linear scan of the target for each source row, so the cost grows with the product of
            ' the two row counts. Rows marked deleted are skipped because their current values
            ' cannot be read.
            For Each targetRow As DataRow In targetFuelTypesTable.Rows
                If targetRow.RowState = DataRowState.Deleted Then Continue For
                If targetRow.Field(Of String)("Fuel") = fuel Then
                    existingRow = targetRow
                    Exit For
                End If
            Next

            If existingRow Is Nothing Then
                targetFuelTypesTable.ImportRow(row)
            End If
        Next
    End Sub

    Private Sub importEnergyObjects()
        For Each row As DataRow In importedData.Tables("tblEnergyObjects").Rows
            ' SupplierIDs are remapped before the rows are copied, because
            ' importSimpleTableWithStringPK copies them unchanged.
            If row.RowState <> DataRowState.Deleted Then fixReference(row, "SupplierID", importedSupplierIDs)
        Next
        importSimpleTableWithStringPK("tblEnergyObjects", "EnergyObjectName")
    End Sub

    Private Sub importEnergyTypes()
        'First sort out the type table
        Dim originalEnergyTypes As DataTable = originalData.Tables("tblEnergyTypes")
        Dim importedEnergyTypes As DataTable = importedData.Tables("tblEnergyTypes")

        ' Here the seed is the plain maximum, so the first new type gets max+1. For example,
        ' original TypeIDs 1, 2 and 5 give maxId 5; an unmatched imported type gets 6; an imported
        ' type matching original TypeID 2 takes ID 2.
        Dim maxId As Integer = getMaxId(originalEnergyTypes, "TypeID")
        For Each row As DataRow In importedEnergyTypes.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim oldTypeID As Integer = row.Field(Of Integer)("TypeID")
            Dim energyType As String = row.Field(Of String)("EnergyType")
            Dim group As String = row.Field(Of String)("Group")

            Dim existRow As DataRow = Nothing
            For Each checkRow As DataRow In originalEnergyTypes.Rows
                If checkRow.RowState = DataRowState.Deleted Then Continue For
                ' A type matches only when both EnergyType and Group are equal.
                If checkRow.Field(Of String)("EnergyType") = energyType AndAlso checkRow.Field(Of String)("Group") = group Then
                    existRow = checkRow
                    Exit For
                End If
            Next
            Dim newID As Integer
            If existRow Is Nothing Then
                'New Row
                maxId += 1
                newID = maxId
            Else
                newID = existRow.Field(Of Integer)("TypeID")
                ' The matched original row is deleted before the imported row is copied under its
                ' TypeID, so only one live row holds that ID. A later imported row cannot match a
                ' row already deleted, so it gets a new ID.
                existRow.Delete()
            End If
            row.SetField("TypeID", newID)
            ' Every imported type is mapped, matched or not, so importProfiles can rewrite each
            ' profile's TypeID.
            importedEnergyTypeIDs.Add(oldTypeID, newID)
            originalEnergyTypes.ImportRow(row)
        Next
    End Sub

    Private Sub importProfiles()
        Dim targetProfiles As DataTable = originalData.Tables("tblProfiles")
        Dim sourceProfiles As DataTable = importedData.Tables("tblProfiles")

        'Reset the autoincrement seed
        Dim maxProfileID As Integer = getMaxId(targetProfiles, "ProfileID")
        ' Profiles are never matched against the target. Each imported profile is appended with
        ' the next free ID, starting at the target's maximum plus one.
        For Each row As DataRow In sourceProfiles.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim oldID As Integer = row.Field(Of Integer)("ProfileID")
            maxProfileID += 1
            Dim newID As Integer = maxProfileID
            row.SetField("ProfileID", newID)
            ' This map is read by importEnergyProfiles to point energy profiles at the renumbered
            ' profiles.
            importedProfileIDs.Add(oldID, newID)
            ' This reads the map from importEnergyTypes. A TypeID missing from the map is kept,
            ' and a null stays null.
            fixReference(row, "TypeID", importedEnergyTypeIDs)

            targetProfiles.ImportRow(row)
        Next

    End Sub

    Private Sub importEnergyProfiles()
        'find the source table
        Dim newProfileData As DataTable = importedData.Tables("tblEnergyProfiles")
        Dim targetProfileData As DataTable = originalData.Tables("tblEnergyProfiles")

        'find the max value for Energy object's ID. this is the initial seed for a conversion table
        Dim energyObjectIDOffset As Integer = getMaxId(targetProfileData, "EnergyObjectID") + 1

        'go through all the rows in the source table and add them to the target table, with the correct
        'energy object id (simply offset from the max value)
        For Each row As DataRow In newProfileData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim sourceProfileID As Integer = row.Field(Of Integer)("ProfileID")
            ' Throws KeyNotFoundException if importProfiles did not map this ProfileID.
            Dim profileID As Integer = importedProfileIDs(sourceProfileID)

            Dim oldEnergyObjectID As Integer = row.Field(Of Integer)("EnergyObjectId")
            Dim energyObjectID As Integer = oldEnergyObjectID + energyObjectIDOffset
            ' EnergyObjectID and ProfileID are both rewritten on the imported row before ImportRow
            ' copies it.
            row.SetField("EnergyObjectID", energyObjectID)
            row.SetField("ProfileID", profileID)
            targetProfileData.ImportRow(row)
        Next
    End Sub

    Private Sub removeDuplicateEnergyObjectsFromTargetDataSet()
        Dim newdata As DataTable = importedData.Tables("tblEnergyObjects")
        ' Energy objects are matched by name only: an imported name wipes the original's object of
        ' the same name from every related table.
        For Each row As DataRow In newdata.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim energyObjectName As String = row.Field(Of String)("EnergyObjectName")
            removeEnergyObjectFromDatabase(originalData, energyObjectName)
        Next
    End Sub

    Private Sub removeEnergyObjectFromDatabase(ds As dsCarbonMixerdb, energyObjectName As String)
        removeEnergyObjectFromTable(ds.Tables("tblEnergyObjects"), energyObjectName)
        removeEnergyObjectFromTable(ds.Tables("tblObjectInfoBuilding"), energyObjectName)
        removeEnergyObjectFromTable(ds.Tables("tblObjectInfoPV"), energyObjectName)
        removeEnergyObjectFromTable(ds.Tables("tblObjectInfoSHW"), energyObjectName)
        removeEnergyObjectFromTable(ds.Tables("tblObjectInfoWind"), energyObjectName)
        removeEnergyObjectFromTable(ds.Tables("tblObjectInfoDemandDriven"), energyObjectName)
        removeEnergyObjectFromTable(ds.Tables("tblCmBuilding"), energyObjectName)
        ' Profiles are removed while their tblEnergyProfiles rows still exist, because the
        ' ProfileIDs to delete are read from those rows.
        removeAllProfilesForEnergyObject(energyObjectName)
        removeEnergyObjectFromTable(ds.Tables("tblEnergyProfiles"), energyObjectName) 'delete in last place to prevent constraint error
    End Sub

    Private Sub removeEnergyObjectFromTable(ByRef table As DataTable, energyObjectName As String)
        ' Rows are collected first and deleted afterwards. Deleting a newly added row removes it
        ' from table.Rows, which would break the For Each over that collection.
        Dim deleteRows As Collection(Of DataRow) = New Collection(Of DataRow)
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            If row.Field(Of String)("EnergyObjectName") = energyObjectName Then
                deleteRows.Add(row)
            End If
        Next

        deleteAll(deleteRows)
    End Sub

    Private Sub removeAllProfilesForEnergyObject(energyObjectName As String)
        ' Gathers the object's tblEnergyProfiles rows and the ProfileIDs they point to, then the
        ' tblProfiles rows with those IDs, and deletes both sets together.
        Dim deleteProfileIDs As Collection(Of Integer) = New Collection(Of Integer)
        Dim targetprofileData As DataTable
        Dim deleteRows As Collection(Of DataRow) = New Collection(Of DataRow)

        targetprofileData = originalData.Tables("tblEnergyProfiles")
        For Each row As DataRow In targetprofileData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            If row.Field(Of String)("EnergyObjectName") = energyObjectName Then
                deleteProfileIDs.Add(row.Field(Of Integer)("ProfileID"))
                deleteRows.Add(row)
            End If
        Next

        For Each row As DataRow In originalData.Tables("tblProfiles").Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            ' Collection.Contains is a linear search, so each profile row is checked against every
            ' collected ID.
            If deleteProfileIDs.Contains(row.Field(Of Integer)("ProfileID")) Then
                deleteRows.Add(row)
            End If
        Next

        deleteAll(deleteRows)
    End Sub

    Private Sub deleteAll(rows As Collection(Of DataRow))
        For Each row As DataRow In rows
            ' A row that is already marked deleted when it is reached is left alone.
            If row.RowState = DataRowState.Deleted Then Continue For
            row.Delete()
        Next
    End Sub

    Private Sub importInsulation()
        Dim targetInsulationTable As DataTable = originalData.Tables("tblInsulation")
        Dim newData As DataTable = importedData.Tables("tblInsulation")

        'Reset the autoincrement seed
        Dim maxInsulationID As Integer = getMaxId(targetInsulationTable, "ID") + 1
        For Each row As DataRow In newData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim oldInsulationID As Integer = row.Field(Of Integer)("ID")
            Dim name As String = row.Field(Of String)("Name")
            Dim existRow As DataRow = Nothing
            For Each checkRow As DataRow In targetInsulationTable.Rows
                If checkRow.RowState = DataRowState.Deleted Then Continue For
                ' Insulation, glazing and lighting are each matched on Name. A match replaces the
                ' original row but keeps its ID.
                If checkRow.Field(Of String)("Name") = name Then
                    existRow = checkRow
                    Exit For
                End If
            Next

            Dim newID As Integer
            If existRow Is Nothing Then
                'New Row
                maxInsulationID += 1
                newID = maxInsulationID
            Else
                newID = existRow.Field(Of Integer)("ID")
                ' Deleting before ImportRow leaves a single live row with this ID. That works only
                ' because constraints are off.
                existRow.Delete()
            End If

            ' Suppliers must be imported already. An unmapped SupplierID is kept.
            fixReference(row, "SupplierID", importedSupplierIDs)
            row.SetField("ID", newID)
            importedInsulationIDs.Add(oldInsulationID, newID)
            ' ImportRow copies the row with its values and RowState into the target table.
            targetInsulationTable.ImportRow(row)
        Next
    End Sub

    Private Sub importGlazing()
        Dim targetGlazingTable As DataTable = originalData.Tables("tblGlazing")
        Dim newData As DataTable = importedData.Tables("tblGlazing")

        'Reset the autoincrement seed
        Dim maxID As Integer = getMaxId(targetGlazingTable, "ID") + 1
        For Each row As DataRow In newData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim oldID As Integer = row.Field(Of Integer)("ID")
            Dim name As String = row.Field(Of String)("Name")
            Dim existRow As DataRow = Nothing
            For Each checkRow As DataRow In targetGlazingTable.Rows
                If checkRow.RowState = DataRowState.Deleted Then Continue For
                If checkRow.Field(Of String)("Name") = name Then
                    existRow = checkRow
                    Exit For
                End If
            Next

            Dim newID As Integer
            If existRow Is Nothing Then
                'New Row
                maxID += 1
                newID = maxID
            Else
                newID = existRow.Field(Of Integer)("ID")
                existRow.Delete()
            End If
            ' Suppliers are imported earlier in mergeDataSets, so importedSupplierIDs is complete
            ' here.
            fixReference(row, "SupplierID", importedSupplierIDs)
            row.SetField("ID", newID)
            importedGlazingIDs.Add(oldID, newID)
            targetGlazingTable.ImportRow(row)
        Next
    End Sub

    Private Sub importLighting()
        Dim targetLightingTable As DataTable = originalData.Tables("tblLighting")
        Dim newData As DataTable = importedData.Tables("tblLighting")

        'Reset the autoincrement seed
        Dim maxID As Integer = getMaxId(targetLightingTable, "ID") + 1
        For Each row As DataRow In newData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim oldID As Integer = row.Field(Of Integer)("ID")
            Dim name As String = row.Field(Of String)("Name")
            Dim existRow As DataRow = Nothing
            For Each checkRow As DataRow In targetLightingTable.Rows
                If checkRow.RowState = DataRowState.Deleted Then Continue For
                If checkRow.Field(Of String)("Name") = name Then
                    existRow = checkRow
                    Exit For
                End If
            Next

            Dim newID As Integer
            If existRow Is Nothing Then
                'New Row
                maxID += 1
                newID = maxID
            Else
                newID = existRow.Field(Of Integer)("ID")
                existRow.Delete()
            End If

            fixReference(row, "SupplierID", importedSupplierIDs)
            row.SetField("ID", newID)
            importedLightingIDs.Add(oldID, newID)
            targetLightingTable.ImportRow(row)
        Next
    End Sub

    Private Sub importSuppliers()
        Dim originalsupplierstable As DataTable = originalData.Tables("tblSuppliers")
        Dim newData As DataTable = importedData.Tables("tblSuppliers")

        ' The first unmatched supplier gets the original maximum plus two, as traced in
        ' importInsulation.
        Dim maxSupplierID As Integer = getMaxId(originalsupplierstable, "ID") + 1
        For Each row As DataRow In newData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim oldSupplierID As Integer = row.Field(Of Integer)("ID")
            Dim supplierName As String = row.Field(Of String)("SupplierName")
            Dim existRow As DataRow = Nothing
            For Each checkRow As DataRow In originalsupplierstable.Rows
                If checkRow.RowState = DataRowState.Deleted Then Continue For
                ' Suppliers are matched on SupplierName. The imported row replaces the original
                ' row under the original's ID.
                If checkRow.Field(Of String)("SupplierName") = supplierName Then
                    existRow = checkRow
                    Exit For
                End If
            Next

            Dim newID As Integer
            If existRow Is Nothing Then
                'New Row
                maxSupplierID += 1
                newID = maxSupplierID
            Else
                newID = existRow.Field(Of Integer)("ID")
                existRow.Delete()
            End If

            row.SetField("ID", newID)
            importedSupplierIDs.Add(oldSupplierID, newID)
            originalsupplierstable.ImportRow(row)
        Next
    End Sub

    Private Sub importFuelTable()
        Dim originalFuelTable As DataTable = originalData.Tables("tblFuel")
        Dim newData As DataTable = importedData.Tables("tblFuel")

        'Delete the respective fueltable data first
        For Each row As DataRow In newData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim fuelTableName As String = row.Field(Of String)("FuelTable")
            removeFuelTableEntries(originalFuelTable, fuelTableName)
        Next

        'Reset the autoincrement seed
        Dim maxid As Integer = getMaxId(originalFuelTable, "ID") + 1
        For Each row As DataRow In newData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim oldID As Integer = row.Field(Of Integer)("ID")
            maxid += 1
            Dim newID As Integer = maxid
            ' Every imported fuel row gets a new ID. Nothing here matches it to an existing row.
            importedFuelTableIDs.Add(oldID, newID)
            row.SetField("ID", newID)
            originalFuelTable.ImportRow(row)
        Next
    End Sub

    Private Sub removeFuelTableEntries(fuelTable As DataTable, fuelTableName As String)
        Dim deleteRows As Collection(Of DataRow) = New Collection(Of DataRow)
        ' This runs once per imported row, so a name that appears on many rows is searched
        ' repeatedly. Passes after the first find only deleted rows and remove nothing more.
        For Each row As DataRow In fuelTable.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            If row.Field(Of String)("FuelTable") = fuelTableName Then
                deleteRows.Add(row)
            End If
        Next
        deleteAll(deleteRows)
    End Sub

    Private Sub importUnits()
        Dim originalUnitsTable As DataTable = originalData.Tables("tblUnits")
        Dim newData As DataTable = importedData.Tables("tblUnits")

        Dim maxUnitID As Integer = getMaxId(originalUnitsTable, "ID") + 1
        For Each row As DataRow In newData.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim oldUnitID As Integer = row.Field(Of Integer)("ID")
            Dim tableName As String = row.Field(Of String)("TableName")
            Dim fieldName As String = row.Field(Of String)("FieldName")
            Dim existRow As DataRow = Nothing
            For Each checkRow As DataRow In originalUnitsTable.Rows
                If checkRow.RowState = DataRowState.Deleted Then Continue For
                ' A unit matches when both TableName and FieldName are equal.
                If checkRow.Field(Of String)("TableName") = tableName AndAlso checkRow.Field(Of String)("fieldName") = fieldName Then
                    existRow = checkRow
                    Exit For
                End If
            Next

            Dim newID As Integer
            If existRow Is Nothing Then
                'New Row
                maxUnitID += 1
                newID = maxUnitID
            Else
                newID = existRow.Field(Of Integer)("ID")
                existRow.Delete()
            End If

            row.SetField("ID", newID)
            importedUnitIDs.Add(oldUnitID, newID)
            originalUnitsTable.ImportRow(row)
        Next
    End Sub

    ''' <summary>
    ''' Merge table with only one string primary
    ''' </summary>
    ''' <param name="tableName">Name of table</param>
    ''' <param name="pkfieldName">name of primary key field</param>
    Private Sub importSimpleTableWithStringPK(tableName As String, pkfieldName As String)
        ' Replaces rows by their single string key. For each imported row, the first live original
        ' row with the same key is deleted, then the imported row is copied. Unmatched rows are
        ' simply added.
        Dim originalTable As DataTable = originalData.Tables(tableName)
        Dim importedTable As DataTable = importedData.Tables(tableName)

        For Each row As DataRow In importedTable.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            Dim id As String = row.Field(Of String)(pkfieldName)
            For Each originalrow As DataRow In originalTable.Rows
                If originalrow.RowState = DataRowState.Deleted Then Continue For
                If originalrow.Field(Of String)(pkfieldName) = id Then
                    ' The loop exits right after Delete. Deleting an added row removes it from
                    ' Rows, so the enumeration must not continue.
                    originalrow.Delete()
                    Exit For
                End If
            Next
            ' Rows are copied as they are. Integer references in them are not rewritten, except in
            ' tblEnergyObjects, where importEnergyObjects remapped them first.
            originalTable.ImportRow(row)
        Next
    End Sub

    Private Sub fixReference(ByVal row As DataRow, ByVal referenceFieldName As String, ByVal cache As Dictionary(Of Integer, Integer))
        ' A null reference stays null. An ID missing from the map is kept: -1 (none), or a
        ' project's reference to a database row that the project file does not hold.
        If row.IsNull(referenceFieldName) Then Return
        ' The rewrite changes the imported row in place, so callers must run it before ImportRow
        ' copies the row.
        Dim id As Integer = row.Field(Of Integer)(referenceFieldName)
        If cache.ContainsKey(id) Then
            row.SetField(referenceFieldName, cache(id))
        End If
    End Sub

    ''' <summary>
    ''' Returns the max value of an id field in a table
    ''' </summary>
    ''' <param name="table">table</param>
    ''' <param name="idFieldName">name of autoincrement field</param>
    Private Function getMaxId(table As DataTable, idFieldName As String) As Integer
        ' Returns -1 for an empty table or one whose rows are all deleted, so callers that add 1
        ' start from 0. Deleted rows are skipped because their current values cannot be read.
        Dim maxID As Integer = -1
        Dim currentID As Integer
        For Each row As DataRow In table.Rows
            If row.RowState = DataRowState.Deleted Then Continue For
            currentID = row.Field(Of Integer)(idFieldName)
            If currentID > maxID Then maxID = currentID
        Next
        Return maxID
    End Function
End Class
