' Wraps a tblGlazing row as a glazing catalogue item, giving typed access to its U-value, costs,
' supplier, template flag and SAP glazing equivalent. CmBuilding reaches it by name through
' GetGlazingType and reads UValue and SapEquivalent when it builds its SAP model.
Imports Common.EnergyTypeModule
Imports CarbonMixerDataEngine.dsCarbonMixerdb
Imports SAP2005

Public Class CmGlazing
    Inherits CmConstructionItem
    Implements IDbObject(Of tblGlazingRow, CmConstructionItem)

    Private Sub New(ByVal row As tblGlazingRow)
        MyBase.New(row)
    End Sub

    Private Sub New()
        _row = New dsCarbonMixerdb.tblGlazingDataTable().NewtblGlazingRow
    End Sub

    ''' <summary>
    ''' Implemented privately, so it can be reached only through the IDbObject interface; the
    ''' properties use it for typed columns.
    ''' </summary>
    Private Function MyRow() As tblGlazingRow Implements IDbObject(Of tblGlazingRow, CmConstructionItem).MyRow
        Return CType(_row, tblGlazingRow)
    End Function

    Private Function CreateCopy() As CmConstructionItem _
        Implements IDbObject(Of tblGlazingRow, CmConstructionItem).CreateCopy
        Throw New Exception("Not implemented")
    End Function

    ''' <summary>
    ''' Wraps the given row as it is; since both constructors are private, instances come from here.
    ''' </summary>
    Public Shared Function fromDataRow(ByRef row As tblGlazingRow) As CmGlazing
        Return New CmGlazing(row)
    End Function

#Region "Properties"

    Public Property UValue() As Double
        Get
            Return MyRow.UValue
        End Get
        Set(ByVal value As Double)
            MyRow.UValue = value
        End Set
    End Property

    Public Property Cost() As Double
        Get
            Return (MyRow.Cost)
        End Get
        Set(ByVal value As Double)
            MyRow.Cost = value
        End Set
    End Property

    Public Property InstallationCost() As Double
        Get
            Return (MyRow.InstallationCost)
        End Get
        Set(ByVal value As Double)
            MyRow.InstallationCost = value
        End Set
    End Property

    Public Property SupplierID() As Integer
        Get
            Return (MyRow.SupplierID)
        End Get
        Set(ByVal value As Integer)
            MyRow.SupplierID = value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return (MyRow.URL)
        End Get
        Set(ByVal value As String)
            MyRow.URL = value
        End Set
    End Property

    ''' <summary>
    ''' Stored as the enum member's name and parsed case-insensitively; column text matching no
    ''' SapGlazingType member makes Enum.Parse throw, and CmBuilding.toSap then fails.
    ''' </summary>
    Public Property SapEquivalent() As SapGlazingType
        Get
            Return CType([Enum].Parse(GetType(SapGlazingType), MyRow.SapEquivalent, True), SapGlazingType)
        End Get
        Set(ByVal value As SapGlazingType)
            MyRow.SapEquivalent = value.ToString
        End Set
    End Property

    Public Property IsTemplate() As Boolean
        Get
            Return MyRow.IsTemplate
        End Get
        Set(ByVal value As Boolean)
            MyRow.IsTemplate = value
        End Set
    End Property

#End Region

End Class
