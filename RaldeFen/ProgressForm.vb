Imports System.IO
Imports System.Windows.Forms
Imports Settings

Public NotInheritable Partial Class ProgressForm
    Public CurrentTask As DownloadTask
    Dim m_File As String
    Public ServerVersion As String
    Public UserPassword As String
    Private m_sLatestversion As String
    Private m_sApplication As String
    Private mUserName As String
    Private m_dLatestBuild As DateTime

    Public Sub New(sIniFile As String, sPassword As String)

        ' This call is required by the designer.
        InitializeComponent()

        ' Unless the file name matches the expected name (lower-cased), a fixed suffix is appended
        ' before opening.
        If Path.GetFileName(sIniFile).ToLower <> StringResolver.Resolve(1285868172) Then sIniFile &= StringResolver.Resolve(1285868191)
        Dim iniFile As New Ini(sIniFile)
        m_File = sIniFile

        UserPassword = sPassword

        m_sLatestversion = iniFile.GetString(StringResolver.Resolve(1285868209), StringResolver.Resolve(1285868220), String.Empty)
        m_sApplication = iniFile.GetString(StringResolver.Resolve(1285868209), StringResolver.Resolve(1285870933), String.Empty)
        ServerVersion = GetVersion(m_File, UserPassword)

        ' Enabled last, so ticks see the loaded settings and ServerVersion.
        Timer1.Enabled = True


    End Sub

    ''' <summary>
    ''' Asks the update server for its current version, as the main window's update check does. When
    ''' it does not answer, the message goes to the console, as there, and the answer is empty.
    ''' </summary>
    Private Function GetVersion(ByVal iniFile As String, ByVal password As String) As String
        Try
            Using w As New Net.WebClient With {.Encoding = System.Text.Encoding.UTF8}
                Return Trim(w.DownloadString(RaldeFen.frmMain.UpdateAddress))
            End Using
        Catch ex As Exception
            Console.WriteLine(ex.Message)
            Return String.Empty
        End Try
    End Function
End Class

''' <summary>
''' The update download that ProgressForm shows; nothing starts one (its timer and buttons have no
''' handlers).
''' </summary>
Public NotInheritable Class DownloadTask
End Class
