Imports System.Runtime.InteropServices
Imports System.Text
Imports WMPLib

<Microsoft.VisualBasic.CompilerServices.DesignerGenerated()>
Partial Public Class frmgarvirio
    Inherits System.Windows.Forms.Form
    Implements IWMPCdrom

    ''' <summary>
    ''' WithEvents turns each of these fields into a property. Assigning a new control unhooks the
    ''' Handles-clause handlers from the old instance and hooks them to the new one. Assigning
    ''' Nothing leaves the events of the old instance unhandled.
    ''' </summary>
    Friend WithEvents mainMenuStrip As MenuStrip
    ''' <summary>
    ''' The Handles clauses of the event handlers refer to these field names, so renaming a menu
    ''' item field means renaming every Handles reference to it as well. A menu item that owns child
    ''' items opens its drop-down on click, and its own Click event still fires.
    ''' </summary>
    Friend WithEvents audioToolsMenuItem As ToolStripMenuItem
    Friend WithEvents helpMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The file dialogs are components, not controls, so they take no place on the form. ShowDialog
    ''' blocks until the user closes the dialog and returns DialogResult.OK only when a file was
    ''' chosen. FileName should be read only after that result.
    ''' </summary>
    Friend WithEvents openFileDialog As OpenFileDialog
    Friend WithEvents saveFileDialog As SaveFileDialog
    ''' <summary>
    ''' The wrapper hosts a COM ActiveX control. Its members are only usable after the control has
    ''' been created on the form, and calls have to come from the UI thread.
    ''' </summary>
    Friend WithEvents mediaPlayer As AxWMPLib.AxWindowsMediaPlayer
    ''' <summary>
    ''' Each SplitContainer holds exactly two panels, Panel1 and Panel2. SplitterDistance has to
    ''' leave room for both panels' minimum sizes, or setting it fails with an exception, which
    ''' matters when the form is shrunk.
    ''' </summary>
    Friend WithEvents splitContainer1 As SplitContainer
    Friend WithEvents splitContainer2 As SplitContainer
    ''' <summary>
    ''' A tree node's picture is chosen by ImageIndex or ImageKey from the ImageList set on the
    ''' tree's ImageList property. The tree keeps no images of its own, so replacing or reordering
    ''' the list changes every node's picture.
    ''' </summary>
    Friend WithEvents networkTreeView As TreeView
    Friend WithEvents imageList As ImageList
    Friend WithEvents stopMenuItem As ToolStripMenuItem
    Friend WithEvents zoomMenuItem As ToolStripMenuItem
    ''' <summary>
    ''' The shown page is given by SelectedTab or SelectedIndex, and changing either one raises
    ''' SelectedIndexChanged.
    ''' </summary>
    Friend WithEvents tabControl As TabControl
    Friend WithEvents mediaTabPage As TabPage
    Friend WithEvents burnTabPage As TabPage
    ''' <summary>
    ''' WebBrowser also wraps an ActiveX control, so it needs the UI thread in a single-threaded
    ''' apartment. Navigation runs asynchronously, so Document is complete only once
    ''' DocumentCompleted has fired for the page.
    ''' </summary>
    Friend WithEvents webBrowser1 As WebBrowser
    Friend WithEvents trackTotalTimeLabel As Label
    Friend WithEvents trackTimeProgressLabel As Label
    ''' <summary>
    ''' SelectedPath holds the chosen folder only after ShowDialog returns OK. If the user cancels,
    ''' it keeps its earlier value.
    ''' </summary>
    Friend WithEvents folderBrowserDialog1 As FolderBrowserDialog
    ''' <summary>
    ''' Which SubItems index a column shows depends on its position in the list's Columns
    ''' collection, not on the order of these declarations. Index 0 is the item's own Text, so
    ''' moving a column changes the meaning of every SubItems lookup.
    ''' </summary>
    Friend WithEvents musicListView As ListView
    Friend WithEvents lengthColumn As ColumnHeader
    Friend WithEvents fileNameColumn As ColumnHeader
    Friend WithEvents locationColumn As ColumnHeader
    Friend WithEvents sizeColumn As ColumnHeader
    Friend WithEvents albumColumn As ColumnHeader
    Friend WithEvents accessedDateColumn As ColumnHeader
    Friend WithEvents modifiedDateColumn As ColumnHeader
    Friend WithEvents ratingColumn As ColumnHeader
    Friend WithEvents toolStripMenuItem1 As ToolStripMenuItem
    Friend WithEvents toolStripSeparator1 As ToolStripSeparator
    Friend WithEvents toolStripMenuItem2 As ToolStripMenuItem
    Friend WithEvents toolStripMenuItem6 As ToolStripMenuItem
    Friend WithEvents toolStripMenuItem3 As ToolStripMenuItem
    Friend WithEvents toolStripMenuItem4 As ToolStripMenuItem
    Friend WithEvents toolStripSeparator2 As ToolStripSeparator
    Friend WithEvents toolStripMenuItem5 As ToolStripMenuItem
    Friend WithEvents fromPlayMenuItem As ToolStripMenuItem
    Friend WithEvents fromMusicListMenuItem As ToolStripMenuItem
    Friend WithEvents menuTimer As Timer
    Friend WithEvents ripCheckColumn As ColumnHeader
    Friend WithEvents trackNameColumn As ColumnHeader
    Friend WithEvents fileExtColumn As ColumnHeader
    Friend WithEvents tagColumn As ColumnHeader
    Friend WithEvents burnColumn1 As ColumnHeader
    Friend WithEvents burnColumn2 As ColumnHeader
    Friend WithEvents burnColumn4 As ColumnHeader
    ''' <summary>
    ''' SelectedIndex is -1 while nothing is chosen, and SelectedItem is then Nothing, so code that
    ''' reads the selection must allow for an empty choice.
    ''' </summary>
    Friend WithEvents mediaListComboBox As ToolStripComboBox
    Friend WithEvents encryptStatusMenuItem As ToolStripMenuItem
    Friend WithEvents printDialogMenuItem As ToolStripMenuItem
    Friend WithEvents pageCacheMenuItem As ToolStripMenuItem
    Friend WithEvents useCachePageMenuItem As ToolStripMenuItem
    Friend WithEvents regainPageAgainMenuItem As ToolStripMenuItem
    Friend WithEvents regainIfExpiredMenuItem As ToolStripMenuItem
    Friend WithEvents viewSourceMenuItem As ToolStripMenuItem
    Friend WithEvents copyWebMenuItem As ToolStripMenuItem
    Friend WithEvents pasteWebMenuItem As ToolStripMenuItem
    Friend WithEvents cutWebMenuItem As ToolStripMenuItem
    Friend WithEvents toolStripSeparator13 As ToolStripSeparator
    Friend WithEvents writeToIeFavsMenuItem As ToolStripMenuItem
    Friend WithEvents toolStripSeparator12 As ToolStripSeparator
    Friend WithEvents helpFilesMenuItem As ToolStripMenuItem
    Friend WithEvents aboutMenuItem As ToolStripMenuItem
    Friend WithEvents webBrowser2 As WebBrowser
    ''' <summary>
    ''' ToolStripButton items are not controls. They have no window handle and are drawn by the
    ''' ToolStrip that owns them, so they cannot take focus or be parented like a Button.
    ''' </summary>
    Friend WithEvents audioVideoToolStrip As ToolStrip
    Friend WithEvents openButton As ToolStripButton
    Friend WithEvents explorerButton As ToolStripButton
    Friend WithEvents splitContainer4 As SplitContainer
    Friend WithEvents switchButton As ToolStripButton
    Friend WithEvents importCdRomButton As ToolStripButton
    Friend WithEvents toolStripSeparator17 As ToolStripSeparator
    Friend WithEvents switchWebMediaMenuItem As ToolStripMenuItem
    Friend WithEvents toolStripSeparator16 As ToolStripSeparator
    Friend WithEvents webMediaMenuItem As ToolStripMenuItem
    Friend WithEvents homeMenuItem As ToolStripMenuItem
    Friend WithEvents refreshMenuItem As ToolStripMenuItem
    Friend WithEvents forwardWebMenuItem As ToolStripMenuItem
    Friend WithEvents backMenuItem As ToolStripMenuItem
    Friend WithEvents launchInWebBrowserMenuItem As ToolStripMenuItem
    Friend WithEvents settingsButton As ToolStripButton
    Friend WithEvents avToolStrip As ToolStrip
    Friend WithEvents avStopButton As ToolStripButton
    Friend WithEvents avPlayButton As ToolStripButton
    ''' <summary>
    ''' Value must stay between Minimum and Maximum, which are 0 and 100 unless changed. Assigning
    ''' outside that range throws ArgumentOutOfRangeException, so a position has to be scaled and
    ''' clamped first. For example, 45 seconds into a 180 second track gives 45 / 180 * 100 = 25.
    ''' </summary>
    Friend WithEvents playProgressBar As ToolStripProgressBar
    Friend WithEvents avReverseButton As ToolStripButton
    Friend WithEvents avRepeatButton As ToolStripButton
    Friend WithEvents avForwardButton As ToolStripButton
    Friend WithEvents avFastForwardButton As ToolStripButton
    Friend WithEvents avRandomButton As ToolStripButton
    Friend WithEvents avContinueButton As ToolStripButton
    Friend WithEvents avRewindButton As ToolStripButton
    Friend WithEvents avMuteButton As ToolStripButton
    ''' <summary>
    ''' The same range rule holds here, so a volume value has to be limited to Minimum through
    ''' Maximum before it is assigned.
    ''' </summary>
    Friend WithEvents volumeProgressBar As ToolStripProgressBar
    ''' <summary>
    ''' All images in an ImageList share one ImageSize and ColorDepth. A picture of another size is
    ''' scaled to ImageSize when it is added.
    ''' </summary>
    Friend WithEvents imageList2 As ImageList
    Friend WithEvents avOptionsButton As ToolStripButton
    Friend WithEvents avStatusLabel As ToolStripLabel
    Friend WithEvents statusBarMenuItem As ToolStripMenuItem
    Friend WithEvents addItemButton As ToolStripButton
    Friend WithEvents refreshViewButton As ToolStripButton
    Friend WithEvents removeItemButton As ToolStripButton
    Friend WithEvents addToPlayNowButton As ToolStripButton
    Friend WithEvents searchDrivesButton As ToolStripButton
    Friend WithEvents clearMusicListButton As ToolStripButton
    Friend WithEvents burnToolStrip As ToolStrip
    Friend WithEvents fileExplorerButton As ToolStripButton
    Friend WithEvents selectAllBurnFilesButton As ToolStripButton
    Friend WithEvents removeFilesButton As ToolStripButton
    Friend WithEvents clearFileListButton As ToolStripButton
    Friend WithEvents fileSizesLabel As ToolStripLabel
    Friend WithEvents checkFileSizeButton As ToolStripButton
    Friend WithEvents burnSelectedButton As ToolStripButton
    Friend WithEvents burnStatusLabel As ToolStripLabel
    Friend WithEvents ripToolStrip As ToolStrip
    Friend WithEvents driveLabel As ToolStripLabel
    Friend WithEvents cdRomComboBox As ToolStripComboBox
    Friend WithEvents getFilesButton As ToolStripButton
    Friend WithEvents selectAllFilesButton As ToolStripButton
    Friend WithEvents clearAllSelectedButton As ToolStripButton
    Friend WithEvents clearListFilesButton As ToolStripButton
    Friend WithEvents ripFilesButton As ToolStripButton
    Friend WithEvents stopRippingButton As ToolStripButton
    Friend WithEvents musicListMenuButton As ToolStripButton
    Friend WithEvents stopBurnButton As ToolStripButton
    Friend WithEvents toolStripSeparator18 As ToolStripSeparator
    Friend WithEvents label3 As Label
    Friend WithEvents label2 As Label
    Friend WithEvents label1 As Label
    Friend WithEvents ripStatusLabel As ToolStripLabel
    Friend WithEvents toolStripSeparator14 As ToolStripSeparator
    Friend WithEvents fileSizeLabel As Label
    Friend WithEvents ejectCdButton As ToolStripButton
    Friend WithEvents eraseCdButton As ToolStripButton
    Friend WithEvents toolStripSeparator15 As ToolStripSeparator
    Friend WithEvents toolStripSeparator19 As ToolStripSeparator
    Friend WithEvents toolStripSeparator20 As ToolStripSeparator
    Friend WithEvents toolStripSeparator21 As ToolStripSeparator
    ''' <summary>
    ''' Like the other combo boxes, this one reports SelectedIndex -1 until a drive is picked, so
    ''' the selection must be checked before use.
    ''' </summary>
    Friend WithEvents burnCdComboBox As ToolStripComboBox
    Friend WithEvents refreshDriveButton As ToolStripButton
    Friend WithEvents burnDriveLabel As ToolStripLabel
    ''' <summary>
    ''' A context menu opens on right-click only for controls whose ContextMenuStrip property points
    ''' to it. Its Opening event lets a handler change or hide items, or cancel the menu, before it
    ''' appears.
    ''' </summary>
    Friend WithEvents burnContextMenu As ContextMenuStrip
    Friend WithEvents moveToBurnViewMenuItem As ToolStripMenuItem
    Friend WithEvents fileSizeMenuItem As ToolStripMenuItem
    Friend WithEvents addSubItemMenuItem As ToolStripMenuItem
    Friend WithEvents addSubNodeMenuItem As ToolStripMenuItem
    Friend WithEvents musicListContextMenu As ContextMenuStrip
    Friend WithEvents toolStripMenuItem22 As ToolStripMenuItem
    Friend WithEvents toolStripSeparator22 As ToolStripSeparator
    Friend WithEvents toolStripMenuItem24 As ToolStripMenuItem
    Friend WithEvents toolStripMenuItem25 As ToolStripMenuItem
    Friend WithEvents toolStripMenuItem26 As ToolStripMenuItem
    Friend WithEvents toolStripMenuItem27 As ToolStripMenuItem
    Friend WithEvents toolStripSeparator23 As ToolStripSeparator
    Friend WithEvents toolStripSeparator24 As ToolStripSeparator
    Friend WithEvents toolStripMenuItem31 As ToolStripMenuItem
    Friend WithEvents toolStripMenuItem32 As ToolStripMenuItem
    Friend WithEvents toolStripSeparator25 As ToolStripSeparator

#Region " Variables "

    ''' <summary>
    ''' The field holds a WMPPlayState value and starts at the enum's zero member until code assigns
    ''' it.
    ''' </summary>
    Private _playbackState As WMPLib.WMPPlayState
    ''' <summary>
    ''' This field and _lastIndex start at 0, which is also a valid index into a non-empty list, so
    ''' a value of 0 alone cannot show that nothing has been chosen yet.
    ''' </summary>
    Private _currentTrack As Integer
    Private _lastIndex As Integer
    ''' <summary>
    ''' Being unsigned, the field ranges from 0 to 4294967295. Unless integer overflow checks are
    ''' turned off for the project, going below 0 or above that top value throws OverflowException
    ''' instead of wrapping around.
    ''' </summary>
    Private _flags As UInteger
#End Region


End Class
