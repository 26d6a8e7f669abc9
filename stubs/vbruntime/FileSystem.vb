' Stand-in for the members of the Visual Basic run-time's My.Computer.FileSystem that fail under
' Mono here: CopyFile, MoveFile and DeleteFile with the shell's dialogs throw for an existing file,
' and DeleteDirectory deletes a folder for good when it is meant for the recycle bin. These do the
' real work with System.IO (a deleted file or folder goes to the desktop's trash folder); the other
' members the program uses are the run-time's own. Compiled into RaldeFen.exe.
Imports Microsoft.VisualBasic.FileIO

Namespace My
    Partial Friend Class MyComputer
        Private ReadOnly _fileSystem As New FileSystemStandIn

        Public Shadows ReadOnly Property FileSystem As FileSystemStandIn
            Get
                Return _fileSystem
            End Get
        End Property
    End Class

    Friend NotInheritable Class FileSystemStandIn
        Private ReadOnly _runTime As MyServices.FileSystemProxy = New Devices.ServerComputer().FileSystem

        ''' <summary>A file is not copied onto itself, which the run-time refuses (Mono's File.Copy empties it first).</summary>
        Public Sub CopyFile(ByVal source As String, ByVal target As String, ByVal showUI As UIOption, ByVal onUserCancel As UICancelOption)
            If String.Equals(IO.Path.GetFullPath(source.Replace("\"c, "/"c)), IO.Path.GetFullPath(target.Replace("\"c, "/"c)), StringComparison.OrdinalIgnoreCase) Then Throw New IO.IOException("The source and the target are the same file: " & source)
            IO.File.Copy(source, target, True)
        End Sub

        Public Sub MoveFile(ByVal source As String, ByVal target As String, ByVal showUI As UIOption, ByVal onUserCancel As UICancelOption)
            CopyFile(source, target, showUI, onUserCancel)
            IO.File.Delete(source)
        End Sub

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As UIOption, ByVal recycle As RecycleOption, ByVal onUserCancel As UICancelOption)
            If recycle = RecycleOption.DeletePermanently Then IO.File.Delete(file) Else MoveToTrash(file)
        End Sub

        Public Sub CopyDirectory(ByVal source As String, ByVal target As String, ByVal showUI As UIOption, ByVal onUserCancel As UICancelOption)
            _runTime.CopyDirectory(source, target, showUI, onUserCancel)
        End Sub

        Public Sub DeleteDirectory(ByVal directory As String, ByVal showUI As UIOption, ByVal recycle As RecycleOption, ByVal onUserCancel As UICancelOption)
            If recycle = RecycleOption.DeletePermanently Then _runTime.DeleteDirectory(directory, showUI, recycle, onUserCancel) Else MoveToTrash(directory)
        End Sub

        Public Sub RenameDirectory(ByVal directory As String, ByVal newName As String)
            _runTime.RenameDirectory(directory, newName)
        End Sub

        ''' <summary>To the recycle bin means into the trash folder of the freedesktop.org specification.</summary>
        Private Shared Sub MoveToTrash(ByVal path As String)
            Dim trash = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Personal), ".local/share/Trash")
            Dim name = IO.Path.GetFileName(path) & "." & Date.Now.Ticks.ToString()
            IO.Directory.CreateDirectory(IO.Path.Combine(trash, "files"))
            IO.Directory.CreateDirectory(IO.Path.Combine(trash, "info"))
            IO.File.WriteAllText(IO.Path.Combine(trash, "info", name & ".trashinfo"), "[Trash Info]" & vbLf & "Path=" & IO.Path.GetFullPath(path) & vbLf & "DeletionDate=" & Date.Now.ToString("yyyy-MM-ddTHH:mm:ss") & vbLf)
            If IO.Directory.Exists(path) Then IO.Directory.Move(path, IO.Path.Combine(trash, "files", name)) Else IO.File.Move(path, IO.Path.Combine(trash, "files", name))
        End Sub
    End Class
End Namespace
