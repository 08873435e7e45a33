' Stand-in for the two members of My.Computer.FileSystem that Form1 calls, compiled in only off
' Windows (see src/leoActivator.vbproj): under Mono the CopyFile overload with UI options throws
' for any file.
Namespace My
    Partial Friend Class MyComputer
        Public Shadows ReadOnly Property FileSystem As New FileSystemStandIn
    End Class

    Friend Class FileSystemStandIn
        ' Makes the destination's folder and copies, replacing an older copy.
        Public Sub CopyFile(sourceFileName As String, destinationFileName As String, showUI As FileIO.UIOption, onUserCancel As FileIO.UICancelOption)
            IO.Directory.CreateDirectory(IO.Path.GetDirectoryName(destinationFileName))
            IO.File.Copy(sourceFileName, destinationFileName, True)
        End Sub

        Public Sub RenameFile(file As String, newName As String)
            FileIO.FileSystem.RenameFile(file, newName)
        End Sub
    End Class
End Namespace
