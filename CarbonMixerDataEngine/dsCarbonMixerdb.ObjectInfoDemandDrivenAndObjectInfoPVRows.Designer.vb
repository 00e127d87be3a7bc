Option Strict Off
Option Explicit On

Partial Public Class dsCarbonMixerdb
    Inherits Global.System.Data.DataSet
    
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Public Class tblObjectInfoDemandDrivenRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblObjectInfoDemandDriven As tblObjectInfoDemandDrivenDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblObjectInfoDemandDriven = CType(Me.Table,tblObjectInfoDemandDrivenDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblObjectInfoDemandDriven.EnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblObjectInfoDemandDriven.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ThermalOutput() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoDemandDriven.ThermalOutputColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ThermalOutput' in table 'tblObjectInfoDemandDriven' is DBNu"& _ 
                            "ll.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoDemandDriven.ThermalOutputColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property ElectricalOutput() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoDemandDriven.ElectricalOutputColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'ElectricalOutput' in table 'tblObjectInfoDemandDriven' is D"& _ 
                            "BNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoDemandDriven.ElectricalOutputColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EfficiencyThermalBased() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoDemandDriven.EfficiencyThermalBasedColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'EfficiencyThermalBased' in table 'tblObjectInfoDemandDrive"& _ 
                            "n' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoDemandDriven.EfficiencyThermalBasedColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CHP() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoDemandDriven.CHPColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CHP' in table 'tblObjectInfoDemandDriven' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoDemandDriven.CHPColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property HeatPerCooling() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoDemandDriven.HeatPerCoolingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'HeatPerCooling' in table 'tblObjectInfoDemandDriven' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoDemandDriven.HeatPerCoolingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property TypicalFullDuty() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoDemandDriven.TypicalFullDutyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'TypicalFullDuty' in table 'tblObjectInfoDemandDriven' is DBN"& _ 
                            "ull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoDemandDriven.TypicalFullDutyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoDemandDriven")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoDemandDriven"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsThermalOutputNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoDemandDriven.ThermalOutputColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetThermalOutputNull()
            Me(Me.tabletblObjectInfoDemandDriven.ThermalOutputColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsElectricalOutputNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoDemandDriven.ElectricalOutputColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetElectricalOutputNull()
            Me(Me.tabletblObjectInfoDemandDriven.ElectricalOutputColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEfficiencyThermalBasedNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoDemandDriven.EfficiencyThermalBasedColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEfficiencyThermalBasedNull()
            Me(Me.tabletblObjectInfoDemandDriven.EfficiencyThermalBasedColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCHPNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoDemandDriven.CHPColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCHPNull()
            Me(Me.tabletblObjectInfoDemandDriven.CHPColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsHeatPerCoolingNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoDemandDriven.HeatPerCoolingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetHeatPerCoolingNull()
            Me(Me.tabletblObjectInfoDemandDriven.HeatPerCoolingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsTypicalFullDutyNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoDemandDriven.TypicalFullDutyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetTypicalFullDutyNull()
            Me(Me.tabletblObjectInfoDemandDriven.TypicalFullDutyColumn) = Global.System.Convert.DBNull
        End Sub
    End Class
    
    '''<summary>
    '''Represents strongly named DataRow class.
    '''</summary>
    <Global.System.CodeDom.Compiler.GeneratedCodeAttribute("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")>  _
    Partial Public Class tblObjectInfoPVRow
        Inherits Global.System.Data.DataRow
        
        Private tabletblObjectInfoPV As tblObjectInfoPVDataTable
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Friend Sub New(ByVal rb As Global.System.Data.DataRowBuilder)
            MyBase.New(rb)
            Me.tabletblObjectInfoPV = CType(Me.Table,tblObjectInfoPVDataTable)
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property EnergyObjectName() As String
            Get
                Return CType(Me(Me.tabletblObjectInfoPV.EnergyObjectNameColumn),String)
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.EnergyObjectNameColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Location() As String
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.LocationColumn),String)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Location' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.LocationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Efficiency() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.EfficiencyColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Efficiency' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.EfficiencyColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Orientation() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.OrientationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Orientation' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.OrientationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Inclination() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.InclinationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Inclination' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.InclinationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Area() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.AreaColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Area' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.AreaColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CalculateRadiation() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.CalculateRadiationColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CalculateRadiation' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.CalculateRadiationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AnnualRadiation() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.AnnualRadiationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AnnualRadiation' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.AnnualRadiationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property Overshading() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.OvershadingColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'Overshading' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.OvershadingColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property AvailableRadiation() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.AvailableRadiationColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'AvailableRadiation' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.AvailableRadiationColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationJan() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationJanColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationJan' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationJanColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationFeb() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationFebColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationFeb' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationFebColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationMar() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationMarColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationMar' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationMarColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationApr() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationAprColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationApr' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationAprColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationMay() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationMayColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationMay' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationMayColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationJun() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationJunColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationJun' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationJunColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationJul() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationJulColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationJul' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationJulColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationAug() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationAugColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationAug' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationAugColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationSep() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationSepColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationSep' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationSepColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationOct() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationOctColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationOct' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationOctColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationNov() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationNovColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationNov' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationNovColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property VariationDec() As Double
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.VariationDecColumn),Double)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'VariationDec' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.VariationDecColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property CalculateVariations() As Boolean
            Get
                Try 
                    Return CType(Me(Me.tabletblObjectInfoPV.CalculateVariationsColumn),Boolean)
                Catch e As Global.System.InvalidCastException
                    Throw New Global.System.Data.StrongTypingException("The value for column 'CalculateVariations' in table 'tblObjectInfoPV' is DBNull.", e)
                End Try
            End Get
            Set
                Me(Me.tabletblObjectInfoPV.CalculateVariationsColumn) = value
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Property tblEnergyObjectsRow() As tblEnergyObjectsRow
            Get
                Return CType(Me.GetParentRow(Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoPV")),tblEnergyObjectsRow)
            End Get
            Set
                Me.SetParentRow(value, Me.Table.ParentRelations("tblEnergyObjectstblObjectInfoPV"))
            End Set
        End Property
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsLocationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.LocationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetLocationNull()
            Me(Me.tabletblObjectInfoPV.LocationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsEfficiencyNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.EfficiencyColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetEfficiencyNull()
            Me(Me.tabletblObjectInfoPV.EfficiencyColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOrientationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.OrientationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOrientationNull()
            Me(Me.tabletblObjectInfoPV.OrientationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsInclinationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.InclinationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetInclinationNull()
            Me(Me.tabletblObjectInfoPV.InclinationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAreaNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.AreaColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAreaNull()
            Me(Me.tabletblObjectInfoPV.AreaColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsCalculateRadiationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.CalculateRadiationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetCalculateRadiationNull()
            Me(Me.tabletblObjectInfoPV.CalculateRadiationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAnnualRadiationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.AnnualRadiationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAnnualRadiationNull()
            Me(Me.tabletblObjectInfoPV.AnnualRadiationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsOvershadingNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.OvershadingColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetOvershadingNull()
            Me(Me.tabletblObjectInfoPV.OvershadingColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsAvailableRadiationNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.AvailableRadiationColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetAvailableRadiationNull()
            Me(Me.tabletblObjectInfoPV.AvailableRadiationColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationJanNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationJanColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationJanNull()
            Me(Me.tabletblObjectInfoPV.VariationJanColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationFebNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationFebColumn)
        End Function
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Sub SetVariationFebNull()
            Me(Me.tabletblObjectInfoPV.VariationFebColumn) = Global.System.Convert.DBNull
        End Sub
        
        <Global.System.Diagnostics.DebuggerNonUserCodeAttribute()>  _
        Public Function IsVariationMarNull() As Boolean
            Return Me.IsNull(Me.tabletblObjectInfoPV.VariationMarColumn)
        End Function
        
    End Class
    
End Class
