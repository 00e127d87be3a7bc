Partial Public Class dsCarbonMixerdb
    Inherits System.Data.DataSet

    Partial Public Class tblFuelTypesRowChangeEvent
        Inherits EventArgs

        ''' <summary>
        ''' DebuggerNonUserCode makes the debugger step over this getter when Just My Code is
        ''' enabled.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' Returns the stored eventAction unchanged, so a handler that cares only about
                ' inserted rows can compare it with DataRowAction.Add and return early on any
                ' other value.
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Event data for a change to a tblGenEnergyObject row. Row and Action are set once in the
    ''' constructor and have no setters, so every handler of one event sees the same pair.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblGenEnergyObjectRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Stored without a null check. Constructing the event with Nothing makes Row return
        ''' Nothing, so handlers cannot assume a row is present.
        ''' </summary>
        Private eventRow As tblGenEnergyObjectRow

        ''' <summary>
        ''' Tells handlers which kind of change occurred, such as Add, Change or Delete, so that one
        ''' handler can branch on it.
        ''' </summary>
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' This is the only constructor, so no instance can exist without both values, and the
        ''' action given need not match what actually happened to the row.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblGenEnergyObjectRow, ByVal action As System.Data.DataRowAction)
            ' Runs the parameterless EventArgs constructor first; VB inserts this same call when
            ' the line is absent, so it adds no behaviour of its own.
            MyBase.New()
            ' The two assignments do not depend on each other, so their order is free; each copies
            ' one argument into the field that a getter later returns.
            Me.eventRow = row
            Me.eventAction = action
        End Sub
        ''' <summary>
        ''' Typed to the table's own row class, so unlike sender, which is declared Object, handlers
        ''' can use it without a cast.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblGenEnergyObjectRow
            Get
                ' No lookup or conversion happens here, so reading Row several times within one
                ' handler yields the same value each time.
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' Read-only. The value cannot be corrected after construction, so a wrong action must be
        ''' fixed where the event is created.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' DataRowAction is an enumeration, so a Select Case that lists only Add, Change
                ' and Delete silently skips other values such as Rollback or Commit.
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape as tblGenEnergyObjectRowChangeEvent, for tblGlazing rows. Row may be Nothing
    ''' because the constructor does not validate it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblGlazingRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Private and written only by the constructor, so neither a handler nor a subclass can
        ''' swap the glazing row for another.
        ''' </summary>
        Private eventRow As tblGlazingRow

        ''' <summary>
        ''' An enumeration field starts at zero, which is DataRowAction.Nothing, but the only
        ''' constructor overwrites it before any getter can run.
        ''' </summary>
        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' There is no parameterless overload, so code that raises this event must supply a glazing
        ''' row and an action together.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblGlazingRow, ByVal action As System.Data.DataRowAction)
            ' The explicit base call must stay first in the constructor body, as VB requires of
            ' any MyBase.New call.
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        ''' <summary>
        ''' Reading this getter has no side effects, so handlers may call it freely, including from
        ''' a debugger watch.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblGlazingRow
            Get
                Return Me.eventRow
            End Get
        End Property

        ''' <summary>
        ''' The value may be any DataRowAction, even an integer outside the named members, because
        ''' VB does not range-check enumeration values passed to the constructor.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblIncentives rows. Row and Action cannot change after construction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblIncentivesRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Holds the incentives row exactly as the caller passed it; the class never reads the
        ''' row's contents, so any row of that type is accepted.
        ''' </summary>
        Private eventRow As tblIncentivesRow

        ''' <summary>
        ''' Private like eventRow, so a derived class inherits Row and Action but cannot assign this
        ''' field or alter the action it reports.
        ''' </summary>
        Private eventAction As System.Data.DataRowAction

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblIncentivesRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblIncentivesRow
            Get
                ' Returns the field directly, with no check or conversion made in the getter.
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblInsulation rows. Row is stored unchecked and may be Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblInsulationRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Read only by Row; the class keeps no other reference to the insulation row and does
        ''' nothing else with it.
        ''' </summary>
        Private eventRow As tblInsulationRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Both parameters are ByVal, so reassigning the caller's variables after construction does
        ''' not change what Row and Action return.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblInsulationRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblInsulationRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' DataRowAction is marked Flags, so values can be combined: Change (2) Or Commit
                ' (8) gives 10, which fails Action = DataRowAction.Change but passes (Action And
                ' DataRowAction.Change) <> 0.
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblLighting rows. Row and Action are fixed when the event is created.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblLightingRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Paired with eventAction; a row alone does not say whether it was added, changed or
        ''' deleted, so handlers need both.
        ''' </summary>
        Private eventRow As tblLightingRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Takes row then action, the same order as the other constructors in this file, so callers
        ''' can build any of these events the same way.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblLightingRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblLightingRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblObjectInfoBuilding rows. Row may be Nothing because no null check is
    ''' made.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblObjectInfoBuildingRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Nothing in the class clears this field, so the event keeps referring to its row for as
        ''' long as any handler holds on to the event.
        ''' </summary>
        Private eventRow As tblObjectInfoBuildingRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Both fields are set in the body and no other member writes them, so an instance is
        ''' complete as soon as New returns.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblObjectInfoBuildingRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblObjectInfoBuildingRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' DataRowAction.Nothing, which is zero, appears here only if a raiser passed it
                ' explicitly, since the constructor always assigns the field.
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblObjectInfoDemandDriven rows. Row and Action are read-only once built.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblObjectInfoDemandDrivenRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Declared Private rather than ReadOnly, so the values stay fixed only while the
        ''' constructor remains the sole writer; adding a setter would end that.
        ''' </summary>
        Private eventRow As tblObjectInfoDemandDrivenRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Arguments go straight into the fields with no transformation, so the event reports
        ''' exactly what the raiser supplied.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblObjectInfoDemandDrivenRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblObjectInfoDemandDrivenRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblObjectInfoPV rows. Row is stored as passed, including Nothing.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblObjectInfoPVRowChangeEvent
        Inherits System.EventArgs
        Private eventRow As tblObjectInfoPVRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Accepts any action, including Commit or Rollback, which report that pending changes were
        ''' accepted or undone rather than a new edit, so handlers should branch on Action before
        ''' assuming the row's values changed.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblObjectInfoPVRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblObjectInfoPVRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' Comparing this value with DataRowAction.Delete is how a handler tells a removal
                ' apart from an edit of the same row.
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblObjectInfoSHW rows. Both values are fixed at construction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblObjectInfoSHWRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Both fields are Private, so code outside the class reads them only through Row and
        ''' Action.
        ''' </summary>
        Private eventRow As tblObjectInfoSHWRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' The attribute applies per member, so the constructor is hidden from stepping in its own
        ''' right and not because its getters carry the same attribute.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblObjectInfoSHWRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblObjectInfoSHWRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblObjectInfoWind rows. Row is stored without validation.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblObjectInfoWindRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Each raised event is its own object with its own field, so handlers of separate events
        ''' never share a row value through this class.
        ''' </summary>
        Private eventRow As tblObjectInfoWindRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Row and Action cannot be reassigned, so reporting a second change needs a second
        ''' instance built with this constructor.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblObjectInfoWindRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblObjectInfoWindRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblProfiles rows. Row and Action have no setters.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblProfilesRowChangeEvent
        Inherits System.EventArgs
        Private eventRow As tblProfilesRow

        Private eventAction As System.Data.DataRowAction

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblProfilesRow, ByVal action As System.Data.DataRowAction)
            ' EventArgs offers only a parameterless constructor, so there are no base arguments to
            ' pass here.
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblProfilesRow
            Get
                ' Returns the profiles row; its column values are not inspected anywhere in this
                ' class.
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblSAPBuilding rows. Row may be Nothing if the raiser passes it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblSAPBuildingRowChangeEvent
        Inherits System.EventArgs
        Private eventRow As tblSAPBuildingRow

        Private eventAction As System.Data.DataRowAction

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblSAPBuildingRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblSAPBuildingRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' Reading Action costs a single field read, so handlers need not copy it into a
                ' local variable for speed.
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblSite rows. Both values are set once in the constructor.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblSiteRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' One of two site-related event classes in this file; this one carries tblSiteRow and the
        ''' other carries tblSiteEnergyObjectsRow, and each has its own handler type.
        ''' </summary>
        Private eventRow As tblSiteRow

        Private eventAction As System.Data.DataRowAction

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblSiteRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblSiteRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblSiteEnergyObjects rows. Row is stored unchecked.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblSiteEnergyObjectsRowChangeEvent
        Inherits System.EventArgs
        Private eventRow As tblSiteEnergyObjectsRow

        Private eventAction As System.Data.DataRowAction

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblSiteEnergyObjectsRow, ByVal action As System.Data.DataRowAction)
            ' A bare call to the EventArgs constructor, which takes no data; everything the event
            ' carries comes from the two assignments that follow.
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblSiteEnergyObjectsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblSuppliers rows. Row and Action are read-only after construction.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblSuppliersRowChangeEvent
        Inherits System.EventArgs
        Private eventRow As tblSuppliersRow

        Private eventAction As System.Data.DataRowAction

        ''' <summary>
        ''' Nothing stops two events being built with the same row and different actions; each
        ''' instance reports only what it was given.
        ''' </summary>
        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblSuppliersRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblSuppliersRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' Same shape, for tblUnits rows. Row may be Nothing because the constructor does not check it.
    ''' </summary>
    <System.CodeDom.Compiler.GeneratedCode("System.Data.Design.TypedDataSetGenerator", "2.0.0.0")> _
    Public Class tblUnitsRowChangeEvent
        Inherits System.EventArgs
        ''' <summary>
        ''' Follows the same layout as the event classes above, so any change to that pattern should
        ''' be made in each class alike.
        ''' </summary>
        Private eventRow As tblUnitsRow

        Private eventAction As System.Data.DataRowAction

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public Sub New(ByVal row As tblUnitsRow, ByVal action As System.Data.DataRowAction)
            MyBase.New()
            Me.eventRow = row
            Me.eventAction = action
        End Sub

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Row() As tblUnitsRow
            Get
                Return Me.eventRow
            End Get
        End Property

        <System.Diagnostics.DebuggerNonUserCode()> _
        Public ReadOnly Property Action() As System.Data.DataRowAction
            Get
                ' Like every other Action getter in this file whose body is shown, it returns its
                ' field and nothing else.
                Return Me.eventAction
            End Get
        End Property
    End Class

    ''' <summary>
    ''' These handler types are nested inside dsCarbonMixerdb, so outside code must qualify them, as
    ''' in dsCarbonMixerdb.tblBonusCO2RowChangeEventHandler. sender is typed Object, so a handler
    ''' must cast it before using it.
    ''' </summary>
    Public Delegate Sub tblBonusCO2RowChangeEventHandler(ByVal sender As Object, ByVal e As tblBonusCO2RowChangeEvent)

    ''' <summary>
    ''' Sender comes first and event data second, the usual .NET event shape, so a method with
    ''' exactly these two parameters can be attached with AddHandler.
    ''' </summary>
    Public Delegate Sub tblCarbonMixerProjectRowChangeEventHandler(ByVal sender As Object, ByVal e As tblCarbonMixerProjectRowChangeEvent)

    ''' <summary>
    ''' A delegate instance can hold several handlers, and raising the event runs them one after
    ''' another in the order they were attached.
    ''' </summary>
    Public Delegate Sub tblCmBuildingRowChangeEventHandler(ByVal sender As Object, ByVal e As tblCmBuildingRowChangeEvent)

    ''' <summary>
    ''' If one attached handler throws, the handlers after it do not run for that raise, and the
    ''' exception passes up to the code that raised the event.
    ''' </summary>
    Public Delegate Sub tblDefaultEnergyObjectsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblDefaultEnergyObjectsRowChangeEvent)

    ''' <summary>
    ''' Declared Sub, so the event returns nothing to the raiser; any response a handler makes must
    ''' go through the row or through the sender.
    ''' </summary>
    Public Delegate Sub tblEnergyBreakdownRowChangeEventHandler(ByVal sender As Object, ByVal e As tblEnergyBreakdownRowChangeEvent)

    Public Delegate Sub tblEnergyObjectTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblEnergyObjectTypesRowChangeEvent)

    ''' <summary>
    ''' The name differs from tblEnergyObjectTypesRowChangeEventHandler just above by one word, so
    ''' check it before wiring a handler to the wrong table's event.
    ''' </summary>
    Public Delegate Sub tblEnergyObjectsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblEnergyObjectsRowChangeEvent)

    ''' <summary>
    ''' tblEnergyProfiles is a separate table from tblProfiles, whose handler type appears further
    ''' down with its own event class.
    ''' </summary>
    Public Delegate Sub tblEnergyProfilesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblEnergyProfilesRowChangeEvent)

    Public Delegate Sub tblEnergyTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblEnergyTypesRowChangeEvent)

    ''' <summary>
    ''' tblFuel, tblFuelTables and tblFuelTypes are three separate tables here, each with its own
    ''' handler type listed in turn.
    ''' </summary>
    Public Delegate Sub tblFuelRowChangeEventHandler(ByVal sender As Object, ByVal e As tblFuelRowChangeEvent)

    Public Delegate Sub tblFuelTablesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblFuelTablesRowChangeEvent)

    ''' <summary>
    ''' Each handler's e parameter is typed to its own table's RowChangeEvent class. A handler
    ''' written for one table therefore cannot be attached to another table's event.
    ''' </summary>
    Public Delegate Sub tblFuelTypesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblFuelTypesRowChangeEvent)

    ''' <summary>
    ''' Handlers of this type receive the event class defined earlier in this file, whose Row
    ''' property is typed tblGenEnergyObjectRow.
    ''' </summary>
    Public Delegate Sub tblGenEnergyObjectRowChangeEventHandler(ByVal sender As Object, ByVal e As tblGenEnergyObjectRowChangeEvent)

    Public Delegate Sub tblGlazingRowChangeEventHandler(ByVal sender As Object, ByVal e As tblGlazingRowChangeEvent)

    Public Delegate Sub tblIncentivesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblIncentivesRowChangeEvent)

    Public Delegate Sub tblInsulationRowChangeEventHandler(ByVal sender As Object, ByVal e As tblInsulationRowChangeEvent)

    Public Delegate Sub tblLightingRowChangeEventHandler(ByVal sender As Object, ByVal e As tblLightingRowChangeEvent)

    ''' <summary>
    ''' The next five handler types, for Building, DemandDriven, PV, SHW and Wind, each pair with
    ''' the ObjectInfo event class of the same name defined above.
    ''' </summary>
    Public Delegate Sub tblObjectInfoBuildingRowChangeEventHandler(ByVal sender As Object, ByVal e As tblObjectInfoBuildingRowChangeEvent)

    Public Delegate Sub tblObjectInfoDemandDrivenRowChangeEventHandler(ByVal sender As Object, ByVal e As tblObjectInfoDemandDrivenRowChangeEvent)

    Public Delegate Sub tblObjectInfoPVRowChangeEventHandler(ByVal sender As Object, ByVal e As tblObjectInfoPVRowChangeEvent)

    Public Delegate Sub tblObjectInfoSHWRowChangeEventHandler(ByVal sender As Object, ByVal e As tblObjectInfoSHWRowChangeEvent)

    Public Delegate Sub tblObjectInfoWindRowChangeEventHandler(ByVal sender As Object, ByVal e As tblObjectInfoWindRowChangeEvent)

    Public Delegate Sub tblProfilesRowChangeEventHandler(ByVal sender As Object, ByVal e As tblProfilesRowChangeEvent)

    Public Delegate Sub tblSAPBuildingRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSAPBuildingRowChangeEvent)

    ''' <summary>
    ''' Declared before tblSite's handler even though its event class comes after tblSite's above;
    ''' VB does not depend on the order of these declarations.
    ''' </summary>
    Public Delegate Sub tblSiteEnergyObjectsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSiteEnergyObjectsRowChangeEvent)

    Public Delegate Sub tblSiteRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSiteRowChangeEvent)

    Public Delegate Sub tblSuppliersRowChangeEventHandler(ByVal sender As Object, ByVal e As tblSuppliersRowChangeEvent)

    ''' <summary>
    ''' A method attached with AddHandler stays attached until RemoveHandler is called with an equal
    ''' delegate, so a handler that should stop receiving unit changes must be removed explicitly.
    ''' </summary>
    Public Delegate Sub tblUnitsRowChangeEventHandler(ByVal sender As Object, ByVal e As tblUnitsRowChangeEvent)
End Class
