' Declares, for the DotNetBar ribbon form frmMain, one ButtonItem field rbtnHelp.
Imports System.Drawing.Imaging
Imports DevComponents.DotNetBar
Imports DevComponents.DotNetBar.Controls

Namespace GARDENOR
Partial Public Class frmMain

    Inherits Office2007RibbonForm

#Region "Variables"
    ''' <summary>
    ''' WithEvents allows Handles clauses to bind to this button's events.
    ''' </summary>
    Private WithEvents rbtnHelp As DevComponents.DotNetBar.ButtonItem

#End Region


End Class
End Namespace
