Namespace My

    ''' <summary>
    ''' Mono's My.Computer.FileSystem.CopyFile with a UIOption copies a directory of that name, not
    ''' the file; so My.Computer hands out a file system whose copies go to the VB runtime's
    ''' FileIO.FileSystem, which copies the file.
    ''' </summary>
    Partial Friend Class MyComputer
        Private ReadOnly fileSystemOfThisComputer As New ComputerFileSystem(MyBase.FileSystem)

        Public Shadows ReadOnly Property FileSystem() As ComputerFileSystem
            Get
                Return fileSystemOfThisComputer
            End Get
        End Property
    End Class

    Friend Class ComputerFileSystem
        Private ReadOnly proxy As Microsoft.VisualBasic.MyServices.FileSystemProxy

        Friend Sub New(ByVal proxy As Microsoft.VisualBasic.MyServices.FileSystemProxy)
            Me.proxy = proxy
        End Sub

        Public ReadOnly Property SpecialDirectories() As Microsoft.VisualBasic.MyServices.SpecialDirectoriesProxy
            Get
                Return proxy.SpecialDirectories
            End Get
        End Property

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal overwrite As Boolean)
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, overwrite)
        End Sub

        Public Sub CopyFile(ByVal sourceFileName As String, ByVal destinationFileName As String, ByVal showUI As FileIO.UIOption, ByVal onUserCancel As FileIO.UICancelOption)
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, showUI, onUserCancel)
        End Sub

        Public Sub DeleteFile(ByVal file As String)
            proxy.DeleteFile(file)
        End Sub
    End Class

End Namespace
