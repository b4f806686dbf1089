' Handles the form's toolbar, menu, track-bar and browser events by driving the embedded Windows
' Media Player through its IWMPControls3 and IWMPSettings interfaces and by loading CD drive
' playlists into the form's lists. Playback handlers read the player's playState to choose an
' action, then recolour ToolStripButtonSeven, Eight and Eleven to mark play, rewind or
' fast-forward. The loop, shuffle, autostart and mute toggles keep no field of their own: each
' button's BackColor or ImageIndex is the only record of whether its mode is on. CD handlers turn
' combo-box text into a drive specifier, read that drive's playlist and pass the built lists to
' AppSettings routines for display. The playback, mode and CD handlers pass any exception message
' to AppSettings.ErrMsg with a short tag.
Imports WMPLib
Imports AxWMPLib

Partial Public Class frmgarvirio
    Inherits Form

    ''' <summary>
    ''' Play/pause toggle shared by a toolbar button and two menu items. The action depends only on
    ''' the player's current playState, so a click in an unlisted state such as buffering or
    ''' transitioning does nothing.
    ''' </summary>
    Private Sub TogglePlayback(ByVal sender As System.Object, ByVal e As EventArgs) Handles ToolStripButtonSeven.Click, playPauseMenuItem.Click, PlayMediaMenuItem.Click
        Dim objwmpcotrols As IWMPControls3 = CType(Me.AxWindowsMediaPlayer1.Ctlcontrols, IWMPControls3)

        Try
            With Me.AxWindowsMediaPlayer1
                Select Case .playState
                    ' In these states an empty position string means no media is loaded, so
                    ' AppSettings.Fileplay loads AppSettings.CurrentFile instead of resuming.
                    ' Otherwise play() continues the current item.
                    Case WMPLib.WMPPlayState.wmppsUndefined, WMPLib.WMPPlayState.wmppsScanForward, WMPLib.WMPPlayState.wmppsScanReverse, WMPLib.WMPPlayState.wmppsReady
                        If objwmpcotrols.currentPositionString = String.Empty Then
                            AppSettings.Fileplay(AppSettings.CurrentFile)
                        Else
                            objwmpcotrols.play()
                        End If
                        Me.ToolStripButtonSeven.ImageIndex = 4
                        Me.ToolStripButtonSeven.BackColor = Color.LightGreen
                        Me.ToolStripButtonEight.BackColor = Color.White
                        Me.ToolStripButtonEleven.BackColor = Color.White
                    ' When stopped, an empty source URL on the current item means there is nothing
                    ' to resume, so the stored current file is loaded.
                    Case WMPLib.WMPPlayState.wmppsStopped
                        If objwmpcotrols.currentItem.sourceURL.Length = 0 Then
                            AppSettings.Fileplay(AppSettings.CurrentFile)
                        Else
                            objwmpcotrols.play()
                        End If
                        Me.ToolStripButtonSeven.ImageIndex = 4
                        Me.ToolStripButtonSeven.BackColor = Color.LightGreen
                        Me.ToolStripButtonEight.BackColor = Color.White
                        Me.ToolStripButtonEleven.BackColor = Color.White
                    ' Resuming from pause sets only the play button's look; the rewind and
                    ' fast-forward colours are left as they were.
                    Case WMPLib.WMPPlayState.wmppsPaused
                        objwmpcotrols.play()
                        Me.ToolStripButtonSeven.ImageIndex = 4
                        Me.ToolStripButtonSeven.BackColor = Color.LightGreen
                    ' Pausing swaps the play button to image 3 and sky blue, which is the look the
                    ' next click reads back through playState, not through the colour.
                    Case WMPLib.WMPPlayState.wmppsPlaying
                        objwmpcotrols.pause()
                        Me.ToolStripButtonSeven.ImageIndex = 3
                        Me.ToolStripButtonSeven.BackColor = Color.LightSkyBlue
                End Select
            End With
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "ReadWord")
        End Try
    End Sub
    ''' <summary>
    ''' Uses the player's own reverse scan when it is available and otherwise falls back to stepping
    ''' back by whole seconds.
    ''' </summary>
    Private Sub Rewind(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonEight.Click
        Dim objwmpcotrols As IWMPControls3 = CType(Me.AxWindowsMediaPlayer1.Ctlcontrols, IWMPControls3)
        Try
            With Me.AxWindowsMediaPlayer1
                If objwmpcotrols.isAvailable("FastReverse") Then
                    Select Case .playState
                        Case WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanForward
                            objwmpcotrols.fastReverse()
                            Me.ToolStripButtonEight.BackColor = Color.Aqua
                            Me.ToolStripButtonEleven.BackColor = Color.White
                            Me.ToolStripButtonSeven.BackColor = Color.White
                        ' A second press while already scanning backward ends the scan and returns
                        ' to normal play, so the button acts as a toggle.
                        Case WMPLib.WMPPlayState.wmppsScanReverse
                            Me.ToolStripButtonEight.BackColor = Color.White
                            objwmpcotrols.play()
                            Me.ToolStripButtonSeven.BackColor = Color.LightGreen
                    End Select
                Else
                    ' Fallback path: each click moves the position back 10 seconds instead of
                    ' scanning.
                    Select Case .playState
                        Case WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanForward
                            ' The jump happens only if at least 10 seconds would remain before the
                            ' new position. At 25 s, 25 - 10 = 15 >= 10, so it moves to 15 s; at
                            ' 18 s, 18 - 10 = 8 < 10, so the click does nothing and the colours
                            ' stay as they were.
                            If objwmpcotrols.currentPosition - 10 >= 10 Then
                                objwmpcotrols.currentPosition = objwmpcotrols.currentPosition - 10
                                Me.ToolStripButtonEight.BackColor = Color.Aqua
                                Me.ToolStripButtonEleven.BackColor = Color.White
                                Me.ToolStripButtonSeven.BackColor = Color.White
                            End If
                        Case WMPLib.WMPPlayState.wmppsScanReverse
                            Me.ToolStripButtonEight.BackColor = Color.White
                            objwmpcotrols.play()
                            Me.ToolStripButtonSeven.BackColor = Color.LightGreen
                    End Select
                End If
            End With
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "showform")
        End Try
    End Sub
    Private Sub PlayPrevious(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonNine.Click, MenuItemL.Click
        Dim objwmpcotrols As IWMPControls3 = CType(Me.AxWindowsMediaPlayer1.Ctlcontrols, IWMPControls3)
        Try
            With Me.AxWindowsMediaPlayer1
                ' Skips to the previous playlist item only when the player reports the action is
                ' available and media is active; stopped or ready players ignore the click.
                If objwmpcotrols.isAvailable("Previous") Then
                    Select Case .playState
                        Case WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanForward, WMPLib.WMPPlayState.wmppsScanReverse
                            objwmpcotrols.previous()
                    End Select
                End If
            End With
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "ReadWord")
        End Try
    End Sub
    Private Sub PlayNext(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonTen.Click, MenuItemN.Click
        Dim objwmpcotrols As IWMPControls3 = CType(Me.AxWindowsMediaPlayer1.Ctlcontrols, IWMPControls3)
        Try
            With Me.AxWindowsMediaPlayer1
                ' Same guard as PlayPrevious, using the player's "next" availability check.
                If objwmpcotrols.isAvailable("next") Then
                    Select Case .playState
                        Case WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanForward, WMPLib.WMPPlayState.wmppsScanReverse
                            objwmpcotrols.next()
                    End Select
                End If
            End With
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "ReadWord")
        End Try
    End Sub
    ''' <summary>
    ''' Mirror of Rewind: scans forward when the player supports it, and otherwise steps forward 10
    ''' seconds.
    ''' </summary>
    Private Sub FastForward(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonEleven.Click
        Dim objwmpcotrols As IWMPControls3 = CType(Me.AxWindowsMediaPlayer1.Ctlcontrols, IWMPControls3)
        Try
            With Me.AxWindowsMediaPlayer1
                If objwmpcotrols.isAvailable("fastForward") Then
                    Select Case .playState
                        Case WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanReverse
                            objwmpcotrols.fastForward()
                            Me.ToolStripButtonEleven.BackColor = Color.Aqua
                            Me.ToolStripButtonEight.BackColor = Color.White
                            Me.ToolStripButtonSeven.BackColor = Color.White
                        ' Pressing again while scanning forward returns to normal play.
                        Case WMPLib.WMPPlayState.wmppsScanForward
                            Me.ToolStripButtonEleven.BackColor = Color.White
                            objwmpcotrols.play()
                            Me.ToolStripButtonSeven.BackColor = Color.LightGreen
                    End Select
                Else
                    Select Case .playState
                        Case WMPLib.WMPPlayState.wmppsPaused, WMPLib.WMPPlayState.wmppsPlaying, WMPLib.WMPPlayState.wmppsScanForward
                            ' Steps forward only when more than 10 seconds remain in the current
                            ' item. With a 200 s item at 185 s, 200 - 185 = 15 > 10, so it moves
                            ' to 195 s; at 195 s only 5 remain and nothing happens.
                            If objwmpcotrols.currentItem.duration - objwmpcotrols.currentPosition > 10 Then
                                objwmpcotrols.currentPosition = objwmpcotrols.currentPosition + 10
                                Me.ToolStripButtonEleven.BackColor = Color.Aqua
                                Me.ToolStripButtonEight.BackColor = Color.White
                                Me.ToolStripButtonSeven.BackColor = Color.White
                            End If
                    End Select
                End If
            End With
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "ReadWord")
        End Try
    End Sub
    Private Sub ToggleLoopMode(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonTwelve.Click
        Dim objwmpsettings As IWMPSettings = Me.AxWindowsMediaPlayer1.settings
        Try
            ' Green is the marker for loop being on; any other colour is read as off, so setting
            ' this button's colour elsewhere changes what the next click does.
            If Me.ToolStripButtonTwelve.BackColor = Drawing.Color.Green Then
                objwmpsettings.setMode("loop", False)
                Me.ToolStripButtonTwelve.BackColor = Drawing.Color.White
            Else
                objwmpsettings.setMode("loop", True)
                Me.ToolStripButtonTwelve.BackColor = Drawing.Color.Green
            End If
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "setloop")
        End Try
    End Sub
    Private Sub ToggleShuffleMode(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonThirteen.Click
        Dim objwmpsettings As IWMPSettings = Me.AxWindowsMediaPlayer1.settings
        Try
            ' Cyan marks shuffle as on; the same colour-as-state rule as the loop button applies.
            If Me.ToolStripButtonThirteen.BackColor = Drawing.Color.Cyan Then
                objwmpsettings.setMode("shuffle", False)
                Me.ToolStripButtonThirteen.BackColor = Drawing.Color.White
            Else
                objwmpsettings.setMode("shuffle", True)
                Me.ToolStripButtonThirteen.BackColor = Drawing.Color.Cyan
            End If
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "setShuffle")
        End Try
    End Sub
    Private Sub ToggleAutoStartMode(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFourteen.Click
        Dim objwmpsettings As IWMPSettings = Me.AxWindowsMediaPlayer1.settings
        Try
            ' DarkSalmon marks autostart as on; any other colour is read as off.
            If Me.ToolStripButtonFourteen.BackColor = Drawing.Color.DarkSalmon Then
                objwmpsettings.setMode("autoStart", False)
                Me.ToolStripButtonFourteen.BackColor = Drawing.Color.White
            Else
                objwmpsettings.setMode("autoStart", True)
                Me.ToolStripButtonFourteen.BackColor = Drawing.Color.DarkSalmon
            End If
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "setShuffle")
        End Try
    End Sub
    Private Sub ToggleMute(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonFifteen.Click, MenuItemT.Click
        Dim objwmpsettings As IWMPSettings = Me.AxWindowsMediaPlayer1.settings
        Try
            ' Image index 11 marks the muted state, so the icon, not the player's mute property,
            ' decides which way the next click goes.
            If Me.ToolStripButtonFifteen.ImageIndex = 11 Then
                objwmpsettings.mute = False
                Me.ToolStripButtonFifteen.ImageIndex = 12
            Else
                objwmpsettings.mute = True
                Me.ToolStripButtonFifteen.ImageIndex = 11
            End If
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "setloop")
        End Try
    End Sub
    Private Sub ShowOptionsFromToolbar(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonSixteen.Click
        ' ShowDialog is modal, so this handler does not return until the settings form is closed.
        My.Forms.frmsettings.ShowDialog()
    End Sub
    Private Sub ReadTrackValue(ByVal sender As Object, ByVal e As EventArgs) Handles SeekBar.Click
        Dim barValue As Double = CDbl(sender.Value)
    End Sub
    Private Sub SeekOnTrackClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SeekBar.MouseClick
        ' Maps the click's X pixel to a bar value proportionally. With Maximum 100, Width 200 and
        ' X 50: 100 / 200 * 50 = 25, which CInt leaves at 25.
        Me.SeekBar.Value = CInt((Me.SeekBar.Maximum / Me.SeekBar.Width) * e.X)
        ' The seek is applied only here, on a completed click; dragging just moves the bar.
        AppSettings.movemusicto(Me.SeekBar.Value)
    End Sub
    ''' <summary>
    ''' On release inside the bar's range, the bar value is reset from _flags instead of from the
    ''' pointer position.
    ''' </summary>
    Private Sub RestoreTrackValue(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles SeekBar.MouseUp
        Dim a As Integer
        a = CInt((Me.SeekBar.Maximum / Me.SeekBar.Width) * e.X)
        If a <= Me.SeekBar.Maximum AndAlso a >= Me.SeekBar.Minimum Then
            Me.SeekBar.Value = CInt(_flags)
        End If
    End Sub
    Private Sub SeekOnLeftButton(ByVal sender As Object, ByVal e As MouseEventArgs) Handles SeekBar.MouseMove
        ' Dragging with the left button moves the thumb to follow the pointer without seeking the
        ' media.
        If e.Button = Windows.Forms.MouseButtons.Left Then
            Dim a As Integer
            a = CInt((Me.SeekBar.Maximum / Me.SeekBar.Width) * e.X)
            ' X can go past either edge while dragging, giving a value outside Minimum..Maximum;
            ' TrackBar.Value throws ArgumentOutOfRangeException for such values, so they are
            ' skipped.
            If a <= Me.SeekBar.Maximum AndAlso a >= Me.SeekBar.Minimum Then
                Me.SeekBar.Value = a
            End If
        End If
    End Sub
    Private Sub SetVolumeOnClick(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VolumeBar.MouseClick
        ' Same pixel-to-value mapping as the seek bar, then AppSettings.setvolume applies the new
        ' value.
        Me.VolumeBar.Value = CInt((Me.VolumeBar.Maximum / Me.VolumeBar.Width) * e.X)
        AppSettings.setvolume(Me.VolumeBar.Value)
    End Sub
    ''' <summary>
    ''' Runs on every mouse move, with or without a button held, and only moves the thumb; volume
    ''' changes only when SetVolumeOnClick runs.
    ''' </summary>
    Private Sub PreviewVolume(ByVal sender As System.Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles VolumeBar.MouseMove
        Dim a As Integer
        a = CInt((Me.VolumeBar.Maximum / Me.VolumeBar.Width) * e.X)
        If a <= Me.VolumeBar.Maximum AndAlso a >= Me.VolumeBar.Minimum Then
            Me.VolumeBar.Value = a
        End If
    End Sub
    Private Sub UpdateStatusFromBrowser(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetWebBrowser.StatusTextChanged
        ' Each browser's status text is mirrored into MenuItemOne, so whichever browser raised the
        ' last event sets the shown text.
        Me.MenuItemOne.Text = Me.SetWebBrowser.StatusText()
    End Sub
    Private Sub ShowPaneEncryptionLevel(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowserPane.EncryptionLevelChanged
        DisplayEncryptionLevel(Me.WebBrowserPane.EncryptionLevel, Me.WebBrowserPane.EncryptionLevel.ToString)
    End Sub
    Private Sub OnWebProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowserPane.ProgressChanged
        Me.MenuItemOne.Text = Me.WebBrowserPane.StatusText()
    End Sub
    Private Sub UpdateStatusText(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles WebBrowserPane.StatusTextChanged
        Me.MenuItemOne.Text = Me.WebBrowserPane.StatusText()
    End Sub
    ''' <summary>
    ''' These three public handlers have no Handles clause; they run only when attached with
    ''' AddHandler or called directly, and take the raising WebBrowser as sender.
    ''' </summary>
    Public Sub TabBrowserProgressChanged(ByVal sender As System.Windows.Forms.WebBrowser, ByVal e As EventArgs)
        Me.MenuItemOne.Text = sender.StatusText()
    End Sub
    Public Sub TabBrowserStatusTextChanged(ByVal sender As System.Windows.Forms.WebBrowser, ByVal e As EventArgs)
        Me.MenuItemOne.Text = sender.StatusText()
    End Sub
    Public Sub TabBrowserEncryptionLevelChanged(ByVal sender As System.Windows.Forms.WebBrowser, ByVal e As EventArgs)
        DisplayEncryptionLevel(sender.EncryptionLevel, sender.EncryptionLevel.ToString)
    End Sub
    ''' <summary>
    ''' Picks the security icon from a WebBrowserEncryptionLevel value and shows the level's name as
    ''' the item text.
    ''' </summary>
    Public Sub DisplayEncryptionLevel(ByVal level As Integer, ByVal levelName As String)
        Try
            Select Case level
                ' Levels 3 to 6 (Bit40, Bit56, Fortezza, Bit128) get image 48. Insecure, Mixed,
                ' Unknown and any other value get image 30, so the Case Else branch gives the same
                ' result as the 0-2 branch.
                Case 3, 4, 5, 6
                    Me.MenuItemTwentyOne.ImageIndex = 48
                Case 0, 1, 2
                    Me.MenuItemTwentyOne.ImageIndex = 30
                Case Else
                    Me.MenuItemTwentyOne.ImageIndex = 30
            End Select
            Me.MenuItemTwentyOne.Text = levelName
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Encyptbrowser")
        End Try
    End Sub
    ''' <summary>
    ''' Collects each CD drive's playlist source URLs and hands them to AppSettings.filldrivetree.
    ''' </summary>
    Public Sub Get_CDRomFiles()
        Dim CDromCount As Integer
        Dim index As Integer
        Dim objCDromObject As IWMPCdrom
        Dim objwmpplaylist As IWMPPlaylist = Nothing
        Dim strtackfile As String = String.Empty
        Dim toatolfiles As New ArrayList
        Try
            ' The drive count comes from AppSettings.CdRomTotal; a total of 0 makes the loop run
            ' zero times and nothing is filled.
            For CDromCount = 0 To CInt(AppSettings.CdRomTotal - 1)
                objCDromObject = AxWindowsMediaPlayer1.cdromCollection.Item(CDromCount)
                objwmpplaylist = objCDromObject.Playlist
                With objwmpplaylist
                    ' toatolfiles is created once, before the drive loop, so URLs build up across
                    ' drives. If drive 0 has 3 tracks and drive 1 has 2, filldrivetree gets 3
                    ' entries, then 5.
                    For index = 0 To (.count - 1)
                        toatolfiles.Add(.Item(index).sourceURL.ToString)
                    Next
                End With
                ' Drives with no tracks so far add nothing, and filldrivetree is not called until
                ' at least one URL has been collected.
                If toatolfiles.Count > 0 Then
                    AppSettings.filldrivetree(toatolfiles)
                End If
            Next
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Movefiles")
        End Try
    End Sub
    Private Sub RefreshCdRomFiles(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemC.Click
        Get_CDRomFiles()
    End Sub
    Private Sub OpenHelpLink(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemEighteen.Click
        ' Opens the help web page through Process.Start, which hands the URL to the system's
        ' default handler.
        Process.Start("https://www.studio.example/")
    End Sub
    Private Sub CheckAllItems(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selectAllBurnFilesButton.Click
        Try
            For i As Integer = 0 To FileList.Items.Count - 1
                FileList.Items(i).Checked = True
            Next
            ' Recounts the burn amount after checking, so the display matches the new check
            ' states.
            burnfilesamountdisplay()
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Deselect")
        End Try
    End Sub
    Private Sub RemoveSelectedFileListItems(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTwentyFour.Click
        Dim litems As ListViewItem
        Try
            ' Removes every selected row from the burn list, then redraws the list and recounts
            ' the burn amount.
            For Each litems In FileList.SelectedItems
                litems.Remove()
            Next
            FileList.Refresh()
            burnfilesamountdisplay()
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Remove")
        End Try
    End Sub
    Private Sub ClearItems(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearFileListButton.Click
        Try
            FileList.Items.Clear()
            FileList.Refresh()
            ' After the list is emptied, False is stored under AppSettings.burnfileskey, so the
            ' stored burn-file state matches the empty list.
            AppSettings.storebrowsedata(AppSettings.burnfileskey, False)
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Clear")
        End Try
    End Sub
    Private Sub UpdateBurnAmount(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles FileList.SelectedIndexChanged
        ' Any change of selection in the burn list refreshes the amount display.
        burnfilesamountdisplay()
    End Sub
    Private Sub ReadDriveAuthors(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles burnCdComboBox.TextChanged
        Dim ayplaylistitem As New ArrayList
        Dim cdromdrivename As String = String.Empty
        Dim toatolfiles As New ArrayList
        Try
            If Not CType(burnCdComboBox, ToolStripControlHost).Text.Contains("base") Then
                ' Box text containing "base" is skipped. Otherwise a trailing backslash is dropped
                ' before lookup, so "E:\" becomes "E:".
                toatolfiles = AppSettings.GetPlaylistItems(3, CType(burnCdComboBox, ToolStripControlHost).Text.TrimEnd("\"c))
            End If
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Additem")
        End Try
    End Sub
    Private Sub LoadPlaylistToList(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemTen.Click, SetHelpMenuItem.Click
        ' The trailing backslash is dropped to form the drive specifier. An empty box text finds
        ' no drive, which the Try below reports.
        Dim objCDromObject As IWMPCdrom = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(CType(cdRomComboBox, ToolStripControlHost).Text.TrimEnd("\"c))
        Dim objwmpplaylist As IWMPPlaylist = Nothing
        Dim strtackfile As String = String.Empty
        Dim toatolfiles As New ArrayList
        Try
            ' The drive's playlist supplies one entry per track, built in the loop below.
            objwmpplaylist = objCDromObject.Playlist
            With objwmpplaylist
                For index As Integer = 0 To (.count - 1)
                    ' Each entry joins six fields with Chr(224) as separator, in this order: name,
                    ' duration string, Genre, Author, "Albumn" and Year. Any code that splits
                    ' these entries must use the same separator and order.
                    toatolfiles.Add(.Item(index).name.ToString & Chr(224) & .Item(index).durationString.ToString & Chr(224) & _
                    .Item(index).getItemInfo("Genre").ToString & Chr(224) & .Item(index).getItemInfo("Author").ToString & Chr(224) & _
                    .Item(index).getItemInfo("Albumn").ToString & Chr(224) & .Item(index).getItemInfo("Year").ToString)
                Next
            End With
            ' An empty playlist never reaches filltracklist. This handler also never clears
            ' TrackList itself.
            If toatolfiles.Count > 0 Then
                AppSettings.filltracklist(toatolfiles)
            End If
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Getfile")
        End Try
    End Sub
    ''' <summary>
    ''' Same playlist reading as LoadPlaylistToList, but the existing track list is cleared first.
    ''' </summary>
    Private Sub LoadPlaylistToView(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles getFilesButton.Click
        Dim objCDromObject As IWMPCdrom = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(CType(cdRomComboBox, ToolStripControlHost).Text.TrimEnd("\"c))
        Dim objwmpplaylist As IWMPPlaylist = Nothing
        Dim strtackfile As String = String.Empty
        Dim toatolfiles As New ArrayList
        Try
            objwmpplaylist = objCDromObject.Playlist
            With objwmpplaylist
                ' Clearing happens only when the disc has tracks, so reading an empty drive leaves
                ' the current list in place.
                If .count > 0 Then
                    Me.TrackList.Items.Clear()
                End If
                For index As Integer = 0 To (.count - 1)
                    toatolfiles.Add(.Item(index).name.ToString & Chr(224) & .Item(index).durationString.ToString & Chr(224) & _
                    .Item(index).getItemInfo("Genre").ToString & Chr(224) & .Item(index).getItemInfo("Author").ToString & Chr(224) & _
                    .Item(index).getItemInfo("Albumn").ToString & Chr(224) & .Item(index).getItemInfo("Year").ToString)
                Next
            End With
            If toatolfiles.Count > 0 Then
                AppSettings.filltracklist(toatolfiles)
            End If
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Gettiems")
        End Try
    End Sub
    Private Sub CheckAllEntries(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles selectAllFilesButton.Click
        Dim litems As New ListViewItem
        ' Checks every row in the track list; the selection itself is not changed.
        For Each litems In Me.TrackList.Items
            litems.Checked = True
        Next
    End Sub
    Private Sub UncheckAllEntries(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearAllSelectedButton.Click
        Dim litems As New ListViewItem
        For Each litems In Me.TrackList.Items
            ' Clears the check mark on every checked row, leaving unchecked rows untouched.
            If litems.Checked Then
                litems.Checked = False
            End If
        Next
    End Sub
    Private Sub ClearTrackList(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles clearListFilesButton.Click
        Me.TrackList.Items.Clear()
    End Sub
    Private Sub StartRipClick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonFour.Click
        ' Starts ripping with the string "0" as its argument.
        Me.StartCdRip(CStr(0))
    End Sub
    ''' <summary>
    ''' Asks for confirmation before stopping a rip on the drive named in cdRomComboBox.
    ''' </summary>
    Private Sub ConfirmStopRip(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles stopRippingButton.Click, StopCommandButton.Click
        Dim controls As IWMPControls = Me.AxWindowsMediaPlayer1.Ctlcontrols
        Dim objwampcontrols As IWMPControls3 = CType(controls, IWMPControls3)
        ' Looks up the drive outside the Try, using the same backslash trim as the playlist
        ' loaders.
        Dim objCDromObject As IWMPCdrom = AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(CType(cdRomComboBox, ToolStripControlHost).Text.TrimEnd("\"c))
        Dim answer As Integer
        ' The drive object is used through its IWMPCdromRip interface to read and control rip
        ' state.
        Dim objWMPRip As IWMPCdromRip = CType(objCDromObject, WMPLib.IWMPCdromRip)
        Try
            ' The prompt appears only while a rip is actually running; in any other rip state the
            ' click does nothing.
            If objWMPRip.ripState = WMPLib.WMPRipState.wmprsRipping Then
                answer = MsgBox("Do you want stop to burn file", MsgBoxStyle.YesNo, "Confrim stop burn file")
                ' Only a Yes answer stops the rip and then calls resetripvalues, so the rip state
                ' is reset only after stopRip has been called.
                If answer = MsgBoxResult.Yes Then
                    objWMPRip.stopRip()
                    resetripvalues()
                End If
            End If
        Catch ex As Exception
            AppSettings.ErrMsg(ex.Message.ToString, "Stopburn")
        End Try
    End Sub
    Private Sub OnEmptyClick(ByVal sender As System.Object, ByVal e As System.EventArgs)

    End Sub
    Private Sub ShowContextMenu(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTwentyTwo.Click
        ' The three other menus are hidden first, so only the list context menu is shown.
        MediaContextMenu.Visible = False
        mnumediaplayer.Visible = False
        ContextMenuB.Visible = False
        ' The menu is shown relative to itself at its current Location, so it opens where it was
        ' last placed.
        Me.SetListContextMenu.Show(Me.SetListContextMenu, Me.SetListContextMenu.Location.X, Me.SetListContextMenu.Location.Y)
        Me.SetListContextMenu.BringToFront()
    End Sub
    Private Sub ReadDriveAlbums(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles burnCdComboBox.DropDown
        Dim ayplaylistitem As New ArrayList
        If Not CType(burnCdComboBox, ToolStripControlHost).Text.Contains("base") Then
            ' Uses selector 4 with the same "base" check and backslash trim as the TextChanged
            ' handler, which uses selector 3.
            ayplaylistitem = AppSettings.GetPlaylistItems(4, CType(burnCdComboBox, ToolStripControlHost).Text.TrimEnd("\"c))
        End If
    End Sub
End Class
