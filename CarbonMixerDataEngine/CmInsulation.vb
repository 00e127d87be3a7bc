' Wraps a tblInsulation row as an insulation catalogue item with typed column access. U1, U2, T1,
' T2, U1Cost and U2Cost each read and write the column of the same name, alongside installation
' cost, supplier, description, and the template and legacy flags. CmBuilding reaches instances by
' name through its walls, floor and roof insulation lookups.
Imports Common
Imports CarbonMixerDataEngine.dsCarbonMixerdb

Public Class CmInsulation
    Inherits CmConstructionItem
    Implements IDbObject(Of tblInsulationRow, CmConstructionItem)

#Region "Properties"

    ''' <summary>
    ''' Every property reads or writes the typed row returned by MyRow, with no conversion or null
    ''' handling.
    ''' </summary>
    Public Property U1() As Double
        Get
            Return MyRow.U1
        End Get
        Set(ByVal value As Double)
            MyRow.U1 = value
        End Set
    End Property

    Public Property U2() As Double
        Get
            Return MyRow.U2
        End Get
        Set(ByVal value As Double)
            MyRow.U2 = value
        End Set
    End Property

    Public Property T1() As Double
        Get
            Return MyRow.T1
        End Get
        Set(ByVal value As Double)
            MyRow.T1 = value
        End Set
    End Property

    Public Property T2() As Double
        Get
            Return MyRow.T2
        End Get
        Set(ByVal value As Double)
            MyRow.T2 = value
        End Set
    End Property

    Public Property U1Cost() As Double
        Get
            Return MyRow.U1Cost
        End Get
        Set(ByVal value As Double)
            MyRow.U1Cost = value
        End Set
    End Property

    Public Property U2Cost() As Double
        Get
            Return MyRow.U2Cost
        End Get
        Set(ByVal value As Double)
            MyRow.U2Cost = value
        End Set
    End Property

    Public Property InstallationCost() As Double
        Get
            Return MyRow.InstallationCost
        End Get
        Set(ByVal value As Double)
            MyRow.InstallationCost = value
        End Set
    End Property

    Public Property SupplierID() As Integer
        Get
            Return MyRow.SupplierID
        End Get
        Set(ByVal value As Integer)
            MyRow.SupplierID = value
        End Set
    End Property

    Public Property URL() As String
        Get
            Return MyRow.URL
        End Get
        Set(ByVal value As String)
            MyRow.URL = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return MyRow.Description
        End Get
        Set(ByVal value As String)
            MyRow.Description = value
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

    Public Property IsLegacy() As Boolean
        Get
            Return MyRow.IsLegacy
        End Get
        Set(ByVal value As Boolean)
            MyRow.IsLegacy = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Casting to DataRow selects the base constructor that takes a DataRow.
    ''' </summary>
    Private Sub New(ByVal row As tblInsulationRow)
        MyBase.New(CType(row, DataRow))
    End Sub

    Private Sub New()
        _row = New dsCarbonMixerdb.tblInsulationDataTable().NewtblInsulationRow
    End Sub

    ''' <summary>
    ''' Returns Nothing for a Nothing row, so a failed name lookup in CmBuilding surfaces as Nothing
    ''' rather than as a wrapper around no row.
    ''' </summary>
    Public Shared Function fromDataRow(ByRef row As tblInsulationRow) As CmInsulation
        If Not (row Is Nothing) Then
            Return New CmInsulation(row)
        End If
        Return Nothing
    End Function

    Private Function CreateCopy() As CmConstructionItem _
        Implements IDbObject(Of tblInsulationRow, CmConstructionItem).CreateCopy
        Throw New Exception("Not implemented")
    End Function

    ''' <summary>
    ''' A private interface implementation that the properties above call to cast the base _row to
    ''' the typed insulation row.
    ''' </summary>
    Private Function MyRow() As tblInsulationRow Implements IDbObject(Of tblInsulationRow, CmConstructionItem).MyRow
        Return CType(_row, tblInsulationRow)
    End Function

End Class
