''' <summary>
''' Each value here must match the text of a row in tblEditorTypes exactly, so renaming one changes
''' what it maps to.
''' </summary>
Public Class EditorType
    'List of items that map into tblEditorTypes in the database

    Public Const WindSimple As String = "Simple Wind Turbine"
    Public Const PVSimple As String = "Simple PV System"
    Public Const PVCustom As String = "Custom PV System"
    Public Const SHWSimple As String = "Simple SHW System"
    Public Const SAPImport As String = "SAP Import"
    Public Const DomesticBuilding As String = "Domestic Building"

End Class
