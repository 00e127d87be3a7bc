' Declares the controls and private state of the main ribbon window, which derives from the C1
' ribbon form, and releases its resources on disposal. Ribbon buttons, groups, tabs, charts,
' docking tab pages and file dialogs are Friend fields, so other code in the assembly can reach
' them, and most carry WithEvents so their events can be bound with Handles clauses. Private
' fields hold the open project, the undo/redo helper, a command holder and a hidden parent form
' for help panels. Disposal clears the designer component container before the base form tears
' down.
Imports C1.Win.C1Ribbon
Imports CarbonMixer.Extensibility
Imports CarbonMixerControls
Imports CarbonMixerDataEngine
Imports Common

''' <summary>
''' Main user interface
''' </summary>
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits Global.C1.Win.C1Ribbon.C1RibbonForm

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' Assigning a new instance to a WithEvents field detaches Handles-bound handlers from the old
    ''' object and attaches them to the new one, so replacing these controls in code keeps that
    ''' wiring.
    ''' </summary>
    Friend WithEvents rbEnergyBalance As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents C1SizerFuel As C1.Win.C1Sizer.C1Sizer
    Friend WithEvents ChartSelectorFuel As CarbonMixerControls.chartSelector
    Friend WithEvents chtCarbonMixerFuel As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents ChtCarbonMixerFuelBreakdown As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents rgEnergySystems As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents C1DockingTabRight As C1.Win.C1Command.C1DockingTab
    Friend WithEvents C1DockingTabSite As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabComparisons As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabProperties As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents C1DockingTabFuel As C1.Win.C1Command.C1DockingTabPage
    Friend WithEvents ChtCarbonMixerFeedInTariff As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents RibbonSeparator1 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    ''' <summary>
    ''' Unlike its neighbours this field lacks WithEvents, so no Handles clause can bind to the
    ''' host's events and any handler must be attached with AddHandler.
    ''' </summary>
    Friend cmScenariosDetails As frmMain.ctrlScenarioDetailsHost
    ''' <summary>
    ''' This dialog and the import dialog are separate instances, so each keeps its own Filter,
    ''' InitialDirectory and FileName values.
    ''' </summary>
    Friend WithEvents dlgOpenDatabase As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ChtThumbnails As CarbonMixerControls.chtThumbnailComparisons
    Friend WithEvents rbAppMenu_ImportData As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents ChtFossilComp As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents ChtFossilCompBreakdown As CarbonMixerControls.chtCarbonMixerStdControls
    Friend WithEvents RibbonLabel1 As C1.Win.C1Ribbon.RibbonLabel
    Friend WithEvents RibbonTabData As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents RibbonTabSettings As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents RibbonGroup10 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents RibbonGroup11 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents helpMenu As C1.Win.C1Ribbon.RibbonMenu
    Friend WithEvents rbHelpMain As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator4 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents rbHelpFamiliarisation As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbHelpSelfAssessment As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator5 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents rbHelpDatabases As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator6 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents rbHelpAbout As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents HelpSystem As System.Windows.Forms.HelpProvider
    Friend WithEvents ReportButtonTemplate As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents AutoSizeCheckbox As C1.Win.C1Ribbon.RibbonCheckBox
    Friend WithEvents rbRefreshMainDatabase As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbRefreshUserDatabase As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbSelectUserDatabase As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbImportData As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents dlgImportData As System.Windows.Forms.OpenFileDialog
    Friend WithEvents rbDetachUserDatabase As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents AutoRefreshMainDatabaseCheckBox As C1.Win.C1Ribbon.RibbonCheckBox
    Friend WithEvents rbSaveDatabaseAs As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbDatabaseViewer As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbUndo As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbRedo As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rgPlugins As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents BackgroundFadeSlider As C1.Win.C1Ribbon.RibbonTrackBar
    Friend WithEvents rbDatabaseViewer1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton1 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonTab1 As C1.Win.C1Ribbon.RibbonTab
    Friend WithEvents rgBuildingRegs As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents rbTaskHelp As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonGroup3 As C1.Win.C1Ribbon.RibbonGroup
    Friend WithEvents rbGetQuotes As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbProductWebPages As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents NewEnergyObjectButton As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents EnergySystemsButtonPlaceholder As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonSeparator2 As C1.Win.C1Ribbon.RibbonSeparator
    Friend WithEvents NewVariationBuildingButton As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton2 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents RibbonButton3 As C1.Win.C1Ribbon.RibbonButton
    Friend WithEvents rbToggleUndo As C1.Win.C1Ribbon.RibbonButton

    ''' <summary>
    ''' The file system component storing the current project
    ''' </summary>
    Private project As ProjectFile

    ''' <summary>
    ''' A plain field without WithEvents, so its command events must be wired with AddHandler.
    ''' </summary>
    Private CommandHolderForRightClickMenus As C1.Win.C1Command.C1CommandHolder

#Region " File history "

#End Region

#Region " Undo/Redo "

    ''' <summary>
    ''' Private, so only this form's code can replace the helper; it holds Nothing until assigned.
    ''' </summary>
    Private undoer As UndoRedo

#End Region

#Region " Plugins "

    ''' <summary>
    ''' This parent form is not visible, but will be
    ''' the adopted owner of any Help panels we create.
    ''' </summary>
    Private dummyHelpParentForm As System.Windows.Forms.Form

#End Region

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' Try/Finally makes the base form's Dispose run even if disposing a component throws, so
        ' the window handle and base resources are still released.
        Try
            ' A False disposing value means the call comes from the finalizer, when other managed
            ' objects may already be finalized, so the container is only disposed on explicit
            ' disposal; the Nothing check covers a form whose container was never created.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            ' Runs last, after this form's components are released, and passes disposing through
            ' so the base class also tells the finalizer path apart from explicit disposal.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
