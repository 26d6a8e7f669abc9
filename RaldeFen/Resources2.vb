''' <summary>
''' The program's embedded pictures. Their art was not shipped, so each is a blank placeholder.
''' </summary>
Public NotInheritable Class Resources2

    Public Shared Function GetBitmapResource03() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource04() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource06() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource10() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource11() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource12() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource17() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource20() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource21() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource22() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource23() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource25() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource26() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource28() As Image
        Return New Bitmap(32, 32)
    End Function

    Public Shared Function GetBitmapResource30() As Image
        Return New Bitmap(32, 32)
    End Function
End Class
