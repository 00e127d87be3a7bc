' Writes a readable dump of an object's public properties, fields and method names to a text
' writer, one "Type.Member: value" line each, under a count heading per group. DumpObject runs the
' three dumps in that order.
Imports System.Reflection
Public Class Dumper
	Public Shared Sub DumpObject(ByVal obj As Object, ByVal writer As System.IO.TextWriter)
		DumpProperties(obj, writer)
		DumpFields(obj, writer)
		DumpMethods(obj, writer)
	End Sub

	''' <summary>
	''' Names in ignoreFields are skipped but still counted in the heading. A property whose getter
	''' throws is written as "null", and any other failure, such as an indexed property needing
	''' arguments, as "unknown".
	''' </summary>
	Public Shared Sub DumpProperties(ByVal obj As Object, _
	  ByVal writer As System.IO.TextWriter, ParamArray ignoreFields As String())
		Dim pi As PropertyInfo() = obj.GetType.GetProperties()

		writer.WriteLine(CStr(pi.Length) & " properties:")
		For Each p As PropertyInfo In pi
			If ignoreFields.Contains(p.Name) Then
				Continue For
			End If
			Try

				writer.WriteLine(String.Format("{0}.{1}: {2}", _
				   obj.GetType.ToString, p.Name, p.GetValue(obj, Nothing)))
			Catch e As TargetInvocationException
				writer.WriteLine(String.Format("{0}.{1}: {2}", _
				   obj.GetType.ToString, p.Name, "null"))
			Catch ex As Exception
				writer.WriteLine(String.Format("{0}.{1}: {2}", _
				   obj.GetType.ToString, p.Name, "unknown"))
			End Try
		Next
	End Sub

	Public Shared Sub DumpFields(ByVal obj As Object, ByVal writer As System.IO.TextWriter)
		Dim fi As FieldInfo() = obj.GetType.GetFields()

		writer.WriteLine(CStr(fi.Length) & " fields:")
		For Each f As FieldInfo In fi
			writer.WriteLine(String.Format("{0}.{1}: {2}", _
			   obj.GetType.ToString, f.Name, f.GetValue(obj)))
		Next
	End Sub

	Public Shared Sub DumpMethods(ByVal obj As Object, ByVal writer As System.IO.TextWriter)
		Dim mi As MethodInfo() = obj.GetType.GetMethods()

		writer.WriteLine(CStr(mi.Length) & " methods:")
		For Each m As MethodInfo In mi
			writer.WriteLine(String.Format("{0}.{1}", obj.GetType.ToString, m.Name))
		Next
	End Sub
End Class
