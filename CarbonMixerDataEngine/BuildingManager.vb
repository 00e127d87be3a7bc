''' <summary>
''' Imports, finds, removes and generates buildings (CmBuilding and SAPBuilding rows) and the
''' energy objects that stand for them, in the one dataset passed in. A building and its energy
''' object share a name.
''' </summary>
Public Class BuildingManager
    Private dsCarbonMixer As dsCarbonMixerdb

    Public Sub New(ByVal ds As dsCarbonMixerdb)
        dsCarbonMixer = ds
    End Sub

#Region "lookups"
    ''' <summary>
    ''' Nothing when there is no such building.
    ''' </summary>
    Public Function GetCmBuilding(ByVal name As String) As CmBuilding
        Return CmBuilding.fromDataRow(dsCarbonMixer.tblCmBuilding.FindByEnergyObjectName(name))
    End Function

    Public Function GetSAPBuilding(ByVal name As String) As SAPBuilding
        Return SAPBuilding.fromDataRow(dsCarbonMixer.tblSAPBuilding.FindByEnergyObjectName(name))
    End Function

    Public Function GetEnergyObjectByName(ByVal name As String) As EnergyObject
        Return EnergyObject.fromDataRow(dsCarbonMixer.tblEnergyObjects.FindByEnergyObjectName(name))
    End Function
#End Region

#Region "imports"
    ''' <summary>
    ''' Copies the building's row into this dataset. A row of the same name is overwritten when
    ''' replace is set; otherwise it is kept and Nothing comes back, as it does for Nothing.
    ''' </summary>
    Public Function ImportCmBuilding(ByVal b As CmBuilding, ByVal replace As Boolean) As CmBuilding
        If b Is Nothing Then Return Nothing
        Return CmBuilding.fromDataRow(CType(importRow(b.MyRow, dsCarbonMixer.tblCmBuilding, "EnergyObjectName", _
                                                      b.EnergyObjectName, replace), dsCarbonMixerdb.tblCmBuildingRow))
    End Function

    Public Function ImportSAPBuilding(ByVal s As SAPBuilding, ByVal replace As Boolean) As SAPBuilding
        If s Is Nothing Then Return Nothing
        Return SAPBuilding.fromDataRow(CType(importRow(s.MyRow, dsCarbonMixer.tblSAPBuilding, "EnergyObjectName", _
                                                       s.EnergyObjectName, replace), dsCarbonMixerdb.tblSAPBuildingRow))
    End Function

    ''' <summary>
    ''' The object with its profiles and info row, through EnergyObjectManager.
    ''' </summary>
    Public Function ImportEnergyObject(ByVal eo As EnergyObject, ByVal replace As Boolean) As EnergyObject
        Return New EnergyObjectManager(dsCarbonMixer).ImportEnergyObject(eo, replace)
    End Function

    ''' <summary>
    ''' Products are matched by Name. MyRow of insulation and glazing is reached through IDbObject.
    ''' </summary>
    Public Sub ImportInsulation(ByVal insulation As CmInsulation, ByVal replace As Boolean)
        Dim source As DataRow = CType(insulation, IDbObject(Of dsCarbonMixerdb.tblInsulationRow, CmConstructionItem)).MyRow
        importRow(source, dsCarbonMixer.tblInsulation, "Name", insulation.Name, replace)
    End Sub

    Public Sub ImportGlazing(ByVal glazing As CmGlazing, ByVal replace As Boolean)
        Dim source As DataRow = CType(glazing, IDbObject(Of dsCarbonMixerdb.tblGlazingRow, CmConstructionItem)).MyRow
        importRow(source, dsCarbonMixer.tblGlazing, "Name", glazing.Name, replace)
    End Sub

    Public Sub ImportLighting(ByVal lighting As CmLighting, ByVal replace As Boolean)
        importRow(lighting.MyRow, dsCarbonMixer.tblLighting, "Name", lighting.Name, replace)
    End Sub
#End Region

    ''' <summary>
    ''' Deletes the CmBuilding and SAPBuilding rows of this name and the energy object.
    ''' </summary>
    Public Sub RemoveBuilding(ByVal name As String)
        Dim cmb As CmBuilding = GetCmBuilding(name)
        If cmb IsNot Nothing Then cmb.Delete()
        Dim sap As SAPBuilding = GetSAPBuilding(name)
        If sap IsNot Nothing Then sap.Delete()
        Dim eo As EnergyObject = GetEnergyObjectByName(name)
        If eo IsNot Nothing Then eo.Delete()
    End Sub

#Region "energy objects"
    ''' <summary>
    ''' The building's energy object from its SAP 2005 calculation: space heating box 81, hot
    ''' water box 51 and, with includeElectricalDemand, CmBuilding.ElectricalDemand (lighting,
    ''' pumps and fans, and appliances where the building includes them). Every caller passes
    ''' True for both flags. Without replaceExisting an existing object is returned unchanged.
    ''' </summary>
    Public Function GenerateEnergyObject(ByVal b As CmBuilding, ByVal replaceExisting As Boolean, _
                                         ByVal includeElectricalDemand As Boolean) As EnergyObject
        Dim sap = b.toSap()
        Dim electrical As Double = If(includeElectricalDemand, b.ElectricalDemand(), 0)
        Return generate(b.EnergyObjectName, b.Description, EditorType.DomesticBuilding, b.TFA, _
                        sap.Box("81"), 0, sap.Box("51"), electrical, replaceExisting)
    End Function

    ''' <summary>
    ''' The energy object of a SAP import from the demands it holds. Appliances are added by the
    ''' Code for Sustainable Homes formula when the import includes them.
    ''' </summary>
    Public Function GenerateEnergyObject(ByVal s As SAPBuilding, ByVal replaceExisting As Boolean) As EnergyObject
        Dim electrical As Double = s.PumpsAndFansDemandKwh + s.LightingDemandKwh
        If s.IsIncludeAppliances Then electrical += SAP2005.CodeForSustainableHomes.EnergyUseForAppliances(s.TFA)
        Return generate(s.EnergyObjectName, s.EnergyObjectName, EditorType.SAPImport, s.TFA, s.HeatingDemandKwh, _
                        s.CoolingDemandKwh, s.HotWaterDemandKwh, electrical, replaceExisting)
    End Function

    ''' <summary>
    ''' A copy of the building under newName (replacing a building of that name), with the
    ''' notional settings of CmBuilding.ApplyNotionalSettings.
    ''' </summary>
    Public Function GenerateNotionalBuilding(ByVal b As CmBuilding, ByVal newName As String) As CmBuilding
        Dim notional As CmBuilding = CmBuilding.fromDataRow(CType(importRow(b.MyRow, dsCarbonMixer.tblCmBuilding, _
                                                      "EnergyObjectName", newName, True), dsCarbonMixerdb.tblCmBuildingRow))
        notional.ApplyNotionalSettings()
        Return notional
    End Function

    ''' <summary>
    ''' A copy of the SAP import under newName whose demands are those of the SAP 2005 notional
    ''' dwelling of the same floor area (Sap2005.GenerateNotionalBuilding): boxes 81, 51, 87 and
    ''' 93a, and no cooling. Fuel, TER and the other fields stay as copied.
    ''' </summary>
    Public Function GenerateNotionalBuilding(ByVal s As SAPBuilding, ByVal newName As String) As SAPBuilding
        Dim notional As SAPBuilding = SAPBuilding.fromDataRow(CType(importRow(s.MyRow, dsCarbonMixer.tblSAPBuilding, _
                                                      "EnergyObjectName", newName, True), dsCarbonMixerdb.tblSAPBuildingRow))
        Dim sap As SAP2005.Sap2005 = SAP2005.Sap2005.GenerateNotionalBuilding(s.TFA)
        With notional
            .HeatingDemandKwh = sap.Box("81")
            .CoolingDemandKwh = 0
            .HotWaterDemandKwh = sap.Box("51")
            .PumpsAndFansDemandKwh = sap.Box("87")
            .LightingDemandKwh = sap.Box("93a")
        End With
        Return notional
    End Function

    ''' <summary>
    ''' Creates the energy object (type Building, fuel "Demand") or, with replaceExisting,
    ''' refreshes the one of this name; then its info row with the treated floor area and its
    ''' four monthly demand profiles (group Demand). Profiles hold MWh, negative because a building
    ''' takes energy. Heating is split by the heating degree-days of DegreeDaysData, the rest by
    ''' the days in each month.
    ''' </summary>
    Private Function generate(ByVal name As String, ByVal description As String, ByVal editorType As String, _
                              ByVal tfa As Double, ByVal heatingKwh As Double, ByVal coolingKwh As Double, _
                              ByVal hotWaterKwh As Double, ByVal electricalKwh As Double, _
                              ByVal replaceExisting As Boolean) As EnergyObject
        Dim eo As EnergyObject = GetEnergyObjectByName(name)
        If eo IsNot Nothing AndAlso Not replaceExisting Then Return eo
        If eo Is Nothing Then
            eo = EnergyObject.Create(dsCarbonMixer, name, EnergyObjectType.Building, Common.FuelType.Demand, description, _
                                     1, 0, 0, 0, 0, "", "", 0, 0, editorType, False, False, "", -1, False)
        End If

        Dim info As EnergyObjectInfoBuilding = TryCast(eo.ObjectInfo(), EnergyObjectInfoBuilding)
        If info Is Nothing Then
            Dim dsh As New DatasetHandler(dsCarbonMixer)
            dsh.addRowToObjectInfoBuildingTable(name, tfa, SAP2005.CodeForSustainableHomes.NumberOfPeople(tfa))
        Else
            info.TreatedArea = tfa
        End If

        setDemand(eo, Common.EnergyType.Heating, SAP2005.DegreeDaysData.splitAnnualHeatingLoadByMonth(heatingKwh))
        setDemand(eo, Common.EnergyType.Cooling, Common.Utils.monthlyProRata(coolingKwh))
        setDemand(eo, Common.EnergyType.HotWater, Common.Utils.monthlyProRata(hotWaterKwh))
        setDemand(eo, Common.EnergyType.ElecAppl, Common.Utils.monthlyProRata(electricalKwh))
        Return eo
    End Function

    Private Sub setDemand(ByVal eo As EnergyObject, ByVal type As Common.EnergyType, ByVal monthlyKwh As IEnumerable)
        Dim monthlyMWh() As Double = (From kwh In monthlyKwh Select -CDbl(kwh) / 1000).ToArray
        Dim p As Profile = eo.GetProfile(type, Common.EnergyGroup.Demand)
        If p Is Nothing Then
            eo.CreateProfile(type, Common.EnergyGroup.Demand, monthlyMWh)
        Else
            For m As Integer = 0 To 11
                p.Item(CType(m, Common.MonthNamesShort)) = monthlyMWh(m)
            Next
        End If
    End Sub
#End Region

    ''' <summary>
    ''' Copies source into table as the row whose keyField is key. An existing row is overwritten
    ''' only with replace (otherwise Nothing comes back) and keeps its own ID where the table has
    ''' one; a new row takes the next free ID.
    ''' </summary>
    Private Function importRow(ByVal source As DataRow, ByVal table As DataTable, ByVal keyField As String, _
                               ByVal key As String, ByVal replace As Boolean) As DataRow
        Dim matches() As DataRow = table.Select(keyField & "='" & Common.Utils.escapeString(key) & "'")
        If matches.Length > 0 AndAlso Not replace Then Return Nothing
        Dim row As DataRow = If(matches.Length > 0, matches(0), table.NewRow)
        Dim id As Object = Nothing
        If table.Columns.Contains("ID") Then id = If(matches.Length > 0, row("ID"), clsCmData.IncrementID(table, "ID"))
        row.ItemArray = source.ItemArray
        row(keyField) = key
        If id IsNot Nothing Then row("ID") = id
        If matches.Length = 0 Then table.Rows.Add(row)
        Return row
    End Function
End Class
