' Runs the burn and folder-browsing side of the form. A folder tree is filled on demand from the
' file system, files and tree nodes dropped on the list become burn entries, and the checked list
' items are totalled into AppSettings. Tree nodes use their full path as key and the last path
' segment as label. A folder with subfolders gets a placeholder child so it shows an expand glyph,
' and that placeholder is cleared when the node is selected or expanded. Drops collect paths in
' the shared AppSettings.strbrowsefiletypes list, which is cleared before and after each drop.
' Other handlers map player open states to a title label, gate the burn buttons when certain tabs
' open, and forward menu clicks to ExecuteBrowserCommand as numeric codes.
Imports WMPLib

Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form
    Implements IWMPCdrom


    ''' <summary>
    ''' Calls ExecuteBrowserCommand(19) on every tab change, before any check. Only tabs 1 and 2
    ''' test AppSettings.GrantAccess. Without it, a critical message shows and both burn buttons are
    ''' disabled. With it, both are enabled again, so a later visit after the flag changes restores
    ''' them. On other tabs the buttons keep their last state.
    ''' </summary>
    Private Sub OnMainTabChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetMainTabs.SelectedIndexChanged

        ExecuteBrowserCommand(19)

        Select Case SetMainTabs.SelectedIndex
            Case 1, 2
                If AppSettings.GrantAccess = False Then
                    MsgBox(ResourceStrings2.cl(1477221642), MsgBoxStyle.Critical)
                    Me.ToolStripButtonFour.Enabled = False
                    Me.burnSelectedButton.Enabled = False
                Else
                    Me.ToolStripButtonFour.Enabled = True
                    Me.burnSelectedButton.Enabled = True
                End If
        End Select

    End Sub

    Private Sub OnPanelResize(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnTabChanged(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Fills the selected folder node with its subfolders and with the files that mediumplayerinfo
    ''' accepts. Unlike LoadDirectoryNodes, it also expands each added file node and then calls a
    ''' member on the sender.
    ''' </summary>
    Private Sub ExpandDirectoryNode(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FolderTree.AfterSelect
        Dim treefolderlist As ArrayList
        Dim burnnodes As ArrayList
        Dim textcheck As Boolean
        Dim parentnode As TreeNode
        Dim positionindex As Integer
        Dim uiNode As TreeNode
        Dim tempbrowsertree As New TreeView()
        Dim orgparentnodename As String
        Dim filenamefind As String
        Dim fileExtension As String
        Dim foldernamewithpath As String
        Dim origextension As Object
        Dim parentnodenamewithpath As String
        Dim foldername1 As String
        Dim filename1 As String()
        Dim folderfile As TreeNode()

        parentnode = e.Node
        ' Reads a nested property of the sender by late binding, so the member names are resolved
        ' at run time and a wrong name throws into the outer Catch.
        origextension = CallByName(CallByName(sender, ResourceStrings2.cl(1477241697), CallType.Get), ResourceStrings2.cl(1477241740), CallType.Get)
        orgparentnodename = tempbrowsertree.Name
        textcheck = False
        treefolderlist = New ArrayList()
        burnnodes = New ArrayList()
        Try
            ' The whole fill is skipped when this late-bound property of the sender converts to
            ' True.
            If Not CallByName(CallByName(sender, ResourceStrings2.cl(1477241697), CallType.Get), ResourceStrings2.cl(1477239882), CallType.Get) Then
                ' Searches only direct children for the placeholder key. Children are cleared only
                ' when the placeholder is present, so an already filled node keeps its entries and
                ' the key checks below stop duplicates.
                folderfile = e.Node.Nodes.Find(ResourceStrings2.cl(1477239899), False)
                If (folderfile.Length > 0) Then
                    e.Node.Nodes.Clear()
                End If
                ' The node key holds the full path. Text is used only when the key is Nothing.
                If (IsNothing(e.Node.Name)) Then
                    parentnodenamewithpath = e.Node.Text
                Else
                    parentnodenamewithpath = e.Node.Name
                End If

                ' Removes a fixed marker text from the path before it touches the file system.
                parentnodenamewithpath = parentnodenamewithpath.Replace(ResourceStrings2.cl(1477221519), String.Empty)

                If System.IO.Directory.Exists(parentnodenamewithpath) Then
                    Try
                        For Each filename In System.IO.Directory.GetDirectories(parentnodenamewithpath)

                            folderfile = e.Node.Nodes.Find(filename, False)

                            If folderfile.Length = 0 Then
                                ' Splits on both slash kinds and keeps the last segment as the
                                ' label. For example, "C:\Music\Live" gives "C:", "Music", "Live",
                                ' so the label is "Live" and the key is the full path.
                                filename1 = filename.Split("\"c, "/"c)

                                If filename1.Count > 0 Then
                                    filenamefind = filename1(filename1.Count - 1)
                                    orgparentnodename = filename
                                Else
                                    filenamefind = filename
                                    orgparentnodename = filename
                                End If
                                ' The first argument becomes the node key that later Find calls
                                ' match. The second is the visible text.
                                uiNode = e.Node.Nodes.Add(orgparentnodename, filenamefind)
                                uiNode.ImageIndex = 0
                                Try
                                    ' Only probes whether the subfolder has subfolders of its own,
                                    ' to decide on the placeholder child. Errors here, such as a
                                    ' denied folder, are swallowed, so that folder just shows no
                                    ' expand glyph.
                                    If System.IO.Directory.GetDirectories(filename).Length <> 0 Then
                                        uiNode.Nodes.Add(ResourceStrings2.cl(1477239899), String.Empty)
                                    End If
                                Catch

                                End Try
                                uiNode = Nothing
                            End If

                        Next
                        If IsNothing(e.Node.Name) Then
                            parentnodenamewithpath = e.Node.Text
                        Else
                            parentnodenamewithpath = e.Node.Name
                        End If
                        parentnodenamewithpath = parentnodenamewithpath.Replace(ResourceStrings2.cl(1477221519), String.Empty)
                        ' Files are listed after all folders, so folders come first under the
                        ' node.
                        For Each filename In System.IO.Directory.GetFiles(parentnodenamewithpath)
                            filename1 = filename.Split("\"c, "/"c)
                            If filename1.Count > 0 Then
                                foldername1 = filename1(filename1.Count - 1)
                                foldernamewithpath = filename
                            Else
                                foldername1 = filename
                                foldernamewithpath = filename
                            End If
                            ' The extension starts after the last separator. If there is none,
                            ' LastIndexOf gives -1, and Substring(0, length) takes the whole name.
                            positionindex = foldername1.LastIndexOf(ResourceStrings2.cl(1477239913))
                            fileExtension = foldername1.Substring(positionindex + 1, foldername1.Length - (positionindex + 1))
                            treefolderlist = AppSettings.mediumplayerinfo(foldername1)
                            ' A file gets a node only when the first entry of the list from
                            ' mediumplayerinfo converts to True and no node has its key yet.
                            If treefolderlist.Item(0) AndAlso e.Node.Nodes.Find(foldernamewithpath, False).Length = 0 Then
                                uiNode = e.Node.Nodes.Add(foldernamewithpath, foldername1)
                                ' Image index 31 marks file nodes; folder nodes use 0.
                                uiNode.ImageIndex = 31
                                uiNode.Expand()
                            End If
                        Next
                        ' Runs after both loops, but only when listing finished without an access
                        ' error.
                        CallByName(CallByName(sender, ResourceStrings2.cl(1477241697), CallType.Get), ResourceStrings2.cl(1477239905), CallType.Method)
                    Catch ex2 As UnauthorizedAccessException

                    End Try
                Else
                    ' For a path that is not a directory, such as a file node, no children are
                    ' added. Its name is only passed to mediumplayerinfo.
                    positionindex = parentnodenamewithpath.LastIndexOf(ResourceStrings2.cl(1477239913))
                    fileExtension = parentnodenamewithpath.Substring(positionindex + 1, parentnodenamewithpath.Length - (positionindex + 1))
                    treefolderlist = AppSettings.mediumplayerinfo(parentnodenamewithpath)

                End If

            End If
        Catch ex As Exception
            ' Any other failure is logged with a fixed tag, and the node keeps whatever children
            ' were added before the error.
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477221699))
        End Try

    End Sub

    ''' <summary>
    ''' Fills a node on expand with the same folder walk as ExpandDirectoryNode. Files are filtered
    ''' by an exact match of their extension against AppSettings.strmediumtypes rather than by
    ''' mediumplayerinfo.
    ''' </summary>
    Private Sub LoadDirectoryNodes(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles FolderTree.BeforeExpand
        Dim positionindex As Integer
        Dim orgparentnodename As String
        Dim pname As String
        Dim parentnodename As String()
        Dim foldername As String
        Dim foldernamewithpath As String
        Dim namesplit As String()
        Dim uiNode As TreeNode
        Dim filename As String
        Dim foldersplit As String
        Dim fileExtension As String
        Dim parentnodenamewithpath As String
        Dim folderfile As TreeNode()

        Try
            folderfile = e.Node.Nodes.Find(ResourceStrings2.cl(1477239899), False)

            ' A selected node is left alone here, so ExpandDirectoryNode on AfterSelect fills it.
            If e.Node.IsSelected = False Then
                If (folderfile.Length > 0) Then
                    e.Node.Nodes.Clear()
                End If
                If IsNothing(e.Node.Name) Then
                    pname = e.Node.Text
                Else
                    pname = e.Node.Name
                End If
                ' Same marker removal as on selection, so both handlers build identical keys and
                ' their Find checks see each other's nodes.
                pname = pname.Replace(ResourceStrings2.cl(1477221519), String.Empty)
                If (System.IO.Directory.Exists(pname)) Then
                    Try
                        For Each filename In System.IO.Directory.GetDirectories(pname)
                            folderfile = e.Node.Nodes.Find(filename, False)
                            If (folderfile.Length = 0) Then
                                parentnodename = filename.Split("\"c, "/"c)
                                If parentnodename.Count > 0 Then
                                    foldersplit = parentnodename(parentnodename.Count - 1)
                                    orgparentnodename = filename
                                Else
                                    foldersplit = filename
                                    orgparentnodename = filename
                                End If
                                uiNode = e.Node.Nodes.Add(orgparentnodename, foldersplit)
                                uiNode.ImageIndex = 0
                                Try
                                    ' Access errors while probing one subfolder only drop its
                                    ' placeholder. The loop continues with the next folder.
                                    If (System.IO.Directory.GetDirectories(filename).Length <> 0) Then
                                        uiNode.Nodes.Add(ResourceStrings2.cl(1477239899), String.Empty)
                                    End If
                                Catch

                                End Try
                                uiNode = Nothing
                            End If
                        Next
                        If IsNothing(e.Node.Name) Then
                            parentnodenamewithpath = e.Node.Text
                        Else
                            parentnodenamewithpath = e.Node.Name
                        End If
                        parentnodenamewithpath = parentnodenamewithpath.Replace(ResourceStrings2.cl(1477221519), String.Empty)
                        For Each filename In System.IO.Directory.GetFiles(parentnodenamewithpath)
                            namesplit = filename.Split("\"c, "/"c)
                            If namesplit.Count > 0 Then
                                foldername = namesplit(namesplit.Count - 1)
                                foldernamewithpath = filename
                            Else
                                foldername = filename
                                foldernamewithpath = filename
                            End If
                            ' The comparison below is ordinal and case-sensitive. A name with no
                            ' separator uses the whole name as its extension, so it matches only
                            ' an entry equal to that name.
                            positionindex = foldername.LastIndexOf(ResourceStrings2.cl(1477239913))
                            fileExtension = foldername.Substring(positionindex + 1, foldername.Length - (positionindex + 1))
                            ' A file already listed by its key is skipped, and Exit For stops at the
                            ' first matching type, so a file is added once.
                            For i As Integer = 0 To (AppSettings.strmediumtypes.Count - 1)
                                If fileExtension = AppSettings.strmediumtypes(i) AndAlso e.Node.Nodes.Find(foldernamewithpath, False).Length = 0 Then
                                    uiNode = e.Node.Nodes.Add(foldernamewithpath, foldername)
                                    uiNode.ImageIndex = 31
                                    Exit For
                                End If
                            Next
                        Next
                    Catch ex2 As UnauthorizedAccessException

                    End Try
                End If
            End If
        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477221734))
        End Try

    End Sub

    ''' <summary>
    ''' Passes the TreeNode itself as drag data. HandleFileDrop reads it back by the TreeNode type.
    ''' </summary>
    Public Sub treeburn_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles FolderTree.ItemDrag
        Me.FolderTree.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' Accepts every drag over the tree as a move, whatever its data.
    ''' </summary>
    Public Sub treeburn_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FolderTree.DragEnter
        e.Effect = DragDropEffects.Move
    End Sub

    Public Sub treeburn_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub

    Public Sub treeburn_Dragover(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub

    ''' <summary>
    ''' Setting Checked on each child raises AfterCheck for that child too, so the check state
    ''' cascades through the whole subtree, one level per call.
    ''' </summary>
    Private Sub PropagateCheckToChildren(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles FolderTree.AfterCheck
        Dim node As TreeNode
        For Each node In e.Node.Nodes ' set node's children same as node
            node.Checked = e.Node.Checked
        Next

    End Sub

    ''' <summary>
    ''' Shell file drops and one named format are accepted. Any other data gets None, so no DragDrop
    ''' follows on the list.
    ''' </summary>
    Private Sub UpdateFileListDragEffect(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileList.DragEnter

        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.All
            ElseIf e.Data.GetDataPresent(ResourceStrings2.cl(1477241547), False) Then
                e.Effect = DragDropEffects.All
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477221770))
        End Try

    End Sub

    ''' <summary>
    ''' Turns dropped tree nodes or shell paths into burn entries. Paths gather in
    ''' AppSettings.strbrowsefiletypes and are passed to addburnfiles in one call.
    ''' </summary>
    Private Sub HandleFileDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles FileList.DragDrop
        Dim burndraglist As New ArrayList()
        Dim foldertreenode As TreeNode
        Dim folderfilenode As TreeNode
        Dim subfolderfilenode As TreeNode
        Dim draggedPath As String
        Dim folderfilesarray As String()
        Dim filecounter As Integer

        Try
            Cursor.Current = Cursors.WaitCursor
            ' Clears the shared list first, so paths left from an earlier drop or browse are not
            ' burned again.
            AppSettings.strbrowsefiletypes.Clear()

            If e.Data.GetDataPresent(GetType(System.Windows.Forms.TreeNode)) Then
                foldertreenode = DirectCast(e.Data.GetData(GetType(System.Windows.Forms.TreeNode)), TreeNode)
                draggedPath = foldertreenode.Name
                ' A folder key is handed to getfileslist with False. A file key is added directly.
                If System.IO.Directory.Exists(draggedPath) Then

                    getfileslist(draggedPath, False)
                Else

                    If System.IO.File.Exists(draggedPath) Then
                        AppSettings.strbrowsefiletypes.Add(draggedPath)
                    Else
                        ' A node whose key is neither a file nor a folder is not used itself. Only
                        ' its direct children are checked, each as a file or a folder.
                        For Each folderfilenode In foldertreenode.Nodes
                            If System.IO.File.Exists(folderfilenode.Name) Then
                                AppSettings.strbrowsefiletypes.Add(folderfilenode.Name)
                            ElseIf System.IO.Directory.Exists(folderfilenode.Name) Then

                                getfileslist(folderfilenode.Name, False)
                            End If
                            For Each subfolderfilenode In folderfilenode.Nodes
                            Next
                        Next
                    End If
                End If
            Else
                ' Shell drops arrive as a string array. Each entry is a file, which is added, or a
                ' folder, which goes to getfileslist. Entries that are neither are ignored.
                folderfilesarray = DirectCast(e.Data.GetData(ResourceStrings2.cl(1477241822), False), String())
                For filecounter = 0 To folderfilesarray.Length - 1
                    If System.IO.File.Exists(folderfilesarray(filecounter)) Then

                        AppSettings.strbrowsefiletypes.Add(folderfilesarray(filecounter))
                    ElseIf System.IO.Directory.Exists(folderfilesarray(filecounter)) Then

                        getfileslist(folderfilesarray(filecounter), False)
                    End If
                Next
            End If
            ' addburnfiles is called only when something was collected. After it, the totals are
            ' recomputed and the shared list is cleared for the next drop.
            If AppSettings.strbrowsefiletypes.Count > 0 Then

                AppSettings.addburnfiles(AppSettings.strbrowsefiletypes)
                burnfilesamountdisplay()
                AppSettings.strbrowsefiletypes.Clear()
            End If
            Cursor.Current = Cursors.Arrow
        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477221804))
        End Try

    End Sub

    ''' <summary>
    ''' DoDragDrop runs on the form with the list item as data, and it returns only after the drag
    ''' ends.
    ''' </summary>
    Public Sub lstvwburn_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles FileList.ItemDrag
        Dim itemdraggedthenDropped As String
        Me.DoDragDrop(e.Item, DragDropEffects.Move)
        itemdraggedthenDropped = Nothing
        itemdraggedthenDropped = itemdraggedthenDropped + CallByName(e.Item, ResourceStrings2.cl(1477241740), CallType.Get).ToString()
    End Sub

    Private Sub OnPageEnter(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Casts the player control to its video settings interface. Only nType 0 is handled, so it
    ''' sets brightness, and any other value does nothing.
    ''' </summary>
    Private Sub SetBrightness(ByVal nType As Integer, ByVal nNewVal As Integer)
        Dim videosettings As WMPVideoSettingsCtrl = DirectCast(AxWindowsMediaPlayer1, WMPVideoSettingsCtrl)
        Select nType
            Case 0
                videosettings.brightness = nNewVal
        End Select
    End Sub

    ''' <summary>
    ''' Empties the burn list and resets the stored totals directly with False, without recounting.
    ''' </summary>
    Private Sub ClearBurnList(ByVal sender As Object, ByVal e As System.EventArgs) Handles clearFileListButton.Click
        Try
            Me.FileList.Items.Clear()
            Me.FileList.Refresh()
            AppSettings.pubBrowseData(AppSettings.strtotalburnfiles, False)
        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477221813))
        End Try
    End Sub

    ''' <summary>
    ''' Removes each selected item, then recounts from the remaining checked items, so the stored
    ''' totals follow the list.
    ''' </summary>
    Private Sub RemoveSelectedBurnItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonTwentyFour.Click
        Dim getselectitem As ListViewItem
        Try
            For Each getselectitem In Me.FileList.SelectedItems
                getselectitem.Remove()
            Next
            Me.FileList.Refresh()
            burnfilesamountdisplay()
        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477221851))
        End Try

    End Sub

    ''' <summary>
    ''' Each check or uncheck of a list item recomputes the stored totals from every checked item.
    ''' </summary>
    Private Sub OnBurnItemsChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles FileList.ItemChecked

        burnfilesamountdisplay()

    End Sub

    Private Sub OnPreviewClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnFormPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    Private Sub OnPanelPaint(ByVal sender As Object, ByVal e As System.Windows.Forms.PaintEventArgs)

    End Sub

    ''' <summary>
    ''' Maps the player's numeric open-state codes to a label text. Any code not listed falls to the
    ''' default text, so the label always changes.
    ''' </summary>
    Private Sub OnOpenStateChanged(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_OpenStateChangeEvent) Handles AxWindowsMediaPlayer1.OpenStateChange
        Try

            Select Case e.newState
                Case 14
                    SetTitleLabel.Text = ResourceStrings2.cl(1477221885)
                Case 18
                    SetTitleLabel.Text = ResourceStrings2.cl(1477221894)
                Case 16
                    SetTitleLabel.Text = ResourceStrings2.cl(1477221923)
                Case 8
                    SetTitleLabel.Text = ResourceStrings2.cl(1477221958)
                Case 10
                    SetTitleLabel.Text = ResourceStrings2.cl(1477221971)
                Case 11
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222005)
                Case 9
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222017)
                Case 13
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222061)
                Case 20
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222073)
                Case 21
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222095)
                Case 7
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222097)
                Case 1
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222138)
                Case 3
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222146)
                Case 4
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222183)
                Case 2
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222217)
                Case 5
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222224)
                Case 6
                    SetTitleLabel.Text = ResourceStrings2.cl(1477222271)
                Case Else
                    SetTitleLabel.Text = ResourceStrings2.cl(1477245992)
            End Select

        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477222278))
        End Try


    End Sub

    ''' <summary>
    ''' Builds one string per checked item, from its second column, a fixed separator and its text.
    ''' An item without a second column throws, and the error is logged.
    ''' </summary>
    Public Function burnfilesamountdisplay() As ArrayList
        Dim burnfilesincluded As New ArrayList()
        Dim burnbreifinfo As New ArrayList()
        Dim fileName, fileBytes As String
        Dim selectedItem As ListViewItem
        Try
            For Each selectedItem In Me.FileList.CheckedItems
                fileName = selectedItem.Text
                fileBytes = selectedItem.SubItems.Item(1).Text
                burnfilesincluded.Add(fileBytes + ResourceStrings2.cl(1477240129) + fileName)
            Next
            ' The stored totals are cleared first, the same step ClearBurnList uses. With nothing
            ' checked they stay cleared and an empty list is returned.
            AppSettings.pubBrowseData(AppSettings.strtotalburnfiles, False)
            If burnfilesincluded.Count > 0 Then
                ' Stores the built list. The returned value is what pubBrowseData gives back on
                ' read, not the local list itself.
                AppSettings.pubBrowseData(AppSettings.strtotalburnfiles, burnfilesincluded)
                burnbreifinfo = AppSettings.pubBrowseData(AppSettings.strtotalburnfiles)
            End If
            Return burnbreifinfo
        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477222330))
            Return burnbreifinfo
        End Try
    End Function

    ''' <summary>
    ''' Setting Value to 0 throws if a bar's Minimum is above 0.
    ''' </summary>
    Public Sub resetripvalues()
        Me.TrackBarA.Value = 0
        Me.VolumeBar.Value = 0
        Me.StatusLabelHl.Text = String.Empty
        Me.LabelA.Text = String.Empty
        Me.LabelM.Text = String.Empty
        Me.LabelB.Text = String.Empty
    End Sub

    Private Sub OnGoBackClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Code 1 is sent on back; OnGoForwardClick sends code 2.
        ExecuteBrowserCommand(1)

    End Sub

    Private Sub OnGoForwardClick(ByVal sender As Object, ByVal e As System.EventArgs)

        ExecuteBrowserCommand(2)

    End Sub

    Private Sub OnListDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub

    ''' <summary>
    ''' Records the caret position and marks a drag as pending. StartPendingDragCopy and
    ''' RestoreSelection both rely on these fields.
    ''' </summary>
    Private Sub OnTextMouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SetSearchComboBox.MouseDown
        _dragPending = True
        _currentTrack = Me.SetSearchComboBox.SelectionStart
    End Sub

    Private Sub OnSettingsChanged(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' Only the first mouse move after a press can start a drag, because the flag is cleared on
    ''' every move.
    ''' </summary>
    Private Sub StartPendingDragCopy(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SetSearchComboBox.MouseMove

        ' And evaluates both operands, so allowdrag is called even when no drag is
        ' pending.
        If _dragPending And AppSettings.allowdrag = 1 Then
            ' Calls a method on the combo box by late binding, passing one of its own properties
            ' as data, with Copy as the allowed effect.
            CallByName(sender, ResourceStrings2.cl(1477222367), CallType.Method, CallByName(sender, ResourceStrings2.cl(1477222376), CallType.Get), DragDropEffects.Copy)
        End If

        _dragPending = False
    End Sub

    ''' <summary>
    ''' Puts the selection start back where the press found it and keeps the current length, so
    ''' clicking or dragging leaves the caret where it was.
    ''' </summary>
    Private Sub RestoreSelection(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SetSearchComboBox.MouseUp
        Try
            Me.SetSearchComboBox.Select(_currentTrack, Me.SetSearchComboBox.SelectionLength)
        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477222371))
        End Try
    End Sub

    Private Sub OnNoticeClick(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    Private Sub OnNavigateClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemB.Click
        ' Menu clicks forward numeric codes: 0 here, 4 for refresh, 3 for stop.
        ExecuteBrowserCommand(0)
    End Sub

    Private Sub OnRefreshPageClick(ByVal sender As Object, ByVal e As System.EventArgs)
        ExecuteBrowserCommand(4)
    End Sub

    Private Sub OnStopPageClick(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemP.Click
        ExecuteBrowserCommand(3)
    End Sub

    Private Sub OnLabelEditStart(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub

    ''' <summary>
    ''' Cancels a label edit when one property of the sender's member equals a fixed text, or when
    ''' another property, in upper case, contains it. Or evaluates both sides, so both properties
    ''' are read each time.
    ''' </summary>
    Private Sub CheckNodeLabelEditAllowed(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles WebViewTree.BeforeLabelEdit
        Try
            If CallByName(CallByName(sender, ResourceStrings2.cl(1477241697), CallType.Get), ResourceStrings2.cl(1477239290), CallType.Get) = ResourceStrings2.cl(1477220359) Or CallByName(CallByName(sender, ResourceStrings2.cl(1477241697), CallType.Get), ResourceStrings2.cl(1477239327), CallType.Get).ToString.ToUpper.Contains(ResourceStrings2.cl(1477220359)) Then
                MsgBox(ResourceStrings2.cl(1477220378), MsgBoxStyle.Information)
                e.CancelEdit = True
            End If
        Catch ex As Exception
            AppSettings.errmsgboxlog(ex.Message.ToString, ResourceStrings2.cl(1477220456))
        End Try

    End Sub

    Private Sub OnShowAbout(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemJ.Click

        ' Opens the page stored in AppSettings.blankpage in a new tab.
        OpenUrlInNewTab(AppSettings.blankpage)

    End Sub

End Class
