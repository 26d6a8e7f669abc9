Namespace GARDENOR
Public Class frmView
    ''' <summary>
    ''' The caller sets these public fields before showing the form, and Load and Shown copy them
    ''' into MazFileView.
    ''' </summary>
    Public OrgFilename As String
    Public Filename As String
    Public FileComment As String
    Public ShownFilename As String
    Public MazakType As String
    Public PreviewLanguage As String
    Public Inch As Boolean = False
    Private myLang As New cLanguage.CLanguage
    ''' <summary>
    ''' The application settings file lives in SettingsPath and is named after the executable, so an
    ''' executable Foo.exe reads Foo.ini.
    ''' </summary>
    Private AppSettings As New Global.Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")
    ''' <summary>
    ''' Field initializers run in declaration order, so AppSettings already exists here, and the
    ''' machine file name comes from its Settings/MainForm entry.
    ''' </summary>
    Private CurrentMachine As New Global.Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & AppSettings.ReadString("Settings", "MainForm", String.Empty) & ".ini")
    Public Binary As Boolean = False
    Public Chop As Boolean = False

    Private Sub frmView_Load(sender As Object, e As EventArgs) Handles Me.Load
        Dim language As String = AppSettings.ReadString("Options", "Language", String.Empty)
        ' An empty setting, or "none" in any letter case, skips translation and leaves myLang's
        ' LanguageFile as it was for the viewer.
        If (language <> String.Empty) And (language.ToLower <> "none") Then
            myLang.LanguageFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & language & ".lng"
            myLang.Translate(Me)
            language = AppSettings.ReadString("Startup", "LANGUAGE_GCODEPRINTHELPER", String.Empty)
        End If
        ' Display options reach the viewer at load, before Shown fills the grid.
        MazFileView.PreviewLanguage = PreviewLanguage
        MazFileView.LanguageFile = myLang.LanguageFile
        MazFileView.Inch = Inch
        MazFileView.Chop = Chop
        MazFileView.Binary = Binary

    End Sub

    Private Sub frmView_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        lblPleaseWait.Show()
        ' Update paints the label at once, because FillGrid below runs on this same thread before
        ' the form can repaint.
        lblPleaseWait.Update()
        Me.Text = myLang.GetText("VIEWTITLE_STR", "View file %0").Replace("%0", OrgFilename)
        MazFileView.ShownFilename = Filename
        MazFileView.FileComment = FileComment
        MazFileView.OrgFilename = OrgFilename
        MazFileView.MazakType = MazakType
        ' Without UseFont, the designer font (Microsoft Sans Serif, 10) stays in use.
        ' CellFontSize is in points.
        If CurrentMachine.ReadBool("Preview", "UseFont", False) Then
            MazFileView.CellFont = New Font(CurrentMachine.ReadString("Preview", "CellFontName", "Courier New"),
                                            CurrentMachine.ReadInteger("Preview", "CellFontSize", 8))
        End If
        ' FillGrid runs only after every viewer property above has been set.
        MazFileView.FillGrid()
        lblPleaseWait.Hide()
    End Sub

    Private Sub btnPrint_Click(sender As Object, e As EventArgs) Handles btnPrint.Click
        ' Binding the dialog to the viewer's PrintDocument makes the chosen printer apply to that
        ' print.
        PrintDialog1.Document = MazFileView.PrintDocument
        If PrintDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            MazFileView.Print()
        End If
    End Sub

    Private Sub btnPrintSetup_Click(sender As Object, e As EventArgs) Handles btnPrintSetup.Click
        ' Page settings are stored on the same PrintDocument, so a later print uses them.
        PageSetupDialog1.Document = MazFileView.PrintDocument
        PageSetupDialog1.ShowDialog()
    End Sub
End Class
End Namespace
