' Web tabs, favourites tree, internet shortcuts, view source. Mono's WebBrowser has no engine:
' Navigate is silent, Url/Document/StatusText stay Nothing, DocumentText "", print/save throw.
Imports System.Drawing
Imports System.Reflection

''' <summary>
''' Every test drives the shared main window. seen marks how many dialogs the harness had recorded
''' when the test began, and Tidy removes the tabs and tree entries a test added, so the next test
''' starts from the same state.
''' </summary>
Public Class WebTests
    Private ReadOnly M As frmgarvirio = Harness.Main
    Private ReadOnly Tree As TreeView = Harness.Main.WebViewTree
    Private ReadOnly Tabs As TabControl = Harness.Main.SetMainTabs
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    Private seen As Integer

    Private ReadOnly Property Recent As TreeNode
        Get
            ' The first root node holds the recent addresses. When the tree file is missing,
            ' loadtree rebuilds it as MyComputer with the text Recent addresses.
            Return Tree.Nodes(0)
        End Get
    End Property
    Private Function Dialogs() As List(Of String)
        ' Returns only the dialogs recorded since setup, so tests can assert Empty or a count for
        ' their own actions.
        Return Harness.Shown.Skip(seen).ToList
    End Function
    ' Opens the about tab (OnShowAbout) and returns its browser.
    Private Function OpenTab() As WebBrowser
        M.MenuItemJ.PerformClick()
        ' The click selects the new tab, and its browser is the page's first control.
        Return CType(Tabs.SelectedTab.Controls(0), WebBrowser)
    End Function
    ' Releases the mouse x pixels left of the selected tab header's right edge.
    Private Sub MouseUpOnTab(x As Integer)
        ' y sits 3 pixels below the top of the header, and x counts from its right edge.
        ' MouseUpOnTab(2) therefore releases in the close corner, and MouseUpOnTab(width - 2)
        ' releases near the left edge.
        Dim r = Tabs.GetTabRect(Tabs.SelectedIndex)
        Raise(Tabs, "OnMouseUp", Click(1, r.Right - x, r.Top + 3, 0))
    End Sub
    Private Shared Function Click(n As Integer, x As Integer, y As Integer, d As Integer) As MouseEventArgs
        Return New MouseEventArgs(MouseButtons.Left, n, x, y, d)
    End Function
    Private Shared Function WebTreeFile() As String
        Return Path.Combine(AppSettings.datafolder, "webtree.txt")
    End Function
    Private Function Texts(nodes As TreeNodeCollection) As String()
        Return nodes.Cast(Of TreeNode).Select(Function(n) n.Text).ToArray
    End Function
    ' Types the path, picks the file type (0 RTF, 1 text) in the save dialog and saves.
    Private Shared Sub SaveAs(d As Form, file As String, type As Integer)
        ' Only controls of exactly the ComboBox type are taken, not subclasses. The drop-down list
        ' picks the file type and the editable combo takes the path. First throws if either combo
        ' or the Save button is missing.
        Dim combos = d.Controls.OfType(Of ComboBox).Where(Function(c) c.GetType() Is GetType(ComboBox)).ToList
        combos.First(Function(c) c.DropDownStyle = ComboBoxStyle.DropDownList).SelectedIndex = type
        combos.First(Function(c) c.DropDownStyle <> ComboBoxStyle.DropDownList).Text = file
        d.Controls.OfType(Of Button).First(Function(b) b.Text = "Save").PerformClick()
    End Sub

    <SetUp>
    Public Sub Begin()
        seen = Harness.Shown.Count
    End Sub

    <TearDown>
    Public Sub Tidy()
        ' ToList copies the pages titled ... first, because removing from TabPages while
        ' enumerating it would break the loop. These are the tabs that OpenTab and favourites add.
        For Each page As TabPage In Tabs.TabPages.Cast(Of TabPage).Where(Function(p) p.Text = "...").ToList
            Tabs.TabPages.Remove(page)
        Next
        ' Reselects the first tab and removes every root node after Recent. Recent is then emptied
        ' and refilled, so each test sees the same tree.
        Tabs.SelectedIndex = 0
        While Tree.Nodes.Count > 1
            Tree.Nodes.RemoveAt(1)
        End While
        Recent.Nodes.Clear()
        AppSettings.refresh_RecentIEFavourites(Tree)
    End Sub

    ' Job 1. Only tab browsers are found by name; the designer's have hidden names.
    <Test>
    Public Sub AddressBoxGoesOnEnterGoAndHomeAndRecordsRecentAddresses()
        OpenTab()
        M.SearchTextBox.Text = "example.com"
        ' Enter reaches the address box through its inner TextBox's OnKeyDown, as a typed key
        ' would.
        Raise(M.SearchTextBox.TextBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
        M.SearchTextBox.Text = "garvirio"
        ' MenuItemB goes to the typed text. MenuItemA goes home, which also puts g_Strdefaultpath
        ' in the box. Each address is appended to Recent in order.
        M.MenuItemB.PerformClick()
        M.MenuItemA.PerformClick()
        Assert.That(M.SearchTextBox.Text, [Is].EqualTo(AppSettings.g_Strdefaultpath))
        Assert.That(Texts(Recent.Nodes), [Is].EqualTo({"example.com", "garvirio", AppSettings.g_Strdefaultpath}))
        Assert.That(Dialogs, [Is].Empty)
    End Sub

    <Test>
    Public Sub RecentAddressesKeepAtMostTheSetNumberDroppingTheOldest()
        OpenTab()
        ' Fills Recent exactly to the limit, old1 through oldN, before adding one more.
        For i As Integer = 1 To AppSettings.recentvisitlimit
            Recent.Nodes.Add("old" & i)
        Next
        M.SearchTextBox.Text = "new.example"
        M.MenuItemB.PerformClick()
        ' The oldest entry leaves. With a limit of 3, old1 old2 old3 become old2 old3 new.example,
        ' so the count stays at the limit.
        Assert.That(Recent.Nodes.Count, [Is].EqualTo(AppSettings.recentvisitlimit))
        Assert.That({Recent.FirstNode.Text, Recent.LastNode.Text}, [Is].EqualTo({"old2", "new.example"}))
        Assert.That(Dialogs, [Is].Empty)
    End Sub

    ' Job 2
    <Test>
    Public Sub BrowserMenuCommandsReachTheTabBrowser()
        OpenTab()
        ' These seven commands reach the browser without showing any dialog.
        For Each item As ToolStripItem In {M.MenuItemN2, M.MenuItemO, M.MenuItemP, M.MenuItemQ, M.MenuItemFour, M.MenuItemFive, M.MenuItemSix}
            item.PerformClick()
        Next
        Assert.That(Dialogs, [Is].Empty)
        ' Print, preview, print dialog and save as throw NotImplementedException under Mono, and copy,
        ' paste and select all find no Document: each command reaching the browser is reported.
        For Each item As ToolStripItem In {M.MenuItemTwo, M.MenuItemR2, M.ToolsMenuItem, M.ViewMenuItem, M.MenuItemEight, M.MenuItemNine, M.MenuItemTwentySeven}
            item.PerformClick()
        Next
        ' One ExecuteBrowserCommand report is expected per command in the second list, seven in
        ' all.
        Assert.That(Dialogs.Where(Function(s) s.StartsWith("ExecuteBrowserCommand")).Count, [Is].EqualTo(7))
    End Sub

    <Test>
    Public Sub CommandsReachTheLastTabAfterAMiddleTabIsClosed()
        OpenTab()
        OpenTab()
        Dim middle = Tabs.SelectedTab
        Dim last = OpenTab()
        Tabs.SelectedTab = middle
        ' Closing the middle tab shifts the last tab down by one. Go must still reach the last
        ' tab's browser and record its address.
        MouseUpOnTab(2)
        Tabs.SelectedTab = CType(last.Parent, TabPage)
        M.SearchTextBox.Text = "last.example"
        M.MenuItemB.PerformClick()
        Assert.That(Tabs.TabPages.Contains(middle), [Is].False)
        Assert.That(Recent.LastNode?.Text, [Is].EqualTo("last.example"))
    End Sub

    <Test>
    Public Sub BrowserEventsAndTabChangesShowStatusAndEncryption()
        Dim tab = OpenTab()
        For Each web As WebBrowser In {M.SetWebBrowser, M.WebBrowserPane, tab}
            ' Texts are set to - before each event so any change can be seen. Appending "" turns a
            ' Nothing status text into an empty string for the comparison.
            M.MenuItemTwentyOne.Text = "-" : M.MenuItemOne.Text = "-"
            Raise(web, "OnEncryptionLevelChanged", EventArgs.Empty)
            Raise(web, "OnStatusTextChanged", EventArgs.Empty)
            Assert.That({M.MenuItemTwentyOne.Text, M.MenuItemOne.Text & ""}, [Is].EqualTo({"Insecure", ""}))
            M.MenuItemOne.Text = "-"
            ' A progress event clears MenuItemOne, whose text may end up as Nothing or empty.
            Raise(web, "OnProgressChanged", New WebBrowserProgressChangedEventArgs(1, 2))
            Assert.That(M.MenuItemOne.Text, [Is].Null.Or.Empty)
        Next
        Tabs.SelectedTab = M.SetThirdTabPage
        M.MenuItemTwentyOne.Text = "-"
        ' Switching back to a tab shows its browser's encryption level again.
        Tabs.SelectedTab = CType(tab.Parent, TabPage)
        Assert.That(M.MenuItemTwentyOne.Text, [Is].EqualTo("Insecure"))
        ' DisplayEncryptionLevel sets the text it is given and an image index chosen by level: 48
        ' for Bit128 and 30 for Mixed.
        M.DisplayEncryptionLevel(WebBrowserEncryptionLevel.Bit128, "Bit128")
        Assert.That({M.MenuItemTwentyOne.ImageIndex.ToString, M.MenuItemTwentyOne.Text}, [Is].EqualTo({"48", "Bit128"}))
        M.DisplayEncryptionLevel(WebBrowserEncryptionLevel.Mixed, "Mixed")
        Assert.That(M.MenuItemTwentyOne.ImageIndex, [Is].EqualTo(30))
    End Sub

    <Test>
    Public Sub AddressBoxSelectionIsKeptWhenDragCopyIsOff()
        Dim drag = AppSettings.expandtree, box = M.SetSearchComboBox
        ' This test treats expandtree 0 as drag copy turned off.
        AppSettings.expandtree = 0
        box.Text = "hello world"
        box.Select(2, 5)
        Raise(box, "OnMouseDown", Click(1, 5, 5, 0))
        Raise(box, "OnMouseMove", Click(0, 40, 5, 0))
        Raise(box, "OnMouseUp", Click(1, 40, 5, 0))
        ' Restored before asserting, so a failed assertion does not leave the shared setting
        ' changed.
        AppSettings.expandtree = drag
        ' A press, move and release across the text must leave the earlier selection, five
        ' characters from position 2, unchanged.
        Assert.That({box.SelectionStart, box.SelectionLength}, [Is].EqualTo({2, 5}))
        box.Text = String.Empty
    End Sub

    ' Job 3
    <Test>
    Public Sub FavouriteOpensInANewTabGoesThereAndTheTabClosesByItsCorner()
        Dim count = Tabs.TabPages.Count
        ' The node's key and text are both the address; selecting it gives MenuItemM something to
        ' open.
        Tree.SelectedNode = Tree.Nodes.Add("http://example.com/", "http://example.com/")
        M.MenuItemM.PerformClick()
        Dim page = Tabs.SelectedTab
        ' The new tab is titled ..., its browser is named webcontrol followed by the page's
        ' TabIndex, and the address box shows the address.
        Assert.That({page.Text, page.Controls(0).Name, M.SearchTextBox.Text}, [Is].EqualTo({"...", "webcontrol" & page.TabIndex, "http://example.com/"}))
        M.LibraryMenuItem.PerformClick()
        Assert.That(Recent.LastNode.Text, [Is].EqualTo("http://example.com/"))
        ' A release near the left edge of the header leaves the tab open; only the corner, 2
        ' pixels from the right, closes it.
        MouseUpOnTab(Tabs.GetTabRect(Tabs.SelectedIndex).Width - 2)
        Assert.That(Tabs.TabPages.Contains(page))
        MouseUpOnTab(2)
        Assert.That(Tabs.TabPages.Contains(page), [Is].False)
        Assert.That(Tabs.TabPages.Count, [Is].EqualTo(count))
        ' The tab selected now existed before the test. A corner release does not close it, so the
        ' count stays the same.
        MouseUpOnTab(2)
        Assert.That(Tabs.TabPages.Count, [Is].EqualTo(count))
        Assert.That(Dialogs, [Is].Empty)
    End Sub

    ' Job 4
    <Test>
    Public Sub NewEntriesAreAddedSavedAndRebuiltAtStart()
        ' MenuItemL2 adds a root entry named NewNodeName. MenuItemG2 adds an Empty Folder child
        ' under the selected entry and saves the tree file.
        M.MenuItemL2.PerformClick()
        Dim entry = Tree.Nodes("NewNodeName")
        Tree.SelectedNode = entry
        M.MenuItemG2.PerformClick()
        Assert.That(Texts(entry.Nodes), [Is].EqualTo({"Empty Folder"}))
        Assert.That(File.ReadAllText(WebTreeFile), Does.Contain("NewNodeName").And.Contain("Empty Folder"))
        Tree.SelectedNode = entry.Nodes(0)
        ' On Empty Folder itself, MenuItemG2 adds nothing and shows one dialog instead.
        M.MenuItemG2.PerformClick()
        Assert.That(entry.Nodes(0).Nodes.Count, [Is].EqualTo(0))
        Assert.That(Dialogs.Count, [Is].EqualTo(1))
        ' loadtree rebuilds the tree from the file: MyComputer first, then the saved entry with
        ' its child.
        AppSettings.loadtree(Tree)
        Assert.That(Tree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name), [Is].EqualTo({"MyComputer", "NewNodeName"}))
        Assert.That(Texts(Tree.Nodes(1).Nodes), [Is].EqualTo({"Empty Folder"}))
        File.Delete(WebTreeFile)
        ' With the file deleted, loadtree leaves only the recent-addresses node.
        AppSettings.loadtree(Tree)
        Assert.That({Tree.Nodes.Count.ToString, Recent.Name, Recent.Text}, [Is].EqualTo({"1", "MyComputer", "Recent addresses"}))
    End Sub

    <Test>
    Public Sub DeleteAsksFirstAndSparesProtectedNodes()
        Dim entry = Tree.Nodes.Add("old", "old")
        Tree.SelectedNode = entry
        ' No keeps the entry. Yes removes it, which leaves its TreeView as Nothing.
        Harness.Answer(DialogResult.No)
        M.MenuItemF.PerformClick()
        Assert.That(entry.TreeView, [Is].Not.Null)
        Harness.Answer(DialogResult.Yes)
        M.MenuItemF.PerformClick()
        Assert.That(entry.TreeView, [Is].Null)
        ' Recent and the entry named mycomputer.example survive even a Yes answer. Each of these
        ' attempts records one dialog, which brings the total to four with the two prompts above.
        For Each kept As TreeNode In {Recent, Tree.Nodes.Add("mycomputer.example")}
            Tree.SelectedNode = kept
            Harness.Answer(DialogResult.Yes)
            M.MenuItemF.PerformClick()
            Assert.That(kept.TreeView, [Is].SameAs(Tree))
        Next
        Assert.That(Dialogs.Count, [Is].EqualTo(4))
    End Sub

    <Test>
    Public Sub DoubleClickRenamesTheEntryButNotToAnEmptyName()
        Tabs.SelectedTab = M.SetThirdTabPage
        Dim entry = Tree.Nodes.Add("old name", "old name")
        ' Selecting the tree's tab and pumping messages gives the new node real Bounds for the
        ' double-click position.
        Harness.Pump()
        Raise(Tree, "OnMouseDoubleClick", Click(2, entry.Bounds.X + 2, entry.Bounds.Y + 2, 0))
        Assert.That(entry.IsEditing)
        ' The label editor is the TextBox the tree hosts while editing; EndEdit(False) commits its
        ' text.
        Tree.Controls.OfType(Of TextBox).First.Text = "new name"
        entry.EndEdit(False)
        ' A committed rename changes both Text and Name and rewrites the tree file.
        Assert.That({entry.Text, entry.Name}, [Is].EqualTo({"new name", "new name"}))
        Assert.That(File.ReadAllText(WebTreeFile), Does.Contain("new name"))
        Dim e As New NodeLabelEditEventArgs(entry, "   ")
        ' A label made only of spaces is refused: CancelEdit is set and the old text is kept.
        Raise(Tree, "OnAfterLabelEdit", e)
        Assert.That({e.CancelEdit.ToString, entry.Text}, [Is].EqualTo({"True", "new name"}))
    End Sub

    <Test>
    Public Sub DroppedAddressAndFileListLandInTheTree()
        Tabs.SelectedTab = M.SetThirdTabPage
        Dim entry = Tree.Nodes.Add("target", "target")
        Harness.Pump()
        ' DragEventArgs carry screen coordinates, so the node's client position is converted.
        Dim at = Tree.PointToScreen(New Point(entry.Bounds.X + 2, entry.Bounds.Y + 2))
        Dim text As New DataObject(DataFormats.Text, "http://dropped.example/")
        Dim enter As New DragEventArgs(text, 0, at.X, at.Y, DragDropEffects.All, DragDropEffects.None)
        Raise(Tree, "OnDragEnter", enter)
        ' Text dragged over an entry is accepted as a copy, and the drop adds that text as a child
        ' of the entry.
        Assert.That(enter.Effect, [Is].EqualTo(DragDropEffects.Copy))
        Raise(Tree, "OnDragDrop", New DragEventArgs(text, 0, at.X, at.Y, DragDropEffects.All, DragDropEffects.Copy))
        Assert.That(Texts(entry.Nodes), [Is].EqualTo({"http://dropped.example/"}))
        ' A point near the bottom-left of the tree, below the only added entry.
        Dim empty = Tree.PointToScreen(New Point(5, Tree.Height - 5))
        ' Only Copy is allowed, as a file manager's drag would offer, so the effect is checked
        ' after masking it with AllowedEffect.
        Dim files As New DragEventArgs(New DataObject(DataFormats.FileDrop, New String() {"/m/a.mp3", "/m/b.mp3"}), 0, empty.X, empty.Y, DragDropEffects.Copy, DragDropEffects.None)
        Raise(Tree, "OnDragEnter", files)
        Assert.That(files.Effect And files.AllowedEffect, [Is].EqualTo(DragDropEffects.Copy), "a file manager's Copy drag is accepted")
        Raise(Tree, "OnDragDrop", files)
        ' Files dropped on empty space go under a root node keyed root and titled Webview, with
        ' one child per path in drop order.
        Assert.That(Tree.Nodes("root").Text, [Is].EqualTo("Webview"))
        Assert.That(Texts(Tree.Nodes("root").Nodes), [Is].EqualTo({"/m/a.mp3", "/m/b.mp3"}))
    End Sub

    ' Job 5. The Favorites folder is "" under Mono, so a shortcut is written in the working folder.
    <Test>
    Public Sub SelectedEntryIsSavedAsAShortcutWithTheTypedName()
        Dim folder As String = Path.Combine(Harness.Data, "favs"), here As String = Environment.CurrentDirectory
        Directory.CreateDirectory(folder)
        Tree.SelectedNode = Tree.Nodes.Add("http://example.com/page")
        Try
            ' The working folder is switched so the shortcut lands in the test folder. Finally
            ' restores it even if the click throws.
            Environment.CurrentDirectory = folder
            Harness.OnDialog(Sub(d)
                                 ' The favourites dialog gets the display name and saves, which
                                 ' names the file My page.url.
                                 CType(d, frmiedialogfavs).DisplayNameTextBox.Text = "My page"
                                 CType(d, frmiedialogfavs).SaveButton.PerformClick()
                             End Sub)
            M.MenuItemI.PerformClick()
        Finally
            Environment.CurrentDirectory = here
        End Try
        ' The shortcut must hold exactly the section header and the URL line.
        Assert.That(File.ReadAllLines(Path.Combine(folder, "My page.url")), [Is].EqualTo({"[InternetShortcut]", "URL=http://example.com/page"}))
    End Sub

    <Test>
    Public Sub ShortcutFoldersAreReadIntoTheTree()
        Dim folder As String = Path.Combine(Harness.Data, "shortcuts"), longUrl As String = "http://example.com/" & New String("a"c, 600)
        Directory.CreateDirectory(folder)
        File.WriteAllLines(Path.Combine(folder, "a.url"), {"[InternetShortcut]", "URL=http://a.example/"})
        File.WriteAllLines(Path.Combine(folder, "b.url"), {"[InternetShortcut]", "IconIndex=0"})
        File.WriteAllLines(Path.Combine(folder, "c.url"), {"[InternetShortcut]", "URL=" & longUrl})
        Dim entry = Tree.Nodes.Add("loaded", "loaded")
        Tree.SelectedNode = entry
        M.MenuItemEleven.PerformClick() ' Favorites is "": GetDirectories("") throws and is reported
        Assert.That(Dialogs.Single, Does.StartWith("LoadFavoritesTree"))
        ' AddFilesToNode is private, so it is invoked by reflection with the folder and Nothing;
        ' its entries land under the selected node.
        GetType(frmgarvirio).GetMethod("AddFilesToNode", Hidden).Invoke(M, {New DirectoryInfo(folder), Nothing})
        ' b.url adds nothing, and c.url's address is cut to its first 499 characters. EquivalentTo
        ' ignores order.
        Assert.That(Texts(entry.Nodes), [Is].EquivalentTo({"http://a.example/", longUrl.Substring(0, 499)}))
    End Sub

    ' Job 6. The page text never reaches view source under Mono, so the dialog's text is set in it.
    <Test>
    Public Sub ViewSourceShowsThePageTextFindsAWordClosesOnAKeyAndSaves()
        Dim web = OpenTab()
        ' DocumentText is set, and the dialog must show whatever the browser then reports for it.
        web.DocumentText = "<html><body>hello world</body></html>"
        Dim shown As String = Nothing, red As New List(Of Boolean), v As frmviewsource = Nothing
        Harness.OnDialog(Sub(d)
                             v = CType(d, frmviewsource)
                             shown = v.txtrichbox.Text
                             v.txtrichbox.Text = "hello world, hello"
                             ' Searching for hello colours each match red. In hello world, hello
                             ' the matches start at 0 and 13; position 6 starts world, which stays
                             ' uncoloured.
                             v.ToolStripTxtfind.Text = "hello"
                             Raise(v.ToolStripTxtfind.TextBox, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                             For Each start As Integer In {0, 6, 13}
                                 v.txtrichbox.Select(start, 5)
                                 red.Add(v.txtrichbox.SelectionColor = Color.Red)
                             Next
                             Raise(v, "OnKeyDown", New KeyEventArgs(Keys.Escape)) ' closes it: seen once only
                         End Sub)
        M.MenuItemSeven.PerformClick()
        Assert.That(shown, [Is].EqualTo(web.DocumentText))
        Assert.That(red, [Is].EqualTo({True, False, True}))
        Assert.That(Dialogs.Count, [Is].EqualTo(1))
        Dim txt As String = Path.Combine(Harness.Data, "source.txt"), rtf As String = Path.Combine(Harness.Data, "source.rtf")
        ' The save dialog is answered twice, with type 1 for plain text and type 0 for RTF, each
        ' with its own path.
        Harness.OnDialog(Sub(d) SaveAs(d, txt, 1))
        v.ToolStripbtnsave.PerformClick()
        Harness.OnDialog(Sub(d) SaveAs(d, rtf, 0))
        v.ToolStripbtnsave.PerformClick()
        Assert.That(File.ReadAllText(txt).Trim, [Is].EqualTo("hello world, hello"))
        ' The RTF keeps the colour: the control word \cf1 comes before the coloured hello.
        Assert.That(File.ReadAllText(rtf), Does.StartWith("{\rtf").And.Contain("\cf1 hello").And.Contain(" world, "))
    End Sub

    <Test>
    Public Sub NewTabsTakeTheBrowserSettings()
        ' java and context hold the two shared settings so that Finally can restore them.
        Dim java = AppSettings.hidepanel, context As Integer = AppSettings.allowmultipleinstance
        Try
            ' hidepanel 1 with allowmultipleinstance 0 gives a new tab suppressed script errors,
            ' ContextMenuB as its menu and the browser's own menu turned off. The opposite values
            ' turn both browser flags the other way.
            AppSettings.hidepanel = 1 : AppSettings.allowmultipleinstance = 0
            Dim web = OpenTab()
            Assert.That({web.ScriptErrorsSuppressed, web.ContextMenuStrip Is M.ContextMenuB, web.IsWebBrowserContextMenuEnabled}, [Is].EqualTo({True, True, False}))
            AppSettings.hidepanel = 0 : AppSettings.allowmultipleinstance = 1
            web = OpenTab()
            Assert.That({web.ScriptErrorsSuppressed, web.IsWebBrowserContextMenuEnabled}, [Is].EqualTo({False, True}))
        Finally
            AppSettings.hidepanel = java : AppSettings.allowmultipleinstance = context
        End Try
    End Sub
End Class
