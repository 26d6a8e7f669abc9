Namespace Language
    ''' <summary>
    ''' The translator GARDENOR.cLanguage.CLanguage under the name that the RaldeFen files use.
    ''' </summary>
    Public Class Language
        Inherits GARDENOR.cLanguage.CLanguage
    End Class
End Namespace
