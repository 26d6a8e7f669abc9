' Stand-in for TheArtOfDev.HtmlRenderer.WinForms.HtmlPanel (the HtmlRenderer library's scrolling HTML
' panel), which no package registry serves here: a plain scrolling panel that keeps its text and its
' style sheet. Only the members the program's files use. Compiled into RaldeFen.exe.
Namespace TheArtOfDev.HtmlRenderer.WinForms
    Public Class HtmlPanel
        Inherits Panel

        Public Property BaseStylesheet As String
    End Class
End Namespace
