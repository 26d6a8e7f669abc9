Imports Settings

Namespace RaldeFen
''' <summary>
''' The two-file version of frmView2: both files side by side, each panel set up as frmView2 sets
''' its one. The rows that differ from the other file's row at the same place (by code, values and
''' comment), or that the other file lacks, are marked in both.
''' </summary>
Public Class frmCompare
    Public OrgFilename As String
    Public OrgFilename2 As String
    Public Filename As String
    Public Filename2 As String
    Public FileComment As String
    Public FileComment2 As String
    Public MazakType As String
    Public MazakType2 As String
    Public PreviewLanguage As String
    Public Inch As Boolean = False
    Public Binary As Boolean = False
    Public Binary2 As Boolean = False
    Public Chop As Boolean = False
    Public MachineSettings As Ini
    Public Settings As Ini
    Dim Language As New Language.Language

    ''' <summary>
    ''' Translates the window with the language file the program settings name (Options/Language,
    ''' a .lng file beside the program). Chop is the caller's: it sets it for the unlicensed program.
    ''' </summary>
    Private Sub frmCompare_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sLang As String = Settings.ReadString("Options", "Language", String.Empty)
        If sLang <> String.Empty Then
            Language.LanguageFile = IO.Path.Combine(IO.Path.GetDirectoryName(Application.ExecutablePath), sLang & ".lng")
            Language.Translate(Me)
        End If
    End Sub

    Private Sub frmCompare_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Me.Text = String.Format(Language.GetText("frmCompare", "Text", "{0} - {1}"), OrgFilename, OrgFilename2)
        ShowFile(PreviewPanel, Filename, FileComment, OrgFilename, MazakType, Binary)
        ShowFile(PreviewPanel2, Filename2, FileComment2, OrgFilename2, MazakType2, Binary2)
        StatusLabel.Text = String.Format(Language.GetText("frmCompare", "Differences", "{0} lines differ"), MarkDifferences())
    End Sub

    ''' <summary>
    ''' Sets a panel up from the machine's Preview settings, as frmView2 does, and fills it.
    ''' </summary>
    Private Sub ShowFile(ByVal panel As PreviewPanel, ByVal file As String, ByVal comment As String, ByVal org As String, ByVal type As String, ByVal bin As Boolean)
        panel.PreviewLanguage = PreviewLanguage
        panel.LanguageFile = Language.LanguageFile
        panel.Inch = Inch
        panel.Chop = Chop
        panel.Binary = bin
        panel.ShownFilename = file
        panel.FileComment = comment
        panel.OrgFilename = org
        panel.MazakType = type
        panel.ShowItemCode = MachineSettings.ReadBool("Preview", "ShowItemCode", True)
        panel.CutOff = MachineSettings.ReadBool("Preview", "ChopParam", True)
        If MachineSettings.ReadBool("Preview", "UseFont", False) Then
            panel.CellFont = New Font(MachineSettings.ReadString("Preview", "CellFontName", "Courier New"), MachineSettings.ReadInteger("Preview", "CellFontSize", 8))
        End If
        panel.FillGrid()
    End Sub

    ''' <summary>
    ''' Marks the differing rows in both panels and gives their number.
    ''' </summary>
    Private Function MarkDifferences() As Integer
        Dim count As Integer = 0
        For i As Integer = 0 To Math.Max(PreviewPanel.Grid.Rows.Count, PreviewPanel2.Grid.Rows.Count) - 1
            If RowText(PreviewPanel, i) <> RowText(PreviewPanel2, i) Then
                count += 1
                For Each panel As PreviewPanel In {PreviewPanel, PreviewPanel2}
                    If i < panel.Grid.Rows.Count Then panel.Grid.Rows(i).DefaultCellStyle.BackColor = Color.MistyRose
                Next
            End If
        Next
        Return count
    End Function

    ''' <summary>
    ''' A row's code, values and comment, or Nothing past the panel's last row.
    ''' </summary>
    Private Shared Function RowText(ByVal panel As PreviewPanel, ByVal index As Integer) As String
        If index >= panel.Grid.Rows.Count Then Return Nothing
        Return String.Join(vbTab, {"Code", "Values", "Comment"}.Select(Function(c) CStr(panel.Grid.Rows(index).Cells(c).Value)))
    End Function
End Class
End Namespace
