' Stand-in for My.Computer.FileSystem. Mono's Visual Basic runtime hands
' My.Computer.FileSystem.DeleteFile on to DeleteDirectory, so deleting a checked file fails
' there. This gives just the members the program calls on My.Computer.FileSystem, each handed on
' to Microsoft.VisualBasic.FileIO.FileSystem, which does the work.
Namespace My

    Partial Friend Class MyComputer

        Public Shadows ReadOnly Property FileSystem() As MyFileSystem
            Get
                Return New MyFileSystem()
            End Get
        End Property
    End Class

    Friend Class MyFileSystem

        Public Function DirectoryExists(ByVal directory As String) As Boolean
            Return Global.Microsoft.VisualBasic.FileIO.FileSystem.DirectoryExists(directory)
        End Function

        Public Function GetFiles(ByVal directory As String, ByVal searchType As Global.Microsoft.VisualBasic.FileIO.SearchOption) As Global.System.Collections.ObjectModel.ReadOnlyCollection(Of String)
            Return Global.Microsoft.VisualBasic.FileIO.FileSystem.GetFiles(directory, searchType)
        End Function

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal overwrite As Boolean)
            Global.Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, overwrite)
        End Sub

        Public Sub DeleteFile(ByVal file As String, ByVal showUI As Global.Microsoft.VisualBasic.FileIO.UIOption, ByVal recycle As Global.Microsoft.VisualBasic.FileIO.RecycleOption)
            Global.Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        End Sub
    End Class

End Namespace
