Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblFuelTablesDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblFuelTablesRow)
        
        ''' <summary>
        ''' Populate the table with the fuel tables specified in tblFuel if the table is empty. 
        ''' </summary>
        Public Sub PopulateIfEmpty()
            If Not Me.Rows.Count = 0 Then Exit Sub

            Dim ds = DirectCast(Me.DataSet, dsCarbonMixerdb)
            ds.tblFuel.AcceptChanges()
            Dim dh As New DatasetHandler(ds)
            For Each fuelTable In ds.tblFuel.Select(Function(row) row.FuelTable).Distinct
                ' Add rows with dummy description. 
                dh.addRowToFuelTablesTable(fuelTable, "", -1, "")
            Next
        End Sub

        ''' <summary>
        ''' Remove the row (when existing) with the given key. 
        ''' </summary>
        Public Sub RemoveRowWithKey(ByVal fuelTable As String)
            Dim row = FindByFuelTable(fuelTable)
            If Not row Is Nothing Then
                RemovetblFuelTablesRow(row)
            End If
        End Sub
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblFuelTables"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        Public ReadOnly Property FuelTableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuelTable
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property SupplierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplierID
            End Get
        End Property
        
        Public ReadOnly Property URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnURL
            End Get
        End Property
        
        Public ReadOnly Property IsIncompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsIncomplete
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblFuelTablesRow
            Get
                Return CType(Me.Rows(index),tblFuelTablesRow)
            End Get
        End Property
        
        Public Overloads Sub AddtblFuelTablesRow(ByVal row As tblFuelTablesRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblFuelTablesRow(ByVal FuelTable As String, ByVal Description As String, ByVal parenttblSuppliersRowBytblSupplierstblFuelTables As tblSuppliersRow, ByVal URL As String, ByVal IsIncomplete As Boolean) As tblFuelTablesRow
            Dim rowtblFuelTablesRow As tblFuelTablesRow = CType(Me.NewRow,tblFuelTablesRow)
            Dim columnValuesArray() As Object = New Object() {FuelTable, Description, Nothing, URL, IsIncomplete}
            If (Not (parenttblSuppliersRowBytblSupplierstblFuelTables) Is Nothing) Then
                columnValuesArray(2) = parenttblSuppliersRowBytblSupplierstblFuelTables(0)
            End If
            rowtblFuelTablesRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblFuelTablesRow)
            Return rowtblFuelTablesRow
        End Function
        
        Public Function FindByFuelTable(ByVal FuelTable As String) As tblFuelTablesRow
            Return CType(Me.Rows.Find(New Object() {FuelTable}),tblFuelTablesRow)
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblFuelTablesDataTable = CType(MyBase.Clone,tblFuelTablesDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblFuelTablesDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnFuelTable = MyBase.Columns("FuelTable")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnSupplierID = MyBase.Columns("SupplierID")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnIsIncomplete = MyBase.Columns("IsIncomplete")
        End Sub
        
        Private Sub InitClass()
            Me.columnFuelTable = New Global.System.Data.DataColumn("FuelTable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFuelTable)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnSupplierID = New Global.System.Data.DataColumn("SupplierID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplierID)
            Me.columnURL = New Global.System.Data.DataColumn("URL", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnURL)
            Me.columnIsIncomplete = New Global.System.Data.DataColumn("IsIncomplete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsIncomplete)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnFuelTable}, true))
            Me.columnFuelTable.AllowDBNull = false
            Me.columnFuelTable.Unique = true
            Me.columnFuelTable.MaxLength = 255
            Me.columnDescription.MaxLength = 255
            Me.columnURL.MaxLength = 536870910
        End Sub
        
        Public Function NewtblFuelTablesRow() As tblFuelTablesRow
            Return CType(Me.NewRow,tblFuelTablesRow)
        End Function
        
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblFuelTablesRow(builder)
        End Function
        
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblFuelTablesRow)
        End Function
        
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblFuelTablesRowChangedEvent) Is Nothing) Then
                RaiseEvent tblFuelTablesRowChanged(Me, New tblFuelTablesRowChangeEvent(CType(e.Row,tblFuelTablesRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblFuelTablesRowChangingEvent) Is Nothing) Then
                RaiseEvent tblFuelTablesRowChanging(Me, New tblFuelTablesRowChangeEvent(CType(e.Row,tblFuelTablesRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblFuelTablesRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblFuelTablesRowDeleted(Me, New tblFuelTablesRowChangeEvent(CType(e.Row,tblFuelTablesRow), e.Action))
            End If
        End Sub
        
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblFuelTablesRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblFuelTablesRowDeleting(Me, New tblFuelTablesRowChangeEvent(CType(e.Row,tblFuelTablesRow), e.Action))
            End If
        End Sub
        
        Public Sub RemovetblFuelTablesRow(ByVal row As tblFuelTablesRow)
            Me.Rows.Remove(row)
        End Sub
        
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
            attribute2.FixedValue = "tblFuelTablesDataTable"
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
    Partial Public Class tblGlazingDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblGlazingRow)
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnName As Global.System.Data.DataColumn
        
        Private columnUValue As Global.System.Data.DataColumn
        
        Private columnCost As Global.System.Data.DataColumn
        
        Private columnInstallationCost As Global.System.Data.DataColumn
        
        Private columnSupplierID As Global.System.Data.DataColumn
        
        Private columnURL As Global.System.Data.DataColumn
        
        Private columnSapEquivalent As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnIsTemplate As Global.System.Data.DataColumn
        
        Private columnIsLegacy As Global.System.Data.DataColumn
        
        Private columnIsIncomplete As Global.System.Data.DataColumn
        
        Public Event tblGlazingRowChanging As tblGlazingRowChangeEventHandler
        
        Public Event tblGlazingRowChanged As tblGlazingRowChangeEventHandler
        
        Public Event tblGlazingRowDeleting As tblGlazingRowChangeEventHandler
        
        Public Event tblGlazingRowDeleted As tblGlazingRowChangeEventHandler

        Private Shared glazingLUP As New Dictionary(Of String, SAP2005.SapGlazingType)

        Public Function GetGlazingByName(glazingName As String) As tblGlazingRow
            Dim g = Me.Where(Function(row) row.RowState <> Global.System.Data.DataRowState.Deleted AndAlso row.Name = glazingName)
            If Not (g Is Nothing) AndAlso g.Count = 1 Then
                Return g(0)
            Else
                Throw New Exception("No such type of glazing in the database: " + glazingName)
            End If
        End Function

        Public Function GetGlazingWithUValueNearestTo(uval As Double) As tblGlazingRow
            Dim minRow As tblGlazingRow = Nothing
            For Each row As tblGlazingRow In Me.Rows
                If minRow Is Nothing Then
                    minRow = row
                ElseIf Math.Abs(uval - row.UValue) < Math.Abs(uval - minRow.UValue) Then
                    minRow = row
                End If

            Next
            Return minRow
        End Function
        
        Public Sub New()
            MyBase.New
            Me.TableName = "tblGlazing"
            Me.BeginInit
            Me.InitClass
            Me.EndInit
        End Sub
        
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
        
        Protected Sub New(ByVal info As Global.System.Runtime.Serialization.SerializationInfo, ByVal context As Global.System.Runtime.Serialization.StreamingContext)
            MyBase.New(info, context)
            Me.InitVars
        End Sub
        
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        Public ReadOnly Property NameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnName
            End Get
        End Property
        
        Public ReadOnly Property UValueColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnUValue
            End Get
        End Property
        
        Public ReadOnly Property CostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCost
            End Get
        End Property
        
        Public ReadOnly Property InstallationCostColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnInstallationCost
            End Get
        End Property
        
        Public ReadOnly Property SupplierIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSupplierID
            End Get
        End Property
        
        Public ReadOnly Property URLColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnURL
            End Get
        End Property
        
        Public ReadOnly Property SapEquivalentColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSapEquivalent
            End Get
        End Property
        
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
        Public ReadOnly Property IsTemplateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsTemplate
            End Get
        End Property
        
        Public ReadOnly Property IsLegacyColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsLegacy
            End Get
        End Property
        
        Public ReadOnly Property IsIncompleteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIsIncomplete
            End Get
        End Property
        
        <Global.System.ComponentModel.Browsable(false)>  _
        Public ReadOnly Property Count() As Integer
            Get
                Return Me.Rows.Count
            End Get
        End Property
        
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblGlazingRow
            Get
                Return CType(Me.Rows(index),tblGlazingRow)
            End Get
        End Property
        
        Public Overloads Sub AddtblGlazingRow(ByVal row As tblGlazingRow)
            Me.Rows.Add(row)
        End Sub
        
        Public Overloads Function AddtblGlazingRow(ByVal Name As String, ByVal UValue As Double, ByVal Cost As Double, ByVal InstallationCost As Double, ByVal parenttblSuppliersRowBytblSupplierstblGlazing As tblSuppliersRow, ByVal URL As String, ByVal SapEquivalent As String, ByVal Description As String, ByVal IsTemplate As Boolean, ByVal IsLegacy As Boolean, ByVal IsIncomplete As Boolean) As tblGlazingRow
            Dim rowtblGlazingRow As tblGlazingRow = CType(Me.NewRow,tblGlazingRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, UValue, Cost, InstallationCost, Nothing, URL, SapEquivalent, Description, IsTemplate, IsLegacy, IsIncomplete}
            If (Not (parenttblSuppliersRowBytblSupplierstblGlazing) Is Nothing) Then
                columnValuesArray(5) = parenttblSuppliersRowBytblSupplierstblGlazing(0)
            End If
            rowtblGlazingRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblGlazingRow)
            Return rowtblGlazingRow
        End Function
        
        Public Function FindByID(ByVal ID As Integer) As tblGlazingRow
            Return CType(Me.Rows.Find(New Object() {ID}),tblGlazingRow)
        End Function
        
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblGlazingDataTable = CType(MyBase.Clone,tblGlazingDataTable)
            cln.InitVars
            Return cln
        End Function
        
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblGlazingDataTable()
        End Function
        
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnUValue = MyBase.Columns("UValue")
            Me.columnCost = MyBase.Columns("Cost")
            Me.columnInstallationCost = MyBase.Columns("InstallationCost")
            Me.columnSupplierID = MyBase.Columns("SupplierID")
            Me.columnURL = MyBase.Columns("URL")
            Me.columnSapEquivalent = MyBase.Columns("SapEquivalent")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnIsTemplate = MyBase.Columns("IsTemplate")
            Me.columnIsLegacy = MyBase.Columns("IsLegacy")
            Me.columnIsIncomplete = MyBase.Columns("IsIncomplete")
        End Sub
        
    End Class
    
End Class
