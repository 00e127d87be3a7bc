Imports System.Runtime.CompilerServices
Imports System.Reflection
Imports dsCmd = CarbonMixerDataEngine.dsCarbonMixerdb
''' <summary>
''' Base for objects that wrap one typed DataSet row. The row is held by reference, so every wrapper
''' of the same row sees the same edits.
''' </summary>
Public MustInherit Class DbObject

    Public MustOverride Sub Delete()

    Protected _row As DataRow

    Protected Sub New(ByVal row As DataRow)
        _row = row
    End Sub

#Region "Helper methods used to implement the above"

    Protected Function dsCarbonMixer() As dsCmd
        Return CType(_row.Table.DataSet, dsCmd)
    End Function

    ''' <summary>
    ''' ORM calls this the first time a row is marked modified; overrides mark related rows as well.
    ''' </summary>
    Protected Friend Overridable Sub Cascade()
        ' does nothing stub
    End Sub

    ''' <summary>
    ''' Has the data row that sits behind this object been changed?
    ''' </summary>
    Public Function IsModified() As Boolean
        Dim hash As Long = Common.Utils.MakeHashCode(_row)
        Return ORM.ModifiedHashes.Contains(hash)
    End Function

    ''' <summary>
    ''' Is the row behind this object used in the project?
    ''' </summary>
    Public Overridable Function IsUsedInProject() As Boolean
        Dim hash As Long = Common.Utils.MakeHashCode(_row)
        Return ORM.ProjectDataHashes.Contains(hash)
    End Function

    Public Sub MarkRow()
        ORM.MarkModified(_row)
    End Sub

    ''' <summary>
    ''' Compare one row to another
    ''' </summary>
    Public Overloads Overrides Function Equals(ByVal obj As Object) As Boolean
        ' "????" matches no property name, so every public property is compared.
        Return Equals(obj, "????")
    End Function

    ''' <summary>
    ''' Compare one row to another
    ''' </summary>
    Public Overloads Function Equals(ByVal obj As Object, ByVal ParamArray ignoreFields() As String) As Boolean
        ' The property list comes from obj's type, and each property is read from both objects.
        Dim t As Type = obj.GetType
        Dim objPropertyInfos() As PropertyInfo = t.GetProperties
        For Each pi As PropertyInfo In objPropertyInfos
            If Not ignoreFields.Contains(pi.Name) Then
                Dim val As Object = New Object
                Dim valOther As Object = New Object
                Dim n As Integer = nulls(pi, Me, obj, val, valOther)
                ' A result of 1 means only one side could be read, so the objects differ. A result
                ' of 2 means neither side could be read, so the property is skipped. A result of 0
                ' compares the values with Equals.
                Select Case n
                    Case 1
                        Return False
                    Case 2
                    Case Else
                        If Not val.Equals(valOther) Then
                            Return False
                        End If
                End Select
            End If
        Next
        Return True
    End Function

    ''' <summary>
    ''' Read a property from two db objects; returns how many of the reads failed
    ''' </summary>
    Private Function nulls(ByVal pi As PropertyInfo, ByVal obj1 As Object, ByVal obj2 As Object, ByRef val1 As Object, ByRef val2 As Object) As Integer
        Dim result As Integer = 0
        Try
            val1 = pi.GetValue(obj1, Nothing)
        Catch ex As System.Reflection.TargetInvocationException
            result += 1
        End Try
        Try
            val2 = pi.GetValue(obj2, Nothing)
        Catch ex As System.Reflection.TargetInvocationException
            result += 1
        End Try
        Return result
    End Function

    ''' <summary>
    ''' A Nothing or DBNull result comes back as Nothing.
    ''' </summary>
    Protected Shared Function deserialize(Of T)(ByVal xmlFilename As String) As T
        Dim obj As Object = Common.MySerializer.deserializeFile(xmlFilename, GetType(T))
        Return CastTypeOrNull(Of T)(obj)
    End Function

    Private Shared Function CastTypeOrNull(Of T)(ByVal castMe As Object) As T
        If castMe Is Nothing OrElse castMe.GetType Is GetType(System.DBNull) Then
            Return Nothing
        Else
            Return CType(castMe, T)
        End If
    End Function

    ''' <summary>
    ''' Attach this row to a data table. Catches duplicate key errors.
    ''' </summary>
    ''' <param name="table">The data table</param>
    ''' <param name="primaryKeyField">As String, the primary key field</param>
    Protected Sub Attach(ByVal table As DataTable, ByVal primaryKeyField As String)
        ' Only a row whose table is outside any data set is attached; otherwise nothing happens.
        ' Rows.Find needs a primary key on the table.
        If _row.Table.DataSet Is Nothing Then
            Dim findrow As DataRow = table.Rows.Find(_row.Item(primaryKeyField))
            If findrow IsNot Nothing Then
                Throw New System.Exception("Duplicate primary key value: " & _row.Item(primaryKeyField).ToString)
            End If
            ' Accepting first means the merged rows arrive Unchanged rather than Added.
            _row.Table.AcceptChanges()
            table.Merge(_row.Table)
            findrow = table.Rows.Find(_row.Item(primaryKeyField))
            If Not findrow Is Nothing Then
                ' From here the object wraps the row inside table rather than the detached one, so
                ' later edits land in the data set.
                _row = findrow
            End If
        End If
    End Sub

#End Region

End Class
