''' <summary>
''' The program's hidden strings. They are not decoded: each member hands back its key's digits as
''' text, so that every key stays a distinct, stable value.
''' </summary>
Public Class StringResolver
    Public Shared Function Resolve(ByVal key As Integer) As String
        Return key.ToString()
    End Function

    Public Shared Function GetString(ByVal key As Integer) As String
        Return Resolve(key)
    End Function

    Public Shared Function jy(ByVal key As Integer) As String
        Return Resolve(key)
    End Function

    Public Shared Function oe(ByVal key As Integer) As String
        Return Resolve(key)
    End Function

    Public Shared Function Decode(ByVal key As Integer) As String
        Return Resolve(key)
    End Function
End Class

''' <summary>The GARDENOR files' name for StringResolver.</summary>
Public Class ac
    Inherits StringResolver
End Class

''' <summary>The GARDENOR main window's name for StringResolver.</summary>
Public Class StringPool
    Inherits StringResolver
End Class
