' Works a real Form1 as a user would: expands its tree down to a temporary folder and clicks its menus.
Public Class Form1Tests
    Implements IDisposable

    ''' <summary>
    ''' Each test gets its own object and so its own random temp folder; xUnit calls Dispose after
    ''' every test, which deletes the folder.
    ''' </summary>
    ReadOnly dir As String = Path.Combine(Path.GetTempPath(), Path.GetRandomFileName())
    ReadOnly f As New FileExplorer.Form1()

    Public Sub New()
        ' Every test starts from the same layout: empty "dst" and "src" holding a single a.txt
        ' that contains "a".
        Directory.CreateDirectory(Path.Combine(dir, "src"))
        Directory.CreateDirectory(Path.Combine(dir, "dst"))
        File.WriteAllText(Path.Combine(dir, "src", "a.txt"), "a")
        ' The form is shown so that its tree and menus act on a live window.
        f.Show()
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        f.Dispose()
        ' The recursive delete removes whatever a test leaves behind, including copied or moved
        ' files.
        Directory.Delete(dir, True)
    End Sub

    ' Expands the tree from the root "\" down to dir and the names below it, and returns that node.
    Function Open(ByVal ParamArray names() As String) As TreeNode
        Dim node As TreeNode = f.TreeView1.Nodes(0)
        node.Expand()
        ' The temp path is split on "/" with empty pieces dropped, so "/tmp/x" with names "src"
        ' and "a.txt" walks tmp, x, src, a.txt below the root.
        For Each name As String In dir.Split("/"c).Where(Function(s) s <> "").Concat(names)
            ' Single fails the test if a name matches no child or more than one.
            node = node.Nodes.Cast(Of TreeNode)().Single(Function(n) n.Text = name)
            node.Expand()
        Next
        Return node
    End Function

    ' Clicks item while a timer closes the modal box that the click shows; says whether one was shown.
    Function ClickPastBox(ByVal item As MenuItem) As Boolean
        Dim shown As Boolean = False
        ' PerformClick does not return while a modal box is open, so the timer's ticks close the
        ' box from within that box's wait.
        Using t As New Timer With {.Interval = 50}
            AddHandler t.Tick, Sub()
                                   ' OpenForms is copied first because closing a form changes that
                                   ' collection during the loop.
                                   For Each box As Form In Application.OpenForms.Cast(Of Form)().Where(Function(x) x.Modal).ToArray()
                                       shown = True
                                       box.Close()
                                   Next
                               End Sub
            t.Start()
            item.PerformClick()
        End Using
        Return shown
    End Function

    ''' <summary>
    ''' Child texts are returned in tree order.
    ''' </summary>
    Function Texts(ByVal node As TreeNode) As String()
        Return node.Nodes.Cast(Of TreeNode)().Select(Function(n) n.Text).ToArray()
    End Function

    <Fact>
    Sub BrowseListsFoldersThenFilesAndRereads()
        Dim src As TreeNode = Open("src")
        File.WriteAllText(Path.Combine(dir, "src", "b.txt"), "b")
        Directory.CreateDirectory(Path.Combine(dir, "src", "sub"))
        ' Collapsing and expanding again must reread the disk, so the newly created b.txt and sub
        ' appear.
        src.Collapse()
        src.Expand()
        ' The folder comes before the files.
        Assert.Equal("sub", Texts(src)(0))
        Assert.Equal(1, src.Nodes(0).Nodes.Count) 'expandable
        ' Only the order of files within the group is left open, so they are sorted before
        ' comparing.
        Assert.Equal({"a.txt", "b.txt"}, Texts(src).Skip(1).OrderBy(Function(t) t))
    End Sub

    <Fact>
    Sub CopyThenPasteCopiesTheFileOnce()
        ' Paste stays disabled until something has been copied or cut.
        Assert.False(f.mnuPaste.Enabled)
        f.TreeView1.SelectedNode = Open("src", "a.txt")
        f.mnuCopy.PerformClick()
        Assert.True(f.mnuPaste.Enabled)
        Dim dst As TreeNode = Open("dst")
        f.TreeView1.SelectedNode = dst
        f.mnuPaste.PerformClick()
        Assert.Equal("a", File.ReadAllText(Path.Combine(dir, "dst", "a.txt")))
        Assert.True(File.Exists(Path.Combine(dir, "src", "a.txt")))
        Assert.Equal({"a.txt"}, Texts(dst))
        ' Paste turns off after one paste, so a second paste cannot copy the file again.
        Assert.False(f.mnuPaste.Enabled)
        f.TreeView1.SelectedNode = Open("src", "a.txt")
        f.mnuCopy.PerformClick()
        f.TreeView1.SelectedNode = Open("src")
        ' Pasting a file into its own folder shows a box and leaves the contents unchanged.
        Assert.True(ClickPastBox(f.mnuPaste)) 'onto itself
        Assert.Equal("a", File.ReadAllText(Path.Combine(dir, "src", "a.txt")))
    End Sub

    <Fact>
    Sub CutThenPasteMovesTheFile()
        Dim node As TreeNode = Open("src", "a.txt")
        f.TreeView1.SelectedNode = node
        f.mnuCut.PerformClick()
        ' Cut detaches the node from the tree at once, before any paste.
        Assert.Null(node.TreeView)
        Assert.True(f.mnuPaste.Enabled)
        f.TreeView1.SelectedNode = Open("dst")
        f.mnuPaste.PerformClick()
        Assert.True(File.Exists(Path.Combine(dir, "dst", "a.txt")))
        Assert.False(File.Exists(Path.Combine(dir, "src", "a.txt")))
    End Sub

    <Fact>
    Sub DeleteRemovesFileAndNode()
        Dim src As TreeNode = Open("src")
        f.TreeView1.SelectedNode = src
        ' Deleting a folder shows a box and keeps the folder.
        Assert.True(ClickPastBox(f.MnuDelete)) 'a folder
        Assert.True(Directory.Exists(Path.Combine(dir, "src")))
        ' a.txt is src's only child, and deleting a file runs without a box.
        f.TreeView1.SelectedNode = src.Nodes(0)
        f.MnuDelete.PerformClick()
        Assert.False(File.Exists(Path.Combine(dir, "src", "a.txt")))
        Assert.Empty(Texts(src))
    End Sub

    <Fact>
    Sub AboutShowsForm2AndCloseClosesIt()
        f.MenuItem3.PerformClick()
        ' Last picks the most recently opened Form2.
        Dim about As FileExplorer.Form2 = Application.OpenForms.OfType(Of FileExplorer.Form2)().Last()
        Assert.True(about.Visible)
        Assert.Equal({"File Explorer", "By: Ixrerix", "Version: 1.0"}, {about.Label1.Text, about.Label2.Text, about.Label3.Text})
        Assert.NotNull(about.PictureBox1.Image)
        about.MenuItem1.PerformClick()
        Assert.False(about.Visible)
        ' Closing the about window only hides it, so the test disposes it itself.
        about.Dispose()
    End Sub

    <Fact>
    Sub ExitClosesTheWindow()
        f.MenuItem1.PerformClick()
        Assert.True(f.IsDisposed)
    End Sub

    <Fact>
    Sub StripExtraSlashDropsOnlyALeadingExtraBackslash()
        ' A doubled leading backslash loses one backslash, while a lone "\" and a path without a
        ' leading backslash are returned unchanged.
        Assert.Equal("\Temp\a.txt", f.stripExtraSlash("\\Temp\a.txt"))
        Assert.Equal("\", f.stripExtraSlash("\"))
        Assert.Equal("Temp\a.txt", f.stripExtraSlash("Temp\a.txt"))
    End Sub
End Class
