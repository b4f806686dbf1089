' The CD rip tab (drive box, track list, rip folder, rip progress), tried behind the registration check.
Imports System.Reflection
Imports WMPLib

Public Class RipTests

    ''' <summary>
    ''' The shared form. Rip state left on it is reset in `Tidy`.
    ''' </summary>
    Private Shared ReadOnly Property M As frmgarvirio
        Get
            Return Harness.Main
        End Get
    End Property

    Private Shared ReadOnly Property Disc1 As String
        Get
            Return Path.Combine(Harness.Data, "disc1")
        End Get
    End Property

    ''' <summary>Puts the two tracks on the disc in D: and chooses D: in the rip drive box.</summary>
    Private Shared Sub InsertDisc()
        ' Each track is written only if missing, so tests reuse the same 3 s and 5 s files.
        If Not File.Exists(Path.Combine(Disc1, "one.wav")) Then Harness.Wav(Disc1, "one.wav", 3)
        If Not File.Exists(Path.Combine(Disc1, "two.wav")) Then Harness.Wav(Disc1, "two.wav", 5)
        ' Index 0 is D:, the first entry the drive box lists.
        M.cdRomComboBox.SelectedIndex = 0
    End Sub

    Private Shared Function Drive(ByVal letter As String) As IWMPCdromRip
        ' Nothing when the player has no drive by that letter, which is why `Tidy` checks for
        ' Nothing first.
        Return CType(M.AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(letter), IWMPCdromRip)
    End Function

    ''' <summary>Runs a private handler of the form, as its event would.</summary>
    Private Shared Sub Run(ByVal handler As String)
        ' The form is passed as sender with empty event arguments. An unknown handler name makes
        ' `GetMethod` return Nothing, so `Invoke` throws.
        GetType(frmgarvirio).GetMethod(handler, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(M, {M, EventArgs.Empty})
    End Sub

    ''' <summary>A tick of the rip timer.</summary>
    Private Shared Sub Tick()
        ' Calling the handler directly means the test does not wait on the timer.
        Run("UpdateRipProgress")
    End Sub

    Private Shared Function Items(ByVal combo As ComboBox) As String()
        Return combo.Items.Cast(Of Object).Select(Function(o) o.ToString).ToArray
    End Function

    ''' <summary>Lists the drives again as the program does at start, with the drive setting given.</summary>
    Private Shared Sub StartWithDrives(ByVal setting As String)
        ' The drive list is read from this environment variable. `loadcdromdrives` lists the
        ' drives again from it.
        Environment.SetEnvironmentVariable("GARVIRIO_CDROMS", setting)
        AppSettings.loadcdromdrives()
    End Sub

    <TearDown>
    Public Sub Tidy()
        ' A rip left running is stopped, so the next test finds D: idle.
        If Drive("D:") IsNot Nothing AndAlso Drive("D:").ripState = WMPRipState.wmprsRipping Then Drive("D:").stopRip()
        M.PlaybackTimer.Stop()
        ' Undoes the locking that a tick during a rip applies to the drive box and the other rip
        ' controls.
        M.cdRomComboBox.Enabled = True
        M.refreshripcontrols(True)
        M.TrackList.Items.Clear()
        M.cdRomComboBox.SelectedIndex = 0
    End Sub

    <Test>
    Public Sub DriveBoxesListTheDrivesAndTheLabelReappliesTheChoice()
        ' Both drive boxes list the same two drives, and the count setting agrees.
        Assert.That(Items(M.cdRomComboBox.ComboBox), [Is].EqualTo({"D:\", "E:\"}))
        Assert.That(Items(M.DeviceComboBox), [Is].EqualTo({"D:\", "E:\"}))
        Assert.That(AppSettings.gblNumOfCDroms, [Is].EqualTo(2))
        M.DeviceComboBox.SelectedIndex = 1
        Dim changes As Integer = 0
        ' Counts index changes while the label is clicked.
        Dim count As EventHandler = Sub() changes += 1
        AddHandler M.DeviceComboBox.SelectedIndexChanged, count
        M.driveLabel.PerformClick()
        RemoveHandler M.DeviceComboBox.SelectedIndexChanged, count
        ' The label click changes the index twice yet ends on the chosen drive 1.
        Assert.That(changes, [Is].EqualTo(2))
        Assert.That(M.DeviceComboBox.SelectedIndex, [Is].EqualTo(1))
    End Sub

    <Test>
    Public Sub LoadsOneRowPerTrackAndGathersEveryDrivesTracks()
        InsertDisc()
        ' Each track gives one checked row holding its name without extension, its mm:ss length
        ' and six sub-items.
        M.getFilesButton.PerformClick()
        Assert.That(M.TrackList.Items.Count, [Is].EqualTo(2))
        Dim row As ListViewItem = M.TrackList.Items(0)
        Assert.That(row.Text, [Is].EqualTo("one"))
        Assert.That(row.SubItems(1).Text, [Is].EqualTo("00:03"))
        Assert.That(row.SubItems.Count, [Is].EqualTo(6))
        Assert.That(row.Checked)
        M.TrackList.Items.Clear()
        ' This menu item gathers the tracks of every drive. Only D: has a disc, so it lists one
        ' and two.
        M.MenuItemTen.PerformClick()
        Assert.That(M.TrackList.Items.Cast(Of ListViewItem).Select(Function(r) r.Text), [Is].EqualTo({"one", "two"}))
        ' Each tree node's Name holds the full path of its track file.
        M.MenuItemC.PerformClick()
        Assert.That(M.DriveTree.Nodes.Cast(Of TreeNode).Select(Function(n) n.Name), [Is].EqualTo({Path.Combine(Disc1, "one.wav"), Path.Combine(Disc1, "two.wav")}))
    End Sub

    <Test>
    Public Sub ChecksUnchecksClearsAndReloadsTheTracks()
        InsertDisc()
        M.getFilesButton.PerformClick()
        M.clearAllSelectedButton.PerformClick()
        Assert.That(M.TrackList.CheckedItems.Count, [Is].EqualTo(0))
        M.selectAllFilesButton.PerformClick()
        Assert.That(M.TrackList.CheckedItems.Count, [Is].EqualTo(2))
        ' Clearing the list removes the rows but keeps all seven columns, so a reload still fits.
        M.clearListFilesButton.PerformClick()
        Assert.That(M.TrackList.Items.Count, [Is].EqualTo(0))
        Assert.That(M.TrackList.Columns.Count, [Is].EqualTo(7))
        M.getFilesButton.PerformClick()
        Assert.That(M.TrackList.Items.Count, [Is].EqualTo(2))
        ' A tree node dragged onto the drive tree is accepted as a move.
        Dim drag As New DragEventArgs(New DataObject(New TreeNode("one")), 0, 0, 0, DragDropEffects.All, DragDropEffects.None)
        Raise(M.DriveTree, "OnDragEnter", drag)
        Assert.That(drag.Effect, [Is].EqualTo(DragDropEffects.Move))
    End Sub

    <Test>
    Public Sub ChoosesTheRipFolderAndTheRipTarget()
        Dim rips As String = Path.Combine(Harness.Data, "rips")
        ' Created first so that the dialog's tree can reach the folder.
        Directory.CreateDirectory(rips)
        Harness.OnDialog(Sub(d)
                             ' The folder dialog's tree keeps each folder's path in its Tag.
                             Dim node As TreeNode = d.Controls.OfType(Of TreeView).First.Nodes(0)
                             ' Walks down from the root, expanding each node and taking the child
                             ' whose Tag equals the folder or is a "/"-ended prefix of it.
                             ' `TrimEnd` keeps a root of "/" from doubling the slash.
                             Do While CStr(node.Tag) <> rips
                                 node.Expand()
                                 node = node.Nodes.Cast(Of TreeNode).First(Function(n) rips = CStr(n.Tag) OrElse rips.StartsWith(CStr(n.Tag).TrimEnd("/"c) & "/"))
                             Loop
                             node.TreeView.SelectedNode = node
                             d.DialogResult = DialogResult.OK
                         End Sub)
        ' The designer hides the folder button, so its click is raised directly.
        Raise(M.selectFolderButton, "OnClick", EventArgs.Empty)
        Assert.That(M.PathTextBox.Text, [Is].EqualTo(rips))
        ' Each target index is saved to the setting. The loop ends on 0, leaving the first target
        ' chosen.
        For Each target As Integer In {3, 2, 1, 0}
            M.SelectionComboBox.SelectedIndex = target
            Assert.That(AppSettings.riptoformat, [Is].EqualTo(target))
        Next
    End Sub

    <Test>
    Public Sub OverwriteOptionReadsAHiddenPropertyName()
        ' The radio buttons' handlers read the sender's property through a hidden name, so they
        ' throw before the option is set.
        Dim before As Integer = AppSettings.coverwritedestinationfile
        ' Setting `Checked` raises the handler at once, so its exception reaches `Assert.Throws`.
        Assert.Throws(Of MissingMemberException)(Sub() M.RepeatRadio.Checked = Not M.RepeatRadio.Checked)
        Assert.That(AppSettings.coverwritedestinationfile, [Is].EqualTo(before))
    End Sub

    <Test>
    Public Sub RipStartsBehindTheCheckAndARunningRipStopsAfterYes()
        ' Starting on tab 0 makes the switch to tab 1 a real selection change, which runs the
        ' check.
        M.SetMainTabs.SelectedIndex = 0
        Dim registration As List(Of String) = Reply(DialogResult.OK)
        M.SetMainTabs.SelectedIndex = 1
        ' The switch shows one message, and the tab's rip and burn buttons stay disabled.
        Assert.That(registration, [Is].EqualTo({"garvirio: res:1477221642"}))
        Assert.That(M.ToolStripButtonFour.Enabled, [Is].False)
        Assert.That(M.burnSelectedButton.Enabled, [Is].False)
        ' Behind the check: what the gated button calls. Its track numbers are hidden strings, so
        ' CInt throws inside the Try and no rip starts.
        InsertDisc()
        M.getFilesButton.PerformClick()
        Dim failure As List(Of String) = Reply(DialogResult.OK)
        ' Calls the gated handler directly, since its button is disabled.
        Run("StartRipClick")
        Assert.That(failure.Single, [Does].StartWith("res:1477239602: Conversion from string ""res:"))
        Assert.That(Drive("D:").ripState, [Is].Not.EqualTo(WMPRipState.wmprsRipping))
        ' No rip has started, so the progress timer stays off.
        Assert.That(M.PlaybackTimer.Enabled, [Is].False)
        ' A rip the player runs is stopped after Yes.
        Drive("D:").startRip()
        ' The progress label has a value here, so the test can see that stopping clears it.
        M.LabelA.Text = "50"
        Dim question As List(Of String) = Reply(DialogResult.Yes)
        M.stopRippingButton.PerformClick()
        ' Answering Yes to this question stops the rip and clears the progress label.
        Assert.That(question, [Is].EqualTo({"Confrim stop burn file: Do you want stop to burn file"}))
        Assert.That(Drive("D:").ripState, [Is].EqualTo(WMPRipState.wmprsStopped))
        Assert.That(M.LabelA.Text, [Is].Empty)
        ' Back to tab 0 for the next tests.
        M.SetMainTabs.SelectedIndex = 0
    End Sub

    <Test>
    Public Sub StopAnsweredNoKeepsTheRipRunning()
        InsertDisc()
        Drive("D:").startRip()
        ' Answered No, so the rip keeps running. `Tidy` stops it afterwards.
        Reply(DialogResult.No)
        M.stopRippingButton.PerformClick()
        Assert.That(Drive("D:").ripState, [Is].EqualTo(WMPRipState.wmprsRipping))
    End Sub

    <Test>
    Public Sub WhileRippingTheTimerShowsTheProgressAndLocksTheDriveBox()
        InsertDisc()
        Drive("D:").startRip()
        ' The current track is looked up through a hidden attribute name, which fails in the Try.
        Dim failure As List(Of String) = Reply(DialogResult.OK)
        ' One tick while ripping shows the status text, locks the drive box and shows one error.
        Tick()
        Assert.That(M.MenuItemE.Text, [Is].EqualTo("0res:1477239640"))
        Assert.That(M.cdRomComboBox.Enabled, [Is].False)
        Assert.That(failure.Single, [Does].StartWith("res:1477221385: "))
    End Sub

    <Test>
    Public Sub RipStoppedAbove97EndsTheRip()
        InsertDisc()
        M.refreshripcontrols(False)
        Drive("D:").startRip()
        ' A 10 s limit makes a rip that never ends fail the test instead of hanging it.
        Dim until As Date = Now.AddSeconds(10)
        Do While Drive("D:").ripState = WMPRipState.wmprsRipping AndAlso Now < until
            Threading.Thread.Sleep(50)
        Loop
        Assert.That(Drive("D:").ripProgress, [Is].EqualTo(100))
        ' The last track has been written to the rip folder.
        Assert.That(File.Exists(Path.Combine(Harness.Data, "rips", "two.wav")))
        ' Any value above 97 makes the tick treat the rip as finished: status text set, get files
        ' enabled, label cleared.
        M.LabelA.Text = "100"
        Tick()
        Assert.That(M.ripFilesButton.Text, [Is].EqualTo("res:1477239685"))
        Assert.That(M.getFilesButton.Enabled)
        Assert.That(M.LabelA.Text, [Is].Empty)
    End Sub

    <Test>
    Public Sub RipStoppedAt97OrBelowLeavesTheControlsLocked()
        InsertDisc()
        ' Locks the controls. A rip stopped at once stays at or below 97, so the tick leaves them
        ' locked.
        M.refreshripcontrols(False)
        Drive("D:").startRip()
        Drive("D:").stopRip()
        Tick()
        Assert.That(M.ripFilesButton.Text, [Is].EqualTo("res:1477239736"))
        Assert.That(M.getFilesButton.Enabled, [Is].False)
    End Sub

    <Test>
    Public Sub UnknownRipStateOnlyChangesTheStatusText()
        ' E: has no disc, so its rip state is Unknown and the tick only sets the status text.
        M.cdRomComboBox.SelectedIndex = 1
        M.ripFilesButton.Text = String.Empty
        Tick()
        Assert.That(Drive("E:").ripState, [Is].EqualTo(WMPRipState.wmprsUnknown))
        Assert.That(M.ripFilesButton.Text, [Is].EqualTo("res:1477239791"))
    End Sub

    <Test>
    Public Sub DriveWithNoDiscLoadsNothingAndTheRipShowsItsMessage()
        ' A drive with no disc loads no rows, and the rip handler shows its message instead.
        M.cdRomComboBox.SelectedIndex = 1
        M.getFilesButton.PerformClick()
        Assert.That(M.TrackList.Items.Count, [Is].EqualTo(0))
        Dim message As List(Of String) = Reply(DialogResult.OK)
        Run("StartRipClick")
        Assert.That(message, [Is].EqualTo({"garvirio: res:1477239595"}))
    End Sub

    <Test>
    Public Sub EmptyDriveBoxShowsItsMessageNotACrash()
        ' The setting is saved so that `Finally` can list the real drives again.
        Dim setting As String = Environment.GetEnvironmentVariable("GARVIRIO_CDROMS")
        Try
            Dim shown As Integer = Harness.Shown.Count
            ' An empty setting lists "No drive" and shows no dialog while loading.
            StartWithDrives(String.Empty)
            Assert.That(Items(M.cdRomComboBox.ComboBox), [Is].EqualTo({"No drive"}))
            Assert.That(Harness.Shown.Count, [Is].EqualTo(shown))
            Dim message As List(Of String) = Reply(DialogResult.OK)
            ' Loading from "No drive" shows the command's message rather than throwing.
            M.getFilesButton.PerformClick()
            Assert.That(message.Single, [Does].StartWith("Gettiems: "))
            Assert.That(M.TrackList.Items.Count, [Is].EqualTo(0))
        Finally
            StartWithDrives(setting)
        End Try
    End Sub

    <Test>
    Public Sub ClearedDriveBoxesGiveTheCommandsMessagesNotACrash()
        Try
            ' With no drive text, each command shows one message whose text before the colon names
            ' the command.
            M.cdRomComboBox.Text = String.Empty
            Dim load As List(Of String) = Reply(DialogResult.OK)
            M.MenuItemTen.PerformClick()
            Dim view As List(Of String) = Reply(DialogResult.OK)
            M.getFilesButton.PerformClick()
            Dim stopping As List(Of String) = Reply(DialogResult.OK)
            M.stopRippingButton.PerformClick()
            Assert.That({load.Single, view.Single, stopping.Single}.Select(Function(s) s.Split(":"c)(0)), [Is].EqualTo({"Getfile", "Gettiems", "Stopburn"}))
            ' The burn drive box's events and label must show no dialog at all when its text is
            ' empty.
            Dim shown As Integer = Harness.Shown.Count
            M.burnCdComboBox.Text = String.Empty
            Raise(M.burnCdComboBox, "OnDropDown", EventArgs.Empty)
            Raise(M.burnCdComboBox, "OnDropDownClosed", EventArgs.Empty)
            M.burnDriveLabel.PerformClick()
            Assert.That(Harness.Shown.Count, [Is].EqualTo(shown))
        Finally
            ' Gives the burn box back its first drive.
            M.burnCdComboBox.SelectedIndex = 0
        End Try
    End Sub

End Class
