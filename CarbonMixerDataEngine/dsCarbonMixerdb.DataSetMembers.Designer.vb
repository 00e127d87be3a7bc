Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub ReadXmlSerializable(ByVal reader As Global.System.Xml.XmlReader)
        If (Me.DetermineSchemaSerializationMode(reader) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Me.Reset
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXml(reader)
            If (Not (ds.Tables("tblBonusCO2")) Is Nothing) Then
                MyBase.Tables.Add(New tblBonusCO2DataTable(ds.Tables("tblBonusCO2")))
            End If
            If (Not (ds.Tables("tblCarbonMixerProject")) Is Nothing) Then
                MyBase.Tables.Add(New tblCarbonMixerProjectDataTable(ds.Tables("tblCarbonMixerProject")))
            End If
            If (Not (ds.Tables("tblCmBuilding")) Is Nothing) Then
                MyBase.Tables.Add(New tblCmBuildingDataTable(ds.Tables("tblCmBuilding")))
            End If
            If (Not (ds.Tables("tblDefaultEnergyObjects")) Is Nothing) Then
                MyBase.Tables.Add(New tblDefaultEnergyObjectsDataTable(ds.Tables("tblDefaultEnergyObjects")))
            End If
            If (Not (ds.Tables("tblEnergyBreakdown")) Is Nothing) Then
                MyBase.Tables.Add(New tblEnergyBreakdownDataTable(ds.Tables("tblEnergyBreakdown")))
            End If
            If (Not (ds.Tables("tblEnergyObjects")) Is Nothing) Then
                MyBase.Tables.Add(New tblEnergyObjectsDataTable(ds.Tables("tblEnergyObjects")))
            End If
            If (Not (ds.Tables("tblEnergyObjectTypes")) Is Nothing) Then
                MyBase.Tables.Add(New tblEnergyObjectTypesDataTable(ds.Tables("tblEnergyObjectTypes")))
            End If
            If (Not (ds.Tables("tblEnergyProfiles")) Is Nothing) Then
                MyBase.Tables.Add(New tblEnergyProfilesDataTable(ds.Tables("tblEnergyProfiles")))
            End If
            If (Not (ds.Tables("tblEnergyTypes")) Is Nothing) Then
                MyBase.Tables.Add(New tblEnergyTypesDataTable(ds.Tables("tblEnergyTypes")))
            End If
            If (Not (ds.Tables("tblFuel")) Is Nothing) Then
                MyBase.Tables.Add(New tblFuelDataTable(ds.Tables("tblFuel")))
            End If
            If (Not (ds.Tables("tblFuelTables")) Is Nothing) Then
                MyBase.Tables.Add(New tblFuelTablesDataTable(ds.Tables("tblFuelTables")))
            End If
            If (Not (ds.Tables("tblFuelTypes")) Is Nothing) Then
                MyBase.Tables.Add(New tblFuelTypesDataTable(ds.Tables("tblFuelTypes")))
            End If
            If (Not (ds.Tables("tblGenEnergyObject")) Is Nothing) Then
                MyBase.Tables.Add(New tblGenEnergyObjectDataTable(ds.Tables("tblGenEnergyObject")))
            End If
            If (Not (ds.Tables("tblGlazing")) Is Nothing) Then
                MyBase.Tables.Add(New tblGlazingDataTable(ds.Tables("tblGlazing")))
            End If
            If (Not (ds.Tables("tblIncentives")) Is Nothing) Then
                MyBase.Tables.Add(New tblIncentivesDataTable(ds.Tables("tblIncentives")))
            End If
            If (Not (ds.Tables("tblInsulation")) Is Nothing) Then
                MyBase.Tables.Add(New tblInsulationDataTable(ds.Tables("tblInsulation")))
            End If
            If (Not (ds.Tables("tblLighting")) Is Nothing) Then
                MyBase.Tables.Add(New tblLightingDataTable(ds.Tables("tblLighting")))
            End If
            If (Not (ds.Tables("tblObjectInfoBuilding")) Is Nothing) Then
                MyBase.Tables.Add(New tblObjectInfoBuildingDataTable(ds.Tables("tblObjectInfoBuilding")))
            End If
            If (Not (ds.Tables("tblObjectInfoDemandDriven")) Is Nothing) Then
                MyBase.Tables.Add(New tblObjectInfoDemandDrivenDataTable(ds.Tables("tblObjectInfoDemandDriven")))
            End If
            If (Not (ds.Tables("tblObjectInfoPV")) Is Nothing) Then
                MyBase.Tables.Add(New tblObjectInfoPVDataTable(ds.Tables("tblObjectInfoPV")))
            End If
            If (Not (ds.Tables("tblObjectInfoSHW")) Is Nothing) Then
                MyBase.Tables.Add(New tblObjectInfoSHWDataTable(ds.Tables("tblObjectInfoSHW")))
            End If
            If (Not (ds.Tables("tblObjectInfoWind")) Is Nothing) Then
                MyBase.Tables.Add(New tblObjectInfoWindDataTable(ds.Tables("tblObjectInfoWind")))
            End If
            If (Not (ds.Tables("tblProfiles")) Is Nothing) Then
                MyBase.Tables.Add(New tblProfilesDataTable(ds.Tables("tblProfiles")))
            End If
            If (Not (ds.Tables("tblSAPBuilding")) Is Nothing) Then
                MyBase.Tables.Add(New tblSAPBuildingDataTable(ds.Tables("tblSAPBuilding")))
            End If
            If (Not (ds.Tables("tblSite")) Is Nothing) Then
                MyBase.Tables.Add(New tblSiteDataTable(ds.Tables("tblSite")))
            End If
            If (Not (ds.Tables("tblSiteEnergyObjects")) Is Nothing) Then
                MyBase.Tables.Add(New tblSiteEnergyObjectsDataTable(ds.Tables("tblSiteEnergyObjects")))
            End If
            If (Not (ds.Tables("tblSuppliers")) Is Nothing) Then
                MyBase.Tables.Add(New tblSuppliersDataTable(ds.Tables("tblSuppliers")))
            End If
            If (Not (ds.Tables("tblUnits")) Is Nothing) Then
                MyBase.Tables.Add(New tblUnitsDataTable(ds.Tables("tblUnits")))
            End If
            Me.DataSetName = ds.DataSetName
            Me.Prefix = ds.Prefix
            Me.Namespace = ds.Namespace
            Me.Locale = ds.Locale
            Me.CaseSensitive = ds.CaseSensitive
            Me.EnforceConstraints = ds.EnforceConstraints
            Me.Merge(ds, false, Global.System.Data.MissingSchemaAction.Add)
            Me.InitVars
        Else
            Me.ReadXml(reader)
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function GetSchemaSerializable() As Global.System.Xml.Schema.XmlSchema
        Dim stream As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
        Me.WriteXmlSchema(New Global.System.Xml.XmlTextWriter(stream, Nothing))
        stream.Position = 0
        Return Global.System.Xml.Schema.XmlSchema.Read(New Global.System.Xml.XmlTextReader(stream), Nothing)
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars()
        Me.InitVars(true)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Friend Overloads Sub InitVars(ByVal initTable As Boolean)
        Me.tabletblBonusCO2 = CType(MyBase.Tables("tblBonusCO2"),tblBonusCO2DataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblBonusCO2) Is Nothing) Then
                Me.tabletblBonusCO2.InitVars
            End If
        End If
        Me.tabletblCarbonMixerProject = CType(MyBase.Tables("tblCarbonMixerProject"),tblCarbonMixerProjectDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblCarbonMixerProject) Is Nothing) Then
                Me.tabletblCarbonMixerProject.InitVars
            End If
        End If
        Me.tabletblCmBuilding = CType(MyBase.Tables("tblCmBuilding"),tblCmBuildingDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblCmBuilding) Is Nothing) Then
                Me.tabletblCmBuilding.InitVars
            End If
        End If
        Me.tabletblDefaultEnergyObjects = CType(MyBase.Tables("tblDefaultEnergyObjects"),tblDefaultEnergyObjectsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblDefaultEnergyObjects) Is Nothing) Then
                Me.tabletblDefaultEnergyObjects.InitVars
            End If
        End If
        Me.tabletblEnergyBreakdown = CType(MyBase.Tables("tblEnergyBreakdown"),tblEnergyBreakdownDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblEnergyBreakdown) Is Nothing) Then
                Me.tabletblEnergyBreakdown.InitVars
            End If
        End If
        Me.tabletblEnergyObjects = CType(MyBase.Tables("tblEnergyObjects"),tblEnergyObjectsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblEnergyObjects) Is Nothing) Then
                Me.tabletblEnergyObjects.InitVars
            End If
        End If
        Me.tabletblEnergyObjectTypes = CType(MyBase.Tables("tblEnergyObjectTypes"),tblEnergyObjectTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblEnergyObjectTypes) Is Nothing) Then
                Me.tabletblEnergyObjectTypes.InitVars
            End If
        End If
        Me.tabletblEnergyProfiles = CType(MyBase.Tables("tblEnergyProfiles"),tblEnergyProfilesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblEnergyProfiles) Is Nothing) Then
                Me.tabletblEnergyProfiles.InitVars
            End If
        End If
        Me.tabletblEnergyTypes = CType(MyBase.Tables("tblEnergyTypes"),tblEnergyTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblEnergyTypes) Is Nothing) Then
                Me.tabletblEnergyTypes.InitVars
            End If
        End If
        Me.tabletblFuel = CType(MyBase.Tables("tblFuel"),tblFuelDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblFuel) Is Nothing) Then
                Me.tabletblFuel.InitVars
            End If
        End If
        Me.tabletblFuelTables = CType(MyBase.Tables("tblFuelTables"),tblFuelTablesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblFuelTables) Is Nothing) Then
                Me.tabletblFuelTables.InitVars
            End If
        End If
        Me.tabletblFuelTypes = CType(MyBase.Tables("tblFuelTypes"),tblFuelTypesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblFuelTypes) Is Nothing) Then
                Me.tabletblFuelTypes.InitVars
            End If
        End If
        Me.tabletblGenEnergyObject = CType(MyBase.Tables("tblGenEnergyObject"),tblGenEnergyObjectDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblGenEnergyObject) Is Nothing) Then
                Me.tabletblGenEnergyObject.InitVars
            End If
        End If
        Me.tabletblGlazing = CType(MyBase.Tables("tblGlazing"),tblGlazingDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblGlazing) Is Nothing) Then
                Me.tabletblGlazing.InitVars
            End If
        End If
        Me.tabletblIncentives = CType(MyBase.Tables("tblIncentives"),tblIncentivesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblIncentives) Is Nothing) Then
                Me.tabletblIncentives.InitVars
            End If
        End If
        Me.tabletblInsulation = CType(MyBase.Tables("tblInsulation"),tblInsulationDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblInsulation) Is Nothing) Then
                Me.tabletblInsulation.InitVars
            End If
        End If
        Me.tabletblLighting = CType(MyBase.Tables("tblLighting"),tblLightingDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblLighting) Is Nothing) Then
                Me.tabletblLighting.InitVars
            End If
        End If
        Me.tabletblObjectInfoBuilding = CType(MyBase.Tables("tblObjectInfoBuilding"),tblObjectInfoBuildingDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblObjectInfoBuilding) Is Nothing) Then
                Me.tabletblObjectInfoBuilding.InitVars
            End If
        End If
        Me.tabletblObjectInfoDemandDriven = CType(MyBase.Tables("tblObjectInfoDemandDriven"),tblObjectInfoDemandDrivenDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblObjectInfoDemandDriven) Is Nothing) Then
                Me.tabletblObjectInfoDemandDriven.InitVars
            End If
        End If
        Me.tabletblObjectInfoPV = CType(MyBase.Tables("tblObjectInfoPV"),tblObjectInfoPVDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblObjectInfoPV) Is Nothing) Then
                Me.tabletblObjectInfoPV.InitVars
            End If
        End If
        Me.tabletblObjectInfoSHW = CType(MyBase.Tables("tblObjectInfoSHW"),tblObjectInfoSHWDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblObjectInfoSHW) Is Nothing) Then
                Me.tabletblObjectInfoSHW.InitVars
            End If
        End If
        Me.tabletblObjectInfoWind = CType(MyBase.Tables("tblObjectInfoWind"),tblObjectInfoWindDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblObjectInfoWind) Is Nothing) Then
                Me.tabletblObjectInfoWind.InitVars
            End If
        End If
        Me.tabletblProfiles = CType(MyBase.Tables("tblProfiles"),tblProfilesDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblProfiles) Is Nothing) Then
                Me.tabletblProfiles.InitVars
            End If
        End If
        Me.tabletblSAPBuilding = CType(MyBase.Tables("tblSAPBuilding"),tblSAPBuildingDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSAPBuilding) Is Nothing) Then
                Me.tabletblSAPBuilding.InitVars
            End If
        End If
        Me.tabletblSite = CType(MyBase.Tables("tblSite"),tblSiteDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSite) Is Nothing) Then
                Me.tabletblSite.InitVars
            End If
        End If
        Me.tabletblSiteEnergyObjects = CType(MyBase.Tables("tblSiteEnergyObjects"),tblSiteEnergyObjectsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSiteEnergyObjects) Is Nothing) Then
                Me.tabletblSiteEnergyObjects.InitVars
            End If
        End If
        Me.tabletblSuppliers = CType(MyBase.Tables("tblSuppliers"),tblSuppliersDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblSuppliers) Is Nothing) Then
                Me.tabletblSuppliers.InitVars
            End If
        End If
        Me.tabletblUnits = CType(MyBase.Tables("tblUnits"),tblUnitsDataTable)
        If (initTable = true) Then
            If (Not (Me.tabletblUnits) Is Nothing) Then
                Me.tabletblUnits.InitVars
            End If
        End If
        Me.relationtblFuelTypestblBonusCO2 = Me.Relations("tblFuelTypestblBonusCO2")
        Me.relationtblEnergyObjectstblDefaultEnergyObjects = Me.Relations("tblEnergyObjectstblDefaultEnergyObjects")
        Me.relationtblBonusCO2tblEnergyObjects = Me.Relations("tblBonusCO2tblEnergyObjects")
        Me.relationtblEnergyObjectTypestblEnergyObjects = Me.Relations("tblEnergyObjectTypestblEnergyObjects")
        Me.relationtblFuelTypestblEnergyObjects = Me.Relations("tblFuelTypestblEnergyObjects")
        Me.relationtblSapBuildingtblEnergyObjects = Me.Relations("tblSapBuildingtblEnergyObjects")
        Me.relationtblDefaultEnergyObjectstblEnergyObjectTypes = Me.Relations("tblDefaultEnergyObjectstblEnergyObjectTypes")
        Me.relationtblEnergyObjectstblEnergyProfiles = Me.Relations("tblEnergyObjectstblEnergyProfiles")
        Me.relationtblProfilestblEnergyProfiles = Me.Relations("tblProfilestblEnergyProfiles")
        Me.relationtblFuelTablestblFuel = Me.Relations("tblFuelTablestblFuel")
        Me.relationtblFuelTypestblFuel = Me.Relations("tblFuelTypestblFuel")
        Me.relationtblSupplierstblFuelTables = Me.Relations("tblSupplierstblFuelTables")
        Me.relationtblSupplierstblGlazing = Me.Relations("tblSupplierstblGlazing")
        Me.relationtblSupplierstblInsulation = Me.Relations("tblSupplierstblInsulation")
        Me.relationtblSupplierstblLighting = Me.Relations("tblSupplierstblLighting")
        Me.relationtblEnergyObjectstblObjectInfoBuilding = Me.Relations("tblEnergyObjectstblObjectInfoBuilding")
        Me.relationtblEnergyObjectstblObjectInfoDemandDriven = Me.Relations("tblEnergyObjectstblObjectInfoDemandDriven")
        Me.relationtblEnergyObjectstblObjectInfoPV = Me.Relations("tblEnergyObjectstblObjectInfoPV")
        Me.relationtblEnergyObjectstblObjectInfoSHW = Me.Relations("tblEnergyObjectstblObjectInfoSHW")
        Me.relationtblEnergyObjectstblObjectInfoWind = Me.Relations("tblEnergyObjectstblObjectInfoWind")
        Me.relationtblEnergyTypestblProfiles = Me.Relations("tblEnergyTypestblProfiles")
        Me.relationtblEnergyObjectstblSAPBuilding = Me.Relations("tblEnergyObjectstblSAPBuilding")
        Me.relationtblFuelTablestblSite = Me.Relations("tblFuelTablestblSite")
        Me.relationtblEnergyObjectstblSiteEnergyObjects = Me.Relations("tblEnergyObjectstblSiteEnergyObjects")
        Me.relationtblSitetblSiteEnergyObjects = Me.Relations("tblSitetblSiteEnergyObjects")
    End Sub
    
End Class
