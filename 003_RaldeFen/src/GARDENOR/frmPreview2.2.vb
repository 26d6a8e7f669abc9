Namespace GARDENOR
Partial Public Class frmPreview2
    Inherits System.Windows.Forms.Form

End Class
End Namespace
