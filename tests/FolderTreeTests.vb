' The folder ("network") tree, driven through its joined events and toolbar buttons.
Imports System.Reflection

''' <summary>
''' Tests of the folder tree that go through its event handlers, toolbar and menu items; every test
''' shares the one tree, and Clean removes what tests add and saves the tree file again.
''' </summary>
Public Class FolderTreeTests

    Private ReadOnly F As frmgarvirio = Harness.Main
    ''' <summary>
    ''' Text and Name of the search node; tests and Clean find it by this value.
    ''' </summary>
    Private Const SearchNode As String = "SEARCH BY ART ARTIST,GENRES,ALBUMS"

    Private ReadOnly Property Tree As TreeView
        Get
            Return F.SetNetworkTree
        End Get
    End Property

    Private ReadOnly Property TreeFile As String
        Get
            ' The file the tree is saved to and rebuilt from at start.
            Return Path.Combine(AppSettings.datafolder, "networktree.txt")
        End Get
    End Property

    ''' <summary>A new folder (its path holds "root") with a.wav, b.wav, notes.txt and sub/deeper.</summary>
    Private Function Folder() As String
        ' A six-character GUID part keeps each test's folder new, so no earlier expansion has
        ' filled its node.
        Dim dir As String = Path.Combine(Harness.Data, "tree5", "rootmusic" & Guid.NewGuid.ToString("N").Substring(0, 6))
        Harness.Wav(dir, "a.wav", 2)
        Harness.Wav(dir, "b.wav", 3)
        File.WriteAllText(Path.Combine(dir, "notes.txt"), "text")
        Directory.CreateDirectory(Path.Combine(dir, "sub", "deeper"))
        Return dir
    End Function

    ''' <summary>Expands the tree from its root down to the folder, as a user clicks the expand arrows.</summary>
    Private Function ExpandTo(ByVal folder As String) As TreeNode
        ' Builds the chain of paths from the drive root down: "C:\a\b" gives "C:\", "C:\a",
        ' "C:\a\b"; GetDirectoryName returns Nothing at the root, which ends the loop.
        Dim chain As New List(Of String)
        Dim p As String = folder
        While Not String.IsNullOrEmpty(p)
            chain.Insert(0, p)
            p = Path.GetDirectoryName(p)
        End While
        ' The selection is cleared first so no selected node on the way blocks filling on
        ' expanding.
        Tree.SelectedNode = Nothing
        Dim nodes As TreeNodeCollection = Tree.Nodes
        Dim node As TreeNode = Nothing
        For Each key As String In chain
            ' Single fails the test unless exactly one node at this level is named by the full
            ' path.
            node = nodes.Find(key, False).Single
            ' Collapsing before expanding forces the expand handler to run even for an already
            ' open node.
            node.Collapse()
            node.Expand()
            Harness.Pump()
            nodes = node.Nodes
        Next
        Return node
    End Function

    Private Function Texts(ByVal nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray
    End Function

    Private Function Saved() As String
        Return File.ReadAllText(TreeFile)
    End Function

    <TearDown>
    Public Sub Clean()
        Tree.SelectedNode = Nothing
        ' Dropped folders come in as top-level nodes named "root" and web nodes are named by their
        ' address; both are removed so the saved tree holds only the standard nodes.
        For Each node As TreeNode In Tree.Nodes.Cast(Of TreeNode).ToList
            If node.Name = "root" OrElse node.Name.StartsWith("http") Then node.Remove()
        Next
        Dim searches As TreeNode() = Tree.Nodes.Find(SearchNode, False)
        ' Keeps the first search node and removes any further ones added by a toolbar button.
        For i As Integer = 1 To searches.Length - 1
            searches(i).Remove()
        Next
        ' Child nodes with text but no Name under "/" and the kept search node are the ones tests
        ' add; they are removed before the tree is saved back to its file.
        For Each extra As TreeNode In Tree.Nodes.Find("/", False).Concat(searches.Take(1)).SelectMany(Function(n) n.Nodes.Cast(Of TreeNode)).Where(Function(n) n.Name = String.Empty AndAlso n.Text <> String.Empty).ToList
            extra.Remove()
        Next
        AppSettings.savefileslists(Tree)
        F.SetMusicList.Items.Clear()
        F.AxWindowsMediaPlayer1.URL = String.Empty
        ' Puts back the player in place of the browser pane, which the web-address test shows.
        F.WebBrowserPane.Visible = False
        F.AxWindowsMediaPlayer1.Visible = True
    End Sub

    <Test>
    Public Sub ExpandingFromTheRootListsSubfoldersAndWavFilesOnly()
        Dim dir As String = Folder()
        Dim node As TreeNode = ExpandTo(dir)
        ' notes.txt is left out, so only folders and WAV files are listed.
        Assert.That(Texts(node.Nodes), [Is].EquivalentTo({"sub", "a.wav", "b.wav"}))
        Dim subfolder As TreeNode = node.Nodes(Path.Combine(dir, "sub"))
        ' An unopened subfolder holds one placeholder child named "grandChildNode", which gives it
        ' an expand arrow before its contents are read.
        Assert.That(subfolder.Nodes.Cast(Of TreeNode).Single.Name, [Is].EqualTo("grandChildNode"))
        Assert.That(node.Nodes(Path.Combine(dir, "a.wav")).Text, [Is].EqualTo("a.wav"))
    End Sub

    <Test>
    Public Sub SelectingAFolderLoadsItAndTheTreeKeepsRepainting()
        Dim dir As String = Folder()
        ' The folder's node is taken from its parent so that selecting, not expanding, is what
        ' loads it.
        Dim node As TreeNode = ExpandTo(Path.GetDirectoryName(dir)).Nodes(dir)
        Tree.SelectedNode = node
        Harness.Pump()
        Assert.That(Texts(node.Nodes), [Is].EquivalentTo({"sub", "a.wav", "b.wav"}))
        node.Expand()
        ' The assertion checks the tree still repaints and scrolls after loading on selection.
        node.Nodes(0).EnsureVisible()
        Harness.Pump()
        Assert.That(node.Nodes(0).IsVisible, [Is].True)
    End Sub

    <Test>
    Public Sub SelectingAndExpandingALoadedFolderAgainListsEachFileOnce()
        Dim dir As String = Folder()
        Dim node As TreeNode = ExpandTo(Path.GetDirectoryName(dir)).Nodes(dir)
        ' Selecting the same folder three times, then expanding it, must not list its files again
        ' each time.
        For i As Integer = 1 To 3
            Tree.SelectedNode = Nothing
            Tree.SelectedNode = node
        Next
        Tree.SelectedNode = Nothing
        node.Collapse()
        node.Expand()
        Assert.That(Texts(node.Nodes), [Is].EquivalentTo({"sub", "a.wav", "b.wav"}))
    End Sub

    <Test>
    Public Sub CheckingAFolderChecksItsLoadedChildren()
        Dim node As TreeNode = ExpandTo(Folder())
        node.Checked = True
        Assert.That(node.Nodes.Cast(Of TreeNode).All(Function(n) n.Checked))
        node.Checked = False
        Assert.That(node.Nodes.Cast(Of TreeNode).Any(Function(n) n.Checked), [Is].False)
    End Sub

    <Test>
    Public Sub SelectingAWavNodePlaysItInThePlayer()
        Dim dir As String = Folder()
        ' A WAV node's Name is its full path.
        Dim wav As TreeNode = ExpandTo(dir).Nodes(Path.Combine(dir, "b.wav"))
        Tree.SelectedNode = wav
        ' The double click plays the selected node's file and shows its path in the search box.
        Raise(Tree, "OnDoubleClick", EventArgs.Empty)
        Assert.That(F.AxWindowsMediaPlayer1.URL, [Is].EqualTo(Path.Combine(dir, "b.wav")))
        Assert.That(F.AxWindowsMediaPlayer1.Visible, [Is].True)
        Assert.That(F.SearchTextBox.Text, [Is].EqualTo(Path.Combine(dir, "b.wav")))
    End Sub

    <Test>
    Public Sub WebAddressNodeOpensInTheBrowserPane()
        ' Add(key, text) names the node by its address, and a name starting with "http" marks it
        ' as a web node.
        Dim web As TreeNode = Tree.Nodes.Add("http://example.com/", "example")
        Tree.SelectedNode = web
        Harness.Pump()
        Assert.That(F.SearchTextBox.Text, [Is].EqualTo("http://example.com/"))
        F.MenuItemTwenty.PerformClick()
        Harness.Pump()
        Assert.That(F.WebBrowserPane.Visible, [Is].True)
        Assert.That(F.AxWindowsMediaPlayer1.Visible, [Is].False)
    End Sub

    <Test>
    Public Sub DroppedFolderBecomesANodeOfItsWavFiles()
        Dim dir As String = Folder()
        ' The point (-5000, -5000) lies outside any node, so the drop adds a new top-level node
        ' rather than a child.
        Dim e As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {dir}), 0, -5000, -5000, DragDropEffects.Copy, DragDropEffects.None)
        Raise(Tree, "OnDragEnter", e)
        Assert.That(e.Effect And e.AllowedEffect, [Is].EqualTo(DragDropEffects.Copy), "a file manager's Copy drag is accepted")
        Raise(Tree, "OnDragDrop", e)
        Dim dropped As TreeNode = Tree.Nodes.Cast(Of TreeNode).Last
        Assert.That(dropped.Name, [Is].EqualTo("root"))
        ' The dropped node lists only the two WAV files, each named by its full path.
        Assert.That(dropped.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name), [Is].EquivalentTo({Path.Combine(dir, "a.wav"), Path.Combine(dir, "b.wav")}))
    End Sub

    <Test>
    Public Sub AddedSearchAndSubNodesAreSavedAndComeBackAtStart()
        ' Adds a further search node at the end of the tree.
        F.ToolStripButtonSeventeen.PerformClick()
        Dim search As TreeNode = Tree.Nodes.Cast(Of TreeNode).Last
        Assert.That(search.Text, [Is].EqualTo(SearchNode))
        Tree.SelectedNode = search
        ' Adds an "Empty Folder" child to the selected node; the count is taken afterwards so the
        ' restart must bring back both.
        F.PlaylistMenuItem.PerformClick()
        Dim count As Integer = Tree.Nodes.Count
        Tree.Nodes.Clear()
        ' Rebuilds the tree from the saved file after clearing it.
        AppSettings.restartTreeView()
        Assert.That(Tree.Nodes.Count, [Is].EqualTo(count))
        Assert.That(Texts(Tree.Nodes.Cast(Of TreeNode).Last.Nodes), [Is].EqualTo({"Empty Folder"}))
    End Sub

    <Test>
    Public Sub RenameRefusesAnEmptyNameAndSavesANewOne()
        Dim root As TreeNode = Tree.Nodes.Find("/", False).Single
        Tree.SelectedNode = root
        F.PlaylistMenuItem.PerformClick()
        Dim node As TreeNode = root.Nodes.Cast(Of TreeNode).Last
        Dim before As New NodeLabelEditEventArgs(node)
        Raise(Tree, "OnBeforeLabelEdit", before)
        Assert.That(before.CancelEdit, [Is].False)
        ' A label of spaces only is refused and the old text stays.
        Dim empty As New NodeLabelEditEventArgs(node, "  ")
        Raise(Tree, "OnAfterLabelEdit", empty)
        Assert.That(empty.CancelEdit, [Is].True)
        Assert.That(node.Text, [Is].EqualTo("Empty Folder"))
        Raise(Tree, "OnAfterLabelEdit", New NodeLabelEditEventArgs(node, "My songs"))
        Assert.That(node.Text, [Is].EqualTo("My songs"))
        ' The new name is written to the tree file, each node's line starting with a tab.
        Assert.That(Saved(), [Does].Contain(vbTab & "My songs"))
    End Sub

    <Test>
    Public Sub SearchNodeCannotBeRenamedOrRemoved()
        Dim search As TreeNode = Tree.Nodes.Find(SearchNode, False).First
        Dim before As New NodeLabelEditEventArgs(search)
        Raise(Tree, "OnBeforeLabelEdit", before)
        ' The search node refuses a label edit.
        Assert.That(before.CancelEdit, [Is].True)
        Tree.SelectedNode = search
        Harness.Answer(DialogResult.Yes)
        F.ToolStripButtonNineteen.PerformClick()
        Assert.That(search.TreeView, [Is].SameAs(Tree))
        ' The queued Yes was used, so the removal question was shown, yet the node stays in the
        ' tree.
        Assert.That(Harness.Pending, [Is].EqualTo(0))
    End Sub

    <Test>
    Public Sub NodeIsRemovedOnlyAfterYes()
        Dim root As TreeNode = Tree.Nodes.Find("/", False).Single
        Tree.SelectedNode = root
        F.PlaylistMenuItem.PerformClick()
        Dim node As TreeNode = root.Nodes.Cast(Of TreeNode).Last
        Dim boxes As Integer = Harness.Shown.Count
        Tree.SelectedNode = node
        Harness.Pump()
        ' Selecting a node added by the user shows no message box.
        Assert.That(Harness.Shown.Count, [Is].EqualTo(boxes), "selecting an own node shows no error")
        Harness.Answer(DialogResult.No)
        F.ToolStripButtonNineteen.PerformClick()
        Assert.That(node.TreeView, [Is].SameAs(Tree))
        Harness.Answer(DialogResult.Yes)
        F.ToolStripButtonNineteen.PerformClick()
        Assert.That(node.TreeView, [Is].Null)
        ' The removal is saved at once, so the file no longer holds the node's text.
        Assert.That(Saved(), [Does].Not.Contain("Empty Folder"))
    End Sub

    <Test>
    Public Sub ResetRebuildsTheTreeFromWhatWasSaved()
        Dim shown As String() = Texts(Tree.Nodes)
        Dim first As TreeNode = Tree.Nodes(0)
        F.ToolStripButtonEighteen.PerformClick()
        Assert.That(Texts(Tree.Nodes), [Is].EqualTo(shown))
        ' Same texts but new node objects, so the tree was built again rather than left as it was.
        Assert.That(Tree.Nodes(0), [Is].Not.SameAs(first))
    End Sub

    <Test>
    Public Sub FirstStartShowsTheRootFolderAndTheSearchNode()
        ' The current tree is saved and kept so the Finally block can put it back.
        AppSettings.savefileslists(Tree)
        Dim keep As String = Saved()
        Try
            File.Delete(TreeFile)
            AppSettings.restartTreeView()
            ' With no tree file the tree holds each logical drive and then the search node.
            Assert.That(Texts(Tree.Nodes), [Is].EqualTo(Directory.GetLogicalDrives().Concat({SearchNode})))
            ' The first drive node holds the placeholder child that gives it an expand arrow.
            Assert.That(Tree.Nodes(0).Nodes(0).Name, [Is].EqualTo("grandChildNode"))
        Finally
            File.WriteAllText(TreeFile, keep)
            AppSettings.restartTreeView()
        End Try
    End Sub

    <Test>
    Public Sub DriveTreeCheckPropagatesToChildren()
        Dim node As TreeNode = F.DriveTree.Nodes.Add("parent")
        Dim child As TreeNode = node.Nodes.Add("child")
        Try
            ' Checking a node of the drive tree checks its children as well.
            node.Checked = True
            Assert.That(child.Checked, [Is].True)
        Finally
            node.Remove()
        End Try
    End Sub

End Class
