Namespace GARDENOR
''' <summary>
''' The offline view of a machine's archive folder (basePath), opened at workingPath. Written from
''' GARDENOR.frmMain's calls only (OpenFile, ArchiveFile), which nothing in the program reaches.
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

''' <summary>
''' The packed-file decoder's members that the program has under no other name (its text-file
''' members are NullHost's TextFilesExtractor and TextFilesKombinator). Written from
''' GARDENOR.frmMain's btnDecodeDir_Click only, which nothing in the program reaches.
''' </summary>
Public NotInheritable Class cDecode
    Public Shared Sub ReadArchive(ByVal source As String, ByRef archiveName As String, ByRef header As String, ByVal dataFile As String, ByVal programFile As String, ByVal tableFile As String)
    End Sub

    Public Shared Sub Decode(ByVal dataFile As String, ByVal header As String, ByVal programFile As String, ByVal tableFile As String, ByVal target As String)
    End Sub
End Class

''' <summary>
''' The encoder's member that the program has under no other name (its converters are Writer's).
''' Written from GARDENOR.frmMain's btnEncodeDir_Click only, which nothing in the program reaches.
''' </summary>
Public NotInheritable Class cConvert
    Public Shared Sub EncodeFiles(ByVal dataFile As String, ByVal headerFile As String, ByVal programFile As String, ByVal tableFile As String, ByVal machine As LocalizedText.MachineType)
    End Sub
End Class
End Namespace
