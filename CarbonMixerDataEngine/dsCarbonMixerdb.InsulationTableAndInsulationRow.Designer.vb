Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblInsulationDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblInsulationRow)
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblInsulationRow
            Get
                Return CType(Me.Rows(index),tblInsulationRow)
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblInsulationRow(ByVal row As tblInsulationRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblInsulationRow(ByVal Name As String, ByVal U1 As Double, ByVal U2 As Double, ByVal T1 As Double, ByVal T2 As Double, ByVal U1Cost As Double, ByVal U2Cost As Double, ByVal InstallationCost As Double, ByVal parenttblSuppliersRowBytblSupplierstblInsulation As tblSuppliersRow, ByVal URL As String, ByVal Description As String, ByVal IsTemplate As Boolean, ByVal IsLegacy As Boolean, ByVal IsIncomplete As Boolean) As tblInsulationRow
            Dim rowtblInsulationRow As tblInsulationRow = CType(Me.NewRow,tblInsulationRow)
            Dim columnValuesArray() As Object = New Object() {Nothing, Name, U1, U2, T1, T2, U1Cost, U2Cost, InstallationCost, Nothing, URL, Description, IsTemplate, IsLegacy, IsIncomplete}
            If (Not (parenttblSuppliersRowBytblSupplierstblInsulation) Is Nothing) Then
                columnValuesArray(9) = parenttblSuppliersRowBytblSupplierstblInsulation(0)
            End If
            rowtblInsulationRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblInsulationRow)
            Return rowtblInsulationRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As tblInsulationRow
            Return CType(Me.Rows.Find(New Object() {ID}),tblInsulationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblInsulationDataTable = CType(MyBase.Clone,tblInsulationDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblInsulationDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnName = MyBase.Columns("Name")
            Me.columnU1 = MyBase.Columns("U1")
            Me.columnU2 = MyBase.Columns("U2")
            Me.columnT1 = MyBase.Columns("T1")
            Me.columnT2 = MyBase.Columns("T2")
            Me.columnU1Cost = MyBase.Columns("U1Cost")
            Me.columnU2Cost = MyBase.Columns("U2Cost")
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
            Me.columnU1 = New Global.System.Data.DataColumn("U1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU1)
            Me.columnU2 = New Global.System.Data.DataColumn("U2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU2)
            Me.columnT1 = New Global.System.Data.DataColumn("T1", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT1)
            Me.columnT2 = New Global.System.Data.DataColumn("T2", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnT2)
            Me.columnU1Cost = New Global.System.Data.DataColumn("U1Cost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU1Cost)
            Me.columnU2Cost = New Global.System.Data.DataColumn("U2Cost", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnU2Cost)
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
        Public Function NewtblInsulationRow() As tblInsulationRow
            Return CType(Me.NewRow,tblInsulationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblInsulationRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblInsulationRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblInsulationRowChangedEvent) Is Nothing) Then
                RaiseEvent tblInsulationRowChanged(Me, New tblInsulationRowChangeEvent(CType(e.Row,tblInsulationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblInsulationRowChangingEvent) Is Nothing) Then
                RaiseEvent tblInsulationRowChanging(Me, New tblInsulationRowChangeEvent(CType(e.Row,tblInsulationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblInsulationRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblInsulationRowDeleted(Me, New tblInsulationRowChangeEvent(CType(e.Row,tblInsulationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblInsulationRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblInsulationRowDeleting(Me, New tblInsulationRowChangeEvent(CType(e.Row,tblInsulationRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblInsulationRow(ByVal row As tblInsulationRow)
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
            attribute2.FixedValue = "tblInsulationDataTable"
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
    Partial Public Class tblInsulationRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblInsulation As tblInsulationDataTable
        
        Public Function GetSupplier() As tblSuppliersRow
            Try
                If SupplierID <> 0 Then
                    If Not SupplierID.Equals(Global.System.DBNull.Value) Then
                        Return CType(Me.tabletblInsulation.DataSet,dsCarbonMixerdb).tblSuppliers.FindByID(SupplierID)
                    End If
                End If
            Catch ex As Global.System.Exception
            End Try
            Return Nothing
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblInsulation = CType(Me.Table,tblInsulationDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletblInsulation.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblInsulation.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Name() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.NameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Name' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.NameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property U1() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.U1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U1' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.U1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property U2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.U2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U2' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.U2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property T1() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.T1Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'T1' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.T1Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property T2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.T2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'T2' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.T2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property U1Cost() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.U1CostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U1Cost' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.U1CostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property U2Cost() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.U2CostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'U2Cost' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.U2CostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InstallationCost() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.InstallationCostColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InstallationCost' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.InstallationCostColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SupplierID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.SupplierIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SupplierID' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.SupplierIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property URL() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.URLColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'URL' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.URLColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsTemplate() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.IsTemplateColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsTemplate' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.IsTemplateColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsLegacy() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.IsLegacyColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsLegacy' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.IsLegacyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsIncomplete() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblInsulation.IsIncompleteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsIncomplete' in table 'tblInsulation' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblInsulation.IsIncompleteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblSuppliersRow() As tblSuppliersRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblSupplierstblInsulation")),tblSuppliersRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblSupplierstblInsulation"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNameNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.NameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNameNull()
            Me(Me.tabletblInsulation.NameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsU1Null() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.U1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetU1Null()
            Me(Me.tabletblInsulation.U1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsU2Null() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.U2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetU2Null()
            Me(Me.tabletblInsulation.U2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsT1Null() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.T1Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetT1Null()
            Me(Me.tabletblInsulation.T1Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsT2Null() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.T2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetT2Null()
            Me(Me.tabletblInsulation.T2Column) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsU1CostNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.U1CostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetU1CostNull()
            Me(Me.tabletblInsulation.U1CostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsU2CostNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.U2CostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetU2CostNull()
            Me(Me.tabletblInsulation.U2CostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInstallationCostNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.InstallationCostColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInstallationCostNull()
            Me(Me.tabletblInsulation.InstallationCostColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSupplierIDNull() As Boolean
            Return Me.IsNull(Me.tabletblInsulation.SupplierIDColumn)
        End Function
        
    End Class
    
End Class
