' Stand-in for ComponentOne C1Excel (C1.C1Excel): reads .xls/.xlsx workbooks through the ExcelDataReader package.
Imports System.IO
Imports ExcelDataReader

Namespace C1.C1Excel

    ''' <summary>
    ''' A workbook read whole by Load; its sheets are found by name.
    ''' </summary>
    Public Class C1XLBook
        Public ReadOnly Property Sheets As New Dictionary(Of String, XLSheet)

        Public Sub Load(ByVal fileName As String)
            Sheets.Clear()
            Using stream As FileStream = File.OpenRead(fileName), reader As IExcelDataReader = ExcelReaderFactory.CreateReader(stream)
                Do
                    Dim sheet As New XLSheet(reader.Name)
                    While reader.Read()
                        Dim values(reader.FieldCount - 1) As Object
                        reader.GetValues(values)
                        sheet.Rows.Add(values)
                    End While
                    Sheets(sheet.Name) = sheet
                Loop While reader.NextResult()
            End Using
        End Sub
    End Class

    ''' <summary>
    ''' One worksheet's cell values, row and column counted from 0 (cell A1 is (0, 0)).
    ''' </summary>
    Public Class XLSheet
        Public ReadOnly Property Name As String
        Public ReadOnly Property Rows As New List(Of Object())

        Friend Sub New(ByVal name As String)
            Me.Name = name
        End Sub

        ''' <summary>
        ''' A cell outside the used range is empty.
        ''' </summary>
        Default Public ReadOnly Property Item(ByVal row As Integer, ByVal col As Integer) As XLCell
            Get
                If row < Rows.Count AndAlso col < Rows(row).Length Then Return New XLCell(Rows(row)(col))
                Return New XLCell(Nothing)
            End Get
        End Property
    End Class

    ''' <summary>
    ''' A cell's value: a number is a Double, text a String, an empty cell Nothing.
    ''' </summary>
    Public Class XLCell
        Public ReadOnly Property Value As Object

        Friend Sub New(ByVal value As Object)
            Me.Value = value
        End Sub
    End Class

End Namespace
