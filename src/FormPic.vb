' Displays the selected picture in its own window and turns keys, clicks, wheel turns and
' double-clicks on it into commands for _FormMain, which holds the file list, the slideshow timer
' and the tray icon. Load and the resize handlers keep the three _FdBMP buffers sized to _PB. The
' size and location handlers rebuild the click zones through _SetRect in screen coordinates, and
' MouseUp and MouseMove test those zones against Cursor.Position. Fit and rotation choices go into
' the shared _OvrFit, _OvrRot and _OvrReset before _SetImage redraws, while WndProc and
' CreateParams keep the window from taking activation and set its z-order from _ZPos.
Option Explicit On
Imports System.Runtime.InteropServices

Public Class FormPic

    Private _NoWork As Boolean

    Private _UpRect, _MidRect, _BtmRect As Rectangle
    ''' <summary>
    ''' Four edge strips of the drawn image (top, bottom, left, right, in that order), filled by
    ''' _SetRect and tested together for the fit toggle.
    ''' </summary>
    Private _FitRect(3) As Rectangle

#Region "ベース"

    Public Sub New()

        ' この呼び出しは、Windows フォーム デザイナで必要です。
        InitializeComponent()

        ' ( InitializeComponent() 呼び出しの後で、初期化を追加します。)
    End Sub

    ''' <summary>
    ''' Example: on an 800x600 form _PB2 lands at (690,490), 110 px in from the right and bottom
    ''' edges, and _L_Name_Low at y 586, so it sits 14 px above the bottom.
    ''' </summary>
    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            SetStyle(ControlStyles.ResizeRedraw, True)
            SetStyle(ControlStyles.DoubleBuffer, True)
            SetStyle(ControlStyles.UserPaint, True)
            SetStyle(ControlStyles.AllPaintingInWmPaint, True)
            SetStyle(ControlStyles.SupportsTransparentBackColor, True)
            BackColor = Color.Fuchsia

            KeyPreview = True

            _PB.BackColor = Color.Transparent
            _PB2.Location = New Point(Me.Size.Width - 110, Me.Size.Height - 110)
            'ダブルバッファリング用
            _FdBMP1 = New Bitmap(_PB.Width, _PB.Height)
            _FdBMP2 = New Bitmap(_PB.Width, _PB.Height)
            _FdBMP3 = New Bitmap(_PB.Width, _PB.Height)

            _L_Name_Low.Location = New Point(0, Me.Size.Height - 14)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Only the label in use is repositioned, which keeps the lower label pinned 14 px above the
    ''' new bottom edge. _SetRect must run here because its zones are in screen coordinates and go
    ''' stale on resize.
    ''' </summary>
    Private Sub Me_SizeChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.SizeChanged
        Try
            SuspendLayout()
            If _FileUp Then
                _L_Name_Up.Location = New Point(0, 0)
            Else
                _L_Name_Low.Location = New Point(0, Me.Height - 14)
            End If
            _PicRect = Me.Bounds
            _SetRect()
            ResumeLayout()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' Moving the window shifts every screen-coordinate zone, so the zones are rebuilt even though
    ''' nothing changed size.
    ''' </summary>
    Private Sub Me_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        Try
            _PicRect = Me.Bounds
            _SetRect()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub Me_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Try
            ' _SetTopPic runs only when the window is shown in the normal state, not when it is
            ' hidden, minimized or maximized.
            If (Visible AndAlso WindowState = FormWindowState.Normal) Then
                _SetTopPic()
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#Region "キー入力"

    Private Sub Me_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyUp
        Try
            Select Case e.KeyCode
                Case Keys.Up
                    _FormMain._LBUp()

                Case Keys.Down
                    _FormMain._LBDn()

                Case Keys.Escape
                    _FormMain._HidePicClick()

                Case Keys.Space
                    _FormMain._RunClick()

                Case Keys.I
                    _OvrFit = "I"
                    _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "インナーフィットです", ToolTipIcon.None)
                    _SetImage()

                Case Keys.O
                    _OvrFit = "O"
                    _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "アウターフィットです", ToolTipIcon.None)
                    _SetImage()

                Case Keys.R
                    _OvrRot = "R"
                    _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "右回転です", ToolTipIcon.None)
                    _SetImage()

                Case Keys.L
                    _OvrRot = "L"
                    _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "左回転です", ToolTipIcon.None)
                    _SetImage()

                Case Keys.H
                    _OvrRot = "H"
                    _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "左右反転です", ToolTipIcon.None)
                    _SetImage()

                Case Keys.V
                    _OvrRot = "V"
                    _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "上下反転です", ToolTipIcon.None)
                    _SetImage()

                Case Keys.N
                    _OvrReset = True
                    _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "リセットします", ToolTipIcon.None)
                    _SetImage()

                Case Keys.E, Keys.Q
                    '画像終了
                    _FormMain._ExitClick()

                ' The selected index is saved before the file goes to the recycle bin. _Make_Files
                ' then rebuilds the list, and the same index is reselected so that the next file
                ' moves into the slot. Example: with 5 files, deleting index 2 reselects index 2,
                ' which now holds the former fourth file. Deleting index 4 leaves 4 items, so 4 <
                ' 4 fails and the selection is left as the rebuild set it.
                Case Keys.Delete
                    If _WorkFile.Count > 0 AndAlso
                        IO.File.Exists(_WorkFile(_FormMain._LB_File.SelectedIndex)) Then
                        _DelPos = _FormMain._LB_File.SelectedIndex
                        Dim tFN As String = _WorkFile(_FormMain._LB_File.SelectedIndex)
                        My.Computer.FileSystem.DeleteFile(tFN, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.SendToRecycleBin)
                        _FormMain._NI.ShowBalloonTip(4000, "EldeNor", IO.Path.GetFileName(tFN) & "をゴミ箱に送りました", ToolTipIcon.None)
                        _Make_Files(_SelDir)
                        If _DelPos < _FormMain._LB_File.Items.Count Then _FormMain._LB_File.SelectedIndex = _DelPos
                    End If
            End Select
            ' Mono's balloon tip takes the keys from the form while it shows; they are taken back.
            Select Case e.KeyCode
                Case Keys.I, Keys.O, Keys.R, Keys.L, Keys.H, Keys.V, Keys.N, Keys.Delete
                    Focus()
            End Select
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#End Region

#Region "画面"

#Region "画面をフォーカスしたときに最上位にする"

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Try
            ' Every position change of this window passes through here. Rewriting hwndInsertAfter
            ' in the WINDOWPOS that lParam points to decides where the window goes in the z-order
            ' before the change is applied.
            If (m.Msg = WM_WINDOWPOSCHANGING AndAlso Visible) Then
                Dim wp As WINDOWPOS = Marshal.PtrToStructure(m.LParam, GetType(WINDOWPOS))
                ' With "T" and the main or option window visible, the picture is inserted directly
                ' after that window's handle, so it stays just beneath it instead of covering it.
                ' A _ZPos with no matching case leaves the requested position unchanged.
                If _FormMain IsNot Nothing AndAlso _FormMain.Visible AndAlso _ZPos = "T" Then
                    wp.hwndInsertAfter = _hMain
                ElseIf _FormOpt IsNot Nothing AndAlso _FormOpt.Visible AndAlso _ZPos = "T" Then
                    wp.hwndInsertAfter = _hCfg
                Else
                    Select Case _ZPos
                        Case "B" 'HWND_BOTTOM=1
                            wp.hwndInsertAfter = 1
                        Case "N" 'HWND_NOTOPMOST=-2
                            wp.hwndInsertAfter = -2
                        Case "T" 'HWND_TOPMOST=-1
                            wp.hwndInsertAfter = -1    'HWND_TOPMOST
                    End Select
                End If
                ' The edited structure must be copied back to lParam, or the system would still
                ' use the original insert-after handle.
                Marshal.StructureToPtr(wp, m.LParam, True)
            End If
            MyBase.WndProc(m)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Protected Overrides ReadOnly Property CreateParams() As CreateParams
        Get
            Dim cp As CreateParams = MyBase.CreateParams
            If Not Me.DesignMode Then
                'WS_EX_NOACTIVATE の追加
                cp.ExStyle = cp.ExStyle Or &H8000000
            End If
            Return cp
        End Get
    End Property

    ''' <summary>
    ''' Together with the no-activate extended style, this lets the window be shown and clicked
    ''' without taking activation from whatever window is active.
    ''' </summary>
    Protected Overrides ReadOnly Property ShowWithoutActivation() As Boolean
        Get
            Return True
        End Get
    End Property

    ''' <summary>
    ''' The click zones in screen coordinates: narrow strips inside the four edges of the drawn
    ''' image, and the upper and lower thirds of the window.
    ''' </summary>
    Public Sub _SetRect()
        Const E As Integer = 8
        Dim R As Rectangle = _PB.RectangleToScreen(_PB.OzDisplayRectangle)
        _FitRect(0) = New Rectangle(R.Left, R.Top, R.Width, E)
        _FitRect(1) = New Rectangle(R.Left, R.Bottom - E, R.Width, E)
        _FitRect(2) = New Rectangle(R.Left, R.Top, E, R.Height)
        _FitRect(3) = New Rectangle(R.Right - E, R.Top, E, R.Height)
        Dim W As Rectangle = RectangleToScreen(ClientRectangle)
        _UpRect = New Rectangle(W.Left, W.Top, W.Width, W.Height \ 3)
        _BtmRect = New Rectangle(W.Left, W.Bottom - W.Height \ 3, W.Width, W.Height \ 3)
    End Sub

#End Region

#End Region

#Region "PB"

#Region "OzPB2のイベント"

    Private Sub _PB2_OzImageFileChanged(ByVal sender As Object, ByVal e As OzImageFileChangedEventArgs) Handles _PB2.OzImageFileChanged
        Dim Sz As Integer = _FormOpt._UD_NextIconSize.Value
        Try
            If _Inzed = False Then Exit Sub
            Dim W As Integer = _PB2.OzImageSize.Width
            Dim H As Integer = _PB2.OzImageSize.Height
            If W >= Sz Then
                H = H * Sz / W : W = Sz
            End If
            If H >= Sz Then
                W = W * Sz / H : H = Sz
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region "マウス"

    ''' <summary>
    ''' Works only when _OpnDbl is on. It stops the slideshow timer first, so the picture doesn't
    ''' change while the file is being opened. Disposing the Process object afterwards frees only
    ''' that object and does not end the started program.
    ''' </summary>
    Private Sub _PB_MouseDoubleClick(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _PB.MouseDoubleClick
        Try
            If _OpnDbl = False Then Exit Sub
            Dim PS As New Process
            If _FormMain._Tim.Enabled Then _FormMain._Tim.Stop()
            PS.StartInfo.FileName = _SelFile
            PS.StartInfo.Arguments = ""
            PS.Start()
            PS.Dispose()
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The zones are tested in priority order: the edge strips first, so the top strip wins over
    ''' the upper third that contains it, then the upper third, then the lower third. Any other
    ''' left-click point calls _RunClick, and that branch runs even during a fade, while the others
    ''' are ignored while _InFade is set.
    ''' </summary>
    Private Sub _PB_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _PB.MouseUp
        Try
            Dim PT As Point = Cursor.Position
            _PicRect = Me.Bounds
            If e.Button = Windows.Forms.MouseButtons.Left Then
                If _FitRect(0).Contains(PT) OrElse _FitRect(1).Contains(PT) OrElse _FitRect(2).Contains(PT) _
                    OrElse _FitRect(3).Contains(PT) Then 'フィットの境界
                    If _InFade = False Then
                        ' The new fit is the opposite of the fit _PB uses now. The slideshow is
                        ' stopped by resetting the run state, button text, timer, progress bar and
                        ' tray icon, so that the next tick doesn't replace the picture just
                        ' refitted.
                        If _PB.OzInnerFit = True Then
                            _OvrFit = "O"
                            _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "アウターフィットです", ToolTipIcon.None)
                        Else
                            _OvrFit = "I"
                            _FormMain._NI.ShowBalloonTip(4000, "EldeNor", "インナーフィットです", ToolTipIcon.None)
                        End If
                        If _RunSts = True Then
                            _RunSts = False
                            _FormMain._B_Run.Text = "始"
                            _FormMain._Tim.Stop()
                            _FormMain._Prg.Value = 0
                            _FormMain._NI.Icon = _NI_IconN
                        End If
                        _SetImage()
                        Focus()
                    End If
                ElseIf _UpRect.Contains(PT) Then
                    If _InFade = False Then
                        If _RunSts = True Then
                            _RunSts = False
                            _FormMain._B_Run.Text = "始"
                            _FormMain._Tim.Stop()
                            _FormMain._Prg.Value = 0
                            _FormMain._NI.Icon = _NI_IconN
                        End If
                        _FormMain._LBUp()
                    End If
                ElseIf _BtmRect.Contains(PT) Then
                    If _InFade = False Then
                        If _RunSts = True Then
                            _RunSts = False
                            _FormMain._B_Run.Text = "始"
                            _FormMain._Tim.Stop()
                            _FormMain._Prg.Value = 0
                            _FormMain._NI.Icon = _NI_IconN
                        End If
                        _FormMain._LBDn()
                    End If
                Else '左クリック中央(スライドショースタート)
                    _FormMain._RunClick()
                End If
            ElseIf e.Button = Windows.Forms.MouseButtons.Right Then
                If _RunSts = True Then
                    _RunSts = False
                    _FormMain._B_Run.Text = "始"
                    _FormMain._Tim.Stop()
                    _FormMain._Prg.Value = 0
                    _FormMain._NI.Icon = _NI_IconN
                End If
                _FormMain._HidePicClick()
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    ''' <summary>
    ''' The cursor follows the same priority as MouseUp, so it shows which action a left click at
    ''' that point would take: No during a fade, SizeWE on an edge strip, SizeNS in the upper or
    ''' lower third, and Hand in the centre.
    ''' </summary>
    Private Sub _PB_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _PB.MouseMove
        Try
            Dim PT As Point = Cursor.Position
            If _InFade Then
                _PB.Cursor = Cursors.No
            ElseIf _FitRect(0).Contains(PT) OrElse _FitRect(1).Contains(PT) OrElse _FitRect(2).Contains(PT) _
            OrElse _FitRect(3).Contains(PT) Then
                _PB.Cursor = Cursors.SizeWE
            ElseIf _UpRect.Contains(PT) Then
                _PB.Cursor = Cursors.SizeNS
            ElseIf _BtmRect.Contains(PT) Then
                _PB.Cursor = Cursors.SizeNS
            Else
                _PB.Cursor = Cursors.Hand
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _PB_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles _PB.MouseEnter
        Try
            _OnPic = True
            ' _IntoPic makes _SetTopPic run once per entry instead of again on each repeated
            ' enter; MouseLeave clears it for the next entry.
            If _IntoPic = False Then
                _IntoPic = True
                _SetTopPic()
            End If
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _PB_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _PB.MouseLeave
        Try
            _OnPic = False
            _IntoPic = False
            _PB.Cursor = Cursors.Arrow
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region "リサイズ"

    ''' <summary>
    ''' The old buffers are disposed before being replaced so their bitmap memory is released at
    ''' once. A zero width or height makes the Bitmap constructor throw, and the exception is
    ''' logged.
    ''' </summary>
    Private Sub _PB_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles _PB.Resize
        Try
            If _FdBMP1 IsNot Nothing Then _FdBMP1.Dispose()
            If _FdBMP2 IsNot Nothing Then _FdBMP2.Dispose()
            If _FdBMP3 IsNot Nothing Then _FdBMP3.Dispose()
            _FdBMP1 = New Bitmap(_PB.Width, _PB.Height)
            _FdBMP2 = New Bitmap(_PB.Width, _PB.Height)
            _FdBMP3 = New Bitmap(_PB.Width, _PB.Height)
        Catch ex As Exception
            _LogOut(ex)
        End Try
    End Sub

#End Region

#Region "スクロール"
    ''' <summary>
    ''' A positive delta moves up the list; zero or negative moves down. The handler serves both the
    ''' picture box and the form.
    ''' </summary>
    Private Sub _PB_MouseWheel(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _PB.MouseWheel, MyBase.MouseWheel
        Try
            If e.Delta > 0 Then
                _FormMain._LBUp()
            Else
                _FormMain._LBDn()
            End If
            ' Mono hands the wheel to the focused form; where the picture box gets it, it is
            ' handled here, so that it isn't handed on to the form as well.
            If TypeOf e Is HandledMouseEventArgs Then CType(e, HandledMouseEventArgs).Handled = True
        Catch ex As Exception
            _LogOut(ex)
        End Try
  End Sub

#End Region
#End Region

End Class
