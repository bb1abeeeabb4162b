' Stand-in for one member of Mono's Visual Basic runtime, built into the program only off Windows:
' there My.Computer.FileSystem.DeleteFile(file, UIOption, RecycleOption) deletes the file as a
' directory and throws DirectoryNotFoundException. This FileSystem hands each member that the
' program calls to Microsoft.VisualBasic.FileIO.FileSystem, whose DeleteFile works.
Namespace My

    Partial Friend Class MyComputer
        ''' <summary>
        ''' Replaces My.Computer.FileSystem with just these six members. The library's
        ''' FileSystemProxy has many more members and overloads, and none of them compile through
        ''' My.Computer.FileSystem here.
        ''' </summary>
        Public Shadows ReadOnly Property FileSystem As New MonoFileSystem
    End Class

    Friend Class MonoFileSystem

        Public Sub CopyDirectory(sourceDirectoryName As String, destinationDirectoryName As String, overwrite As Boolean)
            Global.Microsoft.VisualBasic.FileIO.FileSystem.CopyDirectory(sourceDirectoryName, destinationDirectoryName, overwrite)
        End Sub

        Public Sub CopyFile(sourceFileName As String, destinationFileName As String, overwrite As Boolean)
            Global.Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, overwrite)
        End Sub

        Public Sub MoveFile(sourceFileName As String, destinationFileName As String)
            Global.Microsoft.VisualBasic.FileIO.FileSystem.MoveFile(sourceFileName, destinationFileName)
        End Sub

        Public Sub DeleteFile(file As String, showUI As Global.Microsoft.VisualBasic.FileIO.UIOption,
                              recycle As Global.Microsoft.VisualBasic.FileIO.RecycleOption)
            Global.Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        End Sub

        Public Sub DeleteDirectory(directory As String, showUI As Global.Microsoft.VisualBasic.FileIO.UIOption,
                                   recycle As Global.Microsoft.VisualBasic.FileIO.RecycleOption,
                                   onUserCancel As Global.Microsoft.VisualBasic.FileIO.UICancelOption)
            Global.Microsoft.VisualBasic.FileIO.FileSystem.DeleteDirectory(directory, showUI, recycle, onUserCancel)
        End Sub

        Public Function GetFiles(directory As String, searchType As Global.Microsoft.VisualBasic.FileIO.SearchOption,
                                 ParamArray wildcards() As String) As Global.System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            Return Global.Microsoft.VisualBasic.FileIO.FileSystem.GetFiles(directory, searchType, wildcards)
        End Function
    End Class
End Namespace
