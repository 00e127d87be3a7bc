Imports System.IO
Imports System.Xml.Serialization

''' <summary>
''' The list of queries with the tables and queries each one reads, as DependencyChecker uses it.
''' Read with XmlSerializer: &lt;QueryDependencies&gt;&lt;Queries&gt;&lt;Query&gt;&lt;QueryName/&gt;&lt;Dependencies&gt;&lt;string/&gt;...
''' </summary>
Public Class QueryDependencies
    Public Class Query
        Public QueryName As String
        Public Dependencies As String()
    End Class

    Public Queries As New List(Of Query)

    Public Shared Function LoadFromFile(ByVal path As String) As QueryDependencies
        Return LoadFromXML(File.ReadAllText(path))
    End Function

    Public Shared Function LoadFromXML(ByVal xml As String) As QueryDependencies
        Using reader As New StringReader(xml)
            Return CType(New XmlSerializer(GetType(QueryDependencies)).Deserialize(reader), QueryDependencies)
        End Using
    End Function
End Class
