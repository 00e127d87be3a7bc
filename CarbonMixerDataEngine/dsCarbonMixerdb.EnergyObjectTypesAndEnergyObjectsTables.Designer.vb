Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblEnergyObjectTypesDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblEnergyObjectTypesRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblEnergyObjectTypesRow(ByVal row As tblEnergyObjectTypesRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblEnergyObjectTypesRow(ByVal parenttblDefaultEnergyObjectsRowBytblDefaultEnergyObjectstblEnergyObjectTypes As tblDefaultEnergyObjectsRow, ByVal EnergyObjectTypeName As String, ByVal EnergyObjectTypeDesc As String) As tblEnergyObjectTypesRow
            Dim rowtblEnergyObjectTypesRow As tblEnergyObjectTypesRow = CType(Me.NewRow,tblEnergyObjectTypesRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, EnergyObjectTypeName, EnergyObjectTypeDesc}
            If (Not (parenttblDefaultEnergyObjectsRowBytblDefaultEnergyObjectstblEnergyObjectTypes) Is Nothing) Then
                columnValuesArray(0) = parenttblDefaultEnergyObjectsRowBytblDefaultEnergyObjectstblEnergyObjectTypes(0)
            End If
            rowtblEnergyObjectTypesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblEnergyObjectTypesRow)
            Return rowtblEnergyObjectTypesRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectType(ByVal EnergyObjectType As String) As tblEnergyObjectTypesRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectType}),tblEnergyObjectTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblEnergyObjectTypesDataTable = CType(MyBase.Clone,tblEnergyObjectTypesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblEnergyObjectTypesDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectType = Me.Columns("EnergyObjectType")
            Me.columnEnergyObjectTypeName = Me.Columns("EnergyObjectTypeName")
            Me.columnEnergyObjectTypeDesc = Me.Columns("EnergyObjectTypeDesc")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnEnergyObjectType = New Global.System.Data.DataColumn("EnergyObjectType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnEnergyObjectType)
            Me.columnEnergyObjectTypeName = New Global.System.Data.DataColumn("EnergyObjectTypeName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnEnergyObjectTypeName)
            Me.columnEnergyObjectTypeDesc = New Global.System.Data.DataColumn("EnergyObjectTypeDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            Me.Columns.Add(Me.columnEnergyObjectTypeDesc)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnEnergyObjectType}, true))
            Me.columnEnergyObjectType.AllowDBNull = false
            Me.columnEnergyObjectType.Unique = true
            Me.columnEnergyObjectType.MaxLength = 255
            Me.columnEnergyObjectTypeName.MaxLength = 255
            Me.columnEnergyObjectTypeDesc.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblEnergyObjectTypesRow() As tblEnergyObjectTypesRow
            Return CType(Me.NewRow,tblEnergyObjectTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblEnergyObjectTypesRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblEnergyObjectTypesRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblEnergyObjectTypesRowChangedEvent) Is Nothing) Then
                RaiseEvent tblEnergyObjectTypesRowChanged(Me, New tblEnergyObjectTypesRowChangeEvent(CType(e.Row,tblEnergyObjectTypesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblEnergyObjectTypesRowChangingEvent) Is Nothing) Then
                RaiseEvent tblEnergyObjectTypesRowChanging(Me, New tblEnergyObjectTypesRowChangeEvent(CType(e.Row,tblEnergyObjectTypesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblEnergyObjectTypesRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblEnergyObjectTypesRowDeleted(Me, New tblEnergyObjectTypesRowChangeEvent(CType(e.Row,tblEnergyObjectTypesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblEnergyObjectTypesRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblEnergyObjectTypesRowDeleting(Me, New tblEnergyObjectTypesRowChangeEvent(CType(e.Row,tblEnergyObjectTypesRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblEnergyObjectTypesRow(ByVal row As tblEnergyObjectTypesRow)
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
            attribute2.FixedValue = "tblEnergyObjectTypesDataTable"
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Partial Public Class tblEnergyObjectsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblEnergyObjectsRow)
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnEnergyObjectType As Global.System.Data.DataColumn
        
        Private columnEnergyObjectDescription As Global.System.Data.DataColumn
        
        Private columnCapitalCost As Global.System.Data.DataColumn
        
        Private columnInstallationCost As Global.System.Data.DataColumn
        
        Private columnAnnualCost As Global.System.Data.DataColumn
        
        Private columnCapitalCO2 As Global.System.Data.DataColumn
        
        Private columnServiceCO2 As Global.System.Data.DataColumn
        
        Private columnSupplierID As Global.System.Data.DataColumn
        
        Private columnUrl As Global.System.Data.DataColumn
        
        Private columnSourceOfData As Global.System.Data.DataColumn
        
        Private columnUnitOfMeasure As Global.System.Data.DataColumn
        
        Private columnFuel As Global.System.Data.DataColumn
        
        Private columnEfficiency As Global.System.Data.DataColumn
        
        Private columnPower As Global.System.Data.DataColumn
        
        Private columnEditorType As Global.System.Data.DataColumn
        
        Private columnIsTemplate As Global.System.Data.DataColumn
        
        Private columnIsLegacy As Global.System.Data.DataColumn
        
        Private columnIsIncomplete As Global.System.Data.DataColumn
        
        Public Function EnergyObjectExists(ByVal objName As String) As Boolean
            Dim c = From tblEnergyObjectsRow In Me
                                     Where tblEnergyObjectsRow.RowState <> Global.System.Data.DataRowState.Deleted AndAlso objName = tblEnergyObjectsRow.EnergyObjectName
                                     Select tblEnergyObjectsRow.EnergyObjectName
            Dim matchCount As Integer = c.Count
            Return matchCount > 0
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblEnergyObjects"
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
        Public ReadOnly Property EnergyObjectTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnergyObjectDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CapitalCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCapitalCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InstallationCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInstallationCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnnualCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnualCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CapitalCO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnCapitalCO2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ServiceCO2Column() As Global.System.Data.DataColumn
            Get
                Return Me.columnServiceCO2
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SupplierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplierID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UrlColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUrl
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SourceOfDataColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSourceOfData
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UnitOfMeasureColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUnitOfMeasure
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FuelColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuel
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EfficiencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEfficiency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PowerColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPower
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EditorTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEditorType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsTemplateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsTemplate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsLegacyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsLegacy
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IsIncompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsIncomplete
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
        Default Public ReadOnly Property Item(ByVal index As Integer) As tblEnergyObjectsRow
            Get
                Return CType(Me.Rows(index),tblEnergyObjectsRow)
            End Get
        End Property
        
        Public Event tblEnergyObjectsRowChanging As tblEnergyObjectsRowChangeEventHandler
        
        Public Event tblEnergyObjectsRowChanged As tblEnergyObjectsRowChangeEventHandler
        
        Public Event tblEnergyObjectsRowDeleting As tblEnergyObjectsRowChangeEventHandler
        
        Public Event tblEnergyObjectsRowDeleted As tblEnergyObjectsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblEnergyObjectsRow(ByVal row As tblEnergyObjectsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblEnergyObjectsRow(ByVal parenttblCmBuildingRowBytblSapBuildingtblEnergyObjects As tblCmBuildingRow, ByVal parenttblBonusCO2RowBytblBonusCO2tblEnergyObjects As tblBonusCO2Row, ByVal EnergyObjectDescription As String, ByVal CapitalCost As Double, ByVal InstallationCost As Double, ByVal AnnualCost As Double, ByVal CapitalCO2 As Double, ByVal ServiceCO2 As Double, ByVal SupplierID As Integer, ByVal Url As String, ByVal SourceOfData As String, ByVal UnitOfMeasure As String, ByVal parenttblFuelTypesRowBytblFuelTypestblEnergyObjects As tblFuelTypesRow, ByVal Efficiency As Double, ByVal Power As Double, ByVal EditorType As String, ByVal IsTemplate As Boolean, ByVal IsLegacy As Boolean, ByVal IsIncomplete As Boolean) As tblEnergyObjectsRow
            Dim rowtblEnergyObjectsRow As tblEnergyObjectsRow = CType(Me.NewRow,tblEnergyObjectsRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Nothing, EnergyObjectDescription, CapitalCost, InstallationCost, AnnualCost, CapitalCO2, ServiceCO2, SupplierID, Url, SourceOfData, UnitOfMeasure, Nothing, Efficiency, Power, EditorType, IsTemplate, IsLegacy, IsIncomplete}
            If (Not (parenttblCmBuildingRowBytblSapBuildingtblEnergyObjects) Is Nothing) Then
                columnValuesArray(0) = parenttblCmBuildingRowBytblSapBuildingtblEnergyObjects(0)
            End If
            If (Not (parenttblBonusCO2RowBytblBonusCO2tblEnergyObjects) Is Nothing) Then
                columnValuesArray(1) = parenttblBonusCO2RowBytblBonusCO2tblEnergyObjects(0)
            End If
            If (Not (parenttblFuelTypesRowBytblFuelTypestblEnergyObjects) Is Nothing) Then
                columnValuesArray(12) = parenttblFuelTypesRowBytblFuelTypestblEnergyObjects(0)
            End If
            rowtblEnergyObjectsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblEnergyObjectsRow)
            Return rowtblEnergyObjectsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByEnergyObjectName(ByVal EnergyObjectName As String) As tblEnergyObjectsRow
            Return CType(Me.Rows.Find(New Object() {EnergyObjectName}),tblEnergyObjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblEnergyObjectsDataTable = CType(MyBase.Clone,tblEnergyObjectsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblEnergyObjectsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnEnergyObjectName = Me.Columns("EnergyObjectName")
            Me.columnEnergyObjectType = Me.Columns("EnergyObjectType")
            Me.columnEnergyObjectDescription = Me.Columns("EnergyObjectDescription")
            Me.columnCapitalCost = Me.Columns("CapitalCost")
            Me.columnInstallationCost = Me.Columns("InstallationCost")
            Me.columnAnnualCost = Me.Columns("AnnualCost")
            Me.columnCapitalCO2 = Me.Columns("CapitalCO2")
            Me.columnServiceCO2 = Me.Columns("ServiceCO2")
            Me.columnSupplierID = Me.Columns("SupplierID")
            Me.columnUrl = Me.Columns("Url")
            Me.columnSourceOfData = Me.Columns("SourceOfData")
            Me.columnUnitOfMeasure = Me.Columns("UnitOfMeasure")
            Me.columnFuel = Me.Columns("Fuel")
            Me.columnEfficiency = Me.Columns("Efficiency")
            Me.columnPower = Me.Columns("Power")
            Me.columnEditorType = Me.Columns("EditorType")
            Me.columnIsTemplate = Me.Columns("IsTemplate")
            Me.columnIsLegacy = Me.Columns("IsLegacy")
            Me.columnIsIncomplete = Me.Columns("IsIncomplete")
        End Sub
        
    End Class
    
End Class
