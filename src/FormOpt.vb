''' <summary>
''' Options window that copies stored settings into check boxes, radio buttons, numeric controls and
''' list boxes, and writes user changes back to those settings, applying them to the main form and
''' the picture form. _SetVal loads the stored settings into the controls with _InSet raised, so the
''' handlers skip their redraw calls, and then redraws once. Outside _SetVal, each handler stores
''' its setting and calls _SetImage, _SetTopPic, _SetTopMain or _Loc_Main as needed. Masters are
''' lists read from files in _MyPass and shown in _LB_Master. Selecting one loads its directories
''' into _LB_Dir, and adds or removes in either list are saved at once through _WrtMaster and
''' _WrtDirList. Closing hides the window and writes the settings through _Write_Ini.
''' </summary>
Public Class FormOpt

#Region " 変数/構造体/定数/イベント定義 "
    ''' <summary>
    ''' Raised by _SetVal while it copies settings into the controls. Handlers check it to skip
    ''' redraws, or the whole change, so that loading values does not redraw once per control.
    ''' </summary>
    Private _InSet As Boolean
    Private _Hold As Boolean
    ''' <summary>
    ''' Index of the current master row. It is set when a master is selected or added, and set to -1
    ''' after a delete.
    ''' </summary>
    Private _CurMstIdx As Integer
    ''' <summary>
    ''' Index in _LB_Dir that _B_DelL_Click removes. It is set by selecting or adding a row, and set
    ''' to -1 after a removal.
    ''' </summary>
    Private _CurDirIdx As Integer
#End Region

#Region " コンストラクタ "
    Sub New()

        MyBase.New()


        '  この呼び出しは Windows フォーム デザイナで必要です。
        InitializeComponent()

    End Sub

    Private Sub Me_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        Try

            ' Tag holds the last committed master name. Starting it at "" lets _TB_Mst_Changed
            ' call Tag.ToString() before any master has been chosen.
            _TB_Mst.Tag = ""

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub Me_LocationChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.LocationChanged
        Try


            ' Kept in _OptLoc each time the window moves.
            _OptLoc = Me.Location

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub


#End Region

    ''' <summary>
    ''' Rebuilds the master list from files named EldeNor_List_*.txt in _MyPass, sorted by full path
    ''' with case ignored, and reselects the row whose name equals _SelMast.
    ''' </summary>
    Public Sub _MakeForm()
        Try

            Dim _Name As String


            _LB_Master.Items.Clear()
            For Each _FullName As String In IO.Directory.GetFiles(_MyPass, "EldeNor_List_*.txt").OrderBy(Function(F) F, StringComparer.OrdinalIgnoreCase)
                ' Substring(13) drops the 13-character prefix EldeNor_List_, so
                ' EldeNor_List_Photos.txt yields Photos. A file named EldeNor_List_.txt yields ""
                ' and is skipped.
                _Name = System.IO.Path.GetFileNameWithoutExtension(_FullName).Substring(13)
                If _Name <> "" Then
                    _LB_Master.Items.Add(_Name)
                    If _SelMast <> "" AndAlso _Name = _SelMast Then
                        ' Setting SelectedIndex raises SelectedIndexChanged, so
                        ' _LB_Master_IndexChanged loads this master's directory list.
                        _LB_Master.SelectedIndex = _LB_Master.Items.Count - 1
                    End If
                End If
            Next

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub


    ''' <summary>
    ''' Adds the typed name as a master, makes it current, saves the master list and loads its
    ''' directories. An empty text box does nothing.
    ''' </summary>
    Private Sub _B_AddM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _B_AddM.Click
        Try


            If _TB_Mst.Text <> "" Then
                _LB_Master.Items.Add(_TB_Mst.Text)
                _SelMast = _TB_Mst.Text
                _CurMstIdx = _LB_Master.Items.Count - 1
                _WrtMaster()
                _ReadDirList()
            End If

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Saves the master list and reloads the directory list, but only while a master name is
    ''' selected.
    ''' </summary>
    Private Sub _B_UpdM_Click(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            If _SelMast <> "" Then
                _WrtMaster()
                _ReadDirList()
            End If
        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Removes the selected master, clears the current master state and its directory list, and
    ''' saves the master list.
    ''' </summary>
    Private Sub _B_DelM_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _B_DelM.Click
        Try


            ' Checking SelectedItems.Count keeps RemoveAt from running with no selection.
            If _LB_Master.SelectedItems.Count > 0 Then
                ' The selected row: 追加 moves _CurMstIdx to the new master without selecting it.
                _LB_Master.Items.RemoveAt(_LB_Master.SelectedIndex)
                _SelMast = ""
                _CurMstIdx = -1
                ' Clearing the text raises _TB_Mst_Changed. When Tag differs from "", that handler
                ' clears _LB_Dir, enables _B_AddL and leaves _SelMast at "".
                _TB_Mst.Text = ""
                _WrtMaster()
                _LB_Dir.Items.Clear()
            End If

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Appends the directory chosen in the tree, makes it the row a later delete removes, and saves
    ''' the directory list.
    ''' </summary>
    Private Sub _B_AddL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _B_AddL.Click
        Try


            _LB_Dir.Items.Add(_TV.OzSelectedDirectory)
            _CurDirIdx = _LB_Dir.Items.Count - 1
            _WrtDirList()

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub _B_DelL_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _B_DelL.Click
        Try
            ' Removes the row at _CurDirIdx, which _LB_Dir_IndexChanged or _B_AddL_Click set. The
            ' button is disabled afterwards, so another delete needs a new selection.
            _LB_Dir.Items.RemoveAt(_CurDirIdx)
            _CurDirIdx = -1
            _B_DelL.Enabled = False
            _WrtDirList()

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub _B_Close_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles _B_Close.Click
        Try

            ' The form is hidden, not closed, so it can be shown again. The settings file is
            ' written after hiding.
            Me.Hide()
            _Write_Ini()

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _ChkB_Cont_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Cont.CheckedChanged
        Try

            ' The start options are only stored here; nothing is applied until they are read
            ' elsewhere.
            _StartCont = _ChkB_Cont.Checked

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _ChkB_RunStart_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_RunStart.CheckedChanged
        Try

            _StartRun = _ChkB_RunStart.Checked

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _ChkB_MinStart_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_MinStart.CheckedChanged
        Try

            _StartMin = _ChkB_MinStart.Checked

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _ChkB_MainTop_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_MainTop.CheckedChanged
        Try

            _MainTop = _ChkB_MainTop.Checked
            ' TopMost is applied at once, but _SetTopMain runs only for a user change, not during
            ' _SetVal.
            _FormMain.TopMost = _MainTop
            If Not _InSet Then
                _SetTopMain()
            End If

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _ChkB_NextIcon_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_NextIcon.CheckedChanged
        Try

            _NextIcon = _ChkB_NextIcon.Checked
            ' The next icon, its size box and its side radios all follow this one check box.
            _FormPic._PB2.Visible = _NextIcon
            _UD_NextIconSize.Enabled = _NextIcon
            _RB_NextIcon_Left.Enabled = _NextIcon
            _RB_NextIcon_Right.Enabled = _NextIcon

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _ChkB_File_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_File.CheckedChanged
        Try
            _DispFile = _ChkB_File.Checked
            _RB_File_LU.Enabled = _DispFile
            _RB_File_LD.Enabled = _DispFile
            ' Redraws so the change to the name label shows, except during _SetVal.
            If Not _InSet Then _SetImage()
        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _ChkB_Effect_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_Effect.CheckedChanged
        Try

            _Effect = _ChkB_Effect.Checked

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub
    Private Sub _ChkB_OpnDblClk_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _ChkB_OpnDblClk.CheckedChanged
        Try

            _OpnDbl = _ChkB_OpnDblClk.Checked

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub
    ''' <summary>
    ''' Both radios raise CheckedChanged on a switch, one unchecking and one checking. Only the
    ''' checked one gets past the guard, so each change is handled once. During _SetVal the handler
    ''' returns before storing anything.
    ''' </summary>
    Private Sub _RB_Feed_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _RB_Feed_Next.CheckedChanged, _RB_Feed_Prv.CheckedChanged
        Try
            If _InSet OrElse Not DirectCast(sender, RadioButton).Checked Then Return
            If _RB_Feed_Next.Checked Then
                _FeedModeNext = True
            Else
                _FeedModeNext = False
            End If


        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Maps the size radio to _SizeMode (O for original, B for box, F for full) and enables only
    ''' the controls that mode uses. This also runs during _SetVal, so enabling follows the loaded
    ''' mode; only _SetImage is skipped then.
    ''' </summary>
    Private Sub _RB_Size_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _RB_Size_Org.CheckedChanged, _RB_Size_Box.CheckedChanged, _RB_Size_Full.CheckedChanged
        Try
            If Not DirectCast(sender, RadioButton).Checked Then Return

            If _RB_Size_Org.Checked Then
                _SizeMode = "O"
                _GB_Fit.Enabled = False
                _UD_BoxW.Enabled = False
                _UD_BoxH.Enabled = False
                _ChkB_Effect.Enabled = False
                ' Unchecking the Effect box raises _ChkB_Effect_Changed, which sets _Effect to
                ' False, so original size always turns the effect off.
                _ChkB_Effect.Checked = False
            ElseIf _RB_Size_Box.Checked Then
                _SizeMode = "B"
                _GB_Fit.Enabled = True
                _UD_BoxW.Enabled = True
                _UD_BoxH.Enabled = True
                _ChkB_Effect.Enabled = True
            ElseIf _RB_Size_Full.Checked Then
                _SizeMode = "F"
                _GB_Fit.Enabled = True
                _UD_BoxW.Enabled = False
                _UD_BoxH.Enabled = False
                _ChkB_Effect.Enabled = True
            End If
            If Not _InSet Then
                _SetImage()
            End If
        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub _RB_Fit_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _RB_Fit_Outer.CheckedChanged, _RB_Fit_Inner.CheckedChanged
        Try
            If Not DirectCast(sender, RadioButton).Checked Then Return

            If _RB_Fit_Inner.Checked Then
                _ImgFit = "I"
                _FormPic._PB.OzInnerFit = True
                _FormPic._PB.OzOuterFit = False
            ElseIf _RB_Fit_Outer.Checked Then
                _ImgFit = "O"
                _FormPic._PB.OzOuterFit = True
                _FormPic._PB.OzInnerFit = False
            End If
            If Not _InSet Then
                _SetImage()
            End If

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub


    Private Sub _RB_ZOrd_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _RB_ZOrd_Top.CheckedChanged, _RB_ZOrd_Back.CheckedChanged, _RB_ZOrd_Norm.CheckedChanged
        Try
            ' Maps the radio to _ZPos B, N or T, and applies the picture window's stacking order
            ' at once through _SetTopPic.
            If _InSet OrElse Not DirectCast(sender, RadioButton).Checked Then Return

            If _RB_ZOrd_Back.Checked Then
                _ZPos = "B"
            ElseIf _RB_ZOrd_Norm.Checked Then
                _ZPos = "N"
            ElseIf _RB_ZOrd_Top.Checked Then
                _ZPos = "T"
            End If
            _SetTopPic()


        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub


    ''' <summary>
    ''' Maps the nine-position grid to _PicLoc 1 to 9, row by row from top-left to bottom-right, and
    ''' sets one vertical and one horizontal align flag on the picture box.
    ''' </summary>
    Private Sub _RB_PicLoc_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _RB_Pic_LT.CheckedChanged, _RB_Pic_CT.CheckedChanged, _RB_Pic_RT.CheckedChanged, _RB_Pic_LM.CheckedChanged, _RB_Pic_CM.CheckedChanged, _RB_Pic_RM.CheckedChanged, _RB_Pic_LB.CheckedChanged, _RB_Pic_CB.CheckedChanged, _RB_Pic_RB.CheckedChanged
        Try
            If _InSet OrElse Not DirectCast(sender, RadioButton).Checked Then Return

            If _RB_Pic_LT.Checked Then
                _PicLoc = 1
                _FormPic._PB.OzAlignTop = True
                _FormPic._PB.OzAlignLeft = True
            ElseIf _RB_Pic_CT.Checked Then
                _PicLoc = 2
                _FormPic._PB.OzAlignTop = True
                _FormPic._PB.OzAlignWidthCenter = True
            ElseIf _RB_Pic_RT.Checked Then
                _PicLoc = 3
                _FormPic._PB.OzAlignTop = True
                _FormPic._PB.OzAlignRight = True
            ElseIf _RB_Pic_LM.Checked Then
                _PicLoc = 4
                _FormPic._PB.OzAlignHightCenter = True
                _FormPic._PB.OzAlignLeft = True
            ElseIf _RB_Pic_CM.Checked Then
                _PicLoc = 5
                _FormPic._PB.OzAlignHightCenter = True
                _FormPic._PB.OzAlignWidthCenter = True
            ElseIf _RB_Pic_RM.Checked Then
                _PicLoc = 6
                _FormPic._PB.OzAlignHightCenter = True
                _FormPic._PB.OzAlignRight = True
            ElseIf _RB_Pic_LB.Checked Then
                _PicLoc = 7
                _FormPic._PB.OzAlignBottom = True
                _FormPic._PB.OzAlignLeft = True
            ElseIf _RB_Pic_CB.Checked Then
                _PicLoc = 8
                _FormPic._PB.OzAlignBottom = True
                _FormPic._PB.OzAlignWidthCenter = True
            ElseIf _RB_Pic_RB.Checked Then
                _PicLoc = 9
                _FormPic._PB.OzAlignBottom = True
                _FormPic._PB.OzAlignRight = True
            End If


            ' With inner fit, the chosen position is overridden to centre in both directions. For
            ' example, _PicLoc 1 ends with HightCenter and WidthCenter True and the four edge
            ' flags False.
            If _ImgFit = "I" Then
                _FormPic._PB.OzAlignTop = False
                _FormPic._PB.OzAlignHightCenter = True
                _FormPic._PB.OzAlignBottom = False
                _FormPic._PB.OzAlignLeft = False
                _FormPic._PB.OzAlignWidthCenter = True
                _FormPic._PB.OzAlignRight = False
            End If

            _SetImage()
        Catch Ex As Exception
            _LogOut(Ex)
        End Try


    End Sub

    ''' <summary>
    ''' Uses the same 1-to-9 grid as the picture position, applied to the main window through
    ''' _Loc_Main.
    ''' </summary>
    Private Sub _RB_MainLoc_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _RB_Main_LT.CheckedChanged, _RB_Main_CT.CheckedChanged, _RB_Main_RT.CheckedChanged, _RB_Main_LM.CheckedChanged, _RB_Main_CM.CheckedChanged, _RB_Main_RM.CheckedChanged, _RB_Main_LB.CheckedChanged, _RB_Main_CB.CheckedChanged, _RB_Main_RB.CheckedChanged
        Try
            If _InSet OrElse Not DirectCast(sender, RadioButton).Checked Then Return

            If _RB_Main_LT.Checked Then
                _MainLoc = 1
            ElseIf _RB_Main_CT.Checked Then
                _MainLoc = 2
            ElseIf _RB_Main_RT.Checked Then
                _MainLoc = 3
            ElseIf _RB_Main_LM.Checked Then
                _MainLoc = 4
            ElseIf _RB_Main_CM.Checked Then
                _MainLoc = 5
            ElseIf _RB_Main_RM.Checked Then
                _MainLoc = 6
            ElseIf _RB_Main_LB.Checked Then
                _MainLoc = 7
            ElseIf _RB_Main_CB.Checked Then
                _MainLoc = 8
            ElseIf _RB_Main_RB.Checked Then
                _MainLoc = 9
            End If
            _Loc_Main()

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    ''' <summary>
    ''' Stores L or R in _NextIconLoc and redraws.
    ''' </summary>
    Private Sub _RB_NextIcon_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _RB_NextIcon_Left.CheckedChanged, _RB_NextIcon_Right.CheckedChanged
        Try
            If _InSet OrElse Not DirectCast(sender, RadioButton).Checked Then Return
            If _RB_NextIcon_Left.Checked Then
                _NextIconLoc = "L"
            ElseIf _RB_NextIcon_Right.Checked Then
                _NextIconLoc = "R"
            End If
            _SetImage()

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    ''' <summary>
    ''' _FileUp is True for the LU radio, and exactly one of the upper and lower name labels is
    ''' shown. Unlike most radio handlers here, this runs during _SetVal too and skips only
    ''' _SetImage.
    ''' </summary>
    Private Sub _RB_FileName_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _RB_File_LU.CheckedChanged, _RB_File_LD.CheckedChanged
        Try
            If Not DirectCast(sender, RadioButton).Checked Then Return
            _FileUp = _RB_File_LU.Checked
            _FormPic._L_Name_Low.Visible = Not _FileUp
            _FormPic._L_Name_Up.Visible = _FileUp
            If Not _InSet Then
                _SetImage()
            End If
        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    ''' <summary>
    ''' Any directory change in the tree enables adding that directory.
    ''' </summary>
    Private Sub _TV_OzDirectoryChanged(ByVal sender As Object, ByVal e As OzDirTV.OzDirectoryChangedEventArgs) Handles _TV.OzDirectoryChanged
        Try


            _B_AddL.Enabled = True

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub _LB_Master_IndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _LB_Master.SelectedIndexChanged
        Try


            ' Clearing the list or removing the selected master raises this event with index -1.
            If _LB_Master.SelectedIndex = -1 Then Return
            _CurMstIdx = _LB_Master.SelectedIndex
            _SelMast = CStr(_LB_Master.SelectedItem)
            ' Tag is set before Text, so _TB_Mst_Changed sees them equal and does not treat the
            ' new text as an edit that would clear _LB_Dir.
            _TB_Mst.Tag = _SelMast
            _TB_Mst.Text = _SelMast
            _B_AddL.Enabled = False
            _B_DelL.Enabled = False
            _ReadDirList()
        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Shows the selected saved directory in the tree and allows deleting it.
    ''' </summary>
    Private Sub _LB_Dir_IndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _LB_Dir.SelectedIndexChanged
        Try
            If _LB_Dir.SelectedIndex = -1 Then Return

            ' The first character of the path is passed as the drive before the full path is set;
            ' for D:\Photos the drive is D.
            _TV.OzSelectedDrive = CStr(_LB_Dir.SelectedItem).Substring(0, 1)
            _TV.OzSelectedDirectory = CStr(_LB_Dir.SelectedItem)
            _CurDirIdx = _LB_Dir.SelectedIndex
            _B_DelL.Enabled = True


        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub _TB_Pass_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Pass.TextChanged
        Try

            ' _NGFile follows every keystroke in the text box.
            _NGFile = _TB_Pass.Text

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    ''' <summary>
    ''' Text that differs from the committed Tag is taken as a new master name, so its directory
    ''' list starts empty and adding is enabled.
    ''' </summary>
    Private Sub _TB_Mst_Changed(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Mst.TextChanged
        Try

            If _TB_Mst.Tag.ToString() <> _TB_Mst.Text Then
                _B_AddL.Enabled = True
                _LB_Dir.Items.Clear()
                _SelMast = _TB_Mst.Text

            End If
        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub _TB_Mst_Leave(ByVal sender As Object, ByVal e As System.EventArgs) Handles _TB_Mst.Leave
        Try


            ' Leaving the box commits the typed name, so later edits are compared against it.
            _TB_Mst.Tag = _TB_Mst.Text

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub _CbBx_Disp_IndexChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles _CbBx_Disp.SelectedIndexChanged
        Try

            ' The display index also selects which _DispRectList entry limits the box size.
            _RqDisp = _CbBx_Disp.SelectedIndex
            If Not _InSet Then _SetImage()

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

#Region " 数値コントロール関連 "
    Private Sub _UD_Time_Changed(ByVal sender As Object, ByVal e As OzUD.ValueChangedEventArgs) Handles _UD_Time.ValueChanged
        Try
            ' The handler can fire before the main form exists, and the progress bar whose maximum
            ' it sets lives on that form.
            If _FormMain Is Nothing Then Return
            _IntTim = Convert.ToInt32(_UD_Time.Value)
            _FormMain._Prg.Maximum = _IntTim

        Catch Ex As Exception
            _LogOut(Ex)
        End Try
    End Sub

    Private Sub _UD_BoxH_Changed(ByVal sender As Object, ByVal e As OzUD.ValueChangedEventArgs) Handles _UD_BoxH.ValueChanged

        Try
            _BoxH = Convert.ToInt32(_UD_BoxH.Value)

            ' Clamps the box height to the screen: _SysH on a single display, or the requested
            ' display's height when there are several. For example, 2000 on a 1080-pixel display
            ' becomes 1080 and is written back to the control.
            If Not _IsMultDisp Then
                If _BoxH > _SysH Then
                    _BoxH = _SysH
                    _UD_BoxH.Value = _BoxH

                End If
            Else
                If _BoxH > _DispRectList(_RqDisp).Height Then
                    _BoxH = _DispRectList(_RqDisp).Height
                    _UD_BoxH.Value = _BoxH

                End If
            End If

            If Not _InSet Then
                _SetImage()
            End If

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _UD_BoxW_Changed(ByVal sender As Object, ByVal e As OzUD.ValueChangedEventArgs) Handles _UD_BoxW.ValueChanged

        Try
            _BoxW = Convert.ToInt32(_UD_BoxW.Value)
            ' Uses the same clamp as the height, against _SysW or the requested display's width.
            If Not _IsMultDisp Then
                If _BoxW > _SysW Then
                    _BoxW = _SysW
                    _UD_BoxW.Value = _BoxW

                End If
            Else
                If _BoxW > _DispRectList(_RqDisp).Width Then
                    _BoxW = _DispRectList(_RqDisp).Width
                    _UD_BoxW.Value = _BoxW

                End If
            End If
            If Not _InSet Then
                _SetImage()
            End If
        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _UD_MainOpa_Changed(ByVal sender As Object, ByVal e As OzUD.ValueChangedEventArgs) Handles _UD_MainOpa.ValueChanged
        Try
            If _FormMain Is Nothing Then Return
            _MainOpa = Convert.ToInt32(_UD_MainOpa.Value)
            ' The control holds a percentage, while Opacity takes 0 to 1. For example, 75 becomes
            ' 0.75, and 0 makes the main window fully transparent.
            _FormMain.Opacity = _MainOpa / 100

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _UD_ImgOpa_Changed(ByVal sender As Object, ByVal e As OzUD.ValueChangedEventArgs) Handles _UD_PicOpa.ValueChanged
        Try
            ' Picture opacity uses the same percentage-to-fraction scale as the main window.
            _PicOpa = Convert.ToInt32(_UD_PicOpa.Value)
            _FormPic.Opacity = _PicOpa / 100

        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    Private Sub _UD_NextIconSize_Changed(ByVal sender As Object, ByVal e As OzUD.ValueChangedEventArgs) Handles _UD_NextIconSize.ValueChanged
        Try
            _IconSize = Convert.ToInt32(_UD_NextIconSize.Value)
            _FormPic._PB2.Size = New Size(_IconSize, _IconSize)
            ' Keeps the square icon 10 pixels in from the right and bottom of _PicRect. With an
            ' 800 by 600 rectangle and size 48, it sits at 742, 542.
            _FormPic._PB2.Location = New Point((_PicRect.Width - _IconSize - 10), (_PicRect.Height - _IconSize - 10))
            If Not _InSet Then
                _SetImage()
            End If
        Catch Ex As Exception
            _LogOut(Ex)
        End Try

    End Sub

    ''' <summary>
    ''' Copies the stored settings into the option controls, then positions the main window and
    ''' redraws once.
    ''' </summary>
    Public Sub _SetVal()
        Try


            ' While _InSet is True, handlers that check it skip their redraws or return early, so
            ' the many Checked and Value assignments below do not each redraw.
            _InSet = True
            _ChkB_MainTop.Checked = _MainTop

            _ChkB_NextIcon.Checked = _NextIcon
            _ChkB_Cont.Checked = _StartCont
            _ChkB_RunStart.Checked = _StartRun
            _ChkB_MinStart.Checked = _StartMin
            _ChkB_File.Checked = _DispFile
            ' Effect is set before the size radios. If _SizeMode is O, _RB_Size_Changed later
            ' unchecks it and _Effect becomes False.
            _ChkB_Effect.Checked = _Effect
            _ChkB_OpnDblClk.Checked = _OpnDbl

            _UD_Time.Value = _IntTim
            _UD_BoxH.Value = _BoxH
            _UD_BoxW.Value = _BoxW
            _UD_MainOpa.Value = _MainOpa
            _UD_PicOpa.Value = _PicOpa
            _UD_NextIconSize.Value = _IconSize

            _TB_Pass.Text = _NGFile
            _RB_File_LU.Checked = _FileUp
            _RB_File_LD.Checked = Not _FileUp

            If _FeedModeNext Then
                _RB_Feed_Next.Checked = True
            Else
                _RB_Feed_Prv.Checked = True
            End If


            ' A value outside 1 to 9 here, or an unknown letter in the cases below, leaves those
            ' radios as they were.
            Select Case _PicLoc
                Case 1
                    _RB_Pic_LT.Checked = True
                Case 2
                    _RB_Pic_CT.Checked = True
                Case 3
                    _RB_Pic_RT.Checked = True
                Case 4
                    _RB_Pic_LM.Checked = True
                Case 5
                    _RB_Pic_CM.Checked = True
                Case 6
                    _RB_Pic_RM.Checked = True
                Case 7
                    _RB_Pic_LB.Checked = True
                Case 8
                    _RB_Pic_CB.Checked = True
                Case 9
                    _RB_Pic_RB.Checked = True
            End Select
            Select Case _MainLoc
                Case 1
                    _RB_Main_LT.Checked = True
                Case 2
                    _RB_Main_CT.Checked = True
                Case 3
                    _RB_Main_RT.Checked = True
                Case 4
                    _RB_Main_LM.Checked = True
                Case 5
                    _RB_Main_CM.Checked = True
                Case 6
                    _RB_Main_RM.Checked = True
                Case 7
                    _RB_Main_LB.Checked = True
                Case 8
                    _RB_Main_CB.Checked = True
                Case 9
                    _RB_Main_RB.Checked = True
            End Select
            Select Case _ZPos
                Case "B"
                    _RB_ZOrd_Back.Checked = True
                Case "N"
                    _RB_ZOrd_Norm.Checked = True
                Case "T"
                    _RB_ZOrd_Top.Checked = True
            End Select
            Select Case _SizeMode
                Case "O"
                    _RB_Size_Org.Checked = True
                Case "B"
                    _RB_Size_Box.Checked = True
                Case "F"
                    _RB_Size_Full.Checked = True
            End Select
            If _NextIconLoc = "L" Then
                _RB_NextIcon_Left.Checked = True
            Else
                _RB_NextIcon_Right.Checked = True
            End If

            If _ImgFit = "I" Then
                _RB_Fit_Inner.Checked = True
            Else
                _RB_Fit_Outer.Checked = True
            End If

            ' The fit group is set from the size mode here as well, because setting Checked on a
            ' radio that is already checked raises no CheckedChanged.
            If _RB_Size_Org.Checked Then
                _GB_Fit.Enabled = False
            Else
                _GB_Fit.Enabled = True
            End If

            _UD_NextIconSize.Enabled = _NextIcon
            _RB_NextIcon_Left.Enabled = _NextIcon
            _RB_NextIcon_Right.Enabled = _NextIcon
            _RB_File_LU.Enabled = _DispFile
            _RB_File_LD.Enabled = _DispFile

            ' Hides both name labels when file names are off, overriding what _RB_FileName_Changed
            ' set.
            If _DispFile Then
                _FormPic._L_Name_Low.Visible = Not _FileUp
                _FormPic._L_Name_Up.Visible = _FileUp
            Else
                _FormPic._L_Name_Low.Visible = False
                _FormPic._L_Name_Up.Visible = False
            End If
            ' Only a display index within the combo box's items is applied. Setting it raises
            ' _CbBx_Disp_IndexChanged, which stores _RqDisp but skips the redraw.
            If _RqDisp > -1 AndAlso _CbBx_Disp.Items.Count > 0 AndAlso _RqDisp < _CbBx_Disp.Items.Count Then
                _CbBx_Disp.SelectedIndex = _RqDisp
            End If

            ' Lowering the flag before _Loc_Main and _SetImage lets the final layout and redraw
            ' run once with all values in place.
            _InSet = False
            _Loc_Main()

            _SetImage()


        Catch Ex As Exception
            ' Clearing the flag on failure keeps later user changes from being ignored.
            _InSet = False
            _LogOut(Ex)
        End Try

    End Sub


#End Region
End Class
