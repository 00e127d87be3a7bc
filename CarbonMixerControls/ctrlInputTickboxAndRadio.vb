' Extends the tickbox input line with up to three radio options that qualify the ticked item.
' Initialise fills the option captions from the line data, hides any with no caption, and then
' runs the base initialisation. Any change to the tickbox, or an option becoming checked, calls
' UpdateEnergyItem. It works out a combined name and a 0/1 quantity, passes them to the base
' UpdateEnergyItem overload, and then enables the options only while the tickbox is ticked.
Imports CarbonMixerDataEngine
Imports serialisationDefinitions
Imports System.Windows.Forms



Public Class ctrlInputTickboxAndRadio
    Inherits CarbonMixerControls.ctrlInputTickbox


    Private _energyObjectName As String
    Private _quantity As Double


    Public ReadOnly Property energyObjectName() As String
        Get

            ' The name is the tickbox caption plus the caption of each option that is both checked
            ' and visible, joined with ", ". For example, "Boiler" with option 2 "Gas" checked
            ' gives "Boiler, Gas".
            _energyObjectName = EnergyItem.Text

            If Option1.Checked And Option1.Visible Then
                _energyObjectName = _energyObjectName & ", " & Option1.Text
            End If

            If Option2.Checked And Option2.Visible Then
                _energyObjectName = _energyObjectName & ", " & Option2.Text
            End If

            If Option3.Checked And Option3.Visible Then
                _energyObjectName = _energyObjectName & ", " & Option3.Text
            End If

            Return _energyObjectName
        End Get
    End Property

    Public ReadOnly Property quantity() As Double
        Get

            ' The quantity is an on/off flag: 1 when ticked and 0 otherwise, whichever option is
            ' chosen.
            If EnergyItem.Checked Then
                _quantity = 1
            Else
                _quantity = 0
            End If

            Return _quantity

        End Get
    End Property

    Public Overloads Sub Initialise(ByRef cmDataPassedIn As clsCmData, ByRef LineData As clsInputLineData, Optional ByRef HelpSystemPassedIn As HelpProvider = Nothing, Optional ByVal HelpTopicPassedIn As String = "")

        Option1.Visible = True
        Option2.Visible = True
        Option3.Visible = True


        Option1.Text = LineData.Option1
        Option2.Text = LineData.Option2
        Option3.Text = LineData.Option3

        ' An empty caption hides its option, so the name never gains a trailing ", " for an unused
        ' slot.
        If Option1.Text = "" Then Option1.Visible = False
        If Option2.Text = "" Then Option2.Visible = False
        If Option3.Text = "" Then Option3.Visible = False

        SetOptionsEnabledStatus()

        MyBase.Initialise(cmDataPassedIn, LineData, HelpSystemPassedIn, HelpTopicPassedIn)

    End Sub

    Public Overloads Sub UpdateEnergyItem()
        ' Both values are computed fresh from the controls at each call.
        UpdateEnergyItem(energyObjectName, quantity)
        SetOptionsEnabledStatus()
    End Sub

    Private Sub SetOptionsEnabledStatus()
        Option1.Enabled = EnergyItem.Checked
        Option2.Enabled = EnergyItem.Checked
        Option3.Enabled = EnergyItem.Checked
    End Sub

#Region " Specific things "

    Private Sub EnergyItem_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles EnergyItem.CheckedChanged
        UpdateEnergyItem()
    End Sub

    Private Sub Option1_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option1.CheckedChanged

        ' Switching radio buttons raises this event on both the cleared and the newly checked
        ' button, so only the checked one triggers an update.
        If CType(sender, RadioButton).Checked = False Then Exit Sub
        UpdateEnergyItem()
    End Sub


    Private Sub Option2_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option2.CheckedChanged

        If CType(sender, RadioButton).Checked = False Then Exit Sub
        UpdateEnergyItem()
    End Sub

    Private Sub Option3_CheckedChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Option3.CheckedChanged

        If CType(sender, RadioButton).Checked = False Then Exit Sub
        UpdateEnergyItem()
    End Sub

#End Region

#Region " Spare, generic (?) things "

    ''' <param name="i">Option number [1-3]</param>
    Default Public ReadOnly Property GetOption(ByVal i As Integer) As RadioButton
        Get
            ' Indices 1 to 3 map directly to the options, and any other value throws.
            Select Case i
                Case 1 : Return Option1
                Case 2 : Return Option2
                Case 3 : Return Option3
                Case Else : Throw New System.Exception("Options 1-3 only are available")
            End Select
        End Get
    End Property

#End Region

End Class
