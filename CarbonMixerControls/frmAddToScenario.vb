' Shows a dialog with three rich text boxes describing ways to add an item to a scenario, and
' reports OK or Cancel through DialogResult. The caller passes the scenario name and energy object
' type to DoSubstitutions. That method hands each box to DoSubstitution, which swaps the
' placeholder tokens in the box text for those values and bolds the first inserted copy of each.
' Tooltips for the boxes are set when the form loads.
Imports System.Windows.Forms

Public Class frmAddToScenario

#Region "Class Level Variables"
    Private Const _SCENARIONAME_ As String = "<ScenarioName>"
    Private Const _ENERGYOBJECTTYPE_ As String = "<EnergyObjectType>"
    Private toolTip As ToolTip = New ToolTip()

#End Region

#Region "Suboutines"

    Private Sub frmAddToScenario_Load(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Load

        InitialiseTooltips()

    End Sub


    Public Sub DoSubstitutions(ByVal scenarioName As String, ByVal energyObjectType As String)

        DoSubstitution(Me.RichTextBox1, _SCENARIONAME_, scenarioName)
        DoSubstitution(Me.RichTextBox2, _SCENARIONAME_, scenarioName)
        DoSubstitution(Me.RichTextBox3, _SCENARIONAME_, scenarioName, _ENERGYOBJECTTYPE_, energyObjectType)

    End Sub
    ''' <summary>
    ''' Args are read as placeholder/replacement pairs, and a trailing unpaired value is ignored.
    ''' The first loop replaces every occurrence of each placeholder and records where its first
    ''' replacement starts; the second loop bolds those spans.
    ''' </summary>
    Private Sub DoSubstitution(ByVal richTextBox As RichTextBox, ByVal ParamArray args() As String)

        With richTextBox
            Dim i, j, pos As Integer
            Dim oldText, replaceText, before As String
            Dim positions(args.Length \ 2) As Integer
            For i = 0 To args.Length - 1 Step 2
                If i + 1 < args.Length Then
                    oldText = args(i)
                    replaceText = args(i + 1)
                    ' Earlier substituted names shift when this placeholder occurs before them.
                    For j = 0 To i \ 2 - 1
                        If positions(j) >= 0 Then
                            before = .Text.Substring(0, positions(j))
                            ' Example: in "<EnergyObjectType> for <ScenarioName>", the name "Base"
                            ' is recorded at 23. Replacing the 18-character type token before it
                            ' with "Gas" shifts it by 1 × (3 − 18) = −15, so "Base" sits at 8 in
                            ' "Gas for Base".
                            positions(j) += ((before.Length - before.Replace(oldText, "").Length) \ oldText.Length) * (replaceText.Length - oldText.Length)
                        End If
                    Next
                    ' This is taken before Replace because text ahead of the first occurrence does
                    ' not change, so the replacement will begin here. It is -1 when the token is
                    ' absent, which skips the bolding.
                    positions(i \ 2) = .Text.IndexOf(oldText)
                    .Text = .Text.Replace(oldText, replaceText)
                End If
            Next
            For i = 0 To args.Length - 1 Step 2
                If i + 1 < args.Length Then
                    replaceText = args(i + 1)
                    ' Only the first substituted occurrence is bolded.
                    pos = positions(i \ 2)
                    If pos >= 0 Then
                        .Select(pos, replaceText.Length)
                        ' Builds a new font from the selection's font with Bold as its only style.
                        .SelectionFont = New System.Drawing.Font(.SelectionFont, FontStyle.Bold)
                    End If
                End If
            Next
        End With
    End Sub

    Private Sub InitialiseTooltips()
        ' Delays are in milliseconds, and ShowAlways keeps tips visible while the form is
        ' inactive.
        toolTip.AutoPopDelay = 5000
        toolTip.InitialDelay = 250
        toolTip.ReshowDelay = 250
        toolTip.ShowAlways = True
        toolTip.SetToolTip(Me.RichTextBox1, "Add item to the current scenario")
        toolTip.SetToolTip(Me.RichTextBox2, "Make a copy of the current scenario and add this item to it")
        toolTip.SetToolTip(Me.RichTextBox3, "Make a copy of the current scenario, delete any items of the same type, and add this item to it")

    End Sub

#End Region

#Region "Button events"

    Private Sub btnCancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnCancel.Click
        Me.DialogResult = DialogResult.Cancel
        Me.Close()

    End Sub

    Private Sub btnOk_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnOk.Click

        ' Setting DialogResult before Close lets the code that showed the dialog read which button
        ' ended it.
        Me.DialogResult = DialogResult.OK
        Me.Close()

    End Sub


#End Region

End Class
