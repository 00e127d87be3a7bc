''' <summary>
''' Maps FuelType values to and from display names, filling the shared table on first use by either
''' function.
''' </summary>
Public Module FuelTypes
	Private fuelMap As New Dictionary(Of FuelType, String)

	Private Sub PopulateFuelMap()
		With fuelMap
			.Add(FuelType.Electricity, "Electricity")
			.Add(FuelType.HeatingOil, "Oil")
			.Add(FuelType.HouseCoal, "Coal")
			.Add(FuelType.MainsGas, "Gas")
			.Add(FuelType.WoodChips, "Bio chip")
			.Add(FuelType.WoodLogs, "Bio chip")
			.Add(FuelType.WoodPellets, "Bio pellet")
            .Add(FuelType.Unfuelled, "Unfuelled")
            .Add(FuelType.Demand, "Demand")
            .Add(FuelType.ElecExport, "ElecExport")
		End With
	End Sub

	''' <summary>
	''' The match is exact and case-sensitive. WoodChips and WoodLogs share "Bio chip", so that name
	''' yields only one of them, whichever the dictionary enumerates first.
	''' </summary>
	Public Function FromString(ByVal fuel As String) As FuelType
		If fuelMap.Count = 0 Then
			PopulateFuelMap()
		End If

		For Each key In fuelMap.Keys
			If fuelMap(key).Equals(fuel) Then
				Return (key)
			End If
		Next

		Throw New Exception("Unsupported fuel type: """ & fuel & """")
	End Function

	''' <summary>
	''' Values not in the table throw rather than falling back to the enum name.
	''' </summary>
	Public Function ToString(ByVal fuel As FuelType) As String
		If fuelMap.Count = 0 Then
			PopulateFuelMap()
		End If

		If fuelMap.ContainsKey(fuel) Then
			Return (fuelMap(fuel))
		Else
			Throw New Exception("Unsupported fuel type: """ & fuel.ToString & """")
		End If
	End Function
End Module
