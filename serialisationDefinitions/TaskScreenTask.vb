Imports System.Xml.Serialization

''' <summary>
''' One entry of a task list on the start screen: its title, the name of its icon in the Tasks folder and the
''' link it opens. A list file is &lt;ArrayOfTaskScreenTask&gt;&lt;TaskScreenTask&gt;&lt;Title/&gt;&lt;IconPath/&gt;&lt;LinkURL/&gt;...
''' </summary>
Public Class TaskScreenTask
    Public Title As String = ""
    Public IconPath As String = ""
    Public LinkURL As String = ""

    Public Shared Function LoadTasks(ByVal path As String) As List(Of TaskScreenTask)
        Using stream As New System.IO.FileStream(path, System.IO.FileMode.Open, System.IO.FileAccess.Read)
            Return CType(New XmlSerializer(GetType(List(Of TaskScreenTask))).Deserialize(stream), List(Of TaskScreenTask))
        End Using
    End Function
End Class
