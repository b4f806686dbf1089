' Manages the form's music list and folder tree, and reacts to the media player control. Dropped
' or selected paths are gathered in the shared OpensubFoldersloaded list, passed once to
' opensubfolders and then cleared. Each music-list row holds the file name in its Text and the
' folder in SubItems(3), and the handlers rebuild the full path by joining the two with "\". The
' playlist submenus are rebuilt each time the list's context menu opens, and the clicked item's
' text names the target playlist. Play-state events start or stop the progress timer, refresh the
' details display and set the title label.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text
Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form
    Implements WMPLib.IWMPCdrom



    ''' <summary>
    ''' Accepts either a TreeNode dragged inside the form or a shell file drop. A tree node whose
    ''' Name is neither an existing folder nor an existing file is treated as a container, and only
    ''' its direct children are examined. A single file from the tree is added only when
    ''' mediafileinfo's first element is true. Files from child nodes and from shell drops are added
    ''' without that check.
    ''' </summary>
    Private Sub HandleDragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SetMusicList.DragDrop, AxWindowsMediaPlayer1.DragDrop
        ' Replaced by the ArrayList that mediafileinfo returns. Only element 0 is read, as a
        ' pass/fail flag.
        Dim _codecCheck As New ArrayList

        Dim _FolderOrFileInTree As System.Windows.Forms.TreeNode
        Dim _folderorfile As String
        Try
            ' Clearing first means paths left over from an earlier run that threw before the clear
            ' at the end are not opened again.
            OpensubFoldersloaded.Clear()
            Cursor.Current = Cursors.WaitCursor
            If e.Data.GetDataPresent(GetType(TreeNode)) Then

                _FolderOrFileInTree = CType(e.Data.GetData(GetType(TreeNode)), TreeNode)
                _folderorfile = _FolderOrFileInTree.Name
                ' The folder test comes before the file test, so a folder path always goes to
                ' getfileslist with True.
                If Directory.Exists(_folderorfile) Then
                    getfileslist(_folderorfile, True)
                ElseIf File.Exists(_folderorfile) Then
                    _codecCheck = mediafileinfo(_folderorfile)
                    If _codecCheck(0) Then OpensubFoldersloaded.Add(_folderorfile)
                Else
                    Dim childNode As System.Windows.Forms.TreeNode
                    For Each childNode In _FolderOrFileInTree.Nodes
                        If File.Exists(childNode.Name) Then
                            OpensubFoldersloaded.Add(childNode.Name)
                        ElseIf Directory.Exists(childNode.Name) Then
                            getfileslist(childNode.Name, True)
                        End If
                        Dim grandChildNode As System.Windows.Forms.TreeNode
                        For Each grandChildNode In childNode.Nodes
                        Next
                    Next
                End If

            Else

                ' GetData with False asks for the FileDrop format without conversion. If the drop
                ' carries neither a TreeNode nor files, this yields Nothing, and the .Length below
                ' throws into the Catch, which only logs.
                Dim _droppedPaths() As String = CType(e.Data.GetData(DataFormats.FileDrop, False), String())
                Dim _i As Integer
                For _i = 0 To _droppedPaths.Length - 1

                    If File.Exists(_droppedPaths(_i)) Then
                        OpensubFoldersloaded.Add(_droppedPaths(_i))
                    ElseIf Directory.Exists(_droppedPaths(_i)) Then
                        getfileslist(_droppedPaths(_i), True)
                    End If

                Next
            End If

            ' opensubfolders is called only when something was gathered. Clearing afterwards
            ' leaves the shared list empty for the next drop or open command.
            If OpensubFoldersloaded.Count > 0 Then
                opensubfolders(OpensubFoldersloaded)
                OpensubFoldersloaded.Clear()
            End If

            ' Reached only when nothing threw, so the arrow cursor is restored only on the normal
            ' path.
            Cursor.Current = Cursors.Arrow
        Catch ex As Exception
            writelog(ex.Message.ToString, "form1_dragdrop()")
        End Try
    End Sub
    ''' <summary>
    ''' Starts a Move drag carrying the ListViewItem itself. DoDragDrop returns only after the drop
    ''' ends.
    ''' </summary>
    Public Sub lstmusicplay_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles SetMusicList.ItemDrag
        Me.DoDragDrop(e.Item, DragDropEffects.Move)
        Dim _subItemsText As String = Nothing
        _subItemsText = _subItemsText + e.Item.SubItems.ToString
    End Sub

    ''' <summary>
    ''' The loop overwrites name and path on every pass, so only the last selected row is played.
    ''' For example, with rows 2 and 5 selected, row 5 plays.
    ''' </summary>
    Private Sub PlaySelected(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetMusicList.DoubleClick, MenuItemTwentyFive.Click

        Dim _list As Integer
        Dim _songname As String = String.Empty
        Dim _songpath As String = String.Empty
        Try

            If SetMusicList.SelectedItems.Count > 0 Then
                For _list = 0 To SetMusicList.SelectedItems.Count - 1
                    _songname = SetMusicList.SelectedItems(_list).Text
                    _songpath = SetMusicList.SelectedItems(_list).SubItems(3).Text

                Next
                ' Rebuilds the full path from column 3 and the row text, for example "C:\Music" &
                ' "\" & "a.mp3" gives "C:\Music\a.mp3". It is then handed to the player through
                ' URL.
                AxWindowsMediaPlayer1.URL = _songpath + "\" + _songname
            End If

        Catch ex As Exception
            writelog(ex.Message.ToString, "mnuplay_click()")
        End Try
    End Sub

    ''' <summary>
    ''' Collects every row in display order, whether selected or not, and passes them to
    ''' savetoplaylist. An empty list passes an empty ArrayList.
    ''' </summary>
    Private Sub SavePlaylist(ByVal sender As Object, ByVal e As System.EventArgs) Handles savePlaylistMenuItem.Click, RecentMenuItem.Click
        Dim _files As New ArrayList
        Dim _lvi As ListViewItem
        Dim _tempstring As String = String.Empty
        Try
            With AxWindowsMediaPlayer1
                For Each _lvi In SetMusicList.Items
                    ' Same column 3 plus "\" plus Text rule that the other handlers use, so saved
                    ' entries match the paths played.
                    _files.Add(_lvi.SubItems(3).Text + "\" + _lvi.Text)
                Next

                savetoplaylist(_files)
            End With

        Catch ex As Exception
            writelog(ex.Message.ToString, "mnuselectall_click()")
        End Try
    End Sub

    ''' <summary>
    ''' Unlike SavePlaylist, nothing is saved when no row is selected.
    ''' </summary>
    Private Sub SaveSelectedItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles saveSelectedMenuItem.Click
        Dim _list As Integer
        Dim _songname As String = String.Empty
        Dim _songpath As String = String.Empty
        Dim _files As New ArrayList
        Try
            If SetMusicList.SelectedItems.Count > 0 Then
                For _list = 0 To SetMusicList.SelectedItems.Count - 1
                    _songname = SetMusicList.SelectedItems(_list).Text
                    _songpath = SetMusicList.SelectedItems(_list).SubItems(3).Text
                    _files.Add(_songpath + "\" + _songname)
                Next

                savetoplaylist(_files)
            End If
        Catch ex As Exception
            writelog(ex.Message.ToString, "mnuselect_click()")
        End Try
    End Sub
    ''' <summary>
    ''' The clicked column in e is never consulted. Each click only flips between ascending and
    ''' descending, and Sort reapplies the order.
    ''' </summary>
    Private Sub SortByColumn(ByVal sender As Object, ByVal e As System.Windows.Forms.ColumnClickEventArgs) Handles SetMusicList.ColumnClick
        Try
            If SetMusicList.Sorting = Windows.Forms.SortOrder.Ascending Then
                SetMusicList.Sorting = Windows.Forms.SortOrder.Descending
            Else
                SetMusicList.Sorting = Windows.Forms.SortOrder.Ascending
            End If
            SetMusicList.Sort()
        Catch ex As Exception
            writelog(ex.Message.ToString, "lstmusicplay_columnclick()")
        End Try
    End Sub

    ''' <summary>
    ''' The combo's selected text is used as the playlist name. If the selection is cleared,
    ''' SelectedItem is Nothing, ToString throws and the error is logged.
    ''' </summary>
    Private Sub LoadSelectedList(ByVal sender As Object, ByVal e As System.EventArgs) Handles cmdmlists.SelectedIndexChanged
        Try
            Dim _selecteditem As String
            With cmdmlists
                _selecteditem = .SelectedItem.ToString

            End With
            loadplaylists(_selecteditem)

        Catch ex As Exception
            writelog(ex.Message.ToString, "cmdmlists_selectedindexchanged()")
        End Try
    End Sub

    'this is add to lists menustrip
    Private Sub BuildListMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetListContextMenu.Opening
        ' Runs on every opening of SetListContextMenu. Clearing the dropdown first keeps the
        ' playlist names from piling up on each opening, and lets each new item get one fresh
        ' Click handler.
        Dim mmenuitem2 As New ToolStripMenuItem()
        Dim _playlists As String
        Dim _counter As Integer

        Try
            _counter = 0
            SetRemoveMenuItem.DropDownItems.Clear()
            For Each _playlists In playlists
                SetRemoveMenuItem.DropDownItems.Add(_playlists)

                ' sender.ToString in LoadClickedPlaylist returns this item's text, which is the playlist
                ' name.
                AddHandler SetRemoveMenuItem.DropDownItems(_counter).Click, AddressOf LoadClickedPlaylist
                ' Tracks the index of the item just added. This holds because the dropdown was
                ' emptied before the loop.
                _counter += 1
            Next
        Catch ex As Exception
            writelog(ex.Message.ToString, "mnuaveplaylist_opening()")
        End Try
    End Sub

    Private Sub OnListMenuOpening(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub
    ''' <summary>
    ''' Has no Handles clause and is attached at runtime by BuildListMenu to each playlist item. The
    ''' clicked item's text goes straight to loadplaylists.
    ''' </summary>
    Public Sub LoadClickedPlaylist(ByVal sender As Object, ByVal e As System.EventArgs)
        Try
            Dim selectedlists As String = sender.ToString
            loadplaylists(selectedlists)
        Catch ex As Exception
            writelog(ex.Message.ToString, "mylist_click()")
        End Try
    End Sub
    Private Sub OnSettingsMenuOpening(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub

    ''' <summary>
    ''' A second handler on the same Opening event. Both run on each opening and fill two submenus
    ''' from the same playlists collection. Items here are wired to AddSelectedToPlaylist instead of
    ''' the loader.
    ''' </summary>
    Private Sub BuildAddMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetListContextMenu.Opening
        Dim mmenuitem2 As New ToolStripMenuItem()
        Dim _playlists As String
        Dim _counter As Integer
        Try
            _counter = 0

            SetAboutMenuItem.DropDownItems.Clear()
            For Each _playlists In playlists
                SetAboutMenuItem.DropDownItems.Add(_playlists)

                AddHandler SetAboutMenuItem.DropDownItems(_counter).Click, AddressOf AddSelectedToPlaylist

                _counter += 1
            Next
        Catch ex As Exception
            writelog(ex.Message.ToString, "mnuadd_opening()")
        End Try
    End Sub
    ''' <summary>
    ''' Wired at runtime by BuildAddMenu. The clicked item's text is the target playlist name.
    ''' </summary>
    Public Sub AddSelectedToPlaylist(ByVal sender As Object, ByVal e As System.EventArgs)
        Dim selectedFiles As New ArrayList
        Dim list As Integer
        Dim _songname As String = String.Empty
        Dim _songpath As String = String.Empty
        Dim _playlist As String
        Try

            _playlist = sender.ToString

            ' With no selection, the loop is skipped, yet savelists is still called with the empty
            ' list.
            If SetMusicList.SelectedItems.Count > 0 Then
                For list = 0 To SetMusicList.SelectedItems.Count - 1
                    _songname = SetMusicList.SelectedItems(list).Text
                    _songpath = SetMusicList.SelectedItems(list).SubItems(3).Text
                    ' Builds each path the same way as the save handlers, in the order of the
                    ' selection collection.
                    selectedFiles.Add(_songpath & "\" & _songname)
                Next
            End If

            savelists(_playlist, selectedFiles)

        Catch ex As Exception
            writelog(ex.Message.ToString, "mnuadd_done_click()")
        End Try
    End Sub

    ''' <summary>
    ''' ShowDialog is modal, so the form waits here until the info dialog closes.
    ''' </summary>
    Private Sub ShowInfoDialog(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemU.Click, MenuItemThirteen.Click
        Try
            frminfo.ShowDialog()

        Catch ex As Exception
            writelog(ex.Message.ToString, "efforganize_click()")
        End Try
    End Sub

    ''' <summary>
    ''' The loop count is fixed at the start, and each pass reads and removes SelectedItems(0),
    ''' because removal shifts the next selected row to index 0. For example, with three rows
    ''' selected, three passes each remove the current first one.
    ''' </summary>
    Private Sub RemoveSelectedItems(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemR.Click
        Dim strAudio As New ArrayList
        Dim intMusic As Integer
        Dim strMusicName As String = String.Empty
        Dim strMusicPath As String = String.Empty
        Try
            If SetMusicList.SelectedItems.Count > 0 Then
                For intMusic = 0 To SetMusicList.SelectedItems.Count - 1
                    strMusicName = SetMusicList.SelectedItems(0).Text
                    strMusicPath = SetMusicList.SelectedItems(0).SubItems(3).Text
                    SetMusicList.SelectedItems(0).Remove()

                Next
            End If
        Catch ex As Exception
            writelog(ex.Message.ToString, "mnuremove_click()")
        End Try
    End Sub
    'this is for play next
    Private Sub MoveSelectedToPlayNext(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonTwenty.Click
        Dim strAudio As New ArrayList
        Dim intMusic As Integer
        Dim strMusicName As String = String.Empty
        Dim strMusicPath As String = String.Empty
        Try
            If SetMusicList.SelectedItems.Count > 0 Then
                For intMusic = 0 To SetMusicList.SelectedItems.Count - 1
                    ' Same pattern as RemoveSelectedItems: read index 0, and queue it in
                    ' _filetoplayNext before removing it so the next selection shifts down.
                    strMusicName = SetMusicList.SelectedItems(0).Text
                    strMusicPath = SetMusicList.SelectedItems(0).SubItems(3).Text
                    ' Appends in selection order, so the queue keeps the rows' top-to-bottom
                    ' order.
                    _filetoplayNext.Add(strMusicPath + "\" + strMusicName)
                    SetMusicList.SelectedItems(0).Remove()

                Next
            End If
        Catch ex As Exception
            writelog(ex.Message.ToString, "mnuremove_click()")
        End Try
    End Sub
    Private Sub OnListScroll(ByVal sender As Object, ByVal e As ScrollEventArgs)
    End Sub
    ''' <summary>
    ''' Works in two passes. The first reads the control's current playState to drive the progress
    ''' timer and the details display. The second uses e.newState only to set the title label.
    ''' </summary>
    Private Sub OnPlayStateChanged(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles AxWindowsMediaPlayer1.PlayStateChange
        Dim _currentState As Integer = AxWindowsMediaPlayer1.playState
        Try
            Select Case _currentState
                Case WMPLib.WMPPlayState.wmppsStopped, WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanForward, WMPLib.WMPPlayState.wmppsScanReverse
                    ' Details are refreshed only when the current item has a source URL. They are
                    ' cleared first so that an earlier item's details are not left showing.
                    If Not IsNothing(AxWindowsMediaPlayer1.Ctlcontrols.currentItem.sourceURL) Then
                        cleardisplayDetails()
                        SetProgressTimer.Start()
                        displayDetails(extractName(AxWindowsMediaPlayer1.Ctlcontrols.currentItem.sourceURL))
                        ' timermenu runs only when autohidemenu is 1. OnPlayerMouseMove stops it
                        ' again and reshows the list.
                        If autohidemenu = 1 Then timermenu.Start()
                    End If
                ' The progress timer is stopped while switching media and at media end, and
                ' restarted by the first branch once playback resumes. Ready leaves everything as
                ' it is.
                Case WMPLib.WMPPlayState.wmppsTransitioning
                    SetProgressTimer.Stop()
                Case WMPLib.WMPPlayState.wmppsMediaEnded
                    SetProgressTimer.Stop()
                Case WMPLib.WMPPlayState.wmppsReady

            End Select
            Dim memorystate As WMPLib.WMPPlayState
            memorystate = e.newState
            ' Each known state maps to a fixed label text. Any value not listed, such as an
            ' undefined state, shows "Unknown State".
            Select Case e.newState
                Case WMPLib.WMPPlayState.wmppsPaused
                    SetTitleLabel.Text = "Paused"
                Case WMPLib.WMPPlayState.wmppsStopped
                    SetTitleLabel.Text = "Stopped"
                Case WMPLib.WMPPlayState.wmppsMediaEnded
                    SetTitleLabel.Text = "Media Ended"
                Case WMPLib.WMPPlayState.wmppsPlaying
                    SetTitleLabel.Text = "Playing()"
                Case WMPLib.WMPPlayState.wmppsBuffering
                    SetTitleLabel.Text = "Buffering"
                Case WMPLib.WMPPlayState.wmppsReady
                    SetTitleLabel.Text = "Ready"
                Case WMPLib.WMPPlayState.wmppsReconnecting
                    SetTitleLabel.Text = "Reconnecting"
                Case WMPLib.WMPPlayState.wmppsWaiting
                    SetTitleLabel.Text = "Waiting"
                Case WMPLib.WMPPlayState.wmppsTransitioning
                    SetTitleLabel.Text = "Transitioning"
                Case WMPLib.WMPPlayState.wmppsScanForward
                    SetTitleLabel.Text = "Scanning Forward"
                Case WMPLib.WMPPlayState.wmppsScanReverse
                    SetTitleLabel.Text = "Scanning Backwards"
                Case Else
                    SetTitleLabel.Text = "Unknown State"
            End Select

        Catch ex As Exception
            writelog(ex.Message.ToString, "AxWindowsMediaPlayer1_playstatechange")
        End Try

    End Sub


    Private Sub ClearPlaybackDetails(ByVal sender As Object, ByVal e As System.EventArgs) Handles ToolStripButtonSix.Click, MenuItemZ.Click
        cleardisplayDetails()
    End Sub

    ''' <summary>
    ''' Full screen is offered only while media is actually playing. Paused, stopped and every other
    ''' state disable it each time the menu opens.
    ''' </summary>
    Private Sub UpdateMenuState(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles mnumediaplayer.Opening
        Select Case AxWindowsMediaPlayer1.playState
            Case WMPLib.WMPPlayState.wmppsPlaying
                fullScreenMenuItem.Enabled = True
            Case Else
                fullScreenMenuItem.Enabled = False
        End Select

    End Sub

    Private Sub OnPlayerEnter(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.Enter

    End Sub


    ''' <summary>
    ''' Any mouse movement over the player cancels the pending autohide and shows the list again,
    ''' but only when autohidemenu is 1.
    ''' </summary>
    Private Sub OnPlayerMouseMove(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MouseMoveEvent) Handles AxWindowsMediaPlayer1.MouseMoveEvent
        If autohidemenu = 1 Then
            timermenu.Stop()
            SetMusicList.Show()
        End If
    End Sub

    Private Sub OnPlayerModeChanged(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_ModeChangeEvent) Handles AxWindowsMediaPlayer1.ModeChange
    End Sub

    Private Sub OnFormShown(ByVal sender As Object, ByVal e As System.EventArgs)

    End Sub


    ''' <summary>
    ''' Only case 1 changes anything. It scales the up-down value by 10 into the player's balance,
    ''' which runs from -100 to 100. For example, a value of 5 gives 50, and -10 gives full left.
    ''' </summary>
    Public Sub Set_play_settings(ByVal icase As Integer)
        Dim _balance As Double = 0
        Dim _bass As Double = 0
        Dim _treble As Double = 0

        Try
            With AxWindowsMediaPlayer1
                Select Case icase
                    Case 0
                    Case 1
                        ' CInt rounds before scaling, so a fractional up-down value of 2.5 becomes
                        ' 2 (banker's rounding), giving 20.
                        .settings.balance = CInt(balanceUpDown.Value) * 10
                    Case 2
                    Case 3

                End Select
            End With
        Catch ex As Exception
            writelog(ex.Message.ToString, "Set_play_settings()")
        End Try
    End Sub

    ''' <summary>
    ''' Returns the index of the CD drive whose driveSpecifier equals the given letter with "\"
    ''' appended. The comparison is exact and case-sensitive.
    ''' </summary>
    Public Function rtncdromdriveinteger(ByVal scdromletter As String) As Integer
        Dim _counter As Integer
        Dim _return As Integer
        Try
            ' Loops over gblNumOfCDroms drives. If none match, or the count is zero, _return keeps
            ' its default of 0, which cannot be told apart from a match on the first drive.
            For _counter = 0 To gblNumOfCDroms - 1
                If scdromletter + "\" = AxWindowsMediaPlayer1.cdromCollection.Item(_counter).driveSpecifier Then
                    _return = _counter
                    Exit For
                End If

            Next
            Return _return
        Catch ex As Exception
            writelog(ex.Message.ToString, "rtncdromdriveinteger()")
            Return _return
        End Try

    End Function


    ''' <summary>
    ''' Does nothing, not even prompting, when the list is already empty. MsgBox's result is held as
    ''' an Integer and compared against the MsgBoxResult values.
    ''' </summary>
    Private Sub ClearPlaylist(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearMusicListButton.Click, MenuItemTwentyFour.Click
        Dim _selection As Integer = 0
        Try
            If SetMusicList.Items.Count > 0 Then
                _selection = MsgBox("Delete all playlist", MsgBoxStyle.YesNo)
                Select Case _selection
                    ' Only a Yes answer falls through to clearing. Every other answer leaves the
                    ' list untouched.
                    Case MsgBoxResult.Yes

                    Case MsgBoxResult.No
                        Exit Sub
                    Case Else
                        Exit Sub

                End Select
                ' Stops playback only in the active states, and before the rows are removed, so no
                ' cleared item is left playing.
                Select Case AxWindowsMediaPlayer1.playState()
                    Case WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanForward, WMPLib.WMPPlayState.wmppsScanReverse

                        AxWindowsMediaPlayer1.Ctlcontrols.stop()
                End Select
                SetMusicList.Items.Clear()
                SetMusicList.Refresh()
                ' Passes the currently loaded playlist name with False once the rows are gone.
                setloadedplaylist(loadedplaylist, False)
            End If
        Catch ex As Exception
            writelog(ex.Message.ToString, "clearplaylist()")
        End Try
    End Sub

    Private Sub ShowSettingsDialog(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFive.Click, MenuItemE2.Click
        frmSettings.ShowDialog()
    End Sub
    ''' <summary>
    ''' Follows the same gathering flow as HandleDragDrop but starts from the tree's selected node.
    ''' A single file is added here without the mediafileinfo check. With no node selected, it only
    ''' shows a message before the shared-list check.
    ''' </summary>
    Private Sub AddTreeNodeFiles(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTwentyOne.Click, MenuItemX.Click, MenuItemTwelve.Click
        Dim _folderspath As New ArrayList
        Dim _selectedTreenodefolder As System.Windows.Forms.TreeNode = SetNetworkTree.SelectedNode
        Dim _treenodetouse As System.Windows.Forms.TreeNode
        Dim _substr As System.Windows.Forms.TreeNode
        Dim _subfolders As New ArrayList
        Try

            If Not IsNothing(_selectedTreenodefolder) Then

                OpensubFoldersloaded.Clear()
                Cursor.Current = Cursors.WaitCursor

                If Directory.Exists(_selectedTreenodefolder.Name) Then
                    getfileslist(_selectedTreenodefolder.Name, True)
                ElseIf File.Exists(_selectedTreenodefolder.Name) Then
                    OpensubFoldersloaded.Add(_selectedTreenodefolder.Name)
                Else
                    ' A node that is neither an existing folder nor an existing file is treated as
                    ' a container, and its direct children are added or expanded.
                    For Each _treenodetouse In _selectedTreenodefolder.Nodes
                        If File.Exists(_treenodetouse.Name) Then
                            OpensubFoldersloaded.Add(_treenodetouse.Name)
                        ElseIf Directory.Exists(_treenodetouse.Name) Then
                            getfileslist(_treenodetouse.Name, True)
                        End If

                        For Each _substr In _treenodetouse.Nodes
                        Next
                    Next
                End If
            Else
                MsgBox("Folder to be open has not been selected", MsgBoxStyle.Information)
            End If

            If OpensubFoldersloaded.Count > 0 Then
                opensubfolders(OpensubFoldersloaded)
                OpensubFoldersloaded.Clear()
            End If
            Cursor.Current = Cursors.Arrow
        Catch ex As Exception
            writelog(ex.Message.ToString, "open_click()")
        End Try
    End Sub

    ''' <summary>
    ''' The order matters here: the tree is saved before it is cleared. Saving after Nodes.Clear
    ''' would persist an empty tree. restartTreeView then rebuilds the nodes.
    ''' </summary>
    Private Sub ResetTree(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonEighteen.Click, MenuItemY.Click
        Try
            savefileslists(SetNetworkTree)
            SetNetworkTree.Nodes.Clear()
            restartTreeView()

        Catch ex As Exception
            writelog(ex.Message.ToString, "collapsefolder()")
        End Try
    End Sub

    Private Sub AddTreeNode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonSeventeen.Click, MenuItemHa.Click
        Try
            ' The same string is used as both the key and the text. RemoveTreeNode and
            ' CancelNodeLabelEdit recognise this node by that string. The tree is saved right
            ' after the node is added.
            SetNetworkTree.Nodes.Add("SEARCH BY ART ARTIST,GENRES,ALBUMS", "SEARCH BY ART ARTIST,GENRES,ALBUMS")
            savefileslists(SetNetworkTree)
        Catch ex As Exception
            writelog(ex.Message.ToString, "removefolder()")
        End Try
    End Sub
    ''' <summary>
    ''' Removes the selected node after confirmation and then saves the tree. Nothing happens when
    ''' no node is selected.
    ''' </summary>
    Private Sub RemoveTreeNode(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonNineteen.Click, MenuItemHc.Click
        Dim resultYesNo As Integer
        Dim selectedTreenode As System.Windows.Forms.TreeNode = SetNetworkTree.SelectedNode

        Try
            'for actual folders
            If Not IsNothing(selectedTreenode) Then

                ' Refuses the search node itself, by its Name, and any node beneath it, by its
                ' FullPath. And evaluates both sides, so FullPath is always read.
                If selectedTreenode.Name.ToUpper <> "SEARCH BY ART ARTIST,GENRES,ALBUMS" And Not selectedTreenode.FullPath.ToString.ToUpper.Contains("SEARCH BY ART ARTIST,GENRES,ALBUMS") Then

                    resultYesNo = MsgBox("Do you wish to delete " & selectedTreenode.Name & " from parent folder", MsgBoxStyle.YesNo)
                    Select Case resultYesNo
                        Case MsgBoxResult.Yes
                            ' Only a Yes answer removes the node and persists the tree. No and any
                            ' other answer leave it unchanged.
                            selectedTreenode.Remove()
                            SetNetworkTree.Refresh()
                            savefileslists(SetNetworkTree)

                        Case MsgBoxResult.No
                        Case Else


                    End Select
                Else
                    MsgBox("Top main folders cannot be deleted", MsgBoxStyle.Information)
                End If

            End If
        Catch ex As Exception
            writelog(ex.Message.ToString, "deletenode()")
        End Try
    End Sub

    ''' <summary>
    ''' Cancels label editing for nodes with empty text and for the search node or any node whose
    ''' text contains its string, so that node cannot be renamed.
    ''' </summary>
    Private Sub CancelNodeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles SetNetworkTree.BeforeLabelEdit
        Try
            If Not IsNothing(e.Node) Then
                If e.Node.Text = "" Or e.Node.Text.ToString.ToUpper.Contains("SEARCH BY ART ARTIST,GENRES,ALBUMS") Then
                    e.CancelEdit = True

                End If
            End If
        Catch ex As Exception
            writelog(ex.Message.ToString, "treeviewfolders_nodellabeledit()")
        End Try
    End Sub

End Class
