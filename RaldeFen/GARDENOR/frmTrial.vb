' Runs the trial-period screen. On load it reads a first-run timestamp file under the user's
' application-data folder, or creates it, and works out how many of the 30 trial days remain. It
' sets BlockProgram when the period has expired, when the clock is behind the stored time, or when
' the file cannot be handled. The buttons then read BlockProgram to either let the caller continue
' or exit. Entering a code and extending the trial both go through native license functions and
' restart the application on success.
Imports System.IO
Namespace GARDENOR
Public Class frmTrial
    Inherits System.Windows.Forms.Form

    'Sprachdatei
    Private Msg As cLanguage.CLanguage = New cLanguage.CLanguage()

    ''' <summary>
    ''' Set by the load handler and read by btnTry_Click; stays False unless the timestamp check
    ''' fails.
    ''' </summary>
    Private BlockProgram As Boolean = False
    ''' <summary>
    ''' Remaining trial days shown in txtDaysLeft; 0 whenever the program is blocked.
    ''' </summary>
    Private DaysLeft As Integer = 0


    Private Declare Function OpenWebLicForm Lib "license.dll" (ByVal h As Integer) As Integer
    Private Declare Function OpenWebExtendForm Lib "license.dll" (ByVal h As Integer) As Integer
    Private Declare Function CheckWebLicIsOk Lib "license.dll" (ByVal h As Integer) As Integer
    Private Declare Function GetHash Lib "License.dll" () As Integer
    Private Declare Function GetLockNo Lib "License.dll" () As Integer


    Private Function MyXor(ByVal x As Integer, ByVal y As Integer) As Integer

        Dim Result As Integer
        Result = x Xor y
        Return Result

    End Function

    ''' <summary>
    ''' XORs the native check result for handle h with the native hash and accepts the code only
    ''' when the XOR equals one fixed constant.
    ''' </summary>
    Private Function ProcessLicCode(ByVal h As Integer) As Boolean
        Dim hash As Integer
        Dim result As Integer

        hash = GetHash()
        result = CheckWebLicIsOk(h)
        If MyXor(result, hash) = -2043475937 Then
            ProcessLicCode = True
        Else
            ProcessLicCode = False
        End If
    End Function

    Public Sub New()
        ' Dieser Aufruf ist für den Designer erforderlich.
        InitializeComponent()

    End Sub

    Private Sub frmSplash_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load

        Dim Version As System.Diagnostics.FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        ' Same path that btnExtend_Click deletes; its first 8 bytes hold the first-run time as an
        ' OLE Automation date double.
        Dim fileTime As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Mazview\time.dat"

        'Versionsnummer ins Form schreiben
        Me.Text = "Testversion V" & Version.FileVersion

        'Sprache laden, wenn vorhanden
        Dim sLanguageFile As String = New Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & IO.Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini").ReadString("Options", "Language", String.Empty)

        ' English needs no language file, so translation is skipped for it and for an empty
        ' setting; the comparison ignores case.
        If sLanguageFile <> String.Empty And sLanguageFile.ToLower <> "english" Then
            Msg.LanguageFile = System.IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & sLanguageFile & ".lng"
            Msg.Translate(Me)
        End If

        Try
            'Testversion gültig?
            If IO.File.Exists(fileTime) Then
                Dim newData As Byte() = IO.File.ReadAllBytes(fileTime)
                Dim t(0) As Double
                ' Reinterprets the first 8 bytes as one Double; a file shorter than 8 bytes makes
                ' BlockCopy throw, which the Catch below turns into a blocked program.
                Buffer.BlockCopy(newData, 0, t, 0, 8)

                Dim LastTime As DateTime = DateTime.FromOADate(t(0))

                If (LastTime.AddDays(30) < Now) Then
                    'Die Version ist abgelaufen
                    BlockProgram = True
                    DaysLeft = 0
                ElseIf (LastTime > Now) Then
                    'Uhr zurückgestellt -> Sicherheitshalber sperren
                    BlockProgram = True
                    DaysLeft = 0
                Else
                    BlockProgram = False
                    ' Only whole elapsed days count: a timestamp 29 days and 23 hours old gives
                    ' Days = 29, so DaysLeft = 1.
                    DaysLeft = 30 - (Now - LastTime).Days
                End If
            Else
                'Die erste Zeit anlegen
                Dim dir As String = System.IO.Path.GetDirectoryName(fileTime)
                System.IO.Directory.CreateDirectory(dir)

                'Datum in Datei schreiben
                Dim myBuffer As Byte() = New Byte(7) {}
                Dim t(0) As Double

                ' The current time becomes the trial start, stored as the raw bytes of its OA date
                ' so the read branch can copy them back.
                t(0) = Now.ToOADate()
                Buffer.BlockCopy(t, 0, myBuffer, 0, t.Length * 8)

                IO.File.WriteAllBytes(fileTime, myBuffer)
                ' BlockProgram keeps its initial False, so a first run starts with the full 30
                ' days.
                DaysLeft = 30
            End If
        Catch ex As Exception
            ' Any failure reading, parsing or writing the timestamp blocks the program rather than
            ' granting trial time.
            BlockProgram = True
            DaysLeft = 0
        End Try

        If BlockProgram Then
            txtInfo.Text = "Die Testperiode ist abgelaufen."

            'Die Periode ist abgelaufen, Button ändern
            btnTry.Text = "Exit program"

            btnExtend.Visible = True
        Else
            txtInfo.Text = "Sollten Sie von der Software überzeugt sein, kaufen Sie bitte eine Lizenz, um die Weiterentwicklung von Mazview zu unterstützen."
        End If

        ' Formats the label text from Msg.GetText, with DaysLeft filling the {0} placeholder.
        txtDaysLeft.Text = String.Format(Msg.GetText("frmNagScreen.labelDays", "Sie haben {0} Tage zum Testen"), DaysLeft)
    End Sub

    Private Sub btnTry_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnTry.Click
        ' The DialogResult tells the code that showed this form whether the program may continue.
        If BlockProgram Then
            Me.DialogResult = Windows.Forms.DialogResult.Cancel
            Application.Exit()
        Else
            'Fenster schließen
            Me.DialogResult = Windows.Forms.DialogResult.OK
            Me.Close()
        End If
    End Sub

    Private Sub btnBuy_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnBuy.Click
        System.Diagnostics.Process.Start("http://www.mazview.de", String.Empty)
    End Sub

    Private Sub btnEnterCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnEnterCode.Click
        'Lizenzformular aufrufen
        OpenWebLicForm(54)

        'Der Code wird durch den Befehl ProcessLicCode
        'geprüft und zurückgegeben.

        If ProcessLicCode(54) = True Then
            'Wenn Freischaltcode OK
            MsgBox("Code OK. Danke für's Probieren." & vbCrLf & "Das Programm wird nach Drücken von OK neu gestartet", MsgBoxStyle.Information, Nothing)
            ' After a valid code the application restarts, so startup runs again under the new
            ' license state.
            Application.Restart()
            Me.Close()
        Else
            'Freischaltcodes = Falsch
            'Fehlercodes werden unten übergeben
            MsgBox("Leider hat die Lizenzabfrage ergeben, das" & vbCrLf & _
                             "Sie das Programm frei schalten müssen." & vbCrLf & _
                             "Bitte erwerben Sie einen Freischaltcode!" & vbCrLf & vbCrLf & _
                             "Fehlercode: " & GetLockNo().ToString, MsgBoxStyle.Critical, Nothing)
        End If

    End Sub

    Private Sub txtInfo_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkClickedEventArgs) Handles txtInfo.LinkClicked
        System.Diagnostics.Process.Start(e.LinkText, String.Empty)
    End Sub

    Private Sub btnExtend_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnExtend.Click

        Try
            'Lizenzformular aufrufen
            If OpenWebExtendForm(54) = 1 Then
                Dim fileTime As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Mazview\time.dat"
                Dim fileRegistered As String = Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData) & "\Mazview\lic.dat"

                Try
                    ' Deleting the timestamp makes the next load create a fresh one, restarting
                    ' the 30-day count; a failed delete is ignored, as is one for the second file.
                    IO.File.Delete(fileTime)
                Catch ex As Exception

                End Try

                Try
                    IO.File.Delete(fileRegistered)
                Catch ex As Exception

                End Try

                MsgBox("Programm wird jetzt neu gestartet", MsgBoxStyle.Information, Nothing)
                Application.Restart()
            Else
                MsgBox("Lizenzfehler.", MsgBoxStyle.Critical, Nothing)
            End If
        Catch ex As Exception
            MsgBox("Lizenzfehler.", MsgBoxStyle.Critical, Nothing)
        End Try

    End Sub


End Class
End Namespace
