Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblInsulationRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSupplierIDNull()
            Me(Me.tabletblInsulation.SupplierIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsURLNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.URLColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetURLNull()
            Me(Me.tabletblInsulation.URLColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabletblInsulation.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsTemplateNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.IsTemplateColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsTemplateNull()
            Me(Me.tabletblInsulation.IsTemplateColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsLegacyNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.IsLegacyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsLegacyNull()
            Me(Me.tabletblInsulation.IsLegacyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsIncompleteNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.IsIncompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsIncompleteNull()
            Me(Me.tabletblInsulation.IsIncompleteColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents the strongly named DataTable class.
    '''</summary>
    <Global.System.Serializable(),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema"),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblLightingDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblLightingRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnWattage As Global.System.Data.DataColumn
        
        Private columnLampLumens As Global.System.Data.DataColumn
        
        Private columnCircuitEfficiency As Global.System.Data.DataColumn
        
        Private columnLife As Global.System.Data.DataColumn
        
        Private columnPurchaseCost As Global.System.Data.DataColumn
        
        Private columnUtilisationFactor As Global.System.Data.DataColumn
        
        Private columnLightLossFactor As Global.System.Data.DataColumn
        
        Private columnInstallationCost As Global.System.Data.DataColumn
        
        Private columnSupplierID As Global.System.Data.DataColumn
        
        Private columnURL As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnIsTemplate As Global.System.Data.DataColumn
        
        Private columnIsLegacy As Global.System.Data.DataColumn
        
        Private columnIsIncomplete As Global.System.Data.DataColumn
        
        Public Function GetLightingByName(ByVal lightingName As String) As tblLightingRow
            Dim lightings As Global.System.Data.EnumerableRowCollection(Of tblLightingRow) = Me.Where(Function(lighting As tblLightingRow) lighting.RowState <> Global.System.Data.DataRowState.Deleted AndAlso Not lighting.IsNull(Me.NameColumn) AndAlso lighting.Name.Equals(lightingName))
            If (Not (lightings) Is Nothing) AndAlso lightings.Count = 1 Then
                Return lightings.ElementAtOrDefault(0)
            End If
            Throw New Global.System.Exception("No such type of lighting in the database: " & lightingName)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblLighting"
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
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property WattageColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnWattage
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LampLumensColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLampLumens
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CircuitEfficiencyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCircuitEfficiency
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LifeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLife
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PurchaseCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPurchaseCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property UtilisationFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUtilisationFactor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LightLossFactorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLightLossFactor
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property InstallationCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInstallationCost
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SupplierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplierID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnURL
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblLightingRow
            Get
                Return CType(Me.Rows(index),tblLightingRow)
            End Get
        End Property
        
        Public Event tblLightingRowChanging As tblLightingRowChangeEventHandler
        
        Public Event tblLightingRowChanged As tblLightingRowChangeEventHandler
        
        Public Event tblLightingRowDeleting As tblLightingRowChangeEventHandler
        
        Public Event tblLightingRowDeleted As tblLightingRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblLightingRow(ByVal row As tblLightingRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblLightingRow( _
                    ByVal Name As String,  _
                    ByVal Wattage As Double,  _
                    ByVal LampLumens As Double,  _
                    ByVal CircuitEfficiency As Double,  _
                    ByVal Life As Double,  _
                    ByVal PurchaseCost As Double,  _
                    ByVal UtilisationFactor As Double,  _
                    ByVal LightLossFactor As Double,  _
                    ByVal InstallationCost As Double,  _
                    ByVal parenttblSuppliersRowBytblSupplierstblLighting As tblSuppliersRow,  _
                    ByVal URL As String,  _
                    ByVal Description As String,  _
                    ByVal IsTemplate As Boolean,  _
                    ByVal IsLegacy As Boolean,  _
                    ByVal IsIncomplete As Boolean) As tblLightingRow
            Dim rowtblLightingRow As tblLightingRow = CType(Me.NewRow,tblLightingRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, Wattage, LampLumens, CircuitEfficiency, Life, PurchaseCost, UtilisationFactor, LightLossFactor, InstallationCost, Nothing, URL, Description, IsTemplate, IsLegacy, IsIncomplete}
            If (Not (parenttblSuppliersRowBytblSupplierstblLighting) Is Nothing) Then
                columnValuesArray(10) = parenttblSuppliersRowBytblSupplierstblLighting(0)
            End If
            rowtblLightingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblLightingRow)
            Return rowtblLightingRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As tblLightingRow
            Return CType(Me.Rows.Find(New Object() {ID}),tblLightingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblLightingDataTable = CType(MyBase.Clone,tblLightingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblLightingDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnWattage = MyBase.Columns("Wattage")
            Me.columnLampLumens = MyBase.Columns("LampLumens")
            Me.columnCircuitEfficiency = MyBase.Columns("CircuitEfficiency")
            Me.columnLife = MyBase.Columns("Life")
            Me.columnPurchaseCost = MyBase.Columns("PurchaseCost")
            Me.columnUtilisationFactor = MyBase.Columns("UtilisationFactor")
            Me.columnLightLossFactor = MyBase.Columns("LightLossFactor")
            Me.columnInstallationCost = MyBase.Columns("InstallationCost")
            Me.columnSupplierID = MyBase.Columns("SupplierID")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnIsTemplate = MyBase.Columns("IsTemplate")
            Me.columnIsLegacy = MyBase.Columns("IsLegacy")
            Me.columnIsIncomplete = MyBase.Columns("IsIncomplete")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnName = New Global.System.Data.DataColumn("Name", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnName)
            Me.columnWattage = New Global.System.Data.DataColumn("Wattage", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnWattage)
            Me.columnLampLumens = New Global.System.Data.DataColumn("LampLumens", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLampLumens)
            Me.columnCircuitEfficiency = New Global.System.Data.DataColumn("CircuitEfficiency", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCircuitEfficiency)
            Me.columnLife = New Global.System.Data.DataColumn("Life", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLife)
            Me.columnPurchaseCost = New Global.System.Data.DataColumn("PurchaseCost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPurchaseCost)
            Me.columnUtilisationFactor = New Global.System.Data.DataColumn("UtilisationFactor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUtilisationFactor)
            Me.columnLightLossFactor = New Global.System.Data.DataColumn("LightLossFactor", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLightLossFactor)
            Me.columnInstallationCost = New Global.System.Data.DataColumn("InstallationCost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnInstallationCost)
            Me.columnSupplierID = New Global.System.Data.DataColumn("SupplierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplierID)
            Me.columnURL = New Global.System.Data.DataColumn("URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURL)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnIsTemplate = New Global.System.Data.DataColumn("IsTemplate", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsTemplate)
            Me.columnIsLegacy = New Global.System.Data.DataColumn("IsLegacy", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsLegacy)
            Me.columnIsIncomplete = New Global.System.Data.DataColumn("IsIncomplete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsIncomplete)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnID.AutoIncrement = true
            Me.columnID.AutoIncrementSeed = -1
            Me.columnID.AutoIncrementStep = -1
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnName.MaxLength = 255
            Me.columnURL.MaxLength = 536870910
            Me.columnDescription.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblLightingRow() As tblLightingRow
            Return CType(Me.NewRow,tblLightingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblLightingRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblLightingRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblLightingRowChanged(Me, New tblLightingRowChangeEvent(CType(e.Row,tblLightingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblLightingRowChanging(Me, New tblLightingRowChangeEvent(CType(e.Row,tblLightingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblLightingRowDeleted(Me, New tblLightingRowChangeEvent(CType(e.Row,tblLightingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblLightingRowDeleting(Me, New tblLightingRowChangeEvent(CType(e.Row,tblLightingRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblLightingRow(ByVal row As tblLightingRow)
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
            attribute2.FixedValue = "tblLightingDataTable"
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
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblLightingRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblLighting As tblLightingDataTable
        
        Public Function GetSupplier() As tblSuppliersRow
            Try
                If Not SupplierID.Equals(Global.System.DBNull.Value) Then
                    Return CType(Me.tabletblLighting.DataSet,dsCarbonMixerdb).tblSuppliers.FindByID(SupplierID)
                End If
            Catch ex As Global.System.Exception
            End Try
            Return Nothing
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblLighting = CType(Me.Table,tblLightingDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletblLighting.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblLighting.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Wattage() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.WattageColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Wattage' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.WattageColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LampLumens() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.LampLumensColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LampLumens' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.LampLumensColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CircuitEfficiency() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.CircuitEfficiencyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CircuitEfficiency' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.CircuitEfficiencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Life() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblLighting.LifeColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Life' in table 'tblLighting' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblLighting.LifeColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
