' The picture box of the picture window: shows an image file, or a bitmap, fitted into the box,
' aligned, turned and mirrored as its Oz properties say.
Public Class OzImageFileChangedEventArgs
    Inherits EventArgs
End Class

''' <summary>
''' Holds two bitmaps: _Org as loaded and _Bmp, a turned and mirrored copy that _Turn rebuilds when
''' the file or a turn flag changes. Each setter that changes picture, fit or alignment ends in
''' _Layout, which sets OzCurrentScale and OzDisplayRectangle from _Bmp and the client size, and
''' OnPaint draws _Bmp into that rectangle.
''' </summary>
Public Class OzPB
    Inherits PictureBox

    Public Event OzImageFileChanged(ByVal sender As Object, ByVal e As OzImageFileChangedEventArgs)

    ''' <summary>
    ''' "" stands for no file, so the getter never returns Nothing.
    ''' </summary>
    Private _File As String = ""
    ' _Org is the image as loaded, _Bmp the one drawn (turned and mirrored).
    Private _Org, _Bmp As Bitmap
    ''' <summary>
    ''' When both fit flags are set, _Layout uses inner fit.
    ''' </summary>
    Private _Inner, _Outer, _RotL, _RotR, _FlipH, _FlipV As Boolean
    ' Rows of the alignment: top, centre, bottom and left, centre, right.
    Private _VA(2), _HA(2) As Boolean

    ''' <summary>
    ''' Opacity that OnPaint applies through the colour matrix, 1 being opaque; setting it does not
    ''' repaint by itself.
    ''' </summary>
    Public Property OzAlpha As Single = 1
    Public Property OzCurrentScale As Single = 1
    ''' <summary>
    ''' Where OnPaint draws _Bmp; _Layout leaves the last value in place while there is no bitmap or
    ''' the client area has no size.
    ''' </summary>
    Public Property OzDisplayRectangle As Rectangle

    ' Set by the designer and read by nobody.
    Public Property OzAllowClear As Boolean
    Public Property OzAllowCopyClipBoard As Boolean
    Public Property OzAllowKeyMove As Boolean
    Public Property OzAllowMenu As Boolean
    Public Property OzAllowOuterDrag As Boolean
    Public Property OzAllowPaste As Boolean
    Public Property OzAllowReset As Boolean
    Public Property OzAllowSelect As Boolean
    Public Property OzAllowWheel As Boolean
    Public Property OzAllowZip As Boolean
    Public Property OzAspectRatio As Single
    Public Property OzCommentColor As Color
    Public Property OzCommentFont As Font
    Public Property OzCommentText As String
    Public Property OzDotLine As Boolean
    Public Property OzDragOuter As Boolean
    Public Property OzEnableComment As Boolean
    Public Property OzEnableTooltip As Boolean
    Public Property OzGripHandleColor As Color
    Public Property OzMaximumHeight As Integer
    Public Property OzMaximumWidth As Integer
    Public Property OzMinimumHeight As Integer
    Public Property OzMinimumWidth As Integer
    Public Property OzNormalDrop As Boolean
    Public Property OzSelectedRectangle As Rectangle
    Public Property OzSelectedRectangleColor As Color
    Public Property OzSelectedRectangleWidth As Integer

    ''' <summary>
    ''' Loads the image through a copy in memory, so the file stays free to delete. "" clears it.
    ''' The path already loaded isn't read again; a path other than the last raises OzImageFileChanged.
    ''' </summary>
    Public Property OzImageFile As String
        Get
            Return _File
        End Get
        Set(ByVal value As String)
            ' Nothing counts as "", the same as no file.
            Dim Changed As Boolean = If(value, "") <> _File
            ' The path already shown returns early and keeps _Bmp with its turns; with nothing
            ' loaded, the same path is read again without raising the event.
            If Not Changed AndAlso _Org IsNot Nothing Then Return
            ' _File changes before the read, so an exception from reading leaves it at the new
            ' path with _Org cleared, _Bmp still the previous picture and no event raised.
            _File = If(value, "")
            _Org = Nothing
            If _File <> "" Then
                ' GDI+ needs the stream behind Image.FromStream open for the image's life, so the
                ' image is copied into a new Bitmap before the stream is disposed; the file is
                ' closed once ReadAllBytes returns.
                Using MS As New IO.MemoryStream(IO.File.ReadAllBytes(_File)), Img As Image = Image.FromStream(MS)
                    _Org = New Bitmap(Img)
                End Using
            End If
            ' The turn flags in force apply to the new image too; a change of file does not clear
            ' them.
            _Turn()
            ' Raised after _Bmp and the layout are in place, so a handler reads the new image.
            If Changed Then RaiseEvent OzImageFileChanged(Me, New OzImageFileChangedEventArgs)
        End Set
    End Property

    Public ReadOnly Property OzImageSize As Size
        Get
            ' The loaded size before any turn: an 800x600 image turned right still gives 800x600.
            If _Org Is Nothing Then Return Size.Empty
            Return _Org.Size
        End Get
    End Property

    ' The bitmap drawn; a bitmap set here is shown as it is.
    Public Property OzSrcBitmap As Bitmap
        Get
            Return _Bmp
        End Get
        Set(ByVal value As Bitmap)
            ' Replaces only the drawn bitmap; _Org stays, and the next file or turn flag change
            ' rebuilds _Bmp from it and drops the bitmap set here.
            _Bmp = value
            _Layout()
        End Set
    End Property

    Public Property OzInnerFit As Boolean
        Get
            Return _Inner
        End Get
        Set(ByVal value As Boolean)
            _Inner = value
            _Layout()
        End Set
    End Property

    Public Property OzOuterFit As Boolean
        Get
            Return _Outer
        End Get
        Set(ByVal value As Boolean)
            _Outer = value
            _Layout()
        End Set
    End Property

    Public Property OzAlignTop As Boolean
        Get
            Return _VA(0)
        End Get
        Set(ByVal value As Boolean)
            _Align(_VA, 0, value)
        End Set
    End Property

    Public Property OzAlignHightCenter As Boolean
        Get
            Return _VA(1)
        End Get
        Set(ByVal value As Boolean)
            _Align(_VA, 1, value)
        End Set
    End Property

    Public Property OzAlignBottom As Boolean
        Get
            Return _VA(2)
        End Get
        Set(ByVal value As Boolean)
            _Align(_VA, 2, value)
        End Set
    End Property

    Public Property OzAlignLeft As Boolean
        Get
            Return _HA(0)
        End Get
        Set(ByVal value As Boolean)
            _Align(_HA, 0, value)
        End Set
    End Property

    Public Property OzAlignWidthCenter As Boolean
        Get
            Return _HA(1)
        End Get
        Set(ByVal value As Boolean)
            _Align(_HA, 1, value)
        End Set
    End Property

    Public Property OzAlignRight As Boolean
        Get
            Return _HA(2)
        End Get
        Set(ByVal value As Boolean)
            _Align(_HA, 2, value)
        End Set
    End Property

    Public Property OzRotateLeft As Boolean
        Get
            Return _RotL
        End Get
        Set(ByVal value As Boolean)
            If _RotL = value Then Return
            _RotL = value
            _Turn()
        End Set
    End Property

    Public Property OzRotateRight As Boolean
        Get
            Return _RotR
        End Get
        Set(ByVal value As Boolean)
            If _RotR = value Then Return
            _RotR = value
            _Turn()
        End Set
    End Property

    Public Property OzFlipHorizontal As Boolean
        Get
            Return _FlipH
        End Get
        Set(ByVal value As Boolean)
            If _FlipH = value Then Return
            _FlipH = value
            _Turn()
        End Set
    End Property

    Public Property OzFlipVertical As Boolean
        Get
            Return _FlipV
        End Get
        Set(ByVal value As Boolean)
            If _FlipV = value Then Return
            _FlipV = value
            _Turn()
        End Set
    End Property

    ' Setting one of a row True clears the other two.
    Private Sub _Align(ByVal row() As Boolean, ByVal i As Integer, ByVal value As Boolean)
        ' Setting False clears only that flag, so a row can be left with none, which _Layout
        ' treats as top or left.
        If value Then Array.Clear(row, 0, 3)
        row(i) = value
        _Layout()
    End Sub

    ''' <summary>
    ''' Works on a clone so _Org stays as loaded; steps run right, left, horizontal, vertical, so
    ''' right and left together turn a full circle back to the loaded orientation.
    ''' </summary>
    Private Sub _Turn()
        If _Org Is Nothing Then
            _Bmp = Nothing
        Else
            _Bmp = CType(_Org.Clone(), Bitmap)
            If _RotR Then _Bmp.RotateFlip(RotateFlipType.Rotate90FlipNone)
            If _RotL Then _Bmp.RotateFlip(RotateFlipType.Rotate270FlipNone)
            If _FlipH Then _Bmp.RotateFlip(RotateFlipType.RotateNoneFlipX)
            If _FlipV Then _Bmp.RotateFlip(RotateFlipType.RotateNoneFlipY)
        End If
        _Layout()
    End Sub

    ''' <summary>
    ''' Works out the scale and the place of the drawn image: inner fit shows the whole image in
    ''' the box, outer fit covers the box, neither keeps the image's own size.
    ''' </summary>
    Private Sub _Layout()
        Dim CS As Size = ClientSize
        ' With no bitmap or an empty client area the scale and rectangle keep their last values,
        ' but the box is still invalidated.
        If _Bmp IsNot Nothing AndAlso CS.Width > 0 AndAlso CS.Height > 0 Then
            Dim S As Single = 1
            If _Inner Then
                ' For a box of 800x600 and a bitmap of 1600x900, inner fit takes Min(0.5, 0.667) =
                ' 0.5 and draws 800x450; outer fit takes 0.667 and draws 1067x600; with neither
                ' flag the scale stays 1.
                S = Math.Min(CS.Width / _Bmp.Width, CS.Height / _Bmp.Height)
            ElseIf _Outer Then
                S = Math.Max(CS.Width / _Bmp.Width, CS.Height / _Bmp.Height)
            End If
            Dim W As Integer = CInt(_Bmp.Width * S)
            Dim H As Integer = CInt(_Bmp.Height * S)
            ' Right beats centre beats left, and no flag gives 0. Outer fit can exceed the box:
            ' centring 1067 in 800 gives (800 - 1067) \ 2 = -133, so both edges are cut.
            Dim X As Integer = If(_HA(2), CS.Width - W, If(_HA(1), (CS.Width - W) \ 2, 0))
            Dim Y As Integer = If(_VA(2), CS.Height - H, If(_VA(1), (CS.Height - H) \ 2, 0))
            OzCurrentScale = S
            OzDisplayRectangle = New Rectangle(X, Y, W, H)
        End If
        Invalidate()
    End Sub

    Protected Overrides Sub OnResize(ByVal e As EventArgs)
        MyBase.OnResize(e)
        _Layout()
    End Sub

    Protected Overrides Sub OnPaint(ByVal pe As PaintEventArgs)
        ' The base class paints the background and any Image property first; _Bmp is drawn over
        ' them.
        MyBase.OnPaint(pe)
        If _Bmp Is Nothing Then Return
        Dim R As Rectangle = OzDisplayRectangle
        Using IA As New Imaging.ImageAttributes
            IA.SetColorMatrix(New Imaging.ColorMatrix With {.Matrix33 = OzAlpha})
            ' Draws all of _Bmp scaled into R, with OzAlpha multiplying each pixel's alpha.
            pe.Graphics.DrawImage(_Bmp, R, 0, 0, _Bmp.Width, _Bmp.Height, GraphicsUnit.Pixel, IA)
        End Using
    End Sub

End Class
