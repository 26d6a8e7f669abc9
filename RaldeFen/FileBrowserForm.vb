' Shows the current mail profile's entries from two list files in a shared documents folder, in a
' documents tab and a memos tab, and returns the path of the chosen document. The constructor
' reads aplink.ini to find the documents folder, the profile's index, its PC folder and its mail
' folder. CargaDocumentos and CargaMemos each read their list file through ReadTail, so the newest
' line shows first, and rebuild the list while keeping the selected row. RefreshTimer reloads the
' active tab's list when its file's write time changes. Selecting a document row stores its path
' for GetSelectedPath.
Option Strict Off
Imports System.IO
Imports Settings

Public NotInheritable Class FileBrowserForm
    Inherits DevComponents.DotNetBar.Office2007Form

    ' Variables Privadas
    Private ReadOnly _ConfigAplink As String
    ''' <summary>
    ''' Index of the matching profile under ConfiguracionCMC, as text such as "3", or empty when
    ''' none matched. It filters document rows and names the memo file zMemo_&lt;index&gt;.lst, so
    ''' changing it changes both.
    ''' </summary>
    Public _sectionKey As String
    ''' <summary>
    ''' The profile name that getPK, getCarpetaPC and getCarpetaCuentaActual compare against
    ''' ProfileName.
    ''' </summary>
    Public _searchValue As String
    Private ReadOnly _CarpetaDocumentos As String
    Private ReadOnly _CarpetaCuentaActual As String
    Private ReadOnly _CarpetaExternos As String
    Private ReadOnly _CarpetaPC As String
    ''' <summary>
    ''' Holds the write time of whichever list file was loaded last, because both load routines
    ''' overwrite it.
    ''' </summary>
    Private _listFileTime As DateTime 'para detectar cambios de la fecha de los archivos' 
    Public Function GetSelectedPath() As String
        Return _DocFileName
    End Function

    ''' <summary>
    ''' Set by selecting a document row or by SetSelectedPath, whichever happens last.
    ''' </summary>
    Private _DocFileName As String
    Public Sub SetSelectedPath(ByVal value As String)
        _DocFileName = value
    End Sub

#Region "construccion"

    Public Sub New(ByVal aplinkFileName As String, ByVal CarpetaCuentaActual As String)
        Me.InitializeComponent()
        ' Accepts either the ini file itself or its folder, compared without regard to case:
        ' "C:\Cfg" becomes "C:\Cfg\aplink.ini".
        If Path.GetFileName(aplinkFileName).ToLower <> "aplink.ini" Then
            aplinkFileName = aplinkFileName & "\aplink.ini"
        End If
        Dim ap As Ini
        ap = New Ini(aplinkFileName)

        Me._ConfigAplink = aplinkFileName
        Me._searchValue = CarpetaCuentaActual
        Me._CarpetaDocumentos = ap.GetString("PreferenciasUsuario", "CarpetaDocumentos", String.Empty)
        Me._CarpetaExternos = ap.GetString("PreferenciasUsuario", "CarpetaDocumentosExternos", String.Empty)
        ' The three lookups repeat the same scan of the ini and differ only in what they return
        ' for the matching profile.
        Me._sectionKey = getPK(Me._ConfigAplink, Me._searchValue)
        Me._CarpetaPC = getCarpetaPC(Me._ConfigAplink, Me._searchValue)
        Me._CarpetaCuentaActual = getCarpetaCuentaActual(Me._ConfigAplink, Me._searchValue)

        RefreshTimer.Enabled = True


    End Sub

    'busca la PK correspondiente al perfil de la cuenta de correo del usuario actual'
    Private Function getPK(ByVal aplinkFileName As String, ByVal cuenta As String) As String
        If Path.GetFileName(aplinkFileName).ToLower <> "aplink.ini" Then
            aplinkFileName = aplinkFileName & "\aplink.ini"
        End If
        Dim ap As Ini
        ap = New Ini(aplinkFileName)
        Dim i As Integer
        i = 1
        ' Checks keys "1" to "64" of ConfiguracionCMC; each value names a section whose
        ' ProfileName is compared case-insensitively. With 3=PerfilVentas and [PerfilVentas]
        ' ProfileName=ventas, the account "Ventas" returns "3", the key and not the section name.
        ' Empty keys are skipped, so gaps in the numbering are allowed.
        Do
            Dim sPK As String
            sPK = ap.GetString("ConfiguracionCMC", i.ToString, String.Empty)
            If sPK <> String.Empty Then
                If ap.GetString(sPK, "ProfileName", String.Empty).ToLower = cuenta.ToLower Then
                    Return i.ToString
                End If
            End If
            i = i + 1
        Loop Until i > 64
        Return String.Empty
    End Function

    'busca la carpeta correspondiente al perfil de la cuenta de correo del usuario actual'
    Private Function getCarpetaCuentaActual(ByVal aplinkFileName As String, ByVal cuenta As String) As String
        If Path.GetFileName(aplinkFileName).ToLower <> "aplink.ini" Then
            aplinkFileName = aplinkFileName & "\aplink.ini"
        End If
        Dim ap As Ini
        ap = New Ini(aplinkFileName)
        Dim i As Integer
        i = 1
        Do
            Dim sPK As String
            sPK = ap.GetString("ConfiguracionCMC", i.ToString, String.Empty)
            If sPK <> String.Empty Then
                If ap.GetString(sPK, "ProfileName", String.Empty).ToLower = cuenta.ToLower Then
                    ' Returns the CarpetaCorreo entry of the first matching profile, used to
                    ' complete bare file names.
                    Return ap.GetString(sPK, "CarpetaCorreo", String.Empty)
                End If
            End If
            i = i + 1
        Loop Until i > 64
        Return String.Empty
    End Function

    'busca la carpeta correspondiente a la computadora del usuario actual'
    Private Function getCarpetaPC(ByVal aplinkFileName As String, ByVal cuenta As String) As String
        If Path.GetFileName(aplinkFileName).ToLower <> "aplink.ini" Then
            aplinkFileName = aplinkFileName & "\aplink.ini"
        End If
        Dim ap As Ini
        ap = New Ini(aplinkFileName)
        Dim i As Integer
        i = 1
        Do
            Dim sPK As String
            sPK = ap.GetString("ConfiguracionCMC", i.ToString, String.Empty)
            If sPK <> String.Empty Then
                If ap.GetString(sPK, "ProfileName", String.Empty).ToLower = cuenta.ToLower Then
                    ' Returns the CarpetaPC entry of the first matching profile, used to complete
                    ' bare folder names.
                    Return ap.GetString(sPK, "CarpetaPC", String.Empty)
                End If
            End If
            i = i + 1
        Loop Until i > 64
        Return String.Empty
    End Function

#End Region

#Region "CargaDocumentos"
    Private Sub CargaDocumentos()
        ' llena el lisView con los documentos en la carpeta actual

        Dim fileInfo As FileInfo
        fileInfo = New FileInfo(_CarpetaDocumentos & "\zdocum.car")
        Dim sItemSeleccionado As String
        sItemSeleccionado = String.Empty
        ' The selected name is kept before the list is cleared so that the same row can be
        ' selected again after the reload.
        If FileListView.SelectedItems.Count > 0 Then
            sItemSeleccionado = FileListView.SelectedItems(0).Text
        End If
        Dim lineas_doc() As String
        ' The 99999-byte window takes the whole file when it is smaller; for larger files only the
        ' last part is read.
        lineas_doc = Split(ReadTail(_CarpetaDocumentos & "\zdocum.car", 99999), vbCrLf)

        FileListView.Items.Clear()
        Dim temp As String
        For Each temp In lineas_doc
            If (temp <> String.Empty) Then
                Dim valores() As String
                ' The limit of 4 keeps any "!" after the third one inside the path.
                ' "informe.pdf!3!file!informe.pdf" becomes name, profile index, type and path;
                ' lines with fewer fields, or another profile index, are dropped.
                valores = Split(temp, "!", 4)
                If valores.Length = 4 Then
                    If valores(1) = _sectionKey Then
                        Dim itemX As ListViewItem = FileListView.Items.Add(String.Empty)
                        itemX.Text = valores(0)
                        itemX.SubItems.Add(valores(3))
                        itemX.SubItems.Add(valores(2))
                        ' Image 0 marks folders and image 1 marks files; any other type gets no
                        ' image.
                        Select Case valores(2)
                            Case "file"
                                itemX.ImageIndex = 1
                            Case "folder"
                                itemX.ImageIndex = 0
                        End Select
                        If sItemSeleccionado = valores(0) Then
                            itemX.Selected = True
                        End If
                        ' Column order matters: the selection handler reads the path from subitem
                        ' 1 and the type from subitem 2. The raw line goes in the last column.
                        itemX.SubItems.Add(temp)
                    End If
                End If
            End If
        Next

        Me._listFileTime = fileInfo.LastWriteTime
    End Sub
    Private Sub CargaMemos()

        ' llena el ListView con los Memos'
        Dim fileInfo As FileInfo
        fileInfo = New FileInfo(_CarpetaDocumentos & "\zMemo_" & _sectionKey & ".lst")
        Dim sItemSeleccionado As String
        sItemSeleccionado = String.Empty
        If PageListView.SelectedItems.Count > 0 Then
            sItemSeleccionado = PageListView.SelectedItems(0).Text
        End If
        Dim lineas_doc() As String
        lineas_doc = Split(ReadTail(_CarpetaDocumentos & "\zMemo_" & _sectionKey & ".lst", 99999), vbCrLf)

        PageListView.Items.Clear()
        Dim temp As String
        For Each temp In lineas_doc
            If (temp <> String.Empty) Then
                Dim valores() As String
                ' Memo lines have only a title and the rest of the line; the limit of 2 keeps
                ' later "!" in the second column.
                valores = Split(temp, "!", 2)
                If valores.Length = 2 Then
                    Dim itemX As ListViewItem = PageListView.Items.Add(String.Empty)
                    itemX.Text = valores(0)
                    itemX.SubItems.Add(valores(1))
                    If sItemSeleccionado = valores(0) Then
                        itemX.Selected = True
                    End If
                    itemX.SubItems.Add(temp)
                End If
            End If
        Next
        ' This is the memo file's time, which the timer compares while the memo tab is shown.
        Me._listFileTime = fileInfo.LastWriteTime
    End Sub

    'lee el final de un archivo y devuelve sus líneas de la última a la primera'
    Private Function ReadTail(ByVal fileName As String, ByVal count As Integer) As String
        ' Declares count+1 bytes. Bytes that the file does not fill stay zero and end up after the
        ' last CrLf.
        Dim buffer(count) As Byte
        Dim lineas As New ArrayList
        Try
            Dim n As Integer
            If File.Exists(fileName) Then
                Dim fs As FileStream
                fs = New FileStream(fileName, FileMode.Open, FileAccess.Read, FileShare.ReadWrite)
                ' Shorter files are read from the start. Otherwise the read starts count bytes
                ' before the end.
                If fs.Length >= count Then
                    fs.Seek(0 - count, SeekOrigin.End)
                End If
                fs.Read(buffer, 0, buffer.Length)
                fs.Close()
                Dim texto As String
                texto = System.Text.Encoding.Default.GetString(buffer)
                lineas.AddRange(Split(texto, vbCrLf))
                ' After the split, the last piece is whatever follows the final CrLf, which
                ' includes the zero bytes. Reversing moves it to the front, and RemoveAt(0) drops
                ' it. For "a\r\nb\r\n" the pieces are a, b and the zero-byte piece; the result is
                ' "b\r\na\r\n".
                lineas.Reverse()
                lineas.RemoveAt(0)
                texto = String.Empty
                n = 1
                For Each linea As String In lineas
                    texto = texto & linea & vbCrLf
                    n = n + 1
                    ' n counts lines, and the limit is the byte count, so for the window used here
                    ' it is not expected to cut lines.
                    If n > count Then
                        Exit For
                    End If
                Next
                Return texto
            End If
            Return String.Empty
        Catch ex As Exception
            ' A missing or unreadable file gives an empty string, so the caller shows an empty
            ' list instead of failing.
            Return String.Empty
        End Try
    End Function
#End Region
#Region "Botones"

    Private Sub OkButton_Click() Handles OkButton.Click
        DialogResult = DialogResult.OK
    End Sub

    Private Sub CancelButton_Click() Handles CancelButton.Click
        DialogResult = DialogResult.Cancel
    End Sub
    Private Sub FileListView_SelectedIndexChanged() Handles FileListView.SelectedIndexChanged
        If FileListView.SelectedItems IsNot Nothing Then
            If FileListView.SelectedItems.Count > 0 Then
                ' Subitem 1 holds the stored path. A bare name with no folder is completed by
                ' type: the file "informe.pdf" becomes _CarpetaCuentaActual\informe.pdf, and a
                ' folder name is placed under _CarpetaPC.
                Me._DocFileName = FileListView.SelectedItems.Item(0).SubItems(1).Text
                If Path.GetDirectoryName(Me._DocFileName) = String.Empty Then
                    Select Case FileListView.SelectedItems.Item(0).SubItems.Item(2).Text
                        Case "folder"
                            Me._DocFileName = _CarpetaPC & "\" & Me._DocFileName
                        Case "file"
                            Me._DocFileName = _CarpetaCuentaActual & "\" & Me._DocFileName
                    End Select
                End If
            End If
        End If
    End Sub
    Private Sub TabActivada(sender As Object, e As DevComponents.DotNetBar.TabStripTabChangedEventArgs) Handles TabControl.SelectedTabChanged
        ' The OK button is shown only on the documents tab, so a memo row cannot confirm the
        ' dialog. Each load sets _listFileTime to its own file's time, so the timer compares
        ' against the tab now showing.
        If e.NewTab.Name = FirstTab.Name Then
            'docs'
            OkButton.Visible = True
            Me._listFileTime = Now
            CargaDocumentos()
        Else
            OkButton.Visible = False
            Me._listFileTime = Now
            CargaMemos()
        End If
    End Sub
#End Region


#Region "Actualización"
    Private Sub RefreshTimer_Tick() Handles RefreshTimer.Tick
        'En dos tabs distintas el Timer es Activado las actualizaciones al menos cada 5 segundos, pero la actualización se procesa unicamente en el tab activo a la vez
        Dim fileInfo As FileInfo
        fileInfo = New FileInfo(_CarpetaDocumentos & "\zdocum.car")
        ' The memo file is checked only while the memos tab is active, and zdocum.car only while
        ' the documents tab is active.
        If TabControl.SelectedTab.Name <> FirstTab.Name Then fileInfo = New FileInfo(_CarpetaDocumentos & "\zMemo_" & _sectionKey & ".lst")
        ' si ha cambiado la fecha de modificación del archivo de la pestaña activa (documentos o memos) entonces lo actualiza'

        If fileInfo.LastWriteTime <> Me._listFileTime Then
            'doc -0
            If TabControl.SelectedTab.Name = FirstTab.Name Then
                OkButton.Visible = True
                CargaDocumentos()
            Else
                'memo - 1
                OkButton.Visible = False
                CargaMemos()
            End If
            ' This resyncs to the active tab's list file.
            Me._listFileTime = fileInfo.LastWriteTime
        End If
    End Sub

    ''' <summary>
    ''' Loads the documents tab when the form first appears and keeps the timer running. Later
    ''' reloads come from the timer and from tab changes.
    ''' </summary>
    Private Sub DialogoDocViewer_Shown() Handles MyBase.Shown
        ' llena el lisView de documentos
        Dim fileInfo As FileInfo
        fileInfo = New FileInfo(_CarpetaDocumentos & "\zdocum.car")
        Me._listFileTime = fileInfo.LastWriteTime
        CargaDocumentos()
        RefreshTimer.Enabled = True

    End Sub

#End Region
End Class
