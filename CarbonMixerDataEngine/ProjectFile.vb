' Opens, merges, prunes and saves a CarbonMixer project whose data lives in one typed dataset held
' by clsCmData. Construction first loads the project file: names ending in x are read as XML, and
' other files go through the Excel importer. It then merges the user database and the main
' database into the project, either overwriting project rows or merging through
' supplimentWithDataFrom, depending on each auto-refresh flag. Next it fills defaults for columns
' that older files lack, rejects projects with orphaned energy objects, and accepts all changes
' before ORM starts listening. Saving writes a pruned copy of the dataset, so unreferenced library
' rows never reach disk while the in-memory data keeps them, and copies the user database and side
' files when the folder changes.
Imports Common
Imports System.IO
Imports System.Collections.ObjectModel
Imports System.Windows.Forms

Public Class ProjectFile

    ''' <summary>
    ''' File name of the main database. findFile resolves it against the project folder and then the
    ''' data library, and it is also the fallback value written into the project's Database field.
    ''' </summary>
    Private Const MAIN_DATABASE_NAME As String = "CarbonMixerDatabase.cdbx"
    ''' <summary>
    ''' Set by the constructor from loadDatabase's result, and True until then.
    ''' </summary>
    Private loadedMainDatabaseOk As Boolean = True
    Private loadedUserDatabaseOk As Boolean = True

    Public Sub New(ByVal projectFilePath As String)
        ' ORM state is reset before any table is loaded or marked by loadProject.
        ORM.Reset()
        ' Stored so ProjectFolder can answer before _cmData exists, for example while loadCMP
        ' resolves its database path during loadProject.
        _projectFolder = Path.GetDirectoryName(projectFilePath)
        loadProject(projectFilePath)

        ' Forcing this flag on means loadDatabase below always overwrites project rows from the
        ' user database at open, whatever the file stored. The main database flag is only
        ' defaulted to False when it is missing.
        _projectRow.AutoRefreshUserDatabase = True
        If _projectRow.IsNull("AutoRefreshCarbonMixerDatabase") Then
            _projectRow.AutoRefreshCarbonMixerDatabase = False
        End If

        ' The user database is loaded before the main one. An empty default makes a project
        ' without one return True without loading anything. On failure loadDatabase clears the
        ' reference, so the name and full path are captured only on success.
        loadedUserDatabaseOk = loadDatabase("UserDatabase", "")
        If loadedUserDatabaseOk Then
            _userDatabase = _projectRow.Field(Of String)("UserDatabase")
            ' Only the project folder and the data library are searched here. If the file lives
            ' elsewhere, _fullUserDatabasePath stays Nothing and saveUserDatabase copies nothing.
            _fullUserDatabasePath = findFile(_userDatabase, ProjectFolder, FileManager.DATA_LIBRARY_PATH)
        End If
        loadedMainDatabaseOk = loadDatabase("Database", MAIN_DATABASE_NAME)
        With CmData
            ' Runs after both databases are merged, so site energy object rows take their type
            ' from the final tblEnergyObjects contents.
            fixEnergyObjectTypes(.dsCarbonMixer)

            handleBackwardCompatibility(.dsCarbonMixer)

            ' Runs after the compatibility pass. It throws CancelException, which aborts
            ' construction, if any site energy object names a missing energy object.
            checkForOrphanedEnergyObjects(.dsCarbonMixer)

            .UpdateQuery("qryFuelTablesList")

            With .dsCarbonMixer
                ' Commits every row change made by merging and defaulting, so the opened project
                ' starts with no pending changes before ORM listens to the three tables.
                .AcceptChanges()
                ORM.ListenForChanges(.tblFuelTables, .tblFuel, .tblSuppliers)
            End With
        End With
    End Sub

    ''' <summary>
    ''' Shows one message and throws on the first tblSiteEnergyObjects row whose EnergyObjectName
    ''' has no row in tblEnergyObjects. A project with no such row passes silently.
    ''' </summary>
    Private Shared Sub checkForOrphanedEnergyObjects(ByVal dataSet As dsCarbonMixerdb)
        For Each site As dsCarbonMixerdb.tblSiteEnergyObjectsRow In dataSet.tblSiteEnergyObjects
            Dim eo As dsCarbonMixerdb.tblEnergyObjectsRow = dataSet.tblEnergyObjects.FindByEnergyObjectName(site.EnergyObjectName)
            If eo Is Nothing Then
                MessageBox.Show("The project contains orphaned energy objects.  Please open the project in CarbonMixer classic to resolve these problems.")
                Throw New CancelException
            End If
        Next
    End Sub

    Public ReadOnly Property UserDatabase() As String
        Get
            Return _userDatabase
        End Get
    End Property

    Public Function isTemplate() As Boolean
        ' Compares the folder strings exactly, so a path that differs only by case or by a
        ' trailing separator is not treated as the templates folder.
        Return Me.ProjectFolder = FileManager.TEMPLATES_PATH
    End Function

    Public Function isUserDatabaseCDB() As Boolean
        ' Short-circuits, so the field is read only when a user database is set. For example,
        ' "u.cdb" gives True while "u.cdbx" gives False.
        Return hasUserDatabase AndAlso _projectRow.Field(Of String)("UserDatabase").EndsWith("cdb")
    End Function

    Public Property AutoSize() As Boolean
        Get
            ' Stored as a Short. Only the value 1 reads as True, and any other number reads as
            ' False.
            Return _projectRow.AutoSize = 1
        End Get
        Set(ByVal value As Boolean)
            _projectRow.AutoSize = CShort(If(value, 1, 0))
        End Set
    End Property

    Public Property AutoRefreshCarbonMixerDatabase() As Boolean
        Get
            Return _projectRow.AutoRefreshCarbonMixerDatabase
        End Get
        Set(ByVal value As Boolean)
            _projectRow.AutoRefreshCarbonMixerDatabase = value
        End Set
    End Property

    Public Property AutoRefreshUserDatabase() As Boolean
        Get
            Return _projectRow.AutoRefreshUserDatabase
        End Get
        Set(ByVal value As Boolean)
            _projectRow.AutoRefreshUserDatabase = value
        End Set
    End Property

    Public ReadOnly Property ProjectFolder() As String
        Get
            ' _cmData is Nothing during loadProject until the clsCmData is built, and the stored
            ' folder is used then. Afterwards clsCmData's folder is used, and saveAs keeps both in
            ' step.
            If CmData Is Nothing Then
                Return _projectFolder
            Else
                Return CmData.sProjectFolder
            End If
        End Get
    End Property

    Public ReadOnly Property ProjectFilePath() As String
        Get
            Return CmData.sCurrentProjectFilename
        End Get
    End Property


    ''' <summary>
    ''' Marks an energy system as having unsaved modifications.
    ''' </summary>
    ''' <param name="energyObjectName">identifies the energy object to mark</param>
    ''' <remarks>This results in the the energy object being written currently
    ''' to an energy object.cds file when the project is next saved.</remarks>
    Public Sub energyObjectModified(ByVal energyObjectName As String)
        CmData.energyObjectModified(energyObjectName)
    End Sub

    Public Sub save()
        ' Saving to the current file name keeps the folder unchanged, so saveAs skips copying the
        ' user database and side files.
        saveAs(_cmData.sCurrentProjectFilename)
    End Sub

    Public Sub saveAs(ByVal projectFilePath As String)
        ' Captured before the fields are overwritten, so the folder comparison below can detect a
        ' move.
        Dim oldProjectFolder As String = _projectFolder
        Dim newProjectFolder As String = Path.GetDirectoryName(projectFilePath)

        Dim projectfilename As String = Path.GetFileName(projectFilePath)
        ' projectbasename is the file name up to its last dot, so "D:\new\site.cmpx" gives "site".
        Dim endofbase As Integer = projectfilename.LastIndexOf(".")
        Dim projectbasename As String = projectfilename.Substring(0, endofbase)
        With _cmData
            .sCurrentProjectFilename = projectFilePath
            .sProjectFolder = Path.GetDirectoryName(projectFilePath)
            _projectFolder = .sProjectFolder
            Dim newDs As dsCarbonMixerdb
            With .dsCarbonMixer
                ' The copy is pruned and written, which leaves the in-memory dataset with all its
                ' library rows for further editing.
                newDs = .Copy()
            End With
            prune(newDs)
            newDs.WriteXml(projectFilePath)
            ' Runs only when the folder changes. The user database is copied into the new folder.
            ' Every file in the old folder whose name starts with the new base name plus an
            ' underscore, such as C:\old\site_plan.png for "site", is copied as well.
            If oldProjectFolder <> newProjectFolder Then
                Me.saveUserDatabase(newProjectFolder)
                saveBackgroundImage(oldProjectFolder, newProjectFolder, projectbasename)
            End If
        End With
    End Sub

    Private Sub saveUserDatabase(ByVal saveFolder As String)
        ' Nothing is copied when the user database was not found at open. Database files that
        ' FileManager reports as read-only are also left where they are.
        If (_fullUserDatabasePath Is Nothing) Then
            Return
        End If
        If FileManager.isReadOnlyDatabaseFile(_fullUserDatabasePath) Then
            Return
        End If

        ' The target uses the file name captured at construction, not the current value in the
        ' project row.
        Dim saveTo As String = saveFolder & "\" & UserDatabase

        If File.Exists(saveTo) Then
            ' Cancel leaves the existing file in place and keeps _fullUserDatabasePath pointing at
            ' the old copy.
            If MessageBox.Show("File " & saveTo & " already exists, would you like to overwrite it?", "Confirm file overwrite", MessageBoxButtons.OKCancel) = DialogResult.Cancel Then
                Return
            End If
        End If

        System.IO.File.Copy(_fullUserDatabasePath, saveTo, True)
        ' Later saves to yet another folder now copy from this new location.
        _fullUserDatabasePath = saveTo
    End Sub

    Private Sub saveBackgroundImage(ByVal oldFolder As String, ByVal saveFolder As String, ByVal projectBaseName As String)
        Dim dir As New IO.DirectoryInfo(oldFolder)
        For Each fil As FileInfo In dir.GetFiles()
            ' Matching is by prefix only. For base name "site", "site_1.bmp" is copied but
            ' "site.bmp" and "site2_x.bmp" are not. Existing targets are overwritten without
            ' asking.
            If fil.Name.StartsWith(projectBaseName & "_") Then
                Dim filename As String = saveFolder & "\" & fil.Name
                File.Copy(fil.FullName, filename, True)
            End If
        Next
    End Sub

    Public ReadOnly Property CmData() As clsCmData
        Get
            Return _cmData
        End Get
    End Property

    Public ReadOnly Property hasUserDatabase() As Boolean
        Get
            ' True only when the field is both non-null and non-empty. detachUserDatabase relies
            ' on the empty string to switch this off.
            Return Not _projectRow.IsNull("UserDatabase") And _projectRow.Field(Of String)("UserDatabase") <> ""
        End Get
    End Property

    Public Sub detachUserDatabase()
        ' Only the stored name is cleared. _fullUserDatabasePath keeps its value, and
        ' saveUserDatabase tests that field rather than hasUserDatabase.
        _projectRow.Item("UserDatabase") = ""
    End Sub

    ''' <summary>
    ''' Replaces the project data with the data from the user database.
    ''' </summary>
    Public Sub overwriteWithDataFromUserDatabase()
        If Not hasUserDatabase Then
            Return
        End If
        ' Returns Nothing when the file is in none of the searched folders, and the project data
        ' is then left untouched.
        Dim databasePath As String = currentUserDatabaseFile()
        If databasePath IsNot Nothing Then
            overwriteWithDataFrom(databasePath)
        End If
    End Sub

    Public Sub overwriteWithDataFromMainDatabase()
        ' Builds the library path directly rather than searching, so a copy in the project folder
        ' is not used here.
        overwriteWithDataFrom(FileManager.DATA_LIBRARY_PATH & "\" & MAIN_DATABASE_NAME)
    End Sub

    Public Function getDestinationForUserDatabase(ByVal pathToExistingDatabase As String) As String
        Dim parent As String = Path.GetDirectoryName(pathToExistingDatabase)
        If parent = Me.ProjectFolder Or parent = FileManager.DATA_LIBRARY_PATH Then
            Return pathToExistingDatabase
        Else
            Return Me.ProjectFolder & "\" & Path.GetFileName(pathToExistingDatabase)
        End If
    End Function

    Public Sub setUserDatabase(ByVal databaseFilePath As String)
        Dim copyToPath As String = getDestinationForUserDatabase(databaseFilePath)
        ' Copies only when the path was redirected, replacing any same-named file in the project
        ' folder. The merge below then runs from the copy.
        If copyToPath <> databaseFilePath Then
            If File.Exists(copyToPath) Then
                File.Delete(copyToPath)
            End If
            File.Copy(databaseFilePath, copyToPath)
        End If

        'We still need to add data to the project, even if the database must be imported from the 'right' location.
        Dim db As dsCarbonMixerdb = loadDsCarbonMixerDB(copyToPath)
        'We don't enforce constraints on the db because there may be unused energy objects which should still be availible to the project.
        supplimentWithDataFrom(db)

        ' Only the file name is stored, so later lookups resolve it against the project folder and
        ' libraries through findFile.
        _projectRow.Item("UserDatabase") = Path.GetFileName(copyToPath)
    End Sub

    Public Sub importDataIntoUserDatabase(ByVal databasePath As String)
        If Not hasUserDatabase Then Return

        ' Merges the imported file into the current user database file and rewrites that file. The
        ' project data in memory is not changed.
        Dim userDb As dsCarbonMixerdb = loadDsCarbonMixerDB(currentUserDatabaseFile())
        Dim importedDb As dsCarbonMixerdb = loadDsCarbonMixerDB(databasePath)
        Dim databaseMerger As New DatabaseMerger(userDb, importedDb)
        databaseMerger.mergeDataSets()
        userDb.WriteXml(currentUserDatabaseFile())
    End Sub

    Private Function currentUserDatabaseFile() As String
        If Not hasUserDatabase Then
            Return Nothing
        End If
        Dim userDatabaseName As String = _projectRow.Field(Of String)("UserDatabase")
        ' Searches the project folder, then the user data library, then the data library, and
        ' returns the first existing path or Nothing.
        Return findFile(userDatabaseName, ProjectFolder, FileManager.USER_DATA_LIBRARY_PATH, FileManager.DATA_LIBRARY_PATH)
    End Function

    Public Function isReadOnly() As Boolean
        Dim filePath As String = CmData.sCurrentProjectFilename
        ' Legacy .cmp projects always count as read-only, so "site.cmp" gives True even where
        ' FileManager would allow writing.
        Return FileManager.isReadOnlyProjectFile(filePath) OrElse filePath.EndsWith(".cmp")
    End Function

#Region "Overwrite mainDatabase data with user database data."

    ''' <summary>
    ''' Overwrites the data in the project with backwards compatibility
    ''' </summary>
    ''' <param name="databaseFilePath">Path to database</param>
    Private Sub overwriteWithDataFrom(ByVal databaseFilePath As String)
        ' Loads the file according to its extension and merges it over the project data, replacing
        ' matching energy objects first.
        overwriteWithDataFrom(_cmData, loadDsCarbonMixerDB(databaseFilePath))
    End Sub

#End Region

#Region "Privates"
    ''' <summary>
    ''' The project folder as known before _cmData exists; saveAs keeps it in step.
    ''' </summary>
    Private _projectFolder As String
    ''' <summary>
    ''' Absolute path of the user database found at open. saveUserDatabase uses it as the copy
    ''' source and updates it after each copy.
    ''' </summary>
    Private _fullUserDatabasePath As String
    Private _cmData As clsCmData
    ''' <summary>
    ''' User database file name, captured only at construction. setUserDatabase and
    ''' detachUserDatabase do not change it.
    ''' </summary>
    Private _userDatabase As String
#End Region

    ''' <summary>
    ''' Loads a project from the given file path.
    ''' </summary>
    ''' <param name="projectFilePath">path to the project file to load</param>
    Private Sub loadProject(ByVal projectFilePath As String)
        Dim dataSet As dsCarbonMixerdb

        ' A .cmp file goes through loadCMP, which also rewrites its database references. Every
        ' other extension goes through loadDsCarbonMixerDB.
        If projectFilePath.EndsWith(".cmp") Then
            dataSet = loadCMP(projectFilePath)
        Else
            dataSet = loadDsCarbonMixerDB(projectFilePath)
        End If
        With dataSet
            ORM.MarkProjectData(.tblFuelTables, .tblFuel, .tblSuppliers)
        End With


        ' From here on ProjectFolder reads sProjectFolder, which is why it is set right after the
        ' clsCmData is built.
        _cmData = New clsCmData(dataSet)
        _cmData.sCurrentProjectFilename = projectFilePath
        _cmData.sProjectFolder = _projectFolder
        ' Needs _cmData to be set, because it reads and writes _projectRow.
        useNewMainDatabaseInsteadOfOldLibraries()
    End Sub

    Private ReadOnly Property _projectRow() As dsCarbonMixerdb.tblCarbonMixerProjectRow
        Get
            ' Every project setting reads and writes the first row of tblCarbonMixerProject, so
            ' the dataset is expected to hold at least one row.
            Return _cmData.dsCarbonMixer.tblCarbonMixerProject.First
        End Get
    End Property

    Private Sub useNewMainDatabaseInsteadOfOldLibraries()
        ' A missing Database name defaults to the main database. If the named file is found in the
        ' data library, it is renamed to the main database. A copy found first in the project
        ' folder keeps its name, and a file found nowhere gives Nothing and is left alone.
        If _projectRow.IsNull("Database") Then
            _projectRow.Item("Database") = MAIN_DATABASE_NAME
        End If
        Dim databasePath As String = findFile(_projectRow.Field(Of String)("Database"), ProjectFolder, FileManager.DATA_LIBRARY_PATH)
        If Path.GetDirectoryName(databasePath) = FileManager.DATA_LIBRARY_PATH Then
            _projectRow.Item("Database") = MAIN_DATABASE_NAME
        End If
    End Sub

    Private Function loadDatabase(ByVal databaseFieldName As String, ByVal defaultValue As String) As Boolean
        ' A null field takes the default, so the user database is recorded as "" and the main
        ' database as its file name before loading.
        If _projectRow.IsNull(databaseFieldName) Then
            _projectRow.Item(databaseFieldName) = defaultValue
        End If
        Dim databaseName As String = _projectRow.Field(Of String)(databaseFieldName)
        ' An empty name means no database is attached, and this counts as success.
        If databaseName = "" Then
            Return True
        End If

        ' If the file is in neither folder, databasePath is Nothing and loading it throws inside
        ' the Try, which takes the failure path below.
        Dim databasePath As String = findFile(databaseName, ProjectFolder, FileManager.DATA_LIBRARY_PATH)
        Dim autoRefreshField As String = "AutoRefreshCarbonMixerDatabase"
        If databaseFieldName = "UserDatabase" Then
            autoRefreshField = "AutoRefreshUserDatabase"
        End If
        ' Each database has its own flag. When the flag is on, project rows are overwritten from
        ' the database; when it is off, the database is merged through supplimentWithDataFrom.
        Dim autoRefresh As Boolean = _projectRow.Field(Of Boolean)(autoRefreshField)
        Try
            If autoRefresh Then
                overwriteWithDataFrom(databasePath)
            Else
                Dim database As dsCarbonMixerdb = loadDsCarbonMixerDB(databasePath)
                supplimentWithDataFrom(database)
            End If
        Catch ex As Exception
            ' Any load or merge error is reported once and the reference is reset: the user
            ' database to empty, the main database to its default name. The next save therefore
            ' drops the broken reference, and False tells the caller the load failed.
            MessageBox.Show("Could not load database " & databaseName & ". These items will not be available to add to the project.The project will have copies of items that have already been used however. The next time you save this project, the reference to this database will be removed.")
            If databaseFieldName = "UserDatabase" Then
                _projectRow.Item("UserDatabase") = ""
            Else
                _projectRow.Item("Database") = MAIN_DATABASE_NAME
            End If
            Return False
        End Try

        Return True
    End Function

    Private Sub supplimentWithDataFrom(ByVal database As dsCarbonMixerdb)
        Dim dataSet As dsCarbonMixerdb
        With _cmData
            dataSet = .dsCarbonMixer

            ' The arguments are in the opposite order to overwriteWithDataFrom. It is the loaded
            ' database, not the project dataset, that is then handed to SetDatabaseData.
            Dim databaseMerger As New DatabaseMerger(database, dataSet)
            databaseMerger.mergeDataSets()
            .SetDatabaseData(database)
        End With
    End Sub

    Private Sub overwriteWithDataFrom(ByVal project As clsCmData, ByVal database As dsCarbonMixerdb)
        Dim dataSet As dsCarbonMixerdb
        With _cmData
            dataSet = .dsCarbonMixer
            ' Matching energy object rows are deleted and committed first, so the merge below
            ' brings in the database's versions in their place.
            Me.makeRoomForIncomingEnergyObjects(dataSet, database)
            Dim databaseMerger As DatabaseMerger = New DatabaseMerger(dataSet, database)
            databaseMerger.mergeDataSets()
        End With
    End Sub

    Private Sub makeRoomForIncomingEnergyObjects(ByVal currentDataSet As DataSet, ByVal incomingDataSet As DataSet)
        ' Rows are collected first and deleted after the scan, so no table's row collection
        ' changes while it is being enumerated.
        Dim matchingEnergySystems As New Collection(Of DataRow)
        For Each newEnergyObjectRow As DataRow In incomingDataSet.Tables("tblEnergyObjects").Rows
            ' Deleted rows are skipped on both sides because reading a deleted row's fields
            ' throws.
            If newEnergyObjectRow.RowState = DataRowState.Deleted Then
                Continue For
            End If
            Dim name As String = newEnergyObjectRow.Field(Of String)("EnergyObjectName")
            'find the energy system
            For Each currentEnergyObjectRow As DataRow In currentDataSet.Tables("tblGenEnergyObject").Rows
                If currentEnergyObjectRow.RowState = DataRowState.Deleted Then
                    Continue For
                End If
                ' Exit For takes only the first current row with each name.
                If currentEnergyObjectRow.Field(Of String)("EnergyObjectName") = name Then
                    matchingEnergySystems.Add(currentEnergyObjectRow)
                    Exit For
                End If
            Next
        Next
        For Each row As DataRow In matchingEnergySystems
            If row.RowState = DataRowState.Deleted Then
                Continue For
            End If
            row.Delete()
        Next
        ' Commits the deletions, so the deleted rows are gone from the table before merging
        ' starts.
        currentDataSet.AcceptChanges()
    End Sub

#Region "Intelligent pruning"
    ''' <summary>
    ''' Order matters, because each call keeps only rows referenced by tables already pruned. Energy
    ''' objects go first, then their detail tables, then profiles from tblEnergyProfiles and energy
    ''' types from tblProfiles. Suppliers go last, after glazing, insulation, lighting and energy
    ''' objects. Reordering would keep rows that are referenced only by rows deleted later.
    ''' </summary>
    Private Sub prune(ByVal dataSet As dsCarbonMixerdb)
        pruneTable(dataSet.tblFuelTables)
        clearTable(dataSet, "tblUnits")
        clearTable(dataSet, "tblDefaultEnergyObjects")

        ' An energy object survives if a site or tblGenEnergyObject uses it.
        pruneTable(dataSet, New FieldReference("tblEnergyObjects", "EnergyObjectName"), _
                   New FieldReference("tblSiteEnergyObjects", "EnergyObjectName"), _
                   New FieldReference("tblGenEnergyObject", "EnergyObjectName"))
        pruneTable(dataSet, "tblObjectInfoWind", "tblEnergyObjects", "EnergyObjectName")
        pruneTable(dataSet, "tblObjectInfoBuilding", "tblEnergyObjects", "EnergyObjectName")
        pruneTable(dataSet, "tblObjectInfoDemandDriven", "tblEnergyObjects", "EnergyObjectName")
        pruneTable(dataSet, "tblObjectInfoPV", "tblEnergyObjects", "EnergyObjectName")
        pruneTable(dataSet, "tblObjectInfoSHW", "tblEnergyObjects", "EnergyObjectName")
        pruneTable(dataSet, "tblCmBuilding", "tblEnergyObjects", "EnergyObjectName")
        pruneTable(dataSet, "tblSAPBuilding", "tblEnergyObjects", "EnergyObjectName")
        pruneTable(dataSet, "tblEnergyProfiles", "tblEnergyObjects", "EnergyObjectName")
        pruneTable(dataSet, "tblProfiles", "tblEnergyProfiles", "ProfileID")
        pruneTable(dataSet, "tblEnergyTypes", "tblProfiles", "TypeID")

        pruneTable(dataSet, "tblBonusCO2", "tblEnergyObjects", "EnergyObjectType")

        pruneTable(dataSet, "tblEnergyObjectTypes", "tblEnergyObjects", "EnergyObjectType")
        pruneTable(dataSet, "tblIncentives", "tblEnergyObjects", "EnergyObjectType")
        ' tblIncentives is pruned twice, so a row survives only if an energy object type matches
        ' it and a site's IncentivesTable also matches it.
        pruneTable(dataSet, "tblIncentives", "tblSite", "IncentivesTable")

        pruneTable(dataSet, New FieldReference("tblGlazing", "Name"), New FieldReference("tblCmBuilding", "GlazingType"))
        pruneTable(dataSet, New FieldReference("tblLighting", "Name"), _
                   New FieldReference("tblCmBuilding", "PrimaryLightingSystem"), New FieldReference("tblCmBuilding", "SecondaryLightingSystem"))
        pruneTable(dataSet, New FieldReference("tblInsulation", "Name"), _
                   New FieldReference("tblCmBuilding", "WallsInsulationType"), _
                   New FieldReference("tblCmBuilding", "FloorInsulationType"), _
                   New FieldReference("tblCmBuilding", "CylinderInsulationType"), _
                   New FieldReference("tblCmBuilding", "RoofInsulationType"))

        ' A supplier is kept if any of these four tables points at it through SupplierID.
        pruneTable(dataSet, New FieldReference("tblSuppliers", "ID"), New FieldReference("tblGlazing", "SupplierID"), _
                   New FieldReference("tblInsulation", "SupplierID"), New FieldReference("tblLighting", "SupplierID"), _
                   New FieldReference("tblEnergyObjects", "SupplierID"))
    End Sub

    Private Sub clearTable(ByVal dataSet As DataSet, ByVal tableName As String)
        dataSet.Tables(tableName).Clear()
        dataSet.Tables(tableName).AcceptChanges()
    End Sub

    Private Sub pruneEnergyObjectPKTable(ByVal dataSet As DataSet, ByVal tableName As String)
        Dim leftHandTable As DataTable = dataSet.Tables("tblEnergyObjects")
        Dim rightHandTable As DataTable = dataSet.Tables(tableName)

        For Each rhRow As DataRow In rightHandTable.Rows
            Dim energyObjectName As String = rhRow.Field(Of String)("EnergyObjectName")
            ' Null names are matched as the empty string, and single quotes are doubled for the
            ' filter syntax, so Mill's becomes 'Mill''s'.
            Dim matchingRows As DataRow() = leftHandTable.Select("EnergyObjectName = '" & If(energyObjectName, "").Replace("'", "''") & "'")
            If matchingRows.Length = 0 Then
                rhRow.Delete()
            End If
        Next
        dataSet.AcceptChanges()
    End Sub

    ''' <summary>
    ''' Prunes records from maintainsDefaults that are unused and identical to records in the defaults database.
    ''' </summary>
    ''' <param name="tbl"></param>
    Private Sub pruneTable(ByVal tbl As DataTable)
        ' A row is removed only when DbObjectFactory maps it to a DbObject that is neither
        ' modified nor used in the project. Rows it cannot map are kept.
        Dim toBeRemoved As New Collection(Of DbObject)

        For Each row As DataRow In tbl.Rows
            If row.RowState = DataRowState.Deleted Then
                Continue For
            End If
            Dim dbObject As DbObject = DbObjectFactory.fromDataRow(row)
            If dbObject Is Nothing Then
                Continue For
            End If
            If Not (dbObject.IsModified() Or dbObject.IsUsedInProject()) Then
                toBeRemoved.Add(dbObject)
            End If
        Next

        ' Deletion happens after the scan and walks the list from the end.
        For i As Integer = toBeRemoved.Count - 1 To 0 Step -1
            toBeRemoved.Item(i).Delete()
        Next
        tbl.DataSet.AcceptChanges()
    End Sub

    Private Sub pruneTable(ByVal dataSet As DataSet, ByVal tableToPrune As String, ByVal fkTable As String, ByVal keyField As String)
        ' Shortcut for when the key field has the same name in both tables, such as
        ' tblProfiles.ProfileID checked against tblEnergyProfiles.ProfileID.
        pruneTable(dataSet, New FieldReference(tableToPrune, keyField), New FieldReference(fkTable, keyField))
    End Sub

    Private Sub pruneTable(ByVal dataSet As DataSet, ByVal pkOfTableToPrune As FieldReference, ByVal ParamArray foreignKeys() As FieldReference)
        ' A non-deleted row is kept as soon as any one foreign key reference holds its key value.
        ' With no references passed, every row is deleted. Deletions are applied after the scan
        ' and then committed.
        Dim toBeRemoved As New Collection(Of DataRow)

        Dim tableToPrune As DataTable = dataSet.Tables(pkOfTableToPrune.tableName)
        For Each row As DataRow In tableToPrune.Rows
            Dim noMatchingRecord As Boolean = True
            If row.RowState <> DataRowState.Deleted Then
                Dim key As Object = row(pkOfTableToPrune.fieldName)
                For Each fkField As FieldReference In foreignKeys
                    If hasMatchingRecords(dataSet, fkField, key) Then
                        noMatchingRecord = False
                        Exit For
                    End If
                Next
                If noMatchingRecord Then
                    toBeRemoved.Add(row)
                End If
            End If
        Next

        For Each row As DataRow In toBeRemoved
            row.Delete()
        Next

        tableToPrune.AcceptChanges()
        dataSet.AcceptChanges()
    End Sub

    Private Function hasMatchingRecords(ByVal dataSet As DataSet, ByVal keyField As FieldReference, ByVal value As Object) As Boolean
        Dim rowSelectionCriteria As String = keyField.fieldName & " = "
        ' Strings are quoted with single quotes doubled, and other values are written bare, so a
        ' SupplierID of 7 gives the filter "SupplierID = 7".
        If TypeOf value Is String Then
            rowSelectionCriteria &= "'" & CType(value, String).Replace("'", "''") & "'"
        Else
            rowSelectionCriteria &= "" & value.ToString() & ""
        End If

        Dim referencingTable As DataTable = dataSet.Tables(keyField.tableName)
        Dim matchedRows As DataRow() = referencingTable.Select(rowSelectionCriteria)
        Return matchedRows.Length > 0
    End Function

#End Region

    Private Function loadCMP(ByVal filePath As String) As dsCarbonMixerdb
        Dim ds As New dsCarbonMixerdb
        Dim importer As New ExcelImporter(ds, True)
        ' The .cmp file is read with the Excel importer, like any non-XML database.
        importer.import(filePath)

        Dim dbPathStr As String
        ' The legacy Database reference is switched to the main database. The old file becomes the
        ' user database only if it is found (project folder, then data library) and FileManager
        ' does not report it read-only.
        With ds.Tables("tblCarbonMixerProject").Rows.Item(0)
            dbPathStr = .Field(Of String)("Database")
            .Item("Database") = MAIN_DATABASE_NAME
            Dim dbPath As String = findFile(dbPathStr, ProjectFolder, FileManager.DATA_LIBRARY_PATH)
            If Not FileManager.isReadOnlyDatabaseFile(dbPath) Then
                .Item("UserDatabase") = dbPathStr
            End If
        End With
        Return ds
    End Function

    Private Sub fixEnergyObjectTypes(ByVal db As dsCarbonMixerdb)
        Dim eoName As String
        ' Copies each site energy object's type from the tblEnergyObjects row of the same name.
        ' Rows without a name or without a matching energy object keep their current type.
        For Each eo As dsCarbonMixerdb.tblSiteEnergyObjectsRow In db.tblSiteEnergyObjects.Rows
            eoName = eo.EnergyObjectName
            If eo.IsEnergyObjectNameNull Then
                'nothing to do here.
            Else
                Dim row As dsCarbonMixerdb.tblEnergyObjectsRow = db.tblEnergyObjects.FindByEnergyObjectName(eoName)
                If row Is Nothing Then
                    Continue For
                End If
                eo.EnergyObjectType = row.EnergyObjectType
            End If
        Next
    End Sub

#Region "Load dataSets"

    Private Function loadDsCarbonMixerDB(ByVal filePath As String) As dsCarbonMixerdb
        ' Only the last character decides: "site.cmpx" and "lib.cdbx" are read as XML, while
        ' "site.cmp" and "lib.cdb" go through the Excel importer.
        If filePath.EndsWith("x") Then
            Return loadDBFromXML(filePath)
        Else
            Return loadDBFromExcel(filePath)
        End If
    End Function

    Private Function loadDBFromExcel(ByVal filePath As String) As dsCarbonMixerdb
        Dim ds As New dsCarbonMixerdb
        Dim importer As New ExcelImporter(ds, True)
        importer.import(filePath)
        Return ds
    End Function

    Private Function loadDBFromXML(ByVal filePath As String) As dsCarbonMixerdb
        Dim db As New dsCarbonMixerdb
        Try
            db.ReadXml(filePath)
        Catch ex As Exception
            ' Any XML read failure surfaces as FailedToLoadProjectException, which wraps the
            ' original error.
            Throw New FailedToLoadProjectException(ex)
        End Try
        Return db
    End Function
#End Region

#Region "Find file"
    Private Function findFile(ByVal fileName As String, ByVal ParamArray directoryPaths() As String) As String
        For Each directoryPath As String In directoryPaths
            ' Folders are tried in the order given and the first existing file wins. For example,
            ' "u.cdbx" in C:\p is returned even if the library also has one. The result is Nothing
            ' when no folder has the file.
            Dim candidatePath As String = directoryPath & "\" & fileName
            If File.Exists(candidatePath) Then
                Return candidatePath
            End If
        Next
        Return Nothing
    End Function

    Private Shared Sub handleBackwardCompatibility(ByVal dataSet As dsCarbonMixerdb)
        ' tblSite is handled first because its first site ID and its filled values feed the
        ' project row defaults.
        Dim firstSiteID As Integer = handleTblSite(dataSet)
        handleTblCarbonMixerProject(dataSet, firstSiteID)
        handleTblEnergyObjects(dataSet)
        handleTblCmBuilding(dataSet)
        handleTblSapBuilding(dataSet)
        handleTblFuelTables(dataSet)
        handleTblSuppliers(dataSet)
        handleTblLighting(dataSet)
        handleTblInsulation(dataSet)
        handleTblGlazing(dataSet)
    End Sub

    Private Shared Sub handleTblSuppliers(ByVal dataSet As dsCarbonMixerdb)
        For Each supplierRec As dsCarbonMixerdb.tblSuppliersRow In dataSet.tblSuppliers.Rows
            If supplierRec.RowState = DataRowState.Deleted Then
                Continue For
            End If
            If supplierRec.IsEMailNull Then
                supplierRec.EMail = ""
            End If
            If supplierRec.IsIsIncompleteNull Then
                supplierRec.IsIncomplete = False
            End If
        Next
    End Sub

    Private Shared Function handleTblSite(ByVal dataSet As dsCarbonMixerdb) As Integer
        ' -1 is returned when tblSite has no rows.
        Dim firstSiteId As Integer = -1

        Dim tbl As dsCarbonMixerdb.tblSiteDataTable = dataSet.tblSite
        For Each row As DataRow In tbl.Rows
            If row(tbl.IncentivesTableColumn).Equals(DBNull.Value) Then
                row(tbl.IncentivesTableColumn) = "UK Feed-in Tariffs 2010"
            End If

            If row(tbl.BuildDateColumn).Equals(DBNull.Value) Then
                row(tbl.BuildDateColumn) = #4/1/2010#
            End If
            If row(tbl.CurrentSiteEnergyObjectNameColumn).Equals(DBNull.Value) Then
                ' A missing current energy system is taken from the first site energy object row
                ' with this SiteID, or "" when the site has none.
                row(tbl.CurrentSiteEnergyObjectNameColumn) = getFirstEnergySystemInScenario(CInt(row(tbl.SiteIDColumn)), dataSet)
            End If

            If row(tbl.CreatorColumn).Equals(DBNull.Value) Then
                row(tbl.CreatorColumn) = ""
            End If
            ' Records the first row's SiteID, which handleTblCarbonMixerProject uses for a missing
            ' CurrentSiteID.
            If firstSiteId = -1 Then
                firstSiteId = CInt(row(tbl.SiteIDColumn))
            End If

        Next
        Return firstSiteId
    End Function

    Private Shared Sub handleTblCarbonMixerProject(ByVal dataSet As dsCarbonMixerdb, ByVal firstSiteID As Integer)
        Dim tbl As dsCarbonMixerdb.tblCarbonMixerProjectDataTable = dataSet.tblCarbonMixerProject
        For Each row As dsCarbonMixerdb.tblCarbonMixerProjectRow In tbl.Rows
            With row
                If .RowState = DataRowState.Deleted Then
                    Continue For
                End If
                'I'm not sure why rows one and two are different from the rest and so have these two lines.
                If .IsAutoRefreshCarbonMixerDatabaseNull Then .AutoRefreshCarbonMixerDatabase = False
                If .IsAutoRefreshUserDatabaseNull Then .AutoRefreshUserDatabase = False

                If .IsCurrentSiteIDNull Then .CurrentSiteID = firstSiteID

                ' A missing default fuel table falls back to whichever one tblSite uses most.
                If .IsDefaultFuelTableNull Then .DefaultFuelTable = dataSet.tblSite.MostCommonlyUsedFuelTable
                If .IsAssessorNull Then .Assessor = ""
            End With
        Next
    End Sub

    Private Shared Sub handleTblEnergyObjects(ByVal dataSet As dsCarbonMixerdb)
        Dim tbl As dsCarbonMixerdb.tblEnergyObjectsDataTable = dataSet.tblEnergyObjects
        For Each row As dsCarbonMixerdb.tblEnergyObjectsRow In tbl.Rows
            With row
                If .RowState = DataRowState.Deleted Then
                    Continue For
                End If
                If .IsUnitOfMeasureNull Then .UnitOfMeasure = ""
                If .IsInstallationCostNull Then .InstallationCost = 0
                If .IsSourceOfDataNull Then .SourceOfData = ""
                If .IsIsTemplateNull Then .IsTemplate = False
                If .IsEditorTypeNull Then .EditorType = ""
                If .IsIsLegacyNull Then .IsLegacy = False
                If .IsUrlNull Then .Url = ""
                If .IsSupplierIDNull Then .SupplierID = -1
                If .IsIsIncompleteNull Then .IsIncomplete = False
            End With
        Next
    End Sub

    Private Shared Sub handleTblCmBuilding(ByVal dataSet As dsCarbonMixerdb)
        Dim tbl As dsCarbonMixerdb.tblCmBuildingDataTable = dataSet.tblCmBuilding
        For Each row As dsCarbonMixerdb.tblCmBuildingRow In tbl.Rows
            If row.RowState = DataRowState.Deleted Then
                Continue For
            End If

            If row.IsCostOfLostFloorAreaNull Then row.CostOfLostFloorArea = 0
        Next
    End Sub

    Private Shared Sub handleTblSapBuilding(ByVal dataSet As dsCarbonMixerdb)
        Dim tbl As dsCarbonMixerdb.tblSAPBuildingDataTable = dataSet.tblSAPBuilding
        For Each row As dsCarbonMixerdb.tblSAPBuildingRow In tbl.Rows
            If row.RowState = DataRowState.Deleted Then
                Continue For
            End If
            If row.IsSapYearNull Then
                row.SapYear = "2006"
            End If
        Next
    End Sub

    Private Shared Sub handleTblLighting(ByVal dataSet As dsCarbonMixerdb)
        ' The main-database-only ProjectFile is built lazily, when the first lighting row without
        ' a PurchaseCost is met, and is reused for the remaining rows.
        Dim mainDb As ProjectFile = Nothing
        Dim tbl As dsCarbonMixerdb.tblLightingDataTable = dataSet.tblLighting
        For Each row As dsCarbonMixerdb.tblLightingRow In tbl.Rows
            With row
                If .RowState = DataRowState.Deleted Then
                    Continue For
                End If
                If .IsPurchaseCostNull Then
                    If mainDb Is Nothing Then
                        mainDb = ProjectFile.MainDatabaseOnly
                    End If
                    .PurchaseCost = lookupReplacementCost(mainDb, .Name)
                    ' Installation cost is reduced by the looked-up purchase cost when it is large
                    ' enough. Installation 120 with purchase 45 gives 75, while installation 30
                    ' with purchase 45 stays 30.
                    If .InstallationCost >= .PurchaseCost Then
                        .InstallationCost = .InstallationCost - .PurchaseCost
                    End If
                End If
                If .IsIsIncompleteNull Then .IsIncomplete = False
                fixIsTemplateAndIsIncompleteAndIsLegacyNulls(row)
            End With
        Next
    End Sub

    Private Shared Sub handleTblInsulation(ByVal dataSet As dsCarbonMixerdb)
        Dim tbl As dsCarbonMixerdb.tblInsulationDataTable = dataSet.tblInsulation
        For Each row As dsCarbonMixerdb.tblInsulationRow In tbl.Rows
            With row
                ' No deleted-row check is needed here because
                ' fixIsTemplateAndIsIncompleteAndIsLegacyNulls skips deleted rows itself.
                fixIsTemplateAndIsIncompleteAndIsLegacyNulls(row)
            End With
        Next
    End Sub

    Private Shared Sub handleTblGlazing(ByVal dataSet As dsCarbonMixerdb)
        Dim tbl As dsCarbonMixerdb.tblGlazingDataTable = dataSet.tblGlazing
        For Each row As dsCarbonMixerdb.tblGlazingRow In tbl.Rows
            With row
                ' Called before the deleted-row guard, which works because the helper checks row
                ' state on its own.
                fixIsTemplateAndIsIncompleteAndIsLegacyNulls(row)
                If .RowState = DataRowState.Deleted Then
                    Continue For
                End If
                If .IsSapEquivalentNull Then
                    .SapEquivalent = SAP2005.SapGlazingType.none.ToString
                End If
            End With
        Next
    End Sub

    Private Shared Function lookupReplacementCost(ByVal mainDb As ProjectFile, ByVal name As String) As Double
        Try
            ' Any failure, including a name with no match, becomes one exception whose message
            ' tells the user how to rename the legacy ReplacementCost column. The original
            ' exception is not attached.
            Dim lighting As dsCarbonMixerdb.tblLightingRow = mainDb.CmData.dsCarbonMixer.tblLighting.GetLightingByName(name)
            Return lighting.PurchaseCost
        Catch ex As Exception
            Throw New Exception("Unable to find the PurchaseCost of lighting '" & name & "'. In the cmpx file try searching for 'ReplacementCost' and replace it with 'PurchaseCost' or contact TALRIREN for assistance.")
        End Try
    End Function


    ''' <summary>
    ''' Should only be used for the handleTblLighting method. This is because this constructor wasn't designed to be used in another way.
    ''' </summary>
    ''' <remarks></remarks>
    Private Sub New()

    End Sub

    Private Shared Function MainDatabaseOnly() As ProjectFile
        ' Uses the empty private constructor, so no project file is loaded. Only the main database
        ' is merged into a fresh clsCmData, with auto-refresh off, through supplimentWithDataFrom.
        ' ORM is not reset and no compatibility pass runs on this object.
        Dim theProject As New ProjectFile
        theProject._cmData = New clsCmData
        With theProject._cmData.dsCarbonMixer.tblCarbonMixerProject.TheRow
            .AutoRefreshCarbonMixerDatabase = False
            .Database = MAIN_DATABASE_NAME
        End With
        theProject.loadDatabase("Database", MAIN_DATABASE_NAME)
        Return theProject
    End Function

    Private Shared Sub fixIsTemplateAndIsIncompleteAndIsLegacyNulls(ByVal row As DataRow)
        ' Deleted rows are skipped because their fields cannot be read. The columns are addressed
        ' by name, so any table with these three columns can be passed.
        If row.RowState = DataRowState.Deleted Then
            Exit Sub
        End If
        If row.IsNull("IsTemplate") Then row.SetField(Of Boolean)("IsTemplate", False)
        If row.IsNull("IsIncomplete") Then row.SetField(Of Boolean)("IsIncomplete", False)
        If row.IsNull("IsLegacy") Then row.SetField(Of Boolean)("IsLegacy", False)
    End Sub

    Private Shared Sub handleTblFuelTables(ByVal dataSet As dsCarbonMixerdb)
        ' An empty fuel table list is populated before the IsIncomplete defaults run, so the new
        ' rows receive those defaults too.
        If dataSet.tblFuelTables.Rows.Count = 0 Then
            dataSet.tblFuelTables.PopulateIfEmpty()
        End If

        For Each row As dsCarbonMixerdb.tblFuelTablesRow In dataSet.tblFuelTables.Rows
            With row
                If .RowState = DataRowState.Deleted Then
                    Continue For
                End If
                If .IsIsIncompleteNull Then .IsIncomplete = False
            End With
        Next
    End Sub

    Private Shared Function getFirstEnergySystemInScenario(ByVal siteID As Integer, ByVal dataSet As dsCarbonMixerdb) As String
        ' Returns the SiteEnergyObjectName of the first non-deleted row for the site in table
        ' order, or "" when there is none.
        For Each rec As dsCarbonMixerdb.tblSiteEnergyObjectsRow In dataSet.tblSiteEnergyObjects
            If rec.RowState = DataRowState.Deleted Then
                Continue For
            End If
            If rec.SiteID = siteID Then
                Return rec.SiteEnergyObjectName
            End If
        Next
        Return ""
    End Function

    Public Sub saveDatabaseAs(ByVal databaseFilePath As String)
        Dim newDs As dsCarbonMixerdb
        With CmData.dsCarbonMixer
            newDs = .Copy()
        End With
        With newDs
            ' Constraints are turned off so clearing the project-specific tables does not raise
            ' constraint errors. Unlike saveAs, the remaining library tables are written without
            ' pruning.
            .EnforceConstraints = False
            .tblGenEnergyObject.Clear()
            .tblDefaultEnergyObjects.Clear()
            .tblSiteEnergyObjects.Clear()
            .tblSite.Clear()
            .tblCarbonMixerProject.Clear()
            .WriteXml(databaseFilePath)
        End With
    End Sub
#End Region

End Class
