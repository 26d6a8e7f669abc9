Namespace My.Resources
    ''' <summary>
    ''' The program's images. Their art was not shipped, so each is a blank placeholder.
    ''' </summary>
    Friend Module Resources
        Friend ReadOnly Property ResourceManager As New Global.System.Resources.ResourceManager("RaldeFen.Resources", GetType(Resources).Assembly)
        Friend ReadOnly Property Logo_Mazview As New System.Drawing.Bitmap(128, 128)
        Friend ReadOnly Property Print_32 As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_Add As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_Clear As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_Copy As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_Delete As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_Exit As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_Grid As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_NewSharingUploadFile As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_PreviewDocumentGridView As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_Properties As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_Remove As New System.Drawing.Bitmap(32, 32)
        Friend ReadOnly Property VB_RibbonExtensibilityDesigner As New System.Drawing.Bitmap(32, 32)
    End Module

    ''' <summary>
    ''' The program's resource strings, in their plainest form.
    ''' </summary>
    Friend Module Lang
        Friend ReadOnly Property OK As String = "OK"
        Friend ReadOnly Property frmSelectMazak_cmbMazak_Items_2 As String = "Mazak"
    End Module
End Namespace
