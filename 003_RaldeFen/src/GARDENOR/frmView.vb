Namespace GARDENOR
Public Class frmView
    Public OrgFilename As String
    Public Filename As String
    Public FileComment As String
    Public ShownFilename As String
    Public MazakType As String
    Public PreviewLanguage As String
    Public Inch As Boolean = False
    Private myLang As New cLanguage.CLanguage
    Public Binary As Boolean = False
    Public Chop As Boolean = False

    Private Sub frmView_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim L As String = MainForm.Settings.ReadString("Startup", "LANGUAGE", String.Empty)
        ' Translation is skipped when no language is set or it is "none". The language file is
        ' passed on to the view either way.
        If (L <> String.Empty) And (L.ToLower <> "none") Then
            myLang.LanguageFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\Languages\" & L & ".mlan"
            myLang.Translate(Me)
            L = MainForm.Settings.ReadString("Startup", "LANGUAGE_GCODEPRINTHELPER", String.Empty)
        End If
        ' Only view options are set here. The file itself is handed over in Shown, once the wait
        ' label can be painted.
        MazFileView.PreviewLanguage = PreviewLanguage
        MazFileView.LanguageFile = myLang.LanguageFile
        MazFileView.InchStyle = Inch
        MazFileView.ChopTape = Chop
        MazFileView.IsBinary = Binary

    End Sub

    Private Sub frmView_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Update paints the wait label now. The work below runs in this handler on the UI thread,
        ' so otherwise the text would not show until it ends.
        lblPleaseWait.Show()
        lblPleaseWait.Update()
        Me.Text = String.Format(myLang.GetText("VIEWTITLE_STR", "View file %0"), OrgFilename)
        MazFileView.Filename = Filename
        MazFileView.FileComment = FileComment
        MazFileView.OrginalFilename = OrgFilename
        MazFileView.MazakTypeDef = MazakType
        MazFileView.ShowLineNumbers = MainForm.CurrentMachine.ReadBool("Startup", "LineNumbers", True)
        MazFileView.CommentLine = MainForm.CurrentMachine.ReadBool("Startup", "CommentLine", True)
        ' Without UseProgFont, the designer font (Microsoft Sans Serif, 10) stays in use.
        ' ProgFontSize is in points.
        If MainForm.CurrentMachine.ReadBool("Startup", "UseProgFont", False) Then
            MazFileView.SelectionFont = New Font(MainForm.CurrentMachine.ReadString("Startup", "ProgFont", "Courier New"),
                                                 MainForm.CurrentMachine.ReadInteger("Startup", "ProgFontSize", 8))
        End If
        ' This runs only after every view option above is set.
        MazFileView.ReColour()
        MazFileView.Editor.SelectionStart = 0
        lblPleaseWait.Hide()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' The dialog edits the printer settings of the view's document, which PrintDocument then
        ' prints.
        PrintDialog1.Document = MazFileView.GetPriDoc
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            MazFileView.PrintDocument()
        End If
    End Sub

    Private Sub btnPrintSetup_Click(sender As Object, e As EventArgs) Handles btnPrintSetup.Click
        PageSetupDialog1.Document = MazFileView.GetPriDoc
        PageSetupDialog1.ShowDialog()
    End Sub
End Class
End Namespace
