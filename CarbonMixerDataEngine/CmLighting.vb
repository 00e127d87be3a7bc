Imports Common.EnergyTypeModule
Imports Common.testArea
Imports SAP2005.Utils
Imports CarbonMixerDataEngine.dsCarbonMixerdb

''' <summary>
''' Wraps a tblLightingRow. W_m2_100lux turns the lamp and fitting figures into a power density.
''' </summary>
Public Class CmLighting
    Inherits CmConstructionItem
    Implements IDbObject(Of tblLightingRow, CmConstructionItem)

    ''' <summary>
    ''' Private, so a CmLighting can only be made from inside this class, such as through
    ''' fromDataRow, which passes the row straight to the base constructor.
    ''' </summary>
    Private Sub New(ByVal row As tblLightingRow)
        MyBase.New(row)
    End Sub

    ''' <summary>
    ''' The row comes from a new standalone tblLightingDataTable and is assigned to _row after the
    ''' base constructor runs. Unlike the parameterless CmBuilding constructor, it is never passed
    ''' to Rows.Add, so the row stays detached.
    ''' </summary>
    Private Sub New()
        _row = New dsCarbonMixerdb.tblLightingDataTable().NewtblLightingRow
    End Sub

    ''' <summary>
    ''' Public, yet it throws on every call.
    ''' </summary>
    Public Function CreateCopy() As CmConstructionItem _
        Implements IDbObject(Of tblLightingRow, CmConstructionItem).CreateCopy
        Throw New Exception("Not implemented")
    End Function

    ''' <summary>
    ''' Every property below reads and writes through this cast of _row, so changes go straight into
    ''' the DataRow. A row of another type makes the cast throw on first access.
    ''' </summary>
    Public Function MyRow() As tblLightingRow Implements IDbObject(Of tblLightingRow, CmConstructionItem).MyRow
        Return CType(_row, tblLightingRow)
    End Function

    ''' <summary>
    ''' Has no Nothing check. A failed lookup still gives a CmLighting, and its getters fail on
    ''' first use.
    ''' </summary>
    Public Shared Function fromDataRow(ByRef row As tblLightingRow) As CmLighting
        Return New CmLighting(row)
    End Function

#Region "Properties"

    ''' <summary>
    ''' These getters have no null check. On a typed DataSet row, a database null in the column
    ''' makes the getter throw rather than return a default.
    ''' </summary>
    Public Property Wattage() As Double
        Get
            Return MyRow.Wattage
        End Get
        Set(ByVal value As Double)
            MyRow.Wattage = value
        End Set
    End Property

    Public Property LampLumens() As Double
        Get
            Return MyRow.LampLumens
        End Get
        Set(ByVal value As Double)
            MyRow.LampLumens = value
        End Set
    End Property

    Public Property CircuitEfficiency() As Double
        Get
            Return MyRow.CircuitEfficiency
        End Get
        Set(ByVal value As Double)
            MyRow.CircuitEfficiency = value
        End Set
    End Property

    Public Property Life() As Double
        Get
            Return MyRow.Life
        End Get
        Set(ByVal value As Double)
            MyRow.Life = value
        End Set
    End Property

    ''' <summary>
    ''' PurchaseCost and InstallationCost are figures stored for this lighting item. They are
    ''' separate from the CmBuilding methods of the same names, which go through BuildingCalculator.
    ''' </summary>
    Public Property PurchaseCost() As Double
        Get
            Return MyRow.PurchaseCost
        End Get
        Set(ByVal value As Double)
            MyRow.PurchaseCost = value
        End Set
    End Property

    Public Property UtilisationFactor() As Double
        Get
            Return MyRow.UtilisationFactor
        End Get
        Set(ByVal value As Double)
            MyRow.UtilisationFactor = value
        End Set
    End Property

    Public Property LightLossFactor() As Double
        Get
            Return MyRow.LightLossFactor
        End Get
        Set(ByVal value As Double)
            MyRow.LightLossFactor = value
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

    Public Property IsTemplate() As Boolean
        Get
            Return MyRow.IsTemplate
        End Get
        Set(ByVal value As Boolean)
            MyRow.IsTemplate = value
        End Set
    End Property

#End Region

    ''' <summary>
    ''' Watts per square metre needed for 100 lux. For example, UF 0.5, LLF 0.8, 1000 lumens, 60
    ''' W and efficiency 1 give 100 / 0.4 / 1000 × 60 = 15. UtilisationFactor, LightLossFactor,
    ''' LampLumens and CircuitEfficiency must all be non-zero.
    ''' </summary>
    Function W_m2_100lux() As Double
        ' VB is case-insensitive, so these lower-case names are the properties above. 100 divided
        ' by (UF × LLF) gives the lamp lumens needed per square metre, dividing by LampLumens
        ' turns that into lamps per square metre, and multiplying by wattage ÷ efficiency gives
        ' circuit watts. In Double arithmetic a zero divisor yields Infinity or NaN instead of
        ' throwing.
        Return 100/(utilisationFactor*lightLossFactor)/lampLumens*(wattage/circuitEfficiency)
    End Function

End Class
