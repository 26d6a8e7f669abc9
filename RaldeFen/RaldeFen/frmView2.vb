' A preview form that callers fill through public fields (file names, machine type, flags,
' language, settings) before showing it. Load checks the license when no main form is open,
' translates the form and passes language and flags to PreviewPanel. Shown then passes file
' details and settings, fills the grid and loads the dialect list that matches MazakType. The
' buttons hand printing and page setup to PreviewPanel, and the combo index becomes its dialect.
Namespace RaldeFen
Public Class frmView2
    Public OrgFilename As String
    Public Filename As String
    Public FileComment As String
    Public ShownFilename As String
    ''' <summary>
    ''' Chooses which dialect list Shown loads: M32A/M32B, FH, or the default list for any other
    ''' value.
    ''' </summary>
    Public MazakType As String
    Public MazakVariant As String
    Public Inch As Boolean = False
    Dim Language As New Language.Language
    Public Binary As Boolean = False
    ''' <summary>
    ''' Load overwrites this only when no frmMain is open; otherwise the value the caller set
    ''' reaches PreviewPanel.
    ''' </summary>
    Public Chop As Boolean = False
    Dim bFirst As Boolean = True
    Friend _settings As Settings.Ini
    Public sLang As String
    Public sPreviewLang As String
    ''' <summary>
    ''' Load clears both to String.Empty, so the 255 null characters are never displayed.
    ''' </summary>
    Private sUserName As String = New String(vbNullChar, 255)
    Private sLicNum As String = New String(vbNullChar, 255)

    ''' <summary>
    ''' XORs the web license result with the local hash and returns True only when it equals the
    ''' fixed constant; errors from License.Lic are not caught here.
    ''' </summary>
    Private Function checkMazakType(ByVal bits As Integer) As Boolean
        Dim tfOk As Boolean
        Dim licnr As New License.Lic
        Dim controlbits As Integer = licnr.GetHash
        Dim result As Integer = licnr.CheckWebLicIsOk(104)
        Dim test As Integer = xor_bits(result, controlbits)
        If test = 1435701633 Then
            tfOk = True
        Else
            tfOk = False
        End If
        checkMazakType = tfOk
    End Function

    ''' <summary>
    ''' Bitwise XOR, e.g. 6 Xor 3 = 5.
    ''' </summary>
    Private Function xor_bits(ByVal value As Integer, ByVal pattern As Integer) As Integer
        Dim _a0 As Integer = value Xor pattern
        xor_bits = _a0
    End Function

    Private Sub frmView3_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        sUserName = String.Empty
        sLicNum = String.Empty
        ' If frmMain is open, the license is not checked, so the user name shown in the status bar
        ' stays empty and Chop keeps the caller's value.
        If Application.OpenForms.OfType(Of frmMain)().FirstOrDefault() Is Nothing Then
            Dim lice As New License.Lic
            Try
                ' Any failure to delete is ignored so the license check still runs.
                If IO.File.Exists(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\stellaview.lic") Then IO.File.Delete(IO.Path.GetDirectoryName(Application.ExecutablePath) & "\stellaview.lic")
            Catch
            End Try

            If checkMazakType(104) Then
                sUserName = License.Lic.GetUserName(104)
                sLicNum = License.Lic.GetLicenseNumber(104)
                ' Keeps text up to and including the first hyphen: "AB12-345" becomes "AB12-".
                ' With no hyphen, InStr returns 0 and the result is empty.
                sLicNum = Mid(sLicNum, 1, InStr(sLicNum, "-"))
                Program.ShowSplash = False
                Me.Chop = False
            Else
                sUserName = "Unlicensed"
                sLicNum = "xxxxx"
                Program.ShowSplash = True
                Me.Chop = True
            End If
        End If

        ' VB treats Nothing as equal to String.Empty, so an unset sLang also leaves the form
        ' untranslated.
        If sLang <> String.Empty AndAlso sLang.ToLower <> "english" Then
            Language.LanguageFile = IO.Path.GetDirectoryName(Application.ExecutablePath) & "\" & sLang & ".lng"
            Language.Translate(Me)
        End If
        ' These must be set before Shown calls FillGrid.
        PreviewPanel.PreviewLanguage = sPreviewLang
        PreviewPanel.LanguageFile = Language.LanguageFile
        PreviewPanel.Inch = Inch
        PreviewPanel.Chop = Chop
        PreviewPanel.Binary = Me.Binary
    End Sub

    ''' <summary>
    ''' _settings must be assigned before the form is shown. FillGrid runs only after the file name
    ''' and options are set.
    ''' </summary>
    Private Sub frmView3_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Dim d As FileVersionInfo = FileVersionInfo.GetVersionInfo(Application.ExecutablePath)
        Dim sNA As String = Language.GetText("Labels", "NotAvailable")
        ' The second field is always the translated "NotAvailable" text.
        Me.StatusLabel.Text = String.Format("{0} - {1} - {2} - {3}", d.FileVersion, sNA, sUserName, MazakType)
        ' The frmView/Text entry is a format string whose {0} becomes OrgFilename.
        Me.Text = String.Format(Language.GetText("frmView", "Text"), OrgFilename)
        PreviewPanel.ShownFilename = Filename
        PreviewPanel.FileComment = FileComment
        PreviewPanel.OrgFilename = OrgFilename
        PreviewPanel.MazakType = MazakType
        PreviewPanel.ShowItemCode = _settings.ReadBool("Preview", "ShowItemCode", True)
        PreviewPanel.CutOff = _settings.ReadBool("Preview", "ChopParam", True)
        ' A custom font is used only when UseFont is set; the name and size default to Courier
        ' New, 8.
        If _settings.ReadBool("Preview", "UseFont", False) Then
            PreviewPanel.CellFont = New Font(_settings.ReadString("Preview", "CellFontName", "Courier New"), _settings.ReadInteger("Preview", "CellFontSize", 8))
        End If
        ' Runs after every PreviewPanel property is set so the grid is built with them.
        PreviewPanel.FillGrid()
        ' Item order matters because the combo's index is passed straight on as Dialect: index 1
        ' is "ISO" for M32A but "FH-Y" for FH.
        Select Case MazakType
            Case "M32A", "M32B"
                PaperSizeCombo.Items.Clear()
                PaperSizeCombo.Items.Add("Conversational")
                PaperSizeCombo.Items.Add("ISO")
                PaperSizeCombo.Items.Add("Mitsubishi ISO")
            Case "FH"
                PaperSizeCombo.Items.Clear()
                PaperSizeCombo.Items.Add("FH-B")
                PaperSizeCombo.Items.Add("FH-Y")
                PaperSizeCombo.Items.Add("FH-R")
                PaperSizeCombo.Items.Add("MZ-EIA-M")
                PaperSizeCombo.Items.Add("MZ-EIA-I")
                PaperSizeCombo.Items.Add("MZ-EIA-E4")
                PaperSizeCombo.Items.Add("MZ-EIA-E3")
                PaperSizeCombo.Items.Add("MZ-EIA-E2")
                PaperSizeCombo.Items.Add("MVP")
                PaperSizeCombo.Items.Add("Conversational1")
                PaperSizeCombo.Items.Add("Conversational2")
                PaperSizeCombo.Items.Add("Conversational3")
            Case Else
                PaperSizeCombo.Items.Clear()
                PaperSizeCombo.Items.Add("Yasnac")
                PaperSizeCombo.Items.Add("Fanuc 0-m")
                PaperSizeCombo.Items.Add("Fanuc 16/18-m")
                PaperSizeCombo.Items.Add("Fanuc 16/18-t")
                PaperSizeCombo.Items.Add("Fanuc 21-m")
                PaperSizeCombo.Items.Add("Fanuc 21-t")
                PaperSizeCombo.Items.Add("Fanuc 0-mc")
                PaperSizeCombo.Items.Add("Fanuc bottum drill")
                PaperSizeCombo.Items.Add("Fanuc makro-T")
                PaperSizeCombo.Items.Add("Fanuc makro-P")
                PaperSizeCombo.Items.Add("Fanuc makro-H")
                PaperSizeCombo.Items.Add("Fanuc makro-O")
                PaperSizeCombo.Items.Add("Mitsubishi conversational")
        End Select
        bFirst = False
    End Sub

    Private Sub ResetButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ResetButton.Click
        ' Opens the current user's Explorer key for writing and stores the value before printing
        ' starts.
        Using Key As Microsoft.Win32.RegistryKey = Microsoft.Win32.Registry.CurrentUser.OpenSubKey("Software\Microsoft\Windows\CurrentVersion\Explorer", True)
            Key.SetValue("PrintingOffscreenLock", "cadconvnet", Microsoft.Win32.RegistryValueKind.String)
        End Using
        PreviewPanel.Print()
    End Sub

    Private Sub PrintButton_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles PrintButton.Click
        ' This button opens page setup; actual printing is on ResetButton.
        PreviewPanel.PageSetup()
    End Sub

    Private Sub PaperSizeCombo_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles PaperSizeCombo.SelectedIndexChanged
        ' Passes the zero-based index as is; it is -1 when nothing is selected.
        PreviewPanel.Dialect = PaperSizeCombo.SelectedIndex
    End Sub
End Class
End Namespace
