Imports System.Collections.ObjectModel
Imports CarbonMixerDataEngine

Public Class clsStateCondition
    'A clsStateCondition links a collection of clsStateQueries which, when taken together must all be true with an event which occurs if all of the conditions are met.
    Public EventName As String = "EventName"
    Public EventString As String = "EventString"

    Public Queries As New Collection(Of clsStateQuery)
    Public Points As Integer = 0
    Public ShownBefore As Boolean = False

    ''' <summary>
    ''' Each event carries EventString to its handlers; raising an event with no handler attached
    ''' does nothing.
    ''' </summary>
    Public Event ClientMessage(ByVal EventString As String)
    Public Event ShowHelpTopic(ByVal EventString As String)
    Public Event Warning(ByVal EventString As String)
    Public Event DisableScenarioInputWithWarning(ByVal EventString As String)

    Public Function isMet() As Boolean
        'Checks each query in this state condition - returns true if all queries are true, returns false immediately once one is found to be false.
        Dim sq As clsStateQuery
        ' A condition with no queries counts as met.
        isMet = True
        For Each sq In Queries
            If sq.isValid = False Then
                isMet = False
                Exit Function
            End If
        Next
    End Function

    Public Sub LaunchEvent()
        ' Set before raising, so a handler that checks conditions again will not fire this event a
        ' second time.
        ShownBefore = True
        Select Case Me.EventName
            Case "ClientMessage"
                RaiseEvent ClientMessage(Me.EventString)
            Case "ShowHelpTopic"
                RaiseEvent ShowHelpTopic(Me.EventString)
            Case "Warning"
                RaiseEvent Warning(Me.EventString)
            Case "DisableScenarioInputWithWarning"
                RaiseEvent DisableScenarioInputWithWarning(Me.EventString)
            Case Else
                ' ShownBefore is already set, so an unknown EventName gives this box only once
                ' through LaunchEventsWhereStateConditionsMet.
                MsgBox("Can't find state condition event: " & Me.EventName)
        End Select
    End Sub

    Public Function CommentOnState() As String
        'Supplies any feedback on the quality of the work done for the client
        ShownBefore = True
        Select Case Me.EventName
            ' Only ClientFeedback conditions give text. Any other name shows a box and returns an
            ' empty string, which CommentsOnFinalState still adds.
            Case "ClientFeedback"
                Return EventString
            Case Else
                MsgBox("Can't find state condition event: " & Me.EventName)
        End Select
        Return ""
    End Function
End Class
