' Event handlers for the main form's player, CD-ripping and file-tree panels, all sharing settings
' and helpers from AppSettings. Ripping is a two-step loop: StartCdRip marks the disc playlist
' entries that match checked TrackList items and starts the rip, then PlaybackTimer ticks into
' UpdateRipProgress, which polls the rip state until it finishes or stops and then restores the
' controls. Both steps find the drive from cdRomComboBox's text, which is disabled during a rip so
' the two lookups keep pointing at the same drive. DriveTree is filled lazily: a folder node gets
' a placeholder child so it shows an expander, and selecting or expanding it swaps the placeholder
' for real subfolder and media-file nodes keyed by full path. Drops onto the tree panel collect
' paths into AppSettings.ListeDefichiers, pass the list to updateplaylist and clear it again.
Option Explicit On
Imports System.Math
Imports WMPLib
Imports System.Reflection.MethodBase
Imports System.Threading
Imports System.IO
Imports System.Management
Imports System.ComponentModel
Imports System.Drawing.Color


Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Commits a renamed network-tree node and pushes the whole tree to AppSettings.updateplaylist.
    ''' A blank label is refused and the edit is cancelled. Otherwise the new text is kept, and the
    ''' node's Name is replaced by the label in three cases: the Name equals a fixed resource value,
    ''' the label is an existing folder, or it is an existing file that VerifyInputMediafile
    ''' accepts. A NullReferenceException is swallowed silently; any other error message goes to
    ''' CopyTextToClipboard.
    ''' </summary>
    Private Sub HandleNodeLabelEdit(ByVal sender As Object, ByVal e As System.Windows.Forms.NodeLabelEditEventArgs) Handles SetNetworkTree.AfterLabelEdit
        Dim mediaCheck As New ArrayList
        Try
            ' WinForms passes a Nothing label when the user cancels the edit, so nothing changes
            ' in that case.
            If Not IsNothing(e.Label) Then
                ' Whitespace-only input such as "   " trims to length 0 and is rejected like an
                ' empty string.
                If (e.Label = String.Empty) Or (e.Label.Trim.Length = 0) Then
                    MsgBox(ResourceStrings2.Data(1477241606), MsgBoxStyle.Information)
                    e.CancelEdit = True
                    Exit Sub
                End If
                ' The edit is closed and accepted before the text is copied over, so the node
                ' holds the committed label from here on.
                e.Node.EndEdit(False)

                e.Node.Text = e.Label
                ' The check uses the new text, and its first element is read as a yes/no media
                ' flag when the label names an existing file.
                mediaCheck = AppSettings.VerifyInputMediafile(e.Node.Text)
                If e.Node.Name = ResourceStrings2.Data(1477239098) Then
                    e.Node.Name = e.Label
                End If
                If Directory.Exists(e.Node.Text) Then
                    e.Node.Name = e.Label
                End If
                If File.Exists(e.Node.Text) Then
                    If mediaCheck(0) Then
                        e.Node.Name = e.Label
                    End If
                End If
                SetNetworkTree.Refresh()
                ' This runs only after the Name updates above, so the playlist sees the final
                ' names.
                AppSettings.updateplaylist(SetNetworkTree)
            End If
        Catch ex As NullReferenceException
        Catch ex As Exception
            AppSettings.CopyTextToClipboard(ex.Message.ToString, ResourceStrings2.Data(1477239368))
        End Try
    End Sub

    Private Sub ShowSettingsFromTreeMenu(ByVal sender As Object, ByVal e As System.EventArgs) Handles MenuItemW.Click
        frmsettings.ShowDialog()
    End Sub

    ''' <summary>
    ''' Each tick of timermenu hides the list context menu; the timer is started by the music list's
    ''' mouse handlers below.
    ''' </summary>
    Private Sub HideListContextMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles timermenu.Tick

        SetListContextMenu.Hide()

    End Sub

    Private Sub OnPlayerLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.Leave
        If AppSettings.screennumber = 1 Then

        End If
    End Sub

    Private Sub OnPlayerMove(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.Move
    End Sub

    Private Sub OnPlayerLostFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles AxWindowsMediaPlayer1.LostFocus
        If AppSettings.screennumber = 1 Then

        End If
    End Sub

    Private Sub OnPlayerMouseUp(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MouseUpEvent) Handles AxWindowsMediaPlayer1.MouseUpEvent
        If AppSettings.screennumber = 1 Then
        End If
    End Sub

    ''' <summary>
    ''' On screen 1, moving over the music list starts the timer, so the context menu is hidden on
    ''' the timer's next tick.
    ''' </summary>
    Private Sub OnMusicListMouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SetMusicList.MouseMove
        If AppSettings.screennumber = 1 Then
            timermenu.Start()
        End If
    End Sub

    ''' <summary>
    ''' Leaving the list on screen 1 also starts the timer, so an open context menu is hidden
    ''' shortly after the pointer leaves.
    ''' </summary>
    Private Sub RestartMenuTimer(ByVal sender As Object, ByVal e As System.EventArgs) Handles SetMusicList.MouseLeave
        If AppSettings.screennumber = 1 Then
            timermenu.Start()
        End If
    End Sub

    ''' <summary>
    ''' Full screen is entered only while media is playing; otherwise a warning box is shown and
    ''' nothing changes. Before switching, the context menu is enabled and uiMode is set to one
    ''' resource value. After switching, the cursor is shown again, the context menu is disabled and
    ''' uiMode is set to a second value.
    ''' </summary>
    Private Sub ToggleFullScreen(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles fullScreenMenuItem.Click
        Try

            If AxWindowsMediaPlayer1.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                AxWindowsMediaPlayer1.enableContextMenu = True
                AxWindowsMediaPlayer1.uiMode = ResourceStrings2.Data(1477239401)
                AxWindowsMediaPlayer1.fullScreen = True
                Cursor.Show()
                AxWindowsMediaPlayer1.enableContextMenu = False
                AxWindowsMediaPlayer1.uiMode = ResourceStrings2.Data(1477239420)
            Else
                MsgBox(ResourceStrings2.Data(1477239415), MsgBoxStyle.Exclamation)
            End If
        Catch ex As Exception
            AppSettings.CopyTextToClipboard(ex.Message.ToString, ResourceStrings2.Data(1477239486))
        End Try

    End Sub
    ''' <summary>
    ''' Any change to the balance control re-applies the player settings through Set_play_settings
    ''' with argument 1.
    ''' </summary>
    Private Sub ApplyPlaySettings(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles balanceUpDown.ValueChanged
        Set_play_settings(1)

    End Sub

    ''' <summary>
    ''' Marks the disc tracks to rip by matching each TrackList item against the disc playlist, then
    ''' starts the rip only if at least one checked item was matched. If none matched, a message box
    ''' is shown and nothing is ripped.
    ''' </summary>
    Private Sub StartCdRip(ByVal source As String)
        Dim controls As WMPLib.IWMPControls = AxWindowsMediaPlayer1.Ctlcontrols
        Dim controls2 As WMPLib.IWMPControls2 = controls
        Dim controls3 As WMPLib.IWMPControls3 = controls
        Dim cdrom As WMPLib.IWMPCdromRip
        Dim wmpcdromplaylist As WMPLib.IWMPPlaylist
        Dim item As ListViewItem
        Dim cdromdrive As WMPLib.IWMPCdrom
        Dim wmpcdromiplaylist As WMPLib.IWMPPlaylist
        Try
            Dim myaxwmp As New AxWMPLib.AxWindowsMediaPlayer

            ' The last character of the combo text is dropped to form the drive specifier; for
            ' example, a box holding "E:\" gives "E:". Empty text makes Remove throw, which lands
            ' in the catch below.
            cdromdrive = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(cdRomComboBox.Text.Remove(cdRomComboBox.Text.Length - 1, 1))
            ' The same drive object is used through its rip interface, so startRip acts on the
            ' drive picked above.
            cdrom = cdromdrive
            wmpcdromiplaylist = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(cdRomComboBox.Text.Remove(cdRomComboBox.Text.Length - 1, 1)).Playlist
            wmpcdromplaylist = Nothing

            Dim nfich As String = String.Empty
            Dim itemchecked As Boolean = False
            Dim tracknumberindisk As String = String.Empty
            Dim tracknumberinplaylist As String = String.Empty
            ' For each list item, the disc playlist is scanned until the first entry that matches;
            ' Exit For ends only this inner scan, and the outer loop moves on to the next item.
            For Each item In TrackList.Items

                For jj As Integer = 0 To wmpcdromiplaylist.count - 1
                    ' When the item text contains the marker, the disc number is the text of
                    ' sourceURL after its last separator. The list number is the item text from
                    ' index 5 on, trimmed; for example, "ABCDE 12" gives "12".
                    If item.Text.ToUpper.Contains(ResourceStrings2.Data(1477239512)) Then
                        tracknumberindisk = wmpcdromiplaylist.Item(jj).sourceURL.Substring(wmpcdromiplaylist.Item(jj).sourceURL.LastIndexOf(ResourceStrings2.Data(1477239532)) + 1, wmpcdromiplaylist.Item(jj).sourceURL.Length - wmpcdromiplaylist.Item(jj).sourceURL.LastIndexOf(ResourceStrings2.Data(1477239532)) - 1)
                        tracknumberinplaylist = item.Text.Substring(5, item.Text.Length - 5).Trim
                    Else
                        ' Without the marker, both numbers take fixed resource values, and the
                        ' comparison below then depends on those values or on an exact name match.
                        tracknumberindisk = ResourceStrings2.Data(1477239524)
                        tracknumberinplaylist = ResourceStrings2.Data(1477239550)
                    End If
                    ' Or evaluates both sides, so CInt runs even when the names already match; a
                    ' non-numeric string throws InvalidCastException and ends the whole scan in
                    ' the catch.
                    If item.Text = wmpcdromiplaylist.Item(jj).name Or CInt(tracknumberinplaylist) = CInt(tracknumberindisk) Then
                        If item.Checked Then

                            ' A checked item writes one value to the entry's rip attribute and an
                            ' unchecked one writes another, so every matched entry gets an
                            ' explicit value.
                            wmpcdromiplaylist.Item(jj).setItemInfo(ResourceStrings2.Data(1477239543), ResourceStrings2.Data(1477239580))

                            ' The flag is set once and never cleared, so a single checked match is
                            ' enough to start ripping.
                            itemchecked = True
                            Exit For
                        Else
                            wmpcdromiplaylist.Item(jj).setItemInfo(ResourceStrings2.Data(1477239543), ResourceStrings2.Data(1477239575))
                            Exit For
                        End If

                    End If

                Next

            Next
            If itemchecked Then
                ' After startRip, the timer hands polling to UpdateRipProgress, the rip controls
                ' are switched with refreshripcontrols(False), and the button turns lime while
                ' ripping runs.
                cdrom.startRip()
                PlaybackTimer.Start()
                refreshripcontrols(False)
                ripFilesButton.BackColor = Lime
            Else

                MsgBox(ResourceStrings2.Data(1477239595), MsgBoxStyle.OkOnly)
            End If

        Catch ex As Exception
            AppSettings.CopyTextToClipboard(ex.Message.ToString, ResourceStrings2.Data(1477239602))
        End Try

    End Sub
    ''' <summary>
    ''' Polls the rip on each PlaybackTimer tick. While ripping, it shows the overall percentage in
    ''' SeekBar and MenuItemE, and the current track's name and its own progress value in
    ''' StatusLabelHl, VolumeBar and LabelA. The timer stops at 100 percent, or when the state
    ''' becomes stopped, and the controls are restored.
    ''' </summary>
    Private Sub UpdateRipProgress(ByVal sender As Object, ByVal e As System.EventArgs) Handles PlaybackTimer.Tick
        Dim cdrom As WMPLib.IWMPCdrom
        Dim wmpsourcemedia As WMPLib.IWMPMedia
        Dim discPlaylist As WMPLib.IWMPPlaylist
        Dim cdromrip As WMPLib.IWMPCdromRip
        Dim cdromselectedtrack As String
        Dim rippingTrackIndex As String
        ' The drive is found from the combo text in the same way as in StartCdRip; the combo is
        ' disabled while ripping so this keeps resolving to the drive being ripped.
        cdrom = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(cdRomComboBox.Text.Remove(cdRomComboBox.Text.Length - 1, 1))
        cdromrip = cdrom
        wmpsourcemedia = AxWindowsMediaPlayer1.currentMedia
        discPlaylist = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(cdRomComboBox.Text.Remove(cdRomComboBox.Text.Length - 1, 1)).Playlist
        cdromselectedtrack = String.Empty
        rippingTrackIndex = String.Empty
        Try
            Select Case cdromrip.ripState
                Case WMPLib.WMPRipState.wmprsRipping
                    SeekBar.Value = cdromrip.ripProgress
                    cdRomComboBox.Enabled = False
                    MenuItemE.Text = cdromrip.ripProgress.ToString + ResourceStrings2.Data(1477239640)
                    ' The playlist's info value gives the index of the track being ripped; that
                    ' string is converted when it is used as the Item index below.
                    rippingTrackIndex = discPlaylist.getItemInfo(ResourceStrings2.Data(1477239632))
                    StatusLabelHl.Text = discPlaylist.Item(rippingTrackIndex).name
                    ' VolumeBar shows the per-track progress; a value outside the bar's range
                    ' throws and is caught below.
                    VolumeBar.Value = discPlaylist.Item(rippingTrackIndex).getItemInfo(ResourceStrings2.Data(1477239675))
                    LabelA.Text = discPlaylist.Item(rippingTrackIndex).getItemInfo(ResourceStrings2.Data(1477239675)).ToString + ResourceStrings2.Data(1477239640)
                    ' Reaching 100 stops polling, restores the controls through
                    ' refreshripcontrols(True) and resetripvalues, and resets the button's text
                    ' and colour.
                    If cdromrip.ripProgress = 100 Then
                        PlaybackTimer.Stop()
                        refreshripcontrols(True)
                        resetripvalues()
                        ripFilesButton.Text = ResourceStrings2.Data(1477239685)
                        ripFilesButton.BackColor = Control.DefaultBackColor

                    End If
                Case WMPLib.WMPRipState.wmprsStopped
                    PlaybackTimer.Stop()
                    ' A stop above 97 percent counts as a finished rip; for example, 98 resets
                    ' everything like a completed rip, while 50 only sets the button to a
                    ' different text.
                    If cdromrip.ripProgress > 97 Then
                        PlaybackTimer.Stop()
                        refreshripcontrols(True)
                        resetripvalues()
                        ripFilesButton.Text = ResourceStrings2.Data(1477239685)
                    Else
                        ripFilesButton.Text = ResourceStrings2.Data(1477239736)
                    End If
                    ripFilesButton.BackColor = Control.DefaultBackColor
                ' An unknown state only changes the button text and leaves the timer running, so
                ' polling continues.
                Case WMPLib.WMPRipState.wmprsUnknown
                    ripFilesButton.Text = ResourceStrings2.Data(1477239791)

            End Select
        Catch ex As Exception
            AppSettings.CopyTextToClipboard(ex.Message.ToString, ResourceStrings2.Data(1477221385))
        End Try

    End Sub

    ''' <summary>
    ''' Indexes 0 to 3 each pick one of four rip-format routines; any other index, such as -1 when
    ''' nothing is selected, does nothing.
    ''' </summary>
    Private Sub SelectRipFormat(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SelectionComboBox.SelectedIndexChanged

        Select Case SelectionComboBox.SelectedIndex
            Case 0
                fontriptoname()
            Case 1
                fontriptoform()
            Case 2
                fontriptovideo()
            Case 3
                fontriptoextract()
        End Select

    End Sub
    ''' <summary>
    ''' The folder picker starts at My Computer and allows creating folders; PathTextBox changes
    ''' only when the user confirms with OK, so cancelling keeps the old path.
    ''' </summary>
    Private Sub BrowseForFolder(ByVal sender As Object, ByVal e As System.EventArgs) Handles selectFolderButton.Click
        Dim folderBrowserDialog1 As New FolderBrowserDialog
        Try
            folderBrowserDialog1.Description = ResourceStrings2.Data(1477221392)
            folderBrowserDialog1.ShowNewFolderButton = True
            folderBrowserDialog1.RootFolder = System.Environment.SpecialFolder.MyComputer
            If folderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then
                PathTextBox.Text = folderBrowserDialog1.SelectedPath
            End If

        Catch ex As Exception
            AppSettings.CopyTextToClipboard(ex.Message.ToString, ResourceStrings2.Data(1477221456))
        End Try
    End Sub
    ''' <summary>
    ''' The sender's property named by the resource string is read late-bound; the overwrite flag is
    ''' set to 1 only when that property reads True.
    ''' </summary>
    Private Sub EnableOverwriteDestination(ByVal sender As Object, ByVal e As System.EventArgs) Handles RepeatRadio.CheckedChanged
        If CallByName(sender, ResourceStrings2.Data(1477221497), CallType.Get) Then
            AppSettings.coverwritedestinationfile = 1
        End If
    End Sub

    ''' <summary>
    ''' Same guard as above, but a True value clears the overwrite flag to 0.
    ''' </summary>
    Private Sub DisableOverwriteDestination(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionRadioA.CheckedChanged
        If CallByName(sender, ResourceStrings2.Data(1477221497), CallType.Get) Then
            AppSettings.coverwritedestinationfile = 0
        End If
    End Sub

    ''' <summary>
    ''' This handler also sets the flag to 0, so only RepeatRadio turns overwriting on.
    ''' </summary>
    Private Sub ResetOverwriteDestination(ByVal sender As Object, ByVal e As System.EventArgs) Handles OptionRadioB.CheckedChanged
        If CallByName(sender, ResourceStrings2.Data(1477221497), CallType.Get) Then
            AppSettings.coverwritedestinationfile = 0
        End If
    End Sub


    ''' <summary>
    ''' Fills the selected DriveTree node with its subfolders and media files, unless a tree-level
    ''' flag read from the sender is True. A folder that cannot be listed is left as it is, because
    ''' UnauthorizedAccessException is caught and ignored. After a successful listing, a method
    ''' named by a resource string is called on the same object the flag came from.
    ''' </summary>
    Private Sub LoadTreeNodeChildren(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles DriveTree.AfterSelect
        Dim ParentNode As TreeNode
        Dim index As Integer
        Dim Node As TreeNode
        Dim extension As String
        Dim filename As String
        Dim key As String
        Dim splitpath As String()
        Dim path As String
        Dim ts As New TreeView
        ParentNode = e.Node
        Dim tvs As Object = CallByName(CallByName(sender, ResourceStrings2.Data(1477241697), CallType.Get), ResourceStrings2.Data(1477241740), CallType.Get)
        Dim nodecollection As String = ts.Name
        Dim element As TreeNode()
        Dim validelement As Boolean = False
        Dim ListeMultimedia As New ArrayList
        Dim fileslist As New ArrayList
        Try
            If Not CallByName(CallByName(sender, ResourceStrings2.Data(1477241697), CallType.Get), ResourceStrings2.Data(1477239882), CallType.Get) Then
                ' The placeholder child is found by its key; if it is present, all children are
                ' removed before the real entries are added.
                element = e.Node.Nodes.Find(ResourceStrings2.Data(1477239899), False)
                If element.Length > 0 Then
                    e.Node.Nodes.Clear()
                End If
                ' Name holds the node's full path as its key; Text is used only when Name is
                ' Nothing.
                If IsNothing(e.Node.Name) Then
                    path = e.Node.Text
                Else
                    path = e.Node.Name
                End If
                ' A resource-defined substring is stripped from the path before any file-system
                ' check.
                path = path.Replace(ResourceStrings2.Data(1477221519), String.Empty)
                If System.IO.Directory.Exists(path) Then
                    Try
                        For Each Directory As String In System.IO.Directory.GetDirectories(path)
                            ' Children are keyed by full path, so a folder that already has a node
                            ' is not added twice.
                            element = e.Node.Nodes.Find(Directory, False)
                            If element.Length = 0 Then
                                ' The path is split on both separator kinds, and its last segment
                                ' becomes the display text; for example, "C:\Music\Rock" shows as
                                ' "Rock".
                                splitpath = Directory.Split("\"c, "/"c)
                                If splitpath.Count > 0 Then
                                    filename = splitpath(splitpath.Count - 1)
                                    key = Directory
                                Else
                                    filename = Directory
                                    key = Directory
                                End If


                                Node = e.Node.Nodes.Add(key, filename)
                                ' A new folder node takes its parent's check state, and Tag keeps
                                ' a copy of it.
                                Node.Checked = e.Node.Checked
                                Node.Tag = Node.Checked
                                Node.ImageIndex = 0
                                Try
                                    ' A non-zero count converts to True, so only folders with
                                    ' subfolders get the placeholder that makes them expandable;
                                    ' errors reading the subfolder are swallowed, leaving the node
                                    ' without an expander.
                                    If System.IO.Directory.GetDirectories(Directory).Length Then
                                        Node.Nodes.Add(ResourceStrings2.Data(1477239899), String.Empty)
                                    End If
                                Catch
                                End Try
                                Node = Nothing
                            End If
                        Next
                        If IsNothing(e.Node.Name) Then
                            path = e.Node.Text
                        Else
                            path = e.Node.Name
                        End If
                        path = path.Replace(ResourceStrings2.Data(1477221519), String.Empty)
                        ' Only files that VerifyInputMediafile accepts, by the first element of
                        ' its result, become nodes with image 1; their Tag holds the new node's
                        ' unchecked state.
                        For Each File As String In System.IO.Directory.GetFiles(path)
                            splitpath = File.Split("\"c, "/"c)
                            If splitpath.Count > 0 Then
                                filename = splitpath(splitpath.Count - 1)
                                key = File
                            Else
                                filename = File
                                key = File
                            End If
                            ' The extension is the text after the last separator; for example,
                            ' "song.mp3" gives "mp3". When no separator is found, LastIndexOf
                            ' gives -1 and the whole name is taken.
                            index = filename.LastIndexOf(ResourceStrings2.Data(1477239913))
                            extension = filename.Substring(index + 1, filename.Length - (index + 1))
                            ListeMultimedia = AppSettings.VerifyInputMediafile(filename)
                            If ListeMultimedia(0) Then
                                Node = e.Node.Nodes.Add(key, filename)
                                Node.Tag = Node.Checked
                                Node.ImageIndex = 1
                                Node.Expand()
                            End If
                        Next

                        CallByName(CallByName(sender, ResourceStrings2.Data(1477241697), CallType.Get), ResourceStrings2.Data(1477239905), CallType.Method)
                    Catch ex As UnauthorizedAccessException

                    End Try
                Else
                    index = path.LastIndexOf(ResourceStrings2.Data(1477239913))
                    extension = path.Substring(index + 1, path.Length - (index + 1))
                    ListeMultimedia = AppSettings.VerifyInputMediafile(path)
                End If
            End If
        Catch ex2 As Exception
            AppSettings.CopyTextToClipboard(ex2.Message.ToString, ResourceStrings2.Data(1477221504))
        End Try

    End Sub

    ''' <summary>
    ''' Fills an expanding DriveTree node in the same way as LoadTreeNodeChildren, but only when the
    ''' node is not selected, since selection is handled there. Here, a file is kept only when its
    ''' extension equals an entry of AppSettings.extensionlist, instead of passing
    ''' VerifyInputMediafile.
    ''' </summary>
    Private Sub LoadTreeNodeOnExpand(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewCancelEventArgs) Handles DriveTree.BeforeExpand
        Dim index As Integer
        Dim Node As TreeNode
        Dim extension As String
        Dim filename As String
        Dim key As String
        Dim splitpath As String()
        Dim path As String
        Dim element As TreeNode()
        Try

            element = e.Node.Nodes.Find(ResourceStrings2.Data(1477239899), False)
            If Not e.Node.IsSelected Then
                If element.Length > 0 Then
                    e.Node.Nodes.Clear()
                End If
                If IsNothing(e.Node.Name) Then
                    path = e.Node.Text
                Else
                    path = e.Node.Name
                End If
                path = path.Replace(ResourceStrings2.Data(1477221519), String.Empty)
                If System.IO.Directory.Exists(path) Then
                    Try
                        For Each Directory As String In System.IO.Directory.GetDirectories(path)
                            element = e.Node.Nodes.Find(Directory, False)
                            If element.Length = 0 Then
                                splitpath = Directory.Split("\"c, "/"c)
                                If splitpath.Count > 0 Then
                                    filename = splitpath(splitpath.Count - 1)
                                    key = Directory
                                Else
                                    filename = Directory
                                    key = Directory
                                End If
                                Node = e.Node.Nodes.Add(key, filename)
                                Node.Checked = e.Node.Checked
                                Node.Tag = Node.Checked
                                Node.ImageIndex = 0
                                Try
                                    If System.IO.Directory.GetDirectories(Directory).Length Then
                                        Node.Nodes.Add(ResourceStrings2.Data(1477239899), String.Empty)
                                    End If
                                Catch
                                End Try
                                Node = Nothing
                            End If
                        Next
                        If IsNothing(e.Node.Name) Then
                            path = e.Node.Text
                        Else
                            path = e.Node.Name
                        End If
                        path = path.Replace(ResourceStrings2.Data(1477221519), String.Empty)

                        For Each File As String In System.IO.Directory.GetFiles(path)
                            splitpath = File.Split("\"c, "/"c)
                            If splitpath.Count > 0 Then
                                filename = splitpath(splitpath.Count - 1)
                                key = File
                            Else
                                filename = File
                                key = File
                            End If
                            index = filename.LastIndexOf(ResourceStrings2.Data(1477239913))

                            extension = filename.Substring(index + 1, filename.Length - (index + 1))
                            ' The first matching extension adds the node and ends the loop, so
                            ' each file gets at most one node.
                            For i As Integer = 0 To AppSettings.extensionlist.Count - 1
                                If extension = AppSettings.extensionlist(i) Then
                                    Node = e.Node.Nodes.Add(key, filename)
                                    Node.Tag = Node.Checked
                                    Node.ImageIndex = 1
                                    Exit For
                                End If
                            Next

                        Next

                    Catch ex As UnauthorizedAccessException
                    End Try
                End If
            End If
        Catch ex2 As Exception
            AppSettings.CopyTextToClipboard(ex2.Message.ToString, ResourceStrings2.Data(1477221541))
        End Try


    End Sub
    ''' <summary>
    ''' A drag starts with the tree node itself as the data, offering only a Move effect.
    ''' </summary>
    Public Sub treedrives_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles DriveTree.ItemDrag
        Me.DriveTree.DoDragDrop(e.Item, DragDropEffects.Move)
    End Sub

    ''' <summary>
    ''' The tree accepts any drag over it as a Move, whatever the data is.
    ''' </summary>
    Public Sub treedrives_DragEnter(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles DriveTree.DragEnter
        e.Effect = DragDropEffects.Move

    End Sub

    Public Sub treedrives_DragDrop(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub
    Public Sub treedrives_Dragover(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs)

    End Sub
    ''' <summary>
    ''' Setting each child's Checked raises AfterCheck again for that child, so the state cascades
    ''' down through every loaded level.
    ''' </summary>
    Private Sub PropagateNodeChecked(ByVal sender As Object, ByVal e As System.Windows.Forms.TreeViewEventArgs) Handles DriveTree.AfterCheck
        Dim itm As TreeNode
        For Each itm In e.Node.Nodes
            itm.Checked = e.Node.Checked
        Next
    End Sub

    ''' <summary>
    ''' Drops are allowed for Explorer file lists, or for data in the format named by the resource
    ''' string; anything else is refused.
    ''' </summary>
    Private Sub UpdateDragEffect(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SetTreeSplitter.Panel1.DragEnter
        Try
            If e.Data.GetDataPresent(DataFormats.FileDrop) Then
                e.Effect = DragDropEffects.All
            ElseIf e.Data.GetDataPresent(ResourceStrings2.Data(1477241547), False) Then
                e.Effect = DragDropEffects.All
            Else
                e.Effect = DragDropEffects.None
            End If
        Catch ex As Exception
            AppSettings.CopyTextToClipboard(ex.Message.ToString, ResourceStrings2.Data(1477221579))
        End Try
    End Sub

    ''' <summary>
    ''' Builds a list of paths from the drop and hands it to updateplaylist. The shared list is
    ''' cleared first, so earlier entries never leak in. A dropped tree node is read by its Name as
    ''' a path. A name that is neither a file nor a folder falls back to the node's direct children,
    ''' read by their Text. Dropped file-system paths are added as they are, and folders are passed
    ''' to getfileslist with True.
    ''' </summary>
    Private Sub DropFilesOntoTree(ByVal sender As Object, ByVal e As System.Windows.Forms.DragEventArgs) Handles SetTreeSplitter.Panel1.DragDrop
        Dim mediaCheck As New ArrayList
        Try
            AppSettings.ListeDefichiers.Clear()
            System.Windows.Forms.Cursor.Current = Cursors.WaitCursor
            If e.Data.GetDataPresent(GetType(TreeNode)) Then
                Dim elem As TreeNode = e.Data.GetData(GetType(TreeNode))
                Dim filepath As String = elem.Name
                If IO.Directory.Exists(filepath) Then
                    getfileslist(filepath, True)
                ElseIf IO.File.Exists(filepath) Then
                    mediaCheck = VerifyInputMediafile(filepath)
                    ' A single dropped node file is added only when VerifyInputMediafile accepts
                    ' it, unlike child nodes and dropped paths, which are added unchecked.
                    If mediaCheck(0) Then
                        ListeDefichiers.Add(filepath)
                    End If
                Else
                    For Each node As TreeNode In elem.Nodes
                        If IO.File.Exists(node.Text) Then
                            ListeDefichiers.Add(node.Text)
                        ElseIf IO.Directory.Exists(node.Text) Then
                            getfileslist(node.Text, True)

                        End If
                        For Each subnode As TreeNode In node.Nodes

                        Next
                    Next
                End If
            Else
                ' Non-node data is read as a string array in the resource-named format; if that
                ' format is missing, GetData gives Nothing and the loop below throws into the
                ' catch.
                Dim filepath As String() = e.Data.GetData(ResourceStrings2.Data(1477241822), False)


                For i As Integer = 0 To filepath.Length - 1

                    If File.Exists(filepath(i)) Then
                        ListeDefichiers.Add(filepath(i))
                    ElseIf Directory.Exists(filepath(i)) Then
                        getfileslist(filepath(i), True)
                    End If
                Next

            End If

            ' The shared list is cleared after use, so the next drop starts empty.
            If ListeDefichiers.Count > 0 Then
                updateplaylist(ListeDefichiers)
                ListeDefichiers.Clear()
            End If
            System.Windows.Forms.Cursor.Current = Cursors.Arrow

        Catch ex As Exception
            AppSettings.CopyTextToClipboard(ex.Message.ToString, ResourceStrings2.Data(1477221611))
        End Try
    End Sub


    ''' <summary>
    ''' DoDragDrop returns only once the drag has ended, so the lines after it run after the drop
    ''' has been handled.
    ''' </summary>
    Public Sub vwriptrackslist_ItemDrag(ByVal sender As Object, ByVal e As System.Windows.Forms.ItemDragEventArgs) Handles TrackList.ItemDrag
        Me.DoDragDrop(e.Item, DragDropEffects.Move)
        Dim draggedItemValue As String
        draggedItemValue = Nothing
        draggedItemValue = draggedItemValue & CallByName(e.Item, ResourceStrings2.Data(1477241740), CallType.Get).ToString
    End Sub

    Private Sub OnTabControlSelected(ByVal sender As System.Object, ByVal e As System.Windows.Forms.TabControlEventArgs)

    End Sub
End Class
