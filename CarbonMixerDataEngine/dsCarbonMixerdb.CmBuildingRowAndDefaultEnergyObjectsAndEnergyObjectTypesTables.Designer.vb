Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblCmBuildingRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRoofUValueNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.RoofUValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRoofUValueNull()
            Me(Me.tabletblCmBuilding.RoofUValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFloorUValueNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.FloorUValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFloorUValueNull()
            Me(Me.tabletblCmBuilding.FloorUValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDoorsUValueNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.DoorsUValueColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDoorsUValueNull()
            Me(Me.tabletblCmBuilding.DoorsUValueColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThermalBridgingExcellentNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.ThermalBridgingExcellentColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThermalBridgingExcellentNull()
            Me(Me.tabletblCmBuilding.ThermalBridgingExcellentColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAirChangesNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.AirChangesColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAirChangesNull()
            Me(Me.tabletblCmBuilding.AirChangesColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIncludeApplianceLoadsNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.IncludeApplianceLoadsColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIncludeApplianceLoadsNull()
            Me(Me.tabletblCmBuilding.IncludeApplianceLoadsColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCylinderInsulationThicknessNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.CylinderInsulationThicknessColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCylinderInsulationThicknessNull()
            Me(Me.tabletblCmBuilding.CylinderInsulationThicknessColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCylinderInsulationTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.CylinderInsulationTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCylinderInsulationTypeNull()
            Me(Me.tabletblCmBuilding.CylinderInsulationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHotWaterSystemNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.HotWaterSystemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHotWaterSystemNull()
            Me(Me.tabletblCmBuilding.HotWaterSystemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUseAdvancedLightingAlgorithmNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.UseAdvancedLightingAlgorithmColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUseAdvancedLightingAlgorithmNull()
            Me(Me.tabletblCmBuilding.UseAdvancedLightingAlgorithmColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPrimaryLightingSystemNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.PrimaryLightingSystemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPrimaryLightingSystemNull()
            Me(Me.tabletblCmBuilding.PrimaryLightingSystemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSecondaryLightingSystemNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.SecondaryLightingSystemColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSecondaryLightingSystemNull()
            Me(Me.tabletblCmBuilding.SecondaryLightingSystemColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPercentagePrimaryLightingNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.PercentagePrimaryLightingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPercentagePrimaryLightingNull()
            Me(Me.tabletblCmBuilding.PercentagePrimaryLightingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsWallsInsulationTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.WallsInsulationTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetWallsInsulationTypeNull()
            Me(Me.tabletblCmBuilding.WallsInsulationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFloorInsulationTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.FloorInsulationTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFloorInsulationTypeNull()
            Me(Me.tabletblCmBuilding.FloorInsulationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsRoofInsulationTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.RoofInsulationTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetRoofInsulationTypeNull()
            Me(Me.tabletblCmBuilding.RoofInsulationTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAvgLuxLevelNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.AvgLuxLevelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAvgLuxLevelNull()
            Me(Me.tabletblCmBuilding.AvgLuxLevelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAvgHoursPerDayLightsOnNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.AvgHoursPerDayLightsOnColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAvgHoursPerDayLightsOnNull()
            Me(Me.tabletblCmBuilding.AvgHoursPerDayLightsOnColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCostOfLostFloorAreaNull() As Boolean
            Return Me.IsNull(Me.tabletblCmBuilding.CostOfLostFloorAreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCostOfLostFloorAreaNull()
            Me(Me.tabletblCmBuilding.CostOfLostFloorAreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblEnergyObjectsRows() As tblEnergyObjectsRow()
            If (Me.Table.ChildRelations("tblSapBuildingtblEnergyObjects") Is Nothing) Then
                Return New tblEnergyObjectsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblSapBuildingtblEnergyObjects")),tblEnergyObjectsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblDefaultEnergyObjectsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblDefaultEnergyObjectsRow)
        
        Private columnEnergyObjectType As Global.System.Data.DataColumn
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Public Function GetDefault(ByVal EnergyObjectType As EnergyObjectType) As String

            Dim row As tblDefaultEnergyObjectsRow = Me.FindByEnergyObjectType(EnergyObjectType.ToString)
            If row Is Nothing Then
                Return Nothing
            Else
                Return row.EnergyObjectName
            End If

        End Function

        Public Sub SetDefault(ByVal EnergyObjectType As EnergyObjectType, ByVal EnergyObjectName As String)

            Dim row As tblDefaultEnergyObjectsRow = Me.FindByEnergyObjectType(EnergyObjectType.ToString)
            If row Is Nothing Then
                row = CType(Me.NewRow(), tblDefaultEnergyObjectsRow)
                row.EnergyObjectType = EnergyObjectType.ToString
                Me.AddtblDefaultEnergyObjectsRow(row)
            End If
            row.EnergyObjectName = EnergyObjectName
            row.AcceptChanges()

        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblDefaultEnergyObjects"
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
        Public ReadOnly Property EnergyObjectTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnergyObjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectName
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblDefaultEnergyObjectsRow
            Get
                Return CType(Me.Rows(index),tblDefaultEnergyObjectsRow)
            End Get
        End Property
        
        Public Event tblDefaultEnergyObjectsRowChanging As tblDefaultEnergyObjectsRowChangeEventHandler
        
        Public Event tblDefaultEnergyObjectsRowChanged As tblDefaultEnergyObjectsRowChangeEventHandler
        
        Public Event tblDefaultEnergyObjectsRowDeleting As tblDefaultEnergyObjectsRowChangeEventHandler
        
        Public Event tblDefaultEnergyObjectsRowDeleted As tblDefaultEnergyObjectsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblDefaultEnergyObjectsRow(ByVal row As tblDefaultEnergyObjectsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblDefaultEnergyObjectsRow(ByVal EnergyObjectType As String, ByVal parenttblEnergyObjectsRowBytblEnergyObjectstblDefaultEnergyObjects As tblEnergyObjectsRow) As tblDefaultEnergyObjectsRow
            Dim rowtblDefaultEnergyObjectsRow As tblDefaultEnergyObjectsRow = CType(Me.NewRow,tblDefaultEnergyObjectsRow)
            Dim columnValuesArray() As Object = New Object() {EnergyObjectType, Nothing}
            If (Not (parenttblEnergyObjectsRowBytblEnergyObjectstblDefaultEnergyObjects) Is Nothing) Then
                columnValuesArray(1) = parenttblEnergyObjectsRowBytblEnergyObjectstblDefaultEnergyObjects(0)
            End If
            rowtblDefaultEnergyObjectsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblDefaultEnergyObjectsRow)
            Return rowtblDefaultEnergyObjectsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectType(ByVal EnergyObjectType As String) As tblDefaultEnergyObjectsRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectType}),tblDefaultEnergyObjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblDefaultEnergyObjectsDataTable = CType(MyBase.Clone,tblDefaultEnergyObjectsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblDefaultEnergyObjectsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectType = MyBase.Columns("EnergyObjectType")
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectType = New Global.System.Data.DataColumn("EnergyObjectType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectType)
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnergyObjectType}, true))
            Me.columnEnergyObjectType.AllowDBNull = false
            Me.columnEnergyObjectType.Unique = true
            Me.columnEnergyObjectType.MaxLength = 255
            Me.columnEnergyObjectName.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblDefaultEnergyObjectsRow() As tblDefaultEnergyObjectsRow
            Return CType(Me.NewRow,tblDefaultEnergyObjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblDefaultEnergyObjectsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblDefaultEnergyObjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblDefaultEnergyObjectsRowChangedEvent) Is Nothing) Then
                RaiseEvent tblDefaultEnergyObjectsRowChanged(Me, New tblDefaultEnergyObjectsRowChangeEvent(CType(e.Row,tblDefaultEnergyObjectsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblDefaultEnergyObjectsRowChangingEvent) Is Nothing) Then
                RaiseEvent tblDefaultEnergyObjectsRowChanging(Me, New tblDefaultEnergyObjectsRowChangeEvent(CType(e.Row,tblDefaultEnergyObjectsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblDefaultEnergyObjectsRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblDefaultEnergyObjectsRowDeleted(Me, New tblDefaultEnergyObjectsRowChangeEvent(CType(e.Row,tblDefaultEnergyObjectsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblDefaultEnergyObjectsRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblDefaultEnergyObjectsRowDeleting(Me, New tblDefaultEnergyObjectsRowChangeEvent(CType(e.Row,tblDefaultEnergyObjectsRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblDefaultEnergyObjectsRow(ByVal row As tblDefaultEnergyObjectsRow)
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
            attribute2.FixedValue = "tblDefaultEnergyObjectsDataTable"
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
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblEnergyObjectTypesDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblEnergyObjectTypesRow)
        
        Private columnEnergyObjectType As Global.System.Data.DataColumn
        
        Private columnEnergyObjectTypeName As Global.System.Data.DataColumn
        
        Private columnEnergyObjectTypeDesc As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblEnergyObjectTypes"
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
        Public ReadOnly Property EnergyObjectTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnergyObjectTypeNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectTypeName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnergyObjectTypeDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectTypeDesc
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblEnergyObjectTypesRow
            Get
                Return CType(Me.Rows(index),tblEnergyObjectTypesRow)
            End Get
        End Property
        
        Public Event tblEnergyObjectTypesRowChanging As tblEnergyObjectTypesRowChangeEventHandler
        
        Public Event tblEnergyObjectTypesRowChanged As tblEnergyObjectTypesRowChangeEventHandler
        
        Public Event tblEnergyObjectTypesRowDeleting As tblEnergyObjectTypesRowChangeEventHandler
        
        Public Event tblEnergyObjectTypesRowDeleted As tblEnergyObjectTypesRowChangeEventHandler
        
    End Class
    
End Class
