Imports System.Collections.ObjectModel

Public Class clsInputProject
    'Holds info for a project - an amalgamation of data which used to be stored across clsDemandSupplyInputs and clsUISetupData

    Public ProjectName As String = "My Project"
    Public ProjectType As String = "Standard"
    Public ProjectDescription As String = "My Project Description"
    Public ProjectDetails As String = "My Project Details"
    Public ProjectChallenge As String = ""
    Public ProjectMaxTime As Integer = 60
    Public ClientName As String = "Contact name"
    Public ClientTitle As String = "Client title"
    Public ClientDetails As String = "Client details"
    Public Instruction1DemandItems As String = ""
    Public Instruction2DemandItems As String = ""
    Public Instruction1SupplyItems As String = ""
    Public Instruction2SupplyItems As String = ""
    Public Instruction1Results As String = ""
    Public Instruction2Results As String = ""

    Public DemandItems As New Collection(Of clsInputLineData)
    Public SupplyItems As New Collection(Of clsInputLineData)
    Public StateConditions As New Collection(Of clsStateCondition)
    Public FinalConditions As New Collection(Of clsStateCondition)
    Public ReportAcknowledgement As String = "Thankyou - I've just received your report. I'll read it then write some feedback for you."
    Public Targets As New Collection(Of clsTarget)

    Public Sub LaunchEventsWhereStateConditionsMet()
        'If the conditions are met for any state conditions in the state model which have not yet triggered their event, they event is triggered.
        Dim stateCondition As clsStateCondition
        For Each stateCondition In StateConditions
            ' ShownBefore makes each event fire at most once, even if its condition stays met on
            ' later checks.
            If stateCondition.ShownBefore = False Then
                If stateCondition.isMet Then
                    stateCondition.LaunchEvent()
                End If
            End If
        Next
    End Sub

    Public Function CommentsOnFinalState() As Collection(Of String)
        Dim sc As clsStateCondition
        CommentsOnFinalState = New Collection(Of String)
        'Use FinalConditions to find out how well the user did - the results of their work.
        For Each sc In FinalConditions
            ' Every met final condition adds its comment. CommentOnState also sets ShownBefore on
            ' that condition.
            If sc.isMet Then
                CommentsOnFinalState.Add(sc.CommentOnState)
            End If
        Next
    End Function

    Public Function PointsForFinalState() As Integer
        Dim sc As clsStateCondition

        ' Sum of Points over the met final conditions; zero when none are met or FinalConditions
        ' is empty.
        PointsForFinalState = 0

        For Each sc In FinalConditions
            If sc.isMet Then
                PointsForFinalState += sc.Points
            End If
        Next

    End Function
End Class
