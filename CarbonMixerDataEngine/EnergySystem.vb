' Wraps one tblSiteEnergyObjects row as an energy object placed on a site, reading and writing
' each column straight through MyRow, which casts the row held in the base class. Instances come
' only from fromDataRow or makeDummyEnergySystem, since the constructor is private. Which object
' is current is kept on the parent site row through Scenario, and makeCurrent and isCurrent match
' by SiteEnergyObjectName rather than by ID. The type column is stored as text and converted
' through EnergyObjectType on each read and write.
Imports System.Drawing
Imports Common
Public Class EnergySystem : Inherits DbObject : Implements IDbObject(Of dsCarbonMixerdb.tblSiteEnergyObjectsRow, EnergySystem)

#Region "Methods"

    Private Sub New(ByRef rw As dsCarbonMixerdb.tblSiteEnergyObjectsRow)
        MyBase.New(rw)
    End Sub

    Private Function CreateCopy() As EnergySystem Implements IDbObject(Of dsCarbonMixerdb.tblSiteEnergyObjectsRow, EnergySystem).CreateCopy
        Throw New Exception("Not implemented")
    End Function

    Public Function MyRow() As dsCarbonMixerdb.tblSiteEnergyObjectsRow Implements IDbObject(Of dsCarbonMixerdb.tblSiteEnergyObjectsRow, EnergySystem).MyRow
        Return CType(_row, dsCarbonMixerdb.tblSiteEnergyObjectsRow)
    End Function

    Public Overrides Sub Delete()
        _row.Delete()
    End Sub

    ''' <summary>
    ''' Unlike the fromDataRow of the other wrappers, no check for a Nothing row is made here.
    ''' </summary>
    Public Shared Function fromDataRow(ByVal row As dsCarbonMixerdb.tblSiteEnergyObjectsRow) As EnergySystem
        Return New EnergySystem(row)
    End Function

    Public Sub makeCurrent()
        ' Make this the current system in this site
        Dim scen As Scenario = Scenario.fromDataRow(MyRow.tblSiteRow)
        ' The parent site row is reached through the typed relation accessor and wrapped as a
        ' Scenario. Storing this object's name there makes it the site's current object, so
        ' renaming this object afterwards leaves the site holding the old name.
        scen.CurrentSiteEnergyObjectName = SiteEnergyObjectName
    End Sub

    Public Function isCurrent() As Boolean
        Dim scen As Scenario = Scenario.fromDataRow(MyRow.tblSiteRow)
        ' The comparison is by name with String.Equals, so it is case-sensitive, and any two
        ' objects on the same site that share a name both report current.
        Return scen.CurrentSiteEnergyObjectName.Equals(SiteEnergyObjectName)
    End Function

    Public ReadOnly Property PositionInMetres As Point
        Get
            ' CInt rounds to the nearest integer, sending halves to the even neighbour, so an xPos
            ' of 2.5 gives 2 and 3.5 gives 4; zPos is dropped.
            Return New Point(CInt(xPos), CInt(yPos))
        End Get
    End Property

    Public Shared Function makeDummyEnergySystem(ByRef cmdata As clsCmData) As EnergySystem
        ' NewtblSiteEnergyObjectsRow makes a row that is never added to the table, so it raises no
        ' RowChanged event for ORM and stays out of queries on tblSiteEnergyObjects.
        Dim result As EnergySystem = New EnergySystem(cmdata.dsCarbonMixer.tblSiteEnergyObjects.NewtblSiteEnergyObjectsRow)
        With result
            ' Every column is set so that the typed getters behind the properties, which throw on
            ' DBNull, can be read without error.
            .SiteEnergyObjectID = -1
            .SiteID = -1
            .SiteEnergyObjectName = ""
            .Description = ""
            .EnergyObjectName = ""
            .EnergyObjectType = CarbonMixerDataEngine.EnergyObjectType.Building
            .Quantity = -1
            .Priority = -1
            .Load = -1
            .xPos = -1
            .yPos = -1
            .zPos = -1
        End With
        Return result
    End Function

#End Region

#Region "Properties"

    Public Property SiteEnergyObjectName() As String
        Get
            Return MyRow.SiteEnergyObjectName
        End Get
        Set(ByVal value As String)
            MyRow.SiteEnergyObjectName = value
        End Set
    End Property

    Public Property SiteEnergyObjectID() As Integer
        Get
            Return MyRow.SiteEnergyObjectID
        End Get
        Set(ByVal value As Integer)
            MyRow.SiteEnergyObjectID = value
        End Set
    End Property

    Public Property Description() As String
        Get
            Return MyRow.Description
        End Get
        Set(ByVal value As String)
            MyRow.Description = value
        End Set
    End Property

    Public Property EnergyObjectName() As String
        Get
            Return MyRow.EnergyObjectName
        End Get
        Set(ByVal value As String)
            MyRow.EnergyObjectName = value
        End Set
    End Property

    Public Property EnergyObjectType() As EnergyObjectType
        Get
            ' The column holds the text written by the setter below, and fromString turns it back,
            ' so the two must agree on the text for each type.
            Return CarbonMixerDataEngine.EnergyObjectType.fromString(MyRow.EnergyObjectType)
        End Get
        Set(ByVal value As EnergyObjectType)
            MyRow.EnergyObjectType = value.ToString
        End Set
    End Property

    Public Property Quantity() As Double
        Get
            Return MyRow.Quantity
        End Get
        Set(ByVal value As Double)
            MyRow.Quantity = value
        End Set
    End Property

    Public Property Priority() As Integer
        Get
            Return MyRow.Priority
        End Get
        Set(ByVal value As Integer)
            MyRow.Priority = value
        End Set
    End Property

    Public Property Load() As Double
        Get
            Return MyRow.Load
        End Get
        Set(ByVal value As Double)
            MyRow.Load = value
        End Set
    End Property

    Public Property SiteID() As Integer
        Get
            Return MyRow.SiteID
        End Get
        Set(ByVal value As Integer)
            MyRow.SiteID = value
        End Set
    End Property

    Public Property xPos() As Double
        Get
            Return MyRow.xPos
        End Get
        Set(ByVal value As Double)
            MyRow.xPos = value
        End Set
    End Property

    Public Property yPos() As Double
        Get
            Return MyRow.yPos
        End Get
        Set(ByVal value As Double)
            MyRow.yPos = value
        End Set
    End Property

    Public Property zPos() As Double
        Get
            Return MyRow.zPos
        End Get
        Set(ByVal value As Double)
            MyRow.zPos = value
        End Set
    End Property

#End Region

End Class
