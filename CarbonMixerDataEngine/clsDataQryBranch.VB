Imports System.Collections.ObjectModel

Public Class clsDataQryBranch
    Public name As String        '<summary>contains the name of the summary variable or category column</summary>

    Public colToShowWithName As Integer       '<summary> nth column of data row, to be pre- or post-pended to the name of the variable or category</summary>
    Public hideNameColInData As Boolean      '<summary> hide the category name column in the data view (can be used for qryTblSystemPhase_Sorted and subdata.Count = 0</summary>
    Public sqlPart1 As String    '<summary>part 1 of sql string containing col1, col2 etc</summary>
    Public sqlPart2 As String    '<summary>part 2 of sql string containing where and order </summary>
    Public sqlSearchColumn As String        '<summary> equivalent to column(col).columname. If blank: use colToShowWithName. Column to use in search string. Use nothing for first column (of results).</summary> 
    Public subData As New Collection(Of clsDataQryBranch)

End Class
