''' <summary>
''' Holds a two-column table keyed from 0 to 160 and read by interpolation, together with a formula
''' for the storage loss factor that does not use the table. The formulas reproduce the table: at
''' key 50 the factory formula gives 0.0152 (column 0) and the jacket formula 0.0330 (column 1), and
''' both give 0.1425 at key 0.
''' </summary>
Public Class Table2
    Inherits SAPLookupTable

    Public Sub New()
        '0
        data_.Add(0, New Double() {0.1425, 0.1425})
        '12
        data_.Add(12, New Double() {0.0394, 0.076})
        '25
        data_.Add(25, New Double() {0.024, 0.0516})
        '35
        data_.Add(35, New Double() {0.0191, 0.0418})
        '38
        data_.Add(38, New Double() {0.0181, 0.0396})
        '50
        data_.Add(50, New Double() {0.0152, 0.033})
        '80
        data_.Add(80, New Double() {0.0115, 0.024})
        ' 120
        data_.Add(120, New Double() {0.0094, 0.0183})
        ' 160
        data_.Add(160, New Double() {0.0084, 0.0152})
    End Sub

    Public Function calculateHotWaterStorageLossFactor(ByVal thicknessInMm As Double, _
      ByVal insType As CylinderInsulationType, ByVal hwSystemType As HotWaterSystem) As Double
        ' Combi boilers get no storage loss whatever the insulation.
        If hwSystemType = HotWaterSystem.CombiBoiler Then
            Return 0
        End If
        If insType = CylinderInsulationType.LooseJacket OrElse insType = CylinderInsulationType.JacketLess80mm Then
            ' For example, 50 mm gives 0.005 + 1.76 / 62.8, about 0.0330.
            Return 0.005 + 1.76 / (thicknessInMm + 12.8)
        End If
        If insType = CylinderInsulationType.FactoryInsulated OrElse insType = CylinderInsulationType.FoamTape OrElse insType = CylinderInsulationType.factoryInsulation Then
            ' For example, 50 mm gives 0.005 + 0.55 / 54, about 0.0152.
            Return 0.005 + 0.55 / (thicknessInMm + 4)
        End If
        Throw New Exception("Unknown cylinder insulation type when calculating hot water storage loss factor: " & _
          insType.ToString())
    End Function

End Class
