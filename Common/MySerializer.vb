Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' Reads and writes objects as XML files with XmlSerializer.
''' </summary>
Public Class MySerializer
    ''' <summary>
    ''' Replaces obj with the object read from the file, of obj's own type.
    ''' </summary>
    Public Shared Sub deserializeFile(Of T)(ByRef obj As T, ByVal fileName As String)
        obj = CType(deserializeFile(fileName, obj.GetType()), T)
    End Sub

    Public Shared Function deserializeFile(ByVal fileName As String, ByVal type As Type) As Object
        Using stream As New FileStream(fileName, FileMode.Open, FileAccess.Read)
            Return New XmlSerializer(type).Deserialize(stream)
        End Using
    End Function

    Public Shared Sub serialize(ByVal obj As Object, ByVal fileName As String)
        Using stream As New FileStream(fileName, FileMode.Create)
            Call New XmlSerializer(obj.GetType()).Serialize(stream, obj)
        End Using
    End Sub
End Class
