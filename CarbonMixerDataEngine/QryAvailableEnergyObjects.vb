''' <summary>
''' Lists the sorted names of energy objects that are neither templates nor legacy, either for every
''' type ("All") or for one given type, and saves them to the qryAvailableEnergyObjects results
''' table. The two filters treat nulls differently: a row with a null IsTemplate and IsLegacy True
''' is kept under "All" but dropped when a type is given.
''' </summary>
Public Class QryAvailableEnergyObjects
    Inherits LinqQuery
    Private eoType_ As String
    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet, ByVal eoType As String)
        MyBase.New(dsIn, dsRes)
        eoType_ = eoType
    End Sub

    Protected Overrides Sub runQuery()
        Dim qry As IEnumerable(Of String)
        If eoType_ = "All" Then
            qry = From rw In dsInput.tblEnergyObjects _
                       Where rw.IsIsTemplateNull OrElse (Not rw.IsTemplate And Not (Not rw.IsIsLegacyNull AndAlso rw.IsLegacy)) _
                       Order By rw.EnergyObjectName _
                       Select rw.EnergyObjectName
        Else
            qry = From rw In dsInput.tblEnergyObjects _
                       Where rw.EnergyObjectType = eoType_ And Not (Not rw.IsIsTemplateNull AndAlso rw.IsTemplate) And Not (Not rw.IsIsLegacyNull AndAlso rw.IsLegacy) _
                       Order By rw.EnergyObjectName Select rw.EnergyObjectName
        End If
        MyBase.saveStringsToDataset(qry, "qryAvailableEnergyObjects", "EnergyObjectName")
    End Sub
End Class
