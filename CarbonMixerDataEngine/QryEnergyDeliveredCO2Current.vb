''' <summary>
''' Copies the rows flagged as the current site from the all-scenarios results table into a new
''' table in the shared results DataSet, replacing any earlier table of that name.
''' </summary>
Public Class QryEnergyDeliveredCO2Current
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()
        'use qryEnergyDeliveredCO2AllScenarios to get all current and expected
        'but cut it down to only the current 
        Dim dtQrySource As DataTable = dsResults.Tables("qryEnergyDeliveredCO2AllScenarios")
        ' Clone copies the schema without rows, so the imported rows keep the same columns.
        Dim dtResults As DataTable = dtQrySource.Clone

        Dim oRow As DataRow
        For Each oRow In dsResults.Tables("qryEnergyDeliveredCO2AllScenarios").Rows()
            ' The flag is compared as text, so a row is kept only when its flag reads "True"; a
            ' null flag gives an empty string and is skipped.
            If oRow.Item("IsCurrentSite").ToString.Equals("True") Then
                dtResults.ImportRow(oRow)
            End If
        Next

        dtResults.TableName = "qryEnergyDeliveredCO2Current"

        ' Removing an earlier table of the same name lets a rerun replace it instead of failing on
        ' a duplicate name.
        If dsResults.Tables(dtResults.TableName) IsNot Nothing Then
            dsResults.Tables.Remove(dtResults.TableName)
        End If

        dsResults.Tables.Add(dtResults)
    End Sub

    Private Sub execute_with_linq()
        Dim sName As String = "qryEnergyDeliveredCO2Current"

        ' Field(Of Boolean) throws on a null flag.
        Dim rows = From iSourceRow In  _
                    dsResults.Tables("qryEnergyDeliveredCO2AllScenarios").AsEnumerable Where iSourceRow.Field(Of Boolean)("IsCurrentSite") = True  

        'to count the rows subsequently (rows.Count() doesn't work)
        Dim iCount As Integer
        iCount = 0
        For Each irow In rows
            iCount += 1
            irow = Nothing
        Next

        Dim ot As New DataTable
        ot.TableName = sName

        For Each irow In rows
            ot.ImportRow(irow)
        Next

        If dsResults.Tables(sName) IsNot Nothing Then
            dsResults.Tables.Remove(sName)
        End If
        dsResults.Tables.Add(ot)

    End Sub

End Class
