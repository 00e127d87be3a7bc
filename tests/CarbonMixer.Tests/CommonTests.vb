Public Class CommonTests
    Private Const DependencyList As String = "<?xml version=""1.0""?><QueryDependencies><Queries>" &
        "<Query><QueryName>qryA</QueryName><Dependencies><string>tblX</string></Dependencies></Query>" &
        "</Queries></QueryDependencies>"

    <Fact>
    Public Sub DependencyCheckerRerunsAQueryOnlyAfterItsTableChanges()
        Dim checker As New DependencyChecker(DependencyList)
        Assert.True(checker.needToMake("qryA"))
        checker.markAsUpdated("tblX")
        checker.markAsUpdated("qryA")
        Assert.False(checker.needToMake("qryA"))
        Dim table As New DataTable("tblX")
        table.Columns.Add("V")
        table.Rows.Add(1)
        table.AcceptChanges2(checker)
        Assert.True(checker.needToMake("qryA"))
        Assert.True(checker.needToMake("qryUnlisted"))
    End Sub

    <Fact>
    Public Sub FuelNamesRoundTripAndAliasesKeepTheirFuel()
        For Each fuel In {FuelType.MainsGas, FuelType.HeatingOil, FuelType.Electricity, FuelType.WoodPellets}
            Assert.Equal(fuel, FuelTypes.FromString(FuelTypes.ToString(fuel)))
        Next
        Assert.Equal("Gas", FuelTypes.ToString(FuelType.NaturalGas))
        Assert.Throws(Of Exception)(Function() FuelTypes.FromString("Peat"))
    End Sub

    <Fact>
    Public Sub RecentFilesSurviveSaveAndLoad()
        Dim path As String = IO.Path.GetTempFileName()
        Dim history As New FileHistory()
        history.SetFileName(path)
        history.Add("a.cmpx")
        history.Add("b.cmpx")
        history.Add("a.cmpx")
        history.Save()
        Dim reread As New FileHistory()
        reread.SetFileName(path)
        reread.Load()
        Assert.Equal(2, reread.Count())
        Assert.Equal("a.cmpx", reread.MostRecent())
    End Sub

    <Fact>
    Public Sub EveryLabelHasAShadeAlsoWithCharactersBeyondTheFirstByte()
        Dim scheme As New CarbonMixerStandardColourScheme()
        Assert.NotEqual(Drawing.Color.Empty, scheme.colorShadeByLabel("Boiler " & ChrW(&HAC00)))
    End Sub

    ''' <summary>
    ''' A logo picked from the settings folder is already where importLogo keeps logos: it stays and becomes the logo.
    ''' </summary>
    <Fact>
    Public Sub ALogoPickedFromTheSettingsFolderIsKept()
        Dim logo As String = IO.Path.Combine(FileManager.USER_SETTINGS_PATH, "logo-" & Guid.NewGuid().ToString("N") & ".png")
        Using image As New Drawing.Bitmap(4, 4)
            image.Save(logo, Drawing.Imaging.ImageFormat.Png)
        End Using
        Dim info As New serialisationDefinitions.CompanyInfo
        info.importLogo(logo)
        Assert.True(IO.File.Exists(logo))
        Assert.Equal(IO.Path.GetFileName(logo), info.LogoFileName)
        IO.File.Delete(logo)
    End Sub

    ''' <summary>
    ''' Files that differ only in an accented letter are not identical, and a file another program holds open for
    ''' writing is still read.
    ''' </summary>
    <Fact>
    Public Sub FilesDifferingInAnAccentDifferAndAFileOpenForWritingIsStillCompared()
        Dim first As String = IO.Path.GetTempFileName(), second As String = IO.Path.GetTempFileName()
        IO.File.WriteAllText(first, "<Name>Caf" & ChrW(&HE9) & "</Name>")
        IO.File.WriteAllText(second, "<Name>Caf" & ChrW(&HE8) & "</Name>")
        Dim comparer As New FileComparer
        Assert.False(comparer.filesAreIdentical(first, second))
        IO.File.WriteAllText(second, IO.File.ReadAllText(first))
        Using New IO.FileStream(second, IO.FileMode.Open, IO.FileAccess.ReadWrite, IO.FileShare.Read)
            Assert.True(comparer.filesAreIdentical(first, second))
        End Using
    End Sub
End Class
