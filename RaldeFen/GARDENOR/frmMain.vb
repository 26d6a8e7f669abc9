' Main window partial class: it fills the machine selector from the XML definition files in the
' settings folder, restoring the previous choice by prefix match, and shows a chosen folder in the
' file views. When the chosen path is a .zip file, ChangeFolder first unpacks it through
' ExtractZipFile into one fixed temporary folder and shows that copy instead. While the copy is
' shown it disables the machine selector and the communication and program ribbon bars, and it
' sets bIsUnzipped. State shared between calls lives in the form fields, chiefly bIsUnzipped and
' the controls' enabled flags. The constructor runs InitializeComponent before any of these
' methods touch the controls.
Imports System.IO


Namespace GARDENOR
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class frmMain
    Inherits DevComponents.DotNetBar.Office2007RibbonForm

#Region "Variables"

    Private PasteMode As DropMode = DropMode.DataGet
    Public Demo As Boolean = False
    Public DemoWeb As Boolean = False
    Public Settings As cSettings
    Public CurrentMachine As cSettings
    Public CleanupList As ArrayList = New ArrayList
    Private MainLanguage As cLanguage.CLanguage = New cLanguage.CLanguage
    ''' <summary>
    ''' Set by ChangeFolder: True while the list shows the extracted copy of a .zip archive, False
    ''' while it shows a plain folder.
    ''' </summary>
    Dim bIsUnzipped As Boolean = False
    Dim bIsDisker As Boolean = False
    Dim m_FileConverter As LocalizedText = New LocalizedText(String.Empty)
    Dim m_bIsFilterSet As Boolean = False

#End Region

#Region "Controls"

    Private components As System.ComponentModel.IContainer
    ''' <summary>
    ''' WithEvents lets handlers bind to these control fields with Handles clauses, so replacing a
    ''' control instance keeps its handlers attached.
    ''' </summary>
    Friend WithEvents btnSend As System.Windows.Forms.Button
    Friend WithEvents tvFolder As ExpTreeLib.ExpTree
    Friend WithEvents btnRec As System.Windows.Forms.Button
    Friend WithEvents cmbMachines As System.Windows.Forms.ComboBox
    Friend WithEvents lvDetails As System.Windows.Forms.ListView
    Friend WithEvents pnlButtons As System.Windows.Forms.Panel
    Friend WithEvents DetaljmnuShowDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents scRight As System.Windows.Forms.SplitContainer
    Friend WithEvents SändToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TaEmotToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents btnQuit As System.Windows.Forms.Button
    Friend WithEvents sfdSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents lblMaskin As System.Windows.Forms.Label
    Friend WithEvents ArkivToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents InställningarToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AvslutaToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents cmsPopup As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents popOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popSend As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popRec As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popRename As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popProperties As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popPreview As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ttFolders As System.Windows.Forms.ToolTip
    Friend WithEvents ttFileView As System.Windows.Forms.ToolTip
    Friend WithEvents ttInfo As System.Windows.Forms.ToolTip
    Friend WithEvents ttMachine As System.Windows.Forms.ToolTip
    Friend WithEvents ttMenu As System.Windows.Forms.ToolTip
    Friend WithEvents rbComm As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents RbtnRec As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RbtnSend As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents btnStartButton As DevComponents.DotNetBar.Office2007StartButton
    Friend WithEvents RbtnQuit As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents rbProgram As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents RbtnPreview As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBtnProperties As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents rbFileList As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents RbtnRefresh As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RbtnRename As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RbtnDelete As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents rbMachines As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer8 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents RbtnSettings As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ItemContainer9 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents ItemContainer10 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents RchkComments As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents RchkDetails As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents rbHelp As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer11 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents rbtnInternet As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents rbtnUpdate As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents mnuMainmenu As System.Windows.Forms.MenuStrip
    Friend WithEvents mnuFile As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSettings As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuBreak1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuQuit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShow As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowComments As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowDetails As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuComm As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuSendToCNC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuRecFromCNC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuHelp As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuShowDescriptions As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuWww As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuLookForUpdates As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuAbout As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlReg As DevComponents.DotNetBar.PanelEx
    Friend WithEvents cmsFolders As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents popCreateFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RChkShowMachineType As DevComponents.DotNetBar.CheckBoxItem
    Friend WithEvents cmsFileOp As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuCopyHere As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuMoveHere As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuFileOpCancel As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popCut As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popPaste As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents popPasteHere As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RBtnPrintFileList As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonPanel2 As DevComponents.DotNetBar.RibbonPanel
    Friend WithEvents rbMazakDisk As DevComponents.DotNetBar.RibbonBar
    Friend WithEvents ItemContainer12 As DevComponents.DotNetBar.ItemContainer
    Friend WithEvents RBtnImport As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RibbonTabItem2 As DevComponents.DotNetBar.RibbonTabItem
    Friend WithEvents lvMazFileList As PreviewPanel
    Friend WithEvents popNewFolder As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator8 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents RBtnImage As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBtnImportImage As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents lblFilter As DevComponents.DotNetBar.LabelItem
    Friend WithEvents txtFilter As DevComponents.DotNetBar.TextBoxItem
    Friend WithEvents rbtnInternat As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBtnExport As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents ColumnHeader5 As System.Windows.Forms.ColumnHeader
    Friend WithEvents RBtnImportMem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBtnImportMachineMem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBtnImportBin As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBtnExportMachineMem As DevComponents.DotNetBar.ButtonItem
    Friend WithEvents RBtnExportBin As DevComponents.DotNetBar.ButtonItem

#End Region

#Region "API"

    ''' <summary>
    ''' Declare Ansi marshals every String argument as a single-byte ANSI string, both going out and
    ''' for any text the library writes back into it.
    ''' </summary>
    Private Declare Ansi Function CheckWebLicIsOk Lib "license.dll" (ByVal Value As Integer) As Integer
    Private Declare Ansi Function CheckLicIsOk Lib "license.dll" (ByVal Value As Integer) As Integer
    Private Declare Ansi Function GetHash Lib "License.dll" () As Integer
    Private Declare Ansi Function GetUserName Lib "license.dll" (ByVal UserName As String) As Integer
    Private Declare Ansi Function GetUserNameEx Lib "license.dll" (ByVal UserName As String, ByVal Length As Integer) As Integer
    Private Declare Ansi Function GetLicenseNumber Lib "license.dll" (ByVal LicenseNumber As String, ByVal Length As Integer) As Integer
    ''' <summary>
    ''' SendMessageA is the ANSI entry point of the Windows SendMessage call; handles and the two
    ''' message parameters are passed as pointer-sized IntPtr values.
    ''' </summary>
    Private Declare Ansi Function SendMessage Lib "User32.dll" Alias "SendMessageA" (ByVal hWnd As IntPtr, ByVal Msg As UInteger, ByVal wParam As IntPtr, ByVal lParam As IntPtr) As IntPtr

#End Region

#Region "Form Methods"

    ''' <summary>
    ''' InitializeComponent must come first so the controls exist before any other member of the
    ''' form uses them.
    ''' </summary>
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Selects the first item, in list order, whose text begins with DefaultMachine and returns
    ''' True; with no such item, or no items at all, it returns False and leaves the selection as it
    ''' was. Because only the start is compared, a default of "Mill" selects "Mill2" if that item
    ''' comes before "Mill".
    ''' </summary>
    Private Function SetMachine(ByRef Box As ComboBox, ByVal DefaultMachine As String) As Boolean
        'Loops through all items in the cMachines, if one matches DEFMACHINE
        'it is selected in the combobox and true is returned

        For Each Item As String In Box.Items
            ' Mid is 1-based and takes Len(DefaultMachine) characters; when DefaultMachine is
            ' longer than Item, Mid returns the whole shorter item, which cannot equal it, so
            ' there is no match.
            If Mid(Item, 1, Len(DefaultMachine)) = DefaultMachine Then
                Box.SelectedItem = Item
                Return True
            End If
        Next
        Return False
    End Function

    Private Sub AddMachines()
        ' Read before Clear, because this text is the only thing that lets the previous choice be
        ' restored after the list is rebuilt.
        Dim sLastMachine As String = cmbMachines.Text
        cmbMachines.Items.Clear()
        Try
            Dim Found As Boolean = False
            ' Each .xml file in the settings folder becomes one entry named after the file without
            ' its extension, e.g. Lathe1.xml gives Lathe1; the order is the order
            ' Directory.GetFiles returns.
            For Each Item As String In Directory.GetFiles(RaldeFen.frmMain.SettingsPath, "*.xml")
                cmbMachines.Items.Add(Path.GetFileNameWithoutExtension(Item))
                Found = True
            Next
            ' The placeholder keeps the box from being empty when the folder holds no .xml files.
            If Not Found Then cmbMachines.Items.Add("-ingen maskindefinition-")
        Catch ex As Exception
            ' If the folder cannot be read, the list stays empty and the message is the only
            ' result; the exception is not rethrown.
            MsgBox("Kunde inte identifiera någon maskindefinition", MsgBoxStyle.Exclamation)
        End Try

        'Select last machine if possible
        If sLastMachine <> String.Empty Then
            ' The return value is ignored: if no rebuilt entry starts with the old text, the box
            ' keeps whatever selection it has after the rebuild.
            SetMachine(cmbMachines, sLastMachine)
        End If

    End Sub

    ''' <summary>
    ''' Unpacks every file entry of the archive directly into outFolder, dropping the folder part of
    ''' each entry name, and skips directory entries. Two entries with the same file name in
    ''' different folders map to the same path, and File.Create overwrites, so the later entry in
    ''' the archive wins. A null or empty password leaves the archive without one. Any exception
    ''' reaches the caller after the Finally block has closed the archive.
    ''' </summary>
    Public Sub ExtractZipFile(ByVal archiveFilenameIn As String, ByVal password As String, ByVal outFolder As String)
        Dim zf As ICSharpCode.SharpZipLib.Zip.ZipFile = Nothing
        Dim fs As FileStream = Nothing
        Try
            fs = File.OpenRead(archiveFilenameIn)
            ' The ZipFile reads from fs, and fs is closed through zf in the Finally block, or alone
            ' when no archive could be read from it.
            zf = New ICSharpCode.SharpZipLib.Zip.ZipFile(fs)
            If (Not String.IsNullOrEmpty(password)) Then
                zf.Password = password     ' AES encrypted entries are handled automatically
            End If
            For Each zipEntry As ICSharpCode.SharpZipLib.Zip.ZipEntry In zf
                If (Not zipEntry.IsFile) Then
                    Continue For           ' Ignore directories
                End If
                Dim entryFileName As String = zipEntry.Name
                ' Optionally match entrynames against a selection list here to skip as desired.
                ' The unpacked length is available in the zipEntry.Size property.
                Dim buffer As Byte() = New Byte(4096 - 1) {}   ' 4K is optimum
                ' Yields the decompressed bytes of this entry, decrypted with the password set
                ' above when the entry needs one.
                Dim zipStream As Stream = zf.GetInputStream(zipEntry)
                ' Manipulate the output filename here as desired.
                Dim fullZipToPath As String = Path.Combine(outFolder, Path.GetFileName(entryFileName))
                ' Unzip file in buffered chunks. This is just as fast as unpacking to a buffer the full size
                ' of the file, but does not waste memory.
                ' The "Using" will close the stream even if an exception occurs.
                Using streamWriter As FileStream = File.Create(fullZipToPath)
                    ' Copies through the 4096-byte buffer until the entry stream ends, so memory
                    ' use does not grow with the entry size.
                    ICSharpCode.SharpZipLib.Core.StreamUtils.Copy(zipStream, streamWriter, buffer)
                End Using
            Next
        Finally
            If (zf IsNot Nothing) Then
                zf.IsStreamOwner = True ' Makes close also shut the underlying stream
                zf.Close()     ' Ensure we release resources
            ElseIf fs IsNot Nothing Then
                fs.Close()
            End If
        End Try
    End Sub

    ''' <summary>
    ''' Shows Folder in the file list. A .zip path is first extracted and the extracted copy is shown
    ''' instead.
    ''' </summary>
    Private Sub ChangeFolder(ByVal Folder As String, ByVal shitem As ExpTreeLib.CShItem)
        ' Cursor.Current is set directly so the wait cursor shows during the blocking extraction
        ' and load below; it is set back to the default near the end.
        Cursor.Current = Cursors.WaitCursor
        wb.ClearItems()
        wb.Update()

        ' Clearing and then calling Update repaints the empty details list at once, before the
        ' possibly slow work that follows.
        lvDetails.Items.Clear()
        lvDetails.Update()

        ' The extension is compared in lower case, so P.ZIP also counts, and File.Exists sends a
        ' directory whose name ends in .zip down the normal folder path.
        If Path.GetExtension(Folder.ToLower) = ".zip" _
          And File.Exists(Folder) Then
            ' A single fixed folder under the temp path; GetTempPath ends with a separator, so
            ' plain concatenation gives a valid path.
            Dim unzippedFolder As String = Path.GetTempPath() + "FileZipped"
            ' Deleting recursively first means each archive opened replaces the previous
            ' extraction, so only one archive's contents exist there at a time.
            If Directory.Exists(unzippedFolder) Then
                Directory.Delete(unzippedFolder, True)
            End If
            Directory.CreateDirectory(unzippedFolder)
            ExtractZipFile(Folder, String.Empty, unzippedFolder)
            ' From here on the method works with the extracted copy, not with the archive path.
            Folder = unzippedFolder
            ' Machine selection and the communication and program bars stay off while an archive
            ' copy is shown, and the Else branch turns them back on for a normal folder.
            cmbMachines.Enabled = False
            rbComm.Enabled = False
            rbProgram.Enabled = False
            bIsUnzipped = True
        Else
            cmbMachines.Enabled = True
            rbComm.Enabled = True
            rbProgram.Enabled = True
            bIsUnzipped = False
        End If

        ' The list is a designer field and is expected to exist once InitializeComponent has run.
        ' The guard only skips the refresh if it is still unset.
        If wb IsNot Nothing Then wb.LoadFolder(Folder)

        ' For either kind of folder, sending starts disabled and receiving enabled; the button,
        ' ribbon and popup forms of each command are kept in step.
        btnSend.Enabled = False
        btnRec.Enabled = True

        RbtnSend.Enabled = False
        RbtnRec.Enabled = True

        popSend.Enabled = False
        popRec.Enabled = True

        lvDetails.Items.Clear()


        Cursor.Current = Cursors.Default

        ' Called last, so it sees the enabled states and bIsUnzipped set above.
        UpdateUI()
    End Sub

    Private Sub StatusMessage(ByVal Text As String)
    End Sub

    ''' <summary>
    ''' Brings the buttons and menus up to date after the folder or the list changed.
    ''' </summary>
    Private Sub UpdateUI()
    End Sub
#End Region

End Class
End Namespace
