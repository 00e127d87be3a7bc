''' <summary>
''' Builds a table of monthly profile values (Jan to Dec) for each site energy object, together with
''' its energy type and size figures, and leaves out any row whose type group is "DemandDriven". The
''' constructor passes the input and result datasets to the base class, and runQuery reads the input
''' tables and hands the finished query to saveToDataset under the name "qryCharacteristics".
''' </summary>
Public Class QryCharacteristics
    Inherits LinqQuery


    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()
        ' The plain Joins drop a profile that lacks a matching energy profile, type, object or
        ' site object. Each extra match adds a row, so an object linked to two site objects gives
        ' two rows. The four DefaultIfEmpty joins set a size column to 0 when no info row exists,
        ' so a wind object gets its Diameter with TreatedArea, AreaSHW and AreaPV all 0.
        Dim query = From profile In Me.dsInput.tblProfiles _
               Join enProfile In Me.dsInput.tblEnergyProfiles On _
               profile.ProfileID Equals enProfile.ProfileID _
               Join enType In Me.dsInput.tblEnergyTypes On _
               profile.TypeID Equals enType.TypeID _
               Join enObj In Me.dsInput.tblEnergyObjects On _
               enProfile.EnergyObjectName Equals enObj.EnergyObjectName _
               Join siteEnObj In Me.dsInput.tblSiteEnergyObjects On _
               enObj.EnergyObjectName Equals siteEnObj.EnergyObjectName _
               Group Join building In Me.dsInput.tblObjectInfoBuilding On _
               enObj.EnergyObjectName Equals building.EnergyObjectName Into bg = Group _
               From buildingInfo In bg.DefaultIfEmpty() _
               Group Join pv In Me.dsInput.tblObjectInfoPV On _
               enObj.EnergyObjectName Equals pv.EnergyObjectName Into pvg = Group _
               From pvInfo In pvg.DefaultIfEmpty() _
               Group Join shw In Me.dsInput.tblObjectInfoSHW On _
               enObj.EnergyObjectName Equals shw.EnergyObjectName Into shwg = Group _
               From shwInfo In shwg.DefaultIfEmpty() _
               Group Join wind In Me.dsInput.tblObjectInfoWind On _
               enObj.EnergyObjectName Equals wind.EnergyObjectName Into windg = Group _
               From windInfo In windg.DefaultIfEmpty() _
               Where Not enType.Group.Equals("DemandDriven") _
               Select siteEnObj.SiteEnergyObjectName, siteEnObj.EnergyObjectName, enObj.EnergyObjectType, enType.Group, _
                enType.EnergyType, TreatedArea = If(buildingInfo Is Nothing, 0, buildingInfo.TreatedArea), _
                Diameter = If(windInfo Is Nothing, 0, windInfo.Diameter), AreaSHW = If(shwInfo Is Nothing, 0, shwInfo.Area), _
                AreaPV = If(pvInfo Is Nothing, 0, pvInfo.Area), profile.Jan, profile.Feb, profile.Mar, profile.Apr, _
                profile.May, profile.Jun, profile.Jul, profile.Aug, profile.Sep, profile.Oct, profile.Nov, profile.Dec

        ' The query is lazy, so it runs against the input tables only when saveToDataset
        ' enumerates it.
        Me.saveToDataset(query, "qryCharacteristics", "")
    End Sub


End Class
