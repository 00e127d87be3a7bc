''' <summary>
''' Converts the old Excel project (.cmp) and database (.cdb) files to the XML forms (.cmpx, .cdbx), written
''' beside the file chosen.
''' </summary>
Public Module FileUpgradeRoutines
    Public Sub ConvertCDBtoCDBX()
        convert("Carbon Mixer database (*.cdb)|*.cdb", "x")
    End Sub

    Public Sub ConvertCMPtoCMPX()
        convert("Carbon Mixer project (*.cmp)|*.cmp", "x")
    End Sub

    ''' <summary>
    ''' Asks for the old file, imports it and writes the dataset to the same name with the suffix added.
    ''' Returns the new file's name, or "" when the user cancels.
    ''' </summary>
    Private Function convert(ByVal filter As String, ByVal suffix As String) As String
        Dim dlg As New OpenFileDialog With {.Filter = filter}
        If dlg.ShowDialog() <> DialogResult.OK Then Return ""
        Dim ds As New dsCarbonMixerdb
        Call New ExcelImporter(ds, True).import(dlg.FileName)
        ds.WriteXml(dlg.FileName & suffix)
        Return dlg.FileName & suffix
    End Function
End Module
