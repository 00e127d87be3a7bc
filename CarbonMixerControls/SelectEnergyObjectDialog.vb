' Wraps a search-and-filter control in a dialog that returns one product name. Selecting an item
' stores its name and enables OK, while picking an item stores it and closes with OK at once.
' NameOfProduct carries a name in before showing and out afterwards.
Imports CarbonMixerDataEngine

Public Class SelectEnergyObjectDialog


    ''' <summary>
    ''' Call this before showing the dialog so the control has data to list.
    ''' </summary>
    Public Sub Initialise(ByVal cmData As clsCmData)
        Me.SearchAndFilterControl.CmData = cmData
        Me.SearchAndFilterControl.HideTreeAndBanner = True
    End Sub

    Public Sub Filter(ByVal productType As SearchAndFilterControl.ProductType, ByVal energyObjectType As EnergyObjectType)
        Me.SearchAndFilterControl.Filter(productType, energyObjectType)
    End Sub

    Public Sub Filter(ByVal energyObjectType As EnergyObjectType)
        Me.SearchAndFilterControl.Filter(energyObjectType)
    End Sub

    Private Sub SearchAndFilterControl_ItemSelected(ByVal type As SearchAndFilterControl.ProductType, ByVal name As String) Handles SearchAndFilterControl.ItemSelected
        _productName = name
        Me.OK_Button.Enabled = True
    End Sub

    ''' <summary>
    ''' Picking confirms straight away, so it sets the result itself instead of waiting for OK.
    ''' </summary>
    Private Sub SearchAndFilterControl_ItemPicked(ByVal type As SearchAndFilterControl.ProductType, ByVal name As String) Handles SearchAndFilterControl.ItemPicked
        _productName = name
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub


    Private _productName As String

    ''' <summary>
    ''' A name set before showing is scrolled into view on Shown. After Cancel this may still hold
    ''' the last selected name, so check DialogResult first.
    ''' </summary>
    Public Property NameOfProduct() As String
        Get
            Return _productName
        End Get
        Set(ByVal value As String)
            _productName = value
        End Set
    End Property

    Private Sub OK_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OK_Button.Click
        DialogResult = Windows.Forms.DialogResult.OK
        Me.Close()
    End Sub

    Private Sub Cancel_Button_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Cancel_Button.Click
        DialogResult = Windows.Forms.DialogResult.Cancel
        Me.Close()
    End Sub

    Private Sub SelectEnergyObjectDialog_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Me.SearchAndFilterControl.EnsureVisible(_productName)
    End Sub
End Class
