' Holds the control fields and private state of a partial settings form built on the DotNetBar
' Office2007Form: standard and DotNetBar controls, a selected machine name, two Settings.Ini
' objects, a language object, a dirty flag and a last selected index. The constructor runs
' InitializeComponent, and Dispose frees the component container before the base form disposes
' itself.
Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmSettings
    Inherits DevComponents.DotNetBar.Office2007Form

    'Required by the Windows Form Designer
    Private _components As System.ComponentModel.IContainer

    Private SaveButton As System.Windows.Forms.Button

    Private PathLabel As System.Windows.Forms.Label
    Private FolderTextBox As System.Windows.Forms.TextBox
    Private BrowseButton As System.Windows.Forms.Button
    Private FolderHintLabel As System.Windows.Forms.Label
    Private SectionComboBox As System.Windows.Forms.ComboBox
    Private DetailsPanel As DevComponents.DotNetBar.PanelEx
    Private SortLabel As System.Windows.Forms.Label
    Private BaudComboBox As System.Windows.Forms.ComboBox
    Private AutoConnectCheckBox As System.Windows.Forms.CheckBox
    Private LogLabel As System.Windows.Forms.Label
    Private PortListView As System.Windows.Forms.ListView
    Private ListPanel As DevComponents.DotNetBar.ExpandablePanel
    Private NameLabel As System.Windows.Forms.Label
    Private ListInfoLabel As System.Windows.Forms.Label
    Private RefreshButton As System.Windows.Forms.Button
    Private ListHintLabel As System.Windows.Forms.Label
    Private ListCancelButton As System.Windows.Forms.Button

    Dim _selectedMachineName As String
    Dim _profileIni As Settings.Ini
    Dim _appIni As Settings.Ini
    Dim _isDirty As Boolean = False
    ''' <summary>
    ''' Starts at -1, which lies outside any valid zero-based list index.
    ''' </summary>
    Dim _lastSelectedIndex As Integer = -1
    Dim _languageSource As New Language.Language

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            ' AndAlso skips the container when disposing is False or no container was ever
            ' created.
            If disposing AndAlso _components IsNot Nothing Then
                _components.Dispose()
            End If
        Finally
            ' Sits in Finally so the base form is still disposed even if freeing the container
            ' throws.
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
End Namespace
