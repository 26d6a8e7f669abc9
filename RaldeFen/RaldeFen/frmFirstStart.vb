Namespace RaldeFen
Public Class frmFirstStart
    Private oLanguage As New Language.Language
    Private bTranslating As Boolean = False

    Private oIniSettings As Settings.Ini = Nothing
    Private oIniCurrentMachine As Settings.Ini = Nothing
    WriteOnly Property Settings() As Settings.Ini
        Set(ByVal value As Settings.Ini)
            oIniSettings = value
        End Set
    End Property

    WriteOnly Property CurrentMachine() As Settings.Ini
        Set(ByVal value As Settings.Ini)
            oIniCurrentMachine = value
        End Set
    End Property


    ''' <summary>
    ''' Formular schließen, Einstellungen sichern
    ''' </summary>
    Private Sub cmdCancel_Click(sender As System.Object, e As System.EventArgs) Handles cmdCancel.Click
        ' The language goes to the shared file, and the editor and sorting go to the per-machine
        ' file.
        oIniSettings.WriteString("Options", "Language", languageComboBox.Text)
        oIniCurrentMachine.WriteString("Main", "Editor", extensionComboBox.Text)
        oIniCurrentMachine.WriteBool("Main", "SortFiles", currentMachineCheckBox.Checked)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Element in einer kombination auswählen, sofern Wert vorhanden.
    ''' </summary>
    ''' <returns>Wert vorhanden</returns>
    Private Function SetItem(ByRef oComboBox As ComboBox, ByVal sText As String) As Boolean
        ' The match ignores case, and the first match wins. With no match the selection stays
        ' unchanged.
        For Each oItem As String In oComboBox.Items
            If oItem.ToUpper = sText.ToUpper Then
                oComboBox.SelectedItem = oItem
                Return True
            End If
        Next
        Return False

    End Function

    ''' <summary>
    ''' Settings and CurrentMachine must both be set before the form is shown, because Load reads
    ''' from each of them.
    ''' </summary>
    Private Sub frmFirstStart_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim sLanguage As String
        Dim sEditor As String
        Dim bChecked As Boolean
        languageComboBox.Items.Clear()
        ' If the folder cannot be read, the list simply stays empty.
        Try
            For Each sFile As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(Application.ExecutablePath), "*.lng")
                languageComboBox.Items.Add(IO.Path.GetFileNameWithoutExtension(sFile))
            Next
        Catch
        End Try

        extensionComboBox.Items.Clear()

        Try
            For Each cFile As String In IO.Directory.GetFiles(IO.Path.GetDirectoryName(Application.ExecutablePath), "*.ini")
                extensionComboBox.Items.Add((Mid(IO.Path.GetExtension(cFile), 2, 1).ToUpper) & Mid(IO.Path.GetExtension(cFile), 3))
            Next
        Catch
        End Try

        sLanguage = oIniSettings.ReadString("Options", "Language", "German")
        sEditor = oIniCurrentMachine.ReadString("Main", "Editor", "German")
        bChecked = oIniCurrentMachine.ReadBool("Main", "SortFiles", False)

        ' Selecting an item raises SelectedIndexChanged, which translates the form once; the lines
        ' below translate again using the stored name.
        SetItem(languageComboBox, sLanguage)
        SetItem(extensionComboBox, sEditor)
        currentMachineCheckBox.Checked = bChecked

        oLanguage.LanguageFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & sLanguage & ".lng"
        oLanguage.Unicode = True
        oLanguage.Translate(Me, Me)
    End Sub


    Private Sub cboLanguage_SelectedIndexChanged(sender As Object, e As EventArgs) Handles languageComboBox.SelectedIndexChanged
        ' The flag makes this handler ignore index changes raised while a translation here or in
        ' the flag button is running.
        If bTranslating = False Then
            Dim sLanguage As String
            bTranslating = True
            sLanguage = oIniSettings.ReadString("Options", "Language", "German")
            oLanguage = New Language.Language
            oLanguage.LanguageFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & languageComboBox.Text & ".lng"
            oLanguage.Unicode = True
            oLanguage.Translate(Me, Me)
            bTranslating = False
        End If
    End Sub

    Private Sub cmdTranslateTheProgram_Click(sender As Object, e As EventArgs) Handles languageFlagButton.Click
        ' Any selection change raised during this translation is ignored, so it cannot load the
        ' selected language over language.lng.
        bTranslating = True
        oLanguage = New Language.Language
        oLanguage.LanguageFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\language.lng"
        oLanguage.Unicode = True
        oLanguage.Translate(Me, Me)
        bTranslating = False
    End Sub
End Class
End Namespace
