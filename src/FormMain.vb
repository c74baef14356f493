' Runs the main control window of an image slideshow. It lists directories and their files, drives
' a timer that sets the next image, and shows or hides a separate picture form and itself from
' buttons, a context menu, a clicked icon and a global Pause-key hook. Load sets the hook flags,
' mouse tracking on every control and the display bounds. Shown then reads the settings and may
' start the slideshow. The start/stop and show/hide paths all share the _RunSts and _PicSts flags,
' which keep the button text, the timer and the icon in step. Choosing a file works out _NextFile,
' wrapping across directory ends, before the image is set, and WndProc fixes the Z-order on every
' position change.
Imports System
Imports VB = Microsoft.VisualBasic
Imports System.Drawing
Imports System.ComponentModel
Imports System.Runtime.InteropServices
Imports System.Drawing.Drawing2D

Imports OzUD
Imports OzDirTV

Partial Public Class FormMain
    ''' <summary>
    ''' Cleared by KeyDown and set by SelectedIndexChanged. KeyUp uses it to tell whether the list
    ''' box already moved the selection for the arrow key, and only steps across directories itself
    ''' when it did not.
    ''' </summary>
    Private _IdxChg As Boolean
    Private _InClk As Boolean
    Private _FirstClick As Boolean
    Private _DblClick As Boolean
    Private _IsDesktop As Boolean
    ''' <summary>
    ''' True while the cursor is inside the main bounds, so _SetTopMain runs once per entry rather
    ''' than on every move.
    ''' </summary>
    Private _IntoMain As Boolean
    Private _hWndDT As Int32
    ''' <summary>
    ''' Holds "max", "min" or "nor", taken from WindowState at each WM_WINDOWPOSCHANGING.
    ''' </summary>
    Private _WinSts As String
    ''' <summary>
    ''' Declared WithEvents so the KeyDown and KeyUp handlers below attach to it. It is disposed in
    ''' Me_Closing.
    ''' </summary>
    Friend WithEvents _KMH As New OzKMHook.MyKeyMouseHook

    Public Sub New()
        ' Built minimized: Me_Resize would show a Normal form while it is built, and Mono would
        ' raise Shown, which reads the settings, at once.
        WindowState = FormWindowState.Minimized
        InitializeComponent()
        WindowState = FormWindowState.Normal
    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try
            ' ----------------------------------------------------
            '   MainFormが最初に表示される前に実行し、初期化
            ' ----------------------------------------------------
            _MainRect = Me.Bounds
            _SC1.SplitterDistance = 86
            _NoChk = False

            ' Key checking is turned on and mouse checking off; only the hook's KeyDown and KeyUp
            ' events are handled in this class.
            With _KMH
                .CheckProcess = True
                .CheckKey = True
                .CheckMouse = False
            End With

            ' Every nested control, not just the top level, gets the same MouseMove handler, so
            ' hovering over any child still updates the inside-main tracking in _CtrlMouseMove.
            Dim _ac() As Control = _GetAllControls(Me)
            For Each ctl As Control In _ac
                AddHandler ctl.MouseMove, AddressOf _CtrlMouseMove
            Next
            _LB_File.Focus()

            ' One rectangle per screen, in AllScreens order, so combo item i ("画面" & i+1) matches
            ' _DispRectList(i). Two screens give items 画面1 and 画面2 and two rectangles; one screen
            ' gives only the primary bounds and leaves the combo untouched.
            _DispRectList = New List(Of Rectangle)
            _DispAry = Screen.AllScreens
            If _DispAry.Length > 1 Then

                _IsMultDisp = True
                _FormOpt._CbBx_Disp.Enabled = True
                Dim c As Integer = 0
                For Each _scr As Screen In _DispAry
                    c += 1
                    _FormOpt._CbBx_Disp.Items.Add("画面" & c.ToString)
                    _DispRectList.Add(_scr.Bounds)
                Next

                _RqDisp = 0
                _FormOpt._CbBx_Disp.SelectedIndex = 0

                '============ test
                _FormOpt._CbBx_Disp.Text = "画面1"
                '============ test

            Else
                ' 1枚モニタ
                _DispRectList.Add(Screen.PrimaryScreen.Bounds)
            End If

        Catch ex As System.Exception
            ' Errors are logged through _LogOut and not rethrown, so the form still loads.
            _LogOut(ex)
        End Try
    End Sub

    Private Sub Me_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown
        Try

            ' ----------------------------------------------------
            ' MainFormが表示された後
            ' ----------------------------------------------------
            ' iniを読込み値を設定
            _Read_Ini()

            ' Taken again after the settings are applied, so the hit test in _CtrlMouseMove uses
            ' the current bounds.
            _MainRect = Me.Bounds

            ' 最小化スタート
            If _StartMin Then WindowState = FormWindowState.Minimized

            ' 自動スタート
            If _LB_Dir.Items.Count > 0 AndAlso _StartRun Then
                ' Forced to False so that _RunClick takes its start branch instead of toggling the
                ' slideshow off.
                _RunSts = False
                ' When continuing, the saved position is stepped back by one; otherwise it is
                ' reset to -1. Either way this happens before _RunClick starts the timer.
                If _StartCont Then
                    _CurFilePos -= 1
                Else
                    _CurFilePos = -1

                End If

                _RunClick()
            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub Me_Resize(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Resize
        Try
            ' Minimizing hides the form entirely, which also removes its taskbar button. Returning
            ' to Normal makes it visible again and records its bounds and size.
            If WindowState = FormWindowState.Normal Then
                If Not Me.Visible Then Me.Visible = True
                _MainRect = Me.Bounds
                _MainW = Me.Width
                _MainH = Me.Height
            ElseIf WindowState = FormWindowState.Minimized Then
                Me.Visible = False

            End If
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub Me_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        Try
            ' Keeps _MainRect current for the cursor test in _CtrlMouseMove.
            _MainRect = Me.Bounds

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub Me_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.VisibleChanged
        Try
            If Me.Visible AndAlso WindowState = FormWindowState.Normal Then

            End If
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub Me_Closing(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles Me.Closing
        Try

            ' ----------------------------------------------------
            ' MainFormが終了する時、実行し、後処理
            ' ----------------------------------------------------
            _NI.Visible = False
            ' Settings are not written here. Only _ExitClick and _MI_End_Click write the ini, and
            ' they do so before calling Close.
            _KMH.Dispose()
        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    ''' <summary>
    ''' Adjusts the Z-order of every move/resize before it takes effect (WM_WINDOWPOSCHANGING).
    ''' &amp;H84 is WM_NCHITTEST; the message is still passed to the base class afterwards.
    ''' </summary>
    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        Try


            'WindowsMessage
            If m.Msg = WM_WINDOWPOSCHANGING Then
                ' The WINDOWPOS is read from LParam, its insert-after handle is changed, and it is
                ' written back to the same memory so Windows applies the new Z-order.
                Dim wndp As WINDOWPOS = DirectCast(Marshal.PtrToStructure(m.LParam, GetType(WINDOWPOS)), WINDOWPOS)

                If Me.WindowState = FormWindowState.Maximized Then
                    _WinSts = "max"
                ElseIf Me.WindowState = FormWindowState.Minimized Then
                    _WinSts = "min"
                Else
                    _WinSts = "nor"
                End If

                ' While the options form is visible, the main form is placed just below _hCfg.
                ' Otherwise -1 (HWND_TOPMOST) keeps it on top when _MainTop is set, and -2
                ' (HWND_NOTOPMOST) releases it.
                If Not _FormOpt Is Nothing AndAlso _FormOpt.Visible Then
                    wndp.hwndInsertAfter = _hCfg
                ElseIf _MainTop Then
                    wndp.hwndInsertAfter = -1
                Else
                    wndp.hwndInsertAfter = -2
                End If
                Marshal.StructureToPtr(wndp, m.LParam, True)
            ElseIf m.Msg = &H84 Then
                ' Every hit test also runs the cursor tracking with an empty event, so crossing
                ' the border or title bar counts as well.
                Dim ea As New MouseEventArgs(MouseButtons.None, 0, 0, 0, 0)
                _CtrlMouseMove(Me, ea)
            End If
            MyBase.WndProc(m)

        Catch ex As System.Exception
            _LogOut(ex)

        End Try
    End Sub

    Private Sub _NI_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles _NI.MouseDown
        Try

            ' Applies the same logic as the Pause key in _KMHook_KeyUp. If the picture form is
            ' hidden or minimized, _HidePicClick toggles it; otherwise the main form is restored
            ' if it is hidden or minimized.
            If e.Button = MouseButtons.Left Then
                If Not (_FormPic.Visible AndAlso _FormPic.WindowState <> FormWindowState.Minimized) Then
                    _HidePicClick()
                Else
                    If Not (Me.Visible AndAlso Me.WindowState <> FormWindowState.Minimized) Then
                        WindowState = FormWindowState.Normal
                        Me.Visible = True
                    End If
                End If
            End If
        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _B_Run_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_Run.Click
        Try
            _RunClick()
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _B_Opt_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_Opt.Click
        Try
            ' The options form is placed at _OptLoc and refreshed by _SetVal before it is shown.
            ' _MI_Setting_Click does the same.
            _FormOpt.Location = _OptLoc
            _FormOpt._SetVal()
            _FormOpt.Show()
        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _B_HidePic_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_HidePic.Click
        Try
            _HidePicClick()
        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _B_HideMain_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_HideMain.Click
        Try
            _HideMainClick()
        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _B_Exit_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _B_Exit.Click
        Try
            _ExitClick()
        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _Tim_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _Tim.Tick
        Try
            ' フェードインでない時
            If Not _InFade Then
                ' インターバルを加算
                _ErpTtl = _ErpTtl + 0.1
                ' インターバルタイムを超えた
                If _ErpTtl > _IntTim Then
                    ' Each tick adds 0.1, so _IntTim counts in tens of ticks. With _IntTim = 3,
                    ' _ErpTtl first exceeds 3 after about 31 ticks; the bar is then filled, _Feed
                    ' runs, and both the counter and the bar restart at 0. Ticks during a fade are
                    ' not counted.
                    _Prg.Value = _IntTim
                    _ErpTtl = 0.0
                    ' 画像セット
                    _Feed()

                    _Prg.Value = 0
                Else
                    ' Int truncates, so the bar advances in whole units; at _ErpTtl 2.7 it shows
                    ' 2.
                    _Prg.Value = Int(_ErpTtl)

                End If
            End If
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _LB_Dir_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _LB_Dir.SelectedIndexChanged
        Try
            If _LB_Dir.SelectedIndex < 0 Then Return
            ' _CurDirPos is 1-based while the list index is 0-based. Index 2 gives _CurDirPos 3
            ' and _WorkDir(2), whose files _Make_Files then loads.
            _CurDirPos = _LB_Dir.SelectedIndex + 1
            _SelDir = _WorkDir(_CurDirPos - 1)
            _Make_Files(_SelDir)

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _LB_Dir_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _LB_Dir.Click
        Try
            ' Set only by a mouse click; selection changes made from code do not set it.
            _NoSkip = True
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _LB_File_SelectedIndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _LB_File.SelectedIndexChanged
        Try

            _NextFile = ""
            ' _NextFile was already cleared, so it stays empty when the list is empty, nothing is
            ' selected or a fade is running.
            If _LB_File.Items.Count = 0 OrElse _LB_File.SelectedItems.Count = 0 OrElse _InFade Then Return

            ' Tells _LB_File_KeyUp that the list box moved the selection itself.
            _IdxChg = True

            ' Also 1-based, and it is shown in the status text by _StsTxt.
            _CurFilePos = _LB_File.SelectedIndex + 1
            _SelFile = _WorkFile.Item(_LB_File.SelectedIndex)

            ' At the last file when moving forward, the next image is the first file of the
            ' following directory, wrapping to _WorkDir(0). With 3 directories and the third
            ' selected, _WorkDir(0) is loaded into _WorkFile2.
            If _FeedModeNext AndAlso _LB_File.SelectedIndex = _LB_File.Items.Count - 1 Then
                ' 次のディレクトリに移動するの？
                If _LB_Dir.SelectedIndex = _LB_Dir.Items.Count - 1 Then
                    _Make_Files2(_WorkDir(0))
                Else
                    _Make_Files2(_WorkDir(_LB_Dir.SelectedIndex + 1))
                End If
                ' If the neighbouring directory has no files, _NextFile stays empty.
                If _WorkFile2.Count > 0 Then
                    _NextFile = _WorkFile2.Item(0)
                End If

            ElseIf Not _FeedModeNext AndAlso _LB_File.SelectedIndex = 0 Then
                ' 前のディレクトリに移動するの？
                If _LB_Dir.SelectedIndex = 0 Then
                    ' At the first file when moving backward, the previous directory is used,
                    ' wrapping to the last one, and its last file becomes _NextFile.
                    _Make_Files2(_WorkDir(_LB_Dir.Items.Count - 1))
                Else
                    _Make_Files2(_WorkDir(_LB_Dir.SelectedIndex - 1))
                End If
                If _WorkFile2.Count > 0 Then
                    _NextFile = _WorkFile2.Item(_WorkFile2.Count - 1)
                End If
            Else
                ' ディレクトリの途中のファイル
                If _FeedModeNext Then
                    ' Inside a directory, _NextFile is simply the neighbour in _WorkFile in the
                    ' feed direction.
                    _NextFile = _WorkFile.Item(_LB_File.SelectedIndex + 1)
                Else
                    _NextFile = _WorkFile.Item(_LB_File.SelectedIndex - 1)
                End If

            End If
            ' The status text is refreshed before _SetImage, using the _CurFilePos just set.
            _StsTxt()
            _SetImage()

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _LB_File_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _LB_File.KeyDown
        Try
            ' A selection changed before the key (a click, the show) is not the key's own move.
            _IdxChg = False
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _LB_File_KeyUp(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles _LB_File.KeyUp
        Try


            If _IdxChg Then
                _IdxChg = False
                Return
            End If

            ' Normally reached only when the list box did not move, that is, at the last file.
            ' With 5 files, _CurFilePos 5 becomes 6 > 5, so it returns to 1 and the directory
            ' advances, wrapping to 1. Selecting the directory reloads the file list before the
            ' file index is set.
            If e.KeyCode = Keys.Down AndAlso _CurFilePos <= _LB_File.Items.Count Then
                _CurFilePos += 1
                If _CurFilePos > _LB_File.Items.Count Then
                    _CurFilePos = 1
                    _CurDirPos += 1
                End If

                If _CurDirPos > _WorkDir.Count Then _CurDirPos = 1
                _LB_Dir.SelectedIndex = _CurDirPos - 1
                _LB_File.SelectedIndex = _CurFilePos - 1

            ElseIf e.KeyCode = Keys.Up AndAlso _CurFilePos >= 1 Then
                ' Normally reached at the first file, so _CurFilePos drops below 1 and the
                ' directory steps back, wrapping to the last. The last file of the newly loaded
                ' list is then selected.
                _CurFilePos -= 1
                If _CurFilePos < 1 Then
                    _CurDirPos -= 1
                End If

                If _CurDirPos < 1 Then _CurDirPos = _WorkDir.Count
                _LB_Dir.SelectedIndex = _CurDirPos - 1
                _CurFilePos = _LB_File.Items.Count
                _LB_File.SelectedIndex = _LB_File.Items.Count - 1
            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    Private Sub _MI_Start_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _MI_Start.Click
        Try


            ' Matches the start branch of _RunClick, except that the picture form is opened with
            ' Show.
            If Not _RunSts Then
                _RunSts = True
                _B_Run.Text = "止"
                _NI.Icon = _NI_IconT
                _ErpTtl = 0.0
                _Tim.Start()
                If Not _PicSts Then
                    _PicSts = True
                    _B_HidePic.Text = "隠"
                    _FormPic.Show()
                End If
            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _MI_Stop_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _MI_Stop.Click
        Try
            ' Matches the stop branch of _RunClick; the bar is cleared so the next start begins
            ' empty.
            If _RunSts Then
                _RunSts = False
                _B_Run.Text = "始"
                _Tim.Stop()
                _Prg.Value = 0
                _NI.Icon = _NI_IconN
            End If
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _MI_Hide_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _MI_Hide.Click
        Try

            ' Hiding the picture also stops a running slideshow, as _HidePicClick does.
            If _PicSts Then
                _PicSts = False
                _B_HidePic.Text = "現"
                _FormPic.Hide()
                If _RunSts Then
                    _RunSts = False
                    _B_Run.Text = "始"
                    _Tim.Stop()
                    _Prg.Value = 0
                    _NI.Icon = _NI_IconN

                End If
            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _MI_ReDisp_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _MI_ReDisp.Click
        Try
            If Not _PicSts Then
                _PicSts = True
                _B_HidePic.Text = "隠"
                _FormPic.Show()

            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _MI_Reset_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _MI_Reset.Click
        Try
            ' CheckKey is switched off and then on again, ending in the same state that Me_Load
            ' set.
            _KMH.CheckKey = False
            _KMH.CheckKey = True
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _MI_Setting_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _MI_Setting.Click
        Try
            _FormOpt.Location = _OptLoc
            _FormOpt._SetVal()
            _FormOpt.Show()
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _MI_End_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _MI_End.Click

        ' Unlike the other handlers, this one has no Try, so an error while writing the ini
        ' escapes it.
        _Write_Ini()

        Me.Close()

    End Sub

    Private Sub _CMS_Opening(ByVal sender As System.Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles _CMS.Opening

        ' Only the applicable item of each pair can be clicked, matching the current run and show
        ' state.
        If _RunSts Then
            _MI_Start.Enabled = False
            _MI_Stop.Enabled = True
        Else
            _MI_Start.Enabled = True
            _MI_Stop.Enabled = False
        End If

        If _PicSts Then
            _MI_Hide.Enabled = True
            _MI_ReDisp.Enabled = False
        Else
            _MI_Hide.Enabled = False
            _MI_ReDisp.Enabled = True

        End If
    End Sub

    Private Sub _KMHook_KeyDown(ByVal sender As Object, ByVal e As OzKMHook.MyHookEventArgs) Handles _KMH.KeyDown
        Try

            ' KeyDown of the Pause key is marked handled as well, so the key press is swallowed
            ' and the toggle happens only once, on KeyUp.
            Select Case e.vkCode
                Case Keys.Pause
                    e.Handled = True
                Case Else

            End Select

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Private Sub _KMHook_KeyUp(ByVal sender As Object, ByVal e As OzKMHook.MyHookEventArgs) Handles _KMH.KeyUp
        Try
            Select Case e.vkCode
                Case Keys.Pause
                    e.Handled = True
                    ' Same toggle as a left click in _NI_MouseDown; marking the event handled
                    ' keeps Pause from reaching other programs.
                    If Not (_FormPic.Visible AndAlso _FormPic.WindowState <> FormWindowState.Minimized) Then
                        _HidePicClick()
                    Else
                        If Not (Me.Visible AndAlso Me.WindowState <> FormWindowState.Minimized) Then
                            WindowState = FormWindowState.Normal
                            Me.Visible = True
                        End If
                    End If
                Case Else
            End Select
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Public Sub _LBUp()
        Try
            ' Moves up one file. At the first file it moves to the previous directory, wrapping to
            ' the last, and selects its last file. Changing _LB_Dir reloads the file list through
            ' its handler before the file index is set.
            _KeyUp = True
            If _LB_File.Items.Count > 0 AndAlso _LB_File.SelectedItems.Count > 0 Then

                If _LB_File.SelectedIndex > 0 Then
                    _LB_File.SelectedIndex -= 1
                Else
                    If _LB_Dir.SelectedIndex > 0 Then
                        _LB_Dir.SelectedIndex -= 1
                    Else
                        _LB_Dir.SelectedIndex = _LB_Dir.Items.Count - 1
                    End If
                    _LB_File.SelectedIndex = _LB_File.Items.Count - 1
                End If
            End If
        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    Public Sub _LBDn()
        Try
            ' Mirror of _LBUp. At the last file it moves to the next directory, wrapping to index
            ' 0, and selects file 0. Nothing happens while the list is empty or has no selection.
            _KeyDn = True
            If _LB_File.Items.Count > 0 AndAlso _LB_File.SelectedItems.Count > 0 Then
                If _LB_File.SelectedIndex < _LB_File.Items.Count - 1 Then
                    _LB_File.SelectedIndex += 1
                Else
                    If _LB_Dir.SelectedIndex < _LB_Dir.Items.Count - 1 Then
                        _LB_Dir.SelectedIndex += 1
                    Else
                        _LB_Dir.SelectedIndex = 0
                    End If
                    _LB_File.SelectedIndex = 0
                End If
            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Public Sub _RunClick()
        Try

            ' スライド中？
            If _RunSts Then
                _RunSts = False
                _B_Run.Text = "始"
                _Tim.Stop()
                _Prg.Value = 0
                _NI.Icon = _NI_IconN
            Else
                _RunSts = True
                _B_Run.Text = "止"
                _NI.Icon = _NI_IconT
                _ErpTtl = 0.0
                _Tim.Start()
                If Not _PicSts Then
                    _PicSts = True
                    _B_HidePic.Text = "隠"
                    _FormPic.Visible = True
                End If

            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Public Sub _HidePicClick()
        Try
            ' Hiding the picture form also stops the slideshow. Showing it again does not restart
            ' it.
            If _PicSts Then
                _PicSts = False
                _B_HidePic.Text = "現"
                _FormPic.Hide()
                If _RunSts Then
                    _RunSts = False
                    _B_Run.Text = "始"
                    _Tim.Stop()
                    _Prg.Value = 0
                    _NI.Icon = _NI_IconN

                End If
            Else
                _PicSts = True
                _B_HidePic.Text = "隠"
                _FormPic.Visible = True
            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try

    End Sub

    Public Sub _HideMainClick()
        Try
            ' Produces the same state that Me_Resize sets when the form is minimized: minimized
            ' and not visible.
            WindowState = FormWindowState.Minimized
            Me.Visible = False
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Public Sub _ExitClick()
        Try

            _Write_Ini()
            Me.Close()
        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Public Sub _CtrlMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
        Try
            Dim _ctPos As Point = Cursor.Position
            ' _MainRect is kept up to date by Resize and LocationChanged. A hidden form never
            ' counts as under the cursor, and leaving the bounds re-arms _SetTopMain for the next
            ' entry.
            If Me.Visible AndAlso _MainRect.Contains(_ctPos) Then
                _OnMain = True
                If Not _IntoMain Then
                    _IntoMain = True
                    _SetTopMain()
                End If
            Else
                _OnMain = False
                _IntoMain = False
            End If

        Catch ex As System.Exception
            _LogOut(ex)
        End Try
    End Sub

    Public Sub _StsTxt()
        Try
            ' Produces text such as "800 x 600 ( 3 / 12 )" from the image size and the 1-based
            ' position. Errors here are ignored without logging.
            _Sts1.Text = _ImgW.ToString & " x " & _ImgH.ToString & " ( " & _
                            _CurFilePos.ToString & " / " & _LB_File.Items.Count.ToString & " )"
        Catch ex As System.Exception
        End Try

    End Sub

    Public Function _GetAllControls(ByVal top As Control) As Control()
        ' Collects controls depth-first, each parent before its children. For a form holding a
        ' Panel that contains a Button, the result is [Panel, Button]; the top control itself is
        ' not included.
        Dim al As New ArrayList()

        For Each c As Control In top.Controls
            al.Add(c)

            'コントロールの子コントロールを調べる
            al.AddRange(_GetAllControls(c))
        Next

        Return DirectCast(al.ToArray(GetType(Control)), Control())

    End Function

End Class
