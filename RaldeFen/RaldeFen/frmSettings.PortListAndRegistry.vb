' Backs part of the settings form. It fills PortListView with a two-column table chosen by a
' version string and the number x, lets the user pick three folders and a font, and writes
' file-association entries into the Windows registry. Registration flows from the two register
' buttons into EnsureRegistryEntries, which checks the extension and then calls SetRegistryValue
' for each key in a fixed order before removing two keys through DeleteRegistryKey. Every
' displayed and registry string comes from StringResolver.jy, and dialog texts pass through
' _languageSource. Option changes are recorded in the shared _isDirty flag.
Imports System.Text.RegularExpressions
Imports Microsoft.Win32
Imports DevComponents.DotNetBar

Namespace RaldeFen
    Partial Public Class frmSettings
        Inherits Office2007Form

        ''' <summary>
        ''' Rebuilds the read-only settings table for one version string. Ver picks the column
        ''' headers and the fixed rows, and x changes the values of only a few rows.
        ''' </summary>
        Private Sub PopulateInfoList(ByVal Ver As String, ByVal x As Integer)
            ' Columns are cleared along with items so that each call starts from an empty view;
            ' otherwise every call would append another pair of headers.
            PortListView.Items.Clear()
            PortListView.Columns.Clear()
            ' Each Case compares Ver with resolved strings in order. A Ver that matches none of
            ' them leaves the view with no columns and no rows.
            Select Case Ver
                Case StringResolver.jy(1285836518)

                    PortListView.Columns.Add(StringResolver.jy(1285856009)).Width = 75
                    PortListView.Columns.Add(StringResolver.jy(1285856025)).Width = 200
                    PortListView.Items.Add(StringResolver.jy(1285856037)).SubItems.Add(StringResolver.jy(1285856047))
                    PortListView.Items.Add(StringResolver.jy(1285856063)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285856200)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285856213)).SubItems.Add(StringResolver.jy(1285834053))

                    PortListView.Items.Add(StringResolver.jy(1285856222)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285856235)).SubItems.Add(StringResolver.jy(1285834053))
                    ' In this branch x sets the value column of the next two rows, and both rows
                    ' get the same value. For example, x = 4800 gives both rows the value resolved
                    ' from 1285846998, while x = 19200 or 0 falls to Case Else.
                    Select Case x
                        Case 2400
                            PortListView.Items.Add(StringResolver.jy(1285856244)).SubItems.Add(StringResolver.jy(1285840373))
                            PortListView.Items.Add(StringResolver.jy(1285856129)).SubItems.Add(StringResolver.jy(1285840373))
                        Case 4800
                            PortListView.Items.Add(StringResolver.jy(1285856244)).SubItems.Add(StringResolver.jy(1285846998))
                            PortListView.Items.Add(StringResolver.jy(1285856129)).SubItems.Add(StringResolver.jy(1285846998))
                        Case 9600
                            PortListView.Items.Add(StringResolver.jy(1285856244)).SubItems.Add(StringResolver.jy(1285835982))
                            PortListView.Items.Add(StringResolver.jy(1285856129)).SubItems.Add(StringResolver.jy(1285835982))
                        Case Else
                            PortListView.Items.Add(StringResolver.jy(1285856244)).SubItems.Add(StringResolver.jy(1285833378))
                            PortListView.Items.Add(StringResolver.jy(1285856129)).SubItems.Add(StringResolver.jy(1285833378))
                    End Select
                ' This one branch serves two different version strings, so both get an identical
                ' table.
                Case StringResolver.jy(1285827643), StringResolver.jy(1285845206)
                    PortListView.Columns.Add(StringResolver.jy(1285856138)).Width = 75
                    PortListView.Columns.Add(StringResolver.jy(1285856025)).Width = 200
                    ' Here only 4800 gets its own value. 2400 and 9600 go to Case Else, unlike the
                    ' first branch, which handles them separately.
                    Select Case x
                        Case 4800
                            PortListView.Items.Add(StringResolver.jy(1285848094)).SubItems.Add(StringResolver.jy(1285835806))
                        Case Else
                            PortListView.Items.Add(StringResolver.jy(1285848094)).SubItems.Add(StringResolver.jy(1285833378))
                    End Select

                    PortListView.Items.Add(StringResolver.jy(1285823909)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285823572)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285823495)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285823542)).SubItems.Add(StringResolver.jy(1285835814))
                    PortListView.Items.Add(StringResolver.jy(1285823721)).SubItems.Add(StringResolver.jy(1285835814))
                    PortListView.Items.Add(StringResolver.jy(1285823630)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285824321)).SubItems.Add(StringResolver.jy(1285835830))
                    PortListView.Items.Add(StringResolver.jy(1285823996)).SubItems.Add(StringResolver.jy(1285835814))
                    PortListView.Items.Add(StringResolver.jy(1285823916)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285823681)).SubItems.Add(StringResolver.jy(1285834053))

                    PortListView.Items.Add(StringResolver.jy(1285824427)).SubItems.Add(StringResolver.jy(1285835830))
                    PortListView.Items.Add(StringResolver.jy(1285824485)).SubItems.Add(StringResolver.jy(1285856150))
                ' Builds the same kind of layout as the branch above but with its own row names
                ' and seven fixed rows after the x-dependent one.
                Case StringResolver.jy(1285827665)
                    PortListView.Columns.Add(StringResolver.jy(1285856009)).Width = 75
                    PortListView.Columns.Add(StringResolver.jy(1285856025)).Width = 200
                    Select Case x
                        Case 4800
                            PortListView.Items.Add(StringResolver.jy(1285856188)).SubItems.Add(StringResolver.jy(1285835806))
                        Case Else
                            PortListView.Items.Add(StringResolver.jy(1285856188)).SubItems.Add(StringResolver.jy(1285833378))
                    End Select

                    PortListView.Items.Add(StringResolver.jy(1285855814)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285855824)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285855834)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285855844)).SubItems.Add(StringResolver.jy(1285835814))
                    PortListView.Items.Add(StringResolver.jy(1285855854)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285855864)).SubItems.Add(StringResolver.jy(1285835814))
                    PortListView.Items.Add(StringResolver.jy(1285855746)).SubItems.Add(StringResolver.jy(1285835798))
                Case StringResolver.jy(1285827710)
                    PortListView.Columns.Add(StringResolver.jy(1285855756)).Width = 75
                    PortListView.Columns.Add(StringResolver.jy(1285856025)).Width = 200

                    ' This branch handles both 2400 and 4800 separately. For example, x = 2400
                    ' puts the value from 1285835814 in the first row, and x = 9600 falls to Case
                    ' Else.
                    Select Case x
                        Case 2400
                            PortListView.Items.Add(StringResolver.jy(1285836834)).SubItems.Add(StringResolver.jy(1285835814))
                        Case 4800
                            PortListView.Items.Add(StringResolver.jy(1285836834)).SubItems.Add(StringResolver.jy(1285835806))
                        Case Else
                            PortListView.Items.Add(StringResolver.jy(1285836834)).SubItems.Add(StringResolver.jy(1285833378))
                    End Select

                    PortListView.Items.Add(StringResolver.jy(1285836845)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285855771)).SubItems.Add(StringResolver.jy(1285845564))
                    PortListView.Items.Add(StringResolver.jy(1285855778)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285855789)).SubItems.Add(StringResolver.jy(1285835814))

                    PortListView.Items.Add(StringResolver.jy(1285855796)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285855807)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285855942)).SubItems.Add(StringResolver.jy(1285835814))
                    PortListView.Items.Add(StringResolver.jy(1285855952)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285855962)).SubItems.Add(StringResolver.jy(1285834053))
                    PortListView.Items.Add(StringResolver.jy(1285855972)).SubItems.Add(StringResolver.jy(1285855982))
                    PortListView.Items.Add(StringResolver.jy(1285855992)).SubItems.Add(StringResolver.jy(1285855874))
                ' Four version strings share this branch, and its first column is 100 wide instead
                ' of 75.
                Case StringResolver.jy(1285827803), StringResolver.jy(1285827593), StringResolver.jy(1285827701), StringResolver.jy(1285827605)
                    PortListView.Columns.Add(StringResolver.jy(1285856009)).Width = 100
                    PortListView.Columns.Add(StringResolver.jy(1285856025)).Width = 200
                    ' x is shown as text here rather than used to pick a value, so any integer
                    ' works and no Case Else is needed. For example, x = 9600 gives "9600".
                    PortListView.Items.Add(StringResolver.jy(1285855890)).SubItems.Add(CStr(x))
                    PortListView.Items.Add(StringResolver.jy(1285855907)).SubItems.Add(StringResolver.jy(1285835982))
                    PortListView.Items.Add(StringResolver.jy(1285855920)).SubItems.Add(StringResolver.jy(1285855935))
                    PortListView.Items.Add(StringResolver.jy(1285858632)).SubItems.Add(StringResolver.jy(1285835798))
                    PortListView.Items.Add(StringResolver.jy(1285858649)).SubItems.Add(StringResolver.jy(1285858664))
                    PortListView.Items.Add(StringResolver.jy(1285858683)).SubItems.Add(StringResolver.jy(1285858571))
                    PortListView.Items.Add(StringResolver.jy(1285858581)).SubItems.Add(StringResolver.jy(1285858592))
                    PortListView.Items.Add(StringResolver.jy(1285858602)).SubItems.Add(StringResolver.jy(1285858618))

                    PortListView.Items.Add(StringResolver.jy(1285858758)).SubItems.Add(StringResolver.jy(1285858771))
            End Select
        End Sub

        ''' <summary>
        ''' Lets the user choose the folder held in CacheTextBox. The text box is the only store the
        ''' choice goes to.
        ''' </summary>
        Private Sub OnBrowseFirstPathClick(ByVal sender As Object, ByVal e As EventArgs)
            Dim dialog As New FolderBrowserDialog
            dialog.Description = _languageSource.GetText(StringResolver.jy(1285858797), StringResolver.jy(1285858690))
            ' Seeding SelectedPath with the current text makes the dialog open at the folder
            ' already entered.
            dialog.SelectedPath = CacheTextBox.Text
            ' Only OK writes back, so Cancel or closing the dialog leaves the text box unchanged.
            If (dialog.ShowDialog = DialogResult.OK) Then
                CacheTextBox.Text = dialog.SelectedPath
            End If
        End Sub

        ''' <summary>
        ''' Same pattern as the handler above, but it reads and writes BackupTextBox.
        ''' </summary>
        Private Sub OnBrowseSecondPathClick(ByVal sender As Object, ByVal e As EventArgs)
            Dim dialog As New FolderBrowserDialog
            dialog.Description = _languageSource.GetText(StringResolver.jy(1285858713), StringResolver.jy(1285858735))
            dialog.SelectedPath = BackupTextBox.Text
            If (dialog.ShowDialog = DialogResult.OK) Then
                BackupTextBox.Text = dialog.SelectedPath
            End If
        End Sub

        ''' <summary>
        ''' Same pattern again, for FolderPathTextBox.
        ''' </summary>
        Private Sub OnBrowseThirdPathClick(ByVal sender As Object, ByVal e As EventArgs)
            Dim dialog As New FolderBrowserDialog
            dialog.Description = _languageSource.GetText(StringResolver.jy(1285858376), StringResolver.jy(1285858401))
            dialog.SelectedPath = FolderPathTextBox.Text
            If (dialog.ShowDialog = DialogResult.OK) Then
                FolderPathTextBox.Text = dialog.SelectedPath
            End If

        End Sub

        Private Sub OnOpenDialogClick(ByVal sender As Object, ByVal e As EventArgs)
            ' The test passes for any result other than DialogResult.None. It then reuses the
            ' shared change handler, passing Nothing because that handler ignores its arguments.
            If (FontPicker.ShowDialog <> DialogResult.None) Then
                RefreshOptionStates(Nothing, Nothing)
            End If
        End Sub

        ''' <summary>
        ''' Marks the options as changed, as the GARDENOR screen's Changed does after its font dialog.
        ''' </summary>
        Private Sub RefreshOptionStates(ByVal sender As Object, ByVal e As EventArgs)
            ' Only sets the flag. Its event-handler signature lets it also be wired directly to
            ' control change events.
            _isDirty = True
        End Sub

        ''' <summary>
        ''' Deletes keyName and everything under it from Key, but only if the subkey exists.
        ''' </summary>
        Private Sub DeleteRegistryKey(ByVal Key As Microsoft.Win32.RegistryKey, ByVal keyName As String)

            ' The key is opened only to test that it exists, and Using closes that handle. Without
            ' this check, DeleteSubKeyTree would throw on a missing key, and EnsureRegistryEntries
            ' would then report failure.
            Using sk As RegistryKey = Key.OpenSubKey(keyName)
                If Not (sk Is Nothing) Then
                    Key.DeleteSubKeyTree(keyName)
                End If
            End Using

        End Sub

        ''' <summary>
        ''' Writes the association keys for fileExtension and returns True only if every step
        ''' finished. Writes run in a fixed order and stop at the first failure, so earlier writes
        ''' stay in place when it returns False. bShow changes only which format string builds one
        ''' command value.
        ''' </summary>
        Public Function EnsureRegistryEntries(ByVal fileExtension As String, Optional ByVal bShow As Boolean = False) As Boolean
            Dim extensionPattern As New Regex(StringResolver.jy(1285858420))
            ' An extension that fails the resolved pattern returns False before any registry
            ' access, and the caller shows the same error as for a failed write.
            If (extensionPattern.IsMatch(fileExtension) = False) Then Return False
            Try
                ' fileExtension is inserted into the key path with String.Format. Passing
                ' String.Empty as the value name makes SetRegistryValue write the key's default
                ' value.
                If Not SetRegistryValue(String.Format(StringResolver.jy(1285858317), fileExtension), String.Empty, StringResolver.jy(1285858345)) Then Return False
                If Not SetRegistryValue(String.Format(StringResolver.jy(1285858317), fileExtension), StringResolver.jy(1285858365), StringResolver.jy(1285858510)) Then Return False

                If Not SetRegistryValue(StringResolver.jy(1285858536), String.Empty, StringResolver.jy(1285858446)) Then Return False
                If Not SetRegistryValue(StringResolver.jy(1285858536), StringResolver.jy(1285858468), StringResolver.jy(1285858510)) Then Return False

                ' The running executable's full path is built into this value, so the entry points
                ' at wherever the program was started from.
                If Not SetRegistryValue(StringResolver.jy(1285858486), String.Empty, Application.ExecutablePath & StringResolver.jy(1285859176)) Then Return False
                If Not SetRegistryValue(StringResolver.jy(1285859187), String.Empty, StringResolver.jy(1285859103)) Then Return False
                ' An empty value name and an empty value still create the key if it is missing,
                ' because SetRegistryValue calls CreateSubKey before writing.
                If Not SetRegistryValue(StringResolver.jy(1285859112), String.Empty, String.Empty) Then Return False
                If Not SetRegistryValue(StringResolver.jy(1285859291), String.Empty, String.Format(StringResolver.jy(1285859218), Application.ExecutablePath)) Then Return False
                If Not SetRegistryValue(StringResolver.jy(1285859235), String.Empty, String.Empty) Then Return False

                ' Both arms write the same key and value name. They differ only in the format
                ' string wrapped around Application.ExecutablePath.
                If bShow Then
                    If Not SetRegistryValue(StringResolver.jy(1285858898), String.Empty, String.Format(StringResolver.jy(1285858829), Application.ExecutablePath)) Then Return False
                Else
                    If Not SetRegistryValue(StringResolver.jy(1285858898), String.Empty, String.Format(StringResolver.jy(1285859218), Application.ExecutablePath)) Then Return False

                End If
                ' Cleanup runs after all writes succeed. Exceptions from DeleteRegistryKey, such
                ' as missing permission, land in the Catch below and turn the result into False.
                DeleteRegistryKey(Microsoft.Win32.Registry.ClassesRoot, StringResolver.jy(1285858848))
                DeleteRegistryKey(Microsoft.Win32.Registry.CurrentUser, String.Format(StringResolver.jy(1285858868), fileExtension))

            Catch ex As Exception
                Return False
            End Try

            Return True
        End Function

        ''' <summary>
        ''' Splits keyName at the first separator into a root name and a subkey path, then opens or
        ''' creates that subkey under the matching hive and stores a string value. It returns False
        ''' only when an exception is raised.
        ''' </summary>
        Private Function SetRegistryValue(ByVal keyName As String, ByVal valueName As String, ByVal value As String) As Boolean
            Dim key As RegistryKey = Nothing
            Try
                ' If keyName has no separator, IndexOf returns -1, Substring(0, -1) throws, and
                ' the Catch returns False.
                Dim rootKey As String = keyName.Substring(0, keyName.IndexOf(StringResolver.jy(1285824644)))
                ' The subkey path is everything after the first separator, so a name such as
                ' "ROOT\a\b" yields "a\b" with its inner separators kept.
                Dim subKeyName As String = keyName.Substring(keyName.IndexOf(StringResolver.jy(1285824644)) + 1)
                ' Root names are compared exactly with resolved strings. CreateSubKey opens an
                ' existing key for writing or creates it.
                If (rootKey = StringResolver.jy(1285859066)) Then
                    key = Registry.ClassesRoot.CreateSubKey(subKeyName)
                ElseIf (rootKey = StringResolver.jy(1285858962)) Then
                    key = Registry.CurrentUser.CreateSubKey(subKeyName)
                ElseIf (rootKey = StringResolver.jy(1285858986)) Then
                    key = Registry.LocalMachine.CreateSubKey(subKeyName)
                ElseIf (rootKey = StringResolver.jy(1285857605)) Then
                    key = Registry.Users.CreateSubKey(subKeyName)
                End If
                If (key Is Nothing) Then
                    ' the four roots above create a missing key under themselves; any other root name gets it here
                    key = Registry.ClassesRoot.CreateSubKey(subKeyName)
                End If
                If Not (key Is Nothing) Then

                    ' The value is written only when it is absent or its text differs, so repeated
                    ' registration leaves unchanged values alone. Because value is a String,
                    ' SetValue stores it as a string type.
                    If ((key.GetValue(valueName) Is Nothing) OrElse (key.GetValue(valueName).ToString() <> value)) Then
                        key.SetValue(valueName, value)
                    End If
                End If
            Catch ex As Exception

                Return False
            Finally
                ' Finally closes the key on success, on a failed write and on an early exception
                ' alike.
                If Not (key Is Nothing) Then
                    key.Close()
                End If
            End Try

            Return True
        End Function

        Private Sub OnRegisterClick(ByVal sender As Object, ByVal e As EventArgs)
            ' The text in SearchTextBox is used as the extension, with bShow False. Any False
            ' result, including a rejected extension, shows the same error box.
            If (EnsureRegistryEntries(SearchTextBox.Text, False) = False) Then
                MessageBox.Show(_languageSource.GetText(StringResolver.jy(1285857620), StringResolver.jy(1285857640)), _languageSource.GetText(StringResolver.jy(1285857751), StringResolver.jy(1285828217)), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                ' The success text is built with String.Format from the extension, so the message
                ' names what was registered.
                MessageBox.Show(_languageSource.GetText(StringResolver.jy(1285857766), String.Format(StringResolver.jy(1285857786), SearchTextBox.Text)), _languageSource.GetText(StringResolver.jy(1285857718), StringResolver.jy(1285857348)), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub

        ''' <summary>
        ''' Identical to OnRegisterClick except that it passes bShow True, which selects the other
        ''' command format in EnsureRegistryEntries.
        ''' </summary>
        Private Sub OnRegisterWithPromptClick(ByVal sender As Object, ByVal e As EventArgs)
            If (EnsureRegistryEntries(SearchTextBox.Text, True) = False) Then
                MessageBox.Show(_languageSource.GetText(StringResolver.jy(1285857620), StringResolver.jy(1285857640)), _languageSource.GetText(StringResolver.jy(1285857751), StringResolver.jy(1285828217)), MessageBoxButtons.OK, MessageBoxIcon.Error)
            Else
                MessageBox.Show(_languageSource.GetText(StringResolver.jy(1285857766), String.Format(StringResolver.jy(1285857786), SearchTextBox.Text)), _languageSource.GetText(StringResolver.jy(1285857718), StringResolver.jy(1285857348)), MessageBoxButtons.OK, MessageBoxIcon.Information)
            End If
        End Sub

        ''' <summary>
        ''' A small item type whose displayed text comes from ToString. The constructor starts both
        ''' fields as String.Empty rather than Nothing.
        ''' </summary>
        Public NotInheritable Class ListItemLabel
            Public Sub New()
                Me._label = String.Empty
                Me._tag = String.Empty
            End Sub

            Private _label As String
            Private _tag As String
            ''' <summary>
            ''' List and combo controls that display items through ToString show _label, so an item
            ''' with an empty label appears as a blank entry.
            ''' </summary>
            Public Overrides Function ToString() As String
                Return _label
            End Function

        End Class

    End Class

End Namespace
