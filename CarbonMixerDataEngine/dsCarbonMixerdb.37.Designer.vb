' The part of the generated code that falls between pieces 26 and 27: the rest of tblSuppliersDataTable,
' tblBonusCO2Row and the start of tblCarbonMixerProjectRow.
Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet

    Partial Public Class tblSuppliersDataTable
        Inherits Global.System.Data.TypedTableBase(Of tblSuppliersRow)

        Public Event tblSuppliersRowDeleted As tblSuppliersRowChangeEventHandler

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Sub AddtblSuppliersRow(ByVal row As tblSuppliersRow)
            Me.Rows.Add(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overloads Function AddtblSuppliersRow(ByVal ID As Integer, ByVal SupplierName As String, ByVal Description As String, ByVal Url As String, ByVal SpecSheet As String, ByVal EMail As String, ByVal IsIncomplete As Boolean) As tblSuppliersRow
            Dim rowtblSuppliersRow As tblSuppliersRow = CType(Me.NewRow, tblSuppliersRow)
            Dim columnValuesArray() As Object = New Object() {ID, SupplierName, Description, Url, SpecSheet, EMail, IsIncomplete}
            rowtblSuppliersRow.ItemArray = columnValuesArray
            Me.Rows.Add(rowtblSuppliersRow)
            Return rowtblSuppliersRow
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function FindByID(ByVal ID As Integer) As tblSuppliersRow
            Return CType(Me.Rows.Find(New Object() {ID}), tblSuppliersRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Overrides Function Clone() As Global.System.Data.DataTable
            Dim cln As tblSuppliersDataTable = CType(MyBase.Clone, tblSuppliersDataTable)
            cln.InitVars()
            Return cln
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function CreateInstance() As Global.System.Data.DataTable
            Return New tblSuppliersDataTable()
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub InitVars()
            Me.columnID = MyBase.Columns("ID")
            Me.columnSupplierName = MyBase.Columns("SupplierName")
            Me.columnDescription = MyBase.Columns("Description")
            Me.columnUrl = MyBase.Columns("Url")
            Me.columnSpecSheet = MyBase.Columns("SpecSheet")
            Me.columnEMail = MyBase.Columns("EMail")
            Me.columnIsIncomplete = MyBase.Columns("IsIncomplete")
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Private Sub InitClass()
            Me.columnID = New Global.System.Data.DataColumn("ID", GetType(Integer), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnID)
            Me.columnSupplierName = New Global.System.Data.DataColumn("SupplierName", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSupplierName)
            Me.columnDescription = New Global.System.Data.DataColumn("Description", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnDescription)
            Me.columnUrl = New Global.System.Data.DataColumn("Url", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnUrl)
            Me.columnSpecSheet = New Global.System.Data.DataColumn("SpecSheet", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnSpecSheet)
            Me.columnEMail = New Global.System.Data.DataColumn("EMail", GetType(String), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnEMail)
            Me.columnIsIncomplete = New Global.System.Data.DataColumn("IsIncomplete", GetType(Boolean), Nothing, Global.System.Data.MappingType.Element)
            MyBase.Columns.Add(Me.columnIsIncomplete)
            Me.Constraints.Add(New Global.System.Data.UniqueConstraint("Constraint1", New Global.System.Data.DataColumn() {Me.columnID}, True))
            Me.columnID.AllowDBNull = False
            Me.columnID.Unique = True
            Me.columnSupplierName.MaxLength = 255
            Me.columnDescription.MaxLength = 255
            Me.columnUrl.MaxLength = 255
            Me.columnSpecSheet.MaxLength = 255
            Me.columnEMail.MaxLength = 255
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function NewtblSuppliersRow() As tblSuppliersRow
            Return CType(Me.NewRow, tblSuppliersRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function NewRowFromBuilder(ByVal builder As Global.System.Data.DataRowBuilder) As Global.System.Data.DataRow
            Return New tblSuppliersRow(builder)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Function GetRowType() As Global.System.Type
            Return GetType(tblSuppliersRow)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanged(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanged(e)
            If (Not (Me.tblSuppliersRowChangedEvent) Is Nothing) Then
                RaiseEvent tblSuppliersRowChanged(Me, New tblSuppliersRowChangeEvent(CType(e.Row, tblSuppliersRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowChanging(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowChanging(e)
            If (Not (Me.tblSuppliersRowChangingEvent) Is Nothing) Then
                RaiseEvent tblSuppliersRowChanging(Me, New tblSuppliersRowChangeEvent(CType(e.Row, tblSuppliersRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleted(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleted(e)
            If (Not (Me.tblSuppliersRowDeletedEvent) Is Nothing) Then
                RaiseEvent tblSuppliersRowDeleted(Me, New tblSuppliersRowChangeEvent(CType(e.Row, tblSuppliersRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Protected Overrides Sub OnRowDeleting(ByVal e As Global.System.Data.DataRowChangeEventArgs)
            MyBase.OnRowDeleting(e)
            If (Not (Me.tblSuppliersRowDeletingEvent) Is Nothing) Then
                RaiseEvent tblSuppliersRowDeleting(Me, New tblSuppliersRowChangeEvent(CType(e.Row, tblSuppliersRow), e.Action))
            End If
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub RemovetblSuppliersRow(ByVal row As tblSuppliersRow)
            Me.Rows.Remove(row)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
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
            attribute2.FixedValue = "tblSuppliersDataTable"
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
                        schema = CType(schemas.Current, Global.System.Xml.Schema.XmlSchema)
                        s2.SetLength(0)
                        schema.Write(s2)
                        If (s1.Length = s2.Length) Then
                            s1.Position = 0
                            s2.Position = 0

                            Do While ((s1.Position <> s1.Length) _
                                        AndAlso (s1.ReadByte = s2.ReadByte))


                            Loop
                            If (s1.Position = s1.Length) Then
                                Return type
                            End If
                        End If

                    Loop
                Finally
                    If (Not (s1) Is Nothing) Then
                        s1.Close()
                    End If
                    If (Not (s2) Is Nothing) Then
                        s2.Close()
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
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblBonusCO2Row
        Inherits Global.System.Data.DataRow

        Private tabletblBonusCO2 As tblBonusCO2DataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblBonusCO2 = CType(Me.Table, tblBonusCO2DataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EnergyObjectType() As String
            Get
                Return CType(Me(Me.tabletblBonusCO2.EnergyObjectTypeColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblBonusCO2.EnergyObjectTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Fuel() As String
            Get
                Try
                    Return CType(Me(Me.tabletblBonusCO2.FuelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fuel' in table 'tblBonusCO2' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblBonusCO2.FuelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tblFuelTypesRow() As tblFuelTypesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblFuelTypestblBonusCO2")), tblFuelTypesRow)
            End Get
            Set(ByVal value As tblFuelTypesRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("tblFuelTypestblBonusCO2"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFuelNull() As Boolean
            Return Me.IsNull(Me.tabletblBonusCO2.FuelColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFuelNull()
            Me(Me.tabletblBonusCO2.FuelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function GettblEnergyObjectsRows() As tblEnergyObjectsRow()
            If (Me.Table.ChildRelations("tblBonusCO2tblEnergyObjects") Is Nothing) Then
                Return New tblEnergyObjectsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblBonusCO2tblEnergyObjects")), tblEnergyObjectsRow())
            End If
        End Function
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class tblCarbonMixerProjectRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblCarbonMixerProject = CType(Me.Table, tblCarbonMixerProjectDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ProjectName() As String
            Get
                Return CType(Me(Me.tabletblCarbonMixerProject.ProjectNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.ProjectNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserDatabase() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.UserDatabaseColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserDatabase' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.UserDatabaseColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Database() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.DatabaseColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Database' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.DatabaseColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AutoRefreshCarbonMixerDatabase() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.AutoRefreshCarbonMixerDatabaseColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AutoRefreshCarbonMixerDatabase' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabletblCarbonMixerProject.AutoRefreshCarbonMixerDatabaseColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AutoRefreshUserDatabase() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.AutoRefreshUserDatabaseColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AutoRefreshUserDatabase' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabletblCarbonMixerProject.AutoRefreshUserDatabaseColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Location() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.LocationColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.LocationColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserReference() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.UserReferenceColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserReference' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.UserReferenceColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Assessor() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.AssessorColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Assessor' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.AssessorColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AutoSize() As Short
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.AutoSizeColumn), Short)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AutoSize' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Short)
                Me(Me.tabletblCarbonMixerProject.AutoSizeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CurrentSiteID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.CurrentSiteIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentSiteID' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletblCarbonMixerProject.CurrentSiteIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ClientName() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.ClientNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ClientName' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.ClientNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserName() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.UserNameColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserName' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.UserNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserCompany() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.UserCompanyColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserCompany' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.UserCompanyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserEmail() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.UserEmailColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserEmail' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.UserEmailColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UserPhone() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.UserPhoneColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UserPhone' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.UserPhoneColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property DefaultFuelTable() As String
            Get
                Try
                    Return CType(Me(Me.tabletblCarbonMixerProject.DefaultFuelTableColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'DefaultFuelTable' in table 'tblCarbonMixerProject' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblCarbonMixerProject.DefaultFuelTableColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUserDatabaseNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.UserDatabaseColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUserDatabaseNull()
            Me(Me.tabletblCarbonMixerProject.UserDatabaseColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDatabaseNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.DatabaseColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDatabaseNull()
            Me(Me.tabletblCarbonMixerProject.DatabaseColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAutoRefreshCarbonMixerDatabaseNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.AutoRefreshCarbonMixerDatabaseColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAutoRefreshCarbonMixerDatabaseNull()
            Me(Me.tabletblCarbonMixerProject.AutoRefreshCarbonMixerDatabaseColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAutoRefreshUserDatabaseNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.AutoRefreshUserDatabaseColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAutoRefreshUserDatabaseNull()
            Me(Me.tabletblCarbonMixerProject.AutoRefreshUserDatabaseColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.LocationColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetLocationNull()
            Me(Me.tabletblCarbonMixerProject.LocationColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUserReferenceNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.UserReferenceColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUserReferenceNull()
            Me(Me.tabletblCarbonMixerProject.UserReferenceColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAssessorNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.AssessorColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAssessorNull()
            Me(Me.tabletblCarbonMixerProject.AssessorColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAutoSizeNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.AutoSizeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAutoSizeNull()
            Me(Me.tabletblCarbonMixerProject.AutoSizeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCurrentSiteIDNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.CurrentSiteIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCurrentSiteIDNull()
            Me(Me.tabletblCarbonMixerProject.CurrentSiteIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsClientNameNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.ClientNameColumn)
        End Function
    End Class
End Class
