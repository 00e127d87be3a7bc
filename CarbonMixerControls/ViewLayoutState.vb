''' <summary>
''' Tracks which of four view panels (results, scenarios, energy objects and site layout) are shown,
''' and raises LayoutChanged so listeners can re-lay out. Plain toggles flip one flag but will not
''' hide the only visible panel. Super toggles switch between showing just one panel and showing all
''' of them. The private helpers take the flag fields ByRef, so each public method passes the field
''' it targets.
''' </summary>
Public Class ViewLayoutState

    Public Event LayoutChanged()

    Private _resultsDisplayed As Boolean
    Public Property DisplayResults() As Boolean
        Get
            Return _resultsDisplayed
        End Get
        Set(ByVal value As Boolean)
            _resultsDisplayed = value
            RaiseEvent LayoutChanged()
        End Set
    End Property

    Public Sub ForceLayoutChange()
        RaiseEvent LayoutChanged()
    End Sub

    ''' <summary>
    ''' The scenarios and energy-object flags have no public property, so they change only through
    ''' this class's methods.
    ''' </summary>
    Private _scenariosDisplayed As Boolean

    Private _siteLayoutDisplayed As Boolean
    Public Property DisplaySiteLayout() As Boolean
        Get
            Return _siteLayoutDisplayed
        End Get
        Set(ByVal value As Boolean)
            _siteLayoutDisplayed = value
            RaiseEvent LayoutChanged()
        End Set
    End Property

    Private _energyObjectsDisplayed As Boolean

    Public Sub showOnlySiteLayout()
        showOnly(_siteLayoutDisplayed)
    End Sub

    Public Sub toggleResults()
        toggle(_resultsDisplayed)
    End Sub

    Public Sub superToggleResults()
        superToggle(_resultsDisplayed)
    End Sub

    Public Sub toggleSiteLayout()
        toggle(_siteLayoutDisplayed)
    End Sub

    Public Sub superToggleSiteLayout()
        superToggle(_siteLayoutDisplayed)
    End Sub


    Public Sub toggleScenarios()
        toggle(_scenariosDisplayed)

    End Sub

    Public Sub superToggleScenarios()
        superToggle(_scenariosDisplayed)
    End Sub

    Public Sub toggleEnergyObjects()
        toggle(_energyObjectsDisplayed)
    End Sub

    Public Sub superToggleEnergyObjects()
        superToggle(_energyObjectsDisplayed)
    End Sub

    Public Sub showAll()
        setAll(True)

        RaiseEvent LayoutChanged()
    End Sub

    Private Function isOnlyOneDisplayed(ByVal value As Boolean) As Boolean
        Return value And numberVisible() = 1
    End Function

    ''' <summary>
    ''' Refuses to hide the only visible panel, so from a one-panel state a toggle never leaves
    ''' nothing shown.
    ''' </summary>
    Private Sub toggle(ByRef value As Boolean)

        If (isOnlyOneDisplayed(value)) Then Return


        'Simple toggle
        value = Not value
        RaiseEvent LayoutChanged()


    End Sub

    ''' <summary>
    ''' With only results shown, calling superToggle on results shows all four panels; otherwise it
    ''' shows just the given panel. LayoutChanged fires twice, once from the helper and once here.
    ''' </summary>
    Private Sub superToggle(ByRef value As Boolean)

        If isOnlyOneDisplayed(value) Then
            showAll()
        Else
            showOnly(value)

        End If


        RaiseEvent LayoutChanged()
    End Sub

    Private Sub showOnly(ByRef value As Boolean)
        setAll(False)
        value = True
        RaiseEvent LayoutChanged()
    End Sub

    ''' <summary>
    ''' Raises no event itself, so callers raise LayoutChanged after it.
    ''' </summary>
    Private Sub setAll(ByVal value As Boolean)
        _resultsDisplayed = value
        _scenariosDisplayed = value
        _energyObjectsDisplayed = value
        _siteLayoutDisplayed = value
    End Sub

    Private Function numberVisible() As Integer
        Dim count As Integer = 0
        If _energyObjectsDisplayed Then
            count += 1
        End If

        If _resultsDisplayed Then
            count += 1
        End If

        If _scenariosDisplayed Then
            count += 1
        End If

        If _siteLayoutDisplayed Then
            count += 1
        End If

        Return count
    End Function

End Class
