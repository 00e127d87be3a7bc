Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblBonusCO2DataTable
        Inherits Global.System.Data.TypedTableBase(Of tblBonusCO2Row)
        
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
            attribute2.FixedValue = "tblBonusCO2DataTable"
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
    Partial Public Class tblEnergyBreakdownDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblEnergyBreakdownRow)
        
        Private columnCurrentSite As Global.System.Data.DataColumn
        
        Private columnSiteID As Global.System.Data.DataColumn
        
        Private columnBalanceCheck As Global.System.Data.DataColumn
        
        Private columnEnergyType As Global.System.Data.DataColumn
        
        Private columnID As Global.System.Data.DataColumn
        
        Private columnEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnMyEnergyObjectDesc As Global.System.Data.DataColumn
        
        Private columnDescription As Global.System.Data.DataColumn
        
        Private columnQuantity As Global.System.Data.DataColumn
        
        Private columnPriority As Global.System.Data.DataColumn
        
        Private columnLoad As Global.System.Data.DataColumn
        
        Private columnEnergyObjectType As Global.System.Data.DataColumn
        
        Private columnGroup As Global.System.Data.DataColumn
        
        Private columnJan_dmd As Global.System.Data.DataColumn
        
        Private columnFeb_dmd As Global.System.Data.DataColumn
        
        Private columnMar_dmd As Global.System.Data.DataColumn
        
        Private columnApr_dmd As Global.System.Data.DataColumn
        
        Private columnMay_dmd As Global.System.Data.DataColumn
        
        Private columnJun_dmd As Global.System.Data.DataColumn
        
        Private columnJul_dmd As Global.System.Data.DataColumn
        
        Private columnAug_dmd As Global.System.Data.DataColumn
        
        Private columnSep_dmd As Global.System.Data.DataColumn
        
        Private columnOct_dmd As Global.System.Data.DataColumn
        
        Private columnNov_dmd As Global.System.Data.DataColumn
        
        Private columnDec_dmd As Global.System.Data.DataColumn
        
        Private columnFloor_Area As Global.System.Data.DataColumn
        
        Private columnSiteEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnAnnual As Global.System.Data.DataColumn
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblEnergyBreakdown"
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
        Public ReadOnly Property CurrentSiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentSite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BalanceCheckColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBalanceCheck
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnergyTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property EnergyObjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property MyEnergyObjectDescColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMyEnergyObjectDesc
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property DescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDescription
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
        Public ReadOnly Property EnergyObjectTypeColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnEnergyObjectType
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property GroupColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnGroup
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Jan_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJan_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Feb_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFeb_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Mar_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMar_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Apr_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnApr_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property May_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnMay_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Jun_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJun_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Jul_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnJul_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Aug_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAug_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Sep_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSep_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Oct_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOct_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Nov_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnNov_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Dec_dmdColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnDec_dmd
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property Floor_AreaColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFloor_Area
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteEnergyObjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteEnergyObjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property AnnualColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnAnnual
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblEnergyBreakdownRow
            Get
                Return CType(Me.Rows(index),tblEnergyBreakdownRow)
            End Get
        End Property
        
        Public Event tblEnergyBreakdownRowChanging As tblEnergyBreakdownRowChangeEventHandler
        
        Public Event tblEnergyBreakdownRowChanged As tblEnergyBreakdownRowChangeEventHandler
        
        Public Event tblEnergyBreakdownRowDeleting As tblEnergyBreakdownRowChangeEventHandler
        
        Public Event tblEnergyBreakdownRowDeleted As tblEnergyBreakdownRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblEnergyBreakdownRow(ByVal row As tblEnergyBreakdownRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblEnergyBreakdownRow( _
                    ByVal CurrentSite As Boolean,  _
                    ByVal SiteID As Integer,  _
                    ByVal BalanceCheck As String,  _
                    ByVal EnergyType As String,  _
                    ByVal ID As Integer,  _
                    ByVal EnergyObjectName As String,  _
                    ByVal MyEnergyObjectDesc As String,  _
                    ByVal Description As String,  _
                    ByVal Quantity As Double,  _
                    ByVal Priority As Integer,  _
                    ByVal Load As Double,  _
                    ByVal EnergyObjectType As String,  _
                    ByVal Group As String,  _
                    ByVal Jan_dmd As Double,  _
                    ByVal Feb_dmd As Double,  _
                    ByVal Mar_dmd As Double,  _
                    ByVal Apr_dmd As Double,  _
                    ByVal May_dmd As Double,  _
                    ByVal Jun_dmd As Double,  _
                    ByVal Jul_dmd As Double,  _
                    ByVal Aug_dmd As Double,  _
                    ByVal Sep_dmd As Double,  _
                    ByVal Oct_dmd As Double,  _
                    ByVal Nov_dmd As Double,  _
                    ByVal Dec_dmd As Double,  _
                    ByVal Floor_Area As Double,  _
                    ByVal SiteEnergyObjectName As String,  _
                    ByVal Annual As Double) As tblEnergyBreakdownRow
            Dim rowtblEnergyBreakdownRow As tblEnergyBreakdownRow = CType(Me.NewRow,tblEnergyBreakdownRow)
            Dim columnValuesArray() As Object = New Object() {CurrentSite, SiteID, BalanceCheck, EnergyType, ID, EnergyObjectName, MyEnergyObjectDesc, Description, Quantity, Priority, Load, EnergyObjectType, Group, Jan_dmd, Feb_dmd, Mar_dmd, Apr_dmd, May_dmd, Jun_dmd, Jul_dmd, Aug_dmd, Sep_dmd, Oct_dmd, Nov_dmd, Dec_dmd, Floor_Area, SiteEnergyObjectName, Annual}
            rowtblEnergyBreakdownRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblEnergyBreakdownRow)
            Return rowtblEnergyBreakdownRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindByID(ByVal ID As Integer) As tblEnergyBreakdownRow
            Return CType(Me.Rows.Find(New Object()  _
                            {ID}),tblEnergyBreakdownRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblEnergyBreakdownDataTable = CType(MyBase.Clone,tblEnergyBreakdownDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblEnergyBreakdownDataTable()
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnCurrentSite = MyBase.Columns("CurrentSite")
            Me.columnSiteID = MyBase.Columns("SiteID")
            Me.columnBalanceCheck = MyBase.Columns("BalanceCheck")
            Me.columnEnergyType = MyBase.Columns("EnergyType")
            Me.columnID = MyBase.Columns("ID")
            Me.columnEnergyObjectName = MyBase.Columns("EnergyObjectName")
            Me.columnMyEnergyObjectDesc = MyBase.Columns("MyEnergyObjectDesc")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnQuantity = MyBase.Columns("Quantity")
            Me.columnPriority = MyBase.Columns("Priority")
            Me.columnLoad = MyBase.Columns("Load")
            Me.columnEnergyObjectType = MyBase.Columns("EnergyObjectType")
            Me.columnGroup = MyBase.Columns("Group")
            Me.columnJan_dmd = MyBase.Columns("Jan dmd")
            Me.columnFeb_dmd = MyBase.Columns("Feb dmd")
            Me.columnMar_dmd = MyBase.Columns("Mar dmd")
            Me.columnApr_dmd = MyBase.Columns("Apr dmd")
            Me.columnMay_dmd = MyBase.Columns("May dmd")
            Me.columnJun_dmd = MyBase.Columns("Jun dmd")
            Me.columnJul_dmd = MyBase.Columns("Jul dmd")
            Me.columnAug_dmd = MyBase.Columns("Aug dmd")
            Me.columnSep_dmd = MyBase.Columns("Sep dmd")
            Me.columnOct_dmd = MyBase.Columns("Oct dmd")
            Me.columnNov_dmd = MyBase.Columns("Nov dmd")
            Me.columnDec_dmd = MyBase.Columns("Dec dmd")
            Me.columnFloor_Area = MyBase.Columns("Floor Area")
            Me.columnSiteEnergyObjectName = MyBase.Columns("SiteEnergyObjectName")
            Me.columnAnnual = MyBase.Columns("Annual")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnCurrentSite = New Global.System.Data.DataColumn("CurrentSite", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentSite)
            Me.columnSiteID = New Global.System.Data.DataColumn("SiteID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteID)
            Me.columnBalanceCheck = New Global.System.Data.DataColumn("BalanceCheck", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBalanceCheck)
            Me.columnEnergyType = New Global.System.Data.DataColumn("EnergyType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyType)
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnEnergyObjectName = New Global.System.Data.DataColumn("EnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectName)
            Me.columnMyEnergyObjectDesc = New Global.System.Data.DataColumn("MyEnergyObjectDesc", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMyEnergyObjectDesc)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnQuantity = New Global.System.Data.DataColumn("Quantity", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnQuantity)
            Me.columnPriority = New Global.System.Data.DataColumn("Priority", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnPriority)
            Me.columnLoad = New Global.System.Data.DataColumn("Load", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnLoad)
            Me.columnEnergyObjectType = New Global.System.Data.DataColumn("EnergyObjectType", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEnergyObjectType)
            Me.columnGroup = New Global.System.Data.DataColumn("Group", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnGroup)
            Me.columnJan_dmd = New Global.System.Data.DataColumn("Jan dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJan_dmd)
            Me.columnFeb_dmd = New Global.System.Data.DataColumn("Feb dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFeb_dmd)
            Me.columnMar_dmd = New Global.System.Data.DataColumn("Mar dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMar_dmd)
            Me.columnApr_dmd = New Global.System.Data.DataColumn("Apr dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnApr_dmd)
            Me.columnMay_dmd = New Global.System.Data.DataColumn("May dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnMay_dmd)
            Me.columnJun_dmd = New Global.System.Data.DataColumn("Jun dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJun_dmd)
            Me.columnJul_dmd = New Global.System.Data.DataColumn("Jul dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnJul_dmd)
            Me.columnAug_dmd = New Global.System.Data.DataColumn("Aug dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAug_dmd)
            Me.columnSep_dmd = New Global.System.Data.DataColumn("Sep dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSep_dmd)
            Me.columnOct_dmd = New Global.System.Data.DataColumn("Oct dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOct_dmd)
            Me.columnNov_dmd = New Global.System.Data.DataColumn("Nov dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnNov_dmd)
            Me.columnDec_dmd = New Global.System.Data.DataColumn("Dec dmd", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDec_dmd)
            Me.columnFloor_Area = New Global.System.Data.DataColumn("Floor Area", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFloor_Area)
            Me.columnSiteEnergyObjectName = New Global.System.Data.DataColumn("SiteEnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteEnergyObjectName)
            Me.columnAnnual = New Global.System.Data.DataColumn("Annual", GetType(Double), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnAnnual)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, true))
            Me.columnBalanceCheck.MaxLength = 2
            Me.columnEnergyType.MaxLength = 255
            Me.columnID.AllowDBNull = false
            Me.columnID.Unique = true
            Me.columnEnergyObjectName.MaxLength = 255
            Me.columnMyEnergyObjectDesc.MaxLength = 255
            Me.columnDescription.MaxLength = 255
            Me.columnEnergyObjectType.MaxLength = 255
            Me.columnGroup.MaxLength = 255
            Me.columnSiteEnergyObjectName.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblEnergyBreakdownRow() As tblEnergyBreakdownRow
            Return CType(Me.NewRow,tblEnergyBreakdownRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblEnergyBreakdownRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblEnergyBreakdownRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblEnergyBreakdownRowChangedEvent) Is Nothing) Then
                RaiseEvent tblEnergyBreakdownRowChanged(Me, New tblEnergyBreakdownRowChangeEvent(CType(e.Row,tblEnergyBreakdownRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblEnergyBreakdownRowChangingEvent) Is Nothing) Then
                RaiseEvent tblEnergyBreakdownRowChanging(Me, New tblEnergyBreakdownRowChangeEvent(CType(e.Row,tblEnergyBreakdownRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblEnergyBreakdownRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblEnergyBreakdownRowDeleted(Me, New tblEnergyBreakdownRowChangeEvent(CType(e.Row,tblEnergyBreakdownRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblEnergyBreakdownRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblEnergyBreakdownRowDeleting(Me, New tblEnergyBreakdownRowChangeEvent(CType(e.Row,tblEnergyBreakdownRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblEnergyBreakdownRow(ByVal row As tblEnergyBreakdownRow)
            Me.Rows.Remove(row)
        End Sub
        
    End Class
    
End Class
