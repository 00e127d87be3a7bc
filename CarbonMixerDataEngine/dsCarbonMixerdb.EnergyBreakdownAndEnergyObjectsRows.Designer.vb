Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet

    Partial Public Class tblEnergyBreakdownRow
        Inherits Global.System.Data.DataRow

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEnergyObjectTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.EnergyObjectTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEnergyObjectTypeNull()
            Me(Me.tabletblEnergyBreakdown.EnergyObjectTypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsGroupNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.GroupColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetGroupNull()
            Me(Me.tabletblEnergyBreakdown.GroupColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJan_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Jan_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJan_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Jan_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFeb_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Feb_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFeb_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Feb_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMar_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Mar_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMar_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Mar_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsApr_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Apr_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetApr_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Apr_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsMay_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.May_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetMay_dmdNull()
            Me(Me.tabletblEnergyBreakdown.May_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJun_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Jun_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJun_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Jun_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsJul_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Jul_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetJul_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Jul_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAug_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Aug_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAug_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Aug_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSep_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Sep_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSep_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Sep_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsOct_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Oct_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetOct_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Oct_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsNov_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Nov_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetNov_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Nov_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsDec_dmdNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Dec_dmdColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetDec_dmdNull()
            Me(Me.tabletblEnergyBreakdown.Dec_dmdColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFloor_AreaNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.Floor_AreaColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFloor_AreaNull()
            Me(Me.tabletblEnergyBreakdown.Floor_AreaColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSiteEnergyObjectNameNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.SiteEnergyObjectNameColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSiteEnergyObjectNameNull()
            Me(Me.tabletblEnergyBreakdown.SiteEnergyObjectNameColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAnnualNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyBreakdown.AnnualColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAnnualNull()
            Me(Me.tabletblEnergyBreakdown.AnnualColumn) = Global.System.Convert.DBNull
        End Sub
    End Class

    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Partial Public Class tblEnergyObjectsRow
        Inherits Global.System.Data.DataRow

        Private tabletblEnergyObjects As tblEnergyObjectsDataTable

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblEnergyObjects = CType(Me.Table, tblEnergyObjectsDataTable)
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblEnergyObjects.EnergyObjectNameColumn), String)
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblEnergyObjects.EnergyObjectNameColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EnergyObjectType() As String
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.EnergyObjectTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectType' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblEnergyObjects.EnergyObjectTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EnergyObjectDescription() As String
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.EnergyObjectDescriptionColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EnergyObjectDescription' in table 'tblEnergyObjects' is DBNu" & _
                            "ll.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblEnergyObjects.EnergyObjectDescriptionColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CapitalCost() As Double
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.CapitalCostColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CapitalCost' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblEnergyObjects.CapitalCostColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property InstallationCost() As Double
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.InstallationCostColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InstallationCost' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblEnergyObjects.InstallationCostColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property AnnualCost() As Double
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.AnnualCostColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnualCost' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblEnergyObjects.AnnualCostColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property CapitalCO2() As Double
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.CapitalCO2Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CapitalCO2' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblEnergyObjects.CapitalCO2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property ServiceCO2() As Double
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.ServiceCO2Column), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ServiceCO2' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblEnergyObjects.ServiceCO2Column) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SupplierID() As Integer
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.SupplierIDColumn), Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SupplierID' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Integer)
                Me(Me.tabletblEnergyObjects.SupplierIDColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Url() As String
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.UrlColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Url' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblEnergyObjects.UrlColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property SourceOfData() As String
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.SourceOfDataColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SourceOfData' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblEnergyObjects.SourceOfDataColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property UnitOfMeasure() As String
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.UnitOfMeasureColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UnitOfMeasure' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblEnergyObjects.UnitOfMeasureColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Fuel() As String
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.FuelColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Fuel' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblEnergyObjects.FuelColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Efficiency() As Double
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.EfficiencyColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Efficiency' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblEnergyObjects.EfficiencyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property Power() As Double
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.PowerColumn), Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Power' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Double)
                Me(Me.tabletblEnergyObjects.PowerColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property EditorType() As String
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.EditorTypeColumn), String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EditorType' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As String)
                Me(Me.tabletblEnergyObjects.EditorTypeColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IsTemplate() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.IsTemplateColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsTemplate' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabletblEnergyObjects.IsTemplateColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IsLegacy() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.IsLegacyColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsLegacy' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabletblEnergyObjects.IsLegacyColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property IsIncomplete() As Boolean
            Get
                Try
                    Return CType(Me(Me.tabletblEnergyObjects.IsIncompleteColumn), Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsIncomplete' in table 'tblEnergyObjects' is DBNull.", e)
                End Try
            End Get
            Set(ByVal value As Boolean)
                Me(Me.tabletblEnergyObjects.IsIncompleteColumn) = value
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tblBonusCO2Row() As tblBonusCO2Row
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblBonusCO2tblEnergyObjects")), tblBonusCO2Row)
            End Get
            Set(ByVal value As tblBonusCO2Row)
                Me.SetParentRow(value, Me.Table.ParentRelations("tblBonusCO2tblEnergyObjects"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tblEnergyObjectTypesRow() As tblEnergyObjectTypesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectTypestblEnergyObjects")), tblEnergyObjectTypesRow)
            End Get
            Set(ByVal value As tblEnergyObjectTypesRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectTypestblEnergyObjects"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tblFuelTypesRow() As tblFuelTypesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblFuelTypestblEnergyObjects")), tblFuelTypesRow)
            End Get
            Set(ByVal value As tblFuelTypesRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("tblFuelTypestblEnergyObjects"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Property tblCmBuildingRow() As tblCmBuildingRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblSapBuildingtblEnergyObjects")), tblCmBuildingRow)
            End Get
            Set(ByVal value As tblCmBuildingRow)
                Me.SetParentRow(value, Me.Table.ParentRelations("tblSapBuildingtblEnergyObjects"))
            End Set
        End Property

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEnergyObjectTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.EnergyObjectTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEnergyObjectTypeNull()
            Me(Me.tabletblEnergyObjects.EnergyObjectTypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEnergyObjectDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.EnergyObjectDescriptionColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEnergyObjectDescriptionNull()
            Me(Me.tabletblEnergyObjects.EnergyObjectDescriptionColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCapitalCostNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.CapitalCostColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCapitalCostNull()
            Me(Me.tabletblEnergyObjects.CapitalCostColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsInstallationCostNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.InstallationCostColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetInstallationCostNull()
            Me(Me.tabletblEnergyObjects.InstallationCostColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsAnnualCostNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.AnnualCostColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetAnnualCostNull()
            Me(Me.tabletblEnergyObjects.AnnualCostColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsCapitalCO2Null() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.CapitalCO2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetCapitalCO2Null()
            Me(Me.tabletblEnergyObjects.CapitalCO2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsServiceCO2Null() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.ServiceCO2Column)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetServiceCO2Null()
            Me(Me.tabletblEnergyObjects.ServiceCO2Column) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSupplierIDNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.SupplierIDColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSupplierIDNull()
            Me(Me.tabletblEnergyObjects.SupplierIDColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUrlNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.UrlColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUrlNull()
            Me(Me.tabletblEnergyObjects.UrlColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsSourceOfDataNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.SourceOfDataColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetSourceOfDataNull()
            Me(Me.tabletblEnergyObjects.SourceOfDataColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsUnitOfMeasureNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.UnitOfMeasureColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetUnitOfMeasureNull()
            Me(Me.tabletblEnergyObjects.UnitOfMeasureColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsFuelNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.FuelColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetFuelNull()
            Me(Me.tabletblEnergyObjects.FuelColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEfficiencyNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.EfficiencyColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEfficiencyNull()
            Me(Me.tabletblEnergyObjects.EfficiencyColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsPowerNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.PowerColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetPowerNull()
            Me(Me.tabletblEnergyObjects.PowerColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsEditorTypeNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.EditorTypeColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetEditorTypeNull()
            Me(Me.tabletblEnergyObjects.EditorTypeColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIsTemplateNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.IsTemplateColumn)
        End Function

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Sub SetIsTemplateNull()
            Me(Me.tabletblEnergyObjects.IsTemplateColumn) = Global.System.Convert.DBNull
        End Sub

        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()> _
        Public Function IsIsLegacyNull() As Boolean
            Return Me.IsNull(Me.tabletblEnergyObjects.IsLegacyColumn)
        End Function

    End Class

End Class
