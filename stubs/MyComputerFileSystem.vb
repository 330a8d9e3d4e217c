' Stand-in for the members of My.Computer.FileSystem that the installer calls. Under Mono,
' DirectoryExists and FileExists don't honour MONO_IOMAP=all: they never find the installer's
' Windows paths ("\" separators). Each member here turns "\" into the system's separator and
' hands the path on to Microsoft.VisualBasic.FileIO.FileSystem, which does the work.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property FileSystem As New SystemPathFileSystem
    End Class

    Friend Class SystemPathFileSystem

        Private Shared Function SystemPath(chemin As String) As String
            Return chemin.Replace("\"c, System.IO.Path.DirectorySeparatorChar)
        End Function

        Public Function DirectoryExists(directory As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(SystemPath(directory))
        End Function

        Public Function FileExists(file As String) As Boolean
            Return Microsoft.VisualBasic.FileIO.FileSystem.FileExists(SystemPath(file))
        End Function

        Public Sub CreateDirectory(directory As String)
            Microsoft.VisualBasic.FileIO.FileSystem.CreateDirectory(SystemPath(directory))
        End Sub

        Public Sub DeleteDirectory(directory As String, onDirectoryNotEmpty As Microsoft.VisualBasic.FileIO.DeleteDirectoryOption)
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteDirectory(SystemPath(directory), onDirectoryNotEmpty)
        End Sub

        Public Sub DeleteFile(file As String)
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(SystemPath(file))
        End Sub

        Public Sub CopyFile(sourceFileName As String, destinationFileName As String, Optional overwrite As Boolean = False)
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(SystemPath(sourceFileName), SystemPath(destinationFileName), overwrite)
        End Sub

        Public Sub CopyDirectory(sourceDirectoryName As String, destinationDirectoryName As String, overwrite As Boolean)
            Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(SystemPath(sourceDirectoryName), SystemPath(destinationDirectoryName), overwrite)
        End Sub
    End Class

End Namespace
