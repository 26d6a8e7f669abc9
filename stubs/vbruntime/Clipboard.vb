' Stand-in for the Visual Basic run-time's My.Computer.Clipboard under Mono. Mono's clipboard hands
' the program's own data object back as it was put: a file drop list as the StringCollection it was
' set from, a stream at the position its writer left it (its end). The system clipboard gives a copy
' of the data instead: a file drop list as a String array, each stream read from its start. These
' members give that copy; the clipboard itself is Windows Forms'. Compiled into RaldeFen.exe.
Namespace My
    Partial Friend Class MyComputer
        Private ReadOnly _clipboard As New ClipboardStandIn

        Public Shadows ReadOnly Property Clipboard As ClipboardStandIn
            Get
                Return _clipboard
            End Get
        End Property
    End Class

    Friend NotInheritable Class ClipboardStandIn
        ''' <summary>Puts a copy of the data on the clipboard: a file drop list as a String array, a stream as a new one at its start.</summary>
        Public Sub SetDataObject(ByVal data As Object)
            Dim source = CType(data, System.Windows.Forms.IDataObject), copy As New System.Windows.Forms.DataObject
            For Each name As String In source.GetFormats()
                Dim value = source.GetData(name)
                If TypeOf value Is Specialized.StringCollection Then value = CType(value, Specialized.StringCollection).Cast(Of String).ToArray()
                If TypeOf value Is IO.MemoryStream Then value = New IO.MemoryStream(CType(value, IO.MemoryStream).ToArray())
                copy.SetData(name, value)
            Next
            System.Windows.Forms.Clipboard.SetDataObject(copy)
        End Sub

        Public Function ContainsFileDropList() As Boolean
            Return System.Windows.Forms.Clipboard.ContainsFileDropList()
        End Function

        Public Function GetDataObject() As System.Windows.Forms.IDataObject
            Return System.Windows.Forms.Clipboard.GetDataObject()
        End Function

        ''' <summary>A stream comes as a new one at its start on every call, as the system clipboard gives it.</summary>
        Public Function GetData(ByVal format As String) As Object
            Dim value = System.Windows.Forms.Clipboard.GetData(format)
            Return If(TypeOf value Is IO.MemoryStream, New IO.MemoryStream(CType(value, IO.MemoryStream).ToArray()), value)
        End Function
    End Class
End Namespace
