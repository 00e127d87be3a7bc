Imports System.IO

''' <summary>
''' Old Excel projects (.cmp) and databases (.cdb) as the program opens them: ProjectFile over a copy of the small
''' workbook in Legacy\ (made for these tests; it holds both the .cmp sheets and the .cdb sheets, and its Database
''' sheet names legacy.cdb, so a copy under each name is a project with its user database).
''' </summary>
Public Class LegacyImportTests
    Private Const Office As String = "Office, Large, per m2"

    ''' <summary>
    ''' A copy of the workbook under each name, in a folder of its own.
    ''' </summary>
    Private Shared Function Copies(ByVal workbook As String, ByVal ParamArray names As String()) As String
        Dim source As String = Path.Combine(AppDomain.CurrentDomain.BaseDirectory, "..", "..", "..", "Legacy", workbook)
        Dim folder As String = Directory.CreateDirectory(Path.Combine(Path.GetTempPath(), "LegacyImportTests-" & Guid.NewGuid().ToString("N"))).FullName
        For Each name In names
            File.Copy(source, Path.Combine(folder, name))
        Next
        Return Path.Combine(folder, names(0))
    End Function

    <Fact>
    Public Sub OpeningALegacyProjectGivesItsScenariosObjectsAndTheProfilesOfItsDatabase()
        Dim project As New ProjectFile(Copies("Legacy.xls", "legacy.cmp", "legacy.cdb"))
        Dim cmData As clsCmData = project.CmData

        Assert.Equal({"Work in progress", "Option A"}, cmData.scenarios.Cast(Of Scenario).Select(Function(s) s.SiteName))
        Assert.Equal("Work in progress", cmData.CurrentScenario.SiteName)
        Assert.Equal("Legacy fuels", cmData.CurrentScenario.FuelTable)
        Dim optionA As Scenario = cmData.scenarios.Cast(Of Scenario).Last()
        Assert.Equal({Office & " x2", "Grid Export x0", "Grid x1"},
                     cmData.getEnergySystems(optionA.SiteID).Cast(Of EnergySystem).Select(Function(s) s.EnergyObjectName & " x" & s.Quantity))

        Assert.Equal("legacy.cdb", project.UserDatabase)
        Assert.True(project.isUserDatabaseCDB())
        With cmData.dsCarbonMixer
            Assert.Equal(EnergyObjectType.Building.ToString(), .tblEnergyObjects.FindByEnergyObjectName(Office).EnergyObjectType)
            Dim profiles = From link In .tblEnergyProfiles Where link.EnergyObjectName = Office
                           Join profile In .tblProfiles On link.ProfileID Equals profile.ProfileID
                           Select profile.Description & ": " & String.Join(" ", MonthNames.getShortNames().Select(Function(m) profile(m)))
            Assert.Equal({Office & ": Demand: -1 -2 -3 -4 -5 -6 -7 -8 -9 -10 -11 -12",
                          Office & ": Heating: -120 -110 -100 -90 -80 -70 -60 -50 -40 -30 -20 -10"}, profiles.OrderBy(Function(p) p))
            Assert.Equal({"Demand 0", "ElecExport 0.422", "Electricity 0.422", "Gas 0.194", "Unfuelled 0"},
                         .tblFuel.Where(Function(f) f.FuelTable = "Legacy fuels").Select(Function(f) f.Fuel & " " & f.kgCO2_kWh).OrderBy(Function(f) f))
        End With
    End Sub

    ''' <summary>
    ''' A scenario whose version cell is not 2 stops the import with the importer's message, and its progress window
    ''' goes; a file that is neither .cmp nor .cdb is not read at all.
    ''' </summary>
    <Fact>
    Public Sub AWrongVersionCellOrFileTypeIsRefused()
        Dim wrong As String = Copies("LegacyWrongVersion.xls", "old.cmp", "old.xls")
        Dim ex = Assert.Throws(Of ExcelImporterException)(Function() New ProjectFile(wrong))
        Assert.Equal("This data is not recognised as .cmp V2. Please contact Carbon Mixer support", ex.Message)
        Assert.DoesNotContain(Application.OpenForms.Cast(Of Form), Function(f) f.Text = "Converting project from CMP to CMPX")

        ex = Assert.Throws(Of ExcelImporterException)(Sub() Call New ExcelImporter(New dsCarbonMixerdb).import(Path.ChangeExtension(wrong, ".xls")))
        Assert.Equal("This type of file cannot be converted to the new Carbon Mixer file format", ex.Message)
    End Sub
End Class
