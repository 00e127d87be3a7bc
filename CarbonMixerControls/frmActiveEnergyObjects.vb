Option Explicit On

Imports C1.Win.C1TrueDBGrid

#Region "Helper Classes"
#End Region
