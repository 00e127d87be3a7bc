Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblSAPBuildingDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSAPBuildingRow)
        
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
            attribute2.FixedValue = "tblSAPBuildingDataTable"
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
    Partial Public Class tblSiteDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSiteRow)
        
        Private columnSiteID As Global.System.Data.DataColumn
        
        Private columnSiteName As Global.System.Data.DataColumn
        
        Private columnOrder As Global.System.Data.DataColumn
        
        Private columnFuelTable As Global.System.Data.DataColumn
        
        Private columnBaseline As Global.System.Data.DataColumn
        
        Private columnBaselineName As Global.System.Data.DataColumn
        
        Private columnCurrentSite As Global.System.Data.DataColumn
        
        Private columnScenarioDescription As Global.System.Data.DataColumn
        
        Private columnIncentivesTable As Global.System.Data.DataColumn
        
        Private columnBuildDate As Global.System.Data.DataColumn
        
        Private columnCurrentSiteEnergyObjectName As Global.System.Data.DataColumn
        
        Private columnCreator As Global.System.Data.DataColumn
        
        '''<summary>
        '''Gets a collection of all scenarios contained in the table.
        '''</summary>
        Public Function GetScenarios() As ScenarioCollection
            Dim scenarios As New ScenarioCollection
            Dim results = From scen In Me
            For Each row In results
                scenarios.add(Scenario.fromDataRow(row))
            Next
            scenarios.sort()
            Return scenarios
        End Function
        Public Function GetScenario(ByVal siteID As Integer) As Scenario
            Dim f = New Func(Of tblSiteRow, Boolean)(Function(row) (row.SiteID = siteID))
            Dim results = From scen In Me _
                          Where f(scen)
            If results.Count = 0 Then
                Return Nothing
            End If
            Return (Scenario.fromDataRow(results(0)))
        End Function
        Public Function GetScenario(ByVal scenarioName As String) As Scenario
            Dim f = New Func(Of tblSiteRow, Boolean)(Function(row) (row.SiteName = scenarioName))
            Dim results = From scen In Me _
                          Where f(scen)
            Dim retVal As Scenario = Scenario.fromDataRow(results(0))
            Return retVal
        End Function
        '''<summary>
        ''' Delete an existing scenario from the table.
        '''</summary>
        '''<param name="siteID">ID of the scenario to delete.</param>
        Public Sub DeleteScenario(ByVal siteID As Integer)
            Dim row = Me.FindBySiteID(siteID)
            row.Delete()
        End Sub
        '''<summary>
        ''' Determine if a particular scenario name exists in the table.
        '''</summary>
        '''<param name="scenarioName">Scenario name to look for.</param>
        Public Function ScenarioExists(ByVal scenarioName As String) As Boolean
            Dim f = New Func(Of tblSiteRow, Boolean)(Function(row) (row.SiteName = scenarioName))
            Dim results = From scen In Me _
                          Where f(scen)
            Return results.Count > 0
        End Function
        Public Function MostCommonlyUsedFuelTable() As String
            Dim results = (From row In Me _
                           Group By FuelTable = row.FuelTable _
                               Into cnt = Count() _
                           Order By cnt Descending).Take(1)
            If results.Count > 0 Then
                Return results(0).FuelTable
            End If
            Return ""
        End Function
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub New()
            MyBase.New
            Me.TableName = "tblSite"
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
        Public ReadOnly Property SiteIDColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteID
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property SiteNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnSiteName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property OrderColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnOrder
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property FuelTableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnFuelTable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaselineColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaseline
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BaselineNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBaselineName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentSiteColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentSite
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property ScenarioDescriptionColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnScenarioDescription
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property IncentivesTableColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnIncentivesTable
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property BuildDateColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnBuildDate
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CurrentSiteEnergyObjectNameColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCurrentSiteEnergyObjectName
            End Get
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public ReadOnly Property CreatorColumn() As Global.System.Data.DataColumn
            Get
                Return Me.columnCreator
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
        Public Default ReadOnly Property Item(ByVal index As Integer) As tblSiteRow
            Get
                Return CType(Me.Rows(index),tblSiteRow)
            End Get
        End Property
        
        Public Event tblSiteRowChanging As tblSiteRowChangeEventHandler
        
        Public Event tblSiteRowChanged As tblSiteRowChangeEventHandler
        
        Public Event tblSiteRowDeleting As tblSiteRowChangeEventHandler
        
        Public Event tblSiteRowDeleted As tblSiteRowChangeEventHandler
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Sub AddtblSiteRow(ByVal row As tblSiteRow)
            Me.Rows.Add(row)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overloads Function AddtblSiteRow( _
                    ByVal SiteID As Integer,  _
                    ByVal SiteName As String,  _
                    ByVal Order As Integer,  _
                    ByVal parenttblFuelTablesRowBytblFuelTablestblSite As tblFuelTablesRow,  _
                    ByVal Baseline As Boolean,  _
                    ByVal BaselineName As String,  _
                    ByVal CurrentSite As String,  _
                    ByVal ScenarioDescription As String,  _
                    ByVal IncentivesTable As String,  _
                    ByVal BuildDate As Date,  _
                    ByVal CurrentSiteEnergyObjectName As String,  _
                    ByVal Creator As String) As tblSiteRow
            Dim rowtblSiteRow As tblSiteRow = CType(Me.NewRow,tblSiteRow)
            Dim columnValuesArray() As Object = New Object() {SiteID, SiteName, Order, Nothing, Baseline, BaselineName, CurrentSite, ScenarioDescription, IncentivesTable, BuildDate, CurrentSiteEnergyObjectName, Creator}
            If (Not (parenttblFuelTablesRowBytblFuelTablestblSite) Is Nothing) Then
                columnValuesArray(3) = parenttblFuelTablesRowBytblFuelTablestblSite(0)
            End If
            rowtblSiteRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSiteRow)
            Return rowtblSiteRow
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function FindBySiteID(ByVal SiteID As Integer) As tblSiteRow
            Return CType(Me.Rows.Find(New Object() {SiteID}),tblSiteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSiteDataTable = CType(MyBase.Clone,tblSiteDataTable)
            cln.InitVars
            Return cln
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSiteDataTable
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub InitVars()
            Me.columnSiteID = MyBase.Columns("SiteID")
            Me.columnSiteName = MyBase.Columns("SiteName")
            Me.columnOrder = MyBase.Columns("Order")
            Me.columnFuelTable = MyBase.Columns("FuelTable")
            Me.columnBaseline = MyBase.Columns("Baseline")
            Me.columnBaselineName = MyBase.Columns("BaselineName")
            Me.columnCurrentSite = MyBase.Columns("CurrentSite")
            Me.columnScenarioDescription = MyBase.Columns("ScenarioDescription")
            Me.columnIncentivesTable = MyBase.Columns("IncentivesTable")
            Me.columnBuildDate = MyBase.Columns("BuildDate")
            Me.columnCurrentSiteEnergyObjectName = MyBase.Columns("CurrentSiteEnergyObjectName")
            Me.columnCreator = MyBase.Columns("Creator")
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Private Sub InitClass()
            Me.columnSiteID = New Global.System.Data.DataColumn("SiteID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteID)
            Me.columnSiteName = New Global.System.Data.DataColumn("SiteName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSiteName)
            Me.columnOrder = New Global.System.Data.DataColumn("Order", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnOrder)
            Me.columnFuelTable = New Global.System.Data.DataColumn("FuelTable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnFuelTable)
            Me.columnBaseline = New Global.System.Data.DataColumn("Baseline", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaseline)
            Me.columnBaselineName = New Global.System.Data.DataColumn("BaselineName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBaselineName)
            Me.columnCurrentSite = New Global.System.Data.DataColumn("CurrentSite", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentSite)
            Me.columnScenarioDescription = New Global.System.Data.DataColumn("ScenarioDescription", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnScenarioDescription)
            Me.columnIncentivesTable = New Global.System.Data.DataColumn("IncentivesTable", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIncentivesTable)
            Me.columnBuildDate = New Global.System.Data.DataColumn("BuildDate", GetType(Date), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnBuildDate)
            Me.columnCurrentSiteEnergyObjectName = New Global.System.Data.DataColumn("CurrentSiteEnergyObjectName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCurrentSiteEnergyObjectName)
            Me.columnCreator = New Global.System.Data.DataColumn("Creator", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnCreator)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnSiteID}, true))
            Me.columnSiteID.AllowDBNull = false
            Me.columnSiteID.Unique = true
            Me.columnSiteName.MaxLength = 255
            Me.columnFuelTable.MaxLength = 255
            Me.columnBaselineName.MaxLength = 255
            Me.columnCurrentSite.MaxLength = 255
            Me.columnScenarioDescription.MaxLength = 536870910
            Me.columnIncentivesTable.MaxLength = 255
            Me.columnCurrentSiteEnergyObjectName.MaxLength = 255
            Me.columnCreator.MaxLength = 255
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function NewtblSiteRow() As tblSiteRow
            Return CType(Me.NewRow,tblSiteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSiteRow(builder)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSiteRow)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblSiteRowChangedEvent) Is Nothing) Then
                RaiseEvent tblSiteRowChanged(Me, New tblSiteRowChangeEvent(CType(e.Row,tblSiteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblSiteRowChangingEvent) Is Nothing) Then
                RaiseEvent tblSiteRowChanging(Me, New tblSiteRowChangeEvent(CType(e.Row,tblSiteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblSiteRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblSiteRowDeleted(Me, New tblSiteRowChangeEvent(CType(e.Row,tblSiteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblSiteRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblSiteRowDeleting(Me, New tblSiteRowChangeEvent(CType(e.Row,tblSiteRow), e.Action))
            End If
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub RemovetblSiteRow(ByVal row As tblSiteRow)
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
            attribute2.FixedValue = "tblSiteDataTable"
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
