' Produces the demand-driven characteristics table. Each row of the qryEnergyBreakdownInput result
' is inner-joined on EnergyObjectName with its tblObjectInfoDemandDriven record, keeping the
' breakdown's identity, quantity and monthly demand columns and adding yearly thermal and
' electrical potentials. The input table is looked up in dsResults by name, so the query that
' fills it must run before this one.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Data.DataRowExtensions
Imports System.Data.DataTableExtensions

Public Class QryCharacteristicsDemandDriven
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()

        ' Breakdown rows with no demand-driven record drop out, and a name with several records
        ' repeats the row. Each potential is Quantity × output × TypicalFullDuty × 8760, so
        ' Quantity 2, ThermalOutput 50 and TypicalFullDuty 0.5 give 438000. Field(Of Double)
        ' throws on a DBNull cell, so every numeric column read here must be filled.
        Dim result = From qryEBI In dsResults.Tables("qryEnergyBreakdownInput") _
        Join ObjDD In dsInput.tblObjectInfoDemandDriven _
        On qryEBI.Field(Of String)("EnergyObjectName") Equals ObjDD.EnergyObjectName _
        Select SiteEnergyObjectName = qryEBI.Field(Of String)("SiteEnergyObjectName"), _
        EnergyObjectName = qryEBI.Field(Of String)("EnergyObjectName"), _
        EnergyObjectType = qryEBI.Field(Of String)("EnergyObjectType"), _
        [Group] = qryEBI.Field(Of String)("Group"), _
        EnergyType = qryEBI.Field(Of String)("EnergyType"), _
        ThermalOutput = ObjDD.Field(Of Double)("ThermalOutput"), _
        ElectricalOutput = ObjDD.Field(Of Double)("ElectricalOutput"), _
        HeatPerCooling = ObjDD.Field(Of Double)("HeatPerCooling"), _
        TypicalFullDuty = ObjDD.Field(Of Double)("TypicalFullDuty"), _
        Quantity = qryEBI.Field(Of Double)("Quantity"), _
        ThermalPotential = (qryEBI.Field(Of Double)("Quantity") * ObjDD.Field(Of Double)("ThermalOutput") * ObjDD.Field(Of Double)("TypicalFullDuty") * 8760), _
        ElectricalPotential = (qryEBI.Field(Of Double)("Quantity") * ObjDD.Field(Of Double)("ElectricalOutput") * ObjDD.Field(Of Double)("TypicalFullDuty") * 8760), _
        Annual = qryEBI.Field(Of Double)("Annual"), _
        JanDmd = qryEBI.Field(Of Double)("JanDmd"), _
        FebDmd = qryEBI.Field(Of Double)("FebDmd"), _
        MarDmd = qryEBI.Field(Of Double)("MarDmd"), _
        AprDmd = qryEBI.Field(Of Double)("AprDmd"), _
        MayDmd = qryEBI.Field(Of Double)("MayDmd"), _
        JunDmd = qryEBI.Field(Of Double)("JunDmd"), _
        JulDmd = qryEBI.Field(Of Double)("JulDmd"), _
        AugDmd = qryEBI.Field(Of Double)("AugDmd"), _
        SepDmd = qryEBI.Field(Of Double)("SepDmd"), _
        OctDmd = qryEBI.Field(Of Double)("OctDmd"), _
        NovDmd = qryEBI.Field(Of Double)("NovDmd"), _
        DecDmd = qryEBI.Field(Of Double)("DecDmd")


        ' The LINQ query is deferred, so the join and any DBNull failure happen only when the
        ' result is enumerated.
        saveToDataset(result, "qryCharacteristicsDemandDriven", "")

    End Sub

End Class
