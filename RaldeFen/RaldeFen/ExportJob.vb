Imports System.IO
Imports System.Text
Imports System.Text.RegularExpressions

Namespace RaldeFen
''' <summary>
''' Turns a trace file, the program text as NcTrace.exe read it from the machine (with the tape's
''' control codes, e.g. a NUL leader and DC2/DC4 around it, and any line ends), into a program file
''' for the machine family chosen in frmSelectMazak: the control codes are dropped, the lines end in
''' CR LF, and a type line names the family (none for "other").
''' </summary>
Public Class ExportJob

    Private ReadOnly _name As String
    Private _traceFile As String = String.Empty
    Private _targetFile As String = String.Empty
    Private _extension As String = String.Empty
    Private _machine As LocalizedText.MachineType

    ''' <summary>
    ''' The name is the caption of the result message.
    ''' </summary>
    Public Sub New(ByVal name As String)
        _name = name
    End Sub

    Public Sub AddParameter(ByVal traceFile As String)
        _traceFile = traceFile
    End Sub

    ''' <summary>
    ''' frmSelectMazak's choice, which is the family's MachineType value: 1 Model1 (Mazak Classic),
    ''' 4 MPLUS (Mazak Mill Plus), 0 Unknown (other).
    ''' </summary>
    Public Sub AddParameter(ByVal family As Integer)
        _machine = CType(family, LocalizedText.MachineType)
    End Sub

    Public Sub SetTargetFile(ByVal path As String)
        _targetFile = path
    End Sub

    ''' <summary>
    ''' The target file gets this extension, e.g. ".m32".
    ''' </summary>
    Public Sub SetExtension(ByVal extension As String)
        _extension = extension
    End Sub

    ''' <summary>
    ''' Writes the program file (UTF-8) and gives its path. The trace is read as code page 1252, as
    ''' the program reads data from the machine.
    ''' </summary>
    Public Function Run() As String
        Dim text As String = Regex.Replace(File.ReadAllText(_traceFile, Encoding.GetEncoding(1252)), "[\x00-\x08\x0B\x0C\x0E-\x1F\x7F]", String.Empty)
        text = Regex.Replace(text, "\r\n|\r|\n", vbCrLf)
        If _machine <> LocalizedText.MachineType.Unknown Then text = "(" & LocalizedText.MachineTypeName(_machine) & ")" & vbCrLf & text
        Dim target As String = Path.ChangeExtension(_targetFile, _extension)
        File.WriteAllText(target, text, New UTF8Encoding(False))
        Return target
    End Function

    ''' <summary>
    ''' Runs the job and shows the file it wrote.
    ''' </summary>
    Public Sub Show()
        MessageBox.Show(Run(), _name, MessageBoxButtons.OK, MessageBoxIcon.Information)
    End Sub

End Class
End Namespace
