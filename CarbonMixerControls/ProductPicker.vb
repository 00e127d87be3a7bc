' A text box and button pair for choosing one product by name. Filter must be called first,
' because it stores the data source and product type that the button's selection dialog relies on.
' The dialog is limited by those values and opens with the current name selected. On OK the chosen
' name is stored and shown, and ProductChanged is raised. Activated fires when the button is
' clicked or the text box gets focus.
Imports CarbonMixerDataEngine.clsCmData
Imports CarbonMixerDataEngine

Public Class ProductPicker

#Region " Private Declarations "

    Private _cmData As CarbonMixerDataEngine.clsCmData

    Private _productType As SearchAndFilterControl.ProductType
    Private _energyObjectType As EnergyObjectType
    Private _nameOfProduct As String

#End Region

    Public Event Activated(ByVal sender As ProductPicker)
    Public Event ProductChanged(ByVal productName As String)

    ''' <summary>
    ''' Setting this updates the text box. It raises ProductChanged only for a non-Nothing value, so
    ''' clearing it with Nothing raises no event.
    ''' </summary>
    Public Property NameOfProduct() As String
        Get
            Return _nameOfProduct
        End Get
        Set(ByVal Value As String)
            _nameOfProduct = Value
            Me.TextBox.Text = _nameOfProduct
            If Not Value Is Nothing Then
                RaiseEvent ProductChanged(Me._nameOfProduct)
            End If
        End Set
    End Property

    ''' <summary>
    ''' This overload fixes the product type to EnergyObject and narrows the choice by the given
    ''' energy object type.
    ''' </summary>
    Public Sub Filter(ByVal energyObjectType As EnergyObjectType, ByVal cmData As CarbonMixerDataEngine.clsCmData)
        Me._productType = SearchAndFilterControl.ProductType.EnergyObject
        Me._energyObjectType = energyObjectType
        Me._cmData = cmData
        CreateToolTip()
    End Sub

    Public Sub Filter(ByVal productType As SearchAndFilterControl.ProductType, ByVal cmData As CarbonMixerDataEngine.clsCmData)
        Me._productType = productType
        ' Resets the energy object type to its default, since only the other overload uses it.
        Me._energyObjectType = Nothing
        Me._cmData = cmData

        CreateToolTip()
    End Sub

    Private Sub CreateToolTip()
        ' The tooltip is "Choose " followed by the enum member name, for example "Choose
        ' EnergyObject" after the energy-object overload.
        Dim toolTip As String = "Choose " & System.Enum.GetName(GetType(SearchAndFilterControl.ProductType), _productType)
        Me.ToolTip1.SetToolTip(Me, toolTip)
        Me.ToolTip1.SetToolTip(Me.Button, toolTip)
        Me.ToolTip1.SetToolTip(Me.TextBox, toolTip)
    End Sub

    Private Sub Button_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button.Click
        ' Activated fires before the dialog opens, even if the user then cancels.
        RaiseEvent Activated(Me)
        Dim energyObjectDialog As New SelectEnergyObjectDialog
        energyObjectDialog.Initialise(Me._cmData)
        energyObjectDialog.Filter(Me._productType, Me._energyObjectType)
        energyObjectDialog.NameOfProduct = Me._nameOfProduct
        Dim result As System.Windows.Forms.DialogResult = energyObjectDialog.ShowDialog
        ' On cancel the name stays as it was and no event is raised.
        If result = Windows.Forms.DialogResult.OK Then
            Me._nameOfProduct = energyObjectDialog.NameOfProduct
            Me.TextBox.Text = energyObjectDialog.NameOfProduct
            RaiseEvent ProductChanged(Me._nameOfProduct)
        End If
        ' A form shown with ShowDialog is not disposed when it closes, so it is released here.
        energyObjectDialog.Dispose()
    End Sub

    Private Sub TextBox_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox.GotFocus
        RaiseEvent Activated(Me)
    End Sub

End Class
