Imports System.IO

''' <summary>
''' The Database tab's jobs and Save Database As through ProjectFile as frmMain calls them, on a copy of the example
''' project in a folder of its own. frmMain's forceReload after each job is a save and a fresh ProjectFile.
''' </summary>
Public Class DatabaseTests
    Private Const Boiler As String = "Boiler gas domestic, 78% efficient, 15kW"
    Private Const Turbine As String = "Wind turbine, 3.5 m diameter, 10 m hub, rural"
    Private Shared ReadOnly MainDatabase As String = Path.Combine(FileManager.DATA_LIBRARY_PATH, "CarbonMixerDatabase.cdbx")

    Private Shared Function NewFolder() As String
        Return Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "DatabaseTests-" & Guid.NewGuid().ToString("N"))).FullName
    End Function

    Private Shared Function ExampleCopy() As ProjectFile
        Dim copy As String = Path.Combine(NewFolder(), "Example.cmpx")
        File.Copy(Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx"), copy)
        Return New ProjectFile(copy)
    End Function

    Private Shared Function Reload(ByVal project As ProjectFile) As ProjectFile
        project.save()
        Return New ProjectFile(project.ProjectFilePath)
    End Function

    ''' <summary>
    ''' A database in a folder of its own: the main database with one item renamed.
    ''' </summary>
    Private Shared Function DatabaseWith(ByVal newName As String, ByVal oldName As String, ByVal fileName As String) As String
        Dim database As String = Path.Combine(NewFolder(), fileName)
        File.WriteAllText(database, File.ReadAllText(MainDatabase).Replace(oldName, newName))
        Return database
    End Function

    Private Shared Function WithUserDatabase() As ProjectFile
        Dim project As ProjectFile = ExampleCopy()
        project.setUserDatabase(DatabaseWith("User boiler", Boiler, "user.cdbx"))
        Return Reload(project)
    End Function

    Private Shared Function HasItem(ByVal project As ProjectFile, ByVal name As String) As Boolean
        Return project.CmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(name) IsNot Nothing
    End Function

    <Fact>
    Public Sub AnAttachedUserDatabaseIsCopiedBesideTheProjectAndItsItemsAreAvailable()
        Dim project As ProjectFile = WithUserDatabase()
        Assert.Equal("user.cdbx", project.UserDatabase)
        Assert.True(File.Exists(Path.Combine(project.ProjectFolder, "user.cdbx")))
        Assert.True(HasItem(project, "User boiler"))
        Assert.True(HasItem(project, Boiler))
    End Sub

    <Fact>
    Public Sub DetachingRemovesTheReferenceAndItsItems()
        Dim project As ProjectFile = WithUserDatabase()
        project.detachUserDatabase()
        project = Reload(project)
        Assert.False(project.hasUserDatabase)
        Assert.False(HasItem(project, "User boiler"))
    End Sub

    <Fact>
    Public Sub ImportingMergesTheNewItemsIntoTheUserDatabaseAndKeepsItsOwn()
        Dim project As ProjectFile = WithUserDatabase()
        project.importDataIntoUserDatabase(DatabaseWith("Imported turbine", Turbine, "other.cdbx"))
        Dim userDb As New dsCarbonMixerdb
        userDb.ReadXml(Path.Combine(project.ProjectFolder, "user.cdbx"))
        Assert.NotNull(userDb.tblEnergyObjects.FindByEnergyObjectName("Imported turbine"))
        Assert.NotNull(userDb.tblEnergyObjects.FindByEnergyObjectName("User boiler"))
        Assert.True(HasItem(Reload(project), "Imported turbine"))
    End Sub

    ''' <summary>
    ''' A file that is not a database fails to load (frmMain then shows its failure message) and leaves the
    ''' project's user database as it was.
    ''' </summary>
    <Fact>
    Public Sub AFileThatIsNotADatabaseIsRefusedAndTheUserDatabaseKept()
        Dim project As ProjectFile = WithUserDatabase()
        Dim userDb As String = Path.Combine(project.ProjectFolder, "user.cdbx")
        Dim before As String = File.ReadAllText(userDb)
        Dim junk As String = Path.Combine(NewFolder(), "junk.cdbx")
        File.WriteAllText(junk, "not a database")

        Assert.Throws(Of FailedToLoadProjectException)(Sub() project.importDataIntoUserDatabase(junk))
        Assert.Equal(before, File.ReadAllText(userDb))
        Assert.Throws(Of FailedToLoadProjectException)(Sub() project.setUserDatabase(junk))
        Assert.Equal("user.cdbx", Reload(project).UserDatabase)
    End Sub

    <Fact>
    Public Sub RefreshFromTheMainDatabaseOverwritesAChangedValue()
        Dim main As New dsCarbonMixerdb
        main.ReadXml(MainDatabase)
        Dim project As ProjectFile = ExampleCopy()
        project.CmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(Boiler).CapitalCost += 1000

        project.overwriteWithDataFromMainDatabase()
        Assert.Equal(main.tblEnergyObjects.FindByEnergyObjectName(Boiler).CapitalCost,
                     Reload(project).CmData.dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(Boiler).CapitalCost)
    End Sub

    <Fact>
    Public Sub SaveDatabaseAsWritesTheReferenceDataWithoutTheProject()
        Dim database As String = Path.Combine(NewFolder(), "saved.cdbx")
        ExampleCopy().saveDatabaseAs(database)
        Dim saved As New dsCarbonMixerdb
        saved.ReadXml(database)
        Assert.Empty(saved.tblSite)
        Assert.Empty(saved.tblSiteEnergyObjects)
        Assert.Empty(saved.tblCarbonMixerProject)
        Assert.NotNull(saved.tblEnergyObjects.FindByEnergyObjectName(Boiler))
    End Sub

    ''' <summary>
    ''' The refresh leaves the replaced rows marked deleted until the project is saved; the lookups by name
    ''' skip them and find the refreshed products, buildings and energy objects.
    ''' </summary>
    <Fact>
    Public Sub AfterARefreshFromTheMainDatabaseTheLookupsByNameFindTheRefreshedRows()
        Dim project As ProjectFile = ExampleCopy()
        project.overwriteWithDataFromMainDatabase()
        Dim ds As dsCarbonMixerdb = project.CmData.dsCarbonMixer
        Assert.Equal("SAP", ds.tblLighting.GetLightingByName("SAP").Name)
        Assert.Equal("Double glazing, air filled", ds.tblGlazing.GetGlazingByName("Double glazing, air filled").Name)
        Assert.Equal("Loft insulation, mineral wool", ds.tblInsulation.GetInsulationByName("Loft insulation, mineral wool").Name)
        Assert.Equal("Semi-detached house", ds.tblCmBuilding.GetBuildingByName("Semi-detached house").EnergyObjectName)
        Assert.True(ds.tblCmBuilding.BuildingExists("Semi-detached house"))
        Assert.True(ds.tblEnergyObjects.EnergyObjectExists(Boiler))
        Assert.Equal(Boiler, New EnergyObjectManager(ds).GetEnergyObjectByName(Boiler).EnergyObjectName)
    End Sub
End Class
