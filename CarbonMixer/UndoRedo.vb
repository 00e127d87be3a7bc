Imports C5
Imports CarbonMixerDataEngine

''' <summary>
''' Keeps undo and redo histories of ICommand, newest last, each capped at _MaxStackSize entries.
''' </summary>
Public Class UndoRedo
    Private undoStack As New C5.LinkedList(Of ICommand)
    Private redoStack As New C5.LinkedList(Of ICommand)

    Private Const MAX_UNDO_SIZE As Integer = 8

    Private _MaxStackSize As Integer
    Private fn As Integer = 1
    Public Trace As Boolean = False

    Private _paused As Boolean = False

    Private _initialState As clsCmData

    Public Sub Pause()
        _paused = True
    End Sub

    Public Sub Unpause()
        _paused = False
    End Sub

    Public Sub New()
        _MaxStackSize = MAX_UNDO_SIZE
    End Sub

    Public Sub Disable()
        ' A cap of 0 makes AddToUndoStack ignore commands, and Enable does not bring back the
        ' cleared history.
        _MaxStackSize = 0
        undoStack.Clear()
        redoStack.Clear()
    End Sub

    Public Sub Enable()
        _MaxStackSize = MAX_UNDO_SIZE
    End Sub

    Public Function IsEnabled() As Boolean
        'allow commands to use this method to check if they should log themselves
        Return (_MaxStackSize > 0)
    End Function

    Public Sub AddToUndoStack(ByVal cmd As ICommand)
        'Add a command to the undo stack
        'Any items in the redo stack must be discarded
        If _MaxStackSize = 0 Or _paused Then Return
        undoStack.InsertLast(cmd)
        ' Trimming after the insert means a ninth command evicts the oldest once eight are held.
        trimStack(undoStack)
        redoStack.Clear()
    End Sub

    Public Sub Undo()
        If undoStack.Count > 0 Then
            Dim cmd As ICommand
            Dim warning As String
            ' Undo entries must be CommandBase for this cast. An empty warning undoes without
            ' asking, and answering No leaves both stacks unchanged.
            warning = CType(undoStack.Last, CommandBase).warning

            If warning <> String.Empty Then
                If MsgBox(warning, MsgBoxStyle.YesNo) = MsgBoxResult.No Then Return
            End If

            cmd = undoStack.RemoveLast()
            cmd.undo()
            redoStack.InsertLast(cmd)
            trimStack(redoStack)
        End If
    End Sub

    Public Sub Redo()
        If redoStack.Count > 0 Then
            Dim cmd As ICommand
            cmd = redoStack.RemoveLast()
            ' Redo goes straight onto the undo stack and bypasses AddToUndoStack, so the redo list
            ' is kept and pausing has no effect.
            cmd.run()
            undoStack.InsertLast(cmd)
            trimStack(undoStack)
        End If
    End Sub

    Public Function UndoStackSize() As Integer
        Return undoStack.Count
    End Function

    Public Function RedoStackSize() As Integer
        Return redoStack.Count
    End Function

    Private Sub trimStack(ByVal stack As C5.LinkedList(Of ICommand))
        While (stack.Count > _MaxStackSize)
            ' Entries are inserted last, so removing the first drops the oldest.
            stack.RemoveFirst()
        End While
    End Sub

    ''' <summary>
    ''' Cache the initial state so that GeneratePreviousState() can be run
    ''' in the first Default command. 
    ''' </summary>
    ''' <param name="cmdata"></param>
    ''' <remarks></remarks>
    Public Sub SetInitialState(ByVal cmdata As clsCmData)
        ' This must be set before GeneratePreviousState runs with no CommandDefault on the undo
        ' stack, because it is cloned then.
        _initialState = cmdata
    End Sub

    Public Function GeneratePreviousState() As clsCmData
        'find the last "Default" command type in the Undo stack
        'and run previous Undo commands up until that point.
        'In generating multiple copies of the CmData, undo/redo
        'has grossly inefficient memory usage.

        'If the command is a NON-default command, it might have stored state on the Undo stack. 
        'Start with the previous state.

        Dim pos As Integer
        pos = GetPreviousCmDataPosition()

        Dim previousState As clsCmData

        If pos = -1 Then
            previousState = _initialState.deepClone
        Else
            Dim cmd As ICommand
            cmd = undoStack(pos)
            previousState = CType(cmd, CommandBase).CmData.deepClone
        End If

        ' With an undo stack of [A, D, B, C] and D the last CommandDefault, pos is 1, and a clone
        ' of D's CmData is replayed through B and C.
        For i As Integer = pos + 1 To undoStack.Count - 1
            Dim cmd As ICommand
            cmd = undoStack(i)

            If TypeOf cmd Is CommandDefault Then
                Exit For
            End If

            Dim cmBase As CommandBase
            cmBase = CType(cmd, CommandBase)

            Dim cmToRestore As clsCmData
            cmToRestore = cmBase.CmData

            ' Each command runs against the clone and then gets its own CmData back, so the stored
            ' history stays untouched.
            cmBase.CmData = previousState
            cmd.run()

            'restore state
            cmBase.CmData = cmToRestore

        Next

        Return previousState
    End Function

    Private Function GetPreviousCmDataPosition() As Integer
        'Search down through the Undo stack to find the last CmData

        If undoStack.Count > 0 Then
            Dim i As Integer
            Dim cmd As ICommand
            For i = undoStack.Count - 1 To 0 Step -1
                cmd = undoStack(i)
                'has CmData
                If TypeOf cmd Is CommandDefault Then
                    Return i
                End If
            Next
        End If

        Return -1
    End Function

    Private Sub logState(ByVal state1 As clsCmData, ByVal state2 As clsCmData, ByVal msg As String)
        'Log data changes from state1 to state2 to XML files to identify why it's not undoing
        If state1 IsNot Nothing Then state1.dsCarbonMixer.WriteXml("undoState" & fn & "-" & msg & "-from.xml")
        If state2 IsNot Nothing Then state2.dsCarbonMixer.WriteXml("undoState" & fn & "-" & msg & "-to.xml")
        fn += 1
    End Sub

    Public Function UndoTooltip() As String
        If UndoStackSize() > 0 Then
            Return "Undo " & undoStack.Last.tooltip
        Else
            Return String.Empty
        End If
    End Function

    Public Function RedoTooltip() As String
        If RedoStackSize() > 0 Then
            Return "Redo " & redoStack.Last.tooltip
        Else
            Return String.Empty
        End If
    End Function


End Class
