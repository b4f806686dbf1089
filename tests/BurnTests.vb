' The burn tab (source tree, burn list, disc information, burn state) and the close confirmation.
Imports System.Reflection
Imports WMPLib

''' <summary>
''' Burn-tab tests that all drive the one main form Harness starts, so every test depends on Tidy to
''' put back the list, buttons, erasing flag, progress bar and tab it changes.
''' </summary>
Public Class BurnTests

    Private Shared ReadOnly Property M As frmgarvirio
        Get
            Return Harness.Main
        End Get
    End Property

    ''' <summary>The source folder: two WAV files, a text file and an empty subfolder.</summary>
    Private Shared ReadOnly Property Source As String
        Get
            ' The folder sits under the run's temporary data folder and is built only on first
            ' use; later tests reuse the same files, so no test may change them.
            Dim folder As String = Path.Combine(Harness.Data, "burnsrc")
            If Not Directory.Exists(folder) Then
                ' Harness.Wav writes 44 header bytes plus 1000 bytes per second, so a.wav is 2044
                ' bytes and b.wav 4044; with the 5-byte notes.txt the folder totals 6093 bytes,
                ' the figure the size tests expect.
                Harness.Wav(folder, "a.wav", 2)
                Harness.Wav(folder, "b.wav", 4)
                File.WriteAllText(Path.Combine(folder, "notes.txt"), "notes")
                ' The empty subfolder gives the tree exactly one child node to show after
                ' expanding.
                Directory.CreateDirectory(Path.Combine(folder, "sub"))
            End If
            Return folder
        End Get
    End Property

    Private Shared Sub ShowBurnTab()
        ' Index 2 is the burn tab; pumping lets its controls be created and shown before a test
        ' touches them.
        M.SetMainTabs.SelectedIndex = 2
        Harness.Pump()
    End Sub

    ''' <summary>Expands the source tree from its root down to the source folder's node.</summary>
    Private Shared Function SourceNode() As TreeNode
        Dim target As String = Source
        ' A selected node is not filled on expanding, so nothing on the way may be selected.
        If M.FolderTree.SelectedNode IsNot Nothing AndAlso target.StartsWith(M.FolderTree.SelectedNode.Name) Then SelectNode(Nothing)
        ' Starts at the first root node whose name is a prefix of the target path, then walks down
        ' one level per loop pass.
        Dim node As TreeNode = M.FolderTree.Nodes.Cast(Of TreeNode).First(Function(n) target.StartsWith(n.Name))
        Do While node.Name <> target
            node.Expand()
            ' A child is followed when its name is the target itself or a prefix ending just
            ' before a "/"; First throws when no child matches, so a missing level fails the test
            ' instead of looping.
            node = node.Nodes.Cast(Of TreeNode).First(Function(n) target = n.Name OrElse target.StartsWith(n.Name & "/"))
        Loop
        Return node
    End Function

    ''' <summary>Selects a source node; its selection handler throws on a hidden member name.</summary>
    Private Shared Sub SelectNode(ByVal node As TreeNode)
        Try
            ' Only MissingMemberException is swallowed, so any other failure of the selection
            ' handler still fails the test.
            M.FolderTree.SelectedNode = node
        Catch ex As MissingMemberException
        End Try
    End Sub

    Private Shared Sub Drop(ByVal data As DataObject)
        ' Allowed effects All with current effect Move, as a drag from the source tree gives.
        Raise(M.FileList, "OnDragDrop", New DragEventArgs(data, 0, 0, 0, DragDropEffects.All, DragDropEffects.Move))
    End Sub

    Private Shared Function Names(ByVal list As ListView) As String()
        ' Sorted so the assertions do not depend on the order in which rows are added.
        Return list.Items.Cast(Of ListViewItem).Select(Function(r) r.Text).OrderBy(Function(t) t).ToArray
    End Function

    ''' <summary>Lists the drives again as the program does at start, with the drive setting given.</summary>
    Private Shared Sub StartWithDrives(ByVal setting As String)
        ' The setting has the form D:=folder;E:=folder, as Harness writes it; an empty value is
        ' used for the no-drive case.
        Environment.SetEnvironmentVariable("GARVIRIO_CDROMS", setting)
        AppSettings.loadcdromdrives()
    End Sub

    Private Shared Function Burner() As IWMPCdromBurn
        ' Drive D: maps to disc1; the close test casts the same object to IWMPCdromRip as well.
        Return CType(M.AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier("D:"), IWMPCdromBurn)
    End Function

    Private Shared Sub BurnEvent(ByVal state As WMPBurnState)
        ' Raises the player control's burn-state event directly, so the form's handler runs
        ' without a real burn.
        M.AxWindowsMediaPlayer1.RaiseOnCdromBurnStateChange(M.AxWindowsMediaPlayer1, New AxWMPLib._WMPOCXEvents_CdromBurnStateChangeEvent(Burner, state))
    End Sub

    Private Shared Function Closing() As FormClosingEventArgs
        ' Cancel starts False, so a True afterwards means the form's closing handler chose to keep
        ' the window open.
        Dim e As New FormClosingEventArgs(CloseReason.UserClosing, False)
        Raise(M, "OnFormClosing", e)
        Return e
    End Function

    <TearDown>
    Public Sub Tidy()
        ' Clearing and refreshing returns the list and controls to their start state; the burn
        ' button then follows the access setting, and the erasing flag, progress bar and tab are
        ' reset for the next test.
        M.clearFileListButton.PerformClick()
        M.refreshcontrols(True)
        M.burnSelectedButton.Enabled = AppSettings.GrantAccess
        AppSettings.IsErasing = False
        M.ProgressBarB.Value = 0
        M.SetMainTabs.SelectedIndex = 0
    End Sub

    <Test>
    Public Sub SourceTreeListsSubfoldersOnExpandingAndPassesChecksDown()
        ShowBurnTab()
        Dim node As TreeNode = SourceNode()
        node.Expand()
        ' The source folder's node hangs directly under the node of the run's data folder.
        Assert.That(node.Parent.Name, [Is].EqualTo(Harness.Data))
        ' Files are matched on their extension after a hidden separator, so only folders show.
        Assert.That(node.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name), [Is].EqualTo({Path.Combine(Source, "sub")}))
        ' Checking a folder checks its already loaded children.
        node.Checked = True
        Assert.That(node.Nodes(0).Checked)
        node.Checked = False
        ' Selecting reads the tree through a hidden member name before its Try.
        Assert.Throws(Of MissingMemberException)(Sub() M.FolderTree.SelectedNode = node)
        ' A DataObject holding the TreeNode itself, as the tree's own drag would carry.
        Dim drag As New DragEventArgs(New DataObject(node), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(M.FolderTree, "OnDragEnter", drag)
        Assert.That(drag.Effect, [Is].EqualTo(DragDropEffects.Move))
    End Sub

    <Test>
    Public Sub AddsTheSelectedFoldersFilesAndADroppedFile()
        ShowBurnTab()
        SelectNode(SourceNode())
        ' Adds every file of the selected folder, the text file included, so no media filter
        ' applies on this tab.
        M.ToolStripButtonTwentyThree.PerformClick()
        Assert.That(Names(M.FileList), [Is].EqualTo({"a.wav", "b.wav", "notes.txt"}))
        Dim row As ListViewItem = M.FileList.FindItemWithText("a.wav")
        ' Columns are name, size in bytes, rounded size and folder: 2044 bytes is 44 header bytes
        ' plus 2000 data bytes, and 2044 / 1024 = 1.996 shows as "2 KB".
        Assert.That(row.SubItems.Cast(Of ListViewItem.ListViewSubItem).Select(Function(s) s.Text), [Is].EqualTo({"a.wav", "2044", "2 KB", Source}))
        Dim extra As String = Harness.Wav(Harness.Data, "extra.wav", 1)
        Dim node As New DataObject(New TreeNode("extra.wav") With {.Name = extra})
        ' The list's DragEnter accepts shell files and a hidden format, so it refuses a dragged
        ' node; its drop handler, reached with one, adds the node's file.
        Dim enter As New DragEventArgs(node, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(M.FileList, "OnDragEnter", enter)
        Assert.That(enter.Effect, [Is].EqualTo(DragDropEffects.None))
        ' Calls the drop handler directly, since the refused DragEnter would never let a real drop
        ' happen.
        Drop(node)
        Assert.That(Names(M.FileList), [Is].EqualTo({"a.wav", "b.wav", "extra.wav", "notes.txt"}))
    End Sub

    <Test>
    Public Sub ChecksRemovesAndClearsWithTheCheckedTotalShown()
        ShowBurnTab()
        ' A node whose Name is the source folder adds all three of its files.
        Drop(New DataObject(New TreeNode("burnsrc") With {.Name = Source}))
        Assert.That(M.FileList.Items.Count, [Is].EqualTo(3))
        M.selectAllBurnFilesButton.PerformClick()
        Assert.That(M.FileList.CheckedItems.Count, [Is].EqualTo(3))
        ' All three rows checked: 2044 + 4044 + 5 = 6093 bytes, and 6093 / 1024 = 5.95 KB.
        Assert.That(M.fileSizesLabel.Text, [Is].EqualTo("5.95 KB"))
        For Each row As ListViewItem In M.FileList.Items
            row.Checked = False
        Next
        ' Unchecking each row removes it from the running list of files to burn, so the list ends
        ' empty and the label drops to "0 bytes".
        Assert.That(AppSettings.pubBrowseData(AppSettings.strtotalburnfiles).Count, [Is].EqualTo(0))
        Assert.That(M.fileSizesLabel.Text, [Is].EqualTo("0 bytes"))
        ' Everything is checked again so the total after the removal counts both remaining rows.
        M.selectAllBurnFilesButton.PerformClick()
        M.FileList.FindItemWithText("a.wav").Selected = True
        M.ToolStripButtonTwentyFour.PerformClick()
        Assert.That(Names(M.FileList), [Is].EqualTo({"b.wav", "notes.txt"}))
        ' With a.wav removed, 4044 + 5 = 4049 bytes, and 4049 / 1024 = 3.95 KB.
        Assert.That(M.fileSizesLabel.Text, [Is].EqualTo("3.95 KB"))
        M.clearFileListButton.PerformClick()
        Assert.That(M.FileList.Items.Count, [Is].EqualTo(0))
        Assert.That(M.fileSizesLabel.Text, [Is].EqualTo("0 bytes"))
    End Sub

    <Test>
    Public Sub ShowsTheSizeOfTheSelectedFolder()
        ShowBurnTab()
        SelectNode(SourceNode())
        ' The reply is queued before the click because the message box blocks inside PerformClick
        ' until the harness timer closes it.
        Dim message As List(Of String) = Reply(DialogResult.OK)
        M.checkFileSizeButton.PerformClick()
        ' The same 6093 bytes as the list total, shown both rounded and in full.
        Assert.That(message, [Is].EqualTo({"garvirio: Size of all files in this folder is 5.95 KB(6,093 bytes)"}))
    End Sub

    <Test>
    Public Sub ShowsTheChosenDrivesDiscOrDashes()
        Dim disc1 As String = Path.Combine(Harness.Data, "disc1")
        ' disc1 stands for the disc in drive D:; its files are written once and kept between
        ' tests, 3 plus 5 seconds long.
        If Not File.Exists(Path.Combine(disc1, "one.wav")) Then Harness.Wav(disc1, "one.wav", 3)
        If Not File.Exists(Path.Combine(disc1, "two.wav")) Then Harness.Wav(disc1, "two.wav", 5)
        ShowBurnTab()
        Dim third As String = Path.Combine(disc1, "three.wav")
        Try
            StartWithDrives(Environment.GetEnvironmentVariable("GARVIRIO_CDROMS"))
            ' E: maps to the empty disc2 folder, so it is listed with " Empty".
            Assert.That(M.burnCdComboBox.Items.Cast(Of Object).Select(Function(o) o.ToString), [Is].EqualTo({"D:\", "E:\ Empty"}))
            M.burnCdComboBox.SelectedIndex = 1
            Raise(M.burnCdComboBox, "OnDropDown", EventArgs.Empty)
            ' With the empty drive chosen, every disc field shows dashes.
            Assert.That({M.LabelE.Text, M.LabelD.Text, M.LabelH.Text, M.LabelG.Text}, [Is].EqualTo({"Folder name: -- -- --", "Total: -- -- --", "(Listened to: --:--:--", "Burned: --:--:--)"}))
            M.burnCdComboBox.SelectedIndex = 0
            ' Drive D: shows its folder name and 3 + 5 = 8 seconds of audio.
            Assert.That({M.LabelE.Text, M.LabelD.Text, M.LabelG.Text}, [Is].EqualTo({"Folder name: disc1", "Total: 00:00:08", "Burned: 0"}))
            Harness.Wav(disc1, "three.wav", 1)
            ' A media-change event from the player makes the form count the disc again, now 3 + 5
            ' + 1 = 9 seconds.
            M.AxWindowsMediaPlayer1.RaiseOnCdromMediaChange(M.AxWindowsMediaPlayer1, New AxWMPLib._WMPOCXEvents_CdromMediaChangeEvent(0))
            Assert.That(M.LabelD.Text, [Is].EqualTo("Total: 00:00:09"))
            File.Delete(third)
            ' The toolbar refresh recounts after the file is gone, back to 8 seconds.
            M.ToolStripButtonTwentyFive.PerformClick()
            Assert.That(M.LabelD.Text, [Is].EqualTo("Total: 00:00:08"))
        Finally
            ' Removed here as well so a failing assertion cannot leave a 9-second disc for later
            ' tests; File.Delete does nothing when the file is already gone.
            File.Delete(third)
        End Try
    End Sub

    <Test>
    Public Sub BurnStateFollowsThePlayersBurnEvents()
        ShowBurnTab()
        BurnEvent(WMPBurnState.wmpbsBurning)
        ' The status text is two resource keys around "0", and the burn tab's label mirrors it.
        Assert.That(M.StatusToolStripLabel.Text, [Is].EqualTo("res:1477241004" & "0" & "res:1477241014"))
        Assert.That(M.LabelC.Text, [Is].EqualTo(M.StatusToolStripLabel.Text))
        Assert.That(M.selectAllBurnFilesButton.Enabled, [Is].False)
        BurnEvent(WMPBurnState.wmpbsErasing)
        ' An erasing event sets the progress bar to 45.
        Assert.That(M.ProgressBarB.Value, [Is].EqualTo(45))
        BurnEvent(WMPBurnState.wmpbsStopped)
        ' A stop after these events sets the bar to 100, enables the controls again and clears the
        ' erasing flag.
        Assert.That(M.StatusToolStripLabel.Text, [Is].EqualTo("res:1477241206"))
        Assert.That(M.ProgressBarB.Value, [Is].EqualTo(100))
        Assert.That(M.selectAllBurnFilesButton.Enabled)
        Assert.That(AppSettings.IsErasing, [Is].False)
    End Sub

    <Test>
    Public Sub BurnStoppedAbove97ShowsItFinished()
        ShowBurnTab()
        ' Disables the controls first so the test can see whether the stop event enables them
        ' again.
        M.refreshcontrols(False)
        ' 98 is just above the threshold at which a stop counts as a finished burn.
        M.ProgressBarB.Value = 98
        M.burnSelectedButton.BackColor = Drawing.Color.Lime
        BurnEvent(WMPBurnState.wmpbsStopped)
        Assert.That(M.StatusToolStripLabel.Text, [Is].EqualTo("res:1477241258"))
        Assert.That(M.selectAllBurnFilesButton.Enabled)
        Assert.That(M.burnSelectedButton.BackColor, [Is].EqualTo(Control.DefaultBackColor))
    End Sub

    <Test>
    Public Sub BurnStoppedAt97OrBelowOnlyResetsTheButtonColour()
        ShowBurnTab()
        M.refreshcontrols(False)
        ' 97 is the highest value at which a stop keeps the status text and leaves the controls
        ' disabled; only the button colour is reset.
        M.ProgressBarB.Value = 97
        M.StatusToolStripLabel.Text = "burning"
        M.burnSelectedButton.BackColor = Drawing.Color.Lime
        BurnEvent(WMPBurnState.wmpbsStopped)
        Assert.That(M.StatusToolStripLabel.Text, [Is].EqualTo("burning"))
        Assert.That(M.selectAllBurnFilesButton.Enabled, [Is].False)
        Assert.That(M.burnSelectedButton.BackColor, [Is].EqualTo(Control.DefaultBackColor))
    End Sub

    <Test>
    Public Sub ClosesWhenIdleAndAsksWhileRippingOrBurning()
        Dim setting As String = Environment.GetEnvironmentVariable("GARVIRIO_CDROMS")
        Dim disc1 As String = Path.Combine(Harness.Data, "disc1")
        If Not File.Exists(Path.Combine(disc1, "one.wav")) Then Harness.Wav(disc1, "one.wav", 3)
        StartWithDrives(setting)
        ' The count of dialogs shown so far, to prove an idle close asks nothing.
        Dim shown As Integer = Harness.Shown.Count
        Assert.That(Closing().Cancel, [Is].False)
        Assert.That(Harness.Shown.Count, [Is].EqualTo(shown))
        Dim rip As IWMPCdromRip = CType(Burner(), IWMPCdromRip)
        ' A running rip on drive D: makes closing ask first.
        rip.startRip()
        Dim question As List(Of String) = Reply(DialogResult.No)
        ' Answering No cancels the close and leaves the rip running.
        Assert.That(Closing().Cancel)
        Assert.That(question, [Is].EqualTo({"garvirio: Ripping is in process. Do you want to stop it?"}))
        Reply(DialogResult.Yes)
        ' Answering Yes lets the window close and stops the rip.
        Assert.That(Closing().Cancel, [Is].False)
        Assert.That(rip.ripState, [Is].EqualTo(WMPRipState.wmprsStopped))
        BurnEvent(WMPBurnState.wmpbsBurning)
        ' A burn in progress asks the same kind of question; Yes stops the burn and lets the
        ' window close.
        question = Reply(DialogResult.Yes)
        Assert.That(Closing().Cancel, [Is].False)
        Assert.That(question, [Is].EqualTo({"garvirio: Burning is in process. Do you want to stop it?"}))
        Assert.That(Burner.burnState, [Is].EqualTo(WMPBurnState.wmpbsStopped))
    End Sub

    <Test>
    Public Sub EmptyDriveBoxesDoNotStopTheWindowClosing()
        Dim setting As String = Environment.GetEnvironmentVariable("GARVIRIO_CDROMS")
        Try
            Dim shown As Integer = Harness.Shown.Count
            ' An empty drive setting leaves both drive boxes showing "No drive".
            StartWithDrives(String.Empty)
            Assert.That(M.burnCdComboBox.Text, [Is].EqualTo("No drive"))
            Assert.That(M.cdRomComboBox.Text, [Is].EqualTo("No drive"))
            Assert.That(Closing().Cancel, [Is].False)
            ' Even with the boxes emptied, closing neither cancels nor shows a dialog.
            M.cdRomComboBox.Text = String.Empty
            M.burnCdComboBox.Text = String.Empty
            Assert.That(Closing().Cancel, [Is].False)
            Assert.That(Harness.Shown.Count, [Is].EqualTo(shown))
        Finally
            ' Restores the drive list so later tests see D: and E: again.
            StartWithDrives(setting)
        End Try
    End Sub

    <Test>
    Public Sub DropFromOutsideReadsAHiddenDataFormat()
        ShowBurnTab()
        Dim extra As String = Harness.Wav(Harness.Data, "extra.wav", 1)
        Dim files As New DataObject(DataFormats.FileDrop, {extra})
        Dim enter As New DragEventArgs(files, 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(M.FileList, "OnDragEnter", enter)
        ' The list accepts a shell FileDrop with the All effect.
        Assert.That(enter.Effect, [Is].EqualTo(DragDropEffects.All))
        Dim failure As List(Of String) = Reply(DialogResult.OK)
        Drop(files)
        ' The drop reports a failure in a message box whose text starts with that resource key,
        ' and nothing is added.
        Assert.That(failure.Single, [Does].StartWith("res:1477221804: "))
        Assert.That(M.FileList.Items.Count, [Is].EqualTo(0))
    End Sub

End Class
