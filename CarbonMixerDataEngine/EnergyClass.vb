' Wraps a tblEnergyTypes row, exposing its numeric type ID along with the energy type and group,
' which are stored as enum names.
Imports Common
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public Class EnergyClass
    Inherits DbObject
    Implements IDbObject(Of tblEnergyTypesRow, EnergyClass)

    Private Sub New(ByVal row As tblEnergyTypesRow)
        MyBase.New(row)
    End Sub

    Private Function CreateCopy() As EnergyClass Implements IDbObject(Of tblEnergyTypesRow, EnergyClass).CreateCopy
        Throw New Exception("Not implemented")
    End Function


    Public Overrides Sub Delete()
        _row.Delete()
    End Sub

    ''' <summary>
    ''' A private interface implementation that the properties use to reach the typed columns.
    ''' </summary>
    Private Function MyRow() As tblEnergyTypesRow Implements IDbObject(Of tblEnergyTypesRow, EnergyClass).MyRow
        Return CType(_row, tblEnergyTypesRow)
    End Function

    Public Shared Function fromDataRow(ByVal row As tblEnergyTypesRow) As EnergyClass
        Return New EnergyClass(row)
    End Function

#Region "Properties"

    Public Property TypeID() As Integer
        Get
            Return MyRow.TypeID
        End Get
        Set(ByVal value As Integer)
            MyRow.TypeID = value
        End Set
    End Property

    Public Property EnergyType() As Common.EnergyType
        Get
            ' Parses the stored name case-insensitively back into Common.EnergyType; text that
            ' matches no member makes Enum.Parse throw.
            Return CType([Enum].Parse(GetType(Common.EnergyType), MyRow.EnergyType, True), Common.EnergyType)
        End Get
        Set(ByVal value As Common.EnergyType)
            MyRow.EnergyType = value.ToString
        End Set
    End Property

    Public Property EnergyGroup() As EnergyGroup
        Get
            ' The group lives in the column named Group and round-trips through its enum name in
            ' the same way as EnergyType.
            Return CType([Enum].Parse(GetType(EnergyGroup), MyRow.Group, True), EnergyGroup)
        End Get
        Set(ByVal value As EnergyGroup)
            MyRow.Group = value.ToString
        End Set
    End Property

#End Region

End Class
