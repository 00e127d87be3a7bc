''' <summary>
''' Tracks whether any row of a DataSet has been added, changed or deleted. The constructor
''' subscribes RowChanging on each table the DataSet holds at that moment, and the handler sets the
''' Changed flag for those three actions only. Callers read Changed and may clear it by setting it
''' to False.
''' </summary>
Public Class DatasetChangeWatcher
#Region " Public Interface "
	Public Sub New(ByVal dataset As DataSet)
		Dim tbl As DataTable
		For Each tbl In dataset.Tables
			AddHandler tbl.RowChanging, AddressOf Me.RowChanging
		Next
	End Sub

	Public Property Changed() As Boolean
		Get
			Return _changed
		End Get
		Set(ByVal Value As Boolean)
			_changed = Value
		End Set
	End Property
#End Region

#Region " Implementation "
	Private _changed As Boolean = False
	Private WithEvents table As DataTable

	Private Sub RowChanging(ByVal sender As Object, ByVal e As DataRowChangeEventArgs) Handles table.RowChanging
		If e.Action = DataRowAction.Add Or _
				e.Action = DataRowAction.Change Or _
				e.Action = DataRowAction.Delete Then
			_changed = True
		End If
	End Sub
#End Region

End Class
