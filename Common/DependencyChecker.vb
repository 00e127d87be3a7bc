' Tracks when queries and tables were last rebuilt and decides, make-style, whether a query must
' be rebuilt. A dependency list, read from a file path or an XML string, names each query's
' inputs. markAsUpdated stamps a name with a rising counter, and needToMake compares those stamps,
' recursing into inputs whose names start with "qry". Callers ask needToMake, rebuild if told to,
' then call markAsUpdated; Clear forgets every stamp.
Option Explicit On 

Imports System.IO

Public Class DependencyChecker
	Private deps As QueryDependencies
	Private nextUpdateID As Long = 0

	''' <summary>
	''' Maps a name to the counter value from its latest markAsUpdated; a larger value means it was
	''' updated later.
	''' </summary>
	Private updateIDs As New Dictionary(Of String, Long)
	Private queriesRun As Integer = 0
	Private queriesNotRun As Integer = 0

    ''' <summary>
    ''' An existing file path is tried first; otherwise the string must begin with the XML
    ''' declaration.
    ''' </summary>
    Public Sub New(ByVal xml As String)
        If System.IO.File.Exists(xml) Then
            deps = QueryDependencies.LoadFromFile(xml)
        ElseIf isXML(xml) Then
            deps = QueryDependencies.LoadFromXML(xml)
        Else
            Throw New Exception("DependencyChecker: Unable to process dependency list")
        End If
    End Sub

    Private Function isXML(ByVal s As String) As Boolean
        Return (s.StartsWith("<?xml"))
    End Function
    Public ReadOnly Property QueryDependencies As QueryDependencies
        Get
            Return deps
        End Get
    End Property

	Public Function getAllDependenciesForQuery(ByVal queryName As String) As String()
		For Each q As QueryDependencies.Query In deps.Queries
			If q.QueryName.Equals(queryName) Then
				Return (q.Dependencies)
			End If
		Next
		Return Nothing
	End Function

	Private Function isMoreRecentThan(ByVal dataObject As String, _
		possiblyMoreRecent As String) As Boolean
		' An input that was never stamped never counts as newer. possiblyMoreRecent must already
		' be stamped, which needToMake ensures by checking neverBeenRun first.
		If updateIDs.ContainsKey(dataObject) AndAlso updateIDs(dataObject) > updateIDs(possiblyMoreRecent) Then
			Return True
		Else
			Return False
		End If
	End Function


	''' <summary>
	''' Example: with tblA=0 and qryB=1, tblA is not newer, so the result is False; after tblA is
	''' stamped again as 2, the result is True with reason "tblA". The reason is written only when
	''' the caller passes a non-Nothing string.
	''' </summary>
	Public Function needToMake(ByVal dataObject As String, _
		Optional ByRef dependencyForcingMake As String = Nothing) As Boolean
		If neverBeenRun(dataObject) Then
			If Not dependencyForcingMake Is Nothing Then
				dependencyForcingMake = dataObject
			End If
			Return True
		End If

		Dim deps As String() = getAllDependenciesForQuery(dataObject)

		If deps Is Nothing Then
			If Not dependencyForcingMake Is Nothing Then
				dependencyForcingMake = "no dependencies!"
			End If
			Return True
		End If

		For Each dep As String In deps
			If isMoreRecentThan(dep, dataObject) Then
				If Not dependencyForcingMake Is Nothing Then
					dependencyForcingMake = dep
				End If
				Return True
			End If

			If dep.StartsWith("qry") AndAlso needToMake(dep, dependencyForcingMake) Then
				Return True
			End If

		Next

		If Not dependencyForcingMake Is Nothing Then
			dependencyForcingMake = ""
		End If

		Return False
	End Function

	Public Sub markAsUpdated(ByVal queryName As String)
		updateIDs(queryName) = nextUpdateID
		nextUpdateID += 1
	End Sub

	Private Function neverBeenRun(ByVal queryName As String) As Boolean
		Return Not updateIDs.ContainsKey(queryName)
	End Function

    Sub Clear()
        updateIDs.Clear()
        queriesRun = 0
        queriesNotRun = 0
        nextUpdateID = 0
    End Sub
End Class
