Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    Partial Public Class tblProfilesRow
        Inherits Global.System.Data.DataRow
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Feb() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.FebColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Feb' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.FebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Mar() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.MarColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Mar' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.MarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Apr() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.AprColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Apr' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.AprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property May() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.MayColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'May' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.MayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Jun() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.JunColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Jun' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.JunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Jul() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.JulColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Jul' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.JulColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Aug() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.AugColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Aug' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.AugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Sep() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.SepColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Sep' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.SepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Oct() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.OctColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Oct' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.OctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Nov() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.NovColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Nov' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.NovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Dec() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblProfiles.DecColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Dec' in table 'tblProfiles' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblProfiles.DecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyTypesRow() As tblEnergyTypesRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyTypestblProfiles")),tblEnergyTypesRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyTypestblProfiles"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypeIDNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.TypeIDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypeIDNull()
            Me(Me.tabletblProfiles.TypeIDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDescriptionNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.DescriptionColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDescriptionNull()
            Me(Me.tabletblProfiles.DescriptionColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJanNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.JanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJanNull()
            Me(Me.tabletblProfiles.JanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsFebNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.FebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetFebNull()
            Me(Me.tabletblProfiles.FebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMarNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.MarColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMarNull()
            Me(Me.tabletblProfiles.MarColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAprNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.AprColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAprNull()
            Me(Me.tabletblProfiles.AprColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsMayNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.MayColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetMayNull()
            Me(Me.tabletblProfiles.MayColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJunNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.JunColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJunNull()
            Me(Me.tabletblProfiles.JunColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsJulNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.JulColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetJulNull()
            Me(Me.tabletblProfiles.JulColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAugNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.AugColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAugNull()
            Me(Me.tabletblProfiles.AugColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsSepNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.SepColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetSepNull()
            Me(Me.tabletblProfiles.SepColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOctNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.OctColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOctNull()
            Me(Me.tabletblProfiles.OctColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsNovNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.NovColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetNovNull()
            Me(Me.tabletblProfiles.NovColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsDecNull() As Boolean
            Return Me.IsNull(Me.tabletblProfiles.DecColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetDecNull()
            Me(Me.tabletblProfiles.DecColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function GettblEnergyProfilesRows() As tblEnergyProfilesRow()
            If (Me.Table.ChildRelations("tblProfilestblEnergyProfiles") Is Nothing) Then
                Return New tblEnergyProfilesRow(-1) {}
            Else
                Return CType(MyBase.GetChildRows(Me.Table.ChildRelations("tblProfilestblEnergyProfiles")),tblEnergyProfilesRow())
            End If
        End Function
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblSAPBuildingRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblSAPBuilding As tblSAPBuildingDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblSAPBuilding = CType(Me.Table,tblSAPBuildingDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblSAPBuilding.EnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblSAPBuilding.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ID() As Integer
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.IDColumn),Integer)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ID' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.IDColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TFA() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.TFAColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TFA' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.TFAColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeatingDemandKwh() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.HeatingDemandKwhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeatingDemandKwh' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.HeatingDemandKwhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CoolingDemandKwh() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.CoolingDemandKwhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CoolingDemandKwh' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.CoolingDemandKwhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HotWaterDemandKwh() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.HotWaterDemandKwhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HotWaterDemandKwh' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.HotWaterDemandKwhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property PumpsAndFansDemandKwh() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.PumpsAndFansDemandKwhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'PumpsAndFansDemandKwh' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.PumpsAndFansDemandKwhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property LightingDemandKwh() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.LightingDemandKwhColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'LightingDemandKwh' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.LightingDemandKwhColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsIncludeAppliances() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.IsIncludeAppliancesColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsIncludeAppliances' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.IsIncludeAppliancesColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeatLossParameter() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.HeatLossParameterColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeatLossParameter' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.HeatLossParameterColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TER() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.TERColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TER' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.TERColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property IsGasAvailable() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.IsGasAvailableColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'IsGasAvailable' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.IsGasAvailableColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property MainSpaceHeatingFuel() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.MainSpaceHeatingFuelColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'MainSpaceHeatingFuel' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.MainSpaceHeatingFuelColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property InternalGainsW() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.InternalGainsWColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'InternalGainsW' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.InternalGainsWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SolarGainsW() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.SolarGainsWColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SolarGainsW' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.SolarGainsWColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property UtilisationFactor() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.UtilisationFactorColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'UtilisationFactor' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.UtilisationFactorColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VentilationWK() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.VentilationWKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VentilationWK' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.VentilationWKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property FabricLossWK() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.FabricLossWKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'FabricLossWK' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.FabricLossWKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThermalBridgesWK() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.ThermalBridgesWKColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThermalBridgesWK' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.ThermalBridgesWKColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property SapYear() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblSAPBuilding.SapYearColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'SapYear' in table 'tblSAPBuilding' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblSAPBuilding.SapYearColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblSAPBuilding")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblSAPBuilding"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsIDNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.IDColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetIDNull()
            Me(Me.tabletblSAPBuilding.IDColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTFANull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.TFAColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTFANull()
            Me(Me.tabletblSAPBuilding.TFAColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeatingDemandKwhNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.HeatingDemandKwhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeatingDemandKwhNull()
            Me(Me.tabletblSAPBuilding.HeatingDemandKwhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCoolingDemandKwhNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.CoolingDemandKwhColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCoolingDemandKwhNull()
            Me(Me.tabletblSAPBuilding.CoolingDemandKwhColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHotWaterDemandKwhNull() As Boolean
            Return Me.IsNull(Me.tabletblSAPBuilding.HotWaterDemandKwhColumn)
        End Function
        
    End Class
    
End Class
