''' <summary>
''' Holds energy systems in insertion order and also in a hashtable keyed by SiteEnergyObjectName,
''' so they can be read by position or by name; add, Remove and Clear update both stores together.
''' </summary>
Public Class EnergySystemCollection
    Inherits System.Collections.CollectionBase

    Dim Hash As New Hashtable

    Friend Sub add(ByVal newEnergySystem As EnergySystem)
        ' Hashtable.Add throws on a duplicate name before the list is touched, so a rejected
        ' system lands in neither store.
        Hash.Add(newEnergySystem.SiteEnergyObjectName, newEnergySystem)
        List.Add(newEnergySystem)
    End Sub

    Friend Sub Remove(ByVal removeEnergySystem As EnergySystem)
        Hash.Remove(removeEnergySystem.SiteEnergyObjectName)
        ' The list position is found by a linear scan on the name, because the hashtable keeps no
        ' index.
        List.RemoveAt(IndexOf(removeEnergySystem.SiteEnergyObjectName))
    End Sub

    Function IndexOf(ByVal siteEnergyObjectName As String) As Integer
        Dim i As Integer = 0
        For Each es As EnergySystem In Me
            If es.SiteEnergyObjectName = siteEnergyObjectName Then
                Return i
            End If
            i += 1
        Next
        Return -1
    End Function

    Friend Sub RemoveAt(ByVal index As Integer)
        Remove(Me(index))
    End Sub

    Default Property Item(ByVal index As Integer) As EnergySystem
        Get
            Return List.Item(index)
        End Get
        Set(ByVal Value As EnergySystem)
            List.Item(index) = Value
        End Set
    End Property

    Default ReadOnly Property Item(ByVal siteEnergyObjectName As String) As EnergySystem
        Get
            Return Hash.Item(siteEnergyObjectName)
        End Get
    End Property


    Sub Clear()
        MyBase.Clear()
        Hash.Clear()
    End Sub
End Class
