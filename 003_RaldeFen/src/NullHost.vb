''' <summary>
''' Has no fields or members, so any instance is interchangeable with another.
''' </summary>
Public NotInheritable Class NullHost

    Public Sub New()
    End Sub

End Class
