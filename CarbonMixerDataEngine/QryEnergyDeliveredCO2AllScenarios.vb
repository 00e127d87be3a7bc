Public Class QryEnergyDeliveredCO2AllScenarios : Inherits LinqQuery


    Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub


    ''' <summary>
    ''' Appends Bonus data to Standard data used to display regulated carbon in primary report
    ''' </summary>
    Protected Overrides Sub runQuery()

        ' The copy leaves the standard table untouched and keeps its columns for the imported
        ' bonus rows.
        Dim allData As DataTable = dsResults.Tables("qryEnergyDeliveredCO2Std").Copy

        allData.TableName = "qryEnergyDeliveredCO2AllScenarios"

        For Each r As DataRow In dsResults.Tables("qryEnergyDeliveredCO2Bonus").Rows
            allData.ImportRow(r)
        Next

        ' Drops any earlier result so a rerun replaces it, because adding a table whose name
        ' already exists in the DataSet throws.
        If dsResults.Tables(allData.TableName) IsNot Nothing Then dsResults.Tables.Remove(allData.TableName)
        dsResults.Tables.Add(allData)

    End Sub

End Class
