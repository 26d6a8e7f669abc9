' Shows an update-notes window: an HTML file is read, cut down by a chain of regular-expression
' replacements and shown in an embedded browser with fixed side margins. On load, the form
' translates itself from a language file named in the options. It then points its settings at a
' per-program update ini file, which the OK button writes to when the user asks not to see the
' window again.
Imports Settings
Imports System.Text
Imports System.IO
Imports Language.Language
Imports DevComponents.DotNetBar
Imports System.Text.RegularExpressions

Namespace RaldeFen
Public Class frmUpdate

    Private oLanguage As New Language.Language
    Private oIni As Settings.Ini = Nothing

    ''' <summary>
    ''' Must be set before the form loads, because the Load handler reads the language option from
    ''' it and only then replaces it.
    ''' </summary>
    Public WriteOnly Property Settings() As Settings.Ini
        Set(ByVal value As Settings.Ini)
            oIni = value
        End Set
    End Property

    Private Sub OkButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles OkButton.Click
        If DontShowAgainCheck.Checked Then
            ' Records the opt-out under section "updates.rss"; oIni here is the update ini opened
            ' in Load, not the object the caller supplied.
            oIni.WriteBool("updates.rss", "update1", True)
        End If

        Me.Close()
    End Sub

    Public Shared Function SettingsPath() As String
        ' Joins the common application-data folder with the executable's name without extension,
        ' so a program named RaldeFen.exe gives a folder ending in \RaldeFen.
        Return Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath)
    End Function

    Private Sub frmUpdate_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim sLang As String = oIni.ReadString("Options", "Language", String.Empty)

        ' An empty setting, or "en.us" in any letter case, keeps the form's built-in text and
        ' loads no language file.
        If sLang <> String.Empty And sLang.ToLower <> "en.us" Then
            oLanguage.LanguageFile = Path.GetDirectoryName(Application.ExecutablePath) & "\" & sLang & ".lng"
            oLanguage.Translate(Me)
        End If

        ' Replaces the caller's settings object, so later writes go to "<name>.update.ini" in the
        ' folder given by frmMain.SettingsPath.
        Settings = New Settings.Ini(frmMain.SettingsPath() & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".update.ini")
    End Sub

    ' Load HTML file 
    Public Sub LoadFile(sTextFile As String)
        Dim str As String = IO.File.ReadAllText(sTextFile)
        Dim strBody As String = StripHTMLBody(str)
        Browser.DocumentText = strBody
    End Sub

    ''' <summary>
    ''' Patterns without (?s) use '.', which stops at line breaks, so they match only within one
    ''' line. The result is wrapped in a new document that carries the margin style.
    ''' </summary>
    Private Function StripHTMLBody(ByVal pstrResponse As String) As String
        Dim style As String = "body { margin-left: 50px; margin-right: 50px; } "

        'Collapse the marked style section.
        pstrResponse = Regex.Replace(pstrResponse, "(?s)<!--(STYLE)-->(.*?)<!--(END)-->", "<STYLE> <!-- --> </STYLE>", RegexOptions.Multiline)

        'Strip out the META charset declarations.
        pstrResponse = Regex.Replace(pstrResponse, "<meta(.*?)CHARSET=(\w+\W+\w+)", "", RegexOptions.Multiline)

        pstrResponse = Regex.Replace(pstrResponse, "<(/html|h1)(.*?)(.*?)(.*?)(/table)(.*?)(/font)(.*?)(?<=</)body(.*?)</br>", "", RegexOptions.Multiline)

        pstrResponse = Regex.Replace(pstrResponse, "<meta(.*?)charset=us-ascii(.*?)\/>", "", RegexOptions.Multiline)

        'Strip out style tags.
        pstrResponse = Regex.Replace(pstrResponse, "<style(.*?)>", "", RegexOptions.Multiline)

        'Strip out meta
        pstrResponse = Regex.Replace(pstrResponse, "<meta(.*?)/>", "", RegexOptions.Multiline)

        pstrResponse = Regex.Replace(pstrResponse, "</style>", "")

        'Remove the site links at the top of the body.
        pstrResponse = Regex.Replace(pstrResponse, "<table(.*?)<body>", "")

        pstrResponse = Regex.Replace(pstrResponse, "</table>", "")

        pstrResponse = Regex.Replace(pstrResponse, "</none>", "")

        'Font control
        pstrResponse = Regex.Replace(pstrResponse, "<font .*?>", "", RegexOptions.Multiline)

        pstrResponse = Regex.Replace(pstrResponse, "</font>", "", RegexOptions.Multiline)

        'Normalize the body tags.
        pstrResponse = Regex.Replace(pstrResponse, "<body .*?>", "<BODY>", RegexOptions.Multiline)

        pstrResponse = Regex.Replace(pstrResponse, "</body .*?>", "</BODY>", RegexOptions.Multiline)

        pstrResponse = Regex.Replace(pstrResponse, "<font face""arial,tahoma"" size=""2""><meta(.*?)ATTACHMENT</style>", "", RegexOptions.Multiline)

        pstrResponse = Regex.Replace(pstrResponse, "face=""Courier New""", "", RegexOptions.Multiline)

        'Remove HTML comments.
        pstrResponse = Regex.Replace(pstrResponse, "<!--(.*?)-->", "", RegexOptions.Multiline)

        'Reduce paragraph tags to plain ones.
        pstrResponse = Regex.Replace(pstrResponse, "<p.*?>", "<p>")

        pstrResponse = Regex.Replace(pstrResponse, "<META.*?>", "")

        'New line removal
        pstrResponse = Regex.Replace(pstrResponse, "(\r|\n|\t)+", " ", RegexOptions.Multiline)

        'Multiple spaces
        pstrResponse = Regex.Replace(pstrResponse, "\s{2,}", " ", RegexOptions.Multiline)

        Return "<html><head><style type='text/css'>" & style & "</style></head><body>" & pstrResponse & "</body></html>"
    End Function
End Class
End Namespace
