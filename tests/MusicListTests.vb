' The music list and the named playlists, driven through the main window's joined handlers.
Imports System.Reflection

''' <summary>
''' Tests of the music list and named playlists, driven through the main form's handlers, menu items
''' and AppSettings; Clean empties the list, unloads any playlist and stops the player after each
''' test.
''' </summary>
Public Class MusicListTests

    Private ReadOnly F As frmgarvirio = Harness.Main

    ''' <summary>A folder holding a.wav, b.wav and notes.txt.</summary>
    Private Function Folder(ByVal name As String) As String
        ' The folder is named by the caller and its files are written again on each call.
        Dim dir As String = Path.Combine(Harness.Data, "music4", name)
        Harness.Wav(dir, "a.wav", 2)
        Harness.Wav(dir, "b.wav", 3)
        File.WriteAllText(Path.Combine(dir, "notes.txt"), "text")
        Return dir
    End Function

    Private Shared Function Drag(ByVal data As DataObject) As DragEventArgs
        Return New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
    End Function

    Private Function Names() As String()
        ' Rows in list order, so tests can check sorting and playlist order.
        Return F.SetMusicList.Items.Cast(Of ListViewItem).Select(Function(r) r.Text).ToArray
    End Function

    Private Sub SelectRows(ByVal ParamArray names As String())
        For Each row As ListViewItem In F.SetMusicList.Items
            ' Rows not named are deselected, so only the given rows stay selected.
            row.Selected = names.Contains(row.Text)
        Next
    End Sub

    Private Sub Add(ByVal ParamArray files As String())
        ' Adds the given paths to the music list.
        AppSettings.opensubfolders(New ArrayList(files))
    End Sub

    <TearDown>
    Public Sub Clean()
        F.SetMusicList.Sorting = SortOrder.None
        F.SetMusicList.Items.Clear()
        ' Unloads any playlist so the next test starts with none loaded.
        AppSettings.setloadedplaylist(String.Empty, False)
        F.AxWindowsMediaPlayer1.URL = String.Empty
    End Sub

    <Test>
    Public Sub DroppedFolderAddsOnlyItsWavFilesWithTheFolderInSubItem3()
        Dim dir As String = Folder("drop")
        Dim e As DragEventArgs = Drag(New DataObject(DataFormats.FileDrop, New String() {dir}))
        Raise(F.SetMusicList, "OnDragEnter", e)
        Assert.That(e.Effect, [Is].EqualTo(DragDropEffects.All))
        Raise(F.SetMusicList, "OnDragDrop", e)
        ' notes.txt is skipped, so a dropped folder adds only its media files.
        Assert.That(Names(), [Is].EquivalentTo({"a.wav", "b.wav"}))
        Assert.That(F.SetMusicList.Items(0).SubItems(3).Text, [Is].EqualTo(dir))
    End Sub

    <Test>
    Public Sub SelectedTreeNodeAddsItsFolderMediaFiles()
        Dim dir As String = Folder("treeadd")
        Dim node As TreeNode = F.SetNetworkTree.Nodes.Add(dir, "treeadd")
        Try
            F.SetNetworkTree.SelectedNode = node
            F.ToolStripButtonTwentyOne.PerformClick()
            Assert.That(Names(), [Is].EquivalentTo({"a.wav", "b.wav"}))
        Finally
            node.Remove()
        End Try
    End Sub

    <Test>
    Public Sub TreeNodeDraggedOntoTheListAddsItsFolderMediaFiles()
        Dim dir As String = Folder("treedrag")
        ' A node whose Name is a folder adds that folder's media files.
        Dim e As New DragEventArgs(New DataObject(New TreeNode("treedrag") With {.Name = dir}), 0, 0, 0, DragDropEffects.Move, DragDropEffects.None)
        Raise(F.SetMusicList, "OnDragEnter", e)
        Assert.That(e.Effect And e.AllowedEffect, [Is].Not.EqualTo(DragDropEffects.None), "the tree's Move drag is accepted")
        Raise(F.SetMusicList, "OnDragDrop", e)
        Assert.That(Names(), [Is].EquivalentTo({"a.wav", "b.wav"}))
        ' A node that is no path itself brings its children, which keep the path in Name.
        F.SetMusicList.Items.Clear()
        ' A node with no Name stands for a list of its children.
        Dim list As New TreeNode("my list")
        list.Nodes.Add(Path.Combine(dir, "a.wav"), "a.wav")
        list.Nodes.Add(dir, "treedrag")
        Raise(F.SetMusicList, "OnDragDrop", New DragEventArgs(New DataObject(list), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move))
        ' The file child gives a.wav and the folder child gives both files, so a.wav appears
        ' twice.
        Assert.That(Names(), [Is].EquivalentTo({"a.wav", "a.wav", "b.wav"}))
    End Sub

    <Test>
    Public Sub MediaFilterKeepsTheCheckedTypesOnly()
        ' Extension matching ignores case, so ".WAV" passes.
        Assert.That(AppSettings.Isfiles("/x/song.WAV")(0), [Is].True)
        Assert.That(AppSettings.VerifyInputMediafile("/x/notes.txt")(0), [Is].False)
        Assert.That(AppSettings.getextinarray("/x/noextension")(0), [Is].False)
        Assert.That(AppSettings.mediafileinfo("/x/page.html")(2), [Is].True)
    End Sub

    <Test>
    Public Sub PlaySortRemoveAndClearTheList()
        Dim dir As String = Folder("play")
        Add(Path.Combine(dir, "b.wav"), Path.Combine(dir, "a.wav"))
        SelectRows("a.wav")
        Raise(F.SetMusicList, "OnDoubleClick", EventArgs.Empty)
        Assert.That(F.AxWindowsMediaPlayer1.URL, [Is].EqualTo(dir & "\a.wav"))
        ' The first click on the name column sorts ascending and the second reverses it.
        Raise(F.SetMusicList, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.That(Names(), [Is].EqualTo({"a.wav", "b.wav"}))
        Raise(F.SetMusicList, "OnColumnClick", New ColumnClickEventArgs(0))
        Assert.That(Names(), [Is].EqualTo({"b.wav", "a.wav"}))
        SelectRows("b.wav")
        ' Removes the selected rows.
        F.MenuItemR.PerformClick()
        Assert.That(Names(), [Is].EqualTo({"a.wav"}))
        ' Clearing asks first: No keeps the list, Yes empties it.
        Harness.Answer(DialogResult.No)
        F.clearMusicListButton.PerformClick()
        Assert.That(Names(), [Is].EqualTo({"a.wav"}))
        Harness.Answer(DialogResult.Yes)
        F.clearMusicListButton.PerformClick()
        Assert.That(Names(), [Is].Empty)
    End Sub

    <Test>
    Public Sub RemovingSeveralSelectedRowsRemovesExactlyThose()
        Dim dir As String = Folder("several")
        Dim c As String = Harness.Wav(dir, "c.wav", 1)
        Add(Path.Combine(dir, "a.wav"), Path.Combine(dir, "b.wav"), c)
        F.AxWindowsMediaPlayer1.URL = Path.Combine(dir, "b.wav")
        SelectRows("a.wav", "c.wav")
        F.MenuItemR.PerformClick()
        Assert.That(Names(), [Is].EqualTo({"b.wav"}))
        ' Only the playing file stays in the player's queue.
        Assert.That(F.AxWindowsMediaPlayer1.currentPlaylist.count, [Is].EqualTo(1), "removed rows are not queued to play next")
    End Sub

    <Test>
    Public Sub QueuedRowsLeaveTheListAndPlayAfterTheCurrentItem()
        Dim dir As String = Folder("queue")
        Add(Path.Combine(dir, "a.wav"), Path.Combine(dir, "b.wav"))
        F.AxWindowsMediaPlayer1.URL = Path.Combine(dir, "a.wav")
        SelectRows("b.wav")
        ' Moves the selected rows out of the list into the player's queue after the item now
        ' playing.
        F.ToolStripButtonTwenty.PerformClick()
        Assert.That(Names(), [Is].EqualTo({"a.wav"}))
        Dim list As WMPLib.IWMPPlaylist = F.AxWindowsMediaPlayer1.currentPlaylist
        Assert.That(list.count, [Is].EqualTo(2))
        ' Item 0 is the playing a.wav and item 1 the queued b.wav.
        Assert.That(list.Item(1).sourceURL, [Is].EqualTo(dir & "\b.wav"))
    End Sub

    ''' <summary>
    ''' Creates the playlist through the playlist-name dialog. Its message box opens while the harness
    ''' is still busy with the dialog, so a timer of this test closes it.
    ''' </summary>
    Private Sub CreatePlaylist(ByVal name As String, ByVal withSelection As Boolean)
        Harness.OnDialog(Sub(d)
                             Dim dialog As frmplaylistname = CType(d, frmplaylistname)
                             dialog.txtmusiclstname.Text = name
                             dialog.chkaddfiles.Checked = withSelection
                             ' A second timer closes any other visible modal form with OK, leaving
                             ' the name dialog alone; disposing it after the click stops it.
                             Using boxes As New Timer With {.Interval = 30}
                                 AddHandler boxes.Tick, Sub()
                                                            For Each box As Form In Application.OpenForms.Cast(Of Form).ToList
                                                                If box.Modal AndAlso box.Visible AndAlso box IsNot d Then box.DialogResult = DialogResult.OK
                                                            Next
                                                        End Sub
                                 boxes.Start()
                                 dialog.btncreatemuslist.PerformClick()
                             End Using
                         End Sub)
        ' Opens the playlist-name dialog, which the queued action fills in and confirms.
        F.OptionsMenuItem.PerformClick()
    End Sub

    <Test>
    Public Sub PlaylistIsCreatedLoadedFromTheComboAndAddedTo()
        Dim dir As String = Folder("mix")
        ' A new name per run so no playlist file from an earlier test is reused.
        Dim name As String = "mix" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Add(Path.Combine(dir, "a.wav"), Path.Combine(dir, "b.wav"))
        SelectRows("a.wav")
        CreatePlaylist(name, True)
        Assert.That(F.cmdmlists.Items.Contains(name))
        Harness.Answer(DialogResult.Yes)
        F.clearMusicListButton.PerformClick()
        ' Choosing the playlist in the combo box loads its rows, here only a.wav.
        F.cmdmlists.SelectedItem = name
        Harness.Pump()
        Assert.That(Names(), [Is].EqualTo({"a.wav"}))
        Add(Path.Combine(dir, "b.wav"))
        SelectRows("b.wav")
        ' Opening the context menu fills the sub-menus that name each playlist.
        Raise(F.SetListContextMenu, "OnOpening", New System.ComponentModel.CancelEventArgs())
        ' Adds the selected b.wav to the playlist, which then holds two entries.
        F.SetAboutMenuItem.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = name).PerformClick()
        Assert.That(AppSettings.ReadListFile(Path.Combine(AppSettings.playlistfolder, name & ".lst")).Count, [Is].EqualTo(2))
        F.SetMusicList.Items.Clear()
        ' Loads the playlist back into the emptied list.
        F.SetRemoveMenuItem.DropDownItems.Cast(Of ToolStripItem).Single(Function(i) i.Text = name).PerformClick()
        Assert.That(Names(), [Is].EquivalentTo({"a.wav", "b.wav"}))
    End Sub

    <Test>
    Public Sub SavingTheWholeListOrTheSelectionRewritesTheLoadedPlaylist()
        Dim dir As String = Folder("save")
        Dim name As String = "save" & Guid.NewGuid.ToString("N").Substring(0, 6)
        Dim file As String = Path.Combine(AppSettings.playlistfolder, name & ".lst")
        ' An empty playlist is saved and loaded, so the save items have a loaded playlist to
        ' rewrite.
        AppSettings.SavePlaylist(name, New ArrayList)
        AppSettings.loadplaylists(name)
        Add(Path.Combine(dir, "a.wav"), Path.Combine(dir, "b.wav"))
        F.savePlaylistMenuItem.PerformClick()
        Assert.That(AppSettings.ReadListFile(file), [Is].EqualTo({dir & "\a.wav", dir & "\b.wav"}))
        SelectRows("b.wav")
        ' Saving only the selection replaces the file's contents rather than appending.
        F.saveSelectedMenuItem.PerformClick()
        Assert.That(AppSettings.ReadListFile(file), [Is].EqualTo({dir & "\b.wav"}))
    End Sub

    <Test>
    Public Sub EmptyPlaylistNameSavesNothing()
        Dim before As Integer = AppSettings.playlists.Count
        ' A name of spaces only adds no playlist.
        CreatePlaylist("   ", False)
        Assert.That(AppSettings.playlists.Count, [Is].EqualTo(before))
    End Sub

    <Test>
    Public Sub PlaylistFileRoundTripGivesTheSameRows()
        Dim dir As String = Folder("round")
        Dim name As String = "round" & Guid.NewGuid.ToString("N").Substring(0, 6)
        AppSettings.SavePlaylist(name, New ArrayList From {Path.Combine(dir, "b.wav"), Path.Combine(dir, "a.wav")})
        Assert.That(AppSettings.playlists, Has.Member(name))
        AppSettings.loadplaylists(name)
        ' Loading keeps the saved order, b.wav before a.wav, and puts the folder in sub-item 3.
        Assert.That(Names(), [Is].EqualTo({"b.wav", "a.wav"}))
        Assert.That(F.SetMusicList.Items(1).SubItems(3).Text, [Is].EqualTo(dir))
        Assert.That(AppSettings.loadedplaylist, [Is].EqualTo(name))
    End Sub

    <Test>
    Public Sub FileInformationDialogListsTheSelectedFiles()
        Dim dir As String = Folder("info")
        Add(Path.Combine(dir, "a.wav"), Path.Combine(dir, "b.wav"))
        SelectRows("b.wav")
        Dim rows As New List(Of String())
        Harness.OnDialog(Sub(d)
                             For Each r As ListViewItem In CType(d, frminfo).infoListView.Items
                                 rows.Add(r.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text).ToArray)
                             Next
                             CType(d, frminfo).Button1.PerformClick()
                         End Sub)
        F.MenuItemU.PerformClick()
        Assert.That(rows.Count, [Is].EqualTo(1))
        Assert.That(rows(0)(0), [Is].EqualTo("b.wav"))
        ' Only the selected b.wav is listed: 3 seconds long, and 3044 bytes / 1024 = 2.97 KB.
        Assert.That(rows(0)(1), [Is].EqualTo("00:03"))
        Assert.That(rows(0)(2), [Is].EqualTo("wav"))
        Assert.That(rows(0)(4), [Is].EqualTo("2.97 KB"))
    End Sub

    <Test>
    Public Sub PlaylistInformationDialogHasAColumnPerPlaylist()
        Dim name As String = "info" & Guid.NewGuid.ToString("N").Substring(0, 6)
        AppSettings.SavePlaylist(name, New ArrayList From {"/x/a.wav"})
        Dim headers As New List(Of String)
        Harness.OnDialog(Sub(d)
                             headers.AddRange(CType(d, frminfoplaylist).playlistinfoListView.Columns.Cast(Of ColumnHeader).Select(Function(c) c.Text))
                             CType(d, frminfoplaylist).btnokplaylist.PerformClick()
                         End Sub)
        Using dialog As New frminfoplaylist
            ' The queued action reads the column headers and closes the dialog with its OK button.
            dialog.ShowDialog()
        End Using
        Assert.That(headers, Has.Member(name))
    End Sub

End Class
