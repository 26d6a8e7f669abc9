' Implements a search options dialog whose properties the caller fills before showing it and reads
' back after it closes. When the form is shown, the controls are loaded from those properties.
' From then on, each control's change handler copies the edited value back into its property. On
' load, the form translates its own captions using the language named in the settings, so Settings
' must be assigned before the form loads.
Namespace RaldeFen
Public Class frmSearch

    ''' <summary>
    ''' These fields back the public properties, so they hold the caller's initial values until the
    ''' user edits the matching controls.
    ''' </summary>
    Private _filter As String
    Private _findWhat As String
    Private _folder As String
    Private _subf As Boolean
    Private _comments As Boolean
    Private _programComments As Boolean
    Private _pnumbers As Boolean

    Private _translator As New Language.Language
    ''' <summary>
    ''' This stays Nothing until the Settings property is assigned, and frmSearch_Load reads the
    ''' language from it.
    ''' </summary>
    Private _settings As Settings.Ini = Nothing

    Public Property Filter() As String
        Get
            Return _filter
        End Get
        Set(ByVal value As String)
            _filter = value
        End Set
    End Property

    Public Property FindWhat() As String
        Get
            Return _findWhat
        End Get
        Set(ByVal value As String)
            _findWhat = value
        End Set
    End Property

    Public Property Folder() As String
        Get
            Return _folder
        End Get
        Set(ByVal value As String)
            _folder = value
        End Set
    End Property

    Public Property SubFolders() As Boolean
        Get
            Return _subf
        End Get
        Set(ByVal value As Boolean)
            _subf = value
        End Set
    End Property

    Public Property SearchComments() As Boolean
        Get
            Return _comments
        End Get
        Set(ByVal value As Boolean)
            _comments = value
        End Set
    End Property

    Public Property SearchPComments() As Boolean
        Get
            Return _programComments
        End Get
        Set(ByVal value As Boolean)
            _programComments = value
        End Set
    End Property

    Public Property SearchProgramNumbers() As Boolean
        Get
            Return _pnumbers
        End Get
        Set(ByVal value As Boolean)
            _pnumbers = value
        End Set
    End Property

    ''' <summary>
    ''' The property is write-only because the settings are used only inside the form, when it
    ''' loads.
    ''' </summary>
    Public WriteOnly Property Settings() As Settings.Ini
        Set(ByVal value As Settings.Ini)
            _settings = value
        End Set
    End Property

    ''' <summary>
    ''' Each change handler copies its control's value back into the matching property, so after the
    ''' dialog closes the properties reflect what the user left in it.
    ''' </summary>
    Private Sub findWhatTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles findWhatTextBox.TextChanged
        FindWhat = findWhatTextBox.Text
    End Sub

    Private Sub folderTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles folderTextBox.TextChanged
        Folder = folderTextBox.Text
    End Sub


    ''' <summary>
    ''' Shown runs after Load, so any translated captions are already in place. Filling the controls
    ''' here fires the change handlers, which simply write the same values back into the properties.
    ''' </summary>
    Private Sub frmSearch_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        findWhatTextBox.Text = FindWhat
        folderTextBox.Text = Folder
        filterTextBox.Text = Filter
        subFoldersCheckBox.Checked = SubFolders
        searchCommentsCheckBox.Checked = SearchComments
        searchPCommentsCheckBox.Checked = SearchPComments
        searchProgramNumbersCheckBox.Checked = SearchProgramNumbers

        ' Selecting the whole search text lets the user type over the previous search term
        ' straight away.
        findWhatTextBox.SelectAll()
    End Sub

    Private Sub subFoldersCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles subFoldersCheckBox.CheckedChanged
        SubFolders = subFoldersCheckBox.Checked
    End Sub

    Private Sub searchCommentsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchCommentsCheckBox.CheckedChanged
        SearchComments = searchCommentsCheckBox.Checked
    End Sub

    Private Sub searchPCommentsCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchPCommentsCheckBox.CheckedChanged
        SearchPComments = searchPCommentsCheckBox.Checked
    End Sub

    Private Sub searchProgramNumbersCheckBox_CheckedChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles searchProgramNumbersCheckBox.CheckedChanged
        SearchProgramNumbers = searchProgramNumbersCheckBox.Checked
    End Sub

    Private Sub frmSearch_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Dim languageName As String

        'Language
        languageName = _settings.ReadString("Options", "Language", String.Empty)
        ' The comparison ignores case, so "English" and "ENGLISH" both keep the built-in captions,
        ' and so does an empty setting.
        If languageName <> String.Empty And languageName.ToLower <> "english" Then
            ' For a setting of German this loads German.lng from the program's folder.
            _translator.LanguageFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & languageName & ".lng"
            _translator.Translate(Me)
        End If

    End Sub

    Private Sub okButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles okButton.Click


    End Sub

    ''' <summary>
    ''' This keeps Filter in step with the filter box, like the other change handlers.
    ''' </summary>
    Private Sub filterTextBox_TextChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles filterTextBox.TextChanged
        Filter = filterTextBox.Text
    End Sub
End Class
End Namespace
