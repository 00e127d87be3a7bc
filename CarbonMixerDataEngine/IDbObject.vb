''' <summary>
''' Contract for objects that expose their backing row and can create a copy of themselves.
''' </summary>
Public Interface IDbObject(Of RowType, ObjectType)
    Function MyRow() As RowType
    Function CreateCopy() As ObjectType
End Interface
