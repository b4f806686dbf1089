' Handles drag-and-drop, selection, expansion and check events for two tree views, plus drag entry
' on the music list and media player, form loading and a guarded close. Paths dropped on the
' network tree become child nodes whose key (Name) is the full path. Selecting or expanding a
' folder node lists its subfolders and its media files as children. Selecting a file node sends it
' to the browser pane or the media player. Selecting a web view node navigates SetWebBrowser to
' the node's text. Nodes are found again by these full-path keys, a "grandChildNode" placeholder
' marks a folder not yet filled, and the key "root" maps to an empty path.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Text
Imports WMPLib

Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form
    Implements WMPLib.IWMPCdrom






    Private Sub OnUnusedFormEvent(ByVal sender As Object, ByVal e As System.EventArgs)


    End Sub

    ''' <summary>
    ''' Decides, while a drag enters SetMusicList, which effect the cursor shows and whether a drop
    ''' is allowed there at all, judging only by the format of the dragged data.
    ''' </summary>
    Private Sub UpdateDropEffectForFiles(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SetMusicList.DragEnter
        Try

            ' FileDrop allows every effect and a dragged TreeNode only Move, the one effect the
            ' trees' drags allow. Anything else gets None, so no drop happens.
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then

                e.Effect = DragDropEffects.All

            ElseIf (e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False)) Then

                e.Effect = DragDropEffects.Move
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As System.Exception

            ' A failure while reading the drag data is reported through Error_handler instead of
            ' escaping into the drag loop; the second argument is only a location label.
            Error_handler(ex.Message.ToString, "frmgarvirio.vb , sub TreeNetwork_BeforeLabelEdit")

        End Try
    End Sub


    ''' <summary>
    ''' The dragged node is the drag data and only Move is offered. Both tree drop handlers leave
    ''' TreeNode data alone (their first branch is empty), so a node dragged between the trees adds
    ''' nothing.
    ''' </summary>
    Sub treenetwork_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles SetNetworkTree.ItemDrag
        SetNetworkTree.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub


    ''' <summary>
    ''' Applies a renamed label on the web view tree after the user finishes editing, and rejects a
    ''' blank one.
    ''' </summary>
    Private Sub ValidateNodeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles WebViewTree.AfterLabelEdit


        Try
            ' Or evaluates both sides. When e.Label is Nothing (an edit ended without a change),
            ' e.Label.Trim raises NullReferenceException. The empty catch below takes it, and the
            ' node stays as it was.
            If e.Label = String.Empty Or e.Label.Trim.Length = 0 Then
                MsgBox("Node name cannot be empty.", MsgBoxStyle.Information)
                ' CancelEdit puts the old text back, so a rejected name leaves the node unchanged.
                e.CancelEdit = True
                Exit Sub
            End If
            e.Node.EndEdit(False)
            ' A key that only repeated the text follows the new label; a path or the MyComputer
            ' key is kept.
            If e.Node.Name = e.Node.Text Then e.Node.Name = e.Label
            e.Node.Text = e.Label
            WebViewTree.Refresh()
            CheckUncheckAll(WebViewTree)

        Catch objnullrefex As NullReferenceException

        Catch ex As System.Exception

            Error_handler(ex.Message.ToString, "frmwebbroswer.vb , sub TweeNetWork_AfterLabelUpdate")

        End Try
    End Sub


    ''' <summary>
    ''' Uses the selected node's text as the address to open.
    ''' </summary>
    Private Sub NavigateToNodeUrl(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles WebViewTree.AfterSelect
        Dim tap As TreeNode
        Dim treeview_Control As New TreeView
        tap = e.Node
        Dim Url As Object = e.Node.Text
        Dim treeViewName As String = treeview_Control.Name
        Dim uriStuff As Uri = Nothing
        Try


            If Not IsNothing(Url) Then
                ' RelativeOrAbsolute lets almost any text parse. Plain text such as the "Webview"
                ' label of a drop-created node becomes a relative Uri and is still passed to
                ' Navigate. Any exception from Navigate goes to Error_handler.
                If Uri.TryCreate(Url, UriKind.RelativeOrAbsolute, uriStuff) Then
                    SetWebBrowser.Navigate(uriStuff)
                End If
            End If

        Catch ex As System.Exception

            Error_handler(ex.Message.ToString, "frmgarvirio.vb , sub Treewebview_AfterSelect")

        End Try

    End Sub


    ''' <summary>
    ''' The drag is started through SetNetworkTree, with a web view node as data and Move only.
    ''' </summary>
    Sub Treewebview_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles WebViewTree.ItemDrag
        SetNetworkTree.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub


    Sub Treewebview_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles WebViewTree.DragEnter

        Try
            ' Text is copied; everything else may move or copy (a file manager's drag on X11
            ' offers Copy only).
            If e.Data.GetDataPresent(DataFormats.Text) Then
                e.Effect = DragDropEffects.Copy
            Else
                e.Effect = DragDropEffects.Move Or DragDropEffects.Copy
            End If
        Catch ex As System.Exception
            Error_handler(ex.Message.ToString, "frmgarvirio.vb , sub Treewebview_DragEnter")

        End Try
    End Sub
    Sub treenetwork_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SetNetworkTree.DragEnter
        ' Every drag over the network tree may move or copy, whatever the data (a file
        ' manager's drag on X11 offers Copy only).
        e.Effect = DragDropEffects.Move Or DragDropEffects.Copy
    End Sub

    ''' <summary>
    ''' Tests the drop data formats in a fixed order: TreeNode, then FileDrop, then Text. A dragged
    ''' node therefore adds nothing, even when the drag data also carries text. Dropped paths or
    ''' text become children of the node under the pointer.
    ''' </summary>
    Sub Treewebview_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles WebViewTree.DragDrop

        Dim errArray As New ArrayList
        Dim flagArray As New ArrayList

        Try


            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim treevw As TreeView = CType(sender, TreeView)
                Dim screenPoint As Point = New Point(e.X, e.Y)
                ' e.X and e.Y are screen coordinates, and GetNodeAt needs client ones. For
                ' example, a drop at screen (500,300) on a tree whose client origin is at
                ' (400,200) tests the point (100,100).
                Dim location As Point = treevw.PointToClient(screenPoint)
                Dim dragToNode As TreeNode = CType(sender, TreeView).GetNodeAt(location)

                'add in treenode creation [root]
                If IsNothing(dragToNode) Then
                    ' Dropping onto empty space creates a new top node with key "root" and text
                    ' "Webview". Nodes.Add does not check keys, so every such drop adds one more
                    ' of these nodes.
                    dragToNode = WebViewTree.Nodes.Add("root", "Webview")
                End If

                ' FileDrop data is an array of full paths. Each one becomes a child whose key and
                ' text are both that path, with no filtering.
                Dim infoArray As String() = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
                For u As Integer = 0 To infoArray.Length - 1

                    'add them to root dragtotree
                    If IsNothing(dragToNode) Then
                        WebViewTree.Nodes.Add(infoArray(u))
                    Else
                        dragToNode.Nodes.Add(infoArray(u), infoArray(u))
                    End If


                Next

            ElseIf e.Data.GetDataPresent(DataFormats.Text) Then

                Dim treevw As TreeView = CType(sender, TreeView)
                Dim screenPoint As Point = New Point(e.X, e.Y)
                Dim location As Point = treevw.PointToClient(screenPoint)
                Dim dragToNode As TreeNode = CType(sender, TreeView).GetNodeAt(location)

                ' GetData returns Object, which is converted to String here. Because AfterSelect
                ' navigates to a node's text, a dropped URL can be opened later by selecting its
                ' node.
                Dim urlLink As String = e.Data.GetData(DataFormats.Text)


                If IsNothing(dragToNode) Then
                    WebViewTree.Nodes.Add(urlLink)
                Else
                    dragToNode.Nodes.Add(urlLink, urlLink)

                End If

            End If


        Catch ex As System.Exception
            Error_handler(ex.Message.ToString, "frmgarvirio.vb , Sub Treewebview_DragDrop")


        End Try

    End Sub


    '============================================================================================
    'Name:      treenetwork_DragDrop
    'Parameters:ByVal sender (object),ByVal e (DragEventArgs)
    'Called by: System Event
    'Calls:     Isfiles(), SetNetworkTree.*
    'Returns:   Void
    'Does:      after dropping files or folders on the TreeView, add the
    '           files and the media files of the folders and their
    '           subfolders to the node under the mouse.
    '=============================================================================================
    Sub treenetwork_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SetNetworkTree.DragDrop

        ' Receives the result of Isfiles for each file found in a dropped folder.
        Dim filterdArray As New ArrayList
        Dim errArray As New ArrayList


        Try

            ' Node drags are ignored; only dropped file-system paths are handled below.
            If e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
            ElseIf e.Data.GetDataPresent(DataFormats.FileDrop) Then
                Dim treevw As TreeView = CType(sender, TreeView)
                Dim screenPoint As Point = New Point(e.X, e.Y)
                Dim location As Point = treevw.PointToClient(screenPoint)
                Dim dragToNode As TreeNode = CType(sender, TreeView).GetNodeAt(location)

                'add in treenode creation [root]
                If IsNothing(dragToNode) Then
                    ' Same empty-space rule as the web view tree. The "root" key is later turned
                    ' into an empty path by the select and expand handlers, so this node lists no
                    ' folder.
                    dragToNode = SetNetworkTree.Nodes.Add("root", "Webview")

                End If

                Dim infoArray As String() = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
                For u As Integer = 0 To infoArray.Length - 1

                    ' A dropped file is added as-is, with no Isfiles check. Only files found
                    ' inside a dropped folder are filtered. Dropping the same file twice gives two
                    ' nodes with the same key.
                    If File.Exists(infoArray(u)) Then

                        dragToNode.Nodes.Add(infoArray(u), infoArray(u))

                    ElseIf Directory.Exists(infoArray(u)) Then

                        ' If the dropped folder itself can't be read, UnauthorizedAccessException
                        ' ends the scan of that folder only. Nodes already added stay, and the
                        ' loop goes on to the next dropped path.
                        Try
                            For Each fileName As String In System.IO.Directory.GetFiles(infoArray(u))
                                ' Isfiles gets the full path here. Entry 0 of its result, read as
                                ' a Boolean, decides whether the file is listed.
                                filterdArray = Isfiles(fileName)
                                If filterdArray(0) Then

                                    dragToNode.Nodes.Add(fileName, fileName)

                                End If
                            Next fileName

                            ' Only the folder and its direct subfolders are scanned; deeper levels
                            ' are left out, and a subfolder that can't be read is passed over.
                            For Each s As String In Directory.GetDirectories(infoArray(u))
                                Try
                                    For Each fileName As String In System.IO.Directory.GetFiles(s)
                                        filterdArray = Isfiles(fileName)
                                        If filterdArray(0) Then

                                            dragToNode.Nodes.Add(fileName, fileName)

                                        End If
                                    Next fileName
                                Catch ex As UnauthorizedAccessException
                                End Try
                            Next

                        Catch ex As UnauthorizedAccessException

                        End Try
                    End If

                Next

            End If

        Catch ex As System.Exception

            Error_handler(ex.Message.ToString, "frmgarvirio.vb , Sub Treewebview_DragDrop")

    End Try
End Sub


    ''' <summary>
    ''' Has no Handles clause and an empty body, so it does nothing unless wired up elsewhere.
    ''' </summary>
    Sub Treewebview_Dragover(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub

    Private Sub HandleNodeMouseHover(ByVal sender As Object, ByVal e As TreeNodeMouseHoverEventArgs)

    End Sub
    Sub treenetwork_Dragover(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub


    Private Sub HandleWebNodeMouseHover(ByVal sender As Object, ByVal e As TreeNodeMouseHoverEventArgs)

    End Sub


    '=============================================================================================
    'Name:      PopulateDirectoryNode
    'Parameters:ByVal sender (object),ByVal e (TreeViewEventArgs)
    'Called by: System Event
    'Calls:     Isfiles(), .=Treenetwork.*
    'Returns:   Void
    'Does:      expand current node and then
    'write name to node  and add child node [root triangle appears]
    '=============================================================================================

    Sub PopulateDirectoryNode(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles SetNetworkTree.AfterSelect


        Dim tap As TreeNode
        Dim treeview_Control As New TreeView
        tap = e.Node
        Dim treeViewName As String = treeview_Control.Name
        Dim validdirectory As Boolean = False
        Dim filterdArray As New ArrayList
        Dim titleFiles As New ArrayList

        Dim grandChildNodes() As TreeNode
        Dim direct As String
        Dim directName As String
        Dim lastBackSlash As Integer
        Dim thirdBackSlash As Integer
        Dim allDirectory() As String
        Dim directoryLast As String
        Dim directFirst As String
        Dim allFiles() As String
        Dim eachFilesFirst As String
        Dim eachFilesLast As String
        Dim lastSegment As String
        Dim uriStuff As Uri = Nothing

        Try

            ' sender is Object, so SelectedNode and Checked are resolved at run time. Only an
            ' unchecked selected node is loaded or played; selecting a checked node does nothing.
            If Not sender.selectednode.checked Then
                ' A placeholder child means the node was never filled. All children are cleared so
                ' that the placeholder doesn't stay next to the real entries. Without a
                ' placeholder, existing children are kept, and the Find by key below prevents
                ' duplicates.
                grandChildNodes = e.Node.Nodes.Find("grandChildNode", False)
                If grandChildNodes.Length > 0 Then
                    e.Node.Nodes.Clear()
                End If


                If IsNothing(e.Node.Name) Then
                    direct = e.Node.Text
                Else
                    direct = e.Node.Name
                End If


                ' The drop-created top node is keyed "root". Its empty path fails
                ' Directory.Exists, so that node goes to the file branch below.
                direct = If(direct = "root", String.Empty, direct)

                If System.IO.Directory.Exists(direct) Then
                    ' An UnauthorizedAccessException while listing ends the listing silently.
                    ' Children added before it remain.
                    Try


                        ' A subfolder is added only if no child already has its full path as key,
                        ' so reselecting a filled node adds no copies.
                        For Each directoryName As String In System.IO.Directory.GetDirectories(direct)

                            grandChildNodes = e.Node.Nodes.Find(directoryName, False)

                            If grandChildNodes.Length = 0 Then
                                Dim newNode As TreeNode

                                ' Splitting on both separators gives the last segment as the
                                ' label, e.g. "C:\Music\Rock" gives "Rock". Split always returns
                                ' at least one element.
                                allDirectory = directoryName.Split("\"c, "/"c)
                                If allDirectory.Count > 0 Then

                                    directName = allDirectory(allDirectory.Count - 1)
                                    directFirst = directoryName

                                Else
                                    directName = directoryName
                                    directFirst = directoryName

                                End If

                                newNode = e.Node.Nodes.Add(directFirst, directName)
                                ' Folders get image 0 here and in LoadDirectoryChildren. Files get
                                ' 5 or 8 here and 1 in LoadDirectoryChildren.
                                newNode.ImageIndex = 0


                                Try

                                    ' A placeholder is added only when the subfolder has
                                    ' subfolders of its own; this is what gives the node an expand
                                    ' glyph. A subfolder holding only files, or one that can't be
                                    ' read (empty Catch), gets none.
                                    If System.IO.Directory.GetDirectories(directoryName).Length <> 0 Then
                                        newNode.Nodes.Add("grandChildNode", String.Empty)
                                    End If


                                Catch
                                End Try

                                newNode = Nothing

                            End If
                        Next


                        If IsNothing(e.Node.Name) Then
                            directoryLast = e.Node.Text
                        Else
                            directoryLast = e.Node.Name
                        End If
                        directoryLast = If(directoryLast = "root", String.Empty, directoryLast)

                        For Each FilesName As String In System.IO.Directory.GetFiles(directoryLast)

                            allFiles = FilesName.Split("\"c, "/"c)
                            If allFiles.Count > 0 Then

                                eachFilesLast = allFiles(allFiles.Count - 1)
                                eachFilesFirst = FilesName
                            Else
                                eachFilesLast = FilesName
                                eachFilesFirst = FilesName
                            End If

                            thirdBackSlash = eachFilesLast.LastIndexOf("")

                            lastSegment = eachFilesLast.Substring(thirdBackSlash + 1, eachFilesLast.Length - (thirdBackSlash + 1))
                            ' Here Isfiles receives the bare file name. Elsewhere it receives the
                            ' full path.
                            filterdArray = Isfiles(eachFilesLast)
                            ' In the Isfiles result, entry 0 decides whether the file is added (once:
                            ' a file already listed by its key is skipped) and entry 2 chooses image 5 or 8.
                            If filterdArray(0) And e.Node.Nodes.Find(eachFilesFirst, False).Length = 0 Then
                                Dim newfileNameNode As TreeNode
                                newfileNameNode = e.Node.Nodes.Add(eachFilesFirst, eachFilesLast)
                                If filterdArray(2) Then
                                    newfileNameNode.ImageIndex = 5
                                Else
                                    newfileNameNode.ImageIndex = 8
                                End If
                                newfileNameNode.Expand()
                            End If
                        Next

                        ' BeginUpdate followed at once by EndUpdate makes the tree redraw once
                        ' after the new children are added.
                        sender.BeginUpdate()
                        sender.EndUpdate()

                    Catch ex As UnauthorizedAccessException

                    End Try
                Else

                    ' The path is not an existing folder, so it is treated as a file. The last
                    ' segment after a backslash is taken, e.g. "C:\Music\a.mp3" gives "a.mp3".
                    ' With no backslash, LastIndexOf returns -1 and the whole string is kept.
                    lastBackSlash = direct.LastIndexOf("\")

                    lastSegment = direct.Substring(lastBackSlash + 1, direct.Length - (lastBackSlash + 1))
                    filterdArray = Isfiles(direct)
                    If filterdArray(0) Then

                        validdirectory = True
                    End If

                    ' Playback happens only when Isfiles accepts the path and playonclick or
                    ' playondoubleclick equals 1.
                    If validdirectory = True And (playonclick = 1 Or playondoubleclick = 1) Then

                        ' And evaluates both operands. Entry 2 of the Isfiles result sends the
                        ' file to WebBrowserPane; this is the same entry that chose image 5 over 8
                        ' when the file was listed.
                        If Uri.TryCreate(direct, UriKind.RelativeOrAbsolute, uriStuff) And filterdArray(2) Then

                            WebBrowserPane.Navigate(uriStuff)

                            ' Showing the browser pane hides the player. The reverse switch
                            ' happens only in the player branch, and only when addtolistonplay is
                            ' 1.
                            If Not WebBrowserPane.Visible Then
                                WebBrowserPane.Visible = True

                                AxWindowsMediaPlayer1.Visible = False
                            End If


                        Else
                            ' Setting URL loads the file into the player, which also starts it
                            ' when the player's autoStart setting is on.
                            AxWindowsMediaPlayer1.URL = direct
                            ' The player URL is set in every case. The title list and the switch
                            ' back from the browser pane happen only when addtolistonplay is 1.
                            If addtolistonplay = 1 Then
                                ' titleFiles is created anew on each selection, so DispTitle
                                ' always receives a list holding just this one path.
                                titleFiles.Add(direct)
                                DispTitle(titleFiles)

                                If WebBrowserPane.Visible Then
                                    WebBrowserPane.Visible = False
                                    AxWindowsMediaPlayer1.Visible = True

                                End If

                            End If


                        End If

                    End If


                End If
            End If
        Catch ex As System.Exception
            Error_handler(ex.Message.ToString, "frmgarvirio.vb , sub Treenetwork_BeforeExpand")
        End Try

    End Sub


    '=============================================================================================
    'Name:      LoadDirectoryChildren
    'Parameters:ByVal sender (object),ByVal e (TreeViewCancelEventArgs)
    'Called by: System Event
    'Calls:     TreeNetwork.***
    'Returns:   Void
    'Does:      when the node is not selected, add its subfolders
    '           and its files of a known extension as child nodes
    '=============================================================================================
    Private Sub LoadDirectoryChildren(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles SetNetworkTree.BeforeExpand
        Dim grandChildNodes() As TreeNode
        Dim directSplit() As String
        Dim direct As String = Nothing
        Dim directName As String
        Dim lastDot As Integer
        Dim extension As String


        Try

            ' The placeholder is looked up before the selection test, but it is used only when the
            ' node is not selected.
            grandChildNodes = e.Node.Nodes.Find("grandChildNode", False)

            ' A selected node is filled by PopulateDirectoryNode on AfterSelect. Expanding a node
            ' that is not selected fills it here instead. The two handlers build children with the
            ' same keys, so Find keeps them from adding a child twice.
            If Not e.Node.IsSelected Then
                If grandChildNodes.Length > 0 Then
                    e.Node.Nodes.Clear()
                End If

                If IsNothing(e.Node.Name) Then
                    direct = e.Node.Text
                Else
                    direct = e.Node.Name
                End If
                ' As in PopulateDirectoryNode, the drop-created "root" node maps to an empty path,
                ' which Directory.Exists rejects, so it gets no children here.
                direct = If(direct = "root", String.Empty, direct)
                If System.IO.Directory.Exists(direct) Then
                    Try
                        For Each directoryName As String In System.IO.Directory.GetDirectories(direct)
                            grandChildNodes = e.Node.Nodes.Find(directoryName, False)
                            If grandChildNodes.Length = 0 Then
                                Dim newNode As TreeNode
                                directSplit = directoryName.Split("\"c, "/"c)
                                If directSplit.Count > 0 Then
                                    directName = directSplit(directSplit.Count - 1)
                                    ' direct is reused to hold each subfolder's path. That is why
                                    ' the node's own path is read again from its key before its
                                    ' files are listed.
                                    direct = directoryName
                                Else
                                    directName = directoryName
                                    direct = directoryName
                                End If
                                newNode = e.Node.Nodes.Add(direct, directName)

                                ' New folder children take the parent's checked state, and Tag
                                ' stores it as a Boolean. Setting Checked on a node already in the
                                ' tree raises AfterCheck, which runs CheckChildNodes for it.
                                newNode.Checked = e.Node.Checked
                                newNode.Tag = newNode.Checked
                                newNode.ImageIndex = 0

                                Try
                                    If System.IO.Directory.GetDirectories(directoryName).Length <> 0 Then
                                        newNode.Nodes.Add("grandChildNode", String.Empty)
                                    End If


                                Catch
                                End Try

                                newNode = Nothing


                            End If

                        Next

                        If IsNothing(e.Node.Name) Then
                            direct = e.Node.Text
                        Else
                            direct = e.Node.Name
                        End If
                        direct = If(direct = "root", String.Empty, direct)

                        For Each FilesName As String In System.IO.Directory.GetFiles(direct)
                            directSplit = FilesName.Split("\"c, "/"c)
                            If directSplit.Count > 0 Then

                                directName = directSplit(directSplit.Count - 1)
                                ' direct now holds the file's full path, and it becomes the key of
                                ' the file node.
                                direct = FilesName
                            Else
                                directName = FilesName
                                direct = FilesName
                            End If

                            ' The extension is the text after the last dot, e.g. "song.mp3" gives
                            ' "mp3". With no dot, lastDot is -1 and the whole name, e.g. "README",
                            ' is compared.
                            lastDot = directName.LastIndexOf(".")
                            extension = directName.Substring(lastDot + 1, directName.Length - (lastDot + 1))


                            ' A file is added only when extension equals an entry of
                            ' extensionList and it is not listed by its key yet. Exit For keeps a
                            ' repeated entry from adding the file twice.
                            For i As Integer = 0 To extensionList.Count - 1
                                If extension = extensionList(i) And e.Node.Nodes.Find(direct, False).Length = 0 Then


                                    Dim newfileNameNode As TreeNode
                                    newfileNameNode = e.Node.Nodes.Add(direct, directName)

                                    ' File nodes are not given the parent's checked state, so they
                                    ' start unchecked, and Tag records that False.
                                    newfileNameNode.Tag = newfileNameNode.Checked

                                    newfileNameNode.ImageIndex = 1

                                    Exit For

                                End If
                            Next


                        Next

                    Catch ex As System.UnauthorizedAccessException

                    End Try

                End If

            End If


        Catch ex As System.Exception

            Error_handler(ex.Message.ToString, "frmgarvirio.vb , sub Treenetwork_BeforeCollapse")

        End Try

    End Sub


    'in Treenetwork, Node.checked if the parent node is set, its child node  touched checked propertied was changed.
    Private Sub CheckChildNodes(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles SetNetworkTree.AfterCheck
        ' Each child's Checked change raises AfterCheck again, so the new state cascades down
        ' through every descendant already loaded. The handler also runs for changes made in code,
        ' such as on new folder children.
        Dim childnode As TreeNode

        For Each childnode In e.Node.Nodes
            childnode.Checked = e.Node.Checked
        Next

    End Sub

    ''' <summary>
    ''' Has an empty body and no Handles clause.
    ''' </summary>
    Private Sub OnTreeNodeCheckedChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs)


    End Sub

    Private Sub ConfirmCloseWhileBusy(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Before the form closes, asks about stopping a rip or burn that is in progress. A No
        ' keeps the form open.
        Dim ripDrive As WMPLib.IWMPCdrom
        ' The drive is looked up by the combo text without its trailing backslash, e.g. "E:\"
        ' gives "E:". An empty text finds no drive.
        ripDrive = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(cdRomComboBox.Text.TrimEnd("\"c))
        Dim cdromB As WMPLib.IWMPCdromBurn = Nothing
        Dim cdromR As WMPLib.IWMPCdromRip
        ' The drive found for ripping is assigned to an IWMPCdromRip variable, which casts it to
        ' the rip interface; ripState and stopRip are read through that cast.
        cdromR = ripDrive
        Dim result As Integer = 0


        ' The burn drive is looked up only when the burn combo doesn't show "No drive". Otherwise
        ' cdromB stays Nothing and the burn check below is skipped.
        If Not burnCdComboBox.Text.Contains("No drive") Then

            cdromB = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(burnCdComboBox.Text.TrimEnd("\"c))

        End If


        ' Rip is checked before burn. When both prompts appear, a No to either keeps the window
        ' open.
        If Not IsNothing(cdromR) AndAlso cdromR.ripState = WMPLib.WMPRipState.wmprsRipping Then

            result = MsgBox("Ripping is in process. Do you want to stop it?", MsgBoxStyle.YesNo)

            If result = vbYes Then

                cdromR.stopRip()
                e.Cancel = False

            ElseIf result = vbNo Then

                e.Cancel = True

            End If

        End If

        If Not IsNothing(cdromB) Then
            ' Erasing counts as busy too, so closing during an erase also asks first.
            If cdromB.burnState = WMPLib.WMPBurnState.wmpbsBurning Or cdromB.burnState = WMPLib.WMPBurnState.wmpbsErasing Then

                result = MsgBox("Burning is in process. Do you want to stop it?", MsgBoxStyle.YesNo)

                If result = vbYes Then

                    ' After stopBurn, closing goes on unless the rip prompt above was answered No.
                    cdromB.stopBurn()
                ElseIf result = vbNo Then

                    e.Cancel = True
                End If
            End If
        End If


    End Sub


    ''' <summary>
    ''' When the form loads, attaches the player's context menu and switches the three list views to
    ''' Details, so that their columns are shown.
    ''' </summary>
    Private Sub ApplyDetailsView(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        'Set the context menu
        AxWindowsMediaPlayer1.ContextMenuStrip = Me.mnumediaplayer

        SetMusicList.View = View.Details
        TrackList.View = View.Details
        FileList.View = View.Details

    End Sub

    ''' <summary>
    ''' Any mouse button pressed on the music list makes these three menu items visible. Nothing
    ''' here hides them again.
    ''' </summary>
    Private Sub ShowListMenuItems(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SetMusicList.MouseDown

        SetOptionsMenuItem.Visible = True
        SetExitMenuItem.Visible = True
        MenuItemR.Visible = True

    End Sub


    Private Sub OnSpareEvent(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Decides the drop effect when a drag enters the media player, by the format of the dragged
    ''' data.
    ''' </summary>
    Private Sub UpdateDropEffectAll(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles AxWindowsMediaPlayer1.DragEnter
        Try
            ' Here a dragged TreeNode gets every effect, unlike the tree handler, which allows
            ' only Move.
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.All
            ElseIf e.Data.GetDataPresent("System.Windows.Forms.TreeNode", False) Then
                e.Effect = DragDropEffects.All
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As System.Exception

            Error_handler(ex.Message.ToString, "frmgarvirio.vb , sub axmwp_Dragenter")

        End Try
    End Sub

End Class
