Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblCarbonMixerProjectDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblCarbonMixerProjectRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentSiteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentSiteID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ClientNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnClientName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserCompanyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserCompany
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserEmailColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserEmail
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UserPhoneColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUserPhone
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DefaultFuelTableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDefaultFuelTable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute(),  _
         Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblCarbonMixerProjectRow
            Get
                Return CType(Me.Rows(index),tblCarbonMixerProjectRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblCarbonMixerProjectRow(ByVal row As tblCarbonMixerProjectRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblCarbonMixerProjectRow( _
                    ByVal ProjectName As String,  _
                    ByVal UserDatabase As String,  _
                    ByVal Database As String,  _
                    ByVal AutoRefreshCarbonMixerDatabase As Boolean,  _
                    ByVal AutoRefreshUserDatabase As Boolean,  _
                    ByVal Location As String,  _
                    ByVal UserReference As String,  _
                    ByVal Assessor As String,  _
                    ByVal AutoSize As Short,  _
                    ByVal CurrentSiteID As Integer,  _
                    ByVal ClientName As String,  _
                    ByVal UserName As String,  _
                    ByVal UserCompany As String,  _
                    ByVal UserEmail As String,  _
                    ByVal UserPhone As String,  _
                    ByVal DefaultFuelTable As String) As tblCarbonMixerProjectRow
            Dim rowtblCarbonMixerProjectRow As tblCarbonMixerProjectRow = CType(Me.NewRow,tblCarbonMixerProjectRow)
            Dim columnValuesArray() As Object = New Object() {ProjectName, UserDatabase, Database, AutoRefreshCarbonMixerDatabase, AutoRefreshUserDatabase, Location, UserReference, Assessor, AutoSize, CurrentSiteID, ClientName, UserName, UserCompany, UserEmail, UserPhone, DefaultFuelTable}
            rowtblCarbonMixerProjectRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblCarbonMixerProjectRow)
            Return rowtblCarbonMixerProjectRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByProjectName(ByVal ProjectName As String) As tblCarbonMixerProjectRow
            Return CType(Me.Rows.Find(New Object() {ProjectName}),tblCarbonMixerProjectRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblCarbonMixerProjectDataTable = CType(MyBase.Clone,tblCarbonMixerProjectDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblCarbonMixerProjectDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnProjectName = MyBase.Columns("ProjectName")
            Me.columnUserDatabase = MyBase.Columns("UserDatabase")
            Me.columnDatabase = MyBase.Columns("Database")
            Me.columnAutoRefreshCarbonMixerDatabase = MyBase.Columns("AutoRefreshCarbonMixerDatabase")
            Me.columnAutoRefreshUserDatabase = MyBase.Columns("AutoRefreshUserDatabase")
            Me.columnLocation = MyBase.Columns("Location")
            Me.columnUserReference = MyBase.Columns("UserReference")
            Me.columnAssessor = MyBase.Columns("Assessor")
            Me.columnAutoSize = MyBase.Columns("AutoSize")
            Me.columnCurrentSiteID = MyBase.Columns("CurrentSiteID")
            Me.columnClientName = MyBase.Columns("ClientName")
            Me.columnUserName = MyBase.Columns("UserName")
            Me.columnUserCompany = MyBase.Columns("UserCompany")
            Me.columnUserEmail = MyBase.Columns("UserEmail")
            Me.columnUserPhone = MyBase.Columns("UserPhone")
            Me.columnDefaultFuelTable = MyBase.Columns("DefaultFuelTable")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnProjectName = New Global.System.Data.DataColumn("ProjectName",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnProjectName)
            Me.columnUserDatabase = New Global.System.Data.DataColumn("UserDatabase",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserDatabase)
            Me.columnDatabase = New Global.System.Data.DataColumn("Database",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDatabase)
            Me.columnAutoRefreshCarbonMixerDatabase = New Global.System.Data.DataColumn("AutoRefreshCarbonMixerDatabase",GetType(Boolean),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoRefreshCarbonMixerDatabase)
            Me.columnAutoRefreshUserDatabase = New Global.System.Data.DataColumn("AutoRefreshUserDatabase",GetType(Boolean),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoRefreshUserDatabase)
            Me.columnLocation = New Global.System.Data.DataColumn("Location",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLocation)
            Me.columnUserReference = New Global.System.Data.DataColumn("UserReference",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserReference)
            Me.columnAssessor = New Global.System.Data.DataColumn("Assessor",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAssessor)
            Me.columnAutoSize = New Global.System.Data.DataColumn("AutoSize",GetType(Short),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAutoSize)
            Me.columnCurrentSiteID = New Global.System.Data.DataColumn("CurrentSiteID",GetType(Integer),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentSiteID)
            Me.columnClientName = New Global.System.Data.DataColumn("ClientName",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnClientName)
            Me.columnUserName = New Global.System.Data.DataColumn("UserName",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserName)
            Me.columnUserCompany = New Global.System.Data.DataColumn("UserCompany",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserCompany)
            Me.columnUserEmail = New Global.System.Data.DataColumn("UserEmail",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserEmail)
            Me.columnUserPhone = New Global.System.Data.DataColumn("UserPhone",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUserPhone)
            Me.columnDefaultFuelTable = New Global.System.Data.DataColumn("DefaultFuelTable",GetType(String),Nothing,Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDefaultFuelTable)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnProjectName}, true))
            Me.columnProjectName.AllowDBNull = false
            Me.columnProjectName.Unique = true
            Me.columnProjectName.MaxLength = 255
            Me.columnUserDatabase.MaxLength = 255
            Me.columnDatabase.MaxLength = 255
            Me.columnLocation.MaxLength = 255
            Me.columnUserReference.MaxLength = 255
            Me.columnAssessor.MaxLength = 255
            Me.columnClientName.MaxLength = 255
            Me.columnUserName.MaxLength = 255
            Me.columnUserCompany.MaxLength = 255
            Me.columnUserEmail.MaxLength = 255
            Me.columnUserPhone.MaxLength = 255
            Me.columnDefaultFuelTable.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblCarbonMixerProjectRow() As tblCarbonMixerProjectRow
            Return CType(Me.NewRow,tblCarbonMixerProjectRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblCarbonMixerProjectRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblCarbonMixerProjectRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblCarbonMixerProjectRowChangedEvent) Is Nothing) Then
                RaiseEvent tblCarbonMixerProjectRowChanged(Me, New tblCarbonMixerProjectRowChangeEvent(CType(e.Row,tblCarbonMixerProjectRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblCarbonMixerProjectRowChangingEvent) Is Nothing) Then
                RaiseEvent tblCarbonMixerProjectRowChanging(Me, New tblCarbonMixerProjectRowChangeEvent(CType(e.Row,tblCarbonMixerProjectRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblCarbonMixerProjectRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblCarbonMixerProjectRowDeleted(Me, New tblCarbonMixerProjectRowChangeEvent(CType(e.Row,tblCarbonMixerProjectRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblCarbonMixerProjectRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblCarbonMixerProjectRowDeleting(Me, New tblCarbonMixerProjectRowChangeEvent(CType(e.Row,tblCarbonMixerProjectRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblCarbonMixerProjectRow(ByVal row As tblCarbonMixerProjectRow)
            Me.Rows.Remove(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Shared Function GetTypedTableSchema(ByVal xs As Global.System.Xml.Schema.XmlSchemaSet) As Global.System.Xml.Schema.XmlSchemaComplexType
            Dim type As Global.System.Xml.Schema.XmlSchemaComplexType = New Global.System.Xml.Schema.XmlSchemaComplexType()
            Dim sequence As Global.System.Xml.Schema.XmlSchemaSequence = New Global.System.Xml.Schema.XmlSchemaSequence()
            Dim ds As dsCarbonMixerdb = New dsCarbonMixerdb()
            Dim any1 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any1.Namespace = "http://www.w3.org/2001/XMLSchema"
            any1.MinOccurs = New Decimal(0)
            any1.MaxOccurs = Decimal.MaxValue
            any1.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any1)
            Dim any2 As Global.System.Xml.Schema.XmlSchemaAny = New Global.System.Xml.Schema.XmlSchemaAny()
            any2.Namespace = "urn:schemas-microsoft-com:xml-diffgram-v1"
            any2.MinOccurs = New Decimal(1)
            any2.ProcessContents = Global.System.Xml.Schema.XmlSchemaContentProcessing.Lax
            sequence.Items.Add(any2)
            Dim attribute1 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute1.Name = "namespace"
            attribute1.FixedValue = ds.Namespace
            type.Attributes.Add(attribute1)
            Dim attribute2 As Global.System.Xml.Schema.XmlSchemaAttribute = New Global.System.Xml.Schema.XmlSchemaAttribute()
            attribute2.Name = "tableTypeName"
            attribute2.FixedValue = "tblCarbonMixerProjectDataTable"
            type.Attributes.Add(attribute2)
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
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblCmBuildingDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblCmBuildingRow)
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnLength As Global.System.Data.DataColumn
        
        Private columnWidth As Global.System.Data.DataColumn
        
        Private columnStoreys As Global.System.Data.DataColumn
        
        Private columnStoreyHeight As Global.System.Data.DataColumn
        
        Private columnNorthWallExposed As Global.System.Data.DataColumn
        
        Private columnEastWallExposed As Global.System.Data.DataColumn
        
        Private columnSouthWallExposed As Global.System.Data.DataColumn
        
        Private columnWestWallExposed As Global.System.Data.DataColumn
        
        Private columnRoofExposed As Global.System.Data.DataColumn
        
        Private columnFloorExposed As Global.System.Data.DataColumn
        
        Private columnGlazingType As Global.System.Data.DataColumn
        
        Private columnNorthGlazingRatio As Global.System.Data.DataColumn
        
        Private columnEastGlazingRatio As Global.System.Data.DataColumn
        
        Private columnSouthGlazingRatio As Global.System.Data.DataColumn
        
        Private columnWestGlazingRatio As Global.System.Data.DataColumn
        
        Private columnWallsUValue As Global.System.Data.DataColumn
        
        Private columnRoofUValue As Global.System.Data.DataColumn
        
        Private columnFloorUValue As Global.System.Data.DataColumn
        
        Private columnDoorsUValue As Global.System.Data.DataColumn
        
        Private columnThermalBridgingExcellent As Global.System.Data.DataColumn
        
        Private columnAirChanges As Global.System.Data.DataColumn
        
        Private columnIncludeApplianceLoads As Global.System.Data.DataColumn
        
        Private columnCylinderInsulationThickness As Global.System.Data.DataColumn
        
        Private columnCylinderInsulationType As Global.System.Data.DataColumn
        
        Private columnHotWaterSystem As Global.System.Data.DataColumn
        
        Private columnUseAdvancedLightingAlgorithm As Global.System.Data.DataColumn
        
        Private columnPrimaryLightingSystem As Global.System.Data.DataColumn
        
        Private columnSecondaryLightingSystem As Global.System.Data.DataColumn
        
        Private columnPercentagePrimaryLighting As Global.System.Data.DataColumn
        
        Private columnWallsInsulationType As Global.System.Data.DataColumn
        
        Private columnFloorInsulationType As Global.System.Data.DataColumn
        
        Private columnRoofInsulationType As Global.System.Data.DataColumn
        
        Private columnAvgLuxLevel As Global.System.Data.DataColumn
        
        Private columnAvgHoursPerDayLightsOn As Global.System.Data.DataColumn
        
        Private columnCostOfLostFloorArea As Global.System.Data.DataColumn
        
        Public Function GetBuildingByName(ByVal buildingName As String) As tblCmBuildingRow
            Dim buildings = Me.Where(Function(building) building.RowState <> Global.System.Data.DataRowState.Deleted AndAlso building.EnergyObjectName = buildingName)
            If buildings.Count = 1 Then
                Return buildings.ElementAtOrDefault(0)
            End If
            Return Nothing
        End Function
        
        Public Function BuildingExists(ByVal buildingName As String) As Boolean
            Dim matches As Integer = Me.Where(Function(building) building.RowState <> Global.System.Data.DataRowState.Deleted).Select(Function(building) building.EnergyObjectName).Where(Function(name) name = buildingName).Count
            Return matches > 0
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblCmBuilding"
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
        Public ReadOnly Property EnergyObjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LengthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLength
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WidthColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWidth
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StoreysColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStoreys
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property StoreyHeightColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnStoreyHeight
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NorthWallExposedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNorthWallExposed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EastWallExposedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEastWallExposed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SouthWallExposedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSouthWallExposed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WestWallExposedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWestWallExposed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RoofExposedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRoofExposed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FloorExposedColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFloorExposed
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GlazingTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGlazingType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NorthGlazingRatioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNorthGlazingRatio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EastGlazingRatioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEastGlazingRatio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SouthGlazingRatioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSouthGlazingRatio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WestGlazingRatioColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWestGlazingRatio
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WallsUValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWallsUValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property RoofUValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnRoofUValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FloorUValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFloorUValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DoorsUValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDoorsUValue
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ThermalBridgingExcellentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnThermalBridgingExcellent
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AirChangesColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAirChanges
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncludeApplianceLoadsColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncludeApplianceLoads
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CylinderInsulationThicknessColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCylinderInsulationThickness
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CylinderInsulationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCylinderInsulationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property HotWaterSystemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnHotWaterSystem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UseAdvancedLightingAlgorithmColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUseAdvancedLightingAlgorithm
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PrimaryLightingSystemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPrimaryLightingSystem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SecondaryLightingSystemColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSecondaryLightingSystem
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PercentagePrimaryLightingColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPercentagePrimaryLighting
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WallsInsulationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWallsInsulationType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FloorInsulationTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFloorInsulationType
            End Get
        End Property
        
    End Class
    
End Class
