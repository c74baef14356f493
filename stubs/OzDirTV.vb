' Stand-in for the maker's OzDirTV library, which can't be had here: a TreeView of the folders
' under a drive, filled as folders are opened. A drive whose root doesn't exist here shows "/".
Namespace OzDirTV

    Public Class OzDirectoryChangedEventArgs
        Inherits EventArgs
    End Class

    Public Class OzDirTreeView
        Inherits TreeView

        Public Event OzDirectoryChanged(ByVal sender As Object, ByVal e As OzDirectoryChangedEventArgs)

        Public Property OzEnableHover As Boolean
        Public Property OzEnableThumb As Boolean
        Public Property OzEnableZip As Boolean

        Private _Drive As String

        Public Property OzSelectedDrive As String
            Get
                Return _Drive
            End Get
            Set(ByVal value As String)
                _Drive = value
                Dim Root As String = value & ":\"
                If Not IO.Directory.Exists(Root) Then Root = "/"
                If Nodes.Count = 1 AndAlso CStr(Nodes(0).Tag) = Root Then Return
                Nodes.Clear()
                Nodes.Add(_NewNode(Root, Root))
            End Set
        End Property

        ' The selected folder's full path; setting it opens and selects that folder.
        Public Property OzSelectedDirectory As String
            Get
                If SelectedNode Is Nothing Then Return Nothing
                Return CStr(SelectedNode.Tag)
            End Get
            Set(ByVal value As String)
                If value Is Nothing OrElse Nodes.Count = 0 Then Return
                Dim N As TreeNode = Nodes(0)
                Dim Root As String = CStr(N.Tag)
                If Not value.StartsWith(Root, StringComparison.OrdinalIgnoreCase) Then Return
                For Each Part As String In value.Substring(Root.Length).Split(New Char() {"\"c, "/"c}, StringSplitOptions.RemoveEmptyEntries)
                    _Fill(N)
                    Dim Child As TreeNode = Nothing
                    For Each C As TreeNode In N.Nodes
                        If String.Equals(C.Text, Part, StringComparison.OrdinalIgnoreCase) Then Child = C
                    Next
                    If Child Is Nothing Then Exit For
                    N = Child
                Next
                SelectedNode = N
                N.EnsureVisible()
            End Set
        End Property

        Private Function _NewNode(ByVal text As String, ByVal path As String) As TreeNode
            Dim N As New TreeNode(text) With {.Tag = path}
            ' A placeholder child until the folder is opened.
            N.Nodes.Add(New TreeNode())
            Return N
        End Function

        Private Sub _Fill(ByVal N As TreeNode)
            If N.Nodes.Count <> 1 OrElse N.Nodes(0).Tag IsNot Nothing Then Return
            N.Nodes.Clear()
            Try
                Dim Dirs() As String = IO.Directory.GetDirectories(CStr(N.Tag))
                Array.Sort(Dirs, StringComparer.OrdinalIgnoreCase)
                For Each D As String In Dirs
                    N.Nodes.Add(_NewNode(IO.Path.GetFileName(D), D))
                Next
            Catch ex As Exception
                ' A folder that can't be read stays empty.
            End Try
        End Sub

        Protected Overrides Sub OnBeforeExpand(ByVal e As TreeViewCancelEventArgs)
            _Fill(e.Node)
            MyBase.OnBeforeExpand(e)
        End Sub

        Protected Overrides Sub OnAfterSelect(ByVal e As TreeViewEventArgs)
            MyBase.OnAfterSelect(e)
            If e.Action <> TreeViewAction.Unknown Then RaiseEvent OzDirectoryChanged(Me, New OzDirectoryChangedEventArgs)
        End Sub
    End Class

End Namespace
