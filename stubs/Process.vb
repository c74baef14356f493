' Stand-in compiled into EldeNor: Mono's Process.Start with UseShellExecute fails for a file that
' isn't executable ("Access denied"). Under Mono on Unix, Start hands the file to the desktop's
' opener, xdg-open; elsewhere it is the base Start.
Friend Class Process
    Inherits System.Diagnostics.Process

    Public Overloads Function Start() As Boolean
        If StartInfo.UseShellExecute AndAlso Environment.OSVersion.Platform = PlatformID.Unix Then
            StartInfo.Arguments = """" & StartInfo.FileName & """"
            StartInfo.FileName = "xdg-open"
            StartInfo.UseShellExecute = False
        End If
        Return MyBase.Start()
    End Function
End Class
