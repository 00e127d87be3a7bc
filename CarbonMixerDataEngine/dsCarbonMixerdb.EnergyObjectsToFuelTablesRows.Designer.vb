Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblEnergyObjectsRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsLegacyNull()
            Me(Me.tabletblEnergyObjects.IsLegacyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIsIncompleteNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.IsIncompleteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIsIncompleteNull()
            Me(Me.tabletblEnergyObjects.IsIncompleteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblDefaultEnergyObjectsRows() As tblDefaultEnergyObjectsRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblDefaultEnergyObjects") Is Nothing) Then
                Return New tblDefaultEnergyObjectsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblDefaultEnergyObjects")),tblDefaultEnergyObjectsRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblEnergyProfilesRows() As tblEnergyProfilesRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblEnergyProfiles") Is Nothing) Then
                Return New tblEnergyProfilesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblEnergyProfiles")),tblEnergyProfilesRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblObjectInfoBuildingRows() As tblObjectInfoBuildingRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoBuilding") Is Nothing) Then
                Return New tblObjectInfoBuildingRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoBuilding")),tblObjectInfoBuildingRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblObjectInfoDemandDrivenRows() As tblObjectInfoDemandDrivenRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoDemandDriven") Is Nothing) Then
                Return New tblObjectInfoDemandDrivenRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoDemandDriven")),tblObjectInfoDemandDrivenRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblObjectInfoPVRows() As tblObjectInfoPVRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoPV") Is Nothing) Then
                Return New tblObjectInfoPVRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoPV")),tblObjectInfoPVRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblObjectInfoSHWRows() As tblObjectInfoSHWRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoSHW") Is Nothing) Then
                Return New tblObjectInfoSHWRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoSHW")),tblObjectInfoSHWRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblObjectInfoWindRows() As tblObjectInfoWindRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoWind") Is Nothing) Then
                Return New tblObjectInfoWindRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblObjectInfoWind")),tblObjectInfoWindRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblSAPBuildingRows() As tblSAPBuildingRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblSAPBuilding") Is Nothing) Then
                Return New tblSAPBuildingRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblSAPBuilding")),tblSAPBuildingRow())
            End If
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblSiteEnergyObjectsRows() As tblSiteEnergyObjectsRow()
            If (Me.Table.ChildRelations("tblEnergyObjectstblSiteEnergyObjects") Is Nothing) Then
                Return New tblSiteEnergyObjectsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectstblSiteEnergyObjects")),tblSiteEnergyObjectsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblEnergyObjectTypesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblEnergyObjectTypes As tblEnergyObjectTypesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblEnergyObjectTypes = CType(Me.Table,tblEnergyObjectTypesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectType() As String
            Get
                Return CType(Me(Me.tabletblEnergyObjectTypes.EnergyObjectTypeColumn),String)
            End Get
            Set
                Me(Me.tabletblEnergyObjectTypes.EnergyObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectTypeName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyObjectTypes.EnergyObjectTypeNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectTypeName' in table 'tblEnergyObjectTypes' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyObjectTypes.EnergyObjectTypeNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectTypeDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyObjectTypes.EnergyObjectTypeDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectTypeDesc' in table 'tblEnergyObjectTypes' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyObjectTypes.EnergyObjectTypeDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblDefaultEnergyObjectsRow() As tblDefaultEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblDefaultEnergyObjectstblEnergyObjectTypes")),tblDefaultEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblDefaultEnergyObjectstblEnergyObjectTypes"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnergyObjectTypeNameNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjectTypes.EnergyObjectTypeNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnergyObjectTypeNameNull()
            Me(Me.tabletblEnergyObjectTypes.EnergyObjectTypeNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnergyObjectTypeDescNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjectTypes.EnergyObjectTypeDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnergyObjectTypeDescNull()
            Me(Me.tabletblEnergyObjectTypes.EnergyObjectTypeDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblEnergyObjectsRows() As tblEnergyObjectsRow()
            If (Me.Table.ChildRelations("tblEnergyObjectTypestblEnergyObjects") Is Nothing) Then
                Return New tblEnergyObjectsRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyObjectTypestblEnergyObjects")),tblEnergyObjectsRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblEnergyProfilesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblEnergyProfiles As tblEnergyProfilesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblEnergyProfiles = CType(Me.Table,tblEnergyProfilesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectID() As Integer
            Get
                Return CType(Me(Me.tabletblEnergyProfiles.EnergyObjectIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblEnergyProfiles.EnergyObjectIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyProfiles.EnergyObjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectName' in table 'tblEnergyProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyProfiles.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ProfileID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyProfiles.ProfileIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ProfileID' in table 'tblEnergyProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyProfiles.ProfileIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblEnergyProfiles")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblEnergyProfiles"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblProfilesRow() As tblProfilesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblProfilestblEnergyProfiles")),tblProfilesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblProfilestblEnergyProfiles"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnergyObjectNameNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyProfiles.EnergyObjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnergyObjectNameNull()
            Me(Me.tabletblEnergyProfiles.EnergyObjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsProfileIDNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyProfiles.ProfileIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetProfileIDNull()
            Me(Me.tabletblEnergyProfiles.ProfileIDColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblEnergyTypesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblEnergyTypes As tblEnergyTypesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblEnergyTypes = CType(Me.Table,tblEnergyTypesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypeID() As Integer
            Get
                Return CType(Me(Me.tabletblEnergyTypes.TypeIDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblEnergyTypes.TypeIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyTypes.EnergyTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyType' in table 'tblEnergyTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyTypes.EnergyTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property [Group]() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyTypes.GroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Group' in table 'tblEnergyTypes' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyTypes.GroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnergyTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyTypes.EnergyTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnergyTypeNull()
            Me(Me.tabletblEnergyTypes.EnergyTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsGroupNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyTypes.GroupColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetGroupNull()
            Me(Me.tabletblEnergyTypes.GroupColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblProfilesRows() As tblProfilesRow()
            If (Me.Table.ChildRelations("tblEnergyTypestblProfiles") Is Nothing) Then
                Return New tblProfilesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblEnergyTypestblProfiles")),tblProfilesRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblFuelRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblFuel As tblFuelDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblFuel = CType(Me.Table,tblFuelDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletblFuel.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblFuel.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FuelTable() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblFuel.FuelTableColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FuelTable' in table 'tblFuel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuel.FuelTableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fuel() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblFuel.FuelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fuel' in table 'tblFuel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuel.FuelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kgCO2_kWh() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblFuel.kgCO2_kWhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kgCO2_kWh' in table 'tblFuel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuel.kgCO2_kWhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cost_kWh() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblFuel.Cost_kWhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cost_kWh' in table 'tblFuel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuel.Cost_kWhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property kWh_Unit() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblFuel.kWh_UnitColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'kWh_Unit' in table 'tblFuel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuel.kWh_UnitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property unit() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblFuel.unitColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'unit' in table 'tblFuel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuel.unitColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Fossil() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblFuel.FossilColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fossil' in table 'tblFuel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuel.FossilColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Cost_kgCO2() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblFuel.Cost_kgCO2Column),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Cost_kgCO2' in table 'tblFuel' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuel.Cost_kgCO2Column) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblFuelTablesRow() As tblFuelTablesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblFuelTablestblFuel")),tblFuelTablesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblFuelTablestblFuel"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblFuelTypesRow() As tblFuelTypesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblFuelTypestblFuel")),tblFuelTypesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblFuelTypestblFuel"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFuelTableNull() As Boolean
            Return Me.IsNull(Me.tabletblFuel.FuelTableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFuelTableNull()
            Me(Me.tabletblFuel.FuelTableColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFuelNull() As Boolean
            Return Me.IsNull(Me.tabletblFuel.FuelColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFuelNull()
            Me(Me.tabletblFuel.FuelColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskgCO2_kWhNull() As Boolean
            Return Me.IsNull(Me.tabletblFuel.kgCO2_kWhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkgCO2_kWhNull()
            Me(Me.tabletblFuel.kgCO2_kWhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCost_kWhNull() As Boolean
            Return Me.IsNull(Me.tabletblFuel.Cost_kWhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCost_kWhNull()
            Me(Me.tabletblFuel.Cost_kWhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IskWh_UnitNull() As Boolean
            Return Me.IsNull(Me.tabletblFuel.kWh_UnitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetkWh_UnitNull()
            Me(Me.tabletblFuel.kWh_UnitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsunitNull() As Boolean
            Return Me.IsNull(Me.tabletblFuel.unitColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetunitNull()
            Me(Me.tabletblFuel.unitColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFossilNull() As Boolean
            Return Me.IsNull(Me.tabletblFuel.FossilColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFossilNull()
            Me(Me.tabletblFuel.FossilColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCost_kgCO2Null() As Boolean
            Return Me.IsNull(Me.tabletblFuel.Cost_kgCO2Column)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCost_kgCO2Null()
            Me(Me.tabletblFuel.Cost_kgCO2Column) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblFuelTablesRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblFuelTables As tblFuelTablesDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblFuelTables = CType(Me.Table,tblFuelTablesDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FuelTable() As String
            Get
                Return CType(Me(Me.tabletblFuelTables.FuelTableColumn),String)
            End Get
            Set
                Me(Me.tabletblFuelTables.FuelTableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblFuelTables.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblFuelTables' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuelTables.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SupplierID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblFuelTables.SupplierIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SupplierID' in table 'tblFuelTables' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblFuelTables.SupplierIDColumn) = value
            End Set
        End Property
        
    End Class
    
End Class
