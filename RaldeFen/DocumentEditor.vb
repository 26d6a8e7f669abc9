' Holds the editor form's state: save and lock flags, caret and selection tracking, indent width
' and a localized text resource. The constructor builds the designer controls, then creates a
' 10-point font and a Language object set to Unicode. The nested CharCell class pairs one
' character with a flag byte and a level byte.
Partial Friend NotInheritable Class DocumentEditor
    Private SAVED As Boolean = False
    Private lang As Language.Language
    Private AutoReadLnGen As String
    Private Prjx As LocalizedText.MachineType
    Private OldSL As String = String.Empty
    Public Title As String
    Public Footer As String
    Private oldrowsxx As Integer = 0
    Private OldColumn As Integer = 0
    Private stringFont As Font
    Private LockedTillDone As Boolean = True
    Private doNothing As Boolean
    Private changingSelectionCaret As Boolean = False
    Private IndentWidth As Integer = 3
    Private DoNotWait As Boolean = False
    Private LimitString As String = String.Empty
    Private textResource As LocalizedText = New LocalizedText(String.Empty)
    Private InsertFromXML As Boolean = False
    Private LastIndex As Integer

    ''' <summary>
    ''' Win32 SendMessage import; this signature marshals wParam as a Boolean, so it can only carry
    ''' on/off values.
    ''' </summary>
    Private Declare Function SendMessage Lib "user32.dll" Alias "SendMessage" (ByVal hWnd As IntPtr, ByVal wMsg As Integer, ByVal wParam As Boolean, ByVal lParam As IntPtr) As Integer

    Public Sub New()
        ' This call is required by the Windows Form Designer.
        InitializeComponent()
        stringFont = New Font("FONT_NAME", 10.0F)
        lang = New Language.Language
        lang.Unicode = True
    End Sub

    ''' <summary>
    ''' Default-constructed cells hold the null character with zero flags and level; Byte limits
    ''' both fields to 0–255.
    ''' </summary>
    Public NotInheritable Class CharCell
        Public Flags As Byte = 0
        Public Character As Char = ControlChars.NullChar
        Public Level As Byte = 0
    End Class
End Class
