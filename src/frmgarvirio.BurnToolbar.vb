' Handles the burn and rip toolbar, the drive list, the player's media events and the tree menus
' of the main form. Drive selection, the refresh button and matching media changes all call
' refreshscreen, which asks getriparrayforcurrentcd for four values about the chosen drive and
' writes them into labels, or writes dashes when the drive text contains "Empty". refreshcontrols
' and refreshripcontrols switch whole groups of controls on or off together. The file-collecting
' and size handlers walk the selected FolderTree node through getfileslist, which fills the shared
' list g_Strtreeviewstartstruct and adds file lengths into g_Longstreeviewtottl. Callers clear
' both before a walk and clear them again after printing or showing the result.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Text

Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form
    Implements WMPLib.IWMPCdrom



    ''' <summary>
    ''' TrimEnd strips every trailing backslash, so "D:\" becomes "D:" before it is passed with 8 as
    ''' the first argument.
    ''' </summary>
    Private Sub OnReadDiscInfoClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles burnDriveLabel.Click
        Dim arrlistnames As New ArrayList
        ' Entries whose text contains "Empty" are skipped, so no read is attempted for a drive
        ' without a disc.
        If burnCdComboBox.Text.Contains("Empty") <> True Then
            arrlistnames = getriparrayforcurrentcd(8, burnCdComboBox.Text.TrimEnd("\"c))
        End If
    End Sub

    ''' <summary>
    ''' Does the same read as the label click, with 0 as the first argument, when the drive
    ''' drop-down closes.
    ''' </summary>
    Private Sub OnDriveListClosed(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles burnCdComboBox.DropDownClosed
        Dim arrlistnames As New ArrayList
        If burnCdComboBox.Text.Contains("Empty") <> True Then
            arrlistnames = getriparrayforcurrentcd(0, burnCdComboBox.Text.TrimEnd("\"c))
        End If
    End Sub

    Private Sub OnNoOpClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
    End Sub

    ''' <summary>
    ''' Both the toolbar button and a change of the selected drive redraw the drive labels through
    ''' refreshscreen.
    ''' </summary>
    Private Sub OnRefreshRequested(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTwentyFive.Click, burnCdComboBox.SelectedIndexChanged
        refreshscreen()
    End Sub

    ''' <summary>
    ''' Switches the burn-side controls on or off as one group.
    ''' </summary>
    Sub refreshcontrols(ByVal bvalue As Boolean)
        Me.ToolStripButtonTwentyFive.Enabled = bvalue
        Me.EjectButton.Enabled = bvalue
        Me.SeekForwardButton.Enabled = bvalue
        Me.DeviceComboBox.Enabled = bvalue
        Me.burnCdComboBox.Enabled = bvalue
        Me.ToolStripButtonTwentyThree.Enabled = bvalue
        Me.clearFileListButton.Enabled = bvalue
        Me.checkFileSizeButton.Enabled = bvalue
        Me.selectAllBurnFilesButton.Enabled = bvalue
        ' The burn button stays disabled for the whole burn, whatever bvalue is.
        If g_Boolburning Then
            Me.burnSelectedButton.Enabled = False
        Else
            Me.burnSelectedButton.Enabled = True
        End If
    End Sub

    ''' <summary>
    ''' Fills the four drive labels from the list returned for the chosen drive and resets both
    ''' progress bars; any failure is logged rather than raised.
    ''' </summary>
    Sub refreshscreen()
        Dim arrlistnames As New ArrayList
        Try
            If burnCdComboBox.Text.Contains("Empty") <> True Then
                ' Remove drops exactly one final character, so "E:\" becomes "E:"; an empty combo
                ' text gives Remove(-1, 1), which throws and is logged by the Catch below.
                arrlistnames = getriparrayforcurrentcd(1, burnCdComboBox.Text.Remove(burnCdComboBox.Text.Length - 1, 1))
                ' The returned list is read by position: 0 is the folder name, 1 the total, 2 the
                ' listened time, 3 the burned time; a shorter list throws and is logged.
                Me.LabelE.Text = "Folder name: " & arrlistnames(0).ToString
                Me.LabelD.Text = "Total: " & arrlistnames(1).ToString
                Me.LabelH.Text = "(Listened to: " & arrlistnames(2).ToString
                Me.LabelG.Text = "Burned: " & arrlistnames(3).ToString
                ' When item 2 is empty, g_Longhourlisteneddif keeps its previous value; a
                ' non-numeric item makes CLng throw, and that is logged.
                If arrlistnames(2) <> String.Empty Then
                    g_Longhourlisteneddif = CLng(arrlistnames(2))
                End If
                burnfilesamountdisplay()

            Else
                Me.LabelE.Text = "Folder name: -- -- --"
                Me.LabelD.Text = "Total: -- -- --"
                Me.LabelH.Text = "(Listened to: --:--:--"
                Me.LabelG.Text = "Burned: --:--:--)"
                ' With no disc the listened difference is reset, so a stale value from the last
                ' disc is not kept.
                g_Longhourlisteneddif = 0
            End If
            ' Both bars are reset on either path, after the labels are written.
            Me.ProgressBarB.Value = 0
            Me.ProgressBarC.Value = 0
        Catch ex As Exception
            logerror(ex.Message.ToString, "Refresh Screen")
        End Try
    End Sub

    ''' <summary>
    ''' Setting index 0 and then restoring the old index raises SelectedIndexChanged twice, so
    ''' DeviceComboBox's handlers run again; when the index is already 0, neither assignment changes
    ''' anything.
    ''' </summary>
    Private Sub OnComboSelectionReapplied(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles driveLabel.Click
        Dim intcount As Integer = 0
        intcount = Me.DeviceComboBox.SelectedIndex
        Me.DeviceComboBox.SelectedIndex = 0
        Me.DeviceComboBox.SelectedIndex = intcount

    End Sub

    Private Sub OnCdromMediaChanged(ByVal sender As System.Object, ByVal e As AxWMPLib._WMPOCXEvents_CdromMediaChangeEvent) Handles AxWindowsMediaPlayer1.CdromMediaChange
        Try
            ' The drive text minus its last character is compared with the specifier of the drive
            ' that raised the event, so only the drive shown in the combo refreshes the screen.
            If burnCdComboBox.Text.Remove(burnCdComboBox.Text.Length - 1, 1) = AxWindowsMediaPlayer1.cdromCollection.Item(e.cdromNum).driveSpecifier Then
                refreshscreen()
            End If
        Catch ex As Exception
            logerror(ex.Message.ToString(), "Cd Rom Media Change")
        End Try

    End Sub

    Private Sub OnMediaChanged(ByVal sender As System.Object, ByVal e As AxWMPLib._WMPOCXEvents_MediaChangeEvent) Handles AxWindowsMediaPlayer1.MediaChange

    End Sub

    ''' <summary>
    ''' Switches the rip-side controls on or off as one group.
    ''' </summary>
    Sub refreshripcontrols(ByVal bvalue As Boolean)
        Me.SearchTextBox.Enabled = bvalue
        Me.getFilesButton.Enabled = bvalue
        Me.MenuItemX.Enabled = bvalue
        Me.clearAllSelectedButton.Enabled = bvalue
        Me.clearListFilesButton.Enabled = bvalue
        Me.ripFilesButton.Enabled = bvalue
    End Sub


    ''' <summary>
    ''' ShowDialog blocks this handler until frmplaylistname is closed.
    ''' </summary>
    Private Sub OnCreatePlaylistClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetUpdateMenuItem.Click, OptionsMenuItem.Click
        My.Forms.frmplaylistname.ShowDialog()
    End Sub


    Private Sub OnOpenSaveTabClicked(ByVal sender As System.Object, ByVal e As System.EventArgs)
        OpenUrlInNewTab("Save")
    End Sub

    Private Sub OnClosingRequested(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs)

    End Sub


    ''' <summary>
    ''' Collects the paths under the selected FolderTree node into g_Strtreeviewstartstruct, prints
    ''' them and updates the burn file count.
    ''' </summary>
    Private Sub OnCollectSelectedFilesClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripButtonTwentyThree.Click, FileMenuItem.Click
        Dim nametoaddtoarray As New TreeNode
        Dim tstring As String = String.Empty
        Dim arrlistnames As New ArrayList
        Dim selectedPath As String
        Dim folderenu, tempnodelvl3 As TreeNode
        Try
            ' The shared list is cleared first, so it holds only this selection.
            g_Strtreeviewstartstruct.Clear()
            Cursor.Current = Cursors.WaitCursor
            If IsNothing(Me.FolderTree.SelectedNode) = False Then
                ' A node's Name is tested as the path here, but for its child nodes below it is
                ' their Text.
                selectedPath = Me.FolderTree.SelectedNode.Name
                'either a file or folder
                If Directory.Exists(selectedPath) = True Then
                    getfileslist(selectedPath, False)
                Else
                    If File.Exists(selectedPath) = True Then
                        g_Strtreeviewstartstruct.Add(selectedPath)
                    Else
                        ' When Name is neither a folder nor a file, each child's Text is tried as
                        ' a file and then as a folder.
                        For Each folderenu In Me.FolderTree.SelectedNode.Nodes
                            If File.Exists(folderenu.Text) = True Then
                                g_Strtreeviewstartstruct.Add(folderenu.Text)
                            Else
                                If Directory.Exists(folderenu.Text) = True Then
                                    getfileslist(folderenu.Text, False)
                                End If
                            End If
                            For Each tempnodelvl3 In folderenu.Nodes
                            Next
                        Next
                    End If
                End If
            End If

            ' An empty result prints nothing; the list is cleared after printing so the next call
            ' starts empty.
            If g_Strtreeviewstartstruct.Count > 0 Then
                printout(g_Strtreeviewstartstruct)
                burnfilesamountdisplay()
                g_Strtreeviewstartstruct.Clear()
            End If
            Cursor.Current = Cursors.Arrow
        Catch ex As Exception
            logerror(ex.Message.ToString(), "Get files")
        End Try
    End Sub


    ''' <summary>
    ''' Reuses getfileslist to total the bytes under the selected node and shows the sum through
    ''' formatdiskspace items 0 and 2.
    ''' </summary>
    Private Sub OnShowBurnSizeClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles checkFileSizeButton.Click, MenuItemTwentySix.Click
        Dim arrlistnames As New ArrayList
        Dim selectedPath As String
        Dim entryFileInfo As System.IO.FileInfo
        Dim lngsizeoffiles As Long = 0
        Try
            ' The total is zeroed before the walk because getfileslist only adds to it.
            g_Longstreeviewtottl = 0
            g_Strtreeviewstartstruct.Clear()
            Cursor.Current = Cursors.WaitCursor
            If IsNothing(Me.FolderTree.SelectedNode) = False Then
                lngsizeoffiles = 0
                selectedPath = Me.FolderTree.SelectedNode.Name
                'either a file or folder
                If Directory.Exists(selectedPath) = True Then
                    getfileslist(selectedPath, False)
                Else
                    If File.Exists(selectedPath) = True Then
                        entryFileInfo = My.Computer.FileSystem.GetFileInfo(selectedPath)
                        g_Longstreeviewtottl = g_Longstreeviewtottl + entryFileInfo.Length
                    End If
                End If
                ' A selection of zero bytes, or one that is neither a file nor a folder, shows no
                ' message.
                If g_Longstreeviewtottl > 0 Then
                    arrlistnames = formatdiskspace(g_Longstreeviewtottl)
                    MsgBox("Size of all files in this folder is " & arrlistnames(0) & "(" & arrlistnames(2) & ")")
                End If
                g_Longstreeviewtottl = 0
            End If
        Catch ex As Exception
            logerror(ex.Message.ToString(), "Get folder size")
        End Try
    End Sub


    ''' <summary>
    ''' Adds every file under strdir and its subfolders to g_Strtreeviewstartstruct, keeping only
    ''' those whose getextinarray item 0 is true when bextcheck is set, and adds each file's length
    ''' to g_Longstreeviewtottl.
    ''' </summary>
    Sub getfileslist(ByVal strdir As String, ByVal bextcheck As Boolean)
        Dim arrresultofextcheck, array As New ArrayList
        Dim entryFileInfo As System.IO.FileInfo
        Dim strdirectories As String()
        Dim strdirectory As String
        Dim fileEntries() As String
        Dim fileEntrie As String
        Try
            fileEntries = Directory.GetFiles(strdir)
            'Process the list of files found in the directory. 
            For Each fileEntrie In fileEntries
                array = getextinarray(fileEntrie)
                If bextcheck = True Then
                    If CBool(array(0)) Then
                        g_Strtreeviewstartstruct.Add(fileEntrie)
                    End If
                Else
                    g_Strtreeviewstartstruct.Add(fileEntrie)
                End If
                entryFileInfo = My.Computer.FileSystem.GetFileInfo(fileEntrie)
                ' The length is added even when the extension check leaves the file out, so the
                ' total counts every file that was visited.
                g_Longstreeviewtottl = g_Longstreeviewtottl + entryFileInfo.Length
            Next
            ' Recurse into subdirectories of this directory.
            strdirectories = Directory.GetDirectories(strdir)
            For Each strdirectory In strdirectories
                ' Each subfolder is walked by a recursive call that appends to the same shared
                ' list and total.
                getfileslist(strdirectory, bextcheck)
            Next
        Catch ex As UnauthorizedAccessException
            logerror(ex.Message.ToString(), "Get file size")
        End Try
    End Sub

    ''' <summary>
    ''' Adds an "Empty Folder" child only to a root-level node whose text is not "Files/Folders to
    ''' burn to CD".
    ''' </summary>
    Private Sub OnAddSubNodeClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PlaylistMenuItem.Click
        Try
            If IsNothing(Me.SetNetworkTree.SelectedNode) = False Then
                If Me.SetNetworkTree.SelectedNode.Level < 1 And Me.SetNetworkTree.SelectedNode.Text <> "Files/Folders to burn to CD" = True Then
                    Me.SetNetworkTree.SelectedNode.Nodes.Add("Empty Folder")
                Else
                    MsgBox("You can not add a folder to a file/cannot add folder to this node ", MsgBoxStyle.Information, "Add/remove methods")
                End If
            End If
            ' printout runs after every click, even when no node is selected.
            printout(Me.SetNetworkTree)
        Catch ex As Exception
            logerror(ex.Message.ToString(), "Remove folder")
        End Try

    End Sub

    ''' <summary>
    ''' Adds an "Empty Folder" child to any root-level WebViewTree node; deeper nodes get a message
    ''' instead.
    ''' </summary>
    Private Sub OnAddFavouritesSubNodeClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemG2.Click
        Try
            If IsNothing(Me.WebViewTree.SelectedNode) = False Then
                If Me.WebViewTree.SelectedNode.Level < 1 Then
                    Me.WebViewTree.SelectedNode.Nodes.Add("Empty Folder")
                Else
                    MsgBox("You can not add to a file ", MsgBoxStyle.Information, "Add/remove methods")
                End If
            End If
            printout(Me.WebViewTree)
        Catch ex As Exception
            logerror(ex.Message.ToString(), "Add folder")
        End Try
    End Sub

    ''' <summary>
    ''' Puts the default path back in SearchTextBox and runs browser command 0 on it.
    ''' </summary>
    Private Sub OnResetPathClicked(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemA.Click
        Me.SearchTextBox.Text = g_Strdefaultpath
        Me.ExecuteBrowserCommand(0)
    End Sub

    Private Sub OnNetworkNodeSelected(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles SetNetworkTree.AfterSelect
        Dim strstringname, selectedPath As String
        Dim uriaddress As Uri
        Dim nametoaddtoarray As New TreeView
        ' SelectedNode is read from sender through late binding, before the Try, so a failure at
        ' this point is not logged.
        selectedPath = CStr(sender.SelectedNode.Name)
        strstringname = nametoaddtoarray.Name
        uriaddress = Nothing
        Try
            ' The selected node's path is sent to the browser only when g_Intdisplayfiles is 1.
            If g_Intdisplayfiles = 1 Then
                Me.SearchTextBox.Text = selectedPath
                Me.ExecuteBrowserCommand(0)
            End If
        Catch ex As Exception
            logerror(ex.Message.ToString(), "Tree view file change")
        End Try
    End Sub

    ''' <summary>
    ''' Makes three controls visible that the form otherwise keeps hidden.
    ''' </summary>
    Private Sub OnShowHiddenControls(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuItemSixteen.Click
        Me.SeparatorOne.Visible = True
        Me.AboutButton.Visible = True
        Me.clearFileListButton.Visible = True
    End Sub

End Class
