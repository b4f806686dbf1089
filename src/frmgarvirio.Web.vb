' Drives the form's tabbed WebBrowser controls, the WebViewTree favourites tree, the
' SetNetworkTree list and the media player from menu, toolbar and mouse events. Most menu handlers
' pass a numeric command to ExecuteBrowserCommand, which finds the WebBrowser in the selected tab
' and dispatches on that number, so a handler and its Select Case branch must change together.
' Favourites move between .url shortcut files and WebViewTree through GetPrivateProfileString and
' WritePrivateProfileString, using the shared _flags and _iniBuffer fields, and tree edits are
' followed by AppSettings.refresh_RecentIEFavourites. OpenUrlInNewTab builds tabs whose browsers
' are named "webcontrol" plus the tab's TabIndex and sets TabCloseZoneSize, which the SetMainTabs
' mouse handlers read, then applies settings through command 17. Each toggle shows either
' WebBrowserPane or AxWindowsMediaPlayer1 and hides the other.
Imports System.Management
Imports System.Runtime.InteropServices.Marshal
Imports System.Runtime.InteropServices
Imports System.Drawing.Imaging
Imports System.Text
Imports System.Security.Permissions
Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form
    Implements WMPLib.IWMPCdrom



    ''' <summary>
    ''' Runs the given command (0 to 19) against the WebBrowser in the selected tab. Nothing happens
    ''' when no tab is selected.
    ''' </summary>
    Private Sub ExecuteBrowserCommand(ByVal command As Integer)
        Dim sep As ArrayList
        Dim webControls() As Control
        Dim ss As Integer
        Dim carruri As String = String.Empty
        Dim carrurl As String = String.Empty
        Dim carrweb As New WebBrowser
        Dim darrweb As New ArrayList
        Dim webcl As New WebBrowser
        Dim newwebvalue As Uri = Nothing
        Try
            If Not SetMainTabs.SelectedIndex = -1 Then
                ' Find searches every nested control of the selected tab page by Name, so the
                ' browser may sit inside panels or splitters on that page.
                webControls = SetMainTabs.SelectedTab.Controls.Find("webcontrol", True)
                If webControls.Length = 0 Then
                    webControls = SetMainTabs.SelectedTab.Controls.Find("webcontrol", True)
                End If
                If webControls.Length <= 0 Then
                    ' Fallback for browsers whose name carries a numeric suffix: tabs from
                    ' OpenUrlInNewTab get "webcontrol" plus the tab's TabIndex.
                    webControls = SetMainTabs.SelectedTab.Controls.Find("webcontrol" + SetMainTabs.SelectedTab.TabIndex.ToString, True)
                End If
                ' Exactly one match is required: zero matches, or several browsers sharing a name,
                ' make every command silently do nothing.
                If webControls.Length = 1 Then
                    ss = SetMainTabs.SelectedIndex
                    carruri = SetMainTabs.TabPages(ss).Text
                    ' If the matched control is not a WebBrowser, this cast throws
                    ' InvalidCastException, which is not a COMException and so reaches ShowError.
                    carrweb = CType(webControls(0), WebBrowser)
                    Select Case command
                        Case 0
                            ' Command 0 navigates from SearchTextBox. Text that fails to parse as
                            ' an absolute or relative URI sends the browser to the search page
                            ' with an empty query.
                            If Uri.TryCreate(SearchTextBox.Text, UriKind.RelativeOrAbsolute, newwebvalue) Then
                                ' Any of the four tests sends the raw text straight to the
                                ' browser. For example, "example.com" passes because it contains a
                                ' dot, while "news" has no scheme and no dot, so it becomes a
                                ' search query.
                                If newwebvalue.ToString.StartsWith("https://") Or newwebvalue.ToString.StartsWith("http://") Or newwebvalue.ToString.Contains(".") Or newwebvalue.ToString.StartsWith("about:") Then
                                    ' Navigate receives the original text rather than the parsed
                                    ' Uri.
                                    carrweb.Navigate(SearchTextBox.Text)
                                Else
                                    ' EscapeDataString percent-encodes the query text, so "a b" is
                                    ' sent as q=a%20b.
                                    carrweb.Navigate("http://cse.google.com/cse?cx=YOUR_SEARCH_ENGINE_ID&q=" + Uri.EscapeDataString(SearchTextBox.Text))
                                End If
                                ' Navigate returns before the page loads, so these reads can still
                                ' describe the previous page. Command 19 re-reads them later
                                ' without navigating.
                                DisplayEncryptionLevel(carrweb.EncryptionLevel, carrweb.EncryptionLevel.ToString)
                                MenuItemOne.Text = carrweb.StatusText
                                SetMainTabs.SelectedTab.ToolTipText = carrweb.Url?.AbsoluteUri
                                ' Recent addresses are appended under the first root node of
                                ' WebViewTree, so that node must exist. recentvisitlimit is compared
                                ' against that node's child count.
                                If WebViewTree.Nodes.Item(0).Nodes.Count < AppSettings.recentvisitlimit Then
                                    ' Direct addresses and search terms alike are recorded, as the
                                    ' typed text rather than the final page URL.
                                    CType(WebViewTree.Nodes.Item(0), TreeNode).Nodes.Add(newwebvalue.ToString)
                                Else
                                    ' When the limit is reached, the oldest entry (index 0) is
                                    ' dropped before appending. With a limit of 10 and 10 entries,
                                    ' the list stays at 10. With a limit of 0 or less, this branch
                                    ' runs on an empty list and RemoveAt throws, which the Catch
                                    ' reports.
                                    WebViewTree.Nodes.Item(0).Nodes.RemoveAt(0)
                                    CType(WebViewTree.Nodes.Item(0), TreeNode).Nodes.Add(newwebvalue.ToString)
                                End If
                            Else
                                carrweb.Navigate("http://cse.google.com/cse?cx=YOUR_SEARCH_ENGINE_ID&q=")
                            End If
                            ' The pane is forced visible only for the browser named exactly
                            ' "webcontrol". Browsers named with a numeric suffix leave the pane
                            ' and player visibility as they are.
                            If carrweb.Name = "webcontrol" Then
                                If WebBrowserPane.Visible Then
                                Else
                                    WebBrowserPane.Visible = True
                                    Me.AxWindowsMediaPlayer1.Visible = False
                                End If
                            End If
                        Case 1
                            ' The guard avoids navigating when there is no history entry to go
                            ' back to.
                            If carrweb.CanGoBack Then
                                carrweb.GoBack()
                            End If
                        Case 2
                            If carrweb.CanGoForward Then
                                carrweb.GoForward()
                            End If
                        Case 3
                            carrweb.Stop()
                        Case 4
                            carrweb.Refresh()
                        Case 5
                            ' Command 5 bookmarks the current page as a child of the selected
                            ' WebViewTree node, or as a new root node keyed and labelled by the
                            ' URL. And does not short-circuit, so Url is read in every case, and a
                            ' browser with no Url throws into the Catch.
                            If Not IsNothing(WebViewTree.SelectedNode) And carrweb.Url.OriginalString.ToString.Length > 0 Then
                                CType(WebViewTree.SelectedNode, TreeNode).Nodes.Add(carrweb.Url.OriginalString.ToString)
                            ElseIf carrweb.Url.OriginalString.ToString.Length > 0 Then
                                WebViewTree.Nodes.Add(carrweb.Url.OriginalString.ToString, carrweb.Url.OriginalString.ToString)
                            End If
                            AppSettings.refresh_RecentIEFavourites(WebViewTree)
                            ' ToUpper makes the name test ignore case. Only a browser named
                            ' webcontrol1 in any casing also mirrors the bookmark into
                            ' SetNetworkTree, under its selected node or at the root.
                            If carrweb.Name.ToUpper = "WEBCONTROL1" Then
                                If Not IsNothing(SetNetworkTree.SelectedNode) And carrweb.Url.OriginalString.ToString.Length > 0 Then
                                    CType(SetNetworkTree.SelectedNode, TreeNode).Nodes.Add(carrweb.Url.OriginalString.ToString)
                                ElseIf carrweb.Url.OriginalString.ToString.Length > 0 Then
                                    ' The URL is stored as both key and text, and
                                    ' NavigateToNodeClick reads the key first.
                                    SetNetworkTree.Nodes.Add(carrweb.Url.OriginalString.ToString, carrweb.Url.OriginalString.ToString)
                                End If
                                AppSettings.refresh_RecentIEFavourites(SetNetworkTree)
                            End If
                        Case 6
                            carrweb.Print()
                        Case 7
                            carrweb.ShowPrintPreviewDialog()
                        Case 8
                            carrweb.ShowPrintDialog()
                        Case 9
                            carrweb.ShowSaveAsDialog()
                        Case 10
                            ' The source text is loaded into the dialog's rich text box before it
                            ' is shown modally.
                            frmviewsource.txtrichbox.Text = carrweb.DocumentText
                            frmviewsource.ShowDialog()
                        Case 11
                            ' Commands 11 to 13 run the editing commands on the loaded document,
                            ' so they need a document to be present.
                            carrweb.Document.ExecCommand("Copy", False, vbNull)
                        Case 12
                            carrweb.Document.ExecCommand("Paste", False, vbNull)
                        Case 13
                            carrweb.Document.ExecCommand("SelectAll", False, vbNull)
                        Case 14
                            ' Commands 14 to 16 use the same three refresh options that
                            ' setwebvalues picks from IeCache values 0 to 2.
                            carrweb.Refresh(WebBrowserRefreshOption.Normal)
                        Case 15
                            carrweb.Refresh(WebBrowserRefreshOption.Completely)
                        Case 16
                            carrweb.Refresh(WebBrowserRefreshOption.IfExpired)
                        Case 17
                            ' Command 17 reapplies the AppSettings browser options to the current
                            ' browser. OpenUrlInNewTab calls it after selecting the new tab, so
                            ' that tab's browser is the one found.
                            setwebvalues(carrweb)
                        Case 18
                            ' Command 18 opens the browser's StatusText in a new tab. When that
                            ' text is not an absolute URI, OpenUrlInNewTab reports the error and
                            ' adds no tab.
                            OpenUrlInNewTab(carrweb.StatusText)
                        Case 19
                            ' Command 19 only refreshes the encryption display and the status menu
                            ' text, with no navigation.
                            DisplayEncryptionLevel(carrweb.EncryptionLevel, carrweb.EncryptionLevel.ToString)
                            MenuItemOne.Text = carrweb.StatusText
                        Case Else
                    End Select
                End If
            End If
        Catch ex As Exception
            ' A COMException from the browser triggers GoSearch; every other exception is
            ' reported. If the failure came before the lookup, carrweb is still the fresh
            ' WebBrowser created above.
            If TypeOf ex Is COMException Then
                ' GoSearch sends the browser to its search page.
                carrweb.GoSearch()
            Else
                AppSettings.ShowError(ex.Message.ToString, "ExecuteBrowserCommand")
            End If
        End Try
    End Sub
    ''' <summary>
    ''' sender is late-bound and must expose GetNodeAt. Otherwise the missing member is reported through
    ''' ShowError.
    ''' </summary>
    Private Sub BeginTreeNodeEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles WebViewTree.MouseDoubleClick
        Try
            ' sender is called late-bound three times at the same point, so all three calls
            ' resolve to the same node.
            If IsNothing(sender.GetNodeAt(e.X, e.Y)) = False Then
                ' Nodes with empty text are never put into edit mode.
                If sender.GetNodeAt(e.X, e.Y).Text <> String.Empty Then
                    ' The node is kept in the form-level mySelectedNode before editing starts.
                    mySelectedNode = CType(sender.GetNodeAt(e.X, e.Y), TreeNode)
                    If mySelectedNode.IsEditing = False Then
                        ' BeginEdit needs label editing enabled on the tree; otherwise it throws
                        ' and the Catch reports it.
                        mySelectedNode.BeginEdit()
                    End If
                End If
            End If
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "BeginTreeNodeEdit")
        End Try

    End Sub
    Private Sub TreeMouseUpNoOp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    ''' <summary>
    ''' Runs the same bookmark command as AddCurrentPageClick.
    ''' </summary>
    Private Sub AddFavoriteClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ExecuteBrowserCommand(5)
    End Sub
    Private Sub AddFolderClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemL2.Click
        Try
            ' Adds a root node with key and text "NewNodeName". Repeated clicks add more nodes
            ' with the same key, and a key lookup then returns the first.
            WebViewTree.Nodes.Add("NewNodeName", "NewNodeName")
            AppSettings.refresh_RecentIEFavourites(WebViewTree)
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "AddFolderClick")
        End Try
    End Sub
    Private Sub DeleteNodeClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemF.Click
        ' SelectedNode is read before the Try, but with no selection the first use of nodeselected
        ' inside the Try throws and is reported.
        Dim nodeselected As TreeNode = WebViewTree.SelectedNode
        Try
            ' Deletion is refused for a node named MYCOMPUTER in any casing, and for any node
            ' whose text path contains MYCOMPUTER. For example, a node at "MyComputer\Docs" is
            ' refused because FullPath is built from node texts.
            If (nodeselected.Name.ToUpper <> "MYCOMPUTER") And (nodeselected.FullPath.ToString.ToUpper.Contains("MYCOMPUTER") = False) Then
                ' The prompt shows Name, which is empty for nodes that were added by text only.
                Select Case MsgBox("Are you sure, Delete? [" & nodeselected.Name & "]", MsgBoxStyle.YesNo)
                    Case MsgBoxResult.Yes
                        nodeselected.Remove()
                        WebViewTree.Refresh()
                        AppSettings.refresh_RecentIEFavourites(WebViewTree)
                    Case MsgBoxResult.No
                        ' Answering No leaves the tree and the stored favourites unchanged.
                        Exit Sub
                End Select
            Else
                MsgBox("Could not delete Computer class node", MsgBoxStyle.Information)
            End If
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "DeleteNodeClick")
        End Try
    End Sub
    Private Sub LoadFavoritesClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemEleven.Click
        LoadFavoritesTree()
    End Sub
    ''' <summary>
    ''' Reads only the files directly in dirf, not its subfolders, and adds each shortcut's URL as a
    ''' new node.
    ''' </summary>
    Private Sub AddFilesToNode(ByVal dirf As IO.DirectoryInfo, ByVal iotree As TreeNode)
        Dim fileinf As IO.FileInfo
        Dim tnode As TreeNode
        Try
            For Each fileinf In dirf.GetFiles()
                ' Each file is read as an INI file, and the [InternetShortcut] URL value is copied
                ' into the shared _iniBuffer. _flags receives the character count, so files
                ' without that key return 0 and are skipped. Values longer than the buffer's
                ' capacity come back truncated.
                _flags = GetPrivateProfileString("InternetShortcut", "URL", String.Empty, _iniBuffer, _iniBuffer.Capacity, fileinf.FullName)
                If _flags > 0 Then
                    tnode = New TreeNode
                    ' The node shows the URL itself, not the shortcut's file name.
                    tnode.Text = _iniBuffer.ToString
                    If iotree Is Nothing Then
                        ' Without a target node the shortcut goes under WebViewTree.SelectedNode,
                        ' which must be set or the loop stops at the first shortcut.
                        WebViewTree.SelectedNode.Nodes.Add(tnode)
                    Else
                        iotree.Nodes.Add(tnode)
                    End If
                End If
            Next
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "AddFilesToNode")
        End Try
    End Sub
    'Favorites tree function
    Private Sub LoadFavoritesTree()
        Dim dirName As String
        Dim dir As IO.DirectoryInfo
        Dim currNode As TreeNode
        Dim fileinf As System.IO.FileInfo
        Dim tnode As TreeNode
        Try
            ' Only the immediate subfolders of Favorites become root nodes. Shortcuts lying
            ' directly in Favorites or in deeper folders are not loaded. Each call appends again,
            ' so loading twice duplicates every folder.
            For Each dirName In IO.Directory.GetDirectories _
            (Environment.GetFolderPath(Environment.SpecialFolder.Favorites))
                dir = New IO.DirectoryInfo(dirName)
                currNode = New TreeNode
                currNode.Text = dir.Name
                ' Tag keeps the folder's full path, while Text shows only its name.
                currNode.Tag = dir.FullName
                WebViewTree.Nodes.Add(currNode)
                For Each fileinf In dir.GetFiles()
                    ' Uses the same shared buffer and count test as AddFilesToNode.
                    _flags = GetPrivateProfileString("InternetShortcut", "URL", String.Empty, _iniBuffer, _iniBuffer.Capacity, fileinf.FullName)
                    If _flags > 0 Then
                        tnode = New TreeNode
                        tnode.Text = _iniBuffer.ToString
                        currNode.Nodes.Add(tnode)
                    End If
                Next
            Next
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "LoadFavoritesTree")
        End Try
    End Sub
    Private Sub NavigateToSelectedFavorite(ByVal sender As Object, ByVal e As System.EventArgs) Handles LibraryMenuItem.Click
        Try
            If Not IsNothing(WebViewTree.SelectedNode) Then
                ' Routing through SearchTextBox and command 0 applies the same address-or-search
                ' decision and recent-list update as typing. A folder node such as "Links" has no
                ' dot, so it becomes a search.
                SearchTextBox.Text = WebViewTree.SelectedNode.Text
                ExecuteBrowserCommand(0)
            End If
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "NavigateToSelectedFavorite")
        End Try
    End Sub
    Private Sub OpenSelectedFavoriteTab(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemM.Click, MenuItemTwentyThree.Click
        Try
            If Not IsNothing(WebViewTree.SelectedNode) Then
                ' OpenUrlInNewTab needs an absolute URI, so a folder name or a bare host name is
                ' reported as an error and opens no tab.
                SearchTextBox.Text = WebViewTree.SelectedNode.Text
                OpenUrlInNewTab(SearchTextBox.Text)
            End If
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "OpenSelectedFavoriteTab")
        End Try
    End Sub
    Private Sub OpenUrlInNewTab(ByVal url As String)
        Dim carrtab As TabPage
        Dim carrbrowser As WebBrowser
        Try
            ' A string that isn't an absolute URI throws here, before any tab is added.
            Dim target As New Uri(url)
            ' The "..." title makes the tab eligible for the close-zone handlers, which act only
            ' on titles ending in "...".
            carrtab = New TabPage("...")
            carrbrowser = New WebBrowser
            SetMainTabs.TabPages.Add(carrtab)
            carrtab.Controls.Add(carrbrowser)
            ' The suffixed name is what ExecuteBrowserCommand falls back to when no control named
            ' "webcontrol" is found.
            carrbrowser.Name = "webcontrol" + carrtab.TabIndex.ToString
            carrbrowser.Dock = DockStyle.Fill
            carrbrowser.Navigate(target)
            carrtab.Show()
            carrtab.Focus()
            ' The tab must be selected before command 17 runs, because that command acts on the
            ' selected tab's browser.
            SetMainTabs.SelectedTab = carrtab
            Using tabgraphics As Graphics = Me.CreateGraphics
                ' The width of "..." in the tab font becomes the close zone shared by
                ' TabCloseMouseUp and TabCloseMouseMove. It is measured again for every new tab.
                TabCloseZoneSize = tabgraphics.MeasureString("...", SetMainTabs.Font)
            End Using
            ' These browsers are created at run time, so their events are wired here rather than
            ' with Handles clauses.
            AddHandler carrbrowser.EncryptionLevelChanged, AddressOf TabBrowserEncryptionLevelChanged
            AddHandler carrbrowser.ProgressChanged, AddressOf TabBrowserProgressChanged
            AddHandler carrbrowser.StatusTextChanged, AddressOf TabBrowserStatusTextChanged
            ExecuteBrowserCommand(17)
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "OpenUrlInNewTab")
        End Try
    End Sub

    Private Sub CloseTabButtonClick(ByVal sender As System.Object, ByVal e As System.EventArgs)
        ' Both casts run outside the Try, so a sender that is not a Button on a TabPage throws out
        ' of the handler without reaching ShowError.
        Dim closebtn As Button = CType(sender, Button)
        Dim tabpagecurr As TabPage = CType(closebtn.Parent, TabPage)
        Try
            ' Removing the page from its parent's Controls takes it out of the TabControl together
            ' with its browser.
            tabpagecurr.Parent.Controls.Remove(tabpagecurr)
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "CloseTabButtonClick")
        End Try
    End Sub
    ''' <summary>
    ''' Closes the selected tab when the mouse is released inside the rightmost TabCloseZoneSize.Width
    ''' pixels of its header, and only while its title still ends with "...".
    ''' </summary>
    Private Sub TabCloseMouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SetMainTabs.MouseUp
        Dim tabctrl As TabControl
        Dim r As Rectangle
        Dim selidx As Integer
        Try
            tabctrl = CType(SetMainTabs, TabControl)
            ' With no selected tab, SelectedTab is Nothing and this throws into the Catch.
            If tabctrl.SelectedTab.Text.EndsWith("...") = True Then
                r = tabctrl.GetTabRect(tabctrl.SelectedIndex)
                If r.Contains(e.Location) Then
                    ' For example, with a tab rectangle whose Right is 200 and a zone width of 12,
                    ' a release at any X above 188 inside the header closes the tab.
                    If e.Location.X > r.Right - (TabCloseZoneSize.Width) Then
                        ' The new selection is derived from the removed page's TabIndex rather
                        ' than its position in TabPages.
                        selidx = tabctrl.SelectedTab.TabIndex
                        SetMainTabs.TabPages.Remove(tabctrl.SelectedTab)
                        SetMainTabs.SelectedIndex = selidx - 1
                    End If
                End If
            End If
            tabctrl = Nothing
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "TabCloseMouseUp")
        End Try
    End Sub
    Private Sub TabCloseMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SetMainTabs.MouseMove
        Dim tabctrl As TabControl
        Dim r As Rectangle
        Dim g As Graphics
        Try
            tabctrl = CType(SetMainTabs, TabControl)
            If tabctrl.SelectedTab.Text.EndsWith("...") = True Then
                r = tabctrl.GetTabRect(tabctrl.SelectedIndex)
                If r.Contains(e.Location) Then
                    If e.Location.X > r.Right - (TabCloseZoneSize.Width) Then
                        g = SetMainTabs.CreateGraphics()
                        ' Draws an 11-by-11 red square ending 4 pixels short of the tab's right
                        ' edge, at a fixed 5 pixels from the control's top. It is drawn straight
                        ' onto the control, so the next repaint clears it.
                        g.DrawRectangle(Pens.Red, New Rectangle(r.Right - 15, 5, 11, 11))
                        g.Dispose()
                    End If
                End If
            End If
            tabctrl = Nothing
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "TabCloseMouseMove")
        End Try
    End Sub
    Private Sub OpenStatusInNewTab(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemOne.Click
        ExecuteBrowserCommand(18)
    End Sub
    Private Sub AddCurrentPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemK.Click
        ExecuteBrowserCommand(5)
    End Sub
    Private Sub PrintPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemTwo.Click
        ExecuteBrowserCommand(6)
    End Sub
    Private Sub PrintPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemR2.Click
        ExecuteBrowserCommand(7)
    End Sub
    Private Sub SaveAsClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ViewMenuItem.Click
        ExecuteBrowserCommand(9)
    End Sub
    Private Sub ShowEncryptionLevel(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetWebBrowser.EncryptionLevelChanged
        Try
            ' Handles the designer-placed SetWebBrowser, while run-time tab browsers use the
            ' handlers wired in OpenUrlInNewTab.
            DisplayEncryptionLevel(SetWebBrowser.EncryptionLevel, SetWebBrowser.EncryptionLevel.ToString)
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "ShowEncryptionLevel")
        End Try
    End Sub
    Private Sub OnBrowserProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles SetWebBrowser.ProgressChanged
        ' Mirrors the browser's status text into the menu item that command 18 later opens in a
        ' new tab.
        MenuItemOne.Text = SetWebBrowser.StatusText
    End Sub
    Private Sub ViewSourceClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSeven.Click
        ExecuteBrowserCommand(10)
    End Sub
    Private Sub ViewNoOp(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub RefreshIfExpiredClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemSix.Click
        ExecuteBrowserCommand(16)
    End Sub
    Private Sub RefreshCompletelyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemFive.Click
        ExecuteBrowserCommand(15)
    End Sub
    Private Sub RefreshNormalClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemFour.Click
        ExecuteBrowserCommand(14)
    End Sub

    Private Sub CopyClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemEight.Click
        ExecuteBrowserCommand(11)
    End Sub
    Private Sub PasteClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemNine.Click
        ExecuteBrowserCommand(12)
    End Sub
    Private Sub SelectAllClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemTwentySeven.Click
        ExecuteBrowserCommand(13)
    End Sub
    Private Sub ShowPrintDialogClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolsMenuItem.Click
        ExecuteBrowserCommand(8)
    End Sub
    Private Sub HandleEnterKey(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles SearchTextBox.KeyDown
        If e.KeyCode = Keys.Enter Then
            ExecuteBrowserCommand(0)
        End If
    End Sub
    Public Sub setwebvalues(ByVal webcrlt As WebBrowser)
        Try
            ' suppressscripterrors 1 suppresses script error dialogs, and browsercontextmenu 1 keeps the browser's own
            ' context menu; any other value uses ContextMenuB. IeCache 0, 1 and 2 pick the refresh
            ' mode, and other values skip the refresh.
            If AppSettings.suppressscripterrors = 1 Then
                webcrlt.ScriptErrorsSuppressed = True
            Else
                webcrlt.ScriptErrorsSuppressed = False
            End If
            If AppSettings.browsercontextmenu = 1 Then
                webcrlt.IsWebBrowserContextMenuEnabled = True
            Else
                ' The form's ContextMenuB is attached, and the built-in browser menu is turned off
                ' so it cannot appear alongside it.
                webcrlt.ContextMenuStrip = ContextMenuB
                webcrlt.IsWebBrowserContextMenuEnabled = False
            End If
            ' Each call reloads the current document when IeCache is 0 to 2, so applying settings
            ' to a loaded page also refreshes it.
            Select Case AppSettings.IeCache
                Case 0
                    webcrlt.Refresh(WebBrowserRefreshOption.Normal)
                Case 1
                    webcrlt.Refresh(WebBrowserRefreshOption.Completely)
                Case 2
                    webcrlt.Refresh(WebBrowserRefreshOption.IfExpired)
            End Select
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "setwebvalues")
        End Try
    End Sub

    'Save favourites
    Public Sub SaveIEFavourite(ByVal sdisplayname As String)
        Dim selectedNode As TreeNode = WebViewTree.SelectedNode
        Dim uritos As Uri = Nothing
        Dim ssico As Integer = 0
        Dim fullpathf As String = String.Empty
        Try
            ' Nothing is written when no node is selected.
            If Not IsNothing(selectedNode) Then
                ' A node with children is saved as one file per child, named sdisplayname, " ~
                ' index ~ " and a counter starting at 0. For example, "News" with two children
                ' gives "News ~ index ~ 0.url" and "News ~ index ~ 1.url".
                If selectedNode.Nodes.Count > 0 Then
                    For Each carrnode As TreeNode In selectedNode.Nodes
                        ' The first child that fails to parse throws and ends the loop, and files
                        ' already written stay on disk.
                        If Uri.TryCreate(carrnode.Text, UriKind.RelativeOrAbsolute, uritos) Then
                            fullpathf = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Favorites), sdisplayname + " ~ index ~ " + ssico.ToString + ".url")
                            ' The shortcut is written as an INI [InternetShortcut] section with a
                            ' URL key. Writing to an existing file name replaces that key's value.
                            WritePrivateProfileString("InternetShortcut", "URL", uritos.ToString, fullpathf)
                            ssico += 1
                        Else
                            Throw New ArgumentException("Not Supported")
                        End If
                    Next
                Else
                    If Uri.TryCreate(selectedNode.Text, UriKind.RelativeOrAbsolute, uritos) Then
                        ' A leaf node becomes a single file named sdisplayname.url in Favorites.
                        fullpathf = IO.Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.Favorites), sdisplayname + ".url")
                        WritePrivateProfileString("InternetShortcut", "URL", uritos.ToString, fullpathf)
                    Else
                        Throw New ArgumentException("Not Supported")
                    End If
                End If
            End If
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "SaveIEFavourite")
        End Try
    End Sub
    Private Sub ShowFavouritesDialogClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemI.Click
        ' The favourites dialog is shown modally through its default instance.
        frmiedialogfavs.ShowDialog()
    End Sub
    Private Sub PanelMouseNoOp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs)
    End Sub
    Private Sub ToolbarNoOp(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ShowOptionsFromBrowserMenu(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemSeventeen.Click
        frmsettings.ShowDialog()
    End Sub
    Private Sub ToggleMediaPlayer(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonThree.Click, MenuItemFourteen.Click, MenuItemFifteen.Click
        If WebBrowserPane.Visible Then
            WebBrowserPane.Visible = False
            Me.AxWindowsMediaPlayer1.Visible = True
        Else
            WebBrowserPane.Visible = True
            Me.AxWindowsMediaPlayer1.Visible = False
        End If
    End Sub
    Private Sub OpenFilesClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonOne.Click
        Dim fname As String = String.Empty
        Dim typeInfo As New ArrayList
        Dim mediaFiles As New ArrayList
        Dim valid As Uri = Nothing
        Try
            With SetOpenFileDialog
                ' Clearing FileName keeps the previous selection from being offered again.
                .FileName = String.Empty
                .Title = "Open file to continue"
                .Multiselect = True
                If .ShowDialog() = DialogResult.OK Then
                    Try
                        For Each fname In .FileNames
                            ' Element 0 of the result decides whether a file is kept. The branches
                            ' below test element 2 of the first kept file's own result.
                            typeInfo = AppSettings.filetypeinfo(fname)
                            If CType(typeInfo(0), Boolean) Then
                                mediaFiles.Add(fname)
                            End If
                        Next
                        ' Unless isuriallow is 1, the chosen files are classified and then nothing
                        ' else happens.
                        If AppSettings.isuriallow = 1 Then
                            ' With several files, only the first is tested. If it passes, it alone
                            ' is added to SetNetworkTree with the URI as key and text; otherwise
                            ' the whole list goes to refresh_RecentIEFavourites.
                            If mediaFiles.Count > 1 Then
                                ' And does not short-circuit, so element 2 is evaluated even
                                ' when TryCreate fails.
                                If Uri.TryCreate(CType(mediaFiles(0), String), UriKind.RelativeOrAbsolute, valid) And AppSettings.filetypeinfo(mediaFiles(0))(2) Then
                                    SetNetworkTree.Nodes.Add(valid.ToString, valid.ToString)
                                Else
                                    AppSettings.refresh_RecentIEFavourites(mediaFiles)
                                End If
                            ElseIf mediaFiles.Count = 1 Then
                                ' A single file opens in the web pane when it passes the same
                                ' test, and otherwise its path is handed to the media player.
                                If Uri.TryCreate(CType(mediaFiles(0), String), UriKind.RelativeOrAbsolute, valid) And AppSettings.filetypeinfo(mediaFiles(0))(2) Then
                                    WebBrowserPane.Navigate(valid)
                                Else
                                    Me.AxWindowsMediaPlayer1.URL = mediaFiles(0)
                                End If
                            End If
                        End If
                    Catch ex As Exception
                        ' The inner Catch reports classification and routing errors, and the outer
                        ' one reports dialog errors.
                        AppSettings.ShowError(ex.Message.ToString, "OpenFilesClick")
                    End Try
                End If
            End With
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "OpenFilesClick")
        End Try
    End Sub
    Private Sub RefreshPageClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemQ.Click
        ExecuteBrowserCommand(4)
    End Sub
    Private Sub GoBackClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemN2.Click
        ExecuteBrowserCommand(1)
    End Sub
    Private Sub GoForwardClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemO.Click
        ExecuteBrowserCommand(2)
    End Sub
    Private Sub NavigateToNodeClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemTwenty.Click
        Dim targetUri As Uri = Nothing
        Dim validfname As String = String.Empty
        Try
            If IsNothing(SetNetworkTree.SelectedNode) = False Then
                Me.AxWindowsMediaPlayer1.Visible = False
                ' The web pane is shown and the player hidden before the node is examined, even if
                ' navigation then fails.
                WebBrowserPane.Visible = True
                ' The node's Name (key) is used. Nodes added with a key hold the URL there, while
                ' nodes added by text alone have an empty Name and hold it in their Text.
                validfname = SetNetworkTree.SelectedNode.Name
                If validfname = String.Empty Then validfname = SetNetworkTree.SelectedNode.Text
                If validfname.StartsWith("https://") Or validfname.StartsWith("http://") Or validfname.StartsWith("about:") Then
                    WebBrowserPane.Navigate(validfname)
                Else
                    WebBrowserPane.Navigate("http://cse.google.com/cse?cx=YOUR_SEARCH_ENGINE_ID&q=" + Uri.EscapeDataString(validfname))
                End If
            End If
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString, "NavigateToNodeClick")
        End Try
    End Sub
    Private Sub HandleDeviceSyncError(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_DeviceSyncErrorEvent) Handles AxWindowsMediaPlayer1.DeviceSyncError

    End Sub
    Private Sub MediaNoOp(ByVal sender As Object, ByVal e As EventArgs) Handles AxWindowsMediaPlayer1.ErrorEvent

    End Sub
    Private Sub HandleMediaError(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MediaErrorEvent) Handles AxWindowsMediaPlayer1.MediaError

    End Sub
    Private Sub StopPlaybackClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonSix.Click, MenuItemZ.Click
        Select Case AxWindowsMediaPlayer1.playState
            ' Only paused, playing and scanning states are stopped. In any other state, both the
            ' player and ToolStripButtonSeven are left unchanged.
            Case WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanForward, WMPLib.WMPPlayState.wmppsScanReverse
                AxWindowsMediaPlayer1.Ctlcontrols.stop()
                ' The button changes to image 4 with a light-green background only when a stop was
                ' actually issued.
                ToolStripButtonSeven.ImageIndex = 4
                ToolStripButtonSeven.BackColor = Color.LightGreen
        End Select
    End Sub

End Class
