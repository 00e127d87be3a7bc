Imports System.Collections.ObjectModel
Imports Common

''' <summary>
''' Works on the in-memory dataset passed in. Lookups and deletes act on its tables directly.
''' </summary>
Public Class EnergyObjectManager
    Protected dsCarbonMixer As dsCarbonMixerdb

    Public Sub New(ByVal ds As dsCarbonMixerdb)

        dsCarbonMixer = ds

    End Sub

    ''' <summary>
    ''' Return an array of EnergyObjects, filtered by the optional filterBy parameter (if a type is specified)
    ''' </summary>
    Public Function GetEnergyObjectsByType(Optional ByVal filterBy As EnergyObjectType = Nothing) As EnergyObject()

        ' EOs
        Dim eos As New Collection(Of EnergyObject)
        ' Deleted rows are skipped. Without filterBy every other row matches, and with it those
        ' whose stored type text equals filterBy.ToString().
        Dim rows = From r In dsCarbonMixer.tblEnergyObjects Where r.RowState <> System.Data.DataRowState.Deleted AndAlso (filterBy Is Nothing OrElse r.EnergyObjectType.Equals(filterBy.ToString()))

        ' Convert datarows to EOs
        For Each row As dsCarbonMixerdb.tblEnergyObjectsRow In rows
            eos.Add(EnergyObject.fromDataRow(row))
        Next

        ' Return as an array
        Return eos.ToArray()

    End Function

    ''' <summary>
    ''' Given an EnergyObjectName from a system, find and return the correct EnergyObject
    ''' </summary>
    Public Function GetEnergyObjectByName(ByVal objName As String) As EnergyObject

        ' Look for the EO in the database
        Dim rows = From row In dsCarbonMixer.tblEnergyObjects Where row.RowState <> System.Data.DataRowState.Deleted AndAlso row.EnergyObjectName.Equals(objName)

        ' Did we find it? Return it
        If rows.Count() = 1 Then

            ' Only a single exact, case-sensitive match is returned. No match or a duplicate name
            ' both give Nothing.
            Return EnergyObject.fromDataRow(rows(0))

        End If

        ' Otherwise, return nothing
        Return Nothing

    End Function

    ''' <summary>
    ''' Does an EnergyObject with a specific name already exist in the base?
    ''' </summary>
    Public Function EnergyObjectExists(ByVal objName As String) As Boolean

        ' Depends on GetEnergyObjectByName, so a name held by more than one row reports False.
        Dim eo As EnergyObject = GetEnergyObjectByName(objName)
        If eo IsNot Nothing Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Remove an EnergyObject of given name from the base
    ''' </summary>
    Public Sub RemoveEnergyObject(ByVal energyObjectName As String)

        Dim eo As EnergyObject = GetEnergyObjectByName(energyObjectName)
        If eo IsNot Nothing Then

            ' The info table is chosen from the object's type before any rows are deleted.
            Dim installationDT As DataTable = EnergyObject.GetObjectInfoTable(eo.EnergyObjectType, dsCarbonMixer)

            ' Each call deletes at most the first live row with this name.
            removeEnergyObjectFromTable(energyObjectName, dsCarbonMixer.tblEnergyObjects)
            removeEnergyObjectFromTable(energyObjectName, installationDT)
            removeProfilesForEnergyObject(energyObjectName)
            ' Commits every pending change in the dataset in memory. The deleted rows leave their
            ' tables and no longer show as pending deletions.
            dsCarbonMixer.AcceptChanges()

        End If

    End Sub

    ''' <summary>
    ''' Imports an EnergyObject by Name
    ''' </summary>
    Public Function ImportEnergyObject(ByVal enObjToImport As EnergyObject, _
        Optional ByVal replaceExisting As Boolean = True) As EnergyObject

        ' Sanity checks
        If enObjToImport Is Nothing Then
            Return Nothing
        End If

        ' With replaceExisting the old object, its info row and its profiles are all removed
        ' before the new one is created.
        If EnergyObjectExists(enObjToImport.EnergyObjectName) Then

            ' Replace?
            If replaceExisting Then
                RemoveEnergyObject(enObjToImport.EnergyObjectName)
            Else

                ' No replace action. Return nothing.
                Return Nothing
            End If
        End If

        ' Create replicate with matchine EO fields
        Dim importedEnergyObject As EnergyObject

        With enObjToImport
            ' The fuel is stored as text and is parsed back through FuelTypes.FromString.
            importedEnergyObject = EnergyObject.Create( _
                dsCarbonMixer, _
                .EnergyObjectName, _
                .EnergyObjectType, _
                FuelTypes.FromString(.Fuel), _
                .EnergyObjectDescription, _
                .Efficiency, _
                .AnnualCost, _
                .CapitalCO2, _
                .CapitalCost, _
                .ServiceCO2, _
                .SourceOfData, _
                .UnitOfMeasure, _
                .Power, _
                .InstallationCost, _
                .EditorType, _
                .IsTemplate, _
                .IsLegacy, _
                .Url, _
                .SupplierID, _
                .IsIncomplete)
        End With

        ' Each profile becomes a new profile row with the same description, type and monthly data.
        For Each p As Profile In enObjToImport.Profiles

            With p

                ' The profile keeps its TypeID, so its energy type comes along where this dataset lacks it
                Dim typeRow As DataRow = CType(p.MyRow.Table.DataSet, dsCarbonMixerdb).tblEnergyTypes.FindByTypeID(p.TypeID)
                If typeRow IsNot Nothing AndAlso dsCarbonMixer.tblEnergyTypes.FindByTypeID(p.TypeID) Is Nothing Then dsCarbonMixer.tblEnergyTypes.ImportRow(typeRow)

                ' Copy each profile to the imported EO
                Dim importedProfile As Profile = Profile.Create(dsCarbonMixer, p.Description, p.TypeID, p.GetMonthlyData())
                importedEnergyObject.AddProfile(importedProfile)

            End With

        Next

        ' Copy the installation data for the EO (if it exists)
        With enObjToImport
            ' The info row is copied only when the source has one.
            If .ObjectInfo IsNot Nothing Then
                importEnergyObjectInfo(.EnergyObjectType, enObjToImport.ObjectInfo)
            End If
        End With

        Return importedEnergyObject
    End Function

    ''' <summary>
    ''' Create a copy of an EnergyObject in the database
    ''' </summary>
    Public Function CreateCopy(ByVal enObj As EnergyObject, Optional ByVal name As String = "") As EnergyObject

        ' Create a new EnergyObject object of the correct type
        Dim resultObj As EnergyObject = enObj.CreateCopy()

        ' Set up new EnergyObjectInfo in both copies
        Dim resultInfo As EnergyObjectInfo
        resultInfo = enObj.ObjectInfo().CreateCopy()

        ' If an non-empty name argument is specified, use it as the new name 
        If Not name.Equals("") Then
            ' An empty name keeps the names produced by CreateCopy on the object, its info and its
            ' profiles.
            resultObj.EnergyObjectName = name


            resultInfo.EnergyObjectName = name
        End If

        ' Copy profiles. Reset the names on the profiles (if specified) 
        ' so they correspond with the name of the EnergyObject
        Dim profileCopy As Profile
        ' With a name given, each profile is described as "<name>: <EnergyType>", for example
        ' "Boiler 2: " followed by its energy type.
        For Each p As Profile In enObj.Profiles()

            ' Create copy
            profileCopy = p.CreateCopy()

            ' Rename the profile (make it consistent with the the energy object). 
            ' So long as there is a non-empty name argument specified.
            If Not name.Equals("") Then
                profileCopy.Description = name & ": " & profileCopy.EnergyType.ToString()
            End If

            ' Add the profile to the new object
            resultObj.AddProfile(profileCopy)
        Next

        ' Rename all profiles to be consistent with the new EnergyObject name
        ' Only if a non-empty name argument is specified.
        If Not name.Equals("") Then
            For Each p As Profile In resultObj.Profiles()
                p.Description = name & ": " & p.EnergyType.ToString()
            Next
        End If

        ' Return the copy
        Return resultObj

    End Function


    ' ---
    ' --- Private functions below
    ' ---

    ''' <summary>
    ''' Remove an energyObject from the database table
    ''' </summary>
    Protected Sub removeEnergyObjectFromTable(ByVal energyObjectName As String, ByRef table As DataTable)

        ' Returns straight after the delete, so the loop never carries on over a changed Rows
        ' collection.
        For Each row As DataRow In table.Rows

            ' Deleted rows are skipped because reading their field values throws.
            If row.RowState <> DataRowState.Deleted AndAlso _
                row("EnergyObjectName").ToString = energyObjectName Then
                row.Delete()
                Return
            End If

        Next

    End Sub

    ''' <summary>
    ''' Removes all profiles attached to an EnergyObject
    ''' </summary>
    Private Sub removeProfilesForEnergyObject(ByVal energyObjectName As String)

        Dim energyProfileRows() As DataRow
        Dim energyProfileRow As dsCarbonMixerdb.tblEnergyProfilesRow
        Dim profileRows() As DataRow

        ' Find profiles for this energy object
        energyProfileRows = dsCarbonMixer.tblEnergyProfiles.Select("EnergyObjectName='" & energyObjectName.Replace("'", "''") & "'")

        ' Single quotes in the name were doubled for the filter expression, so A'B is matched as
        ' 'A''B'.
        For Each r As DataRow In energyProfileRows

            ' Cast to dataset data row type
            energyProfileRow = r

            ' ProfileID is inserted as a number, so no quoting is needed.
            profileRows = dsCarbonMixer.tblProfiles.Select("ProfileId=" & energyProfileRow.ProfileID)

            ' Delete the master profile record
            For Each profileRow As DataRow In profileRows
                ' The master profile rows go first, then the link row that points at them.
                profileRow.Delete()
            Next

            ' Delete this profile info
            energyProfileRow.Delete()

        Next

    End Sub

    ''' <summary>
    ''' Object types with no info table are skipped without error.
    ''' </summary>
    Private Sub importEnergyObjectInfo(ByVal eoType As EnergyObjectType, ByVal info As EnergyObjectInfo)

        ' Grab the appropriate table based on object type
        Dim tbl As DataTable = EnergyObject.GetObjectInfoTable(eoType, dsCarbonMixer)
        If tbl IsNot Nothing Then

            ' Create a new table row with the imported data
            Dim row As DataRow
            ' The copied ItemArray must match this table's column count and order.
            row = tbl.NewRow()

            ' Copy the item array from the imported object to the newly created DataTable row
            row.ItemArray = info.Row().ItemArray

            ' Add it to the table
            tbl.Rows.Add(row)

        End If

    End Sub

End Class
