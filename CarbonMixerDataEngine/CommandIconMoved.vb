Imports System.Drawing

''' <summary>
''' Undoable move of one site energy object's icon: run writes the new point into the EnergySystem's
''' xPos and yPos, undo writes the old point, and both refresh qrySiteEnergyObjects.
''' </summary>
Public Class CommandIconMoved
    Inherits CommandBase
    Implements ICommand

    Private _old As Point
    Private _new As Point
    Private _siteEnObjName As String

    Public Sub New(cmdata As clsCmData, siteEnObjName As String, oldPos As Point, newPos As Point)
        MyBase.New(cmdata)
        _old = oldPos
        _new = newPos
        _siteEnObjName = siteEnObjName
    End Sub

    Public Sub run() Implements ICommand.run
        Dim enSys As EnergySystem = MyEnergySystem()
        If _
            Not _
             enSys Is _
             Nothing Then
            enSys.xPos =
             _new.X
            enSys.yPos =
             _new.Y
            CmData.UpdateQuery(
                "qrySiteEnergyObjects")
        End If
    End Sub

    Public Sub undo() Implements ICommand.undo
        CmData.UpdateQuery("qrySiteEnergyObjects")
        Dim enSys As EnergySystem = MyEnergySystem()
        If _
            Not _
             enSys Is _
             Nothing Then
            enSys.xPos =
             _old.X
            enSys.yPos =
             _old.Y
            CmData.UpdateQuery(
                "qrySiteEnergyObjects")
        End If
    End Sub

    Public Function tooltip() As String Implements ICommand.tooltip
        Return "Move Icon"
    End Function

    ''' <summary>
    ''' Linear search of every system in CmData.enSystems, not only the current scenario's, for the
    ''' first whose SiteEnergyObjectName equals the stored name exactly. No match gives Nothing, and
    ''' then run or undo changes nothing.
    ''' </summary>
    Private Function MyEnergySystem() As EnergySystem
        For Each enSys As EnergySystem In CmData.enSystems
            If enSys.SiteEnergyObjectName.Equals(_siteEnObjName) Then
                Return enSys
            End If
        Next
        Return Nothing
    End Function
End Class
