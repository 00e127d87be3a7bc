''' <summary>
''' Title bar of the energy object explorer, with a button that asks for a new energy object and one that
''' closes the explorer.
''' </summary>
Public Class EnergyObjectExplorerBanner
    Inherits System.Windows.Forms.UserControl

    Public Event Closed()
    Public Event NewEnergyObjectButtonClicked()

    Private ReadOnly strip As New ToolStrip With {.GripStyle = ToolStripGripStyle.Hidden, .Dock = DockStyle.Fill}

    Public Sub New()
        Dim title As New ToolStripLabel("Energy Object Explorer") With {.Font = New Font(Font, FontStyle.Bold)}
        Dim newButton As New ToolStripButton("New Energy Object...")
        Dim closeButton As New ToolStripButton("Close") With {.Alignment = ToolStripItemAlignment.Right}
        AddHandler newButton.Click, Sub() RaiseEvent NewEnergyObjectButtonClicked()
        AddHandler closeButton.Click, Sub() RaiseEvent Closed()
        strip.Items.Add(title)
        strip.Items.Add(newButton)
        strip.Items.Add(closeButton)
        Controls.Add(strip)
    End Sub
End Class
