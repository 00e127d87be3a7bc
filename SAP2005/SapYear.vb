Imports Common

Public Class SapYear
    Inherits ExtendedEnum

#Region "Member data and constructor"

    Public Shared List As New ArrayList
    ''' <summary>
    ''' Shared fields initialise in textual order, so this dictionary and List must stay above the
    ''' instances that add themselves to them.
    ''' </summary>
    Private Shared improvementFactors As _
      New Dictionary(Of SapYear, Double)

    Public Shared ReadOnly Sap2006 As New SapYear(0, "2006", _
      0.8)

    Public Shared ReadOnly Sap2010 As New SapYear(1, "2010", _
      0.6)

    ''' <summary>
    ''' These factors are used to predict the change in cost of future fuel prices if they follow 
    ''' recent experience.  Recent experience is agreed between BRE and DCLG to be based upon 
    ''' a rate of change of cost from general inflation in the UK up to 1.6%pa and actual fuel prices 
    ''' as published by DECC over the period 1996 to 2009
    ''' </summary>
    Private Sub New(ByVal myValue As Integer, _
      ByVal myName As String, ByVal improvementFactor As Double)

        MyBase.New(myValue, myName)
        List.Add(Me)
        improvementFactors.Add(Me, improvementFactor)
    End Sub

#End Region

    Public Function ImprovementFactor() As Double
        Return improvementFactors(Me)

    End Function

    ''' <summary>
    ''' The match against each value's ToString is case-sensitive. Unknown text throws, and Nothing
    ''' throws from s.Equals.
    ''' </summary>
    Public Shared Function fromString(ByVal s As String) As SapYear
        For Each val As SapYear In List
            If s.Equals(val.ToString) Then
                Return val
            End If
        Next
        Throw New ArgumentOutOfRangeException(s & _
          " is not a valid type of SapYear")
    End Function

End Class
