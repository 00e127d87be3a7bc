' Declares the fields of a partial Windows Forms user control: its child controls and its private
' state, with no methods. The child controls are a balance slider, a banner, a reference group and
' six product pickers, with six buttons whose names pair one-to-one with the pickers. There are
' also a tooltip and labelled numeric up-down boxes for two wall lengths, storey count and storey
' height. Constants for a file filter and a window title sit beside fields for a building
' calculator, the current building, an Sap2005 object, a desktop panel and a change watcher.
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class buildingDomestic
    Inherits System.Windows.Forms.UserControl

    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents on each child control field lets Handles clauses in this class attach event
    ''' handlers to it, and Friend opens the field to any code in the same assembly.
    ''' </summary>
    Friend WithEvents LightingSlider As CarbonMixerControls.ctrlSliderBalance
    Friend WithEvents DbEdBanner As CarbonMixerControls.dbEdBanner
    Friend WithEvents DbEdReferenceGroup1 As CarbonMixerControls.dbEdReferenceGroup
    Friend WithEvents GlazingPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents SecondaryLightingPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents PrimaryLightingPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents WallsInsulationPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents GroundFloorInsulationPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents RoofInsulationPicker As CarbonMixerControls.ProductPicker
    Friend WithEvents GlazingDialogButton As System.Windows.Forms.Button
    Friend WithEvents WallsInsulationDialogButton As System.Windows.Forms.Button
    Friend WithEvents GroundFloorInsulationDialogButton As System.Windows.Forms.Button
    Friend WithEvents RoofInsulationDialogButton As System.Windows.Forms.Button
    Friend WithEvents PrimaryLightingDialogButton As System.Windows.Forms.Button
    Friend WithEvents SecondaryLightingDialogButton As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents EastWallLengthLabel As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    ''' <summary>
    ''' As NumericUpDown controls, the dimension and storey inputs give Decimal values kept within
    ''' each control's Minimum and Maximum.
    ''' </summary>
    Friend WithEvents SouthWallLengthUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents SouthWallLengthLabel As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents EastWallLengthUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents StoreysUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents StoreysLabel As System.Windows.Forms.Label
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StoreyHeightUpDown As System.Windows.Forms.NumericUpDown
    Friend WithEvents StoreyHeightLabel As System.Windows.Forms.Label

    ''' <summary>
    ''' Uses the file dialog filter layout, with display text before the pipe and the wildcard
    ''' pattern after it.
    ''' </summary>
    Private Const DIALOG_FILTER As String = "Carbon Mixer building files (*.bgx)|*.bgx"
    Private Const WINDOW_TITLE As String = "Domestic Building Designer"

    Private BuildingCalc As CarbonMixerDataEngine.BuildingCalculator

    ''' <summary>
    ''' As an instance field, each control instance keeps its own current building, separate from
    ''' other instances.
    ''' </summary>
    Private CurrentBuilding As CarbonMixerDataEngine.CmBuilding
    Private SAP As SAP2005.Sap2005
    Private desktopPanel As CarbonMixerControls.DesktopPanel


    Private changeWatcher As DatasetChangeWatcher

End Class
