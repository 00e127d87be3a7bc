Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    Partial Public Class tblCarbonMixerProjectRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblCarbonMixerProject As tblCarbonMixerProjectDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetClientNameNull()
            Me(Me.tabletblCarbonMixerProject.ClientNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserNameNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.UserNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserNameNull()
            Me(Me.tabletblCarbonMixerProject.UserNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserCompanyNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.UserCompanyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserCompanyNull()
            Me(Me.tabletblCarbonMixerProject.UserCompanyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserEmailNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.UserEmailColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserEmailNull()
            Me(Me.tabletblCarbonMixerProject.UserEmailColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsUserPhoneNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.UserPhoneColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetUserPhoneNull()
            Me(Me.tabletblCarbonMixerProject.UserPhoneColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDefaultFuelTableNull() As Boolean
            Return Me.IsNull(Me.tabletblCarbonMixerProject.DefaultFuelTableColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDefaultFuelTableNull()
            Me(Me.tabletblCarbonMixerProject.DefaultFuelTableColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblDefaultEnergyObjectsRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblDefaultEnergyObjects As tblDefaultEnergyObjectsDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblDefaultEnergyObjects = CType(Me.Table,tblDefaultEnergyObjectsDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectType() As String
            Get
                Return CType(Me(Me.tabletblDefaultEnergyObjects.EnergyObjectTypeColumn),String)
            End Get
            Set
                Me(Me.tabletblDefaultEnergyObjects.EnergyObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblDefaultEnergyObjects.EnergyObjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectName' in table 'tblDefaultEnergyObjects' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblDefaultEnergyObjects.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblDefaultEnergyObjects")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblDefaultEnergyObjects"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnergyObjectNameNull() As Boolean
            Return Me.IsNull(Me.tabletblDefaultEnergyObjects.EnergyObjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnergyObjectNameNull()
            Me(Me.tabletblDefaultEnergyObjects.EnergyObjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblEnergyObjectTypesRows() As tblEnergyObjectTypesRow()
            If (Me.Table.ChildRelations("tblDefaultEnergyObjectstblEnergyObjectTypes") Is Nothing) Then
                Return New tblEnergyObjectTypesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblDefaultEnergyObjectstblEnergyObjectTypes")),tblEnergyObjectTypesRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblEnergyBreakdownRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblEnergyBreakdown As tblEnergyBreakdownDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblEnergyBreakdown = CType(Me.Table,tblEnergyBreakdownDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CurrentSite() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.CurrentSiteColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CurrentSite' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.CurrentSiteColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.SiteIDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteID' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.SiteIDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property BalanceCheck() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.BalanceCheckColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'BalanceCheck' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.BalanceCheckColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.EnergyTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyType' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.EnergyTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Return CType(Me(Me.tabletblEnergyBreakdown.IDColumn),Integer)
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.EnergyObjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectName' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MyEnergyObjectDesc() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.MyEnergyObjectDescColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MyEnergyObjectDesc' in table 'tblEnergyBreakdown' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.MyEnergyObjectDescColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Description() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.DescriptionColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Description' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.DescriptionColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Quantity() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.QuantityColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Quantity' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.QuantityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Priority() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.PriorityColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Priority' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.PriorityColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Load() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.LoadColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Load' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.LoadColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectType() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.EnergyObjectTypeColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectType' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.EnergyObjectTypeColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Group() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.GroupColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Group' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.GroupColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Jan_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Jan_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Jan dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Jan_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Feb_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Feb_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Feb dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Feb_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mar_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Mar_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mar dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Mar_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Apr_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Apr_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Apr dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Apr_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property May_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.May_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'May dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.May_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Jun_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Jun_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Jun dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Jun_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Jul_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Jul_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Jul dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Jul_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Aug_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Aug_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aug dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Aug_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sep_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Sep_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sep dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Sep_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Oct_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Oct_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Oct dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Oct_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nov_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Nov_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nov dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Nov_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dec_dmd() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Dec_dmdColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dec dmd' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Dec_dmdColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Floor_Area() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.Floor_AreaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Floor Area' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.Floor_AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SiteEnergyObjectName() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.SiteEnergyObjectNameColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SiteEnergyObjectName' in table 'tblEnergyBreakdown' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.SiteEnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Annual() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblEnergyBreakdown.AnnualColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Annual' in table 'tblEnergyBreakdown' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblEnergyBreakdown.AnnualColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCurrentSiteNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.CurrentSiteColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCurrentSiteNull()
            Me(Me.tabletblEnergyBreakdown.CurrentSiteColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSiteIDNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.SiteIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSiteIDNull()
            Me(Me.tabletblEnergyBreakdown.SiteIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsBalanceCheckNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.BalanceCheckColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetBalanceCheckNull()
            Me(Me.tabletblEnergyBreakdown.BalanceCheckColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnergyTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.EnergyTypeColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnergyTypeNull()
            Me(Me.tabletblEnergyBreakdown.EnergyTypeColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEnergyObjectNameNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.EnergyObjectNameColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEnergyObjectNameNull()
            Me(Me.tabletblEnergyBreakdown.EnergyObjectNameColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMyEnergyObjectDescNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.MyEnergyObjectDescColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMyEnergyObjectDescNull()
            Me(Me.tabletblEnergyBreakdown.MyEnergyObjectDescColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabletblEnergyBreakdown.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsQuantityNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.QuantityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetQuantityNull()
            Me(Me.tabletblEnergyBreakdown.QuantityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsPriorityNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.PriorityColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetPriorityNull()
            Me(Me.tabletblEnergyBreakdown.PriorityColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLoadNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.LoadColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLoadNull()
            Me(Me.tabletblEnergyBreakdown.LoadColumn) = Global.System.Convert.DBNull
        End Sub
        
    End Class
    
End Class
