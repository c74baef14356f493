' Master lists, folder lists and file lists, through the dialog's and the main window's handlers.
Public Class ListTests
    Inherits TestBase

    Private Function _Masters() As String()
        Return _FormOpt._LB_Master.Items.Cast(Of String)().ToArray()
    End Function

    <Fact>
    Public Sub _Masters_AddedListedAgainAndDeletedWithTheirFiles()
        _Fresh()
        _FormOpt.Show()
        _FormOpt._TB_Mst.Text = ""
        _FormOpt._B_AddM.PerformClick()
        Assert.Equal({"M"}, _Masters())
        For Each N As String In {"trip", "Home"}
            _FormOpt._TB_Mst.Text = N
            _FormOpt._B_AddM.PerformClick()
        Next
        Assert.True(IO.File.Exists(_Path("EldeNor_List_trip.txt")))

        ' Listed again from the files, by their whole names in order, with the saved one chosen.
        _SelMast = "trip"
        _FormOpt._MakeForm()
        Assert.Equal({"Home", "M", "trip"}, _Masters())
        Assert.Equal("trip", _FormOpt._LB_Master.SelectedItem)

        _FormOpt._LB_Master.SelectedItem = "M"
        Assert.Equal({"A", "B"}, _FormMain._LB_Dir.Items.Cast(Of String)())
        ' 追加 leaves the selection where it was; 削除 removes the selected one.
        _FormOpt._TB_Mst.Text = "new"
        _FormOpt._B_AddM.PerformClick()
        _FormOpt._B_DelM.PerformClick()
        Assert.Equal({"Home", "trip", "new"}, _Masters())
        Assert.False(IO.File.Exists(_Path("EldeNor_List_M.txt")))
        Assert.Empty(_FormMain._LB_Dir.Items)
        ' A name typed after that is taken, and its folders can be added.
        _FormOpt._TB_Mst.Text = "X"
        Assert.Equal("X", _SelMast)
        Assert.True(_FormOpt._B_AddL.Enabled)
        Assert.Equal("", _Log())
    End Sub

    <Fact>
    Public Sub _Folders_AddedFromTheTreeAndRemoved_FollowInTheFileAndTheMainWindow()
        _Fresh("_SelMast=M")
        _FormOpt.Show()
        IO.Directory.CreateDirectory(_Path("C"))
        _FormOpt._TV.OzSelectedDirectory = _Path("C")
        Assert.Equal(_Path("C"), _FormOpt._TV.OzSelectedDirectory)
        _Raise(_FormOpt, "_TV_OzDirectoryChanged", _FormOpt._TV, New OzDirTV.OzDirectoryChangedEventArgs)
        _FormOpt._B_AddL.PerformClick()
        Assert.Equal({"A", "B", "C"}, _FormMain._LB_Dir.Items.Cast(Of String)())

        _FormOpt._LB_Dir.SelectedIndex = 0
        _FormOpt._B_DelL.PerformClick()
        Assert.Equal({_Path("B"), _Path("C")}, IO.File.ReadAllLines(_Path("EldeNor_List_M.txt")))
        Assert.Equal({_Path("B"), _Path("C")}, _WorkDir)
        Assert.Equal({"B", "C"}, _FormMain._LB_Dir.Items.Cast(Of String)())
    End Sub

    <Fact>
    Public Sub _Browse_AFolderListsItsPicturesLessTheExcludedAndShowsTheChosenOne()
        _Fresh("_SelMast=M", "_StartCont=False")
        Assert.Equal({"a1.jpg", "a2.png", "a3_skip.jpg"}, _FormMain._LB_File.Items.Cast(Of String)())

        _FormOpt._TB_Pass.Text = "skip"
        _FormMain._LB_Dir.SelectedIndex = 1
        _FormMain._LB_Dir.SelectedIndex = 0
        Assert.Equal({"a1.jpg", "a2.png"}, _FormMain._LB_File.Items.Cast(Of String)())
        Assert.Equal({_Path("A/a1.jpg"), _Path("A/a2.png")}, _WorkFile)

        _FormMain._LB_File.SelectedIndex = 1
        Assert.Equal(_Path("A/a2.png"), _FormPic._PB.OzImageFile)
        Assert.Equal("300 x 500 ( 2 / 2 )", _FormMain._Sts1.Text)
        ' The last file's next one is the next folder's first.
        Assert.Equal(_Path("B/b1.png"), _NextFile)
    End Sub

End Class
