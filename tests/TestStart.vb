' Starts the program as Sub Main does, in a program folder of its own made for each test.
Friend Module TestStart

    ' The program folder of the last start.
    Friend _Dir As String

    ''' <summary>
    ''' A new program folder holding the folders A (a1.jpg 640x480, a2.png 300x500, a3_skip.jpg
    ''' 800x300, readme.txt) and B (b1.png 500x500, b2.jpg 400x200), the master "M" listing A and B,
    ''' and EldeNor.ini with the given lines (none: no file); then the start.
    ''' </summary>
    Friend Sub _Fresh(ByVal ParamArray ini() As String)
        _Dir = IO.Path.Combine(IO.Path.GetTempPath(), "EldeNorTest_" & Guid.NewGuid().ToString("N"))
        For Each F As String In {"A", "B"}
            IO.Directory.CreateDirectory(IO.Path.Combine(_Dir, F))
        Next
        _Pic("A/a1.jpg", 640, 480)
        _Pic("A/a2.png", 300, 500)
        _Pic("A/a3_skip.jpg", 800, 300)
        IO.File.WriteAllText(IO.Path.Combine(_Dir, "A/readme.txt"), "not a picture")
        _Pic("B/b1.png", 500, 500)
        _Pic("B/b2.jpg", 400, 200)
        IO.File.WriteAllLines(IO.Path.Combine(_Dir, "EldeNor_List_M.txt"), {_Path("A"), _Path("B")})
        If ini.Length > 0 Then IO.File.WriteAllLines(IO.Path.Combine(_Dir, "EldeNor.ini"), ini)
        _Restart()
    End Sub

    ' Ends the running forms and starts again in the same program folder.
    Friend Sub _Restart()
        _End()
        _RunSts = False
        _InFade = False
        _Inzed = False
        _IsMultDisp = False
        _SelFile = Nothing
        _NextFile = Nothing
        _MyPass = _Dir
        ' Sub Main's Application.Run shows the main window.
        _Start()
        _FormMain.Show()
    End Sub

    Friend Sub _End()
        If _FormMain Is Nothing Then Return
        _FormMain._Tim.Stop()
        _FormMain.Close()
        _FormMain.Dispose()
        _FormOpt.Dispose()
        _FormPic.Dispose()
        _FormMain = Nothing
    End Sub

    Friend Function _Path(ByVal name As String) As String
        Return IO.Path.GetFullPath(IO.Path.Combine(_Dir, name))
    End Function

    Private Sub _Pic(ByVal name As String, ByVal w As Integer, ByVal h As Integer)
        Using B As New Bitmap(w, h)
            Using G As Graphics = Graphics.FromImage(B)
                G.Clear(Color.FromArgb(w Mod 256, h Mod 256, 128))
            End Using
            B.Save(_Path(name), If(name.EndsWith(".png"), Imaging.ImageFormat.Png, Imaging.ImageFormat.Jpeg))
        End Using
    End Sub

    ' Calls a form's private handler as its event would.
    Friend Sub _Raise(ByVal form As Object, ByVal handler As String, ByVal sender As Object, ByVal e As EventArgs)
        form.GetType().GetMethod(handler, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(form, {sender, e})
    End Sub

    ' A key released in the picture window.
    Friend Sub _PicKey(ByVal key As Keys)
        _Raise(_FormPic, "Me_KeyUp", _FormPic, New KeyEventArgs(key))
    End Sub

    Friend Function _Field(Of T)(ByVal form As Object, ByVal name As String) As T
        Return CType(form.GetType().GetField(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(form), T)
    End Function

    Friend Function _Log() As String
        Dim F As String = IO.Path.Combine(_Dir, "EldeNor.log")
        Return If(IO.File.Exists(F), IO.File.ReadAllText(F), "")
    End Function

End Module

' Each test ends the forms it started, so that none is left to Mono's finalizers at the end.
Public MustInherit Class TestBase
    Implements IDisposable

    Public Sub Dispose() Implements IDisposable.Dispose
        _End()
    End Sub
End Class
