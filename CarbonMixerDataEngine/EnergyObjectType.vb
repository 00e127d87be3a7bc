Imports System.Collections.ObjectModel
Imports Common

''' <summary>
''' Enum-like type in which each instance adds itself to List when it is built. The first name
''' carries a numeric prefix that gives the precedence, for example "30-Boiler" gives 30.
''' </summary>
Public Class EnergyObjectType
    Inherits ExtendedEnum

    ' --- 
    ' --- Properties
    ' --- 

    ''' <summary>
    ''' Numeric value for precedence
    ''' </summary>
    Private _precedenceValue As Integer

    ''' <summary>
    ''' Alternative names
    ''' </summary>
    Private _altNames As Collection(Of String) = Nothing


    ' --- 
    ' --- Enum-like list of values 
    ' --- 

    Public Shared List As New ArrayList

    ''' <summary>
    ''' List is declared above these fields, and shared fields start up in the order they are
    ''' written, so List already exists when each constructor adds itself.
    ''' </summary>
    Public Shared ReadOnly Building As New EnergyObjectType(0, "10-Building", "Building Demand", "Building or other energy demand")

    Public Shared ReadOnly PV As New EnergyObjectType(1, "20-PV", "PV", "Photovoltaic array")

    Public Shared ReadOnly SHW As New EnergyObjectType(2, "20-SHW", "SHW", "Solar hot water")

    Public Shared ReadOnly Wind As New EnergyObjectType(3, "20-Wind", "Wind", "Wind turbine array")

    Public Shared ReadOnly Boiler As New EnergyObjectType(4, "30-Boiler", "Boiler", "Boiler")

    Public Shared ReadOnly HeatPump As New EnergyObjectType(5, "30-HeatPump", "Heat Pump", "Heat Pump")

    Public Shared ReadOnly CHP As New EnergyObjectType(6, "32-CHP", "CHP", "Combined heat and power or tri-generation")

    Public Shared ReadOnly Grid As New EnergyObjectType(7, "36-Grid", "Electricity Grid", "National electrical grid")

    ''' <summary>
    ''' GridExport has the same first name as Grid but no description, so EnergyObjectTypeDesc falls
    ''' back to "Grid Export".
    ''' </summary>
    Public Shared ReadOnly GridExport As New EnergyObjectType(8, "36-Grid", "Grid Export")

    Public Shared ReadOnly Unknown As New EnergyObjectType(999, "999-Unknown", "Unknown", "Unknown energy system")


    ' --- 
    ' --- Methods 
    ' --- 

    ''' <summary>
    ''' Constructor
    ''' </summary>
    Private Sub New(ByVal myValue As Integer, ByVal ParamArray myNames() As String)

        ' At least one name is needed, and the first must start with an integer followed by "-",
        ' or construction throws.
        MyBase.New(myValue, myNames(0))

        ' Split the name if "99-"" is included before values.Building, for instance.
        ' Then add all the alt names, if they exist.
        _precedenceValue = extractPrecedenceValue(myNames(0))
        ' A single name leaves an empty list, so the name and description getters fall back.
        If myNames.Length > 0 Then
            _altNames = New Collection(Of String)
            For ii As Integer = 1 To myNames.Length - 1
                _altNames.Add(myNames(ii))
            Next
        End If

        ' Add this to the list of beasties
        List.Add(Me)

    End Sub

    ''' <summary>
    ''' The first of the name choices in the list...usually the extended name.
    ''' </summary>
    ''' <remarks></remarks>
    Public Function EnergyObjectTypeName() As String
        ' The first alternative name, for example "Building Demand" for Building.
        If _altNames IsNot Nothing AndAlso _altNames.Count > 0 Then
            Return _altNames(0)
        Else
            Return Me.ToString()
        End If
    End Function

    Public Function EnergyObjectTypeDesc() As String
        ' The second alternative name, for example "Building or other energy demand". Without one
        ' it falls back to the type name.
        If _altNames IsNot Nothing AndAlso _altNames.Count > 1 Then
            Return _altNames(1)
        Else
            Return EnergyObjectTypeName()
        End If
    End Function

    ''' <summary>
    ''' Only Value is compared, and obj must be an EnergyObjectType.
    ''' </summary>
    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean
        ' Overriden to ensure we get pure integer comparison
        Return Me.Value = DirectCast(obj, EnergyObjectType).Value
    End Function


    ' --- 
    ' --- Shared methods 
    ' --- 

    ''' <summary>
    ''' Reflexive casting operator. Takes an integer and returns an EnergyObjectType.
    ''' </summary>
    Shared Function fromInt(ByVal i As Integer) As EnergyObjectType

        ' Looks up by the numbers given in the declarations above, for example 999 for Unknown.
        Return ExtendedEnum.findValueInList(i, List)

    End Function

    ''' <summary>
    ''' Takes a string and returns a EnergyObjectType
    ''' </summary>
    Shared Function fromString(ByVal s As String) As EnergyObjectType

        ' Look through list for a matching name
        For Each eoType As EnergyObjectType In List
            ' Case-sensitive, and the first match in List wins, so the order of the declarations
            ' decides which type is returned when names overlap.
            If s.Equals(eoType.ToString()) OrElse eoType.matchesAltName(s) Then
                Return eoType
            End If
        Next

        ' Otherwise, throw an exception
        Throw New ArgumentOutOfRangeException(s & " is not a valid type of EnergyObject")

    End Function

    Private Function matchesAltName(ByVal s As String) As Boolean
        If _altNames IsNot Nothing Then
            For Each n As String In _altNames
                If s.Equals(n) Then
                    Return True
                End If
            Next
        End If
        Return False
    End Function

    Public ReadOnly Property PrecedenceValue() As Integer
        Get
            Return _precedenceValue
        End Get
    End Property
    Private Function extractPrecedenceValue(ByVal s As String) As Integer
        Dim index As Integer = s.IndexOf("-")
        ' "32-CHP" gives 32. A name without "-" throws here.
        Return CInt(s.Substring(0, index))
    End Function

    ''' <summary>
    ''' Checks the mapping both ways between this type and tblEnergyObjectTypes. errorMessage is set
    ''' only when the result is False.
    ''' </summary>
    Public Shared Function IsConsistentWithDatabase(ByVal ds As dsCarbonMixerdb, ByRef errorMessage As String) As Boolean

        If Not allTableRowsMapToAnEnumValue(ds, errorMessage) Then
            Return False
        End If

        If Not allEnumValuesMapToATableRow(ds, errorMessage) Then
            Return False
        End If

        Return True

    End Function

    ''' <summary>
    ''' Check that every line in the ds.tblEnergyObjectTypes maps into a value in the enum list
    ''' </summary>
    Private Shared Function allTableRowsMapToAnEnumValue(ByVal ds As dsCarbonMixerdb, ByRef errorMessage As String) As Boolean

        For Each row In ds.tblEnergyObjectTypes

            ' Look up the enum value
            Dim theType As EnergyObjectType
            Try
                theType = EnergyObjectType.fromString(row.EnergyObjectType)

                ' Check that this is also in the list
                If List.Contains(theType) = False Then
                    errorMessage = theType.ToString() & " not in the enum list"
                    Return False
                End If

                ' Check that theType params match those of the row
                If row.EnergyObjectType.Equals(theType.ToString()) = False Then
                    errorMessage = "Mismatch on EnergyObjectType for " & row.EnergyObjectType
                    Return False
                End If
                If row.EnergyObjectTypeDesc.Equals(theType.EnergyObjectTypeDesc()) = False Then
                    errorMessage = "Mismatch on EnergyObjectTypeDesc for " & row.EnergyObjectType
                    Return False
                End If
                If row.EnergyObjectTypeName.Equals(theType.EnergyObjectTypeName()) = False Then
                    errorMessage = "Mismatch on EnergyObjectName for " & row.EnergyObjectType
                    Return False
                End If

            Catch ex As ArgumentOutOfRangeException

                ' Not found in the list
                errorMessage = row.EnergyObjectType & " not defined in the enum"
                ' fromString reports an unknown name with ArgumentOutOfRangeException, which is
                ' turned into a message here.
                Return False

            End Try

        Next

        Return True

    End Function

    ''' <summary>
    ''' Check that every value in the enum maps into a value in the tblEnergyObjectTypes
    ''' </summary>
    Private Shared Function allEnumValuesMapToATableRow(ByVal ds As dsCarbonMixerdb, ByRef errorMessage As String) As Boolean

        For Each theType As EnergyObjectType In EnergyObjectType.List

            Dim row As dsCarbonMixerdb.tblEnergyObjectTypesRow
            ' Looked up by the key column of tblEnergyObjectTypes.
            row = ds.tblEnergyObjectTypes.FindByEnergyObjectType(theType.ToString())

            If row Is Nothing Then
                errorMessage = theType.ToString() & " not defined in tblEnergyObjectTypes"
                Return False
            End If

        Next

        Return True

    End Function


End Class
