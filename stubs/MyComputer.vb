' Stand-in compiled into EldeNor: Mono's My.Computer.FileSystem.DeleteFile(file, UIOption,
' RecycleOption) fails for a file, and Mono has no recycle bin. FileSystem is shadowed by a class
' that sends the file to the desktop's trash (the freedesktop.org layout under ~/.local/share/Trash)
' and hands every other call on to Microsoft.VisualBasic.FileIO.FileSystem.DeleteFile.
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
            If recycle = FileIO.RecycleOption.DeletePermanently OrElse Environment.OSVersion.Platform <> PlatformID.Unix Then
                FileIO.FileSystem.DeleteFile(file, showUI, recycle)
                Return
            End If
            ' The file goes under files/, and where it came from under info/, by a name free in both.
            Dim Trash As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Trash")
            IO.Directory.CreateDirectory(IO.Path.Combine(Trash, "files"))
            IO.Directory.CreateDirectory(IO.Path.Combine(Trash, "info"))
            Dim Name As String = IO.Path.GetFileName(file)
            Dim N As Integer = 1
            While IO.File.Exists(IO.Path.Combine(Trash, "files", Name)) OrElse IO.File.Exists(IO.Path.Combine(Trash, "info", Name & ".trashinfo"))
                N += 1
                Name = IO.Path.GetFileNameWithoutExtension(file) & "." & N & IO.Path.GetExtension(file)
            End While
            IO.File.WriteAllText(IO.Path.Combine(Trash, "info", Name & ".trashinfo"),
                                 "[Trash Info]" & vbLf & "Path=" & Uri.EscapeUriString(IO.Path.GetFullPath(file)) & vbLf &
                                 "DeletionDate=" & Now.ToString("yyyy-MM-ddTHH:mm:ss") & vbLf)
            IO.File.Move(file, IO.Path.Combine(Trash, "files", Name))
        End Sub
    End Class

End Namespace
