' Stand-in compiled into EldeNor: Mono's My.Computer.FileSystem.DeleteFile(file, UIOption,
' RecycleOption) fails for a file, so FileSystem is shadowed by a class that hands the call on to
' Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile, which works here.
Namespace My

    Partial Friend Class MyComputer
        Private ReadOnly _FS As New MyFileSystem

        Public Shadows ReadOnly Property FileSystem As MyFileSystem
            Get
                Return _FS
            End Get
        End Property
    End Class

    Friend Class MyFileSystem
        Public Sub DeleteFile(ByVal file As String, ByVal showUI As FileIO.UIOption, ByVal recycle As FileIO.RecycleOption)
            FileIO.FileSystem.DeleteFile(file, showUI, recycle)
        End Sub
    End Class

End Namespace
