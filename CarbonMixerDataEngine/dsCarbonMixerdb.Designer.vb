Option Strict Off
Option Explicit On

'''<summary>
'''Represents a strongly typed in-memory cache of data.
'''</summary>
<Global.System.Serializable(),  _
 Global.System.ComponentModel.DesignerCategoryAttribute("code"),  _
 Global.System.ComponentModel.ToolboxItem(true),  _
 Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
 Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedDataSetSchema"),  _
 Global.System.Xml.Serialization.XmlRootAttribute("dsCarbonMixerdb"),  _
 Global.System.ComponentModel.Design.HelpKeywordAttribute("vs.data.DataSet")>  _
Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Private tabletblBonusCO2 As tblBonusCO2DataTable
    
    Private tabletblCarbonMixerProject As tblCarbonMixerProjectDataTable
    
    Private tabletblCmBuilding As tblCmBuildingDataTable
    
    Private tabletblDefaultEnergyObjects As tblDefaultEnergyObjectsDataTable
    
    Private tabletblEnergyBreakdown As tblEnergyBreakdownDataTable
    
    Private tabletblEnergyObjects As tblEnergyObjectsDataTable
    
    Private tabletblEnergyObjectTypes As tblEnergyObjectTypesDataTable
    
    Private tabletblEnergyProfiles As tblEnergyProfilesDataTable
    
    Private tabletblEnergyTypes As tblEnergyTypesDataTable
    
    Private tabletblFuel As tblFuelDataTable
    
    Private tabletblFuelTables As tblFuelTablesDataTable
    
    Private tabletblFuelTypes As tblFuelTypesDataTable
    
    Private tabletblGenEnergyObject As tblGenEnergyObjectDataTable
    
    Private tabletblGlazing As tblGlazingDataTable
    
    Private tabletblIncentives As tblIncentivesDataTable
    
    Private tabletblInsulation As tblInsulationDataTable
    
    Private tabletblLighting As tblLightingDataTable
    
    Private tabletblObjectInfoBuilding As tblObjectInfoBuildingDataTable
    
    Private tabletblObjectInfoDemandDriven As tblObjectInfoDemandDrivenDataTable
    
    Private tabletblObjectInfoPV As tblObjectInfoPVDataTable
    
    Private tabletblObjectInfoSHW As tblObjectInfoSHWDataTable
    
    Private tabletblObjectInfoWind As tblObjectInfoWindDataTable
    
    Private tabletblProfiles As tblProfilesDataTable
    
    Private tabletblSAPBuilding As tblSAPBuildingDataTable
    
    Private tabletblSite As tblSiteDataTable
    
    Private tabletblSiteEnergyObjects As tblSiteEnergyObjectsDataTable
    
    Private tabletblSuppliers As tblSuppliersDataTable
    
    Private tabletblUnits As tblUnitsDataTable
    
    Private relationtblFuelTypestblBonusCO2 As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblDefaultEnergyObjects As Global.System.Data.DataRelation
    
    Private relationtblBonusCO2tblEnergyObjects As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectTypestblEnergyObjects As Global.System.Data.DataRelation
    
    Private relationtblFuelTypestblEnergyObjects As Global.System.Data.DataRelation
    
    Private relationtblSapBuildingtblEnergyObjects As Global.System.Data.DataRelation
    
    Private relationtblDefaultEnergyObjectstblEnergyObjectTypes As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblEnergyProfiles As Global.System.Data.DataRelation
    
    Private relationtblProfilestblEnergyProfiles As Global.System.Data.DataRelation
    
    Private relationtblFuelTablestblFuel As Global.System.Data.DataRelation
    
    Private relationtblFuelTypestblFuel As Global.System.Data.DataRelation
    
    Private relationtblSupplierstblFuelTables As Global.System.Data.DataRelation
    
    Private relationtblSupplierstblGlazing As Global.System.Data.DataRelation
    
    Private relationtblSupplierstblInsulation As Global.System.Data.DataRelation
    
    Private relationtblSupplierstblLighting As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblObjectInfoBuilding As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblObjectInfoDemandDriven As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblObjectInfoPV As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblObjectInfoSHW As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblObjectInfoWind As Global.System.Data.DataRelation
    
    Private relationtblEnergyTypestblProfiles As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblSAPBuilding As Global.System.Data.DataRelation
    
    Private relationtblFuelTablestblSite As Global.System.Data.DataRelation
    
    Private relationtblEnergyObjectstblSiteEnergyObjects As Global.System.Data.DataRelation
    
    Private relationtblSitetblSiteEnergyObjects As Global.System.Data.DataRelation
    
    Private _schemaSerializationMode As Global.System.Data.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Sub New()
        MyBase.New
        Me.BeginInit
        Me.InitClass
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler MyBase.Relations.CollectionChanged, schemaChangedHandler
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
        MyBase.New(info, context, false)
        If (Me.IsBinarySerialized(info, context) = true) Then
            Me.InitVars(false)
            Dim schemaChangedHandler1 As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
            AddHandler Me.Tables.CollectionChanged, schemaChangedHandler1
            AddHandler Me.Relations.CollectionChanged, schemaChangedHandler1
            Return
        End If
        Dim strSchema As String = CType(info.GetValue("XmlSchema", GetType(String)),String)
        If (Me.DetermineSchemaSerializationMode(info, context) = Global.System.Data.SchemaSerializationMode.IncludeSchema) Then
            Dim ds As Global.System.Data.DataSet = New Global.System.Data.DataSet()
            ds.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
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
            Me.ReadXmlSchema(New Global.System.Xml.XmlTextReader(New Global.System.IO.StringReader(strSchema)))
        End If
        Me.GetSerializationData(info, context)
        Dim schemaChangedHandler As Global.System.ComponentModel.CollectionChangeEventHandler = AddressOf Me.SchemaChanged
        AddHandler MyBase.Tables.CollectionChanged, schemaChangedHandler
        AddHandler Me.Relations.CollectionChanged, schemaChangedHandler
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblBonusCO2 As tblBonusCO2DataTable
        Get
            Return Me.tabletblBonusCO2
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblCarbonMixerProject As tblCarbonMixerProjectDataTable
        Get
            Return Me.tabletblCarbonMixerProject
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblCmBuilding As tblCmBuildingDataTable
        Get
            Return Me.tabletblCmBuilding
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblDefaultEnergyObjects As tblDefaultEnergyObjectsDataTable
        Get
            Return Me.tabletblDefaultEnergyObjects
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblEnergyBreakdown As tblEnergyBreakdownDataTable
        Get
            Return Me.tabletblEnergyBreakdown
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblEnergyObjects As tblEnergyObjectsDataTable
        Get
            Return Me.tabletblEnergyObjects
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblEnergyObjectTypes As tblEnergyObjectTypesDataTable
        Get
            Return Me.tabletblEnergyObjectTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblEnergyProfiles As tblEnergyProfilesDataTable
        Get
            Return Me.tabletblEnergyProfiles
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblEnergyTypes As tblEnergyTypesDataTable
        Get
            Return Me.tabletblEnergyTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblFuel As tblFuelDataTable
        Get
            Return Me.tabletblFuel
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblFuelTables As tblFuelTablesDataTable
        Get
            Return Me.tabletblFuelTables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblFuelTypes As tblFuelTypesDataTable
        Get
            Return Me.tabletblFuelTypes
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblGenEnergyObject As tblGenEnergyObjectDataTable
        Get
            Return Me.tabletblGenEnergyObject
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblGlazing As tblGlazingDataTable
        Get
            Return Me.tabletblGlazing
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblIncentives As tblIncentivesDataTable
        Get
            Return Me.tabletblIncentives
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblInsulation As tblInsulationDataTable
        Get
            Return Me.tabletblInsulation
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblLighting As tblLightingDataTable
        Get
            Return Me.tabletblLighting
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblObjectInfoBuilding As tblObjectInfoBuildingDataTable
        Get
            Return Me.tabletblObjectInfoBuilding
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblObjectInfoDemandDriven As tblObjectInfoDemandDrivenDataTable
        Get
            Return Me.tabletblObjectInfoDemandDriven
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblObjectInfoPV As tblObjectInfoPVDataTable
        Get
            Return Me.tabletblObjectInfoPV
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblObjectInfoSHW As tblObjectInfoSHWDataTable
        Get
            Return Me.tabletblObjectInfoSHW
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblObjectInfoWind As tblObjectInfoWindDataTable
        Get
            Return Me.tabletblObjectInfoWind
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblProfiles As tblProfilesDataTable
        Get
            Return Me.tabletblProfiles
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSAPBuilding As tblSAPBuildingDataTable
        Get
            Return Me.tabletblSAPBuilding
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSite As tblSiteDataTable
        Get
            Return Me.tabletblSite
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSiteEnergyObjects As tblSiteEnergyObjectsDataTable
        Get
            Return Me.tabletblSiteEnergyObjects
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblSuppliers As tblSuppliersDataTable
        Get
            Return Me.tabletblSuppliers
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.Browsable(false),  _
     Global.System.ComponentModel.DesignerSerializationVisibility(Global.System.ComponentModel.DesignerSerializationVisibility.Content)>  _
    Public ReadOnly Property tblUnits As tblUnitsDataTable
        Get
            Return Me.tabletblUnits
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.BrowsableAttribute(true),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Visible)>  _
    Public Overrides Property SchemaSerializationMode() As Global.System.Data.SchemaSerializationMode
        Get
            Return Me._schemaSerializationMode
        End Get
        Set
            Me._schemaSerializationMode = value
        End Set
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Tables As Global.System.Data.DataTableCollection
        Get
            Return MyBase.Tables
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
     Global.System.ComponentModel.DesignerSerializationVisibilityAttribute(Global.System.ComponentModel.DesignerSerializationVisibility.Hidden)>  _
    Public Shadows ReadOnly Property Relations As Global.System.Data.DataRelationCollection
        Get
            Return MyBase.Relations
        End Get
    End Property
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Sub InitializeDerivedDataSet()
        Me.BeginInit
        Me.InitClass
        Me.EndInit
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Overrides Function Clone() As Global.System.Data.DataSet
        Dim cln As dsCarbonMixerdb = CType(MyBase.Clone,dsCarbonMixerdb)
        cln.InitVars
        cln.SchemaSerializationMode = Me.SchemaSerializationMode
        Return cln
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Protected Overrides Function ShouldSerializeRelations() As Boolean
        Return false
    End Function
    
End Class
