Imports System.Reflection

''' <summary>
''' Loads a sequence of objects, such as anonymous LINQ results, into a DataTable: a column for each
''' public field and property of T (one "Value" column when T is a scalar such as Double) and a row
''' for each item. Columns already in the given table are filled by name; missing ones are added.
''' </summary>
Public Class ObjectShredder(Of T)
    Private ReadOnly _members As MemberInfo()

    Public Sub New()
        Dim props = GetType(T).GetProperties(BindingFlags.Public Or BindingFlags.Instance).Where(Function(p) p.GetIndexParameters().Length = 0)
        _members = GetType(T).GetFields(BindingFlags.Public Or BindingFlags.Instance).Cast(Of MemberInfo)().Concat(props).ToArray()
    End Sub

    ''' <summary>
    ''' Without a table a new one named after T is made. Without options rows are added as unchanged.
    ''' </summary>
    Public Function Shred(ByVal source As IEnumerable(Of T), ByVal table As DataTable, ByVal options As LoadOption?) As DataTable
        If table Is Nothing Then table = New DataTable(GetType(T).Name)
        Dim valueType As Type = If(Nullable.GetUnderlyingType(GetType(T)), GetType(T))
        Dim isScalar As Boolean = Type.GetTypeCode(valueType) <> TypeCode.Object
        If isScalar Then
            addColumn(table, "Value", valueType)
        Else
            For Each m As MemberInfo In _members
                addColumn(table, m.Name, If(TypeOf m Is FieldInfo, CType(m, FieldInfo).FieldType, CType(m, PropertyInfo).PropertyType))
            Next
        End If

        table.BeginLoadData()
        For Each item As T In source
            Dim values(table.Columns.Count - 1) As Object
            If isScalar Then
                values(table.Columns("Value").Ordinal) = toCell(item)
            Else
                For Each m As MemberInfo In _members
                    Dim v As Object = If(TypeOf m Is FieldInfo, CType(m, FieldInfo).GetValue(item), CType(m, PropertyInfo).GetValue(item, Nothing))
                    values(table.Columns(m.Name).Ordinal) = toCell(v)
                Next
            End If
            If options.HasValue Then
                table.LoadDataRow(values, options.Value)
            Else
                table.LoadDataRow(values, True)
            End If
        Next
        table.EndLoadData()
        Return table
    End Function

    Private Shared Sub addColumn(ByVal table As DataTable, ByVal name As String, ByVal type As Type)
        If Not table.Columns.Contains(name) Then
            table.Columns.Add(name, If(Nullable.GetUnderlyingType(type), type))
        End If
    End Sub

    Private Shared Function toCell(ByVal value As Object) As Object
        Return If(value Is Nothing, DBNull.Value, value)
    End Function
End Class
