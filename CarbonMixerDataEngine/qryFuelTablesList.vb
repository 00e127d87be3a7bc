' Builds a one-column table holding each distinct FuelTable value in tblFuel, in sorted order, and
' passes it to saveResultTable to store it with the other query results.
Imports Common.LinqQuery
Imports CarbonMixerDataEngine.dsCarbonMixerDB

Public Class QryFuelTablesList
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerDB, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()
        ' Grouping the sorted rows by FuelTable collapses duplicates, so each name appears once
        ' and keeps its sorted position.
        Dim distinctFuelTables = From tfuel In dsInput.tblFuel _
                                        Order By tfuel.FuelTable _
                                        Group By FuelTable = tfuel.FuelTable Into Group _
                                 Select FuelTable

        Dim dt = New DataTable("qryFuelTablesList")
        dt.Columns.Add("FuelTable", GetType(String))

        For Each ft In distinctFuelTables
            dt.Rows.Add(ft)
        Next

        saveResultTable(dt)
    End Sub

End Class
