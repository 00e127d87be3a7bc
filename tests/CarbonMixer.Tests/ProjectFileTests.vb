Public Class ProjectFileTests
    Private Shared Sub W(ByVal s As String)
        IO.File.AppendAllText("/tmp/w92/explore.txt", s & vbLf)
    End Sub
    Private Shared Function Dump(ByVal cm As clsCmData, ByVal tbl As String) As String
        Dim t As DataTable = cm.dsQueries.Tables(tbl)
        If t Is Nothing Then Return tbl & ": none"
        Dim sb As New Text.StringBuilder(tbl & ":" & vbLf)
        For Each r As DataRow In t.Rows
            sb.Append("  " & String.Join(" | ", r.ItemArray.Select(Function(o) o.ToString())) & vbLf)
        Next
        Return sb.ToString()
    End Function

    <Fact>
    Public Sub Explore()
        Dim pf As New ProjectFile(FileManager.NEW_PROJECT_FILE)
        Dim cm As clsCmData = pf.CmData
        W("incentives after load: " & cm.dsCarbonMixer.tblIncentives.Count & " readonly=" & pf.isReadOnly & " template=" & pf.isTemplate)
        For Each n In {"Semi-detached house", "Boiler gas domestic, 78% efficient, 15kW", "Grid", "Grid Export"}
            W("add " & n & ": " & (cm.AddEnergySystemToCurrentScenario(n) IsNot Nothing))
        Next
        cm.AddScenario("With PV")
        W("add PV: " & (cm.AddEnergySystemToCurrentScenario("PV array, 2.5 kWp, south facing, 30 degrees") IsNot Nothing))
        cm.Refresh_All(False, False)
        For Each s As Scenario In cm.scenarios
            W("site " & s.SiteID & " " & s.SiteName & " " & s.IncentivesTable)
        Next
        For Each q In {"qryUKFeedInTariff", "qryCompCO2", "qryCompCost"}
            W(Dump(cm, q))
        Next
        Dim path As String = IO.Path.Combine(IO.Path.GetTempPath(), "pftest", "Two.cmpx")
        IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(path))
        pf.saveAs(path)
        Dim saved As New dsCarbonMixerdb
        saved.ReadXml(path)
        W("saved incentives: " & saved.tblIncentives.Count & " suppliers " & saved.tblSuppliers.Count)
        Dim pf2 As New ProjectFile(path)
        Dim cm2 = pf2.CmData
        W("incentives after reopen: " & cm2.dsCarbonMixer.tblIncentives.Count)
        cm2.Refresh_All(False, False)
        For Each q In {"qryUKFeedInTariff", "qryCompCO2", "qryCompCost"}
            W(Dump(cm2, q))
        Next
    End Sub

    <Fact>
    Public Sub ExploreOrder()
        Dim f As String = IO.Path.Combine(IO.Path.GetTempPath(), "pftest", "bad.cmpx")
        IO.File.WriteAllText(f, Environment.GetEnvironmentVariable("BADC"))
        Try
            Dim pf0 As New ProjectFile(f)
        Catch ex As Exception
            W("bad: " & ex.GetType().Name)
        End Try
        Dim pf As New ProjectFile(FileManager.NEW_PROJECT_FILE)
        Dim cm As clsCmData = pf.CmData
        For Each n In {"Semi-detached house", "Boiler gas domestic, 78% efficient, 15kW", "Grid", "Grid Export"}
            cm.AddEnergySystemToCurrentScenario(n)
        Next
        cm.Refresh_All(False, False)
        W(Dump(cm, "qryCompCO2"))
    End Sub

    <Fact>
    Public Sub ExploreBad()
        Dim dir As String = IO.Path.Combine(IO.Path.GetTempPath(), "pftest")
        IO.Directory.CreateDirectory(dir)
        For Each c In {"", "<foo/>", "<dsCarbonMixerdb><tblSite><SiteID>x", "not xml"}
            Dim f As String = IO.Path.Combine(dir, "bad.cmpx")
            IO.File.WriteAllText(f, c)
            Try
                Dim pf As New ProjectFile(f)
                W("no exception for [" & c & "]")
            Catch ex As Exception
                W("[" & c & "] -> " & ex.GetType().FullName & ": " & ex.Message)
            End Try
        Next
    End Sub
End Class
