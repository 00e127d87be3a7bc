' Wraps one tblProfiles row holding twelve monthly values, a type ID and a description, and
' exposes each month as a property. The months can be reached directly, through the Item indexer
' by month name using reflection, or as an array from GetMonthlyData, which Total sums. EnergyType
' and EnergyGroup are found through the tblEnergyTypes row that matches TypeID. CreateCopy and
' Create add new rows to the table and return wrappers over them.
Imports System.Reflection
Imports Common
Imports System.Runtime.CompilerServices

Public Class Profile : Inherits DbObject : Implements IDbObject(Of dsCarbonMixerdb.tblProfilesRow, Profile)

#Region "Methods"

    Private Sub New(ByVal row As dsCarbonMixerdb.tblProfilesRow)
        MyBase.New(row)
    End Sub

    Public Shared Function fromDataRow(ByVal row As dsCarbonMixerdb.tblProfilesRow) As Profile
        If row Is Nothing Then
            Return Nothing
        Else
            Return New Profile(row)
        End If
    End Function


    Public Function CreateCopy() As Profile Implements IDbObject(Of dsCarbonMixerdb.tblProfilesRow, Profile).CreateCopy
        Dim pdt As dsCarbonMixerdb.tblProfilesDataTable = CType(MyRow.Table, dsCarbonMixerdb.tblProfilesDataTable)
        ' Compute evaluates the aggregate over the whole table, so the copy gets one more than the
        ' highest ProfileID; for example, 7 becomes 8.
        Dim counter As Integer = CType(pdt.Compute("Max(ProfileID)", ""), Integer) + 1
        Dim prof As dsCarbonMixerdb.tblProfilesRow = pdt.NewtblProfilesRow
        prof.ItemArray = MyRow.ItemArray
        prof.ProfileID = counter
        prof.Description = "Copy of " & prof.Description
        ' Adding the row raises RowChanged, so if ORM listens to tblProfiles the copy is marked
        ' modified.
        MyRow.Table.Rows.Add(prof)
        Return fromDataRow(prof)
    End Function

    Public Overrides Sub Delete()
        _row.Delete()
    End Sub

    Public Function MyRow() As dsCarbonMixerdb.tblProfilesRow Implements IDbObject(Of dsCarbonMixerdb.tblProfilesRow, Profile).MyRow
        Return CType(_row, dsCarbonMixerdb.tblProfilesRow)
    End Function

    Public Shared Function Create(ByVal dsCarbonMixer As dsCarbonMixerdb, ByVal profileName As String, ByVal typeID As Integer, ByVal monthlyValues() As Double) As Profile
        Dim adder As New DatasetHandler(dsCarbonMixer)
        ' Creating the row is left to DatasetHandler. The returned row is wrapped, and Nothing
        ' comes back as Nothing.
        Return fromDataRow(adder.addRowToProfiles(profileName, typeID, monthlyValues))
    End Function

#End Region


#Region "Properties"

    Public Function GetMonthlyData() As Double()
        ' Index 0 holds January and index 11 holds December. Total depends on this array covering
        ' all twelve months.
        Dim result(11) As Double
        result(0) = Jan
        result(1) = Feb
        result(2) = Mar
        result(3) = Apr
        result(4) = May
        result(5) = Jun
        result(6) = Jul
        result(7) = Aug
        result(8) = Sep
        result(9) = Oct
        result(10) = Nov
        result(11) = Dec
        Return result
    End Function

    ''' <summary>
    ''' Get/Set monthly data
    ''' </summary>
    Default Public Property Item(ByVal month As MonthNamesShort) As Double
        Get
            Dim t As Type = Me.GetType
            ' The enum value's name is used as a property name, so this works only for members
            ' named like the month properties, such as Mar. Any other name makes GetProperty
            ' return Nothing, and the next call throws.
            Dim pi As PropertyInfo = t.GetProperty(month.ToString)
            Return CType(pi.GetValue(Me, Nothing), Double)
        End Get
        Set(ByVal value As Double)
            Dim t As Type = Me.GetType
            Dim pi As PropertyInfo = t.GetProperty(month.ToString)
            ' Setting through reflection goes through the same month property, so the row is
            ' written just as it would be by a direct assignment.
            pi.SetValue(Me, value, Nothing)
        End Set
    End Property

    Public ReadOnly Property Total() As Double
        Get
            Dim result As Double = 0
            For Each mon As Double In GetMonthlyData()
                ' For example, monthly values of 1 to 12 give a total of 78.
                result += mon
            Next
            Return result
        End Get
    End Property


    ''' <summary>
    ''' Find the energy type for this energy object via its energy class
    ''' </summary>
    Public Function EnergyType() As Common.EnergyType
        ' EnergyType and EnergyGroup each repeat the TypeID lookup on every call.
        Return Me.EnergyClass.EnergyType()
    End Function

    ''' <summary>
    ''' Find the energy group for this energy object via its energy class
    ''' </summary>
    Public Function EnergyGroup() As Common.EnergyGroup
        Return Me.EnergyClass.EnergyGroup()
    End Function

    Public Function EnergyClass() As EnergyClass
        ' FindByTypeID looks up tblEnergyTypes by key. With no matching type it yields Nothing,
        ' which is passed on to EnergyClass.fromDataRow.
        Return CarbonMixerDataEngine.EnergyClass.fromDataRow(CType(MyRow.Table.DataSet, dsCarbonMixerdb).tblEnergyTypes.FindByTypeID(Me.TypeID))
    End Function

    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean
        ' Item is skipped because reading an indexed property without arguments throws an
        ' exception that the base comparison does not catch. ProfileID is skipped so that profiles
        ' differing only in ID compare equal.
        Return Equals(obj, "Item", "ProfileID")
    End Function

    Public Overrides Function ToString() As String
        ' Passes every column value of the row, in column order, to Utils.printArray.
        Return Utils.printArray(MyRow.ItemArray)
    End Function

#End Region

#Region "Data fields"

    Public Property ProfileID() As Integer
        Get
            Return MyRow.ProfileID
        End Get
        Set(ByVal value As Integer)
            MyRow.ProfileID = value
        End Set
    End Property

    Public Property TypeID() As Integer
        Get
            Return MyRow.TypeID
        End Get
        Set(ByVal value As Integer)
            MyRow.TypeID = value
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

    Public Property Jan() As Double
        Get
            Return MyRow.Jan
        End Get
        Set(ByVal value As Double)
            MyRow.Jan = value
        End Set
    End Property

    Public Property Feb() As Double
        Get
            Return MyRow.Feb
        End Get
        Set(ByVal value As Double)
            MyRow.Feb = value
        End Set
    End Property

    Public Property Mar() As Double
        Get
            Return MyRow.Mar
        End Get
        Set(ByVal value As Double)
            MyRow.Mar = value
        End Set
    End Property

    Public Property Apr() As Double
        Get
            Return MyRow.Apr
        End Get
        Set(ByVal value As Double)
            MyRow.Apr = value
        End Set
    End Property

    Public Property May() As Double
        Get
            Return MyRow.May
        End Get
        Set(ByVal value As Double)
            MyRow.May = value
        End Set
    End Property

    Public Property Jun() As Double
        Get
            Return MyRow.Jun
        End Get
        Set(ByVal value As Double)
            MyRow.Jun = value
        End Set
    End Property

    Public Property Jul() As Double
        Get
            Return MyRow.Jul
        End Get
        Set(ByVal value As Double)
            MyRow.Jul = value
        End Set
    End Property

    Public Property Aug() As Double
        Get
            Return MyRow.Aug
        End Get
        Set(ByVal value As Double)
            MyRow.Aug = value
        End Set
    End Property

    Public Property Sep() As Double
        Get
            Return MyRow.Sep
        End Get
        Set(ByVal value As Double)
            MyRow.Sep = value
        End Set
    End Property

    Public Property Oct() As Double
        Get
            Return MyRow.Oct
        End Get
        Set(ByVal value As Double)
            MyRow.Oct = value
        End Set
    End Property

    Public Property Nov() As Double
        Get
            Return MyRow.Nov
        End Get
        Set(ByVal value As Double)
            MyRow.Nov = value
        End Set
    End Property

    Public Property Dec() As Double
        Get
            Return MyRow.Dec
        End Get
        Set(ByVal value As Double)
            MyRow.Dec = value
        End Set
    End Property

#End Region

End Class
