''' <summary>
''' The program's start, the state and settings that the three forms share, and the procedures
''' they call on each other.
''' </summary>
Public Module ModMain

#Region " フォーム/ウィンドウ "
    Public _FormMain As FormMain
    Public _FormPic As FormPic
    Public _FormOpt As FormOpt
    Public _hMain, _hCfg As IntPtr

    Public Const WM_WINDOWPOSCHANGING As Integer = &H46

    <Runtime.InteropServices.StructLayout(Runtime.InteropServices.LayoutKind.Sequential)>
    Public Structure WINDOWPOS
        Public hwnd As IntPtr
        Public hwndInsertAfter As IntPtr
        Public x, y, cx, cy As Integer
        Public flags As Integer
    End Structure
#End Region

#Region " 状態 "
    Public _MyPass As String
    Public _SysW, _SysH As Integer
    Public _MainRect, _PicRect As Rectangle
    Public _MainW, _MainH As Integer
    Public _OptLoc As Point
    Public _DispRectList As New List(Of Rectangle)
    Public _DispAry() As Screen
    Public _IsMultDisp As Boolean
    Public _RqDisp As Integer
    Public _RunSts, _PicSts, _InFade, _Inzed As Boolean
    Public _ErpTtl As Double
    Public _IntTim As Integer
    ' 1-based positions in _LB_Dir and _LB_File.
    Public _CurDirPos, _CurFilePos, _DelPos As Integer
    Public _SelDir, _SelFile, _SelMast, _NextFile As String
    Public _WorkDir As New List(Of String)
    Public _WorkFile As New List(Of String)
    Public _WorkFile2 As New List(Of String)
    Public _NI_IconN, _NI_IconT As Icon
    Public _FdBMP1, _FdBMP2, _FdBMP3 As Bitmap
    Public _OvrFit As String = ""
    Public _OvrRot As String = ""
    Public _OvrReset As Boolean
    Public _ImgW, _ImgH As Integer
    Public _OnMain, _OnPic, _IntoPic, _NoChk, _NoSkip, _KeyUp, _KeyDn As Boolean
#End Region

#Region " 設定 "
    Public _MainTop, _NextIcon, _StartCont, _StartRun, _StartMin, _DispFile, _Effect, _OpnDbl As Boolean
    Public _BoxH, _BoxW, _MainOpa, _PicOpa, _IconSize As Integer
    Public _NGFile As String
    Public _FileUp, _FeedModeNext As Boolean
    Public _PicLoc, _MainLoc As Integer
    Public _ZPos, _SizeMode, _NextIconLoc, _ImgFit As String

    ' Each key of EldeNor.ini with the value it takes where the file or the key is missing.
    Private ReadOnly _IniDef() As String = {
        "_MainTop=False", "_NextIcon=False", "_StartCont=True", "_StartRun=False", "_StartMin=False",
        "_DispFile=False", "_Effect=False", "_OpnDbl=False", "_IntTim=5", "_BoxH=600", "_BoxW=800",
        "_MainOpa=100", "_PicOpa=100", "_IconSize=96", "_NGFile=", "_FileUp=True", "_FeedModeNext=True",
        "_PicLoc=5", "_MainLoc=3", "_ZPos=N", "_SizeMode=O", "_NextIconLoc=L", "_ImgFit=O", "_RqDisp=0",
        "_SelMast=", "_CurDirPos=0", "_CurFilePos=0", "_OptLoc=0, 0", "_MainW=0", "_MainH=0"}

    Private ReadOnly _ImgExt() As String = {".bmp", ".gif", ".jpg", ".jpeg", ".png", ".tif", ".tiff"}
#End Region

#Region " 起動 "
    Public Sub Main()
        _MyPass = Application.StartupPath
        _Start()
        Application.Run(_FormMain)
    End Sub

    ''' <summary>
    ''' Creates and joins the three forms. FormPic comes first and FormOpt before FormMain: FormOpt's
    ''' value handlers touch _FormPic while it is built, and FormMain.Me_Load fills its display list.
    ''' The picture window is shown, as the 隠 caption says.
    ''' </summary>
    Public Sub _Start()
        _SysW = Screen.PrimaryScreen.Bounds.Width
        _SysH = Screen.PrimaryScreen.Bounds.Height
        _NI_IconN = _PlainIcon(Color.SteelBlue)
        _NI_IconT = _PlainIcon(Color.OrangeRed)
        _FormPic = New FormPic
        _FormOpt = New FormOpt
        _PicSts = True
        _FormPic.Show()
        ' FormMain reads the settings once it is shown (Me_Shown).
        _FormMain = New FormMain
        _hMain = _FormMain.Handle
        _hCfg = _FormOpt.Handle
        _FormMain._NI.Icon = _NI_IconN
        _FormMain._NI.Visible = True
    End Sub

    ' A blank tray icon of one colour.
    Private Function _PlainIcon(ByVal c As Color) As Icon
        Using B As New Bitmap(16, 16)
            Using G As Graphics = Graphics.FromImage(B)
                G.Clear(c)
            End Using
            Return Icon.FromHandle(B.GetHicon())
        End Using
    End Function

    Public Sub _LogOut(ByVal ex As Exception)
        Try
            IO.File.AppendAllText(IO.Path.Combine(_MyPass, "EldeNor.log"),
                                  Now.ToString("yyyy/MM/dd HH:mm:ss") & " " & ex.ToString() & Environment.NewLine)
        Catch
        End Try
    End Sub
#End Region

#Region " 設定ファイル "
    ''' <summary>
    ''' Reads EldeNor.ini (key=value lines) into the settings, applies them as the dialog does, lists
    ''' the masters and selects the saved folder, and the saved file when the show continues.
    ''' </summary>
    Public Sub _Read_Ini()
        Dim Ini As New Dictionary(Of String, String)
        Dim F As String = IO.Path.Combine(_MyPass, "EldeNor.ini")
        If IO.File.Exists(F) Then
            For Each L As String In IO.File.ReadAllLines(F)
                Dim P As Integer = L.IndexOf("="c)
                If P > 0 Then Ini(L.Substring(0, P)) = L.Substring(P + 1)
            Next
        End If
        For Each D As String In _IniDef
            Dim FI As Reflection.FieldInfo = _IniField(D)
            Dim V As String = If(Ini.ContainsKey(FI.Name), Ini(FI.Name), D.Substring(FI.Name.Length + 1))
            FI.SetValue(Nothing, ComponentModel.TypeDescriptor.GetConverter(FI.FieldType).ConvertFromInvariantString(V))
        Next

        ' The saved size, grown only, as the main window's AutoSize does.
        _FormMain.Size = New Size(Math.Max(_MainW, _FormMain.Width), Math.Max(_MainH, _FormMain.Height))
        ' Mono's AutoSize can leave the status bar below the client area.
        If _FormMain._Sts.Bottom > _FormMain.ClientSize.Height Then _FormMain.ClientSize = New Size(_FormMain.ClientSize.Width, _FormMain._Sts.Bottom)
        _FormMain._Prg.Maximum = _IntTim
        Dim FilePos As Integer = _CurFilePos
        _FormOpt._SetVal()
        ' The designer's TopMost gives way to メイン最前.
        _SetTopMain()
        _FormOpt._MakeForm()
        With _FormMain
            If ._LB_Dir.Items.Count > 0 Then
                ._LB_Dir.SelectedIndex = If(_CurDirPos >= 1 AndAlso _CurDirPos <= ._LB_Dir.Items.Count, _CurDirPos - 1, 0)
                If Not _StartCont OrElse FilePos < 1 OrElse FilePos > ._LB_File.Items.Count Then FilePos = 1
                If ._LB_File.Items.Count > 0 Then ._LB_File.SelectedIndex = FilePos - 1
            End If
        End With
        _Inzed = True
    End Sub

    Public Sub _Write_Ini()
        Dim L As New List(Of String)
        For Each D As String In _IniDef
            Dim FI As Reflection.FieldInfo = _IniField(D)
            L.Add(FI.Name & "=" & ComponentModel.TypeDescriptor.GetConverter(FI.FieldType).ConvertToInvariantString(FI.GetValue(Nothing)))
        Next
        IO.File.WriteAllLines(IO.Path.Combine(_MyPass, "EldeNor.ini"), L)
    End Sub

    ' The setting that a "key=default" of _IniDef names.
    Private Function _IniField(ByVal def As String) As Reflection.FieldInfo
        Return GetType(ModMain).GetField(def.Substring(0, def.IndexOf("="c)))
    End Function
#End Region

#Region " マスターリスト/フォルダ/ファイル "
    Private Function _MastFile(ByVal name As String) As String
        Return IO.Path.Combine(_MyPass, "EldeNor_List_" & name & ".txt")
    End Function

    ''' <summary>
    ''' Brings the master files in line with FormOpt's _LB_Master: a listed master gets its file, a
    ''' file no longer listed is deleted, and the folders of a master that is gone go too.
    ''' </summary>
    Public Sub _WrtMaster()
        Dim Names As New List(Of String)
        For Each N As Object In _FormOpt._LB_Master.Items
            Names.Add(CStr(N))
        Next
        For Each F As String In IO.Directory.GetFiles(_MyPass, "EldeNor_List_*.txt")
            If Not Names.Contains(IO.Path.GetFileNameWithoutExtension(F).Substring(13)) Then IO.File.Delete(F)
        Next
        For Each N As String In Names
            If Not IO.File.Exists(_MastFile(N)) Then IO.File.WriteAllText(_MastFile(N), "")
        Next
        If Not Names.Contains(_SelMast) Then _ReadDirList()
    End Sub

    ' The folders of master _SelMast, one full path a line, into _WorkDir and both folder lists.
    Public Sub _ReadDirList()
        _WorkDir = New List(Of String)
        If _SelMast <> "" AndAlso IO.File.Exists(_MastFile(_SelMast)) Then
            For Each L As String In IO.File.ReadAllLines(_MastFile(_SelMast))
                If L <> "" Then _WorkDir.Add(L)
            Next
        End If
        _FormOpt._LB_Dir.Items.Clear()
        _FormOpt._LB_Dir.Items.AddRange(_WorkDir.ToArray())
        _ShowDirs()
    End Sub

    ' FormOpt's folder list into _WorkDir, the master's file and the main window.
    Public Sub _WrtDirList()
        _WorkDir = New List(Of String)
        For Each D As Object In _FormOpt._LB_Dir.Items
            _WorkDir.Add(CStr(D))
        Next
        If _SelMast <> "" Then IO.File.WriteAllLines(_MastFile(_SelMast), _WorkDir)
        _ShowDirs()
    End Sub

    ' The main window lists each folder by its name; no folder is chosen, so no file is listed.
    Private Sub _ShowDirs()
        _FormMain._LB_Dir.Items.Clear()
        For Each D As String In _WorkDir
            _FormMain._LB_Dir.Items.Add(IO.Path.GetFileName(D.TrimEnd("\"c, "/"c)))
        Next
        _Make_Files("")
    End Sub

    ' The folder's image files into _WorkFile and their names into the main window's file list.
    Public Sub _Make_Files(ByVal dir As String)
        _WorkFile = _ImageFiles(dir)
        _FormMain._LB_File.Items.Clear()
        For Each F As String In _WorkFile
            _FormMain._LB_File.Items.Add(IO.Path.GetFileName(F))
        Next
    End Sub

    Public Sub _Make_Files2(ByVal dir As String)
        _WorkFile2 = _ImageFiles(dir)
    End Sub

    ' Full paths sorted by name, less the files whose name holds the 除外文字 text (_NGFile).
    Private Function _ImageFiles(ByVal dir As String) As List(Of String)
        Dim L As New List(Of String)
        If Not IO.Directory.Exists(dir) Then Return L
        For Each F As String In IO.Directory.GetFiles(dir)
            If Array.IndexOf(_ImgExt, IO.Path.GetExtension(F).ToLowerInvariant()) >= 0 AndAlso
                (_NGFile = "" OrElse Not IO.Path.GetFileName(F).Contains(_NGFile)) Then L.Add(F)
        Next
        L.Sort(StringComparer.OrdinalIgnoreCase)
        Return L
    End Function
#End Region

#Region " スライド "
    ''' <summary>
    ''' One step of the show from _CurFilePos: the next file (次へ) or the previous one (前へ), across
    ''' a folder's end as _LBDn and _LBUp move. A position below 0 starts at the folder's first file.
    ''' </summary>
    Public Sub _Feed()
        With _FormMain
            If ._LB_File.Items.Count = 0 Then Return
            If _CurFilePos < 0 Then
                _CurFilePos = 1
            ElseIf _FeedModeNext Then
                _CurFilePos += 1
            Else
                _CurFilePos -= 1
            End If
            If _CurFilePos > ._LB_File.Items.Count Then
                ._LBDn()
            ElseIf _CurFilePos < 1 Then
                ._LBUp()
            Else
                ._LB_File.SelectedIndex = _CurFilePos - 1
            End If
        End With
    End Sub
#End Region

#Region " 画像表示 "
    ''' <summary>
    ''' Shows _SelFile in the picture window as the settings and the overrides say: size and place
    ''' of the window, fit, turn, the next icon, the name label and the crossfade.
    ''' </summary>
    Public Sub _SetImage()
        ' FormOpt's designer values arrive before the forms are joined.
        If _FormMain Is Nothing Then Return
        Dim PB As OzPB = _FormPic._PB
        Dim NewFile As Boolean = If(_SelFile, "") <> PB.OzImageFile
        ' The overrides belong to one image; N drops them.
        If NewFile OrElse _OvrReset Then
            _OvrFit = ""
            _OvrRot = ""
            _OvrReset = False
        End If
        Dim Fade As Boolean = _Effect AndAlso NewFile AndAlso _SizeMode <> "O" AndAlso _FormPic.Visible AndAlso
            PB.OzSrcBitmap IsNot Nothing AndAlso _FdBMP1 IsNot Nothing
        If Fade Then _Snap(_FdBMP1)

        PB.OzRotateRight = (_OvrRot = "R")
        PB.OzRotateLeft = (_OvrRot = "L")
        PB.OzFlipHorizontal = (_OvrRot = "H")
        PB.OzFlipVertical = (_OvrRot = "V")
        Dim Fit As String = If(_OvrFit <> "", _OvrFit, _ImgFit)
        PB.OzInnerFit = _SizeMode <> "O" AndAlso Fit = "I"
        PB.OzOuterFit = _SizeMode <> "O" AndAlso Fit <> "I"
        ' 画像位置 1 to 9 row by row; inner fit centres the image, as FormOpt does.
        Dim A As Integer = If(Fit = "I", 4, _PicLoc - 1)
        PB.OzAlignTop = (A \ 3 = 0)
        PB.OzAlignHightCenter = (A \ 3 = 1)
        PB.OzAlignBottom = (A \ 3 = 2)
        PB.OzAlignLeft = (A Mod 3 = 0)
        PB.OzAlignWidthCenter = (A Mod 3 = 1)
        PB.OzAlignRight = (A Mod 3 = 2)
        PB.OzImageFile = _SelFile
        _ImgW = PB.OzImageSize.Width
        _ImgH = PB.OzImageSize.Height

        ' 画像サイズ: the image's own size, the box, or the whole display.
        Dim D As Rectangle = Screen.PrimaryScreen.Bounds
        If _RqDisp >= 0 AndAlso _RqDisp < _DispRectList.Count Then D = _DispRectList(_RqDisp)
        Dim Sz As Size = _FormPic.Size
        If _SizeMode = "F" Then
            Sz = D.Size
        ElseIf _SizeMode = "B" Then
            Sz = New Size(_BoxW, _BoxH)
        ElseIf PB.OzSrcBitmap IsNot Nothing Then
            Sz = PB.OzSrcBitmap.Size
        End If
        _FormPic.Bounds = New Rectangle(_Place(D, Sz, _PicLoc), Sz)

        With _FormPic
            ._PB2.Size = New Size(_IconSize, _IconSize)
            ._PB2.Location = New Point(If(_NextIconLoc = "L", 10, Sz.Width - _IconSize - 10), Sz.Height - _IconSize - 10)
            ._PB2.OzImageFile = _NextFile
            ._L_Name_Up.Text = IO.Path.GetFileName(_SelFile)
            ._L_Name_Low.Text = ._L_Name_Up.Text
            ._L_Name_Low.Location = New Point(0, Sz.Height - 14)
            ._L_Name_Up.Visible = _DispFile AndAlso _FileUp
            ._L_Name_Low.Visible = _DispFile AndAlso Not _FileUp
        End With

        If Fade Then
            ' クロスフェード: the new picture over the old one in ten steps.
            _InFade = True
            _Snap(_FdBMP2)
            Dim NewBmp As Bitmap = PB.OzSrcBitmap
            For I As Integer = 1 To 10
                Using G As Graphics = Graphics.FromImage(_FdBMP3), IA As New Imaging.ImageAttributes
                    IA.SetColorMatrix(New Imaging.ColorMatrix With {.Matrix33 = I / 10})
                    G.DrawImageUnscaled(_FdBMP1, 0, 0)
                    G.DrawImage(_FdBMP2, New Rectangle(Point.Empty, _FdBMP2.Size), 0, 0, _FdBMP2.Width, _FdBMP2.Height, GraphicsUnit.Pixel, IA)
                End Using
                PB.OzSrcBitmap = _FdBMP3
                PB.Refresh()
                Threading.Thread.Sleep(30)
            Next
            PB.OzSrcBitmap = NewBmp
            _InFade = False
        End If
        _FormPic._SetRect()
        _FormMain._StsTxt()
    End Sub

    ' The picture as it is drawn, into a buffer of the fade.
    Private Sub _Snap(ByVal b As Bitmap)
        Dim PB As OzPB = _FormPic._PB
        Using G As Graphics = Graphics.FromImage(b)
            G.Clear(Color.Black)
            If PB.OzSrcBitmap IsNot Nothing Then G.DrawImage(PB.OzSrcBitmap, PB.OzDisplayRectangle)
        End Using
    End Sub

    ' Where a window of size s stands in r at place 1 to 9, row by row from the top left.
    Public Function _Place(ByVal r As Rectangle, ByVal s As Size, ByVal loc As Integer) As Point
        Dim C As Integer = (loc - 1) Mod 3
        Dim Rw As Integer = (loc - 1) \ 3
        Return New Point(r.X + (r.Width - s.Width) * C \ 2, r.Y + (r.Height - s.Height) * Rw \ 2)
    End Function

    Public Sub _Loc_Main()
        _FormMain.Location = _Place(Screen.PrimaryScreen.WorkingArea, _FormMain.Size, _MainLoc)
    End Sub

    ' 画像Zオーダー: Mono sends no WM_WINDOWPOSCHANGING, so TopMost and the stacking calls do it.
    Public Sub _SetTopPic()
        If _FormMain Is Nothing Then Return
        _FormPic.TopMost = (_ZPos = "T")
        If Not _FormPic.Visible Then Return
        If _ZPos = "B" Then _FormPic.SendToBack() Else _FormPic.BringToFront()
        ' Topmost, the picture still stays under the main window.
        If _ZPos = "T" AndAlso _FormMain.Visible Then _FormMain.BringToFront()
    End Sub

    ' メイン最前; the settings dialog stays above the main window.
    Public Sub _SetTopMain()
        _FormMain.TopMost = _MainTop
        _FormMain.BringToFront()
        If _FormOpt.Visible Then _FormOpt.BringToFront()
    End Sub
#End Region

End Module
