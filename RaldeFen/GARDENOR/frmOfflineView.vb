Namespace GARDENOR
''' <summary>
''' The offline view of a machine's archive folder (basePath), opened at workingPath. GARDENOR.frmMain's
''' OpenFile and ArchiveFile use it; nothing in the program reaches them.
''' </summary>
Public Class frmOfflineView
    Inherits Form

    Public Enum ArchiveViewType
        OfflineArchiving
    End Enum

    Public ViewMode As ArchiveViewType
    Public txtMachine As New TextBox
    Public txtPath As New TextBox
    Private _fileName As String = String.Empty

    Public Sub New(ByVal workingPath As String, ByVal basePath As String)
        txtPath.Text = basePath
    End Sub

    Public Sub SelectFile(ByVal fileName As String)
        _fileName = fileName
    End Sub

    Public Function GetFilename() As String
        Return _fileName
    End Function
End Class

End Namespace
