Partial Public NotInheritable Class LocalizedText

    Private _text As String = String.Empty
    Private _language As New Language.Language()

    Public Sub New(Optional languageFile As String = "")
        _language.LanguageFile(languageFile)
    End Sub

    Partial Public NotInheritable Class LineList

        Private _lines As String()
        Private _index As Integer
        Private _language As Language.Language
        Private _machineType As MachineType

        ''' <summary>
        ''' Starts with no lines, and the machine type stays Unknown, the enum's zero value.
        ''' </summary>
        Public Sub New()
            _lines = New String() {}
        End Sub

        Public Sub New(lines As List(Of String), kind As MachineType)
            _machineType = kind
            LoadLines(lines)
        End Sub

        ''' <summary>
        ''' Without a kind, the machine type stays Unknown.
        ''' </summary>
        Public Sub New(text As String)
            Dim lines As New List(Of String)()
            ' Splits on line feed only, so CRLF input keeps a carriage return on each line, and a
            ' trailing newline adds an empty last line.
            lines.AddRange(text.Split(New Char() {ControlChars.Lf}))
            LoadLines(lines)
        End Sub

        Public Sub New(text As String, kind As MachineType)
            _machineType = kind
            Dim lines As New List(Of String)()
            lines.AddRange(text.Split(New Char() {ControlChars.Lf}))
            LoadLines(lines)
        End Sub

    End Class

    ''' <summary>
    ''' The numbers are explicit and do not follow the names; for example, Model4 is 3.
    ''' </summary>
    Public Enum MachineType As Integer
        Unknown = 0
        Model1 = 1
        Model2 = 2
        Model4 = 3
        MPLUS = 4
        Model32 = 5
        Tool1 = 6
        Tool2 = 7
        Tool3 = 8
        Tool4 = 9
        TPLUS = 10
        Tool32 = 11
        Model640 = 12
        Tool640 = 13
        MillTurn640 = 14
        MillTurn640Pro = 15
        Model640Pro = 16
        MATRIXMILL = 17
        MATRIXTURN = 18
        SMART = 19
        SMOOTH = 20
        SMOOTHC = 21
        Convertable = 22
        Model32Bin = 23
        Tool32Bin = 24
        Tool64Bin = 25
        Eia = 26
        THREEDIGIT = 27
        MAZGCODE = 28
        ROBOT = 29
        MAZBIN = 30
        MG3TPLUS = 31
        MG3TSMART = 32
    End Enum

End Class
