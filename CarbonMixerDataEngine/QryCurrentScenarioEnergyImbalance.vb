' Lists the current site's breakdown rows whose BalanceCheck is False, reading
' qryEnergyBreakdownInput from dsResults, so that query must run first. The rows are saved through
' saveRowsToDataset as qryCurrentScenarioEnergyImbalance.
Imports System.Data
Imports System.Data.SqlClient
Imports Microsoft.VisualBasic
Imports System.Data.DataRowExtensions
Imports System.Data.DataTableExtensions

Public Class QryCurrentScenarioEnergyImbalance
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()

        ' MyEnergyObjectDesc is filled from EnergyObjectName, not from the source's own
        ' MyEnergyObjectDesc column.
        Dim result = From eObj In dsResults.Tables("qryEnergyBreakdownInput") _
        Where (eObj.Field(Of Integer)("SiteID") = dsInput.tblCarbonMixerProject.CurrentSiteID And _
               eObj.Field(Of Boolean)("BalanceCheck") = False) _
        Select EnergyType = eObj.Field(Of String)("EnergyType"), _
               EnergyObjectName = eObj.Field(Of String)("EnergyObjectName"), _
               MyEnergyObjectDesc = eObj.Field(Of String)("EnergyObjectName")

        saveRowsToDataset(result, "qryCurrentScenarioEnergyImbalance", "")

    End Sub

End Class
