' Stand-in for two members of the Visual Basic run-time's My.Computer.FileSystem that fail under
' Mono: DeleteFile(file, UIOption, RecycleOption) and CopyFile(source, destination, UIOption)
' throw DirectoryNotFoundException "Could not find directory '<file>'" there (mono-basic),
' which breaks the DELETE FILE, FILE DELETE and FILE COPY ... UI actions (Main.Actions.vb). It is
' compiled into the program. My.Computer.FileSystem then returns MyFileSystem, which has every
' member of the run-time's FileIO.FileSystem (the same Shared members the usual proxy forwards
' to) and replaces just those two where the platform is not Windows: there is no recycle bin or
' shell dialog there, so the file is deleted for good, or copied without overwriting.
Imports Microsoft.VisualBasic.FileIO

Namespace My

    Partial Friend Class MyComputer

        Private ReadOnly fsMyFileSystem As New MyFileSystem

        Public Shadows ReadOnly Property FileSystem As MyFileSystem
            Get
                Return fsMyFileSystem
            End Get
        End Property

    End Class

End Namespace

Friend Class MyFileSystem
    Inherits Microsoft.VisualBasic.FileIO.FileSystem

    Private Shared ReadOnly boolWindows As Boolean = (Environment.OSVersion.Platform = PlatformID.Win32NT)

    Public Shared Overloads Sub DeleteFile(file As String, showUI As UIOption, recycle As RecycleOption)
        If boolWindows Then
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        Else
            Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile(file)
        End If
    End Sub

    Public Shared Overloads Sub CopyFile(sourceFileName As String, destinationFileName As String, showUI As UIOption)
        If boolWindows Then
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName, showUI)
        Else
            Microsoft.VisualBasic.FileIO.FileSystem.CopyFile(sourceFileName, destinationFileName)
        End If
    End Sub

End Class
