Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub InitClass()
        Me.DataSetName = "dsCarbonMixerdb"
        Me.Prefix = ""
        Me.Namespace = "http://tempuri.org/dsCarbonMixerdb.xsd"
        Me.EnforceConstraints = true
        Me.SchemaSerializationMode = Global.System.Data.SchemaSerializationMode.IncludeSchema
        Me.tabletblBonusCO2 = New tblBonusCO2DataTable()
        MyBase.Tables.Add(Me.tabletblBonusCO2)
        Me.tabletblCarbonMixerProject = New tblCarbonMixerProjectDataTable()
        MyBase.Tables.Add(Me.tabletblCarbonMixerProject)
        Me.tabletblCmBuilding = New tblCmBuildingDataTable()
        MyBase.Tables.Add(Me.tabletblCmBuilding)
        Me.tabletblDefaultEnergyObjects = New tblDefaultEnergyObjectsDataTable()
        MyBase.Tables.Add(Me.tabletblDefaultEnergyObjects)
        Me.tabletblEnergyBreakdown = New tblEnergyBreakdownDataTable()
        MyBase.Tables.Add(Me.tabletblEnergyBreakdown)
        Me.tabletblEnergyObjects = New tblEnergyObjectsDataTable()
        MyBase.Tables.Add(Me.tabletblEnergyObjects)
        Me.tabletblEnergyObjectTypes = New tblEnergyObjectTypesDataTable()
        MyBase.Tables.Add(Me.tabletblEnergyObjectTypes)
        Me.tabletblEnergyProfiles = New tblEnergyProfilesDataTable()
        MyBase.Tables.Add(Me.tabletblEnergyProfiles)
        Me.tabletblEnergyTypes = New tblEnergyTypesDataTable()
        MyBase.Tables.Add(Me.tabletblEnergyTypes)
        Me.tabletblFuel = New tblFuelDataTable()
        MyBase.Tables.Add(Me.tabletblFuel)
        Me.tabletblFuelTables = New tblFuelTablesDataTable()
        MyBase.Tables.Add(Me.tabletblFuelTables)
        Me.tabletblFuelTypes = New tblFuelTypesDataTable()
        MyBase.Tables.Add(Me.tabletblFuelTypes)
        Me.tabletblGenEnergyObject = New tblGenEnergyObjectDataTable()
        MyBase.Tables.Add(Me.tabletblGenEnergyObject)
        Me.tabletblGlazing = New tblGlazingDataTable()
        MyBase.Tables.Add(Me.tabletblGlazing)
        Me.tabletblIncentives = New tblIncentivesDataTable()
        MyBase.Tables.Add(Me.tabletblIncentives)
        Me.tabletblInsulation = New tblInsulationDataTable()
        MyBase.Tables.Add(Me.tabletblInsulation)
        Me.tabletblLighting = New tblLightingDataTable()
        MyBase.Tables.Add(Me.tabletblLighting)
        Me.tabletblObjectInfoBuilding = New tblObjectInfoBuildingDataTable()
        MyBase.Tables.Add(Me.tabletblObjectInfoBuilding)
        Me.tabletblObjectInfoDemandDriven = New tblObjectInfoDemandDrivenDataTable()
        MyBase.Tables.Add(Me.tabletblObjectInfoDemandDriven)
        Me.tabletblObjectInfoPV = New tblObjectInfoPVDataTable()
        MyBase.Tables.Add(Me.tabletblObjectInfoPV)
        Me.tabletblObjectInfoSHW = New tblObjectInfoSHWDataTable()
        MyBase.Tables.Add(Me.tabletblObjectInfoSHW)
        Me.tabletblObjectInfoWind = New tblObjectInfoWindDataTable()
        MyBase.Tables.Add(Me.tabletblObjectInfoWind)
        Me.tabletblProfiles = New tblProfilesDataTable()
        MyBase.Tables.Add(Me.tabletblProfiles)
        Me.tabletblSAPBuilding = New tblSAPBuildingDataTable()
        MyBase.Tables.Add(Me.tabletblSAPBuilding)
        Me.tabletblSite = New tblSiteDataTable()
        MyBase.Tables.Add(Me.tabletblSite)
        Me.tabletblSiteEnergyObjects = New tblSiteEnergyObjectsDataTable()
        MyBase.Tables.Add(Me.tabletblSiteEnergyObjects)
        Me.tabletblSuppliers = New tblSuppliersDataTable()
        MyBase.Tables.Add(Me.tabletblSuppliers)
        Me.tabletblUnits = New tblUnitsDataTable()
        MyBase.Tables.Add(Me.tabletblUnits)
        Me.relationtblFuelTypestblBonusCO2 = New Global.System.Data.DataRelation("tblFuelTypestblBonusCO2", New Global.System.Data.DataColumn() {Me.tabletblFuelTypes.FuelColumn}, New Global.System.Data.DataColumn() {Me.tabletblBonusCO2.FuelColumn}, false)
        Me.Relations.Add(Me.relationtblFuelTypestblBonusCO2)
        Me.relationtblEnergyObjectstblDefaultEnergyObjects = New Global.System.Data.DataRelation("tblEnergyObjectstblDefaultEnergyObjects", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblDefaultEnergyObjects.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblDefaultEnergyObjects)
        Me.relationtblBonusCO2tblEnergyObjects = New Global.System.Data.DataRelation("tblBonusCO2tblEnergyObjects", New Global.System.Data.DataColumn() {Me.tabletblBonusCO2.EnergyObjectTypeColumn}, New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectTypeColumn}, false)
        Me.Relations.Add(Me.relationtblBonusCO2tblEnergyObjects)
        Me.relationtblEnergyObjectTypestblEnergyObjects = New Global.System.Data.DataRelation("tblEnergyObjectTypestblEnergyObjects", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjectTypes.EnergyObjectTypeColumn}, New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectTypeColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectTypestblEnergyObjects)
        Me.relationtblFuelTypestblEnergyObjects = New Global.System.Data.DataRelation("tblFuelTypestblEnergyObjects", New Global.System.Data.DataColumn() {Me.tabletblFuelTypes.FuelColumn}, New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.FuelColumn}, false)
        Me.Relations.Add(Me.relationtblFuelTypestblEnergyObjects)
        Me.relationtblSapBuildingtblEnergyObjects = New Global.System.Data.DataRelation("tblSapBuildingtblEnergyObjects", New Global.System.Data.DataColumn() {Me.tabletblCmBuilding.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblSapBuildingtblEnergyObjects)
        Me.relationtblDefaultEnergyObjectstblEnergyObjectTypes = New Global.System.Data.DataRelation("tblDefaultEnergyObjectstblEnergyObjectTypes", New Global.System.Data.DataColumn() {Me.tabletblDefaultEnergyObjects.EnergyObjectTypeColumn}, New Global.System.Data.DataColumn() {Me.tabletblEnergyObjectTypes.EnergyObjectTypeColumn}, false)
        Me.Relations.Add(Me.relationtblDefaultEnergyObjectstblEnergyObjectTypes)
        Me.relationtblEnergyObjectstblEnergyProfiles = New Global.System.Data.DataRelation("tblEnergyObjectstblEnergyProfiles", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblEnergyProfiles.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblEnergyProfiles)
        Me.relationtblProfilestblEnergyProfiles = New Global.System.Data.DataRelation("tblProfilestblEnergyProfiles", New Global.System.Data.DataColumn() {Me.tabletblProfiles.ProfileIDColumn}, New Global.System.Data.DataColumn() {Me.tabletblEnergyProfiles.ProfileIDColumn}, false)
        Me.Relations.Add(Me.relationtblProfilestblEnergyProfiles)
        Me.relationtblFuelTablestblFuel = New Global.System.Data.DataRelation("tblFuelTablestblFuel", New Global.System.Data.DataColumn() {Me.tabletblFuelTables.FuelTableColumn}, New Global.System.Data.DataColumn() {Me.tabletblFuel.FuelTableColumn}, false)
        Me.Relations.Add(Me.relationtblFuelTablestblFuel)
        Me.relationtblFuelTypestblFuel = New Global.System.Data.DataRelation("tblFuelTypestblFuel", New Global.System.Data.DataColumn() {Me.tabletblFuelTypes.FuelColumn}, New Global.System.Data.DataColumn() {Me.tabletblFuel.FuelColumn}, false)
        Me.Relations.Add(Me.relationtblFuelTypestblFuel)
        Me.relationtblSupplierstblFuelTables = New Global.System.Data.DataRelation("tblSupplierstblFuelTables", New Global.System.Data.DataColumn() {Me.tabletblSuppliers.IDColumn}, New Global.System.Data.DataColumn() {Me.tabletblFuelTables.SupplierIDColumn}, false)
        Me.Relations.Add(Me.relationtblSupplierstblFuelTables)
        Me.relationtblSupplierstblGlazing = New Global.System.Data.DataRelation("tblSupplierstblGlazing", New Global.System.Data.DataColumn() {Me.tabletblSuppliers.IDColumn}, New Global.System.Data.DataColumn() {Me.tabletblGlazing.SupplierIDColumn}, false)
        Me.Relations.Add(Me.relationtblSupplierstblGlazing)
        Me.relationtblSupplierstblInsulation = New Global.System.Data.DataRelation("tblSupplierstblInsulation", New Global.System.Data.DataColumn() {Me.tabletblSuppliers.IDColumn}, New Global.System.Data.DataColumn() {Me.tabletblInsulation.SupplierIDColumn}, false)
        Me.Relations.Add(Me.relationtblSupplierstblInsulation)
        Me.relationtblSupplierstblLighting = New Global.System.Data.DataRelation("tblSupplierstblLighting", New Global.System.Data.DataColumn() {Me.tabletblSuppliers.IDColumn}, New Global.System.Data.DataColumn() {Me.tabletblLighting.SupplierIDColumn}, false)
        Me.Relations.Add(Me.relationtblSupplierstblLighting)
        Me.relationtblEnergyObjectstblObjectInfoBuilding = New Global.System.Data.DataRelation("tblEnergyObjectstblObjectInfoBuilding", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblObjectInfoBuilding.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblObjectInfoBuilding)
        Me.relationtblEnergyObjectstblObjectInfoDemandDriven = New Global.System.Data.DataRelation("tblEnergyObjectstblObjectInfoDemandDriven", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblObjectInfoDemandDriven.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblObjectInfoDemandDriven)
        Me.relationtblEnergyObjectstblObjectInfoPV = New Global.System.Data.DataRelation("tblEnergyObjectstblObjectInfoPV", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblObjectInfoPV.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblObjectInfoPV)
        Me.relationtblEnergyObjectstblObjectInfoSHW = New Global.System.Data.DataRelation("tblEnergyObjectstblObjectInfoSHW", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblObjectInfoSHW.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblObjectInfoSHW)
        Me.relationtblEnergyObjectstblObjectInfoWind = New Global.System.Data.DataRelation("tblEnergyObjectstblObjectInfoWind", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblObjectInfoWind.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblObjectInfoWind)
        Me.relationtblEnergyTypestblProfiles = New Global.System.Data.DataRelation("tblEnergyTypestblProfiles", New Global.System.Data.DataColumn() {Me.tabletblEnergyTypes.TypeIDColumn}, New Global.System.Data.DataColumn() {Me.tabletblProfiles.TypeIDColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyTypestblProfiles)
        Me.relationtblEnergyObjectstblSAPBuilding = New Global.System.Data.DataRelation("tblEnergyObjectstblSAPBuilding", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblSAPBuilding.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblSAPBuilding)
        Me.relationtblFuelTablestblSite = New Global.System.Data.DataRelation("tblFuelTablestblSite", New Global.System.Data.DataColumn() {Me.tabletblFuelTables.FuelTableColumn}, New Global.System.Data.DataColumn() {Me.tabletblSite.FuelTableColumn}, false)
        Me.Relations.Add(Me.relationtblFuelTablestblSite)
        Me.relationtblEnergyObjectstblSiteEnergyObjects = New Global.System.Data.DataRelation("tblEnergyObjectstblSiteEnergyObjects", New Global.System.Data.DataColumn() {Me.tabletblEnergyObjects.EnergyObjectNameColumn}, New Global.System.Data.DataColumn() {Me.tabletblSiteEnergyObjects.EnergyObjectNameColumn}, false)
        Me.Relations.Add(Me.relationtblEnergyObjectstblSiteEnergyObjects)
        Me.relationtblSitetblSiteEnergyObjects = New Global.System.Data.DataRelation("tblSitetblSiteEnergyObjects", New Global.System.Data.DataColumn() {Me.tabletblSite.SiteIDColumn}, New Global.System.Data.DataColumn() {Me.tabletblSiteEnergyObjects.SiteIDColumn}, false)
        Me.Relations.Add(Me.relationtblSitetblSiteEnergyObjects)
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblBonusCO2() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblCarbonMixerProject() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblCmBuilding() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblDefaultEnergyObjects() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblEnergyBreakdown() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblEnergyObjects() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblEnergyObjectTypes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblEnergyProfiles() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblEnergyTypes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblFuel() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblFuelTables() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblFuelTypes() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblGenEnergyObject() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblGlazing() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblIncentives() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblInsulation() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblLighting() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblObjectInfoBuilding() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblObjectInfoDemandDriven() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblObjectInfoPV() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblObjectInfoSHW() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblObjectInfoWind() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblProfiles() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSAPBuilding() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSite() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSiteEnergyObjects() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblSuppliers() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Function ShouldSerializetblUnits() As Boolean
        Return false
    End Function
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Private Sub SchemaChanged(ByVal sender As Object, ByVal e As Global.System.ComponentModel.CollectionChangeEventArgs)
        If (e.Action = Global.System.ComponentModel.CollectionChangeAction.Remove) Then
            Me.InitVars
        End If
    End Sub
    
    <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
    Public Shared Function GetTypedDataSetSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
        Dim ds As dsCarbonMixerdb = New dsCarbonMixerdb()
        Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
        Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
        Dim any As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
        any.Namespace = ds.Namespace
        sequence.Items.Add(any)
        type.Particle = sequence
        Dim dsSchema As Global.System.Xml.Schema.XmlSchema = ds.GetSchemaSerializable
        If xs.Contains(dsSchema.TargetNamespace) Then
            Dim s1 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Dim s2 As Global.System.IO.MemoryStream = New Global.System.IO.MemoryStream()
            Try 
                Dim schema As Global.System.Xml.Schema.XmlSchema = Nothing
                dsSchema.Write(s1)
                Dim schemas As Global.System.Collections.IEnumerator = xs.Schemas(dsSchema.TargetNamespace).GetEnumerator
                Do While schemas.MoveNext
                    schema = CType(schemas.Current,Global.System.Xml.Schema.XmlSchema)
                    s2.SetLength(0)
                    schema.Write(s2)
                    If (s1.Length = s2.Length) Then
                        s1.Position = 0
                        s2.Position = 0
                        
                        Do While ((s1.Position <> s1.Length)  _
                                    AndAlso (s1.ReadByte = s2.ReadByte))
                            
                            
                        Loop
                        If (s1.Position = s1.Length) Then
                            Return type
                        End If
                    End If
                    
                Loop
            Finally
                If (Not (s1) Is Nothing) Then
                    s1.Close
                End If
                If (Not (s2) Is Nothing) Then
                    s2.Close
                End If
            End Try
        End If
        xs.Add(dsSchema)
        Return type
    End Function
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblCarbonMixerProjectDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblCarbonMixerProjectRow)
        
        Private columnProjectName As Global.System.Data.DataColumn
        
        Private columnUserDatabase As Global.System.Data.DataColumn
        
        Private columnDatabase As Global.System.Data.DataColumn
        
        Private columnAutoRefreshCarbonMixerDatabase As Global.System.Data.DataColumn
        
        Private columnAutoRefreshUserDatabase As Global.System.Data.DataColumn
        
        Private columnLocation As Global.System.Data.DataColumn
        
        Private columnUserReference As Global.System.Data.DataColumn
        
        Private columnAssessor As Global.System.Data.DataColumn
        
        Private columnAutoSize As Global.System.Data.DataColumn
        
        Private columnCurrentSiteID As Global.System.Data.DataColumn
        
        Private columnClientName As Global.System.Data.DataColumn
        
        Private columnUserName As Global.System.Data.DataColumn
        
        Private columnUserCompany As Global.System.Data.DataColumn
        
        Private columnUserEmail As Global.System.Data.DataColumn
        
        Private columnUserPhone As Global.System.Data.DataColumn
        
        Private columnDefaultFuelTable As Global.System.Data.DataColumn
        
        Public Property CurrentSiteID() As Integer
            Get
                Return Me.TheRow.CurrentSiteID
            End Get
            Set
                Me.TheRow.CurrentSiteID = value
            End Set
        End Property
        
        Public Function TheRow() As tblCarbonMixerProjectRow
            If (Me.Rows.Count = 1) Then
                Return CType(Me.Rows(0),tblCarbonMixerProjectRow)
            ElseIf (Me.Rows.Count = 0) Then
                Dim row As tblCarbonMixerProjectRow = Me.NewtblCarbonMixerProjectRow
                row.CurrentSiteID = -1
                Return row
            Else
                Throw New Global.System.Exception("There should never be >1 row in tblCarbonMixerProject!")
            End If
        End Function
        
        Public Function ProjectName() As String
            Return Me.TheRow.ProjectName
        End Function
        
        Public Sub AddProjectInfo(ByVal projectName As String,  _
                    Optional ByVal location As String = "",  _
                    Optional ByVal currSiteID As Integer = 0)
            If (Me.Rows.Count <> 0) Then
                Throw New Global.System.Exception("Cannot add another row to tblCarbonMixer - only 1 allowed")
            Else
                Dim row As tblCarbonMixerProjectRow = CType(Me.NewRow,tblCarbonMixerProjectRow)
                row.CurrentSiteID = currSiteID
                row.ProjectName = projectName
                row.Location = location
                Me.AddtblCarbonMixerProjectRow(row)
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblCarbonMixerProject"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal table As Global.System.Data.DataTable)
            MyBase.New
            Me.TableName = table.TableName
            If (table.CaseSensitive <> table.DataSet.CaseSensitive) Then
                Me.CaseSensitive = table.CaseSensitive
            End If
            If (table.Locale.ToString <> table.DataSet.Locale.ToString) Then
                Me.Locale = table.Locale
            End If
            If (table.Namespace <> table.DataSet.Namespace) Then
                Me.Namespace = table.Namespace
            End If
            Me.Prefix = table.Prefix
            Me.MinimumCapacity = table.MinimumCapacity
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ProjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnProjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AutoRefreshCarbonMixerDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutoRefreshCarbonMixerDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AutoRefreshUserDatabaseColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutoRefreshUserDatabase
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LocationColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLocation
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserReferenceColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserReference
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AssessorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAssessor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AutoSizeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAutoSize
            End Get
        End Property
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event tblCarbonMixerProjectRowChanging As tblCarbonMixerProjectRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event tblCarbonMixerProjectRowChanged As tblCarbonMixerProjectRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event tblCarbonMixerProjectRowDeleting As tblCarbonMixerProjectRowChangeEventHandler
        
        <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
        Public Event tblCarbonMixerProjectRowDeleted As tblCarbonMixerProjectRowChangeEventHandler
        
    End Class
    
End Class
