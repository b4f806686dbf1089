' Handles events for the form's media player control: toolbar and menu clicks, CD burn state
' changes, mouse input on the player, and file selection from an open-file dialog. Burn progress
' is shown on a progress bar and a status label, and that text is copied to a second label. The
' refreshcontrols(False) and refreshcontrols(True) calls bracket a running burn or erase. An
' AppSettings flag carries the erase state from the Erasing notification to the Stopped one, so
' Stopped is handled differently depending on what came before it. Adding files takes two steps:
' AddFilesClick opens the dialog, and its FileOk event passes the chosen paths to opensubfolders.
Partial Class frmgarvirio
    Inherits System.Windows.Forms.Form
    Implements WMPLib.IWMPCdrom

    Private Sub AddFilesClick(ByVal sender As Object, ByVal e As EventArgs) Handles ToolStripButtonTwo.Click
        ' Multiselect is set before each ShowDialog so several files can be picked at once. The
        ' chosen names are read in the FileOk handler, not here, so the dialog result is not
        ' checked.
        SetOpenFileDialog.Multiselect = True
        SetOpenFileDialog.ShowDialog()
    End Sub

    Private Sub ShowAboutDialogClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemNineteen.Click
        My.Forms.AboutForm.ShowDialog()
    End Sub

    Private Sub BurnErrorHandler(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_CdromBurnErrorEvent) Handles AxWindowsMediaPlayer1.CdromBurnError
    End Sub

    Private Sub BurnStateChangedHandler(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_CdromBurnStateChangeEvent) Handles AxWindowsMediaPlayer1.CdromBurnStateChange
        Try
            Dim burn As WMPLib.IWMPCdromBurn = e.pCdromBurn
            Select Case e.wmpbs
                Case WMPLib.WMPBurnState.wmpbsBurning
                    ' If burnProgress falls outside the bar's Minimum to Maximum range, the Value
                    ' setter throws, and the Catch below reports the error.
                    ProgressBarB.Value = burn.burnProgress
                    refreshcontrols(False)
                    ' Only an exact 100 counts as finished here: the timer stops, controls are
                    ' re-enabled and the button colour is reset. At 99 the controls stay disabled.
                    If ProgressBarB.Value = 100 Then
                        RefreshTimer.Stop()
                        refreshcontrols(True)
                        burnSelectedButton.BackColor = Control.DefaultBackColor
                    End If
                    StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241004) & burn.burnProgress.ToString() & ResourceStrings2.GetString(1477241014)
                Case WMPLib.WMPBurnState.wmpbsBusy
                    StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241039)
                Case WMPLib.WMPBurnState.wmpbsDownloading
                    StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241041)
                Case WMPLib.WMPBurnState.wmpbsErasing
                    StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241074)
                    ' The Stopped case reads this flag. Without it, a stop after an erase would
                    ' take the burn-completion branch instead.
                    AppSettings.IsErasing = True
                    refreshcontrols(False)
                    ' Erasing reports no progress value, so the bar is fixed at 45. The Stopped
                    ' case sets it to 100 when it clears the flag.
                    ProgressBarB.Value = 45
                Case WMPLib.WMPBurnState.wmpbsPreparingToBurn
                    StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241111)
                Case WMPLib.WMPBurnState.wmpbsReady
                    StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241166)
                Case WMPLib.WMPBurnState.wmpbsRefreshStatusPending
                    StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241169)
                Case WMPLib.WMPBurnState.wmpbsStopped
                    If AppSettings.IsErasing Then
                        AppSettings.IsErasing = False
                        StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241206)
                        refreshcontrols(True)
                        ProgressBarB.Value = 100
                    Else
                        RefreshTimer.Stop()
                        ' Here a stop counts as a completed burn only if the bar was above 97. For
                        ' example, 98 shows the completion text and re-enables controls, while 50
                        ' only resets the button colour.
                        If ProgressBarB.Value > 97 Then
                            RefreshTimer.Stop()
                            refreshcontrols(True)
                            StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241258)
                            burnSelectedButton.BackColor = Control.DefaultBackColor
                        End If
                        burnSelectedButton.BackColor = Control.DefaultBackColor
                    End If
                Case WMPLib.WMPBurnState.wmpbsWaitingForDisc
                    StatusToolStripLabel.Text = ResourceStrings2.GetString(1477241315)
            End Select
            ' Runs after every state, including states not listed, so LabelC always shows the last
            ' text set on StatusToolStripLabel.
            LabelC.Text = StatusToolStripLabel.Text
            burn = Nothing
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString(), ResourceStrings2.GetString(1477241345))
        End Try
    End Sub

    Private Sub PlayerClickHandler(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_ClickEvent) Handles AxWindowsMediaPlayer1.ClickEvent
        Cursor.Show()
    End Sub

    Private Sub PlayerMouseDownHandler(ByVal sender As Object, ByVal e As AxWMPLib._WMPOCXEvents_MouseDownEvent) Handles AxWindowsMediaPlayer1.MouseDownEvent
        Try
            Cursor.Show()
            ' In the player's mouse events, nButton 2 is the right button. The context menu opens
            ' at the click coordinates relative to the player control.
            If e.nButton = 2 Then
                mnumediaplayer.Show(CType(sender, Control), e.fX, e.fY)
                mnumediaplayer.BringToFront()
            End If
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString(), ResourceStrings2.GetString(1477241394))
        End Try
    End Sub

    Private Sub RewindClick(ByVal sender As Object, ByVal e As EventArgs) Handles MenuItemV.Click
        Try
            ' Both the property name and the queried name come from resource strings, so they are
            ' resolved at run time. fastReverse runs only when the lookup returns True, and a
            ' missing member throws into the Catch.
            Dim controls As Object = CallByName(AxWindowsMediaPlayer1.Ctlcontrols, ResourceStrings2.GetString(1477237098), CallType.Get)
            If CBool(CallByName(controls, ResourceStrings2.GetString(1477241445), CallType.Get, ResourceStrings2.GetString(1477241463))) Then
                AxWindowsMediaPlayer1.Ctlcontrols.fastReverse()
            End If
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString(), ResourceStrings2.GetString(1477241473))
        End Try
    End Sub

    Public ReadOnly Property driveSpecifier As String Implements WMPLib.IWMPCdrom.driveSpecifier
        Get
        End Get
    End Property

    Public Sub eject() Implements WMPLib.IWMPCdrom.eject
    End Sub

    Public ReadOnly Property Playlist As WMPLib.IWMPPlaylist Implements WMPLib.IWMPCdrom.Playlist
        Get
        End Get
    End Property

    ''' <summary>
    ''' FileOk is raised only when the user confirms the dialog, so cancelling never reaches
    ''' opensubfolders.
    ''' </summary>
    Private Sub AddChosenFilesHandler(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles SetOpenFileDialog.FileOk
        Try
            ' If no file was chosen, FileNames is empty and nothing is added. Each media file gets a
            ' row with no duplicate check, so opening the same file twice lists it twice.
            opensubfolders(New ArrayList(SetOpenFileDialog.FileNames))
        Catch ex As Exception
            AppSettings.ShowError(ex.Message.ToString(), ResourceStrings2.GetString(1477241510))
        End Try
    End Sub

End Class
