Imports System.Text

''' <summary>
''' Turns a program file of a 640 machine into the M32 form of its family, as ConvertSelectedFiles
''' names it by extension: Model640 into .VM32 (Model32), MillTurn640 into .TH2 and MillTurn640Pro
''' into .MT6 (both Tool32). The target is the source as UTF-8 text with the type its header names
''' rewritten; the programs are kept, and a first program without a name takes the file's name.
''' </summary>
Public NotInheritable Class Writer

    Public Shared Sub M640convert(source As String, target As String)
        Convert(source, target, LocalizedText.MachineType.Model32)
    End Sub

    Public Shared Sub t640convert(source As String, target As String)
        Convert(source, target, LocalizedText.MachineType.Tool32)
    End Sub

    Public Shared Sub ProConvert(source As String, target As String)
        Convert(source, target, LocalizedText.MachineType.Tool32)
    End Sub

    Private Shared Sub Convert(source As String, target As String, machine As LocalizedText.MachineType)
        LocalizedText.CreateUtf8File(source, target)
        IO.File.WriteAllText(target, LocalizedText.ConvertExtendedFile(IO.File.ReadAllText(target), target, machine), New UTF8Encoding(False))
    End Sub

End Class
