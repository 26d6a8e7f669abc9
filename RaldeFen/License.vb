Namespace License
    ''' <summary>
    ''' The program's wrapper of license.dll, which checks the licence with the licence server.
    ''' </summary>
    Public Class Lic
        Private Declare Ansi Function CheckWebLicIsOkDll Lib "license.dll" Alias "CheckWebLicIsOk" (ByVal h As Integer) As Integer
        Private Declare Ansi Function GetHashDll Lib "license.dll" Alias "GetHash" () As Integer
        Private Declare Ansi Function GetUserNameEx Lib "license.dll" (ByVal UserName As String, ByVal Length As Integer) As Integer
        Private Declare Ansi Function GetLicenseNumberDll Lib "license.dll" Alias "GetLicenseNumber" (ByVal LicenseNumber As String, ByVal Length As Integer) As Integer
        Private Declare Ansi Function OpenWebRevokeFormDll Lib "license.dll" Alias "OpenWebRevokeForm" (ByVal h As Integer) As Integer

        Public Function GetHash() As Integer
            Return GetHashDll()
        End Function

        Public Function CheckWebLicIsOk(ByVal h As Integer) As Integer
            Return CheckWebLicIsOkDll(h)
        End Function

        ''' <summary>
        ''' The DLL writes the name into the buffer; the text before its first null is the name.
        ''' </summary>
        Public Shared Function GetUserName(ByVal h As Integer) As String
            Dim sName As String = New String(Chr(0), 255)
            GetUserNameEx(sName, sName.Length)
            Return sName.Split(Chr(0))(0)
        End Function

        Public Shared Function GetLicenseNumber(ByVal h As Integer) As String
            Dim sNumber As String = New String(Chr(0), 255)
            GetLicenseNumberDll(sNumber, sNumber.Length)
            Return sNumber.Split(Chr(0))(0)
        End Function

        Public Shared Sub OpenWebRevokeForm(ByVal h As Integer)
            OpenWebRevokeFormDll(h)
        End Sub

        ''' <summary>
        ''' Shows the trial screen; its result decides whether the program goes on.
        ''' </summary>
        Public Shared Function ShowTrialForm(ByVal h As Integer, ByVal sProduct As String, ByVal sUrl As String, ByVal sLanguage As String) As DialogResult
            Using trial As New GARDENOR.frmTrial
                Return trial.ShowDialog()
            End Using
        End Function
    End Class
End Namespace
