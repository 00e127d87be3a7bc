''' <summary>
''' Wraps the info row of one energy object, in tblObjectInfoBuilding, PV, SHW, Wind or
''' DemandDriven. Every one of these tables is keyed by EnergyObjectName.
''' </summary>
Public Class EnergyObjectInfo
    Inherits DbObject

    Protected Sub New(ByVal row As DataRow)
        MyBase.New(row)
    End Sub

    ''' <summary>
    ''' A building's row gives an EnergyObjectInfoBuilding. A Nothing row gives Nothing.
    ''' </summary>
    Public Shared Function fromDataRow(ByVal row As DataRow) As EnergyObjectInfo
        If row Is Nothing Then Return Nothing
        If TypeOf row Is dsCarbonMixerdb.tblObjectInfoBuildingRow Then
            Return New EnergyObjectInfoBuilding(CType(row, dsCarbonMixerdb.tblObjectInfoBuildingRow))
        End If
        Return New EnergyObjectInfo(row)
    End Function

    Public Function Row() As DataRow
        Return _row
    End Function

    ''' <summary>
    ''' The copy goes into the same table as "Copy of " and the name, the name that
    ''' EnergyObject.CreateCopy gives the object itself.
    ''' </summary>
    Public Function CreateCopy() As EnergyObjectInfo
        Dim copyRow As DataRow = _row.Table.NewRow
        copyRow.ItemArray = _row.ItemArray
        copyRow("EnergyObjectName") = "Copy of " & EnergyObjectName
        _row.Table.Rows.Add(copyRow)
        Return fromDataRow(copyRow)
    End Function

    Public Overrides Sub Delete()
        _row.Delete()
    End Sub

    Public Property EnergyObjectName() As String
        Get
            Return _row("EnergyObjectName").ToString
        End Get
        Set(ByVal value As String)
            _row("EnergyObjectName") = value
        End Set
    End Property
End Class

''' <summary>
''' The info row of a building, which holds its treated floor area.
''' </summary>
Public Class EnergyObjectInfoBuilding
    Inherits EnergyObjectInfo

    Friend Sub New(ByVal row As dsCarbonMixerdb.tblObjectInfoBuildingRow)
        MyBase.New(row)
    End Sub

    Public Property TreatedArea() As Double
        Get
            Return CType(_row, dsCarbonMixerdb.tblObjectInfoBuildingRow).TreatedArea
        End Get
        Set(ByVal value As Double)
            CType(_row, dsCarbonMixerdb.tblObjectInfoBuildingRow).TreatedArea = value
        End Set
    End Property
End Class
