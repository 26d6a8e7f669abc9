' Stand-in for the .NET Framework's System.IO.DriveInfo as frmUSB uses it (GetDrives, DriveType,
' VolumeLabel, IsReady, ToString). Mono on Linux takes a drive's type from its file system alone and
' never reports Removable, so here a drive mounted where Linux mounts removable media (under /media or
' /run/media) is Removable; all else is Mono's own DriveInfo. Compiled into RaldeFen.exe.
Namespace Global.System.IO
    Friend NotInheritable Class DriveInfo
        ''' <summary>Mono's own DriveInfo of this drive.</summary>
        Private ReadOnly _drive As Object

        Private Sub New(ByVal drive As Object)
            _drive = drive
        End Sub

        Public Shared Function GetDrives() As DriveInfo()
            Return New Microsoft.VisualBasic.Devices.ServerComputer().FileSystem.Drives.Select(Function(d) New DriveInfo(d)).ToArray()
        End Function

        Public ReadOnly Property DriveType As Global.System.IO.DriveType
            Get
                If CStr(_drive.Name).StartsWith("/media/") OrElse CStr(_drive.Name).StartsWith("/run/media/") Then Return Global.System.IO.DriveType.Removable
                Return _drive.DriveType
            End Get
        End Property

        Public ReadOnly Property VolumeLabel As String
            Get
                Return _drive.VolumeLabel
            End Get
        End Property

        Public ReadOnly Property IsReady As Boolean
            Get
                Return _drive.IsReady
            End Get
        End Property

        Public Overrides Function ToString() As String
            Return _drive.ToString()
        End Function
    End Class
End Namespace
