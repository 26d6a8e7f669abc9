Imports DevComponents.DotNetBar
Imports ExpTreeLib
Imports System.ComponentModel
Imports GARDENOR.cLanguage
Imports System.IO

Namespace GARDENOR
Public Class frmSettings
    Private _selectedMachine As String
    Private MySettings As cSettings
    Private HasChanged As Boolean = False
    Private OldIndex As Integer = -1
    Private Lang As New GARDENOR.cLanguage.CLanguage
    Private AppSettings As New Global.Settings.Ini(RaldeFen.frmMain.SettingsPath() & "\" & Path.GetFileNameWithoutExtension(Application.ExecutablePath) & ".ini")

    Sub New()
        ' Dieser Aufruf ist erforderlich, wenn WinForms Designer verwendet wird.
        InitializeComponent()

        ' Fügen Sie Initialisierungen nach dem InitializeComponent()-Aufruf hinzu.

    End Sub

    Public WriteOnly Property SelectedMachine() As Object
        Set(ByVal Value As Object)
            _selectedMachine = Value
        End Set
    End Property
    Private Function SelectValue(ByRef cmb As ComboBox, ByVal search As String) As Boolean
        For Each itm As String In cmb.Items
            If itm.ToUpper = search.ToUpper Then
                cmb.SelectedItem = itm
                Return True
            End If
        Next

        Return False
    End Function

#Region "Button Funktionen"

    Public Sub ValidateFolder(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles txtSendPath.Validating, txtRecPath.Validating, txtRootPath.Validating
        Dim xValue As String = DirectCast(sender, TextBox).Text
        If Not Directory.Exists(xValue) Then
            If MsgBox(Lang.GetText("DirectoryNotExist", "Das angegebene Verzeichnis existiert nicht. Soll das Verzeichnis erstellt werden?"), MsgBoxStyle.Question + MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                Try
                    Directory.CreateDirectory(xValue)
                Catch ex As Exception
                    MsgBox(Lang.GetText("DirectoryCreateFailed", "Das Verzeichnis konnte nicht erstellt werden!"), MsgBoxStyle.Critical)
                End Try
            End If
        End If
    End Sub
    Private Sub GetPortNames(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Dim ports() As String = IO.Ports.SerialPort.GetPortNames 'get ports
        cmbPort.Items.Clear() 'make sure list is empty
        For Each xItm In ports 'loop through list
            cmbPort.Items.Add(xItm) 'display in list box
        Next
        MySettings = New cSettings(String.Empty)
        MySettings.SetType = cSettings.SettingsType.INI
        Dim language As String = AppSettings.ReadString("Options", "Language", String.Empty)
        If language <> String.Empty And language.ToLower <> "Viewer_Settings_File" Then
            Lang.LanguageFile = Path.GetDirectoryName(Application.ExecutablePath) & "\" & language & ".lng"
            Lang.Translate(Me)
        End If

        Me.pnlCncNetRemote.TitleText = Lang.GetText("frmSettings", "pnlCncNetRemote", Me.pnlCncNetRemote.TitleText)
        Me.pnlCommunication.TitleText = Lang.GetText("frmSettings", "pnlCommunication", Me.pnlCommunication.TitleText)
        Me.pnlExtensions.TitleText = Lang.GetText("frmSettings", "pnlExtensions", Me.pnlExtensions.TitleText)
        Me.pnlLanguage.TitleText = Lang.GetText("frmSettings", "pnlLanguage", Me.pnlLanguage.TitleText)
        Me.pnlMisc.TitleText = Lang.GetText("frmSettings", "pnlMisc", Me.pnlMisc.TitleText)
        Me.pnlPath.TitleText = Lang.GetText("frmSettings", "pnlPath", Me.pnlPath.TitleText)
        Me.pnlPreview.TitleText = Lang.GetText("frmSettings", "pnlPreview", Me.pnlPreview.TitleText)
        Me.pnlPrint.TitleText = Lang.GetText("frmSettings", "pnlPrint", Me.pnlPrint.TitleText)
        tiCncNet.Text = Lang.GetText("frmSettings", "panCncNet", tiCncNet.Text)
        tiCommunication.Text = Lang.GetText("frmSettings", "tpCommunication", tiCommunication.Text)
        tiFileExtensions.Text = Lang.GetText("frmSettings", "tpFileExtensions", tiFileExtensions.Text)
        tiMisc.Text = Lang.GetText("frmSettings", "tpMisc", tiMisc.Text)
        tiPaths.Text = Lang.GetText("frmSettings", "tpPaths", tiPaths.Text)
        tiViewer.Text = Lang.GetText("frmSettings", "tpViewer", tiViewer.Text)
        tiPrint.Text = Lang.GetText("frmSettings", "tpPrint", tiPrint.Text)
        lblPresets.Text = Lang.GetText("frmSettings", Global.ac.oe(-1020351852), lblPresets.Text)

        If language <> String.Empty And language.ToLower <> "Viewer_Settings_File" Then
            tiCncNet.Visible = False
        End If

        cmbLanguage.Items.Clear()
        cmbLanguage.Items.Add("Viewer_Settings_File")
        Try
            Dim files() As String = Directory.GetFiles(Path.GetDirectoryName(Application.ExecutablePath), "*.lng")
            For Each itm As String In files
                cmbLanguage.Items.Add(Path.GetFileNameWithoutExtension(itm))
            Next
        Catch ex As Exception
        End Try


        cmbPreviewLanguage.Items.Clear()
        Try
            Dim files() As String = Directory.GetFiles(Path.GetDirectoryName(Application.ExecutablePath), "*.lng")
            For Each itm As String In files
                cmbPreviewLanguage.Items.Add(Mid(Path.GetExtension(itm), 2, 1).ToUpper & Mid(Path.GetExtension(itm), 3))
            Next
        Catch ex As Exception
        End Try

        SelectValue(cmbLanguage, language)

        'wählt den Eintrag, der durch die Anwendung übergeben wurde, aus
        ReloadMachines()
        SelectValue(cmbMachines, _selectedMachine)

        If cmbMachines.Text = String.Empty Then
            Me.tcTabControl.Enabled = False
            HasChanged = False
            btnSave.Enabled = False
            Return
        End If

        Me.tcTabControl.Enabled = True
        HasChanged = False
        btnSave.Enabled = False
    End Sub
#End Region
    
    Private Sub ReloadMachines()
        cmbMachines.Items.Clear()
        For Each itm As String In Directory.GetFiles(RaldeFen.frmMain.SettingsPath, "*.ini")
            cmbMachines.Items.Add(Path.GetFileNameWithoutExtension(itm))
        Next
    End Sub

    Private Sub LoadMachineList(ByVal cmb As ComboBox, ByVal iniPath As String)
        cmb.Items.Clear()
        Dim xSim As New SimItem
        cmb.Items.Add(xSim)


        If Not Path.GetFileName(iniPath).ToLower = "defaults.ini" Then
            iniPath &= "Defaults.ini"
        End If


        Dim defaultsIni As New Global.Settings.Ini(iniPath)
        Dim i As Integer = 1
        Do
            Dim xSect As String = defaultsIni.GetString("list", i.ToString, String.Empty)
            If xSect <> String.Empty Then
                Dim xValue As String = defaultsIni.GetString(xSect, "caption", String.Empty)
                xSim = New SimItem
                xSim.item = xValue
                xSim.section = xSect
                cmb.Items.Add(xSim)
            End If

            i += 1
        Loop Until i > 64
    End Sub

    Private Sub cmbMachines_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbMachines.SelectedIndexChanged
        If HasChanged Then
            If OldIndex <> -1 Then
                If MsgBox(Lang.GetText("SaveChanges", _
                                       "Die Änderungen wurden noch nicht gespeichert. Sollen die Änderungen nun gespeichert werden?"), _
                          MsgBoxStyle.YesNo, _
                          Lang.GetText("SaveChanges_Headline", _
                                       "Einstellungen ändern")) = MsgBoxResult.Yes Then
                    SaveSettings(cmbMachines.Items(OldIndex))
                End If
            End If
            OldIndex = cmbMachines.SelectedIndex
        End If

        If cmbMachines.Text <> String.Empty Then
            txtCncNetIni.Text = AppSettings.ReadString(Global.ac.oe(-1020363186), "UserInterface.RootPath", String.Empty)
            If txtCncNetIni.Text <> String.Empty Then
                LoadMachineList(cmbCncNetMaskin, txtCncNetIni.Text)
            End If

            MySettings.Path = RaldeFen.frmMain.SettingsPath & "\" & cmbMachines.Text & ".ini"
            MySettings.LoadSetting(StringResolver.Resolve(1285870046), cmbPort, StringResolver.Resolve(1285868246), Global.ac.oe(-1020394801))
            MySettings.LoadSetting(StringResolver.Resolve(1285870068), cmbBaud, StringResolver.Resolve(1285868246), Global.ac.oe(-1020358081))
            MySettings.LoadSetting(StringResolver.Resolve(1285870032), cmbControl, StringResolver.Resolve(1285868246), Global.ac.oe(-1020392754))
            MySettings.LoadSetting("SendPath", txtSendPath, "Options", "...")
            MySettings.LoadSetting("RecPath", txtRecPath, "Options", "...")
            MySettings.LoadSetting("RootPath", txtRootPath, "Options", "...")
            MySettings.LoadSetting("Options.UseRevisions", chkUseRevisions, True)
            MySettings.LoadSetting("Options.AddLeadingZeros", chkLeadingZeros, True)
            MySettings.LoadSetting("Options.SortNumeric", chkSortNumeric, True)
            MySettings.LoadSetting(Global.ac.oe(-1020360453), txtFileExtension, "Options", Global.ac.oe(-1020388643))
            MySettings.LoadSetting("Special.List.FileExtensions", txtFileExtensions, Global.ac.oe(-1020351929))
            MySettings.LoadSetting("Preview.Language", cmbPreviewLanguage, "Settings", AppSettings.ReadString("Options", "Language", "Viewer_Settings_File"))
            MySettings.LoadSetting("Preview.Inch", chkInch, "Settings", False)
            MySettings.LoadSetting("Options.PrintIndex", rbAdjustWidth, True)
            MySettings.LoadSetting(Global.ac.oe(-1020351609), rbUseFont)
            MySettings.LoadSetting("Options.PrintIndexFlip", chkPrintIndex, True)
            MySettings.LoadSetting("Options.PrintFontFamily", fdPrintFont)
            MySettings.LoadSetting("Options.cncNetMachine", cmbCncNetMaskin, Global.ac.oe(-1020363186), String.Empty)
        Else
            Me.tcTabControl.Enabled = False
            HasChanged = False
            btnSave.Enabled = False
            Return
        End If

        Me.tcTabControl.Enabled = True
        HasChanged = False
        btnSave.Enabled = False
    End Sub

    Private Sub btnNew_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnNew.Click
        Dim newMachine As String = InputBox(Lang.GetText("frmSettings_messageMachine", "Neue Maschine"), Lang.GetText("frmSettings_messageMachine_Headline", "Maschinenbezeichnung"))

        If HasChanged Then
            If MsgBox(Lang.GetText("SaveChanges", _
                                       "Die Änderungen wurden noch nicht gespeichert. Sollen die Änderungen nun gespeichert werden?"), _
                          MsgBoxStyle.YesNo, _
                          Lang.GetText("SaveChanges_Headline", _
                                       "Einstellungen ändern")) = MsgBoxResult.Yes Then
                SaveSettings(cmbMachines.Text)
            End If
        End If

        If newMachine <> String.Empty Then
            'Datei anlegen
            File.WriteAllText(RaldeFen.frmMain.SettingsPath & "\" & newMachine & ".ini", "[Options]")
        End If

        'neu laden
        ReloadMachines()

        'markieren
        SelectValue(cmbMachines, newMachine)
        HasChanged = True
        Me.tcTabControl.Enabled = True
        btnSave.Enabled = True
    End Sub

    Private Sub SaveSettings(ByVal machineName As String)
        MySettings.Path = RaldeFen.frmMain.SettingsPath & "\" & machineName & ".ini"
        MySettings.SaveSetting(StringResolver.Resolve(1285870046), cmbPort, StringResolver.Resolve(1285868246))
        MySettings.SaveSetting(StringResolver.Resolve(1285870068), cmbBaud, StringResolver.Resolve(1285868246))
        MySettings.SaveSetting(StringResolver.Resolve(1285870032), cmbControl, StringResolver.Resolve(1285868246))
        MySettings.SaveSetting("SendPath", txtSendPath, "Options")
        MySettings.SaveSetting("RecPath", txtRecPath, "Options")
        MySettings.SaveSetting("RootPath", txtRootPath, "Options")
        MySettings.SaveSetting("Options.UseRevisions", chkUseRevisions, "General")
        MySettings.SaveSetting("Options.AddLeadingZeros", chkLeadingZeros, "General")
        MySettings.SaveSetting("Options.SortNumeric", chkSortNumeric, "General")
        MySettings.SaveSetting(Global.ac.oe(-1020360453), txtFileExtension, "Options")
        MySettings.SaveSetting("Special.List.FileExtensions", txtFileExtensions, "General")
        MySettings.SaveSetting("Preview.Language", cmbPreviewLanguage, "Settings")
        MySettings.SaveSetting("Preview.Inch", chkInch, "Settings")
        MySettings.SaveSetting("Options.PrintIndex", rbAdjustWidth, "General")
        MySettings.SaveSetting(Global.ac.oe(-1020351609), rbUseFont, "General")
        MySettings.SaveSetting("Options.PrintIndexFlip", chkPrintIndex, "General")
        MySettings.SaveSetting("Options.PrintFontFamily", fdPrintFont, "General")
    End Sub

#Region "Button Funktionen"
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        SaveSettings(cmbMachines.Text)

        AppSettings.WriteString("Options", "Language", cmbLanguage.Text)
        AppSettings.WriteString(Global.ac.oe(-1020363186), "UserInterface.RootPath", txtCncNetIni.Text)
        MySettings.SaveSetting("Options.cncNetMachine", cmbCncNetMaskin, Global.ac.oe(-1020363186))
        HasChanged = False
        btnSave.Enabled = False
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        If HasChanged Then
            If MsgBox(Lang.GetText("SaveChanges", _
                                           "Die Änderungen wurden noch nicht gespeichert. Sollen die Änderungen nun gespeichert werden?"), _
           MsgBoxStyle.YesNo Or MsgBoxStyle.Question) = MsgBoxResult.Yes Then
                SaveSettings(cmbMachines.Text)
            End If
        End If
        Me.Close()
    End Sub
    Private Sub Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmbPort.SelectedIndexChanged, cmbBaud.SelectedIndexChanged, cmbControl.SelectedIndexChanged, txtSendPath.TextChanged, txtRecPath.TextChanged, txtRootPath.TextChanged, chkSortNumeric.Click, chkLeadingZeros.Click, chkUseRevisions.Click, cmbLanguage.SelectedIndexChanged, cmbPreviewLanguage.SelectedIndexChanged, rbUseFont.CheckedChanged, rbAdjustWidth.CheckedChanged, chkPrintIndex.CheckedChanged, chkInch.CheckedChanged, txtFileExtension.TextChanged, txtFileExtensions.TextChanged, txtCncNetIni.TextChanged, cmbCncNetMaskin.SelectedIndexChanged
        'Status für changed aktivieren
        btnSave.Enabled = True
        HasChanged = True
    End Sub

    Private Sub btnRootBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRootBrowse.Click
        Dim fdlg As New FolderBrowserDialog
        fdlg.Description = Lang.GetText("frmSettings_btnRoot", "Bitte geben Sie das Stammverzeichnis an")
        fdlg.SelectedPath = txtRootPath.Text
        If fdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtRootPath.Text = fdlg.SelectedPath
        End If
    End Sub

    Private Sub btnSendBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSendBrowse.Click
        Dim fdlg As New FolderBrowserDialog
        fdlg.Description = Lang.GetText("frmSettings_btnSend", "Bitte geben Sie das Sendeverzeichnis an")
        fdlg.SelectedPath = txtSendPath.Text
        If fdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtSendPath.Text = fdlg.SelectedPath
        End If
    End Sub

    Private Sub btnRecBrowse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnRecBrowse.Click
        Dim fdlg As New FolderBrowserDialog
        fdlg.Description = Lang.GetText("frmSettings_btnRec", "Bitte geben Sie das Empfangsverzeichnis an")
        fdlg.SelectedPath = txtRecPath.Text
        If fdlg.ShowDialog = Windows.Forms.DialogResult.OK Then
            txtRecPath.Text = fdlg.SelectedPath
        End If
    End Sub

    Private Sub btnFont_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnFont.Click
        If fdPrintFont.ShowDialog = Windows.Forms.DialogResult.OK Then
            Changed(Nothing, Nothing)
        End If
    End Sub

#End Region

    Public NotInheritable Class SimItem
        Private xItem As String
        Private xSection As String

        Public Sub New()
            xItem = String.Empty
            xSection = String.Empty
        End Sub

        Public Property item() As String
            Get
                Return xItem
            End Get
            Set(ByVal value As String)
                xItem = value
            End Set
        End Property

        Public Property section() As String
            Get
                Return xSection
            End Get
            Set(ByVal value As String)
                xSection = value
            End Set
        End Property

        Public Overrides Function ToString() As String
            Return xItem
        End Function
    End Class
End Class
End Namespace
