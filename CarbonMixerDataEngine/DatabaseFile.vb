''' <summary>
''' Loads a dsCarbonMixerdb from an XML file and writes it back to the same path. isDatabaseTable
''' decides, by name prefix and a few exact names, which tables count as database tables.
''' </summary>
Public Class DatabaseFile
    Private _fileLocation As String
    Private _dsCarbonMixer As dsCarbonMixerdb

    Public Sub New(fileLocation As String)
        load(fileLocation)
    End Sub

    Public Sub load(fileLocation As String)
        _fileLocation = fileLocation
        ' A new dataset on each load, so nothing from an earlier file remains.
        _dsCarbonMixer = New dsCarbonMixerdb
        _dsCarbonMixer.ReadXml(fileLocation)
    End Sub

    Public ReadOnly Property fileName As String
        Get
            Return _fileLocation
        End Get
    End Property

    Public ReadOnly Property dsCarbonMixer As dsCarbonMixerdb
        Get
            Return _dsCarbonMixer
        End Get
    End Property

    Public Sub save()
        Using wtr = New System.IO.StreamWriter(_fileLocation)
            ' GetXml writes the data without its schema, replacing the file's contents.
            wtr.Write(_dsCarbonMixer.GetXml)
            wtr.Close()
        End Using
    End Sub
    Public Shared Function isDatabaseTable(tableName As String) As Boolean
        ' Example: "tblSuppliers" gives True, while "qryX", any name starting "tblSite" and
        ' "tblGenEnergyObject" give False. Matching is case-sensitive.
        If Not tableName.StartsWith("tbl") OrElse tableName.StartsWith("tblSite") OrElse tableName.Equals("tblCarbonMixerProject") _
            OrElse tableName.Equals("tblGenEnergyObject") OrElse tableName.Equals("tblDefaultEnergyObjects") Then
            Return False
        End If
        Return True
    End Function
End Class
