''' <summary>
''' Writes every lighting system name from tblLighting, in alphabetical order, into a one-column
''' results table named qryAvailableLightingSystems, with the column LightingSystem.
''' </summary>
Public Class QryAvailableLightingSystems
    Inherits LinqQuery

    Public Sub New(ByRef dsIn As dsCarbonMixerdb, ByRef dsRes As DataSet)
        MyBase.New(dsIn, dsRes)
    End Sub

    Protected Overrides Sub runQuery()
        Dim qry As IEnumerable(Of String) = From lighting In dsInput.tblLighting _
               Order By lighting.Name Select lighting.Name
        MyBase.saveStringsToDataset(qry, "qryAvailableLightingSystems", "LightingSystem")
    End Sub
End Class
