' The main window lets the user browse folders in a tree and files in a list, show parsed details
' of a selected program file, and hand a file either to an export form or to a
' serial-communication form, or receive data from that form into a file. Two INI objects hold the
' shared state: _appSettings for application-wide values and _machineSettings for the chosen
' machine. Machine type, port and baud rate are read from _machineSettings, so both must be
' assigned before any file action runs. Selecting a tree node runs OpenPath, which may unpack an
' archive into a temp folder and set _isBusy. Activating a file runs LoadFileInfo, and the
' transfer buttons go to SendToDevice or ProcessFile depending on a machine setting.
Imports Settings
Imports ICSharpCode.SharpZipLib.Zip
Imports System.Text.RegularExpressions

Namespace RaldeFen
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Declarations"
    Private _dropMode As DropMode = DropMode.DataGet
#End Region

#Region "Public API"
#End Region

#Region "Private Vars"
    ''' <summary>
    ''' Application-wide settings, built in the constructor from SettingsPath plus the executable
    ''' name; the same object is handed to the communication, export and info forms.
    ''' </summary>
    Private _appSettings As Ini
    ''' <summary>
    ''' Settings of the current machine; its Path is built from a configuration name stored in
    ''' _appSettings, and the machine type, port and baud rate come from its entries.
    ''' </summary>
    Private _machineSettings As Ini

    Private _language As Language.Language = New Language.Language

    ''' <summary>
    ''' True while the list shows the contents of an unpacked archive; OpenPath uses it to keep the
    ''' secondary button and the ninth and delete menu items disabled.
    ''' </summary>
    Private _isBusy As Boolean = False
    Private _isLoading As Boolean = False

    ''' <summary>
    ''' Shared converter that takes the language file and parses file data in LoadFileInfo, and
    ''' checks files for validity in ProcessFile.
    ''' </summary>
    Private _fileConverter As LocalizedText = New LocalizedText(String.Empty)

    Private _isBusy2 As Boolean = False
    ''' <summary>
    ''' Set after a file has been opened from the command line in the constructor.
    ''' </summary>
    Private _exitRequested As Boolean

#End Region

#Region "Controls"
    Private _components As System.ComponentModel.IContainer
    Private _closeButton As Button
    Private _folderTree As ExpTreeLib.ExpTree
    Private _browseButton As Button
    Private _settingsComboBox As ComboBox
    Private _fileListView As ListView
    Private _nameColumn As ColumnHeader
    Private _typeColumn As ColumnHeader
    Private _sizeColumn As ColumnHeader
    Private _dateColumn As ColumnHeader
    Private _centerPanel As Panel
    Private _contentSplitter As SplitContainer
    Private _runButton As Button
    Private _settingsMenuItem As ToolStripMenuItem
    Private _toolsSeparator As ToolStripSeparator
    Private _aboutMenuItem As ToolStripMenuItem
    Private _contextOpenItem As ToolStripMenuItem
    Private _contextSeparator1 As ToolStripSeparator
    Private _contextRenameItem As ToolStripMenuItem
    Private _contextDeleteItem As ToolStripMenuItem
    Private _contextSeparator2 As ToolStripSeparator
    Private _contextCopyItem As ToolStripMenuItem
    Private _contextPasteItem As ToolStripMenuItem
    Private _contextSeparator3 As ToolStripSeparator
    Private _contextPropertiesItem As ToolStripMenuItem
    Private _contextRefreshItem As ToolStripMenuItem
    Private _buttonToolTip As ToolTip
    Private _pathToolTip As ToolTip
    Private _treeToolTip As ToolTip
    Private _mainRibbonPanel As DevComponents.DotNetBar.RibbonPanel
    Private _fileRibbonBar As DevComponents.DotNetBar.RibbonBar
    Private _styleManager As DevComponents.DotNetBar.StyleManager
    Private _fileItemContainer As DevComponents.DotNetBar.ItemContainer
    Private _viewListItem As DevComponents.DotNetBar.ButtonItem
    Private _viewDetailsItem As DevComponents.DotNetBar.ButtonItem
    Private _toolsSyncItem As DevComponents.DotNetBar.ButtonItem
    Private _toolsCompareItem As DevComponents.DotNetBar.ButtonItem
    Private _toolsConvertItem As DevComponents.DotNetBar.ButtonItem
    Private _settingsRibbonBar As DevComponents.DotNetBar.RibbonBar
    Private _settingsItemContainer As DevComponents.DotNetBar.ItemContainer
    Private _settingsApplyItem As DevComponents.DotNetBar.ButtonItem
    Private _languageItemContainer As DevComponents.DotNetBar.ItemContainer
    Private _languageComboItem As DevComponents.DotNetBar.ComboBoxItem
    Private _optionsItemContainer As DevComponents.DotNetBar.ItemContainer
    Private _showHiddenCheckItem As DevComponents.DotNetBar.CheckBoxItem
    Private _showExtensionCheckItem As DevComponents.DotNetBar.CheckBoxItem
    Private _helpRibbonBar As DevComponents.DotNetBar.RibbonBar
    Private _helpItemContainer As DevComponents.DotNetBar.ItemContainer
    Private _helpAboutItem As DevComponents.DotNetBar.ButtonItem
    Private _helpUpdateItem As DevComponents.DotNetBar.ButtonItem
    Private _mainMenuStrip As MenuStrip
    Private _menuFile As ToolStripMenuItem
    Private _menuEdit As ToolStripMenuItem
    Private _menuSeparator1 As ToolStripSeparator
    Private _menuOpen As ToolStripMenuItem
    Private _menuSave As ToolStripMenuItem
    Private _menuExport As ToolStripMenuItem
    Private _menuImport As ToolStripMenuItem
    Private _menuSettings As ToolStripMenuItem
    Private _menuLanguage As ToolStripMenuItem
    Private _menuHelp As ToolStripMenuItem
    Private _menuAbout As ToolStripMenuItem
    Private _menuCheckUpdate As ToolStripMenuItem
    Private _menuExit As ToolStripMenuItem
    Private _menuSeparator2 As ToolStripSeparator
    Private _menuSeparator3 As ToolStripSeparator
    Private _menuRecent As ToolStripMenuItem
    Private _menuSeparator4 As ToolStripSeparator
    Private _menuWindow As ToolStripMenuItem
    Private _infoPanel As DevComponents.DotNetBar.PanelEx
    Private _listContextMenu As ContextMenuStrip
    Private _listContextOpen As ToolStripMenuItem
    Private _autoOpenCheckItem As DevComponents.DotNetBar.CheckBoxItem
    Private _fileContextMenu As ContextMenuStrip
    Private _fileContextOpen As ToolStripMenuItem
    Private _fileContextEdit As ToolStripMenuItem
    Private _fileContextSeparator1 As ToolStripSeparator
    Private _fileContextCopy As ToolStripMenuItem
    Private _fileContextMove As ToolStripMenuItem
    Private _fileContextDelete As ToolStripMenuItem
    Private _fileContextRename As ToolStripMenuItem
    Private _fileContextSeparator2 As ToolStripSeparator
    Private _fileContextSeparator3 As ToolStripSeparator
    Private _fileContextProperties As ToolStripMenuItem
    Private _exportRibbonPanel As DevComponents.DotNetBar.RibbonPanel
    Private _exportRibbonBar As DevComponents.DotNetBar.RibbonBar
    Private _exportItemContainer As DevComponents.DotNetBar.ItemContainer
    Private _exportRunItem As DevComponents.DotNetBar.ButtonItem
    Private _exportTabItem As DevComponents.DotNetBar.RibbonTabItem
    Private _exportTask As ContentHost
    Private _menuPrint As ToolStripMenuItem
    Private _menuSeparator5 As ToolStripSeparator
    Private _toolbarOpenButton As DevComponents.DotNetBar.ButtonItem
    Private _toolbarSaveButton As DevComponents.DotNetBar.ButtonItem
    Private _pathLabelItem As DevComponents.DotNetBar.LabelItem
    Private _pathTextItem As DevComponents.DotNetBar.TextBoxItem
    Private _toolbarBrowseButton As DevComponents.DotNetBar.ButtonItem
    Private _toolbarRunButton As DevComponents.DotNetBar.ButtonItem
    Private _toolbarCloseButton As DevComponents.DotNetBar.ButtonItem
    Private _pathColumn As ColumnHeader
    Private _toolbarCompareButton As DevComponents.DotNetBar.ButtonItem
    Private _toolbarSettingsButton As DevComponents.DotNetBar.ButtonItem
    Private _toolbarLanguageButton As DevComponents.DotNetBar.ButtonItem
    Private _toolbarHelpButton As DevComponents.DotNetBar.ButtonItem
    Private _toolbarExitButton As DevComponents.DotNetBar.ButtonItem
    Private _toolbarRefreshButton As DevComponents.DotNetBar.ButtonItem
    Private _statusWindow As FileSearchView
    Private _toolbarItemContainer As DevComponents.DotNetBar.ItemContainer
    Private _toolbarAddButton As DevComponents.DotNetBar.ButtonItem
    Private _menuUndo As ToolStripMenuItem
    Private _menuSeparator6 As ToolStripSeparator
    Private _menuRedo As ToolStripMenuItem
    Private _menuCut As ToolStripMenuItem
    Private _menuCopy As ToolStripMenuItem
    Private _menuSeparator7 As ToolStripSeparator
    Private _menuPaste As ToolStripMenuItem
    Private _menuSeparator8 As ToolStripSeparator
    Private _menuDeleteItem As DevComponents.DotNetBar.ButtonItem
    Private _refreshTimer As System.Windows.Forms.Timer
#End Region

#Region "Init"
    ''' <summary>
    ''' The designer setup has to run first so that the SearchView and settings controls exist
    ''' before handlers are attached and files are opened.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
        SearchView.AddItemDoubleClick(AddressOf OnFileDoubleClick)
        SearchView.AddSelectionChanged(AddressOf OnSelectionChanged)
        SearchView.AddSearchCompleted(AddressOf RunSearchDialog)
        SearchView.AddCancelRequested(AddressOf ShowTreeHideList)
        SearchView.AddPathSelected(AddressOf NotifyPath)
        ' GetCommandLineArgs puts the executable path at index 0, so a length above 2 means there
        ' are at least a switch at index 1 and a file path at index 2. For example, "Tool.exe
        ' SWITCH C:\a.txt" has length 3 and enters this branch.
        If 2 < System.Environment.GetCommandLineArgs().Length Then
            ' ToUpper makes the switch check case-insensitive, but only if the resolved text is
            ' itself upper case.
            If System.Environment.GetCommandLineArgs()(1).ToUpper() = StringResolver.Resolve(1285877179) Then
                ' The machine INI is created empty here; it can only load after its Path is known,
                ' and that comes from the configuration name read from the app INI below.
                _machineSettings = New Ini
                _appSettings = New Ini(SettingsPath() & StringResolver.Resolve(1285824644) & _
                                     System.IO.Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath) & _
                                     StringResolver.Resolve(1285876807))
                Dim sConfig As String
                sConfig = _appSettings.GetString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285876816), String.Empty)
                ' The configuration name read above is formatted into the file name, so each
                ' configuration has its own INI under SettingsPath. An empty name still gives a
                ' path, built from an empty argument.
                _machineSettings.Path = SettingsPath() & String.Format(StringResolver.Resolve(1285876838), sConfig)
                ' Load must come after Path is set, or the wrong file would be read.
                _machineSettings.Load()
                Dim sPrinter As String
                sPrinter = _appSettings.ReadString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285868260), String.Empty)
                _machineSettings.Setting(StringResolver.Resolve(1285871892), String.Empty)
                ' Opens the file given as the third argument, using the printer name read from the
                ' app INI.
                OpenViewer(System.Environment.GetCommandLineArgs()(2), sPrinter, True)
                _exitRequested = True
            End If
        End If

    End Sub

    ''' <summary>
    ''' Builds the per-application folder under the common application data folder. For an
    ''' executable at C:\Apps\Tool.exe, the part added after the resolved separator is "Tool". Every
    ''' settings file path in this window starts from this value.
    ''' </summary>
    Public Shared Function SettingsPath() As String
        Return System.Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData) & _
               StringResolver.Resolve(1285824644) & _
               System.IO.Path.GetFileNameWithoutExtension(System.Windows.Forms.Application.ExecutablePath)

    End Function

    ''' <summary>
    ''' Selects the first item whose start equals SearchText and reports whether one was found. With
    ''' items "Mill" and "Lathe" and the text "La", Mid("Mill", 1, 2) is "Mi" and Mid("Lathe", 1, 2)
    ''' is "La", so "Lathe" is selected. Mid returns the whole item when the item is shorter than
    ''' the text, so that item does not match. An empty text would match the first item.
    ''' </summary>
    Private Function SelectMatchingItem(ByRef CB As System.Windows.Forms.ComboBox, _
                                        ByVal SearchText As String) As Boolean
        For Each o As String In CB.Items
            If (Mid(o, 1, Len(SearchText)) = SearchText) Then
                CB.SelectedItem = o
                Return True
            End If
        Next
        Return False
    End Function

    ''' <summary>
    ''' Refills the settings combo from the INI files in SettingsPath and then tries to restore the
    ''' earlier choice by prefix. The text is saved before Clear because clearing the items can also
    ''' change what the combo shows.
    ''' </summary>
    Private Sub LoadSettingsFiles()
        Dim sPreviousText As String

        sPreviousText = SelectionComboBox.Text

        SelectionComboBox.Items.Clear()

        Try
            Dim bFound As Boolean
            bFound = False
            ' Each matching file is added by name only, without its extension, so the combo text
            ' is the configuration name and not a path.
            For Each Item As String In System.IO.Directory.GetFiles(SettingsPath(), StringResolver.Resolve(1285876855))
                SelectionComboBox.Items.Add(System.IO.Path.GetFileNameWithoutExtension(Item))
                bFound = True
            Next
            ' With no settings files, one placeholder entry is added so the combo is never left
            ' empty after a successful listing.
            If Not (bFound) Then SelectionComboBox.Items.Add(StringResolver.Resolve(1285876739))

        Catch
            ' GetFiles throws when the folder is missing or cannot be read; the user is told, and
            ' the combo stays empty apart from any entries added before the failure.
            MsgBox(StringResolver.Resolve(1285876752), MsgBoxStyle.Exclamation)
        End Try
        ' Reselection is skipped when nothing was shown before, because an empty prefix would
        ' match, and select, the first entry.
        If (sPreviousText <> String.Empty) Then

            SelectMatchingItem(SelectionComboBox, sPreviousText)

        End If

    End Sub


    ''' <summary>
    ''' Extracts every file entry of a zip archive into outFolder, using the password only when one
    ''' is given.
    ''' </summary>
    Public Sub ExtractZipFile(ByVal archiveFilenameIn As String, _
                              ByVal password As String, _
                              ByVal outFolder As String)

        Dim zf As ZipFile = Nothing
        Try
            ' The file stream is opened by hand and handed to ZipFile, so it is closed only
            ' through the IsStreamOwner setting in the Finally block.
            Dim fs As System.IO.FileStream = System.IO.File.OpenRead(archiveFilenameIn)
            zf = New ZipFile(fs)
            If Not String.IsNullOrEmpty(password) Then
                zf.Password = password
            End If
            For Each zipEntry As ZipEntry In zf
                If Not zipEntry.IsFile Then
                    Continue For           ' Ignore directories
                End If
                Dim entryFileName As [String] = zipEntry.Name

                Dim buffer As Byte() = New Byte(4095) {}
                ' 4K is optimum
                Dim zipStream As System.IO.Stream = zf.GetInputStream(zipEntry)
                ' GetFileName drops any folder part of the entry name, so all files land directly
                ' in outFolder; two entries with the same file name in different folders end up in
                ' one output file, and File.Create lets the later entry overwrite the earlier.
                Dim fullZipToPath As [String] = System.IO.Path.Combine(outFolder, System.IO.Path.GetFileName(entryFileName))
                ' Unzip file in buffered chunks.
                ' The "using" will close the stream even if an exception occurs.
                Using streamWriter As System.IO.FileStream = System.IO.File.Create(fullZipToPath)
                    ' StreamUtils.Copy moves the data through the 4096-byte buffer, which is
                    ' reused for each chunk of the entry.
                    ICSharpCode.SharpZipLib.Core.StreamUtils.Copy(zipStream, streamWriter, buffer)
                End Using
            Next
        Finally
            ' If OpenRead fails, zf is still Nothing, so there is nothing to close.
            If zf IsNot Nothing Then
                zf.IsStreamOwner = True
                ' Makes close also shut the underlying stream
                zf.Close()
                ' Ensure we release resources
            End If
        End Try

    End Sub

#End Region

#Region "Open Dialogs"


    ''' <summary>
    ''' Runs when a tree node is selected. It hides any running search, clears both views, and
    ''' unpacks an archive into a temp folder when one is chosen. It then loads the folder into the
    ''' list and resets the button and menu states. A wait cursor is shown for the whole call.
    ''' </summary>
    Private Sub OpenPath(ByVal sFilename As String, _
                         ByVal sDirectory As ExpTreeLib.CShItem) Handles ExplorerTree.ExpTreeNodeSelected

        Dim oCursor As System.Windows.Forms.Cursor = System.Windows.Forms.Cursors.Default
        System.Windows.Forms.Cursor.Current = Cursors.WaitCursor

        ' A search that is still shown is told to stop before it is hidden, so its results do not
        ' keep arriving into a view that is no longer visible.
        If (SearchView.Visible) Then
            SearchView.SetStopRequested(True)
            SearchView.Hide()
            InteractiveControl.Show()
        End If

        InteractiveControl.ClearItems()
        InteractiveControl.Update()

        ItemListView.Items.Clear()
        ItemListView.Update()


        ' The archive branch needs both the matching extension and an existing file; any other
        ' path, including a folder, is loaded as it is.
        If (System.IO.Path.GetExtension(sFilename.ToLower()) = StringResolver.Resolve(1285876794)) And _
           System.IO.File.Exists(sFilename) Then
            ' The temp subfolder is deleted with its contents and created again, so files from an
            ' earlier archive do not mix with the new one.
            Dim sTemp As String = System.IO.Path.GetTempPath() & StringResolver.Resolve(1285876935)
            If System.IO.Directory.Exists(sTemp) Then
                System.IO.Directory.Delete(sTemp, True)
            End If
            System.IO.Directory.CreateDirectory(sTemp)
            ExtractZipFile(sFilename, String.Empty, sTemp)
            ' From here on the temp folder is shown in place of the archive, and _isBusy marks it
            ' as archive content.
            sFilename = sTemp
            SecondaryButton.Enabled = False
            MenuItemNinth.Enabled = False
            DeleteMenuItem.Enabled = False
            _isBusy = True
        Else
            SecondaryButton.Enabled = True
            MenuItemNinth.Enabled = True
            DeleteMenuItem.Enabled = True
            _isBusy = False
        End If

        If Not (InteractiveControl Is Nothing) Then
            InteractiveControl.LoadFolder(sFilename)
        End If

        ' The items an archive disables stay disabled while its content is shown.
        PrimaryButton.Enabled = False
        SecondaryButton.Enabled = Not _isBusy
        MenuItemEighth.Enabled = False
        MenuItemNinth.Enabled = Not _isBusy
        RenameMenuItem.Enabled = False
        DeleteMenuItem.Enabled = Not _isBusy
        OpenButtonItem.Enabled = False
        ItemListView.Items.Clear()

        System.Windows.Forms.Cursor.Current = oCursor
        UpdateMenuState()


    End Sub

    Private Sub NotifyPath(ByVal sFilename As String)
    End Sub


    ''' <summary>
    ''' Runs when a file in the list is activated. It enables one ribbon button for a given
    ''' extension and, when the detail option is checked, parses the file and fills ItemListView
    ''' with one row per value. The file is parsed from a UTF-8 temp copy, and the machine type is
    ''' detected from the data or taken from the machine settings. The temp file is always created
    ''' and removed, even when no parsing takes place.
    ''' </summary>
    Private Sub LoadFileInfo(ByVal sFilename As String) Handles InteractiveControl.Activation

        Dim iPluginType As LocalizedText.MachineType = LocalizedText.MachineType.Unknown
        Dim iRow As Integer
        Dim sTempFile As String

        sTempFile = System.IO.Path.GetTempFileName()
        If System.IO.Path.GetExtension(sFilename.ToUpper()) = StringResolver.Resolve(1285827263) Then
            Me.ButtonItemFifteenth.Enabled = True
        Else
            Me.ButtonItemFifteenth.Enabled = False
        End If

        ItemListView.Items.Clear()

        If MenuItemSixth.Checked Then

            ' Each array starts with one element so that index 0 exists for the comment value set
            ' below. The row loop takes its count from sColumnsName and indexes the other four
            ' arrays with the same row, so all of them must be at least that long.
            Dim sColumnsName() As String = New String(0) {}
            Dim sColumnsValue() As String = New String(0) {}
            Dim sColumnsInfo() As String = New String(0) {}
            Dim sColumnsUnits() As String = New String(0) {}
            Dim sColumnsPeriodes() As String = New String(0) {}

            LocalizedText.CreateUtf8File(sFilename, sTempFile)
            iPluginType = LocalizedText.DetectMachineType(sTempFile)

            ' If the data does not reveal the machine, the configured machine type is used, and
            ' the resolved default applies when the setting is missing.
            If iPluginType = LocalizedText.MachineType.Unknown Then
                Dim sTemp As String
                sTemp = _machineSettings.ReadString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870032), StringResolver.Resolve(1285833378))
                iPluginType = LocalizedText.GetMachineType(sTemp)
            End If

            If Not (_language Is Nothing) Then
                Me._fileConverter.LanguageFile(_language.LanguageFile())
            End If

            Me._fileConverter.LoadData(sTempFile _
                        , iPluginType _
                        , sColumnsName _
                        , sColumnsValue _
                        , sColumnsInfo _
                        , sColumnsUnits _
                        , sColumnsPeriodes _
                        )




            ' The extension is compared as given, in its case, unlike the upper-cased check above.
            ' One extension reads the comment from the UTF-8 copy with an unknown machine type,
            ' the other from the original file. Either way, it replaces the first value row.
            Select Case System.IO.Path.GetExtension(sFilename)
                Case StringResolver.Resolve(1285829691)
                    sColumnsValue(0) = LocalizedText.GetFileComment(sTempFile, LocalizedText.MachineType.Unknown)

                Case StringResolver.Resolve(1285830089)
                    sColumnsValue(0) = LocalizedText.GetFileComment(sFilename)

            End Select


            ItemListView.Items.Clear()
            For iRow = 0 To sColumnsName.Length - 1
                Dim oItem As ListViewItem = ItemListView.Items.Add(sColumnsName(iRow))
                oItem.SubItems.Add(sColumnsValue(iRow))
                oItem.SubItems.Add(sColumnsInfo(iRow))
                oItem.SubItems.Add(LocalizedText.GetUnitText(sColumnsUnits(iRow), iPluginType))
                oItem.SubItems.Add(sColumnsPeriodes(iRow))
            Next


            ' Only these three machine types enable the seventeenth button; any other detected
            ' type disables it.
            If (iPluginType = LocalizedText.MachineType.Model640) Or _
               (iPluginType = LocalizedText.MachineType.MillTurn640) Or _
               (iPluginType = LocalizedText.MachineType.MillTurn640Pro) Then
                ButtonItemSeventeenth.Enabled = True
            Else
                ButtonItemSeventeenth.Enabled = False
            End If

        End If

        Try
            If System.IO.File.Exists(sTempFile) Then System.IO.File.Delete(sTempFile)
        Catch
            ' A temp file that cannot be deleted, for example because it is still locked, is added
            ' to Program.OpenForms rather than raising an error.
            Program.OpenForms.Add(sTempFile)
        End Try

        UpdateMenuState()

    End Sub

    ''' <summary>
    ''' Writes a file to the machine by opening the communication form in write mode with the port
    ''' and baud rate of the machine settings; the baud rate is 4800 when none is stored. sDirectory
    ''' becomes the target on the device.
    ''' </summary>
    Private Sub SendToDevice(ByVal sFilename As String, _
                             ByVal sDirectory As String, _
                             ByVal bShow As Boolean)

        Dim oMachine As frmEIAComm = New frmEIAComm
        oMachine.Comport = _machineSettings.ReadString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870046), StringResolver.Resolve(1285835798))
        oMachine.Baudrate = _machineSettings.ReadInteger(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870068), 4800)
        oMachine.Settings = _appSettings
        oMachine.Filename = sFilename
        oMachine.[To] = sDirectory
        oMachine.ShowForm(Me, frmEIAComm.CommMode.Write)

    End Sub

    ''' <summary>
    ''' Prepares a file for the export form and shows that form. The machine type must be known,
    ''' some file kinds are refused, and extended files are converted for the few machine types that
    ''' accept them. The result is checked, and the user can go on after a failed check. The temp
    ''' copy is then removed.
    ''' </summary>
    Private Sub ProcessFile(ByVal sFilename As String, ByVal bShow As Boolean)

        Dim iPluginType As LocalizedText.MachineType
        iPluginType = LocalizedText.GetMachineType(_machineSettings.ReadString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870032), StringResolver.Resolve(1285833378)))

        ' Nothing has been created yet at these early exits, so no temp file is left behind.
        If iPluginType = LocalizedText.MachineType.Unknown Then
            MsgBox(_language.GetText(StringResolver.Resolve(1285876951), StringResolver.Resolve(1285876978)), MsgBoxStyle.Exclamation)
            Exit Sub
        End If

        Dim kind As LocalizedText.FileKind = LocalizedText.GetFileKind(sFilename)

        Select Case kind

            Case LocalizedText.FileKind.M1, LocalizedText.FileKind.M2, LocalizedText.FileKind.M4, _
            LocalizedText.FileKind.M5, LocalizedText.FileKind.M6, LocalizedText.FileKind.T2
                MsgBox(_language.GetText(StringResolver.Resolve(1285877616), StringResolver.Resolve(1285877520)), MsgBoxStyle.Critical)
                Exit Sub
        End Select

        If Program.ShowSplash Then MsgBox(StringResolver.Resolve(1285877702), MsgBoxStyle.Information)
        Dim sFile As String = System.IO.Path.GetTempFileName()

        ' FileName is the source actually read; with ShowSplash set, it is replaced by a name in
        ' the same folder as the selected file.
        Dim FileName = sFilename

        If Program.ShowSplash Then
            FileName = System.IO.Path.GetDirectoryName(sFilename) & StringResolver.Resolve(1285877336)
        End If

        ' The extended kind is rewritten as text for the machine type. Other kinds are only copied
        ' to UTF-8, so sFile always holds the version that is checked and exported.
        If kind = LocalizedText.FileKind.FullTPlus Then
            If Not ((iPluginType = LocalizedText.MachineType.Model32) Or _
                    (iPluginType = LocalizedText.MachineType.MPLUS) Or _
                    (iPluginType = LocalizedText.MachineType.Model640) Or _
                    (iPluginType = LocalizedText.MachineType.TPLUS)) Then

                MsgBox(_language.GetText(StringResolver.Resolve(1285877352), StringResolver.Resolve(1285877252)), MsgBoxStyle.Exclamation)
                ' This exit comes after GetTempFileName created sFile, so the file is removed
                ' here.
                System.IO.File.Delete(sFile)
                Exit Sub
            End If

            System.IO.File.WriteAllText(sFile, LocalizedText.ConvertExtendedFile(System.IO.File.ReadAllText(FileName), FileName, iPluginType))

        Else
            LocalizedText.CreateUtf8File(FileName, sFile)
        End If

        ' OrElse shows the question only when the check fails, and any answer other than No goes
        ' on to the export.
        If Me._fileConverter.IsValid(sFile, iPluginType) OrElse _
           (MsgBox(_language.GetText(StringResolver.Resolve(1285877442), StringResolver.Resolve(1285877473)), _
                   MsgBoxStyle.Critical Or MsgBoxStyle.YesNo Or MsgBoxStyle.Question) <> MsgBoxResult.No) Then

            Dim Report As New ExportForm(_machineSettings.Path, _appSettings)
            Report.LoadSettings(_appSettings)
            ' LoadSettings may set DialogResult to Abort, which stops the export before anything
            ' is prepared.
            If Report.DialogResult <> DialogResult.Abort Then
                If Report.PrepareExport(sFile, FileName) Then
                    If bShow Then

                        Report.Show()
                        ' With bShow, the form is modeless, and this loop processes window
                        ' messages until the form hides, so the method still waits before it
                        ' deletes sFile.
                        Do While Not (Report Is Nothing) AndAlso Report.Visible
                            Application.DoEvents()
                        Loop
                    Else
                        Report.ShowDialog()
                    End If
                End If
            End If
        End If

        Try
            If System.IO.File.Exists(sFile) Then System.IO.File.Delete(sFile)
        Catch
            Program.OpenForms.Add(sFile)
        End Try

    End Sub

    ''' <summary>
    ''' Shared handler for four transfer controls. It takes the selected file from whichever view is
    ''' visible, the file list or the search results, and it passes an empty name when neither view
    ''' is visible.
    ''' </summary>
    Private Sub OnTransferClicked(ByVal sender As Object, ByVal e As System.EventArgs) Handles RenameMenuItem.Click, PrimaryButton.Click, OpenButtonItem.Click, MenuItemEighth.Click


        ' The file selected in the view that is shown: the file list or the search results.
        Dim sFilename As String = String.Empty
        If (InteractiveControl.Visible) Then
            sFilename = InteractiveControl.CurrentFile()
        ElseIf (SearchView.Visible) Then
            sFilename = SearchView.GetSelectedPath()
        End If

        ' A machine setting chooses the route: when it is true, the file goes to the device with
        ' the combo text as the target; otherwise it is converted and exported here.
        If (_machineSettings.ReadBool(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285876058), False)) Then
            SendToDevice(sFilename, SelectionComboBox.Text, False)
        Else
            ProcessFile(sFilename, False)
        End If

    End Sub

    ''' <summary>
    ''' Reads a program from the machine through the communication form in read mode, saves it in
    ''' the folder selected in the tree, and then opens the info dialog for the new file. Nothing is
    ''' saved unless the form returns OK.
    ''' </summary>
    Private Sub ReceiveToFile(ByVal sFilename As String, _
                              ByVal bShow As Boolean)


        Dim oMachine As frmEIAComm = New frmEIAComm

        oMachine.Comport = _machineSettings.ReadString(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870046), StringResolver.Resolve(1285835798))
        oMachine.Baudrate = _machineSettings.ReadInteger(StringResolver.Resolve(1285868246), StringResolver.Resolve(1285870068), 4800)
        oMachine.Settings = _appSettings
        oMachine.Filename = _language.GetText(StringResolver.Resolve(1285876076), StringResolver.Resolve(1285876090))
        oMachine.From = sFilename


        If oMachine.ShowForm(Me, frmEIAComm.CommMode.Read) = Windows.Forms.DialogResult.OK Then
            Dim sReceived As String = oMachine.RxData
            ' The file name comes from the received text where possible; see ParseDumpName.
            Dim sDumpName As String = ParseDumpName(sReceived)
            Dim sOutputFile As String = ExplorerTree.SelectPath & StringResolver.Resolve(1285824644) & sDumpName
            Try
                ' Code page 1252 is single-byte, so each character of the received text becomes
                ' one byte; a failed write is shown, and the existence check below then skips
                ' the info dialog unless an earlier file of that name is there.
                System.IO.File.WriteAllText(sOutputFile, sReceived, System.Text.Encoding.GetEncoding(1252))
            Catch ex As Exception
                MsgBox(ex.Message, MsgBoxStyle.Exclamation)
            End Try
            ' The check for existence also catches a write that failed above, unless an older file
            ' of the same name is already there.
            If (sOutputFile <> String.Empty) Then
                If (System.IO.File.Exists(sOutputFile)) Then
                    Dim InfoFM As New frmInfo()

                    InfoFM.Settings = _appSettings
                    InfoFM.CurrentMachine = _machineSettings
                    InfoFM.CurrentMachine = _machineSettings
                    InfoFM.FileNameBox.Enabled = True
                    InfoFM.BrowseFileButton.Enabled = False
                    InfoFM.OrgFileName = sOutputFile

                    InfoFM.FileNameBox.Text = System.IO.Path.GetFileNameWithoutExtension(sOutputFile)

                    InfoFM.DirectoryBox.Text = System.IO.Path.GetDirectoryName(sOutputFile)

                    InfoFM.ExtensionBox.Text = FileLen(sOutputFile).ToString()
                    InfoFM.SizeBox.Text = System.IO.File.GetLastWriteTime(sOutputFile).ToString()

                    InfoFM.ProgramNameBox.Text = LocalizedText.GetFileComment(sOutputFile, LocalizedText.MachineType.Unknown)
                    ' The communication form gets the file name added to its caption, and it is
                    ' closed and disposed only after the info dialog is closed. The list busy
                    ' state and the menus are reset at the same point.
                    With oMachine
                        .Text = .Text & System.IO.Path.GetFileName(sOutputFile)
                        InfoFM.ShowDialog()
                        InteractiveControl.SetBusy(False)
                        UpdateMenuState()
                        oMachine.Close()
                        oMachine.Dispose()
                    End With
                End If
            End If

        End If
    End Sub

    ''' <summary>
    ''' Returns the first capture group of the resolved pattern when the received text matches it.
    ''' Otherwise a new name is generated from the combo text and the fixed date passed here, so a
    ''' name is returned in every case.
    ''' </summary>
    Private Function ParseDumpName(ByVal sData As String) As String
        Dim sName As String
        Dim oMatch As Match = Regex.Match(sData, StringResolver.Resolve(1285875977))
        If oMatch.Success Then
            sName = oMatch.Groups(1).Value
        Else
            sName = LocalizedText.GetNewNameForFile(SelectionComboBox.Text, #1/1/1974#)
        End If
        Return sName
    End Function

#End Region

End Class
End Namespace
