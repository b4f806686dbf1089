' Opening, playing and controlling media through the player pane and its stand-in.
Imports System.Drawing
Imports System.Reflection
Imports AxWMPLib
Imports WMPLib
Imports PS = WMPLib.WMPPlayState

Public Class PlayerTests
    ''' <summary>
    ''' Lets reflection reach the non-public instance members that the tests set or call directly:
    ''' the player's `_playState`, the form's `_flags`, `SetBrightness` and `ToggleFullScreen`.
    ''' </summary>
    Private Const Hidden As BindingFlags = BindingFlags.NonPublic Or BindingFlags.Instance
    ''' <summary>
    ''' `seen` holds the count of shown dialogs at SetUp. `Restore` checks that exactly `dialogs`
    ''' more were shown during the test, so a test that opens a file dialog sets 1, and 2 if it
    ''' opens two.
    ''' </summary>
    Private seen, dialogs As Integer ' dialogs: how many modal dialogs the test expects (0: no error box)

    ''' <summary>
    ''' Every test works on this one shared form, so anything a test changes persists into the next
    ''' test unless `Restore` or the test resets it.
    ''' </summary>
    Private Shared Function M() As frmgarvirio
        Return Harness.Main
    End Function

    ''' <summary>
    ''' The media player control on the shared form. Every player assertion reads it.
    ''' </summary>
    Private Shared Function P() As AxWindowsMediaPlayer
        Return Harness.Main.AxWindowsMediaPlayer1
    End Function

    ''' <summary>
    ''' Returns the path of a WAV of the given length in the `player` data folder. `Harness.Wav`
    ''' builds the file.
    ''' </summary>
    Private Shared Function Wav(name As String, seconds As Integer) As String
        Return Harness.Wav(Path.Combine(Harness.Data, "player"), name, seconds)
    End Function

    ' Opens a (30 s) and b (45 s) as one player list, as OpenFilesClick does.
    Private Shared Sub OpenTwo(play As Boolean)
        ' `autoStart` decides whether opening the list starts playback. `OpenTwo(False)` therefore
        ' leaves the player Ready rather than Playing.
        P.settings.autoStart = play
        AppSettings.refresh_RecentIEFavourites(New ArrayList From {Wav("a.wav", 30), Wav("b.wav", 45)})
    End Sub

    ' Calls a protected On<Event> method, so the control raises the event to its joined handler.
    Private Shared Function Mouse(x As Integer, Optional button As MouseButtons = MouseButtons.Left) As MouseEventArgs
        ' A single click with the delta fixed at 0 and y fixed at 5. Only x and the button vary,
        ' because the bar handlers are tested on x alone.
        Return New MouseEventArgs(button, 1, x, 5, 0)
    End Function

    Private Shared Function BarValue(bar As ProgressBar, x As Integer) As Integer
        ' Maps a pixel x to a bar value the way the handlers are expected to, dividing as Double
        ' before `CInt` rounds. With Maximum 100 and Width 200, x = 150 gives 75.
        Return CInt(bar.Maximum / bar.Width * x)
    End Function

    Private Shared Sub MouseDown(button As Short)
        ' Raises the player's MouseDown event with the ActiveX button code. The tests pass 1 for a
        ' left press and 2 for a right press.
        P.RaiseOnMouseDownEvent(P, New _WMPOCXEvents_MouseDownEvent(button, 0, 5, 5))
    End Sub

    ' Answers the next file dialog as a user would: types the quoted paths into its one editable
    ' box ("File name:") and presses Open.
    Private Shared Sub Choose(ParamArray files As String())
        Harness.OnDialog(Sub(f)
                             ' `Single` requires exactly one editable combo box, so a dialog with
                             ' a different layout fails here rather than typing into the wrong
                             ' box. Each path is quoted so that a space inside a path does not
                             ' split it.
                             f.Controls.OfType(Of ComboBox).Single(Function(c) c.DropDownStyle = ComboBoxStyle.DropDown).Text = String.Join(" ", files.Select(Function(x) """" & x & """"))
                             f.Controls.OfType(Of Button).First(Function(b) b.Text = "Open").PerformClick()
                         End Sub)
    End Sub

    <SetUp>
    Public Sub Count()
        ' Snapshot of the dialogs shown so far, so that `Restore` counts only the dialogs this
        ' test shows.
        seen = Harness.Shown.Count
        ' The default of 0 makes any unexpected dialog or error box fail the test in `Restore`.
        dialogs = 0
    End Sub

    <TearDown>
    Public Sub Restore()
        ' Clearing the URL closes the current item. The list, menu and timer are then reset, so
        ' every test starts idle whatever the previous one left.
        P.URL = ""
        P.settings.autoStart = (AppSettings.autoplayvalue = 1) ' as startup sets it
        M.SetMusicList.Items.Clear()
        M.mnumediaplayer.Close()
        M.timermenu.Stop()
        ' The failure message joins the texts of the dialogs shown during the test, so an
        ' unexpected error box is visible in the output.
        Assert.AreEqual(dialogs, Harness.Shown.Count - seen, String.Join(" | ", Harness.Shown.Skip(seen)))
    End Sub

    ' ---- job 1: open and add files ----

    <Test>
    Public Sub OpenFilesButtonLoadsChosenFilesIntoPlayer()
        Dim a As String = Wav("a.wav", 30)
        ' With `autoStart` on, the first chosen file should be playing as soon as the Open button
        ' has loaded the list.
        P.settings.autoStart = True
        Choose(a, Wav("b.wav", 45))
        ' The file dialog itself is the one expected dialog. Any error box would push the count
        ' above 1.
        dialogs = 1
        M.ToolStripButtonOne.PerformClick()
        Assert.AreEqual({2, PS.wmppsPlaying}, {P.currentPlaylist.count, P.playState})
        Assert.AreEqual(a, P.URL)
        ' Title, file name and the 30 s length written as mm:ss.
        Assert.AreEqual({"Playing()", "a.wav", "00:30"}, {M.SetTitleLabel.Text, M.SetStatusLabel.Text, M.LabelN.Text})
    End Sub

    <Test>
    Public Sub OpenFilesButtonPlaysTheKeptFileBesideATextOrPicture()
        Dim a As String = Wav("a.wav", 30)
        ' Each of the two loop passes opens one file dialog, so 2 dialogs means no error box is
        ' allowed for the text or picture file.
        dialogs = 2
        For Each other As String In {"notes.txt", "shot.png"}
            other = Path.Combine(Path.GetDirectoryName(a), other)
            ' Content that is not media, so only the WAV can be played.
            File.WriteAllText(other, "x")
            ' Cleared before each pass so that the assertion proves this pass set the URL.
            P.URL = ""
            Choose(a, other)
            M.ToolStripButtonOne.PerformClick()
            ' The non-media file's path is the failure message, which shows which pass failed.
            Assert.AreEqual(a, P.URL, other)
        Next
    End Sub

    <Test>
    Public Sub AddFilesButtonListsChosenFiles()
        Dim b As String = Wav("b.wav", 45)
        Choose(Wav("a.wav", 30), b)
        dialogs = 1
        ' Add puts rows in the list instead of playing them.
        M.ToolStripButtonTwo.PerformClick()
        Assert.AreEqual({"a.wav", "b.wav"}, M.SetMusicList.Items.Cast(Of ListViewItem).Select(Function(i) i.Text))
        ' Sub-item 3 of a row holds the folder of its file.
        Assert.AreEqual(Path.GetDirectoryName(b), M.SetMusicList.Items(1).SubItems(3).Text)
    End Sub

    ' ---- job 2: play/pause, state labels, stop ----

    <Test>
    Public Sub PlayButtonPausesAndResumes()
        ' Starts playing, so the first click pauses and the second resumes.
        OpenTwo(True)
        M.ToolStripButtonSeven.PerformClick()
        Assert.AreEqual({PS.wmppsPaused, "Paused", Color.LightSkyBlue}, {P.playState, M.SetTitleLabel.Text, M.ToolStripButtonSeven.BackColor})
        M.ToolStripButtonSeven.PerformClick()
        Assert.AreEqual({PS.wmppsPlaying, "Playing()", Color.LightGreen}, {P.playState, M.SetTitleLabel.Text, M.ToolStripButtonSeven.BackColor})
    End Sub

    ' With nothing open (at start, or after the item was closed) play opens the selected list row.
    <TestCase(PS.wmppsUndefined)>
    <TestCase(PS.wmppsStopped)>
    Public Sub PlayButtonWithNothingOpenPlaysSelectedRow(state As WMPPlayState)
        Dim b As String = Wav("b.wav", 45)
        ' Loads both files as list rows. Row 1 (b) is then selected, so play must pick that row
        ' rather than the first.
        AppSettings.opensubfolders(New ArrayList From {Wav("a.wav", 30), b})
        M.SetMusicList.Items(1).Selected = True
        ' Opening and then clearing b leaves the player with nothing open, past its first item.
        P.URL = b
        P.URL = ""
        ' The stand-in is Undefined only before its first item: set it back for the start case.
        GetType(AxWindowsMediaPlayer).GetField("_playState", Hidden).SetValue(P, state)
        M.ToolStripButtonSeven.PerformClick()
        ' Slashes in the played URL are turned into "/" before it is compared with b's path.
        Assert.AreEqual(b, P.URL.Replace("\", "/"))
        Assert.AreEqual({PS.wmppsPlaying, Color.LightGreen}, {P.playState, M.ToolStripButtonSeven.BackColor})
    End Sub

    ' A stopped or scanning player goes on with its own item, and the scan buttons turn white.
    <TestCase(PS.wmppsStopped)>
    <TestCase(PS.wmppsScanReverse)>
    Public Sub PlayButtonResumesOpenItem(state As WMPPlayState)
        OpenTwo(True)
        ' Moves to b first, so that resuming on a would show the item had been restarted rather
        ' than continued.
        P.Ctlcontrols.next()
        ' ToolStripButtonEight is the rewind button, which puts the player in ScanReverse.
        If state = PS.wmppsStopped Then P.Ctlcontrols.stop() Else M.ToolStripButtonEight.PerformClick()
        Assert.AreEqual(state, P.playState)
        M.ToolStripButtonSeven.PerformClick()
        Assert.AreEqual({PS.wmppsPlaying, "b"}, {P.playState, P.currentMedia.name})
        Assert.AreEqual({Color.White, Color.White}, {M.ToolStripButtonEight.BackColor, M.ToolStripButtonEleven.BackColor})
    End Sub

    <Test>
    Public Sub OpenStateLabelFollowsPlayerEvents()
        OpenTwo(False)
        ' Opened without autoplay, the player reports Ready.
        Assert.AreEqual("Ready", M.SetTitleLabel.Text)
        P.URL = "" ' the stand-in ends with PlaylistOpenNoMedia (6)
        ' The label shows the form's text for the open state ending the close, taken from the same
        ' resource the form reads.
        Assert.AreEqual(ResourceStrings2.cl(1477222271), M.SetTitleLabel.Text)
        ' Raising the event directly checks that the label follows the event itself, not a change
        ' the player makes.
        P.RaiseOnOpenStateChange(P, New _WMPOCXEvents_OpenStateChangeEvent(WMPOpenState.wmposMediaOpening))
        Assert.AreEqual(ResourceStrings2.cl(1477245992), M.SetTitleLabel.Text)
    End Sub

    <Test>
    Public Sub StopButtonStopsPlayback()
        OpenTwo(True)
        ' Pauses first, so the stop button is tried from Paused.
        M.ToolStripButtonSeven.PerformClick()
        M.ToolStripButtonSix.PerformClick()
        Assert.AreEqual({PS.wmppsStopped, "Stopped"}, {P.playState, M.SetTitleLabel.Text})
        ' After a stop the play button is green and shows image 4.
        Assert.AreEqual({Color.LightGreen, 4}, {M.ToolStripButtonSeven.BackColor, M.ToolStripButtonSeven.ImageIndex})
    End Sub

    ' ---- job 3: previous/next, rewind/fast forward ----

    <Test>
    Public Sub NextAndPreviousButtonsMoveThroughOpenedFiles()
        OpenTwo(True)
        ' ToolStripButtonTen moves to the next file and ToolStripButtonNine to the previous one.
        ' The status label names the current file.
        M.ToolStripButtonTen.PerformClick()
        Assert.AreEqual({"b.wav", PS.wmppsPlaying}, {M.SetStatusLabel.Text, P.playState})
        M.ToolStripButtonNine.PerformClick()
        Assert.AreEqual("a.wav", M.SetStatusLabel.Text)
    End Sub

    <Test>
    Public Sub RewindAndFastForwardButtonsScanAndColour()
        OpenTwo(True)
        ' Rewind marks itself Aqua and turns fast forward and play white.
        M.ToolStripButtonEight.PerformClick()
        Assert.AreEqual({PS.wmppsScanReverse, "Scanning Backwards"}, {P.playState, M.SetTitleLabel.Text})
        Assert.AreEqual({Color.Aqua, Color.White, Color.White}, {M.ToolStripButtonEight.BackColor, M.ToolStripButtonEleven.BackColor, M.ToolStripButtonSeven.BackColor})
        ' Fast forward while rewinding switches straight to ScanForward.
        M.ToolStripButtonEleven.PerformClick()
        Assert.AreEqual(PS.wmppsScanForward, P.playState)
        Assert.AreEqual({Color.White, Color.Aqua}, {M.ToolStripButtonEight.BackColor, M.ToolStripButtonEleven.BackColor})
        ' A second click on the active fast forward ends the scan, goes back to Playing and makes
        ' the play button green again.
        M.ToolStripButtonEleven.PerformClick()
        Assert.AreEqual(PS.wmppsPlaying, P.playState)
        Assert.AreEqual({Color.White, Color.LightGreen}, {M.ToolStripButtonEleven.BackColor, M.ToolStripButtonSeven.BackColor})
    End Sub

    ' Paused, the stand-in offers no scan, so the buttons jump 10 s: back only to 10 s or more,
    ' ahead only while more than 10 s are left (a.wav is 30 s).
    <TestCase(False, 20.0, 10.0, 19.0)>
    <TestCase(True, 19.0, 29.0, 20.0)>
    Public Sub FallbackJumpsStopAtTheirEdges(ahead As Boolean, from As Double, gives As Double, edge As Double)
        ' Example: back from 20 s lands on 10 s, but from 19 s it would land on 9 s, so the
        ' position stays. Ahead from 19 s reaches 29 s, but at 20 s only 10 s are left, so the
        ' position stays.
        Dim b As ToolStripButton = If(ahead, M.ToolStripButtonEleven, M.ToolStripButtonEight)
        OpenTwo(True)
        P.Ctlcontrols.pause()
        P.Ctlcontrols.currentPosition = from
        b.PerformClick()
        ' The button turns Aqua on the jump as it does on a scan.
        Assert.AreEqual({gives, Color.Aqua}, {P.Ctlcontrols.currentPosition, b.BackColor})
        P.Ctlcontrols.currentPosition = edge
        b.PerformClick()
        Assert.AreEqual(edge, P.Ctlcontrols.currentPosition)
    End Sub

    ' RewindClick looks its members up by hidden strings: with placeholders it reports the failure.
    <Test>
    Public Sub RewindMenuItemReportsPlaceholderMemberName()
        OpenTwo(True)
        ' The one expected dialog is the error box the handler shows.
        dialogs = 1
        M.MenuItemV.PerformClick()
        ' `Skip(seen)` limits the search to dialogs shown by this test.
        Assert.IsTrue(Harness.Shown.Skip(seen).Any(Function(s) s.StartsWith(ResourceStrings2.GetString(1477241473))))
        ' The failure leaves playback untouched.
        Assert.AreEqual(PS.wmppsPlaying, P.playState)
    End Sub

    ' ---- job 4: modes, mute, volume, seek, balance, brightness, play settings ----

    <TestCase(0, "loop", "Green")>
    <TestCase(1, "shuffle", "Cyan")>
    <TestCase(2, "autoStart", "DarkSalmon")>
    Public Sub ModeButtonTogglesModeAndColour(i As Integer, mode As String, colour As String)
        ' `i` picks the loop, shuffle or autoStart button, matching the mode name and colour of
        ' the same TestCase.
        Dim b As ToolStripButton = {M.ToolStripButtonTwelve, M.ToolStripButtonThirteen, M.ToolStripButtonFourteen}(i)
        ' A button already showing its colour is clicked once, so the test always starts from the
        ' mode being off.
        If b.BackColor = Color.FromName(colour) Then b.PerformClick()
        b.PerformClick()
        ' The mode is read back from the player, not from the button, so both must agree.
        Assert.AreEqual({True, Color.FromName(colour)}, {P.settings.getMode(mode), b.BackColor})
        b.PerformClick()
        Assert.AreEqual({False, Color.White}, {P.settings.getMode(mode), b.BackColor})
    End Sub

    <Test>
    Public Sub MuteButtonTogglesMute()
        ' Turns mute off first if it is on, so the two clicks go from off to on to off.
        If P.settings.mute Then M.ToolStripButtonFifteen.PerformClick()
        M.ToolStripButtonFifteen.PerformClick()
        ' Image 11 shows muted and image 12 unmuted.
        Assert.AreEqual({True, 11}, {P.settings.mute, M.ToolStripButtonFifteen.ImageIndex})
        M.ToolStripButtonFifteen.PerformClick()
        Assert.AreEqual({False, 12}, {P.settings.mute, M.ToolStripButtonFifteen.ImageIndex})
    End Sub

    ' A move only previews on the bar (not past its end); a click sets the player's volume.
    <Test>
    Public Sub VolumeBarClickSetsVolume()
        ' The volume is saved here and put back at the end, because the player is shared by later
        ' tests.
        Dim bar As ProgressBar = M.VolumeBar, volume As Integer = P.settings.volume
        ' A move with no button pressed only previews the volume on the bar.
        Raise(bar, "OnMouseMove", Mouse(bar.Width * 3 \ 4, MouseButtons.None))
        ' A move to twice the bar's width is ignored, so the bar keeps the three-quarter value.
        Raise(bar, "OnMouseMove", Mouse(bar.Width * 2, MouseButtons.None))
        ' Moves leave the player's volume unchanged.
        Assert.AreEqual({BarValue(bar, bar.Width * 3 \ 4), volume}, {bar.Value, P.settings.volume})
        Raise(bar, "OnMouseClick", Mouse(bar.Width \ 4))
        ' A click sets the player's volume and the bar to the same value, mapped from a quarter of
        ' the width.
        Assert.AreEqual({BarValue(bar, bar.Width \ 4), bar.Value}, {P.settings.volume, P.settings.volume})
        P.settings.volume = volume
    End Sub

    ' A left drag inside the bar moves it, a click seeks, the mouse-up puts back the stored _flags.
    <Test>
    Public Sub SeekBarClickMovesPlayback()
        ' The same halfway event is reused for the click, the mouse-click and the mouse-up.
        Dim bar As ProgressBar = M.SeekBar, half As MouseEventArgs = Mouse(M.SeekBar.Width \ 2)
        OpenTwo(True)
        ' A left-button move inside the bar moves it. The two moves after it, with no button and
        ' past the end, must not change its value.
        Raise(bar, "OnMouseMove", Mouse(bar.Width \ 4))
        Raise(bar, "OnMouseMove", Mouse(bar.Width \ 2, MouseButtons.None))
        Raise(bar, "OnMouseMove", Mouse(bar.Width * 2))
        Assert.AreEqual(BarValue(bar, bar.Width \ 4), bar.Value)
        ' Both events are raised, in the order a real click raises them.
        Raise(bar, "OnClick", half)
        Raise(bar, "OnMouseClick", half)
        ' The bar value is taken as a percentage of a.wav's 30 s, so a bar value of 50 would seek
        ' to 15 s.
        Assert.AreEqual(30 * BarValue(bar, half.X) / 100, P.Ctlcontrols.currentPosition)
        Raise(bar, "OnMouseUp", half)
        ' The form's private `_flags` field, read by reflection, gives the value the mouse-up is
        ' expected to put back.
        Assert.AreEqual(CInt(GetType(frmgarvirio).GetField("_flags", Hidden).GetValue(M)), bar.Value)
    End Sub

    <Test>
    Public Sub BalanceSpinnerSetsBalance()
        ' The spinner is scaled tenfold, so -3 gives a balance of -30.
        M.balanceUpDown.Value = -3
        Assert.AreEqual(-30, P.settings.balance)
        ' Reset, because the player is shared by later tests.
        M.balanceUpDown.Value = 0
    End Sub

    ' SetBrightness has no caller (no event has its signature), so it is called directly.
    <Test>
    Public Sub SetBrightnessActsOnTypeZeroOnly()
        ' The handler is private, so reflection finds and calls it with a type and a level.
        Dim method As MethodInfo = GetType(frmgarvirio).GetMethod("SetBrightness", Hidden)
        method.Invoke(M, New Object() {0, 40})
        ' Type 1 is ignored, so the brightness stays at the 40 set for type 0.
        method.Invoke(M, New Object() {1, 70})
        Assert.AreEqual(40, P.brightness)
        ' Reset, because the player is shared by later tests.
        P.brightness = 0
    End Sub

    <Test>
    Public Sub PlaySettingsButtonOpensSettingsDialog()
        Dim shown As Form = Nothing
        dialogs = 1
        Harness.OnDialog(Sub(f)
                             shown = f
                             ' Cancel closes the settings dialog without applying it. Its showing
                             ' is the one expected dialog.
                             f.DialogResult = DialogResult.Cancel
                         End Sub)
        M.ToolStripButtonSixteen.PerformClick()
        Assert.IsInstanceOf(Of frmsettings)(shown)
    End Sub

    ' ---- job 5: full screen, player/browser switch ----

    <Test>
    Public Sub FullScreenMenuItemWorksWhilePlaying()
        OpenTwo(True)
        ' A right press opens the player menu, which sets the full-screen item's enabled state as
        ' a user would see it before clicking.
        MouseDown(2)
        M.fullScreenMenuItem.PerformClick()
        ' Full screen is on, the UI mode is the form's resource value and the player's own context
        ' menu is off.
        Assert.AreEqual({True, ResourceStrings2.Data(1477239420), False}, {P.fullScreen, P.uiMode, P.enableContextMenu})
        ' Puts the shared player back to windowed mode with its context menu on.
        P.fullScreen = False : P.enableContextMenu = True : P.uiMode = "full"
    End Sub

    ' The menu greys the item unless playing, so this branch is reached by calling the handler.
    <Test>
    Public Sub FullScreenWhenNotPlayingShowsMessage()
        OpenTwo(False)
        dialogs = 1
        ' Called with the menu item as sender, as its Click event would call it.
        GetType(frmgarvirio).GetMethod("ToggleFullScreen", Hidden).Invoke(M, New Object() {M.fullScreenMenuItem, EventArgs.Empty})
        ' The one expected dialog must be the handler's message, not a box starting with the error
        ' prefix.
        Assert.IsFalse(Harness.Shown.Last.StartsWith(ResourceStrings2.Data(1477239486)), "the message, not the error box")
        Assert.IsFalse(P.fullScreen)
    End Sub

    <Test>
    Public Sub SwitchButtonTogglesPlayerAndBrowser()
        ' Checked relative to the starting state, since the shared form may show either pane.
        Dim browser As Boolean = M.WebBrowserPane.Visible
        M.ToolStripButtonThree.PerformClick()
        ' Exactly one of the browser and the player is visible after each switch.
        Assert.AreEqual({Not browser, browser}, {M.WebBrowserPane.Visible, P.Visible})
        M.ToolStripButtonThree.PerformClick()
        Assert.AreEqual({browser, Not browser}, {M.WebBrowserPane.Visible, P.Visible})
    End Sub

    ' ---- job 6: player menu, auto-hide timer, drag-over ----

    <TestCase(PS.wmppsPlaying, True)>
    <TestCase(PS.wmppsReady, False)>
    Public Sub RightClickOpensMenuWithPlayItemOnlyWhilePlaying(state As WMPPlayState, enabled As Boolean)
        ' Playing for the True case, Ready for the False case.
        OpenTwo(state = PS.wmppsPlaying)
        ' A left press and click must not open the menu.
        MouseDown(1)
        P.RaiseOnClickEvent(P, New _WMPOCXEvents_ClickEvent(1, 0, 5, 5))
        Assert.IsFalse(M.mnumediaplayer.Visible)
        ' Only a right press opens it. The full-screen item is enabled only while playing.
        MouseDown(2)
        Assert.AreEqual({True, enabled}, {M.mnumediaplayer.Visible, M.fullScreenMenuItem.Enabled})
    End Sub

    <Test>
    Public Sub AutoHideTimerStartsOnPlayAndStopsOnPlayerMouseMove()
        Try
            ' Auto-hide is switched on for this test. `Finally` switches it off again even if an
            ' assertion fails.
            AppSettings.menuautohide = 1
            OpenTwo(True)
            Assert.IsTrue(M.timermenu.Enabled)
            ' Hidden so that the mouse move can be seen bringing the list back.
            M.SetMusicList.Hide()
            P.RaiseOnMouseMoveEvent(P, New _WMPOCXEvents_MouseMoveEvent(0, 0, 5, 5))
            Assert.AreEqual({False, True}, {M.timermenu.Enabled, M.SetMusicList.Visible})
            ' A timer tick must close an open list context menu.
            M.SetListContextMenu.Show(M, 5, 5)
            Raise(M.timermenu, "OnTick", EventArgs.Empty)
            Assert.IsFalse(M.SetListContextMenu.Visible)
        Finally
            AppSettings.menuautohide = 0
            M.SetMusicList.Show()
        End Try
    End Sub

    <TestCase(0, False)>
    <TestCase(1, True)>
    Public Sub MusicListMouseRestartsTimerOnScreenOneOnly(screen As Integer, starts As Boolean)
        Try
            ' The `Finally` block puts the screen setting back to 0.
            AppSettings.screennumber = screen
            Raise(M.SetMusicList, "OnMouseMove", Mouse(5, MouseButtons.None))
            Assert.AreEqual(starts, M.timermenu.Enabled)
            ' Stopped between the two events, so the mouse-leave is checked on its own.
            M.timermenu.Stop()
            Raise(M.SetMusicList, "OnMouseLeave", EventArgs.Empty)
            Assert.AreEqual(starts, M.timermenu.Enabled)
        Finally
            AppSettings.screennumber = 0
        End Try
    End Sub

    <Test>
    Public Sub DragOverPlayerAllowsFilesAndTreeNodesOnly()
        Dim effects As New List(Of DragDropEffects)
        ' Three payloads: a dropped file, a tree node and plain text.
        For Each d As DataObject In {New DataObject(DataFormats.FileDrop, New String() {Wav("a.wav", 30)}), New DataObject(New TreeNode("x")), New DataObject("text")}
            ' The handler decides the effect. Copy is only the starting value.
            Dim e As New DragEventArgs(d, 0, 5, 5, DragDropEffects.All, DragDropEffects.Copy)
            Raise(P, "OnDragEnter", e)
            effects.Add(e.Effect)
        Next
        ' Files and tree nodes are accepted with All. Text gets None.
        Assert.AreEqual({DragDropEffects.All, DragDropEffects.All, DragDropEffects.None}, effects)
    End Sub
End Class
