' Declares, within the main ribbon form, the console control shown on the Settings tab.
Option Strict Off
Option Explicit On

Imports C1.Win.C1Ribbon
Imports C1.Win.C1Command
Imports CarbonMixerFunctions
Imports Microsoft.Win32

Partial Public Class frmMain
    Inherits C1.Win.C1Ribbon.C1RibbonForm

#Region "Tab: Settings"

    ''' <summary>
    ''' WithEvents lets Handles clauses attach to this control's events.
    ''' </summary>
    Public WithEvents UIConsole As CarbonMixerControls.consoleScenariosAndEnergyObjects
#End Region

#Region "Tab: Data and Results"

#End Region
End Class
