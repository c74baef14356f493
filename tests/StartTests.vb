' The start, the settings file and the log.
Public Class StartTests
    Inherits TestBase

    <Fact>
    Public Sub _Start_JoinsTheFormsAndAppliesTheSavedSettings()
        ' The saved lines reach the controls: _IntTim=7 sets the time box and the bar's maximum,
        ' and _MainOpa=80 gives an opacity of 0.8.
        _Fresh("_SelMast=M", "_IntTim=7", "_MainOpa=80")
        Assert.True(_FormMain.Visible)
        Assert.InRange(_FormMain._Sts.Bottom, 0, _FormMain.ClientSize.Height)
        Assert.True(_FormPic.Visible)
        Assert.True(_PicSts)
        Assert.True(_FormMain._NI.Visible)
        Assert.Same(_NI_IconN, _FormMain._NI.Icon)
        Dim Disps As Integer = Screen.AllScreens.Length
        ' The display combo is filled only when there is more than one screen, while _DispRectList
        ' holds one rectangle per screen.
        Assert.Equal(If(Disps > 1, Disps, 0), _FormOpt._CbBx_Disp.Items.Count)
        Assert.Equal(Disps, _DispRectList.Count)
        Assert.True(_Inzed)
        Assert.Equal(7D, _FormOpt._UD_Time.Value)
        Assert.Equal(7, _FormMain._Prg.Maximum)
        Assert.Equal(0.8, _FormMain.Opacity, 2)
        Assert.Equal({"A", "B"}, _FormMain._LB_Dir.Items.Cast(Of String)())
        Assert.Equal("", _Log())
    End Sub

    <Fact>
    Public Sub _Settings_ChangedInTheDialogAndThePlaceInTheShow_AreReadAtTheNextStart()
        ' Closing the dialog is expected to write EldeNor.ini. Q then hides the main window, and
        ' the place in the show, B/b2.jpg, is kept for the next start.
        _Fresh("_SelMast=M")
        _FormOpt.Show()
        _FormOpt._RB_Size_Box.Checked = True
        _FormOpt._UD_BoxW.Value = 320
        _FormOpt._RB_Pic_LT.Checked = True
        _FormOpt._ChkB_File.Checked = True
        _FormOpt._TB_Pass.Text = "skip"
        _FormOpt._B_Close.PerformClick()
        Assert.True(IO.File.Exists(IO.Path.Combine(_Dir, "EldeNor.ini")))
        _FormMain._LB_Dir.SelectedIndex = 1
        _FormMain._LB_File.SelectedIndex = 1
        _PicKey(Keys.Q)
        Assert.False(_FormMain.Visible)

        ' _BoxW is set to zero so that a value of 320 after the restart can only come from the
        ' file.
        _BoxW = 0
        _Restart()
        Assert.Equal(320, _BoxW)
        Assert.Equal("B", _SizeMode)
        Assert.True(_FormOpt._RB_Size_Box.Checked)
        Assert.True(_FormOpt._RB_Pic_LT.Checked)
        Assert.True(_FormOpt._ChkB_File.Checked)
        Assert.Equal("skip", _FormOpt._TB_Pass.Text)
        ' The window is 320 wide by the default 600 high, at the primary screen's top left.
        Assert.Equal(New Size(320, 600), _FormPic.Size)
        Assert.Equal(Screen.PrimaryScreen.Bounds.Location, _FormPic.Location)
        Assert.Equal(1, _FormMain._LB_Dir.SelectedIndex)
        Assert.Equal(1, _FormMain._LB_File.SelectedIndex)
        Assert.Equal(_Path("B/b2.jpg"), _SelFile)
    End Sub

    <Fact>
    Public Sub _Settings_WithoutAFileOrAKey_TakeTheDesignerValues()
        _Fresh()
        ' With no EldeNor.ini, these are the values the start falls back on.
        Assert.Equal({5, 800, 600, 100, 100, 96}, {_IntTim, _BoxW, _BoxH, _MainOpa, _PicOpa, _IconSize})
        Assert.True(_StartCont)
        Assert.Equal({"O", "O", "N", "L"}, {_SizeMode, _ImgFit, _ZPos, _NextIconLoc})
        Assert.Equal(0, _FormMain._LB_Dir.Items.Count)

        _IntTim = 9
        _BoxH = 300
        _SelMast = "M"
        _Write_Ini()
        Dim Ini As String = IO.Path.Combine(_Dir, "EldeNor.ini")
        ' The _BoxH line is removed from the written file, so the restart gives the designer's 600
        ' rather than the 300 set in memory, while _IntTim=9 and the master are read back.
        IO.File.WriteAllLines(Ini, IO.File.ReadAllLines(Ini).Where(Function(L) Not L.StartsWith("_BoxH=")))
        _Restart()
        Assert.Equal(9, _IntTim)
        Assert.Equal(600, _BoxH)
        Assert.Equal(2, _FormMain._LB_Dir.Items.Count)
    End Sub

    <Fact>
    Public Sub _LogOut_WritesAnErrorInAHandlerBesideTheProgram()
        _Fresh()
        ' With no folder selected, the handler hits ArgumentOutOfRangeException. The test expects
        ' it in EldeNor.log; had it escaped the handler, Invoke would have thrown instead.
        _Raise(_FormOpt, "_B_DelL_Click", _FormOpt._B_DelL, EventArgs.Empty)
        Assert.Contains("ArgumentOutOfRangeException", _Log())
    End Sub

End Class
