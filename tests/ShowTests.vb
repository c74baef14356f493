' The slideshow, moving by hand, Delete, the double-click, hiding and showing.
Public Class ShowTests
    Inherits TestBase

    ''' <summary>
    ''' Gives the shown file as folder/file from the main window's two lists; every assertion below
    ''' compares against this form.
    ''' </summary>
    Private Function _Shown() As String
        Return _FormMain._LB_Dir.SelectedItem & "/" & _FormMain._LB_File.SelectedItem
    End Function

    <Fact>
    Public Sub _Feed_MovesAcrossFolderEndsAndWrapsEachWay()
        ' _NGFile=skip leaves A with a1.jpg and a2.png. Four feeds from a1.jpg pass a2.png, cross
        ' into B, and wrap from b2.jpg, the last file of the last folder, to the first file of the
        ' first.
        _Fresh("_SelMast=M", "_NGFile=skip")
        Dim Seen As New List(Of String)
        For I As Integer = 1 To 4
            _Feed()
            Seen.Add(_Shown())
        Next
        Assert.Equal({"A/a2.png", "B/b1.png", "B/b2.jpg", "A/a1.jpg"}, Seen)
        Assert.Equal(_Path("A/a1.jpg"), _FormPic._PB.OzImageFile)

        ' Feeding backward wraps the other way: from a1.jpg to b2.jpg, then b1.png.
        _FeedModeNext = False
        _Feed()
        Assert.Equal("B/b2.jpg", _Shown())
        _Feed()
        Assert.Equal("B/b1.png", _Shown())
    End Sub

    <Fact>
    Public Sub _Show_StartsWithTheTimerAndTrayIconAndFeedsOnceTheIntervalIsPast()
        _Fresh("_SelMast=M", "_IntTim=2")
        _FormMain._B_Run.PerformClick()
        Assert.True(_RunSts)
        Assert.True(_FormMain._Tim.Enabled)
        Assert.Same(_NI_IconT, _FormMain._NI.Icon)
        ' _IntTim=2 also sets the bar's maximum. Fifteen ticks leave the bar at 1 with no feed
        ' yet; ten more pass the interval, feed once and set the bar back to 0.
        For I As Integer = 1 To 15
            _Raise(_FormMain, "_Tim_Tick", _FormMain._Tim, EventArgs.Empty)
        Next
        Assert.Equal(1, _FormMain._Prg.Value)
        Assert.Equal("A/a1.jpg", _Shown())
        For I As Integer = 1 To 10
            _Raise(_FormMain, "_Tim_Tick", _FormMain._Tim, EventArgs.Empty)
        Next
        Assert.Equal("A/a2.png", _Shown())
        Assert.Equal(0, _FormMain._Prg.Value)

        ' Space in the picture window stops the show and the tray icon returns to _NI_IconN. The
        ' tray menu's start and stop items drive the timer the same way.
        _PicKey(Keys.Space)
        Assert.False(_RunSts)
        Assert.False(_FormMain._Tim.Enabled)
        Assert.Same(_NI_IconN, _FormMain._NI.Icon)
        _FormMain._MI_Start.PerformClick()
        Assert.True(_FormMain._Tim.Enabled)
        _FormMain._MI_Stop.PerformClick()
        Assert.False(_FormMain._Tim.Enabled)
    End Sub

    <Fact>
    Public Sub _StartRun_ResumesWhereTheLastRunStoppedOnlyWhenAskedAndMinimizes()
        ' _CurDirPos=2 and _CurFilePos=2 point to B and b2.jpg; with _StartCont left on, the run
        ' resumes there.
        _Fresh("_SelMast=M", "_StartRun=True", "_CurDirPos=2", "_CurFilePos=2")
        Assert.True(_RunSts)
        Assert.Equal("B/b2.jpg", _Shown())
        ' The first feed after the start stays on the shown file; only the second moves on, here
        ' wrapping to A/a1.jpg.
        _Feed()
        Assert.Equal("B/b2.jpg", _Shown())
        _Feed()
        Assert.Equal("A/a1.jpg", _Shown())

        ' With _StartCont off, the saved folder is kept but its first file is shown, and the first
        ' feed again stays put.
        _Fresh("_SelMast=M", "_StartRun=True", "_StartCont=False", "_CurDirPos=2", "_CurFilePos=2", "_StartMin=True")
        Assert.Equal("B/b1.png", _Shown())
        _Feed()
        Assert.Equal("B/b1.png", _Shown())
        _Feed()
        Assert.Equal("B/b2.jpg", _Shown())
        ' 起動時最小化
        Assert.Equal(FormWindowState.Minimized, _FormMain.WindowState)
        Assert.True(_FormPic.Visible)
    End Sub

    <Fact>
    Public Sub _MoveByHand_KeysWheelAndFileListCrossFolderEnds()
        _Fresh("_SelMast=M", "_NGFile=skip")
        ' Up goes back from a1.jpg past the start and wraps to B/b2.jpg; Down comes back.
        _PicKey(Keys.Up)
        Assert.Equal("B/b2.jpg", _Shown())
        _PicKey(Keys.Down)
        Assert.Equal("A/a1.jpg", _Shown())
        ' The wheel arrives at the focused form here; where the picture box gets it, it stops there.
        Dim Wheel As Reflection.MethodInfo = GetType(Control).GetMethod("OnMouseWheel", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        ' A wheel delta of -120 moves forward and +120 moves back.
        Wheel.Invoke(_FormPic, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120)})
        Assert.Equal("A/a2.png", _Shown())
        Dim OnPB As New HandledMouseEventArgs(MouseButtons.None, 0, 0, 0, 120)
        Wheel.Invoke(_FormPic._PB, {OnPB})
        Assert.Equal("A/a1.jpg", _Shown())
        Assert.True(OnPB.Handled)
        Wheel.Invoke(_FormPic, {New MouseEventArgs(MouseButtons.None, 0, 0, 0, -120)})
        ' Status shows the 300x500 a2.png as file 2 of 2, with a3_skip.jpg still excluded.
        Assert.Equal("300 x 500 ( 2 / 2 )", _FormMain._Sts1.Text)

        ' Down on the file list's last file: the list can't move, so KeyUp goes on to the next folder.
        _Raise(_FormMain, "_LB_File_KeyUp", _FormMain._LB_File, New KeyEventArgs(Keys.Down))
        ' Two releases of Down from a2.png end on B/b1.png; two releases of Up from there end on
        ' A/a2.png, the last file of the folder before.
        _Raise(_FormMain, "_LB_File_KeyUp", _FormMain._LB_File, New KeyEventArgs(Keys.Down))
        Assert.Equal("B/b1.png", _Shown())
        _Raise(_FormMain, "_LB_File_KeyUp", _FormMain._LB_File, New KeyEventArgs(Keys.Up))
        _Raise(_FormMain, "_LB_File_KeyUp", _FormMain._LB_File, New KeyEventArgs(Keys.Up))
        Assert.Equal("A/a2.png", _Shown())
    End Sub

    <Fact>
    Public Sub _Delete_SendsTheShownFileAwayAndSelectsTheOneThatFollowed()
        _Fresh("_SelMast=M")
        _FormMain._LB_File.SelectedIndex = 1
        _PicKey(Keys.Delete)
        Assert.False(IO.File.Exists(_Path("A/a2.png")))
        ' The file is expected in the freedesktop trash under the local application data folder,
        ' with a .trashinfo entry whose Path= line gives where the file was.
        Dim Trash As String = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.LocalApplicationData), "Trash")
        Assert.Contains(IO.Directory.GetFiles(IO.Path.Combine(Trash, "info"), "a2*.trashinfo"),
                        Function(F) IO.File.ReadAllText(F).Contains("Path=" & _Path("A/a2.png")))
        ' The selection moves to the file that followed, a3_skip.jpg. Deleting that last file then
        ' leaves a1.jpg alone, with nothing logged.
        Assert.Equal({"a1.jpg", "a3_skip.jpg"}, _FormMain._LB_File.Items.Cast(Of String)())
        Assert.Equal(_Path("A/a3_skip.jpg"), _SelFile)

        _PicKey(Keys.Delete)
        Assert.False(IO.File.Exists(_Path("A/a3_skip.jpg")))
        Assert.Equal({"a1.jpg"}, _FormMain._LB_File.Items.Cast(Of String)())
        Assert.Equal("", _Log())
    End Sub

    <Fact>
    Public Sub _DoubleClick_OpensTheFileInTheDesktopsProgramAndStopsTheShow()
        _Fresh("_SelMast=M")
        ' The desktop's opener, first on PATH: a script that notes what it is given.
        Dim Opener As String = _Path("xdg-open")
        ' The script appends its first argument to opened, so the test can read which path was
        ' handed to the opener.
        IO.File.WriteAllText(Opener, "#!/bin/sh" & vbLf & "echo ""$1"" >> """ & _Path("opened") & """" & vbLf)
        Process.Start("chmod", "+x """ & Opener & """").WaitForExit()
        Dim PathWas As String = Environment.GetEnvironmentVariable("PATH")
        ' Putting the program folder first on PATH makes this xdg-open the one that runs; Finally
        ' puts PATH back for the tests that follow.
        Environment.SetEnvironmentVariable("PATH", _Dir & IO.Path.PathSeparator & PathWas)
        Try
            _FormMain._B_Run.PerformClick()
            Dim Dbl As New MouseEventArgs(MouseButtons.Left, 2, 0, 0, 0)
            _Raise(_FormPic, "_PB_MouseDoubleClick", _FormPic._PB, Dbl)
            ' With the double-click option off, the show keeps running.
            Assert.True(_FormMain._Tim.Enabled)

            _FormOpt._ChkB_OpnDblClk.Checked = True
            _Raise(_FormPic, "_PB_MouseDoubleClick", _FormPic._PB, Dbl)
            Assert.False(_FormMain._Tim.Enabled)
            ' The opener runs in its own process, so the test waits up to 50 x 100 ms for the
            ' output file, then 200 ms more for the write to finish.
            For I As Integer = 1 To 50
                If IO.File.Exists(_Path("opened")) Then Exit For
                Threading.Thread.Sleep(100)
            Next
            Threading.Thread.Sleep(200)
            Assert.Equal({_Path("A/a1.jpg")}, IO.File.ReadAllLines(_Path("opened")))
            Assert.Equal("", _Log())
        Finally
            Environment.SetEnvironmentVariable("PATH", PathWas)
        End Try
    End Sub

    <Fact>
    Public Sub _Hiding_StopsTheShowAndThePauseKeyOrTrayIconBringsThePictureBack()
        _Fresh("_SelMast=M")
        _FormMain._RunClick()
        ' Escape hides the picture window and stops the running show, and the hide button's
        ' caption becomes 現.
        _PicKey(Keys.Escape)
        Assert.False(_FormPic.Visible)
        Assert.False(_RunSts)
        Assert.Equal("現", _FormMain._B_HidePic.Text)

        ' &H101 is WM_KEYUP and 19 is VK_PAUSE. The filter is expected to take the message,
        ' returning True, and show the picture again.
        Dim Pause As Message = Message.Create(_FormMain.Handle, &H101, New IntPtr(19), IntPtr.Zero)
        Assert.True(_FormMain._KMH.PreFilterMessage(Pause))
        Assert.True(_FormPic.Visible)
        _FormMain._B_HideMain.PerformClick()
        Assert.False(_FormMain.Visible)

        ' A right-button release on the picture hides it; after the tray menu's reset, Pause still
        ' brings it back.
        _Raise(_FormPic, "_PB_MouseUp", _FormPic._PB, New MouseEventArgs(MouseButtons.Right, 1, 0, 0, 0))
        Assert.False(_FormPic.Visible)
        _FormMain._MI_Reset.PerformClick()
        Assert.True(_FormMain._KMH.PreFilterMessage(Pause))
        Assert.True(_FormPic.Visible)
        _FormMain._MI_Hide.PerformClick()
        Assert.False(_FormPic.Visible)
        ' With the picture hidden from the tray menu, a left press on the tray icon shows it
        ' again.
        _Raise(_FormMain, "_NI_MouseDown", _FormMain._NI, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(_FormPic.Visible)
        ' With the picture shown, one click or one Pause brings the main window back.
        _Raise(_FormMain, "_NI_MouseDown", _FormMain._NI, New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
        Assert.True(_FormMain.Visible)
        Assert.Equal(FormWindowState.Normal, _FormMain.WindowState)
        _FormMain._B_HideMain.PerformClick()
        Assert.True(_FormMain._KMH.PreFilterMessage(Pause))
        Assert.True(_FormMain.Visible)
        Assert.Equal(FormWindowState.Normal, _FormMain.WindowState)
    End Sub

End Class
