Imports System.IO
Imports System.Windows.Forms
Imports Settings

Public NotInheritable Partial Class ProgressForm
    Public CurrentTask As DownloadTask
    Dim m_File As String
    Public ResolvedUrl As String
    Public Version As String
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

        ' Version holds the password, which GetVersion receives below.
        Version = sPassword

        m_sLatestversion = iniFile.GetString(StringResolver.Resolve(1285868209), StringResolver.Resolve(1285868220), String.Empty)
        m_sApplication = iniFile.GetString(StringResolver.Resolve(1285868209), StringResolver.Resolve(1285870933), String.Empty)
        ResolvedUrl = GetVersion(m_File, Version)

        ' Enabled last, so ticks see the loaded settings and ResolvedUrl.
        Timer1.Enabled = True


    End Sub
End Class
