Imports Common.LinqQuery
Imports CarbonMixerDataEngine.dsCarbonMixerDB

Public Class QrySiteEnergyObjects
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerDB, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    ''' <summary>
    ''' Each object gets one row per matching tblObjectInfoBuilding row. With none, FloorArea is 0.
    ''' With two, the object appears twice. Example: Quantity 3 × TreatedArea 120 = FloorArea 360.
    ''' </summary>
    Protected Overrides Sub runQuery()
        ' CurrentSiteID is used as the scenario ID, both to look up the scenario and to filter
        ' objects by SiteID.
        Dim scenarioID = dsInput.tblCarbonMixerProject.CurrentSiteID
        ' IsCurrent is true only for the row whose SiteEnergyObjectName equals this name.
        Dim thisEngName = dsInput.tblSite.GetScenario(scenarioID).CurrentSiteEnergyObjectName

        'Create a query that joins tblSiteEnergyObjects with tblEnergyObjects to fill in all the
        'data relating to the energy object, then do a left outer join with tblObjectInfoBuilding
        '(grouped as moreInfo) to add this to the query, adding Nothing if moreInfo returns no rows.

        Dim q = From scnObj In dsInput.tblSiteEnergyObjects _
                Join eObj In dsInput.tblEnergyObjects _
                On scnObj.EnergyObjectName Equals eObj.EnergyObjectName _
                Group Join inf In dsInput.tblObjectInfoBuilding _
                On eObj.EnergyObjectName Equals inf.EnergyObjectName _
                Into moreInfo = Group _
                From inf In moreInfo.DefaultIfEmpty _
                 Where scnObj.SiteID = scenarioID _
                 Order By scnObj.Priority _
                 Select scnObj.SiteEnergyObjectID, _
                        scnObj.Description, _
                        scnObj.Quantity, _
                        Unit = eObj.UnitOfMeasure, _
                        FloorArea = scnObj.Quantity * If(inf Is Nothing, 0.0, inf.TreatedArea), _
                        scnObj.Priority, _
                        scnObj.Load, _
                        scnObj.xPos, _
                        scnObj.yPos, _
                        scnObj.zPos, _
                        eObj.EnergyObjectType, _
                        eObj.EnergyObjectName, _
                        scnObj.SiteEnergyObjectName, _
                        IsCurrent = scnObj.SiteEnergyObjectName.Equals(thisEngName)
        saveToDataset(q, "qrySiteEnergyObjects", "SiteEnergyObjectName")
    End Sub
End Class
