Imports System.IO

''' <summary>
''' The jobs that hand over to a mail client or browser, up to the hand-over: Get Quotes on the example project.
''' </summary>
Public Class HandOverTests

    ''' <summary>
    ''' One box per energy object of the project, then per product of its buildings; ticked and enabled only
    ''' where the supplier has an e-mail address.
    ''' </summary>
    <Fact>
    Public Sub GetQuotesListsTheProjectsObjectsAndProductsEnabledWhereTheSupplierHasAnEmail()
        Dim cmData As clsCmData = New ProjectFile(Path.Combine(FileManager.EXAMPLES_PATH, "Example Project.cmpx")).CmData
        Dim dialog As New CarbonMixerControls.GetQuotesDialog
        Dim boxes As String() = Nothing
        Using timer As New Timer With {.Interval = 300}
            AddHandler timer.Tick,
                Sub()
                    boxes = AllControls(dialog).OfType(Of CheckBox).Select(Function(b) b.Text & If(b.Enabled AndAlso b.Checked, " +", " -")).ToArray()
                    dialog.CancelButton.PerformClick()
                End Sub
            timer.Start()
            dialog.ShowDialog(cmData)
        End Using
        Assert.Equal({"Semi-detached house -", "Boiler gas domestic, 78% efficient, 15kW +", "Grid -", "Grid Export -",
                      "PV array, 2.5 kWp, south facing, 30 degrees +", "Solar hot water, flat plate, 4 m2, south facing, 30 degrees +",
                      "Double glazing, air filled +", "SAP +", "SAP low energy +", "Loft insulation, mineral wool +",
                      "Cavity wall insulation, mineral wool +", "Floor insulation, rigid foam board +"}, boxes)
    End Sub

    Private Shared Function AllControls(ByVal parent As Control) As IEnumerable(Of Control)
        Return parent.Controls.Cast(Of Control).SelectMany(Function(c) {c}.Concat(AllControls(c)))
    End Function
End Class
