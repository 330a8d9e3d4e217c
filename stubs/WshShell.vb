' Stand-in for IWshRuntimeLibrary, the COM library of Windows Script Host, which can't be had off Windows.
' Only what the installer calls: WshShell.CreateShortcut(path) gives an IWshShortcut whose Save()
' writes, at that path, a plain text shortcut file that names its TargetPath (not a binary .lnk).
Namespace Global.IWshRuntimeLibrary

    Public Class WshShell

        Public Function CreateShortcut(PathLink As String) As IWshShortcut
            Return New IWshShortcut(PathLink)
        End Function
    End Class

    Public Class IWshShortcut

        Public ReadOnly FullName As String
        Public Property TargetPath As String

        Public Sub New(PathLink As String)
            FullName = PathLink
        End Sub

        Public Sub Save()
            System.IO.File.WriteAllText(FullName, TargetPath)
        End Sub
    End Class

End Namespace
