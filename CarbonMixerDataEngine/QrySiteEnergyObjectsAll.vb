' Lists every site energy object with its site and energy-object details, ordered by priority, and
' passes the rows to the base class's saveToDataset under the name "qrySiteEnergyObjectsAll".
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public Class QrySiteEnergyObjectsAll
    Inherits LinqQuery
    
    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()

        ' Inner joins drop objects lacking a matching site or energy object; the group join with
        ' DefaultIfEmpty keeps objects without building info, giving FloorArea 0. Quantity 3 with
        ' TreatedArea 120 gives FloorArea 360.
        Dim qInf = From siteF In dsInput.tblSite _
        Join scnObjF In dsInput.tblSiteEnergyObjects On siteF.SiteID Equals scnObjF.SiteID _
        Join enObjF In dsInput.tblEnergyObjects On scnObjF.EnergyObjectName Equals enObjF.EnergyObjectName _
        Group Join infFall In dsInput.tblObjectInfoBuilding On enObjF.EnergyObjectName Equals infFall.EnergyObjectName _
        Into moreInfo = Group _
        From infF In moreInfo.DefaultIfEmpty Order By scnObjF.Priority _
        Select scnObjF.SiteEnergyObjectID, scnObjF.Description, scnObjF.Quantity, Unit = enObjF.UnitOfMeasure, FloorArea = scnObjF.Quantity * (If(infF Is Nothing, 0.0, infF.TreatedArea)), scnObjF.Priority, scnObjF.Load, _
        scnObjF.xPos, scnObjF.yPos, scnObjF.zPos, enObjF.EnergyObjectType, enObjF.EnergyObjectName, scnObjF.SiteEnergyObjectName, siteF.SiteID

        saveToDataset(qInf, "qrySiteEnergyObjectsAll", "")

    End Sub
End Class
