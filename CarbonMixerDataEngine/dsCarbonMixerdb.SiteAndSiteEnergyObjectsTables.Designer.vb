Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblSiteDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSiteRow)
        
    End Class
    
    <Global.System.Serializable(),  _
     Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0"),  _
     Global.System.Xml.Serialization.XmlSchemaProviderAttribute("GetTypedTableSchema")>  _
    Public Class tblSiteEnergyObjectsDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSiteEnergyObjectsRow)
        
        Private columnSiteEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnSiteEnergyObjectID As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnEnergyObjectType As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnPriority As Global.System.Data.DataColumn
        
        Private columnLoad As Global.System.Data.DataColumn
        
        Private columnSiteID As Global.System.Data.DataColumn
        
        Private columnxPos As Global.System.Data.DataColumn
        
        Private columnyPos As Global.System.Data.DataColumn
        
        Private columnzPos As Global.System.Data.DataColumn
        
        Public Function GetEnergySystemsOnSite(ByVal siteID As Integer) As EnergySystemCollection
            Return Me.GetEnergySystems(siteID)
        End Function
        
        Public Function GetAllEnergySystemsInProject() As EnergySystemCollection
            Return Me.GetEnergySystems()
        End Function
        
        Private Function GetEnergySystems(Optional ByVal siteID As Integer = -1) As EnergySystemCollection
            Dim enSystems As New EnergySystemCollection
            Dim rows As Global.System.Data.EnumerableRowCollection(Of dsCarbonMixerdb.tblSiteEnergyObjectsRow)
            If Not siteID = -1 Then
                rows = From enSys In Me Where enSys.SiteID = siteID Order By enSys.Priority
            Else
                rows = Me.Select(Function(enSys) enSys)
            End If
            For Each row As dsCarbonMixerdb.tblSiteEnergyObjectsRow In rows
                enSystems.add(EnergySystem.fromDataRow(row))
            Next
            Return enSystems
        End Function
        
        Public Function GetEnergySystem(ByVal siteEnergyObjectName As String) As EnergySystem
            Dim rows = From enSys In Me Where enSys.SiteEnergyObjectName.Equals(siteEnergyObjectName)
            If rows.Count() = 1 Then
                Return EnergySystem.fromDataRow(rows(0))
            End If
            Return Nothing
        End Function
        
        Public Sub DeleteEnergySystem(ByRef enSys As EnergySystem)
            Dim enSysRow = FindBySiteEnergyObjectName(enSys.SiteEnergyObjectName)
            If Not enSysRow Is Nothing Then
                enSysRow.Delete()
            End If
        End Sub
        
        Public Function EnergyObjectIsInUse(ByVal energyObjectName As String) As Boolean
            Dim useCount = (From nm In Me.Select(Function(seo) seo.EnergyObjectName) Where (nm.Equals(energyObjectName))).Count()
            Return useCount > 0
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblSiteEnergyObjects"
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
        Public ReadOnly Property SiteEnergyObjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteEnergyObjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteEnergyObjectIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteEnergyObjectID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
            End Get
        End Property
        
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
        Public ReadOnly Property QuantityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnQuantity
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property PriorityColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnPriority
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property LoadColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnLoad
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property xPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnxPos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property yPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnyPos
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property zPosColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnzPos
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblSiteEnergyObjectsRow
            Get
                Return CType(Me.Rows(index),tblSiteEnergyObjectsRow)
            End Get
        End Property
        
        Public Event tblSiteEnergyObjectsRowChanging As tblSiteEnergyObjectsRowChangeEventHandler
        
        Public Event tblSiteEnergyObjectsRowChanged As tblSiteEnergyObjectsRowChangeEventHandler
        
        Public Event tblSiteEnergyObjectsRowDeleting As tblSiteEnergyObjectsRowChangeEventHandler
        
        Public Event tblSiteEnergyObjectsRowDeleted As tblSiteEnergyObjectsRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblSiteEnergyObjectsRow(ByVal row As tblSiteEnergyObjectsRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblSiteEnergyObjectsRow(ByVal SiteEnergyObjectName As String, ByVal SiteEnergyObjectID As Integer, ByVal Description As String, ByVal parenttblEnergyObjectsRowBytblEnergyObjectstblSiteEnergyObjects As tblEnergyObjectsRow, ByVal EnergyObjectType As String, ByVal Quantity As Double, ByVal Priority As Integer, ByVal Load As Double, ByVal parenttblSiteRowBytblSitetblSiteEnergyObjects As tblSiteRow, ByVal xPos As Double, ByVal yPos As Double, ByVal zPos As Double) As tblSiteEnergyObjectsRow
            Dim rowtblSiteEnergyObjectsRow As tblSiteEnergyObjectsRow = CType(Me.NewRow,tblSiteEnergyObjectsRow)
            Dim columnValuesArray() As Object = New Object() {SiteEnergyObjectName, SiteEnergyObjectID, Description, Nothing, EnergyObjectType, Quantity, Priority, Load, Nothing, xPos, yPos, zPos}
            If (Not (parenttblEnergyObjectsRowBytblEnergyObjectstblSiteEnergyObjects) Is Nothing) Then
                columnValuesArray(3) = parenttblEnergyObjectsRowBytblEnergyObjectstblSiteEnergyObjects(0)
            End If
            If (Not (parenttblSiteRowBytblSitetblSiteEnergyObjects) Is Nothing) Then
                columnValuesArray(8) = parenttblSiteRowBytblSitetblSiteEnergyObjects(0)
            End If
            rowtblSiteEnergyObjectsRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSiteEnergyObjectsRow)
            Return rowtblSiteEnergyObjectsRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySiteEnergyObjectName(ByVal SiteEnergyObjectName As String) As tblSiteEnergyObjectsRow
            Return CType(Me.Rows.Find(New Object() {SiteEnergyObjectName}),tblSiteEnergyObjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSiteEnergyObjectsDataTable = CType(MyBase.Clone,tblSiteEnergyObjectsDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSiteEnergyObjectsDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSiteEnergyObjectName = MyBase.Columns("SiteEnergyObjectName")
            Me.columnSiteEnergyObjectID = MyBase.Columns("SiteEnergyObjectID")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnEnergyObjectType = MyBase.Columns("EnergyObjectType")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnLoad = MyBase.Columns("Load")
            Me.columnSiteID = MyBase.Columns("SiteID")
            Me.columnxPos = MyBase.Columns("xPos")
            Me.columnyPos = MyBase.Columns("yPos")
            Me.columnzPos = MyBase.Columns("zPos")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSiteEnergyObjectName = New Global.System.Data.DataColumn("SiteEnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteEnergyObjectName)
            Me.columnSiteEnergyObjectID = New Global.System.Data.DataColumn("SiteEnergyObjectID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteEnergyObjectID)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnEnergyObjectType = New Global.System.Data.DataColumn("EnergyObjectType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectType)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnLoad = New Global.System.Data.DataColumn("Load", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoad)
            Me.columnSiteID = New Global.System.Data.DataColumn("SiteID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteID)
            Me.columnxPos = New Global.System.Data.DataColumn("xPos", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnxPos)
            Me.columnyPos = New Global.System.Data.DataColumn("yPos", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnyPos)
            Me.columnzPos = New Global.System.Data.DataColumn("zPos", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnzPos)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSiteEnergyObjectName}, true))
            Me.columnSiteEnergyObjectName.AllowDBNull = false
            Me.columnSiteEnergyObjectName.Unique = true
            Me.columnSiteEnergyObjectName.MaxLength = 255
            Me.columnDescription.MaxLength = 255
            Me.columnEnergyObjectName.MaxLength = 255
            Me.columnEnergyObjectType.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblSiteEnergyObjectsRow() As tblSiteEnergyObjectsRow
            Return CType(Me.NewRow,tblSiteEnergyObjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSiteEnergyObjectsRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSiteEnergyObjectsRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            RaiseEvent tblSiteEnergyObjectsRowChanged(Me, New tblSiteEnergyObjectsRowChangeEvent(CType(e.Row,tblSiteEnergyObjectsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            RaiseEvent tblSiteEnergyObjectsRowChanging(Me, New tblSiteEnergyObjectsRowChangeEvent(CType(e.Row,tblSiteEnergyObjectsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            RaiseEvent tblSiteEnergyObjectsRowDeleted(Me, New tblSiteEnergyObjectsRowChangeEvent(CType(e.Row,tblSiteEnergyObjectsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            RaiseEvent tblSiteEnergyObjectsRowDeleting(Me, New tblSiteEnergyObjectsRowChangeEvent(CType(e.Row,tblSiteEnergyObjectsRow), e.Action))
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblSiteEnergyObjectsRow(ByVal row As tblSiteEnergyObjectsRow)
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
            attribute2.FixedValue = "tblSiteEnergyObjectsDataTable"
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
    
End Class
