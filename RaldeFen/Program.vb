''' <summary>
''' Enables visual styles, then runs the main form's message loop until that form closes.
''' </summary>
Friend Module Program

    Public ShowSplash As Boolean = True
    Public OpenForms As New ArrayList()

    <STAThread>
    Public Sub Main()
        Application.EnableVisualStyles()
        ' This must run before any window is created in the application, or it throws.
        Application.SetCompatibleTextRenderingDefault(False)
        Application.Run(New RaldeFen.frmMain())
    End Sub

End Module
