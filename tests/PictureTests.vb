' OzPB, _SetImage, the picture window's zones and view keys, and the main window's settings.
Public Class PictureTests
    Inherits TestBase

    ''' <summary>
    ''' Each bitmap is fitted into the same 400x300 box, so every expected scale and rectangle below
    ''' follows from the two sizes alone.
    ''' </summary>
    Private Function _Box(ByVal w As Integer, ByVal h As Integer) As OzPB
        Dim PB As New OzPB With {.Size = New Size(400, 300)}
        PB.OzSrcBitmap = New Bitmap(w, h)
        Return PB
    End Function

    <Fact>
    Public Sub _OzPB_FitsAlignsAndTurnsTheImage()
        Using PB As OzPB = _Box(200, 100)
            PB.OzAlignHightCenter = True
            PB.OzAlignWidthCenter = True
            PB.OzInnerFit = True
            ' Inner fit takes the smaller ratio. 400/200 = 2 and 300/100 = 3 give 2, so the image
            ' is 400x200, and centring the height leaves (300 - 200) / 2 = 50 above it.
            Assert.Equal(2.0F, PB.OzCurrentScale)
            Assert.Equal(New Rectangle(0, 50, 400, 200), PB.OzDisplayRectangle)

            PB.OzInnerFit = False
            ' Outer fit takes the larger ratio, 3, so the image is 600x300. Right alignment puts
            ' its left edge at 400 - 600 = -200.
            PB.OzOuterFit = True
            PB.OzAlignRight = True
            PB.OzAlignBottom = True
            ' Choosing right alignment is expected to clear width centring.
            Assert.False(PB.OzAlignWidthCenter)
            Assert.Equal(3.0F, PB.OzCurrentScale)
            Assert.Equal(New Rectangle(-200, 0, 600, 300), PB.OzDisplayRectangle)

            ' Neither fit: the image's own size, here in the top left corner.
            PB.OzOuterFit = False
            PB.OzAlignTop = True
            PB.OzAlignLeft = True
            Assert.Equal(New Rectangle(0, 0, 200, 100), PB.OzDisplayRectangle)
        End Using
    End Sub

    <Fact>
    Public Sub _OzPB_LoadsAFileWithoutLockingItAndTurnsIt()
        _Fresh()
        Using PB As New OzPB With {.Size = New Size(400, 300), .OzInnerFit = True}
            Dim Changes As Integer = 0
            AddHandler PB.OzImageFileChanged, Sub(s, e) Changes += 1
            ' a2.png is 300x500. After the right turn the source bitmap is 500x300 while
            ' OzImageSize stays 300x500. Inner fit of 500x300 in 400x300 takes min(0.8, 1) = 0.8,
            ' giving 400x240 at the top left, since no centring is set on this box.
            PB.OzImageFile = _Path("A/a2.png")
            PB.OzRotateRight = True
            Assert.Equal(New Size(500, 300), PB.OzSrcBitmap.Size)
            Assert.Equal(New Size(300, 500), PB.OzImageSize)
            Assert.Equal(New Rectangle(0, 0, 400, 240), PB.OzDisplayRectangle)

            ' Setting the same file a second time is expected to raise no change, so the count is
            ' two: a2.png, then a1.jpg.
            PB.OzImageFile = _Path("A/a1.jpg")
            PB.OzImageFile = _Path("A/a1.jpg")
            Assert.Equal(2, Changes)
            ' Deleting the file while the box still shows it must succeed; this is how the test
            ' checks that the file is not held open.
            IO.File.Delete(_Path("A/a1.jpg"))
            Assert.False(IO.File.Exists(_Path("A/a1.jpg")))
        End Using
    End Sub

    <Fact>
    Public Sub _SetImage_SizesAndPlacesThePictureWindowForEachMode()
        ' With _PicLoc=9 the window, 640x480 like the first picture a1.jpg, is expected in the
        ' bottom-right corner of the primary screen's bounds.
        _Fresh("_SelMast=M", "_PicLoc=9")
        Dim D As Rectangle = Screen.PrimaryScreen.Bounds
        Assert.Equal(New Rectangle(D.Right - 640, D.Bottom - 480, 640, 480), _FormPic.Bounds)

        _FormOpt._RB_Size_Box.Checked = True
        ' A box height larger than the screen is expected to be clamped to _SysH.
        _FormOpt._UD_BoxH.Value = 9999
        Assert.Equal(_SysH, _BoxH)
        _FormOpt._UD_BoxH.Value = 200
        ' The box is the default 800 wide by the 200 set here, so the bottom-right place is (Right
        ' - 800, Bottom - 200).
        _FormOpt._RB_Fit_Inner.Checked = True
        Assert.Equal(New Rectangle(D.Right - 800, D.Bottom - 200, 800, 200), _FormPic.Bounds)
        Assert.True(_FormPic._PB.OzInnerFit)

        ' 表示モニタ: the full size covers the display chosen.
        _DispRectList.Add(New Rectangle(D.Right, 0, 300, 200))
        ' With no display chosen, full size covers the primary screen. The combo items are added
        ' by hand so that index 1, the rectangle added above, can be chosen.
        _FormOpt._RB_Size_Full.Checked = True
        Assert.Equal(D, _FormPic.Bounds)
        _FormOpt._CbBx_Disp.Items.AddRange({"画面1", "画面2"})
        _FormOpt._CbBx_Disp.SelectedIndex = 1
        Assert.Equal(New Rectangle(D.Right, 0, 300, 200), _FormPic.Bounds)
    End Sub

    <Fact>
    Public Sub _SetImage_ShowsTheNextIconAndTheNameWhereChosen()
        ' In the 400x300 box the 50-pixel next icon sits at (340, 240), 10 pixels in from the
        ' right and bottom edges. It shows a2.png, the file after a1.jpg.
        _Fresh("_SelMast=M", "_SizeMode=B", "_BoxW=400", "_BoxH=300")
        _FormOpt._ChkB_NextIcon.Checked = True
        _FormOpt._RB_NextIcon_Right.Checked = True
        _FormOpt._UD_NextIconSize.Value = 50
        _FormOpt._ChkB_File.Checked = True
        _FormOpt._RB_File_LD.Checked = True
        With _FormPic
            Assert.True(._PB2.Visible)
            Assert.Equal(New Rectangle(340, 240, 50, 50), ._PB2.Bounds)
            Assert.Equal(_Path("A/a2.png"), ._PB2.OzImageFile)
            Assert.Equal("a1.jpg", ._L_Name_Low.Text)
            Assert.True(._L_Name_Low.Visible)
            Assert.Equal(286, ._L_Name_Low.Top)
            Assert.False(._L_Name_Up.Visible)
            _FormOpt._ChkB_File.Checked = False
            Assert.False(._L_Name_Low.Visible)
        End With
    End Sub

    <Fact>
    Public Sub _Zones_ClicksOnTheEdgeAndTheLowerPart_ToggleTheFitAndMoveOn()
        _Fresh("_SelMast=M", "_SizeMode=B", "_BoxW=400", "_BoxH=300", "_PicLoc=1", "_ImgFit=I")
        ' The zones are kept in screen coordinates: the top and bottom thirds of the 300-high
        ' client area, 100 pixels each. _FitRect(3) is an 8-pixel strip along the right edge, from
        ' 392 to 400.
        Dim R As Rectangle = _FormPic.RectangleToScreen(_FormPic.ClientRectangle)
        Assert.Equal(New Rectangle(R.X, R.Y, 400, 100), _Field(Of Rectangle)(_FormPic, "_UpRect"))
        Assert.Equal(New Rectangle(R.X, R.Y + 200, 400, 100), _Field(Of Rectangle)(_FormPic, "_BtmRect"))
        ' 640x480 inscribed in 400x300 fills the box.
        Assert.Equal(New Rectangle(R.X + 392, R.Y, 8, 300), _Field(Of Rectangle())(_FormPic, "_FitRect")(3))

        ' The event's own coordinates are all zero; the test picks each zone by moving the real
        ' cursor instead.
        Dim Up As New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0)
        ' (396, 150) lies in the right strip and in neither third, so the click turns inner fit
        ' into outer fit, and focus is expected to stay on the picture window.
        Cursor.Position = New Point(R.X + 396, R.Y + 150)
        _FormPic.Focus()
        _Raise(_FormPic, "_PB_MouseUp", _FormPic._PB, Up)
        Assert.Equal("O", _OvrFit)
        Assert.True(_FormPic._PB.OzOuterFit)
        Assert.True(_FormPic.Focused)
        ' y = 250 is in the bottom third, so the click moves on to a2.png; the middle then starts
        ' the show.
        Cursor.Position = New Point(R.X + 200, R.Y + 250)
        _Raise(_FormPic, "_PB_MouseUp", _FormPic._PB, Up)
        Assert.Equal(_Path("A/a2.png"), _SelFile)
        Cursor.Position = New Point(R.X + 200, R.Y + 150)
        _Raise(_FormPic, "_PB_MouseUp", _FormPic._PB, Up)
        Assert.True(_RunSts)
    End Sub

    <Fact>
    Public Sub _ViewKeys_TurnMirrorAndFitTheImageUntilReset()
        _Fresh("_SelMast=M", "_SizeMode=B", "_BoxW=400", "_BoxH=300")
        Dim PB As OzPB = _FormPic._PB
        _FormPic.Focus()
        ' R turns the 640x480 a1.jpg into a 480x640 source bitmap.
        _PicKey(Keys.R)
        Assert.True(PB.OzRotateRight)
        ' Mono's balloon took the keys; the picture window holds them still.
        Assert.True(_FormPic.Focused)
        Assert.Equal(New Size(480, 640), PB.OzSrcBitmap.Size)
        ' H mirrors the image and drops the right turn. N later clears every override and returns
        ' to outer fit.
        _PicKey(Keys.H)
        Assert.False(PB.OzRotateRight)
        Assert.True(PB.OzFlipHorizontal)
        _PicKey(Keys.I)
        Assert.True(PB.OzInnerFit)
        _PicKey(Keys.N)
        Assert.False(PB.OzFlipHorizontal Or PB.OzInnerFit)
        Assert.True(PB.OzOuterFit)

        ' The overrides belong to one image.
        _PicKey(Keys.L)
        _FormMain._LBDn()
        Assert.False(PB.OzRotateLeft)
    End Sub

    <Fact>
    Public Sub _Crossfade_EndsWithTheNewPicture()
        ' With _Effect on, the move is expected to end with no fade running and a2.png in place.
        ' Nothing is excluded, so the folder counts three files.
        _Fresh("_SelMast=M", "_SizeMode=B", "_Effect=True")
        _FormMain._LBDn()
        Assert.False(_InFade)
        Assert.Equal(New Size(300, 500), _FormPic._PB.OzSrcBitmap.Size)
        Assert.Equal("300 x 500 ( 2 / 3 )", _FormMain._Sts1.Text)
    End Sub

    <Fact>
    Public Sub _MainWindow_PlaceTopAndOpacityFollowTheDialog()
        _Fresh()
        Dim W As Rectangle = Screen.PrimaryScreen.WorkingArea
        ' Places are measured against the working area, so bottom-right puts the window's far
        ' corner on the working area's far corner.
        _FormOpt._RB_Main_RB.Checked = True
        Assert.Equal(New Point(W.Right - _FormMain.Width, W.Bottom - _FormMain.Height), _FormMain.Location)
        _FormOpt._RB_Main_LT.Checked = True
        Assert.Equal(W.Location, _FormMain.Location)
        _FormOpt._ChkB_MainTop.Checked = True
        Assert.True(_FormMain.TopMost)
        ' The opacity box is a percentage: 50 gives 0.5.
        _FormOpt._UD_MainOpa.Value = 50
        Assert.Equal(0.5, _FormMain.Opacity, 2)
        _FormOpt._RB_ZOrd_Top.Checked = True
        Assert.True(_FormPic.TopMost)
        ' Where Windows asks where the picture goes, with neither other window shown: topmost.
        _FormMain.Hide()
        ' A WINDOWPOS is built in unmanaged memory and passed as the lParam of
        ' WM_WINDOWPOSCHANGING straight to the protected WndProc by reflection, so the handler can
        ' rewrite the structure in place.
        Dim WP As IntPtr = Runtime.InteropServices.Marshal.AllocHGlobal(Runtime.InteropServices.Marshal.SizeOf(GetType(WINDOWPOS)))
        Runtime.InteropServices.Marshal.StructureToPtr(New WINDOWPOS, WP, False)
        GetType(FormPic).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(
            _FormPic, {Message.Create(_FormPic.Handle, WM_WINDOWPOSCHANGING, IntPtr.Zero, WP)})
        ' A hwndInsertAfter of -1 is the Win32 HWND_TOPMOST value. The memory is freed only after
        ' it is read back.
        Assert.Equal(New IntPtr(-1), CType(Runtime.InteropServices.Marshal.PtrToStructure(WP, GetType(WINDOWPOS)), WINDOWPOS).hwndInsertAfter)
        Runtime.InteropServices.Marshal.FreeHGlobal(WP)
    End Sub

End Class
