Partial Class frmgarvirio
    Inherits System.Windows.Forms.Form

    Private _components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponents()
        Me._components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(frmgarvirio))
        Me.SetMenuBar = New System.Windows.Forms.MenuStrip()
        Me.playPauseMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.cmdmlists = New System.Windows.Forms.ToolStripComboBox()
        Me.SetViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwelve = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemThirteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemA = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemB = New System.Windows.Forms.ToolStripMenuItem()
        Me.SearchTextBox = New System.Windows.Forms.ToolStripTextBox()
        Me.MenuItemE2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemC = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSixteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemJ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwentyOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemOne = New System.Windows.Forms.ToolStripMenuItem()
        Me.AxWindowsMediaPlayer1 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.mnumediaplayer = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.PlayMediaMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetHelpMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MediaMenuSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemD = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemE = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemF2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemG = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemH2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemI2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemT = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemV = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemL = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemN = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorM = New System.Windows.Forms.ToolStripSeparator()
        Me.fullScreenMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorO = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemZ = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorThree = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemFourteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetOpenFileDialog = New System.Windows.Forms.OpenFileDialog()
        Me.SetSaveFileDialog = New System.Windows.Forms.SaveFileDialog()
        Me.SetSearchComboBox = New System.Windows.Forms.ComboBox()
        Me.SetMainSplitter = New System.Windows.Forms.SplitContainer()
        Me.SetTreeSplitter = New System.Windows.Forms.SplitContainer()
        Me.SplitPanel = New System.Windows.Forms.SplitContainer()
        Me.ToolStripMain = New System.Windows.Forms.ToolStrip()
        Me.PlaylistContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.ViewMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeventhSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemTwentyTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.OptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwentyThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.EighthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.NinthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.RecentMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.TenthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.ToolStripButtonOne = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTwo = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonThree = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFour = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFive = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSeventeen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonEighteen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonNineteen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTwenty = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTwentyOne = New System.Windows.Forms.ToolStripButton()
        Me.clearMusicListButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTwentyTwo = New System.Windows.Forms.ToolStripButton()
        Me.SetNetworkTree = New System.Windows.Forms.TreeView()
        Me.TrackContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItemW = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemX = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemY = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorZ = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemHa = New System.Windows.Forms.ToolStripMenuItem()
        Me.PlaylistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorB = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemHc = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorFour = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemFifteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwenty = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetTreeImageList = New System.Windows.Forms.ImageList(Me._components)
        Me.SetMusicList = New System.Windows.Forms.ListView()
        Me.colfileName = New System.Windows.Forms.ColumnHeader()
        Me.collength = New System.Windows.Forms.ColumnHeader()
        Me.colLocation = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderC = New System.Windows.Forms.ColumnHeader()
        Me.SetFirstColumn = New System.Windows.Forms.ColumnHeader()
        Me.SetSecondColumn = New System.Windows.Forms.ColumnHeader()
        Me.SetThirdColumn = New System.Windows.Forms.ColumnHeader()
        Me.SetFourthColumn = New System.Windows.Forms.ColumnHeader()
        Me.SetFifthColumn = New System.Windows.Forms.ColumnHeader()
        Me.SetSixthColumn = New System.Windows.Forms.ColumnHeader()
        Me.SetListContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.SetRemoveMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwentyFive = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetFirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SetExitMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwentyFour = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetAboutMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetUpdateMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetSecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SetOptionsMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.savePlaylistMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.saveSelectedMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorQ = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemS = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemU = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuSeparatorC = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemR = New System.Windows.Forms.ToolStripMenuItem()
        Me.WebBrowserPane = New System.Windows.Forms.WebBrowser()
        Me.MainPanel = New System.Windows.Forms.Panel()
        Me.ToolStripSecondary = New System.Windows.Forms.ToolStrip()
        Me.ToolStripButtonSix = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSeven = New System.Windows.Forms.ToolStripButton()
        Me.ProgressBarMain = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripButtonEight = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonNine = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonEleven = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTwelve = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonThirteen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFourteen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonFifteen = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonSixteen = New System.Windows.Forms.ToolStripButton()
        Me.ProgressBarSecondary = New System.Windows.Forms.ToolStripProgressBar()
        Me.ToolStripLabelSecondary = New System.Windows.Forms.ToolStripLabel()
        Me.SetStatusLabel = New System.Windows.Forms.Label()
        Me.balanceUpDown = New System.Windows.Forms.NumericUpDown()
        Me.SetTitleLabel = New System.Windows.Forms.Label()
        Me.LabelN = New System.Windows.Forms.Label()
        Me.StatusLabel = New System.Windows.Forms.Label()
        Me.SetMainTabs = New System.Windows.Forms.TabControl()
        Me.SetFirstTabPage = New System.Windows.Forms.TabPage()
        Me.TabPageHf = New System.Windows.Forms.TabPage()
        Me.MainToolStrip = New System.Windows.Forms.ToolStrip()
        Me.driveLabel = New System.Windows.Forms.ToolStripLabel()
        Me.cdRomComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.getFilesButton = New System.Windows.Forms.ToolStripButton()
        Me.selectAllFilesButton = New System.Windows.Forms.ToolStripButton()
        Me.clearAllSelectedButton = New System.Windows.Forms.ToolStripButton()
        Me.clearListFilesButton = New System.Windows.Forms.ToolStripButton()
        Me.ripFilesButton = New System.Windows.Forms.ToolStripButton()
        Me.SecondSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.stopRippingButton = New System.Windows.Forms.ToolStripButton()
        Me.TitleLabel = New System.Windows.Forms.ToolStripLabel()
        Me.LabelB = New System.Windows.Forms.Label()
        Me.LabelA = New System.Windows.Forms.Label()
        Me.CheckBoxA = New System.Windows.Forms.CheckBox()
        Me.TrackBarB = New System.Windows.Forms.TrackBar()
        Me.TrackBarA = New System.Windows.Forms.TrackBar()
        Me.OptionsGroup = New System.Windows.Forms.GroupBox()
        Me.RepeatRadio = New System.Windows.Forms.RadioButton()
        Me.OptionRadioA = New System.Windows.Forms.RadioButton()
        Me.OptionRadioB = New System.Windows.Forms.RadioButton()
        Me.DriveTree = New System.Windows.Forms.TreeView()
        Me.InfoLabelIj = New System.Windows.Forms.Label()
        Me.FilterComboBox = New System.Windows.Forms.ComboBox()
        Me.InfoLabelIh = New System.Windows.Forms.Label()
        Me.ListComboBox = New System.Windows.Forms.ComboBox()
        Me.InfoLabelId = New System.Windows.Forms.Label()
        Me.InfoLabelIe = New System.Windows.Forms.Label()
        Me.InfoLabelIg = New System.Windows.Forms.Label()
        Me.DeviceComboBox = New System.Windows.Forms.ComboBox()
        Me.FormatComboBox = New System.Windows.Forms.ComboBox()
        Me.SelectionComboBox = New System.Windows.Forms.ComboBox()
        Me.StopCommandButton = New System.Windows.Forms.Button()
        Me.LabelL = New System.Windows.Forms.Label()
        Me.ButtonC = New System.Windows.Forms.Button()
        Me.VolumeBar = New System.Windows.Forms.ProgressBar()
        Me.StatusLabelHl = New System.Windows.Forms.Label()
        Me.LabelM = New System.Windows.Forms.Label()
        Me.StatusLabelHn = New System.Windows.Forms.Label()
        Me.SeekBar = New System.Windows.Forms.ProgressBar()
        Me.selectFolderButton = New System.Windows.Forms.Button()
        Me.PathTextBox = New System.Windows.Forms.TextBox()
        Me.StatusLabelHi = New System.Windows.Forms.Label()
        Me.TrackList = New System.Windows.Forms.ListView()
        Me.colchkrip = New System.Windows.Forms.ColumnHeader()
        Me.coltrackname = New System.Windows.Forms.ColumnHeader()
        Me.ColumnTrackNameHw = New System.Windows.Forms.ColumnHeader()
        Me.colfext = New System.Windows.Forms.ColumnHeader()
        Me.coltag = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderD = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderB = New System.Windows.Forms.ColumnHeader()
        Me.SetSecondTabPage = New System.Windows.Forms.TabPage()
        Me.DurationLabel = New System.Windows.Forms.Label()
        Me.InfoLabel = New System.Windows.Forms.Label()
        Me.FolderTree = New System.Windows.Forms.TreeView()
        Me.MediaContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.FileMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwentySix = New System.Windows.Forms.ToolStripMenuItem()
        Me.FileList = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader2 = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeaderA = New System.Windows.Forms.ColumnHeader()
        Me.ColumnHeader4 = New System.Windows.Forms.ColumnHeader()
        Me.ProgressBarB = New System.Windows.Forms.ProgressBar()
        Me.LabelK = New System.Windows.Forms.Label()
        Me.StatusTextLabel = New System.Windows.Forms.Label()
        Me.LabelJ = New System.Windows.Forms.Label()
        Me.CdToolStrip = New System.Windows.Forms.ToolStrip()
        Me.burnDriveLabel = New System.Windows.Forms.ToolStripLabel()
        Me.burnCdComboBox = New System.Windows.Forms.ToolStripComboBox()
        Me.ToolStripButtonTwentyFive = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTwentyThree = New System.Windows.Forms.ToolStripButton()
        Me.selectAllBurnFilesButton = New System.Windows.Forms.ToolStripButton()
        Me.ToolStripButtonTwentyFour = New System.Windows.Forms.ToolStripButton()
        Me.clearFileListButton = New System.Windows.Forms.ToolStripButton()
        Me.fileSizesLabel = New System.Windows.Forms.ToolStripLabel()
        Me.checkFileSizeButton = New System.Windows.Forms.ToolStripButton()
        Me.EjectButton = New System.Windows.Forms.ToolStripButton()
        Me.FirstSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.burnSelectedButton = New System.Windows.Forms.ToolStripButton()
        Me.ThirdSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FourthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.FifthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SixthSeparator = New System.Windows.Forms.ToolStripSeparator()
        Me.SeekForwardButton = New System.Windows.Forms.ToolStripButton()
        Me.StatusToolStripLabel = New System.Windows.Forms.ToolStripLabel()
        Me.AboutButton = New System.Windows.Forms.ToolStripButton()
        Me.LabelI = New System.Windows.Forms.Label()
        Me.GroupBoxA = New System.Windows.Forms.GroupBox()
        Me.OptionRadioC = New System.Windows.Forms.RadioButton()
        Me.OptionRadioD = New System.Windows.Forms.RadioButton()
        Me.LabelC = New System.Windows.Forms.Label()
        Me.LabelD = New System.Windows.Forms.Label()
        Me.ProgressBarC = New System.Windows.Forms.ProgressBar()
        Me.LabelE = New System.Windows.Forms.Label()
        Me.TextBoxA = New System.Windows.Forms.TextBox()
        Me.LabelH = New System.Windows.Forms.Label()
        Me.LabelG = New System.Windows.Forms.Label()
        Me.LabelF = New System.Windows.Forms.Label()
        Me.SetThirdTabPage = New System.Windows.Forms.TabPage()
        Me.SplitPanelB = New System.Windows.Forms.SplitContainer()
        Me.WebViewTree = New System.Windows.Forms.TreeView()
        Me.TreeContextMenu = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItemK = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemL2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorA = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemF = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemG2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.LibraryMenuItem = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorB = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemM = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorOne = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemEleven = New System.Windows.Forms.ToolStripMenuItem()
        Me.SeparatorTwo = New System.Windows.Forms.ToolStripSeparator()
        Me.MenuItemH = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemI = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetWebBrowser = New System.Windows.Forms.WebBrowser()
        Me.ContextMenuB = New System.Windows.Forms.ContextMenuStrip(Me._components)
        Me.MenuItemN2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemO = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemP = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemQ = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwo = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemR2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemS2 = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEight = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemNine = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemTwentySeven = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemThree = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFour = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemFive = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSix = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSeven = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemSeventeen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemEighteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.MenuItemNineteen = New System.Windows.Forms.ToolStripMenuItem()
        Me.SetFolderDialog = New System.Windows.Forms.FolderBrowserDialog()
        Me.SetProgressTimer = New System.Windows.Forms.Timer(Me._components)
        Me.timermenu = New System.Windows.Forms.Timer(Me._components)
        Me.FolderBrowser = New System.Windows.Forms.FolderBrowserDialog()
        Me.PlaybackTimer = New System.Windows.Forms.Timer(Me._components)
        Me.RefreshTimer = New System.Windows.Forms.Timer(Me._components)
        Me.ImageListMain = New System.Windows.Forms.ImageList(Me._components)
        Me.SetMenuBar.SuspendLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnumediaplayer.SuspendLayout()
        CType(Me.SetMainSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SetMainSplitter.Panel1.SuspendLayout()
        Me.SetMainSplitter.Panel2.SuspendLayout()
        Me.SetMainSplitter.SuspendLayout()
        CType(Me.SetTreeSplitter, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SetTreeSplitter.Panel1.SuspendLayout()
        Me.SetTreeSplitter.Panel2.SuspendLayout()
        Me.SetTreeSplitter.SuspendLayout()
        CType(Me.SplitPanel, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanel.Panel1.SuspendLayout()
        Me.SplitPanel.Panel2.SuspendLayout()
        Me.SplitPanel.SuspendLayout()
        Me.ToolStripMain.SuspendLayout()
        Me.PlaylistContextMenu.SuspendLayout()
        Me.TrackContextMenu.SuspendLayout()
        Me.SetListContextMenu.SuspendLayout()
        Me.MainPanel.SuspendLayout()
        Me.ToolStripSecondary.SuspendLayout()
        CType(Me.balanceUpDown, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SetMainTabs.SuspendLayout()
        Me.SetFirstTabPage.SuspendLayout()
        Me.TabPageHf.SuspendLayout()
        Me.MainToolStrip.SuspendLayout()
        CType(Me.TrackBarB, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBarA, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.OptionsGroup.SuspendLayout()
        Me.SetSecondTabPage.SuspendLayout()
        Me.MediaContextMenu.SuspendLayout()
        Me.CdToolStrip.SuspendLayout()
        Me.GroupBoxA.SuspendLayout()
        Me.SetThirdTabPage.SuspendLayout()
        CType(Me.SplitPanelB, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SplitPanelB.Panel1.SuspendLayout()
        Me.SplitPanelB.Panel2.SuspendLayout()
        Me.SplitPanelB.SuspendLayout()
        Me.TreeContextMenu.SuspendLayout()
        Me.ContextMenuB.SuspendLayout()
        Me.SuspendLayout()
        '
        'SetMenuBar
        '
        Me.SetMenuBar.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.playPauseMenuItem, Me.cmdmlists, Me.SetViewMenuItem, Me.MenuItemA, Me.MenuItemB, Me.SearchTextBox, Me.MenuItemE2, Me.MenuItemC, Me.MenuItemSixteen, Me.MenuItemTen, Me.MenuItemJ, Me.MenuItemTwentyOne, Me.MenuItemOne})
        Me.SetMenuBar.Location = New System.Drawing.Point(0, 0)
        Me.SetMenuBar.Name = "MenuStrip1"
        Me.SetMenuBar.Padding = New System.Windows.Forms.Padding(5, 2, 0, 2)
        Me.SetMenuBar.Size = New System.Drawing.Size(1209, 32)
        Me.SetMenuBar.TabIndex = 0
        Me.SetMenuBar.Text = "MenuStrip1"
        '
        'playPauseMenuItem
        '
        Me.playPauseMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.playPauseMenuItem.Name = "ToolStripPlayStop"
        Me.playPauseMenuItem.Size = New System.Drawing.Size(12, 28)
        Me.playPauseMenuItem.Text = "Play/Stop"
        '
        'cmdmlists
        '
        Me.cmdmlists.Name = "cmdmlists"
        Me.cmdmlists.Size = New System.Drawing.Size(192, 28)
        '
        'SetViewMenuItem
        '
        Me.SetViewMenuItem.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SetViewMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemTwelve, Me.MenuItemThirteen})
        Me.SetViewMenuItem.Name = "ToolStripLoadmedia"
        Me.SetViewMenuItem.Size = New System.Drawing.Size(12, 28)
        Me.SetViewMenuItem.Text = "Load media"
        '
        'MenuItemTwelve
        '
        Me.MenuItemTwelve.Name = "TSMILoadfolder"
        Me.MenuItemTwelve.Size = New System.Drawing.Size(143, 24)
        Me.MenuItemTwelve.Text = "Load folder"
        '
        'MenuItemThirteen
        '
        Me.MenuItemThirteen.Name = "TSMILoadlistpl"
        Me.MenuItemThirteen.Size = New System.Drawing.Size(143, 24)
        Me.MenuItemThirteen.Text = "Load listplayer"
        '
        'MenuItemA
        '
        Me.MenuItemA.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuItemA.Name = "ToolStripVolume"
        Me.MenuItemA.Size = New System.Drawing.Size(12, 28)
        Me.MenuItemA.Text = "Volume"
        '
        'MenuItemB
        '
        Me.MenuItemB.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuItemB.Name = "ToolStripPaste"
        Me.MenuItemB.Size = New System.Drawing.Size(12, 28)
        Me.MenuItemB.Text = "Paste URL"
        '
        'SearchTextBox
        '
        Me.SearchTextBox.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.SuggestAppend
        Me.SearchTextBox.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.AllUrl
        Me.SearchTextBox.Name = "ToolStripConfigfolders"
        Me.SearchTextBox.Size = New System.Drawing.Size(249, 28)
        Me.SearchTextBox.Text = "Look from The Web or other Folder"
        Me.SearchTextBox.ToolTipText = "Insert and go the file and folders"
        '
        'MenuItemE2
        '
        Me.MenuItemE2.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuItemE2.Name = "TSMIConfiguration"
        Me.MenuItemE2.Size = New System.Drawing.Size(12, 28)
        Me.MenuItemE2.Text = "Configuration"
        Me.MenuItemE2.ToolTipText = "Load / Save Configuration files and Options settings in your computer."
        '
        'MenuItemC
        '
        Me.MenuItemC.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuItemC.Name = "TSMrunconfigrisurveycd"
        Me.MenuItemC.Size = New System.Drawing.Size(12, 28)
        Me.MenuItemC.Text = "Config"
        Me.MenuItemC.ToolTipText = "Run config your CD"
        '
        'MenuItemSixteen
        '
        Me.MenuItemSixteen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuItemSixteen.Name = "TSMrunvalidatecdalled"
        Me.MenuItemSixteen.Size = New System.Drawing.Size(12, 28)
        Me.MenuItemSixteen.Text = "Validate CD"
        Me.MenuItemSixteen.ToolTipText = "Run validate your CD"
        '
        'MenuItemTen
        '
        Me.MenuItemTen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuItemTen.Name = "TSMrundownloadcd"
        Me.MenuItemTen.Size = New System.Drawing.Size(12, 28)
        Me.MenuItemTen.Text = ResourceStrings2.cl(1477238752)
        Me.MenuItemTen.ToolTipText = "Download your CD"
        '
        'MenuItemJ
        '
        Me.MenuItemJ.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.MenuItemJ.Name = "ToolStripVifram"
        Me.MenuItemJ.Size = New System.Drawing.Size(12, 28)
        Me.MenuItemJ.Text = "menu Vifram"
        Me.MenuItemJ.ToolTipText = "My menu with usefull items for apps Vifram and CIA factbook"
        '
        'MenuItemTwentyOne
        '
        Me.MenuItemTwentyOne.Name = "TSMMercury"
        Me.MenuItemTwentyOne.Size = New System.Drawing.Size(12, 28)
        '
        'MenuItemOne
        '
        Me.MenuItemOne.Name = "TSMSurface"
        Me.MenuItemOne.Size = New System.Drawing.Size(12, 28)
        '
        'AxWindowsMediaPlayer1
        '
        Me.AxWindowsMediaPlayer1.AllowDrop = True
        Me.AxWindowsMediaPlayer1.ContextMenuStrip = Me.mnumediaplayer
        Me.AxWindowsMediaPlayer1.Enabled = True
        Me.AxWindowsMediaPlayer1.Location = New System.Drawing.Point(209, 39)
        Me.AxWindowsMediaPlayer1.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AxWindowsMediaPlayer1.Name = "AxWindowsMediaPlayer1"
        Me.AxWindowsMediaPlayer1.OcxState = CType(resources.GetObject("AxWindowsMediaPlayer1.OcxState"), System.Windows.Forms.AxHost.State)
        Me.AxWindowsMediaPlayer1.Size = New System.Drawing.Size(165, 88)
        Me.AxWindowsMediaPlayer1.TabIndex = 1
        '
        'mnumediaplayer
        '
        Me.mnumediaplayer.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.PlayMediaMenuItem, Me.SetHelpMenuItem, Me.MediaMenuSeparator, Me.MenuItemD, Me.MenuItemT, Me.MenuItemV, Me.MenuItemL, Me.MenuItemN, Me.MenuSeparatorM, Me.fullScreenMenuItem, Me.MenuSeparatorO, Me.MenuItemZ, Me.SeparatorThree, Me.MenuItemFourteen})
        Me.mnumediaplayer.Name = "Strip_media_player"
        Me.mnumediaplayer.Size = New System.Drawing.Size(205, 268)
        '
        'PlayMediaMenuItem
        '
        Me.PlayMediaMenuItem.Name = "ToolStripPlay"
        Me.PlayMediaMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.PlayMediaMenuItem.Text = "Play Media"
        '
        'SetHelpMenuItem
        '
        Me.SetHelpMenuItem.Name = "ToolStripPause"
        Me.SetHelpMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.SetHelpMenuItem.Text = ResourceStrings2.cl(1477238752)
        '
        'MediaMenuSeparator
        '
        Me.MediaMenuSeparator.Name = "SeparatorForSomething01"
        Me.MediaMenuSeparator.Size = New System.Drawing.Size(201, 6)
        '
        'MenuItemD
        '
        Me.MenuItemD.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemE, Me.MenuItemF2, Me.MenuItemG, Me.MenuItemH2, Me.MenuItemI2})
        Me.MenuItemD.Name = "ToolStripNext"
        Me.MenuItemD.Size = New System.Drawing.Size(204, 24)
        Me.MenuItemD.Text = "speed"
        '
        'MenuItemE
        '
        Me.MenuItemE.Name = "slowdownplayback"
        Me.MenuItemE.Size = New System.Drawing.Size(133, 24)
        Me.MenuItemE.Text = "speed--"
        '
        'MenuItemF2
        '
        Me.MenuItemF2.Name = "speedupplayback"
        Me.MenuItemF2.Size = New System.Drawing.Size(133, 24)
        Me.MenuItemF2.Text = "speed++"
        '
        'MenuItemG
        '
        Me.MenuItemG.Name = "ToolStripNormalplayback"
        Me.MenuItemG.Size = New System.Drawing.Size(133, 24)
        Me.MenuItemG.Text = "HiRes"
        '
        'MenuItemH2
        '
        Me.MenuItemH2.Name = "ToolStripSMAtranscriptlocation"
        Me.MenuItemH2.Size = New System.Drawing.Size(133, 24)
        Me.MenuItemH2.Text = "LowRes"
        '
        'MenuItemI2
        '
        Me.MenuItemI2.Name = "ToolSMChangeresolution"
        Me.MenuItemI2.Size = New System.Drawing.Size(133, 24)
        Me.MenuItemI2.Text = "IpodRes"
        '
        'MenuItemT
        '
        Me.MenuItemT.Name = ResourceStrings2.cl(1477237304)
        Me.MenuItemT.Size = New System.Drawing.Size(204, 24)
        Me.MenuItemT.Text = "Volume"
        '
        'MenuItemV
        '
        Me.MenuItemV.Name = ResourceStrings2.cl(1477237313)
        Me.MenuItemV.Size = New System.Drawing.Size(204, 24)
        Me.MenuItemV.Text = "Paste URL"
        '
        'MenuItemL
        '
        Me.MenuItemL.Name = ResourceStrings2.cl(1477237354)
        Me.MenuItemL.Size = New System.Drawing.Size(204, 24)
        Me.MenuItemL.Text = ResourceStrings2.cl(1477237363)
        '
        'MenuItemN
        '
        Me.MenuItemN.Name = ResourceStrings2.cl(1477237382)
        Me.MenuItemN.Size = New System.Drawing.Size(204, 24)
        Me.MenuItemN.Text = ResourceStrings2.cl(1477237423)
        '
        'MenuSeparatorM
        '
        Me.MenuSeparatorM.Name = ResourceStrings2.cl(1477237438)
        Me.MenuSeparatorM.Size = New System.Drawing.Size(201, 6)
        '
        'fullScreenMenuItem
        '
        Me.fullScreenMenuItem.Name = ResourceStrings2.cl(1477237440)
        Me.fullScreenMenuItem.Size = New System.Drawing.Size(204, 24)
        Me.fullScreenMenuItem.Text = ResourceStrings2.cl(1477237476)
        '
        'MenuSeparatorO
        '
        Me.MenuSeparatorO.Name = ResourceStrings2.cl(1477237494)
        Me.MenuSeparatorO.Size = New System.Drawing.Size(201, 6)
        '
        'MenuItemZ
        '
        Me.MenuItemZ.Name = ResourceStrings2.cl(1477237528)
        Me.MenuItemZ.Size = New System.Drawing.Size(204, 24)
        Me.MenuItemZ.Text = ResourceStrings2.cl(1477237537)
        '
        'SeparatorThree
        '
        Me.SeparatorThree.Name = ResourceStrings2.cl(1477237557)
        Me.SeparatorThree.Size = New System.Drawing.Size(201, 6)
        '
        'MenuItemFourteen
        '
        Me.MenuItemFourteen.Name = ResourceStrings2.cl(1477237592)
        Me.MenuItemFourteen.Size = New System.Drawing.Size(204, 24)
        Me.MenuItemFourteen.Text = ResourceStrings2.cl(1477237621)
        '
        'SetOpenFileDialog
        '
        Me.SetOpenFileDialog.FileName = "OpenFileDialog"
        '
        'SetSearchComboBox
        '
        Me.SetSearchComboBox.FormattingEnabled = True
        Me.SetSearchComboBox.Location = New System.Drawing.Point(267, 0)
        Me.SetSearchComboBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetSearchComboBox.Name = "CMBoxmtf"
        Me.SetSearchComboBox.Size = New System.Drawing.Size(316, 24)
        Me.SetSearchComboBox.TabIndex = 2
        '
        'SetMainSplitter
        '
        Me.SetMainSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SetMainSplitter.Location = New System.Drawing.Point(3, 2)
        Me.SetMainSplitter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetMainSplitter.Name = "MainWindowsSplitContainer"
        '
        'SetMainSplitter.Panel1
        '
        Me.SetMainSplitter.Panel1.BackColor = System.Drawing.SystemColors.ButtonShadow
        Me.SetMainSplitter.Panel1.Controls.Add(Me.SetTreeSplitter)
        '
        'SetMainSplitter.Panel2
        '
        Me.SetMainSplitter.Panel2.BackColor = System.Drawing.SystemColors.Control
        Me.SetMainSplitter.Panel2.ContextMenuStrip = Me.mnumediaplayer
        Me.SetMainSplitter.Panel2.Controls.Add(Me.WebBrowserPane)
        Me.SetMainSplitter.Panel2.Controls.Add(Me.MainPanel)
        Me.SetMainSplitter.Panel2.Controls.Add(Me.AxWindowsMediaPlayer1)
        Me.SetMainSplitter.Size = New System.Drawing.Size(1195, 602)
        Me.SetMainSplitter.SplitterDistance = 407
        Me.SetMainSplitter.TabIndex = 5
        '
        'SetTreeSplitter
        '
        Me.SetTreeSplitter.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SetTreeSplitter.Location = New System.Drawing.Point(0, 0)
        Me.SetTreeSplitter.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetTreeSplitter.Name = "FirstSplitter"
        Me.SetTreeSplitter.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SetTreeSplitter.Panel1
        '
        Me.SetTreeSplitter.Panel1.AllowDrop = True
        Me.SetTreeSplitter.Panel1.Controls.Add(Me.SplitPanel)
        '
        'SetTreeSplitter.Panel2
        '
        Me.SetTreeSplitter.Panel2.AllowDrop = True
        Me.SetTreeSplitter.Panel2.Controls.Add(Me.SetMusicList)
        Me.SetTreeSplitter.Size = New System.Drawing.Size(407, 602)
        Me.SetTreeSplitter.SplitterDistance = 301
        Me.SetTreeSplitter.TabIndex = 0
        '
        'SplitPanel
        '
        Me.SplitPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPanel.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanel.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitPanel.Name = "Spliprelimder"
        Me.SplitPanel.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitPanel.Panel1
        '
        Me.SplitPanel.Panel1.Controls.Add(Me.ToolStripMain)
        '
        'SplitPanel.Panel2
        '
        Me.SplitPanel.Panel2.Controls.Add(Me.SetNetworkTree)
        Me.SplitPanel.Size = New System.Drawing.Size(407, 301)
        Me.SplitPanel.SplitterDistance = 30
        Me.SplitPanel.SplitterWidth = 5
        Me.SplitPanel.TabIndex = 2
        '
        'ToolStripMain
        '
        Me.ToolStripMain.ContextMenuStrip = Me.PlaylistContextMenu
        Me.ToolStripMain.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ToolStripMain.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonOne, Me.ToolStripButtonTwo, Me.ToolStripButtonThree, Me.ToolStripButtonFour, Me.ToolStripButtonFive, Me.ToolStripButtonSeventeen, Me.ToolStripButtonEighteen, Me.ToolStripButtonNineteen, Me.ToolStripButtonTwenty, Me.ToolStripButtonTwentyOne, Me.clearMusicListButton, Me.ToolStripButtonTwentyTwo})
        Me.ToolStripMain.Location = New System.Drawing.Point(0, 0)
        Me.ToolStripMain.Name = "ToolStrip1"
        Me.ToolStripMain.Size = New System.Drawing.Size(407, 30)
        Me.ToolStripMain.TabIndex = 1
        Me.ToolStripMain.Text = ResourceStrings2.cl(1477235742)
        '
        'PlaylistContextMenu
        '
        Me.PlaylistContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewMenuItem, Me.SeventhSeparator, Me.MenuItemTwentyTwo, Me.EighthSeparator, Me.NinthSeparator, Me.ExitMenuItem, Me.TenthSeparator})
        Me.PlaylistContextMenu.Name = "cmfolderlist"
        Me.PlaylistContextMenu.Size = New System.Drawing.Size(214, 100)
        '
        'ViewMenuItem
        '
        Me.ViewMenuItem.Name = "TSMIaddtoplaylist"
        Me.ViewMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.ViewMenuItem.Text = "Add to a playlist"
        '
        'SeventhSeparator
        '
        Me.SeventhSeparator.Name = "SeparatorForSomething03"
        Me.SeventhSeparator.Size = New System.Drawing.Size(210, 6)
        '
        'MenuItemTwentyTwo
        '
        Me.MenuItemTwentyTwo.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolsMenuItem, Me.OptionsMenuItem, Me.MenuItemTwentyThree})
        Me.MenuItemTwentyTwo.Name = "TSMI"
        Me.MenuItemTwentyTwo.Size = New System.Drawing.Size(213, 24)
        Me.MenuItemTwentyTwo.Text = "Browser"
        '
        'ToolsMenuItem
        '
        Me.ToolsMenuItem.Name = "TSMIbrowserclearpl"
        Me.ToolsMenuItem.Size = New System.Drawing.Size(169, 24)
        Me.ToolsMenuItem.Text = "Clear playlist(s)"
        '
        'OptionsMenuItem
        '
        Me.OptionsMenuItem.Name = "TSMIBrowserclpl"
        Me.OptionsMenuItem.Size = New System.Drawing.Size(169, 24)
        Me.OptionsMenuItem.Text = "Create Playlist"
        '
        'MenuItemTwentyThree
        '
        Me.MenuItemTwentyThree.Name = "TSMInewwindow"
        Me.MenuItemTwentyThree.Size = New System.Drawing.Size(169, 24)
        Me.MenuItemTwentyThree.Text = "Open new window"
        '
        'EighthSeparator
        '
        Me.EighthSeparator.Name = ResourceStrings2.cl(1477236000)
        Me.EighthSeparator.Size = New System.Drawing.Size(210, 6)
        '
        'NinthSeparator
        '
        Me.NinthSeparator.Name = ResourceStrings2.cl(1477236043)
        Me.NinthSeparator.Size = New System.Drawing.Size(210, 6)
        '
        'ExitMenuItem
        '
        Me.ExitMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RecentMenuItem})
        Me.ExitMenuItem.Name = "TSMIexporttohtml"
        Me.ExitMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.ExitMenuItem.Text = "Database Manager"
        '
        'RecentMenuItem
        '
        Me.RecentMenuItem.Name = "TSMIplaylistmgr"
        Me.RecentMenuItem.Size = New System.Drawing.Size(138, 24)
        Me.RecentMenuItem.Text = "Export to mp3"
        '
        'TenthSeparator
        '
        Me.TenthSeparator.Name = ResourceStrings2.cl(1477236172)
        Me.TenthSeparator.Size = New System.Drawing.Size(210, 6)
        '
        'ToolStripButtonOne
        '
        Me.ToolStripButtonOne.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonOne.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonOne.Name = ResourceStrings2.cl(1477236183)
        Me.ToolStripButtonOne.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonOne.Text = ResourceStrings2.cl(1477236222)
        Me.ToolStripButtonOne.ToolTipText = ResourceStrings2.cl(1477236209)
        '
        'ToolStripButtonTwo
        '
        Me.ToolStripButtonTwo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTwo.Image = CType(resources.GetObject(ResourceStrings2.cl(1477236225)), System.Drawing.Image)
        Me.ToolStripButtonTwo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTwo.Name = ResourceStrings2.cl(1477236258)
        Me.ToolStripButtonTwo.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonTwo.Text = ResourceStrings2.cl(1477236293)
        '
        'ToolStripButtonThree
        '
        Me.ToolStripButtonThree.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonThree.Image = CType(resources.GetObject(ResourceStrings2.cl(1477236305)), System.Drawing.Image)
        Me.ToolStripButtonThree.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonThree.Name = ResourceStrings2.cl(1477236336)
        Me.ToolStripButtonThree.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonThree.Text = ResourceStrings2.cl(1477237621)
        '
        'ToolStripButtonFour
        '
        Me.ToolStripButtonFour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonFour.Image = CType(resources.GetObject(ResourceStrings2.cl(1477236377)), System.Drawing.Image)
        Me.ToolStripButtonFour.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFour.Name = ResourceStrings2.cl(1477236405)
        Me.ToolStripButtonFour.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonFour.Text = ResourceStrings2.cl(1477236443)
        '
        'ToolStripButtonFive
        '
        Me.ToolStripButtonFive.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonFive.Image = CType(resources.GetObject(ResourceStrings2.cl(1477236453)), System.Drawing.Image)
        Me.ToolStripButtonFive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFive.Name = ResourceStrings2.cl(1477236486)
        Me.ToolStripButtonFive.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonFive.Text = ResourceStrings2.cl(1477236521)
        '
        'ToolStripButtonSeventeen
        '
        Me.ToolStripButtonSeventeen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSeventeen.Image = CType(resources.GetObject(ResourceStrings2.cl(1477236536)), System.Drawing.Image)
        Me.ToolStripButtonSeventeen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSeventeen.Name = ResourceStrings2.cl(1477236568)
        Me.ToolStripButtonSeventeen.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonSeventeen.Text = ResourceStrings2.cl(1477236578)
        '
        'ToolStripButtonEighteen
        '
        Me.ToolStripButtonEighteen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonEighteen.Image = CType(resources.GetObject(ResourceStrings2.cl(1477236614)), System.Drawing.Image)
        Me.ToolStripButtonEighteen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonEighteen.Name = ResourceStrings2.cl(1477236642)
        Me.ToolStripButtonEighteen.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonEighteen.Text = ResourceStrings2.cl(1477236672)
        '
        'ToolStripButtonNineteen
        '
        Me.ToolStripButtonNineteen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonNineteen.Image = CType(resources.GetObject(ResourceStrings2.cl(1477236691)), System.Drawing.Image)
        Me.ToolStripButtonNineteen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNineteen.Name = ResourceStrings2.cl(1477234702)
        Me.ToolStripButtonNineteen.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonNineteen.Text = ResourceStrings2.cl(1477234707)
        '
        'ToolStripButtonTwenty
        '
        Me.ToolStripButtonTwenty.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTwenty.Image = CType(resources.GetObject(ResourceStrings2.cl(1477234749)), System.Drawing.Image)
        Me.ToolStripButtonTwenty.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTwenty.Name = ResourceStrings2.cl(1477234778)
        Me.ToolStripButtonTwenty.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonTwenty.Text = ResourceStrings2.cl(1477234809)
        '
        'ToolStripButtonTwentyOne
        '
        Me.ToolStripButtonTwentyOne.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTwentyOne.Image = CType(resources.GetObject(ResourceStrings2.cl(1477234819)), System.Drawing.Image)
        Me.ToolStripButtonTwentyOne.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTwentyOne.Name = ResourceStrings2.cl(1477234874)
        Me.ToolStripButtonTwentyOne.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonTwentyOne.Text = ResourceStrings2.cl(1477234907)
        '
        'clearMusicListButton
        '
        Me.clearMusicListButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.clearMusicListButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477234942)), System.Drawing.Image)
        Me.clearMusicListButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.clearMusicListButton.Name = ResourceStrings2.cl(1477234964)
        Me.clearMusicListButton.Size = New System.Drawing.Size(23, 27)
        Me.clearMusicListButton.Text = ResourceStrings2.cl(1477234996)
        Me.clearMusicListButton.ToolTipText = ResourceStrings2.cl(1477235011)
        '
        'ToolStripButtonTwentyTwo
        '
        Me.ToolStripButtonTwentyTwo.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTwentyTwo.Image = CType(resources.GetObject(ResourceStrings2.cl(1477235044)), System.Drawing.Image)
        Me.ToolStripButtonTwentyTwo.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTwentyTwo.Name = ResourceStrings2.cl(1477235073)
        Me.ToolStripButtonTwentyTwo.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonTwentyTwo.Text = ResourceStrings2.cl(1477235104)
        Me.ToolStripButtonTwentyTwo.Visible = False
        '
        'SetNetworkTree
        '
        Me.SetNetworkTree.AllowDrop = True
        Me.SetNetworkTree.ContextMenuStrip = Me.TrackContextMenu
        Me.SetNetworkTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SetNetworkTree.ImageIndex = 0
        Me.SetNetworkTree.ImageList = Me.SetTreeImageList
        Me.SetNetworkTree.LabelEdit = True
        Me.SetNetworkTree.Location = New System.Drawing.Point(0, 0)
        Me.SetNetworkTree.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetNetworkTree.Name = ResourceStrings2.cl(1477235148)
        Me.SetNetworkTree.SelectedImageIndex = 0
        Me.SetNetworkTree.Size = New System.Drawing.Size(407, 266)
        Me.SetNetworkTree.TabIndex = 0
        '
        'TrackContextMenu
        '
        Me.TrackContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemW, Me.MenuItemX, Me.MenuItemY, Me.MenuSeparatorZ, Me.MenuItemHa, Me.PlaylistMenuItem, Me.MenuSeparatorB, Me.MenuItemHc, Me.SeparatorFour, Me.MenuItemFifteen, Me.MenuItemTwenty})
        Me.TrackContextMenu.Name = ResourceStrings2.cl(1477235166)
        Me.TrackContextMenu.Size = New System.Drawing.Size(224, 214)
        '
        'MenuItemW
        '
        Me.MenuItemW.Name = ResourceStrings2.cl(1477235178)
        Me.MenuItemW.Size = New System.Drawing.Size(223, 24)
        Me.MenuItemW.Text = ResourceStrings2.cl(1477235200)
        '
        'MenuItemX
        '
        Me.MenuItemX.Name = ResourceStrings2.cl(1477235240)
        Me.MenuItemX.Size = New System.Drawing.Size(223, 24)
        Me.MenuItemX.Text = ResourceStrings2.cl(1477235270)
        '
        'MenuItemY
        '
        Me.MenuItemY.Name = ResourceStrings2.cl(1477235306)
        Me.MenuItemY.Size = New System.Drawing.Size(223, 24)
        Me.MenuItemY.Text = ResourceStrings2.cl(1477236672)
        '
        'MenuSeparatorZ
        '
        Me.MenuSeparatorZ.Name = ResourceStrings2.cl(1477235333)
        Me.MenuSeparatorZ.Size = New System.Drawing.Size(220, 6)
        '
        'MenuItemHa
        '
        Me.MenuItemHa.Name = ResourceStrings2.cl(1477235375)
        Me.MenuItemHa.Size = New System.Drawing.Size(223, 24)
        Me.MenuItemHa.Text = ResourceStrings2.cl(1477235382)
        '
        'PlaylistMenuItem
        '
        Me.PlaylistMenuItem.Name = ResourceStrings2.cl(1477235397)
        Me.PlaylistMenuItem.Size = New System.Drawing.Size(223, 24)
        Me.PlaylistMenuItem.Text = ResourceStrings2.cl(1477235431)
        '
        'MenuSeparatorB
        '
        Me.MenuSeparatorB.Name = ResourceStrings2.cl(1477235442)
        Me.MenuSeparatorB.Size = New System.Drawing.Size(220, 6)
        '
        'MenuItemHc
        '
        Me.MenuItemHc.Name = ResourceStrings2.cl(1477235476)
        Me.MenuItemHc.Size = New System.Drawing.Size(223, 24)
        Me.MenuItemHc.Text = ResourceStrings2.cl(1477234707)
        '
        'SeparatorFour
        '
        Me.SeparatorFour.Name = ResourceStrings2.cl(1477235518)
        Me.SeparatorFour.Size = New System.Drawing.Size(220, 6)
        '
        'MenuItemFifteen
        '
        Me.MenuItemFifteen.Name = ResourceStrings2.cl(1477235521)
        Me.MenuItemFifteen.Size = New System.Drawing.Size(223, 24)
        Me.MenuItemFifteen.Text = ResourceStrings2.cl(1477237621)
        '
        'MenuItemTwenty
        '
        Me.MenuItemTwenty.Name = ResourceStrings2.cl(1477235555)
        Me.MenuItemTwenty.Size = New System.Drawing.Size(223, 24)
        Me.MenuItemTwenty.Text = ResourceStrings2.cl(1477235604)
        '
        'SetTreeImageList
        '
        Me.SetTreeImageList.ImageStream = CType(resources.GetObject(ResourceStrings2.cl(1477235618)), System.Windows.Forms.ImageListStreamer)
        Me.SetTreeImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.SetTreeImageList.Images.SetKeyName(0, ResourceStrings2.cl(1477235655))
        Me.SetTreeImageList.Images.SetKeyName(1, ResourceStrings2.cl(1477235694))
        Me.SetTreeImageList.Images.SetKeyName(2, ResourceStrings2.cl(1477235704))
        Me.SetTreeImageList.Images.SetKeyName(3, ResourceStrings2.cl(1477233679))
        Me.SetTreeImageList.Images.SetKeyName(4, ResourceStrings2.cl(1477233691))
        Me.SetTreeImageList.Images.SetKeyName(5, ResourceStrings2.cl(1477233703))
        Me.SetTreeImageList.Images.SetKeyName(6, ResourceStrings2.cl(1477233714))
        Me.SetTreeImageList.Images.SetKeyName(7, ResourceStrings2.cl(1477233730))
        Me.SetTreeImageList.Images.SetKeyName(8, ResourceStrings2.cl(1477233747))
        Me.SetTreeImageList.Images.SetKeyName(9, ResourceStrings2.cl(1477233763))
        Me.SetTreeImageList.Images.SetKeyName(10, ResourceStrings2.cl(1477233806))
        Me.SetTreeImageList.Images.SetKeyName(11, ResourceStrings2.cl(1477233821))
        Me.SetTreeImageList.Images.SetKeyName(12, ResourceStrings2.cl(1477233810))
        Me.SetTreeImageList.Images.SetKeyName(13, ResourceStrings2.cl(1477233824))
        Me.SetTreeImageList.Images.SetKeyName(14, ResourceStrings2.cl(1477233846))
        Me.SetTreeImageList.Images.SetKeyName(15, ResourceStrings2.cl(1477233860))
        Me.SetTreeImageList.Images.SetKeyName(16, ResourceStrings2.cl(1477233876))
        Me.SetTreeImageList.Images.SetKeyName(17, ResourceStrings2.cl(1477233898))
        Me.SetTreeImageList.Images.SetKeyName(18, ResourceStrings2.cl(1477233912))
        Me.SetTreeImageList.Images.SetKeyName(19, ResourceStrings2.cl(1477233934))
        Me.SetTreeImageList.Images.SetKeyName(20, ResourceStrings2.cl(1477233948))
        Me.SetTreeImageList.Images.SetKeyName(21, ResourceStrings2.cl(1477233938))
        Me.SetTreeImageList.Images.SetKeyName(22, ResourceStrings2.cl(1477233952))
        Me.SetTreeImageList.Images.SetKeyName(23, ResourceStrings2.cl(1477233974))
        Me.SetTreeImageList.Images.SetKeyName(24, ResourceStrings2.cl(1477233988))
        Me.SetTreeImageList.Images.SetKeyName(25, ResourceStrings2.cl(1477234001))
        Me.SetTreeImageList.Images.SetKeyName(26, ResourceStrings2.cl(1477234023))
        Me.SetTreeImageList.Images.SetKeyName(27, ResourceStrings2.cl(1477234037))
        Me.SetTreeImageList.Images.SetKeyName(28, ResourceStrings2.cl(1477234059))
        Me.SetTreeImageList.Images.SetKeyName(29, ResourceStrings2.cl(1477234073))
        Me.SetTreeImageList.Images.SetKeyName(30, ResourceStrings2.cl(1477234088))
        Me.SetTreeImageList.Images.SetKeyName(31, ResourceStrings2.cl(1477234110))
        Me.SetTreeImageList.Images.SetKeyName(32, ResourceStrings2.cl(1477234125))
        '
        'SetMusicList
        '
        Me.SetMusicList.AllowDrop = True
        Me.SetMusicList.BackColor = System.Drawing.Color.NavajoWhite
        Me.SetMusicList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colfileName, Me.collength, Me.colLocation, Me.ColumnHeaderC, Me.SetFirstColumn, Me.SetSecondColumn, Me.SetThirdColumn, Me.SetFourthColumn, Me.SetFifthColumn, Me.SetSixthColumn})
        Me.SetMusicList.ContextMenuStrip = Me.SetListContextMenu
        Me.SetMusicList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SetMusicList.Font = New System.Drawing.Font(ResourceStrings2.cl(1477234142), 10.2!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SetMusicList.FullRowSelect = True
        Me.SetMusicList.GridLines = True
        Me.SetMusicList.HideSelection = False
        Me.SetMusicList.Location = New System.Drawing.Point(0, 0)
        Me.SetMusicList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetMusicList.Name = ResourceStrings2.cl(1477234130)
        Me.SetMusicList.Size = New System.Drawing.Size(407, 297)
        Me.SetMusicList.TabIndex = 1
        Me.SetMusicList.UseCompatibleStateImageBehavior = False
        '
        'colfileName
        '
        Me.colfileName.Text = ResourceStrings2.cl(1477234173)
        '
        'collength
        '
        Me.collength.DisplayIndex = 3
        Me.collength.Text = ResourceStrings2.cl(1477234189)
        '
        'colLocation
        '
        Me.colLocation.Text = ResourceStrings2.cl(1477234178)
        '
        'ColumnHeaderC
        '
        Me.ColumnHeaderC.DisplayIndex = 1
        Me.ColumnHeaderC.Text = ResourceStrings2.cl(1477234197)
        '
        'SetFirstColumn
        '
        Me.SetFirstColumn.Text = ResourceStrings2.cl(1477234212)
        '
        'SetSecondColumn
        '
        Me.SetSecondColumn.Text = ResourceStrings2.cl(1477234239)
        '
        'SetThirdColumn
        '
        Me.SetThirdColumn.Text = ResourceStrings2.cl(1477234227)
        '
        'SetFourthColumn
        '
        Me.SetFourthColumn.Text = ResourceStrings2.cl(1477234246)
        '
        'SetFifthColumn
        '
        Me.SetFifthColumn.Text = ResourceStrings2.cl(1477234258)
        '
        'SetSixthColumn
        '
        Me.SetSixthColumn.Text = ResourceStrings2.cl(1477234302)
        '
        'SetListContextMenu
        '
        Me.SetListContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.SetRemoveMenuItem, Me.MenuItemTwentyFive, Me.SetFirstSeparator, Me.SetExitMenuItem, Me.SetSecondSeparator, Me.SetOptionsMenuItem, Me.MenuSeparatorQ, Me.MenuItemS, Me.MenuSeparatorC, Me.MenuItemR})
        Me.SetListContextMenu.Name = "cmfolderlist"
        Me.SetListContextMenu.Size = New System.Drawing.Size(214, 172)
        '
        'SetRemoveMenuItem
        '
        Me.SetRemoveMenuItem.Name = ResourceStrings2.cl(1477234291)
        Me.SetRemoveMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.SetRemoveMenuItem.Text = "Add to a playlist"
        '
        'MenuItemTwentyFive
        '
        Me.MenuItemTwentyFive.Name = ResourceStrings2.cl(1477234324)
        Me.MenuItemTwentyFive.Size = New System.Drawing.Size(213, 24)
        Me.MenuItemTwentyFive.Text = ResourceStrings2.cl(1477234352)
        '
        'SetFirstSeparator
        '
        Me.SetFirstSeparator.Name = ResourceStrings2.cl(1477234397)
        Me.SetFirstSeparator.Size = New System.Drawing.Size(210, 6)
        '
        'SetExitMenuItem
        '
        Me.SetExitMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemTwentyFour, Me.SetAboutMenuItem, Me.SetUpdateMenuItem})
        Me.SetExitMenuItem.Name = ResourceStrings2.cl(1477234407)
        Me.SetExitMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.SetExitMenuItem.Text = "Browser"
        '
        'MenuItemTwentyFour
        '
        Me.MenuItemTwentyFour.Name = ResourceStrings2.cl(1477234440)
        Me.MenuItemTwentyFour.Size = New System.Drawing.Size(169, 24)
        Me.MenuItemTwentyFour.Text = "Clear playlist(s)"
        '
        'SetAboutMenuItem
        '
        Me.SetAboutMenuItem.Name = ResourceStrings2.cl(1477234449)
        Me.SetAboutMenuItem.Size = New System.Drawing.Size(169, 24)
        Me.SetAboutMenuItem.Text = "Create Playlist"
        '
        'SetUpdateMenuItem
        '
        Me.SetUpdateMenuItem.Name = ResourceStrings2.cl(1477234490)
        Me.SetUpdateMenuItem.Size = New System.Drawing.Size(169, 24)
        Me.SetUpdateMenuItem.Text = "Open new window"
        '
        'SetSecondSeparator
        '
        Me.SetSecondSeparator.Name = ResourceStrings2.cl(1477234499)
        Me.SetSecondSeparator.Size = New System.Drawing.Size(210, 6)
        '
        'SetOptionsMenuItem
        '
        Me.SetOptionsMenuItem.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.savePlaylistMenuItem, Me.saveSelectedMenuItem})
        Me.SetOptionsMenuItem.Name = ResourceStrings2.cl(1477234533)
        Me.SetOptionsMenuItem.Size = New System.Drawing.Size(213, 24)
        Me.SetOptionsMenuItem.Text = ResourceStrings2.cl(1477234574)
        '
        'savePlaylistMenuItem
        '
        Me.savePlaylistMenuItem.Name = ResourceStrings2.cl(1477234580)
        Me.savePlaylistMenuItem.Size = New System.Drawing.Size(176, 24)
        Me.savePlaylistMenuItem.Text = ResourceStrings2.cl(1477234612)
        '
        'saveSelectedMenuItem
        '
        Me.saveSelectedMenuItem.Name = ResourceStrings2.cl(1477234628)
        Me.saveSelectedMenuItem.Size = New System.Drawing.Size(176, 24)
        Me.saveSelectedMenuItem.Text = ResourceStrings2.cl(1477234657)
        '
        'MenuSeparatorQ
        '
        Me.MenuSeparatorQ.Name = ResourceStrings2.cl(1477232654)
        Me.MenuSeparatorQ.Size = New System.Drawing.Size(210, 6)
        '
        'MenuItemS
        '
        Me.MenuItemS.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemU})
        Me.MenuItemS.Name = ResourceStrings2.cl(1477232656)
        Me.MenuItemS.Size = New System.Drawing.Size(213, 24)
        Me.MenuItemS.Text = "Database Manager"
        '
        'MenuItemU
        '
        Me.MenuItemU.Name = ResourceStrings2.cl(1477232699)
        Me.MenuItemU.Size = New System.Drawing.Size(138, 24)
        Me.MenuItemU.Text = "Export to mp3"
        '
        'MenuSeparatorC
        '
        Me.MenuSeparatorC.Name = ResourceStrings2.cl(1477232731)
        Me.MenuSeparatorC.Size = New System.Drawing.Size(210, 6)
        '
        'MenuItemR
        '
        Me.MenuItemR.Name = ResourceStrings2.cl(1477232765)
        Me.MenuItemR.Size = New System.Drawing.Size(213, 24)
        Me.MenuItemR.Text = ResourceStrings2.cl(1477232768)
        '
        'WebBrowserPane
        '
        Me.WebBrowserPane.Location = New System.Drawing.Point(40, 39)
        Me.WebBrowserPane.Margin = New System.Windows.Forms.Padding(4)
        Me.WebBrowserPane.MinimumSize = New System.Drawing.Size(27, 25)
        Me.WebBrowserPane.Name = ResourceStrings2.cl(1477232788)
        Me.WebBrowserPane.Size = New System.Drawing.Size(115, 143)
        Me.WebBrowserPane.TabIndex = 10
        Me.WebBrowserPane.Url = New System.Uri(ResourceStrings2.cl(1477232806), System.UriKind.Absolute)
        Me.WebBrowserPane.Visible = False
        '
        'MainPanel
        '
        Me.MainPanel.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.MainPanel.BackColor = System.Drawing.Color.White
        Me.MainPanel.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.MainPanel.Controls.Add(Me.ToolStripSecondary)
        Me.MainPanel.Controls.Add(Me.SetStatusLabel)
        Me.MainPanel.Controls.Add(Me.balanceUpDown)
        Me.MainPanel.Controls.Add(Me.SetTitleLabel)
        Me.MainPanel.Controls.Add(Me.LabelN)
        Me.MainPanel.Controls.Add(Me.StatusLabel)
        Me.MainPanel.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MainPanel.Location = New System.Drawing.Point(0, 538)
        Me.MainPanel.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MainPanel.Name = ResourceStrings2.cl(1477232841)
        Me.MainPanel.Size = New System.Drawing.Size(784, 64)
        Me.MainPanel.TabIndex = 9
        '
        'ToolStripSecondary
        '
        Me.ToolStripSecondary.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ToolStripSecondary.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripButtonSix, Me.ToolStripButtonSeven, Me.ProgressBarMain, Me.ToolStripButtonEight, Me.ToolStripButtonNine, Me.ToolStripButtonTen, Me.ToolStripButtonEleven, Me.ToolStripButtonTwelve, Me.ToolStripButtonThirteen, Me.ToolStripButtonFourteen, Me.ToolStripButtonFifteen, Me.ToolStripButtonSixteen, Me.ProgressBarSecondary, Me.ToolStripLabelSecondary})
        Me.ToolStripSecondary.Location = New System.Drawing.Point(0, 30)
        Me.ToolStripSecondary.Name = ResourceStrings2.cl(1477232854)
        Me.ToolStripSecondary.Size = New System.Drawing.Size(780, 30)
        Me.ToolStripSecondary.TabIndex = 11
        Me.ToolStripSecondary.Text = ResourceStrings2.cl(1477235742)
        '
        'ToolStripButtonSix
        '
        Me.ToolStripButtonSix.BackColor = System.Drawing.Color.White
        Me.ToolStripButtonSix.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSix.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.ToolStripButtonSix.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSix.Name = ResourceStrings2.cl(1477232864)
        Me.ToolStripButtonSix.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonSix.Text = ResourceStrings2.cl(1477234996)
        Me.ToolStripButtonSix.ToolTipText = ResourceStrings2.cl(1477232910)
        '
        'ToolStripButtonSeven
        '
        Me.ToolStripButtonSeven.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSeven.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSeven.Name = ResourceStrings2.cl(1477232921)
        Me.ToolStripButtonSeven.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonSeven.ToolTipText = ResourceStrings2.cl(1477232935)
        '
        'ProgressBarMain
        '
        Me.ProgressBarMain.ForeColor = System.Drawing.Color.LawnGreen
        Me.ProgressBarMain.MarqueeAnimationSpeed = 1000
        Me.ProgressBarMain.Name = ResourceStrings2.cl(1477232944)
        Me.ProgressBarMain.Size = New System.Drawing.Size(160, 27)
        Me.ProgressBarMain.Step = 1
        Me.ProgressBarMain.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarMain.ToolTipText = ResourceStrings2.cl(1477232963)
        '
        'ToolStripButtonEight
        '
        Me.ToolStripButtonEight.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonEight.Image = CType(resources.GetObject(ResourceStrings2.cl(1477233002)), System.Drawing.Image)
        Me.ToolStripButtonEight.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonEight.Name = ResourceStrings2.cl(1477233036)
        Me.ToolStripButtonEight.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonEight.Text = ResourceStrings2.cl(1477233048)
        Me.ToolStripButtonEight.ToolTipText = ResourceStrings2.cl(1477233063)
        '
        'ToolStripButtonNine
        '
        Me.ToolStripButtonNine.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonNine.Image = CType(resources.GetObject(ResourceStrings2.cl(1477233074)), System.Drawing.Image)
        Me.ToolStripButtonNine.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonNine.Name = ResourceStrings2.cl(1477233115)
        Me.ToolStripButtonNine.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonNine.Text = ResourceStrings2.cl(1477233126)
        Me.ToolStripButtonNine.ToolTipText = ResourceStrings2.cl(1477233165)
        '
        'ToolStripButtonTen
        '
        Me.ToolStripButtonTen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTen.Image = CType(resources.GetObject(ResourceStrings2.cl(1477233178)), System.Drawing.Image)
        Me.ToolStripButtonTen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTen.Name = ResourceStrings2.cl(1477233187)
        Me.ToolStripButtonTen.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonTen.Text = ResourceStrings2.cl(1477233230)
        Me.ToolStripButtonTen.ToolTipText = ResourceStrings2.cl(1477233237)
        '
        'ToolStripButtonEleven
        '
        Me.ToolStripButtonEleven.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonEleven.Image = CType(resources.GetObject(ResourceStrings2.cl(1477233254)), System.Drawing.Image)
        Me.ToolStripButtonEleven.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonEleven.Name = ResourceStrings2.cl(1477233288)
        Me.ToolStripButtonEleven.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonEleven.Text = ResourceStrings2.cl(1477233300)
        Me.ToolStripButtonEleven.ToolTipText = ResourceStrings2.cl(1477233315)
        '
        'ToolStripButtonTwelve
        '
        Me.ToolStripButtonTwelve.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTwelve.Image = CType(resources.GetObject(ResourceStrings2.cl(1477233358)), System.Drawing.Image)
        Me.ToolStripButtonTwelve.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTwelve.Name = ResourceStrings2.cl(1477233388)
        Me.ToolStripButtonTwelve.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonTwelve.Text = ResourceStrings2.cl(1477233396)
        Me.ToolStripButtonTwelve.ToolTipText = ResourceStrings2.cl(1477233411)
        '
        'ToolStripButtonThirteen
        '
        Me.ToolStripButtonThirteen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonThirteen.Image = CType(resources.GetObject(ResourceStrings2.cl(1477233453)), System.Drawing.Image)
        Me.ToolStripButtonThirteen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonThirteen.Name = ResourceStrings2.cl(1477233458)
        Me.ToolStripButtonThirteen.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonThirteen.Text = ResourceStrings2.cl(1477233497)
        Me.ToolStripButtonThirteen.ToolTipText = ResourceStrings2.cl(1477233504)
        '
        'ToolStripButtonFourteen
        '
        Me.ToolStripButtonFourteen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonFourteen.Image = CType(resources.GetObject(ResourceStrings2.cl(1477233550)), System.Drawing.Image)
        Me.ToolStripButtonFourteen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFourteen.Name = ResourceStrings2.cl(1477233554)
        Me.ToolStripButtonFourteen.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonFourteen.Text = ResourceStrings2.cl(1477233592)
        Me.ToolStripButtonFourteen.ToolTipText = ResourceStrings2.cl(1477233607)
        '
        'ToolStripButtonFifteen
        '
        Me.ToolStripButtonFifteen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonFifteen.Image = CType(resources.GetObject(ResourceStrings2.cl(1477233645)), System.Drawing.Image)
        Me.ToolStripButtonFifteen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonFifteen.Name = ResourceStrings2.cl(1477233649)
        Me.ToolStripButtonFifteen.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonFifteen.Text = ResourceStrings2.cl(1477231647)
        Me.ToolStripButtonFifteen.ToolTipText = ResourceStrings2.cl(1477231655)
        '
        'ToolStripButtonSixteen
        '
        Me.ToolStripButtonSixteen.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonSixteen.Image = CType(resources.GetObject(ResourceStrings2.cl(1477231665)), System.Drawing.Image)
        Me.ToolStripButtonSixteen.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonSixteen.Name = ResourceStrings2.cl(1477231701)
        Me.ToolStripButtonSixteen.Size = New System.Drawing.Size(23, 27)
        Me.ToolStripButtonSixteen.Text = ResourceStrings2.cl(1477231715)
        '
        'ProgressBarSecondary
        '
        Me.ProgressBarSecondary.AutoToolTip = True
        Me.ProgressBarSecondary.ForeColor = System.Drawing.Color.Aquamarine
        Me.ProgressBarSecondary.Name = ResourceStrings2.cl(1477231729)
        Me.ProgressBarSecondary.Size = New System.Drawing.Size(60, 27)
        Me.ProgressBarSecondary.Step = 2
        Me.ProgressBarSecondary.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarSecondary.ToolTipText = ResourceStrings2.cl(1477231769)
        '
        'ToolStripLabelSecondary
        '
        Me.ToolStripLabelSecondary.Name = ResourceStrings2.cl(1477231790)
        Me.ToolStripLabelSecondary.Size = New System.Drawing.Size(107, 27)
        Me.ToolStripLabelSecondary.Text = ResourceStrings2.cl(1477231798)
        '
        'SetStatusLabel
        '
        Me.SetStatusLabel.AutoSize = True
        Me.SetStatusLabel.BackColor = System.Drawing.Color.White
        Me.SetStatusLabel.Location = New System.Drawing.Point(127, 11)
        Me.SetStatusLabel.Name = ResourceStrings2.cl(1477231838)
        Me.SetStatusLabel.Size = New System.Drawing.Size(0, 17)
        Me.SetStatusLabel.TabIndex = 8
        '
        'balanceUpDown
        '
        Me.balanceUpDown.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.balanceUpDown.BackColor = System.Drawing.Color.White
        Me.balanceUpDown.Location = New System.Drawing.Point(729, 6)
        Me.balanceUpDown.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.balanceUpDown.Maximum = New Decimal(New Integer() {10, 0, 0, 0})
        Me.balanceUpDown.Minimum = New Decimal(New Integer() {10, 0, 0, -2147483648})
        Me.balanceUpDown.Name = ResourceStrings2.cl(1477231846)
        Me.balanceUpDown.Size = New System.Drawing.Size(48, 22)
        Me.balanceUpDown.TabIndex = 22
        '
        'SetTitleLabel
        '
        Me.SetTitleLabel.AutoSize = True
        Me.SetTitleLabel.BackColor = System.Drawing.Color.White
        Me.SetTitleLabel.Location = New System.Drawing.Point(3, 11)
        Me.SetTitleLabel.Name = ResourceStrings2.cl(1477231862)
        Me.SetTitleLabel.Size = New System.Drawing.Size(0, 17)
        Me.SetTitleLabel.TabIndex = 7
        '
        'LabelN
        '
        Me.LabelN.AutoSize = True
        Me.LabelN.BackColor = System.Drawing.Color.White
        Me.LabelN.Location = New System.Drawing.Point(215, 11)
        Me.LabelN.Name = ResourceStrings2.cl(1477231900)
        Me.LabelN.Size = New System.Drawing.Size(0, 17)
        Me.LabelN.TabIndex = 6
        '
        'StatusLabel
        '
        Me.StatusLabel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.StatusLabel.AutoSize = True
        Me.StatusLabel.BackColor = System.Drawing.Color.White
        Me.StatusLabel.Location = New System.Drawing.Point(695, 8)
        Me.StatusLabel.Name = ResourceStrings2.cl(1477231891)
        Me.StatusLabel.Size = New System.Drawing.Size(34, 17)
        Me.StatusLabel.TabIndex = 20
        Me.StatusLabel.Text = ResourceStrings2.cl(1477231907)
        '
        'SetMainTabs
        '
        Me.SetMainTabs.Appearance = System.Windows.Forms.TabAppearance.FlatButtons
        Me.SetMainTabs.Controls.Add(Me.SetFirstTabPage)
        Me.SetMainTabs.Controls.Add(Me.TabPageHf)
        Me.SetMainTabs.Controls.Add(Me.SetSecondTabPage)
        Me.SetMainTabs.Controls.Add(Me.SetThirdTabPage)
        Me.SetMainTabs.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SetMainTabs.Location = New System.Drawing.Point(0, 32)
        Me.SetMainTabs.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetMainTabs.Name = ResourceStrings2.cl(1477231925)
        Me.SetMainTabs.SelectedIndex = 0
        Me.SetMainTabs.Size = New System.Drawing.Size(1209, 638)
        Me.SetMainTabs.TabIndex = 6
        '
        'SetFirstTabPage
        '
        Me.SetFirstTabPage.Controls.Add(Me.SetMainSplitter)
        Me.SetFirstTabPage.Location = New System.Drawing.Point(4, 28)
        Me.SetFirstTabPage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetFirstTabPage.Name = ResourceStrings2.cl(1477231943)
        Me.SetFirstTabPage.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetFirstTabPage.Size = New System.Drawing.Size(1201, 606)
        Me.SetFirstTabPage.TabIndex = 0
        Me.SetFirstTabPage.Text = ResourceStrings2.cl(1477231958)
        Me.SetFirstTabPage.UseVisualStyleBackColor = True
        '
        'TabPageHf
        '
        Me.TabPageHf.AutoScroll = True
        Me.TabPageHf.Controls.Add(Me.MainToolStrip)
        Me.TabPageHf.Controls.Add(Me.LabelB)
        Me.TabPageHf.Controls.Add(Me.LabelA)
        Me.TabPageHf.Controls.Add(Me.CheckBoxA)
        Me.TabPageHf.Controls.Add(Me.TrackBarB)
        Me.TabPageHf.Controls.Add(Me.TrackBarA)
        Me.TabPageHf.Controls.Add(Me.OptionsGroup)
        Me.TabPageHf.Controls.Add(Me.DriveTree)
        Me.TabPageHf.Controls.Add(Me.InfoLabelIj)
        Me.TabPageHf.Controls.Add(Me.FilterComboBox)
        Me.TabPageHf.Controls.Add(Me.InfoLabelIh)
        Me.TabPageHf.Controls.Add(Me.ListComboBox)
        Me.TabPageHf.Controls.Add(Me.InfoLabelId)
        Me.TabPageHf.Controls.Add(Me.InfoLabelIe)
        Me.TabPageHf.Controls.Add(Me.InfoLabelIg)
        Me.TabPageHf.Controls.Add(Me.DeviceComboBox)
        Me.TabPageHf.Controls.Add(Me.FormatComboBox)
        Me.TabPageHf.Controls.Add(Me.SelectionComboBox)
        Me.TabPageHf.Controls.Add(Me.StopCommandButton)
        Me.TabPageHf.Controls.Add(Me.LabelL)
        Me.TabPageHf.Controls.Add(Me.ButtonC)
        Me.TabPageHf.Controls.Add(Me.VolumeBar)
        Me.TabPageHf.Controls.Add(Me.StatusLabelHl)
        Me.TabPageHf.Controls.Add(Me.LabelM)
        Me.TabPageHf.Controls.Add(Me.StatusLabelHn)
        Me.TabPageHf.Controls.Add(Me.SeekBar)
        Me.TabPageHf.Controls.Add(Me.selectFolderButton)
        Me.TabPageHf.Controls.Add(Me.PathTextBox)
        Me.TabPageHf.Controls.Add(Me.StatusLabelHi)
        Me.TabPageHf.Controls.Add(Me.TrackList)
        Me.TabPageHf.Location = New System.Drawing.Point(4, 28)
        Me.TabPageHf.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabPageHf.Name = ResourceStrings2.cl(1477231968)
        Me.TabPageHf.Size = New System.Drawing.Size(1201, 606)
        Me.TabPageHf.TabIndex = 3
        Me.TabPageHf.Text = ResourceStrings2.cl(1477231989)
        Me.TabPageHf.UseVisualStyleBackColor = True
        '
        'MainToolStrip
        '
        Me.MainToolStrip.BackColor = System.Drawing.SystemColors.ActiveBorder
        Me.MainToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.driveLabel, Me.cdRomComboBox, Me.getFilesButton, Me.selectAllFilesButton, Me.clearAllSelectedButton, Me.clearListFilesButton, Me.ripFilesButton, Me.SecondSeparator, Me.stopRippingButton, Me.TitleLabel})
        Me.MainToolStrip.Location = New System.Drawing.Point(0, 0)
        Me.MainToolStrip.Name = ResourceStrings2.cl(1477232010)
        Me.MainToolStrip.Size = New System.Drawing.Size(1201, 28)
        Me.MainToolStrip.TabIndex = 44
        Me.MainToolStrip.Text = ResourceStrings2.cl(1477232021)
        '
        'driveLabel
        '
        Me.driveLabel.Name = ResourceStrings2.cl(1477232038)
        Me.driveLabel.Size = New System.Drawing.Size(111, 25)
        Me.driveLabel.Text = ResourceStrings2.cl(1477232074)
        Me.driveLabel.ToolTipText = ResourceStrings2.cl(1477232082)
        '
        'cdRomComboBox
        '
        Me.cdRomComboBox.Name = ResourceStrings2.cl(1477232128)
        Me.cdRomComboBox.Size = New System.Drawing.Size(160, 28)
        '
        'getFilesButton
        '
        Me.getFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.getFilesButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477232168)), System.Drawing.Image)
        Me.getFilesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.getFilesButton.Name = ResourceStrings2.cl(1477232201)
        Me.getFilesButton.Size = New System.Drawing.Size(23, 25)
        Me.getFilesButton.Text = ResourceStrings2.cl(1477234996)
        Me.getFilesButton.ToolTipText = ResourceStrings2.cl(1477232236)
        '
        'selectAllFilesButton
        '
        Me.selectAllFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.selectAllFilesButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477232240)), System.Drawing.Image)
        Me.selectAllFilesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selectAllFilesButton.Name = ResourceStrings2.cl(1477232303)
        Me.selectAllFilesButton.Size = New System.Drawing.Size(23, 25)
        Me.selectAllFilesButton.Text = ResourceStrings2.cl(1477234996)
        Me.selectAllFilesButton.ToolTipText = ResourceStrings2.cl(1477232328)
        '
        'clearAllSelectedButton
        '
        Me.clearAllSelectedButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.clearAllSelectedButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477232367)), System.Drawing.Image)
        Me.clearAllSelectedButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.clearAllSelectedButton.Name = ResourceStrings2.cl(1477232384)
        Me.clearAllSelectedButton.Size = New System.Drawing.Size(23, 25)
        Me.clearAllSelectedButton.Text = ResourceStrings2.cl(1477234996)
        Me.clearAllSelectedButton.ToolTipText = ResourceStrings2.cl(1477232419)
        '
        'clearListFilesButton
        '
        Me.clearListFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.clearListFilesButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477232494)), System.Drawing.Image)
        Me.clearListFilesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.clearListFilesButton.Name = ResourceStrings2.cl(1477232517)
        Me.clearListFilesButton.Size = New System.Drawing.Size(23, 25)
        Me.clearListFilesButton.Text = ResourceStrings2.cl(1477234996)
        Me.clearListFilesButton.ToolTipText = ResourceStrings2.cl(1477232550)
        '
        'ripFilesButton
        '
        Me.ripFilesButton.BackColor = System.Drawing.SystemColors.Control
        Me.ripFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ripFilesButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477232598)), System.Drawing.Image)
        Me.ripFilesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ripFilesButton.Name = ResourceStrings2.cl(1477232631)
        Me.ripFilesButton.Size = New System.Drawing.Size(23, 25)
        Me.ripFilesButton.Text = ResourceStrings2.cl(1477234996)
        Me.ripFilesButton.ToolTipText = ResourceStrings2.cl(1477230618)
        '
        'SecondSeparator
        '
        Me.SecondSeparator.Name = ResourceStrings2.cl(1477230650)
        Me.SecondSeparator.Size = New System.Drawing.Size(6, 28)
        '
        'stopRippingButton
        '
        Me.stopRippingButton.BackColor = System.Drawing.Color.Red
        Me.stopRippingButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.stopRippingButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477230685)), System.Drawing.Image)
        Me.stopRippingButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.stopRippingButton.Name = ResourceStrings2.cl(1477230713)
        Me.stopRippingButton.Size = New System.Drawing.Size(23, 25)
        Me.stopRippingButton.Text = ResourceStrings2.cl(1477234996)
        Me.stopRippingButton.ToolTipText = ResourceStrings2.cl(1477230751)
        '
        'TitleLabel
        '
        Me.TitleLabel.Name = ResourceStrings2.cl(1477230772)
        Me.TitleLabel.Size = New System.Drawing.Size(0, 25)
        Me.TitleLabel.ToolTipText = ResourceStrings2.cl(1477230790)
        '
        'LabelB
        '
        Me.LabelB.AutoSize = True
        Me.LabelB.Location = New System.Drawing.Point(847, 231)
        Me.LabelB.Name = ResourceStrings2.cl(1477230845)
        Me.LabelB.Size = New System.Drawing.Size(16, 17)
        Me.LabelB.TabIndex = 41
        Me.LabelB.Text = ResourceStrings2.cl(1477230857)
        '
        'LabelA
        '
        Me.LabelA.AutoSize = True
        Me.LabelA.Location = New System.Drawing.Point(944, 121)
        Me.LabelA.Name = ResourceStrings2.cl(1477230849)
        Me.LabelA.Size = New System.Drawing.Size(16, 17)
        Me.LabelA.TabIndex = 40
        Me.LabelA.Text = ResourceStrings2.cl(1477230857)
        '
        'CheckBoxA
        '
        Me.CheckBoxA.AutoSize = True
        Me.CheckBoxA.Enabled = False
        Me.CheckBoxA.Location = New System.Drawing.Point(117, 524)
        Me.CheckBoxA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CheckBoxA.Name = ResourceStrings2.cl(1477230894)
        Me.CheckBoxA.Size = New System.Drawing.Size(58, 21)
        Me.CheckBoxA.TabIndex = 39
        Me.CheckBoxA.Text = ResourceStrings2.cl(1477230883)
        Me.CheckBoxA.UseVisualStyleBackColor = True
        Me.CheckBoxA.Visible = False
        '
        'TrackBarB
        '
        Me.TrackBarB.AutoSize = False
        Me.TrackBarB.Enabled = False
        Me.TrackBarB.Location = New System.Drawing.Point(1124, 564)
        Me.TrackBarB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TrackBarB.Name = ResourceStrings2.cl(1477230901)
        Me.TrackBarB.Size = New System.Drawing.Size(56, 33)
        Me.TrackBarB.TabIndex = 38
        Me.TrackBarB.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBarB.Visible = False
        '
        'TrackBarA
        '
        Me.TrackBarA.AutoSize = False
        Me.TrackBarA.Enabled = False
        Me.TrackBarA.Location = New System.Drawing.Point(81, 489)
        Me.TrackBarA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TrackBarA.Name = ResourceStrings2.cl(1477230917)
        Me.TrackBarA.Size = New System.Drawing.Size(56, 33)
        Me.TrackBarA.TabIndex = 37
        Me.TrackBarA.TickStyle = System.Windows.Forms.TickStyle.TopLeft
        Me.TrackBarA.Visible = False
        '
        'OptionsGroup
        '
        Me.OptionsGroup.Controls.Add(Me.RepeatRadio)
        Me.OptionsGroup.Controls.Add(Me.OptionRadioA)
        Me.OptionsGroup.Controls.Add(Me.OptionRadioB)
        Me.OptionsGroup.Enabled = False
        Me.OptionsGroup.Location = New System.Drawing.Point(369, 529)
        Me.OptionsGroup.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OptionsGroup.Name = ResourceStrings2.cl(1477230933)
        Me.OptionsGroup.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OptionsGroup.Size = New System.Drawing.Size(48, 63)
        Me.OptionsGroup.TabIndex = 36
        Me.OptionsGroup.TabStop = False
        Me.OptionsGroup.Text = ResourceStrings2.cl(1477230951)
        Me.OptionsGroup.Visible = False
        '
        'RepeatRadio
        '
        Me.RepeatRadio.AutoSize = True
        Me.RepeatRadio.Location = New System.Drawing.Point(307, 23)
        Me.RepeatRadio.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.RepeatRadio.Name = ResourceStrings2.cl(1477230988)
        Me.RepeatRadio.Size = New System.Drawing.Size(67, 21)
        Me.RepeatRadio.TabIndex = 2
        Me.RepeatRadio.TabStop = True
        Me.RepeatRadio.Text = ResourceStrings2.cl(1477231004)
        Me.RepeatRadio.UseVisualStyleBackColor = False
        '
        'OptionRadioA
        '
        Me.OptionRadioA.AutoSize = True
        Me.OptionRadioA.Location = New System.Drawing.Point(141, 22)
        Me.OptionRadioA.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OptionRadioA.Name = ResourceStrings2.cl(1477230992)
        Me.OptionRadioA.Size = New System.Drawing.Size(60, 21)
        Me.OptionRadioA.TabIndex = 1
        Me.OptionRadioA.TabStop = True
        Me.OptionRadioA.Text = ResourceStrings2.cl(1477231008)
        Me.OptionRadioA.UseVisualStyleBackColor = True
        '
        'OptionRadioB
        '
        Me.OptionRadioB.AutoSize = True
        Me.OptionRadioB.Location = New System.Drawing.Point(7, 22)
        Me.OptionRadioB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OptionRadioB.Name = ResourceStrings2.cl(1477231034)
        Me.OptionRadioB.Size = New System.Drawing.Size(96, 21)
        Me.OptionRadioB.TabIndex = 0
        Me.OptionRadioB.TabStop = True
        Me.OptionRadioB.Text = ResourceStrings2.cl(1477231051)
        Me.OptionRadioB.UseVisualStyleBackColor = True
        '
        'DriveTree
        '
        Me.DriveTree.Enabled = False
        Me.DriveTree.Location = New System.Drawing.Point(791, 527)
        Me.DriveTree.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DriveTree.Name = ResourceStrings2.cl(1477231066)
        Me.DriveTree.Size = New System.Drawing.Size(307, 22)
        Me.DriveTree.TabIndex = 35
        Me.DriveTree.Visible = False
        '
        'InfoLabelIj
        '
        Me.InfoLabelIj.AutoSize = True
        Me.InfoLabelIj.Enabled = False
        Me.InfoLabelIj.Location = New System.Drawing.Point(1055, 574)
        Me.InfoLabelIj.Name = ResourceStrings2.cl(1477231083)
        Me.InfoLabelIj.Size = New System.Drawing.Size(52, 17)
        Me.InfoLabelIj.TabIndex = 34
        Me.InfoLabelIj.Text = ResourceStrings2.cl(1477231092)
        Me.InfoLabelIj.Visible = False
        '
        'FilterComboBox
        '
        Me.FilterComboBox.Enabled = False
        Me.FilterComboBox.FormattingEnabled = True
        Me.FilterComboBox.Items.AddRange(New Object() {ResourceStrings2.cl(1477231114), ResourceStrings2.cl(1477231106), ResourceStrings2.cl(1477231130), ResourceStrings2.cl(1477231122), ResourceStrings2.cl(1477231146), ResourceStrings2.cl(1477231138), ResourceStrings2.cl(1477231162), ResourceStrings2.cl(1477231154), ResourceStrings2.cl(1477231178)})
        Me.FilterComboBox.Location = New System.Drawing.Point(1129, 491)
        Me.FilterComboBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FilterComboBox.Name = ResourceStrings2.cl(1477231170)
        Me.FilterComboBox.Size = New System.Drawing.Size(47, 24)
        Me.FilterComboBox.TabIndex = 33
        Me.FilterComboBox.Visible = False
        '
        'InfoLabelIh
        '
        Me.InfoLabelIh.AutoSize = True
        Me.InfoLabelIh.Enabled = False
        Me.InfoLabelIh.Location = New System.Drawing.Point(16, 492)
        Me.InfoLabelIh.Name = ResourceStrings2.cl(1477231215)
        Me.InfoLabelIh.Size = New System.Drawing.Size(58, 17)
        Me.InfoLabelIh.TabIndex = 32
        Me.InfoLabelIh.Text = ResourceStrings2.cl(1477231229)
        Me.InfoLabelIh.Visible = False
        '
        'ListComboBox
        '
        Me.ListComboBox.Enabled = False
        Me.ListComboBox.FormattingEnabled = True
        Me.ListComboBox.Items.AddRange(New Object() {ResourceStrings2.cl(1477231244), ResourceStrings2.cl(1477231237), ResourceStrings2.cl(1477231262), ResourceStrings2.cl(1477231255), ResourceStrings2.cl(1477231272), ResourceStrings2.cl(1477231265), ResourceStrings2.cl(1477231290), ResourceStrings2.cl(1477231283), ResourceStrings2.cl(1477231301), ResourceStrings2.cl(1477231327), ResourceStrings2.cl(1477231313), ResourceStrings2.cl(1477231339), ResourceStrings2.cl(1477231357), ResourceStrings2.cl(1477231351)})
        Me.ListComboBox.Location = New System.Drawing.Point(163, 489)
        Me.ListComboBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ListComboBox.Name = ResourceStrings2.cl(1477231369)
        Me.ListComboBox.Size = New System.Drawing.Size(47, 24)
        Me.ListComboBox.TabIndex = 31
        Me.ListComboBox.Visible = False
        '
        'InfoLabelId
        '
        Me.InfoLabelId.AutoSize = True
        Me.InfoLabelId.Enabled = False
        Me.InfoLabelId.Location = New System.Drawing.Point(40, 562)
        Me.InfoLabelId.Name = ResourceStrings2.cl(1477231386)
        Me.InfoLabelId.Size = New System.Drawing.Size(52, 17)
        Me.InfoLabelId.TabIndex = 30
        Me.InfoLabelId.Text = ResourceStrings2.cl(1477231400)
        Me.InfoLabelId.Visible = False
        '
        'InfoLabelIe
        '
        Me.InfoLabelIe.AutoSize = True
        Me.InfoLabelIe.Enabled = False
        Me.InfoLabelIe.Location = New System.Drawing.Point(25, 529)
        Me.InfoLabelIe.Name = ResourceStrings2.cl(1477231421)
        Me.InfoLabelIe.Size = New System.Drawing.Size(48, 17)
        Me.InfoLabelIe.TabIndex = 29
        Me.InfoLabelIe.Text = ResourceStrings2.cl(1477231410)
        Me.InfoLabelIe.Visible = False
        '
        'InfoLabelIg
        '
        Me.InfoLabelIg.AutoSize = True
        Me.InfoLabelIg.Location = New System.Drawing.Point(275, 529)
        Me.InfoLabelIg.Name = ResourceStrings2.cl(1477231430)
        Me.InfoLabelIg.Size = New System.Drawing.Size(87, 17)
        Me.InfoLabelIg.TabIndex = 28
        Me.InfoLabelIg.Text = ResourceStrings2.cl(1477231451)
        Me.InfoLabelIg.Visible = False
        '
        'DeviceComboBox
        '
        Me.DeviceComboBox.Enabled = False
        Me.DeviceComboBox.FormattingEnabled = True
        Me.DeviceComboBox.Location = New System.Drawing.Point(187, 559)
        Me.DeviceComboBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DeviceComboBox.Name = ResourceStrings2.cl(1477231462)
        Me.DeviceComboBox.Size = New System.Drawing.Size(51, 24)
        Me.DeviceComboBox.TabIndex = 21
        Me.DeviceComboBox.Visible = False
        '
        'FormatComboBox
        '
        Me.FormatComboBox.FormattingEnabled = True
        Me.FormatComboBox.Location = New System.Drawing.Point(187, 519)
        Me.FormatComboBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FormatComboBox.Name = ResourceStrings2.cl(1477231473)
        Me.FormatComboBox.Size = New System.Drawing.Size(51, 24)
        Me.FormatComboBox.TabIndex = 20
        Me.FormatComboBox.Visible = False
        '
        'SelectionComboBox
        '
        Me.SelectionComboBox.Enabled = False
        Me.SelectionComboBox.FormattingEnabled = True
        Me.SelectionComboBox.Items.AddRange(New Object() {ResourceStrings2.cl(1477231488), ResourceStrings2.cl(1477231051), ResourceStrings2.cl(1477231510), ResourceStrings2.cl(1477231544)})
        Me.SelectionComboBox.Location = New System.Drawing.Point(324, 550)
        Me.SelectionComboBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SelectionComboBox.Name = ResourceStrings2.cl(1477231561)
        Me.SelectionComboBox.Size = New System.Drawing.Size(37, 24)
        Me.SelectionComboBox.TabIndex = 19
        Me.SelectionComboBox.Visible = False
        '
        'StopCommandButton
        '
        Me.StopCommandButton.Enabled = False
        Me.StopCommandButton.Location = New System.Drawing.Point(995, 498)
        Me.StopCommandButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.StopCommandButton.Name = ResourceStrings2.cl(1477231578)
        Me.StopCommandButton.Size = New System.Drawing.Size(88, 23)
        Me.StopCommandButton.TabIndex = 18
        Me.StopCommandButton.Text = ResourceStrings2.cl(1477231592)
        Me.StopCommandButton.UseVisualStyleBackColor = True
        Me.StopCommandButton.Visible = False
        '
        'LabelL
        '
        Me.LabelL.AutoSize = True
        Me.LabelL.Enabled = False
        Me.LabelL.Location = New System.Drawing.Point(800, 501)
        Me.LabelL.Name = ResourceStrings2.cl(1477231615)
        Me.LabelL.Size = New System.Drawing.Size(105, 17)
        Me.LabelL.TabIndex = 17
        Me.LabelL.Text = ResourceStrings2.cl(1477245964)
        Me.LabelL.Visible = False
        '
        'ButtonC
        '
        Me.ButtonC.Enabled = False
        Me.ButtonC.Location = New System.Drawing.Point(949, 498)
        Me.ButtonC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ButtonC.Name = ResourceStrings2.cl(1477245978)
        Me.ButtonC.Size = New System.Drawing.Size(39, 23)
        Me.ButtonC.TabIndex = 16
        Me.ButtonC.Text = ResourceStrings2.cl(1477245992)
        Me.ButtonC.UseVisualStyleBackColor = True
        Me.ButtonC.Visible = False
        '
        'VolumeBar
        '
        Me.VolumeBar.Location = New System.Drawing.Point(545, 151)
        Me.VolumeBar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.VolumeBar.Name = ResourceStrings2.cl(1477245987)
        Me.VolumeBar.Size = New System.Drawing.Size(471, 23)
        Me.VolumeBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.VolumeBar.TabIndex = 15
        '
        'StatusLabelHl
        '
        Me.StatusLabelHl.AutoSize = True
        Me.StatusLabelHl.Location = New System.Drawing.Point(541, 121)
        Me.StatusLabelHl.Name = ResourceStrings2.cl(1477246028)
        Me.StatusLabelHl.Size = New System.Drawing.Size(39, 17)
        Me.StatusLabelHl.TabIndex = 14
        Me.StatusLabelHl.Text = ResourceStrings2.cl(1477246017)
        '
        'LabelM
        '
        Me.LabelM.AutoSize = True
        Me.LabelM.Location = New System.Drawing.Point(581, 231)
        Me.LabelM.Name = ResourceStrings2.cl(1477246036)
        Me.LabelM.Size = New System.Drawing.Size(166, 17)
        Me.LabelM.TabIndex = 12
        Me.LabelM.Text = ResourceStrings2.cl(1477246057)
        '
        'StatusLabelHn
        '
        Me.StatusLabelHn.AutoSize = True
        Me.StatusLabelHn.Location = New System.Drawing.Point(523, 76)
        Me.StatusLabelHn.Name = ResourceStrings2.cl(1477246088)
        Me.StatusLabelHn.Size = New System.Drawing.Size(165, 17)
        Me.StatusLabelHn.TabIndex = 11
        Me.StatusLabelHn.Text = ResourceStrings2.cl(1477246111)
        '
        'SeekBar
        '
        Me.SeekBar.Location = New System.Drawing.Point(545, 192)
        Me.SeekBar.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SeekBar.Name = ResourceStrings2.cl(1477246142)
        Me.SeekBar.Size = New System.Drawing.Size(471, 23)
        Me.SeekBar.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.SeekBar.TabIndex = 10
        '
        'selectFolderButton
        '
        Me.selectFolderButton.Enabled = False
        Me.selectFolderButton.Location = New System.Drawing.Point(400, 489)
        Me.selectFolderButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.selectFolderButton.Name = ResourceStrings2.cl(1477246159)
        Me.selectFolderButton.Size = New System.Drawing.Size(27, 23)
        Me.selectFolderButton.TabIndex = 8
        Me.selectFolderButton.Text = ResourceStrings2.cl(1477245992)
        Me.selectFolderButton.UseVisualStyleBackColor = True
        Me.selectFolderButton.Visible = False
        '
        'PathTextBox
        '
        Me.PathTextBox.Enabled = False
        Me.PathTextBox.Location = New System.Drawing.Point(332, 489)
        Me.PathTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.PathTextBox.Name = ResourceStrings2.cl(1477246170)
        Me.PathTextBox.Size = New System.Drawing.Size(61, 22)
        Me.PathTextBox.TabIndex = 7
        Me.PathTextBox.Visible = False
        '
        'StatusLabelHi
        '
        Me.StatusLabelHi.AutoSize = True
        Me.StatusLabelHi.Enabled = False
        Me.StatusLabelHi.Location = New System.Drawing.Point(217, 492)
        Me.StatusLabelHi.Name = ResourceStrings2.cl(1477246176)
        Me.StatusLabelHi.Size = New System.Drawing.Size(98, 17)
        Me.StatusLabelHi.TabIndex = 6
        Me.StatusLabelHi.Text = ResourceStrings2.cl(1477246221)
        Me.StatusLabelHi.Visible = False
        '
        'TrackList
        '
        Me.TrackList.AllowDrop = True
        Me.TrackList.CheckBoxes = True
        Me.TrackList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.colchkrip, Me.coltrackname, Me.ColumnTrackNameHw, Me.colfext, Me.coltag, Me.ColumnHeaderD, Me.ColumnHeaderB})
        Me.TrackList.Location = New System.Drawing.Point(9, 76)
        Me.TrackList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TrackList.Name = ResourceStrings2.cl(1477246233)
        Me.TrackList.Size = New System.Drawing.Size(487, 389)
        Me.TrackList.TabIndex = 3
        Me.TrackList.UseCompatibleStateImageBehavior = False
        '
        'colchkrip
        '
        Me.colchkrip.Text = ResourceStrings2.cl(1477246247)
        '
        'coltrackname
        '
        Me.coltrackname.Text = ResourceStrings2.cl(1477246265)
        '
        'ColumnTrackNameHw
        '
        Me.ColumnTrackNameHw.Text = ResourceStrings2.cl(1477246282)
        '
        'colfext
        '
        Me.colfext.Text = ResourceStrings2.cl(1477246297)
        '
        'coltag
        '
        Me.coltag.Text = ResourceStrings2.cl(1477246318)
        '
        'ColumnHeaderD
        '
        Me.ColumnHeaderD.Text = ResourceStrings2.cl(1477234302)
        '
        'ColumnHeaderB
        '
        Me.ColumnHeaderB.Text = ResourceStrings2.cl(1477246306)
        '
        'SetSecondTabPage
        '
        Me.SetSecondTabPage.AutoScroll = True
        Me.SetSecondTabPage.Controls.Add(Me.DurationLabel)
        Me.SetSecondTabPage.Controls.Add(Me.InfoLabel)
        Me.SetSecondTabPage.Controls.Add(Me.FolderTree)
        Me.SetSecondTabPage.Controls.Add(Me.FileList)
        Me.SetSecondTabPage.Controls.Add(Me.ProgressBarB)
        Me.SetSecondTabPage.Controls.Add(Me.LabelK)
        Me.SetSecondTabPage.Controls.Add(Me.StatusTextLabel)
        Me.SetSecondTabPage.Controls.Add(Me.LabelJ)
        Me.SetSecondTabPage.Controls.Add(Me.CdToolStrip)
        Me.SetSecondTabPage.Controls.Add(Me.LabelI)
        Me.SetSecondTabPage.Controls.Add(Me.GroupBoxA)
        Me.SetSecondTabPage.Controls.Add(Me.LabelC)
        Me.SetSecondTabPage.Controls.Add(Me.LabelD)
        Me.SetSecondTabPage.Controls.Add(Me.ProgressBarC)
        Me.SetSecondTabPage.Controls.Add(Me.LabelE)
        Me.SetSecondTabPage.Controls.Add(Me.TextBoxA)
        Me.SetSecondTabPage.Controls.Add(Me.LabelH)
        Me.SetSecondTabPage.Controls.Add(Me.LabelG)
        Me.SetSecondTabPage.Controls.Add(Me.LabelF)
        Me.SetSecondTabPage.Location = New System.Drawing.Point(4, 28)
        Me.SetSecondTabPage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetSecondTabPage.Name = ResourceStrings2.cl(1477246326)
        Me.SetSecondTabPage.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetSecondTabPage.Size = New System.Drawing.Size(1201, 606)
        Me.SetSecondTabPage.TabIndex = 1
        Me.SetSecondTabPage.Text = ResourceStrings2.cl(1477246340)
        Me.SetSecondTabPage.UseVisualStyleBackColor = True
        '
        'DurationLabel
        '
        Me.DurationLabel.AutoSize = True
        Me.DurationLabel.Location = New System.Drawing.Point(18, 97)
        Me.DurationLabel.Name = ResourceStrings2.cl(1477246367)
        Me.DurationLabel.Size = New System.Drawing.Size(108, 17)
        Me.DurationLabel.TabIndex = 49
        Me.DurationLabel.Text = ResourceStrings2.cl(1477246380)
        '
        'InfoLabel
        '
        Me.InfoLabel.AutoSize = True
        Me.InfoLabel.Location = New System.Drawing.Point(42, 403)
        Me.InfoLabel.Name = ResourceStrings2.cl(1477246393)
        Me.InfoLabel.Size = New System.Drawing.Size(105, 17)
        Me.InfoLabel.TabIndex = 51
        Me.InfoLabel.Text = ResourceStrings2.cl(1477246410)
        '
        'FolderTree
        '
        Me.FolderTree.ContextMenuStrip = Me.MediaContextMenu
        Me.FolderTree.ImageIndex = 0
        Me.FolderTree.ImageList = Me.SetTreeImageList
        Me.FolderTree.Location = New System.Drawing.Point(16, 119)
        Me.FolderTree.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FolderTree.Name = ResourceStrings2.cl(1477246418)
        Me.FolderTree.SelectedImageIndex = 0
        Me.FolderTree.Size = New System.Drawing.Size(289, 220)
        Me.FolderTree.TabIndex = 36
        '
        'MediaContextMenu
        '
        Me.MediaContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.FileMenuItem, Me.MenuItemTwentySix})
        Me.MediaContextMenu.Name = ResourceStrings2.cl(1477246433)
        Me.MediaContextMenu.Size = New System.Drawing.Size(202, 52)
        '
        'FileMenuItem
        '
        Me.FileMenuItem.Name = ResourceStrings2.cl(1477246468)
        Me.FileMenuItem.Size = New System.Drawing.Size(201, 24)
        Me.FileMenuItem.Text = ResourceStrings2.cl(1477246498)
        '
        'MenuItemTwentySix
        '
        Me.MenuItemTwentySix.Name = ResourceStrings2.cl(1477246538)
        Me.MenuItemTwentySix.Size = New System.Drawing.Size(201, 24)
        Me.MenuItemTwentySix.Text = ResourceStrings2.cl(1477246570)
        '
        'FileList
        '
        Me.FileList.AllowDrop = True
        Me.FileList.CheckBoxes = True
        Me.FileList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2, Me.ColumnHeaderA, Me.ColumnHeader4})
        Me.FileList.FullRowSelect = True
        Me.FileList.Location = New System.Drawing.Point(328, 119)
        Me.FileList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FileList.Name = ResourceStrings2.cl(1477246585)
        Me.FileList.Size = New System.Drawing.Size(262, 220)
        Me.FileList.TabIndex = 37
        Me.FileList.UseCompatibleStateImageBehavior = False
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = ResourceStrings2.cl(1477234173)
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = ResourceStrings2.cl(1477234197)
        '
        'ColumnHeaderA
        '
        Me.ColumnHeaderA.Text = ResourceStrings2.cl(1477246601)
        '
        'ColumnHeader4
        '
        Me.ColumnHeader4.Text = ResourceStrings2.cl(1477234212)
        '
        'ProgressBarB
        '
        Me.ProgressBarB.Location = New System.Drawing.Point(18, 502)
        Me.ProgressBarB.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ProgressBarB.Name = ResourceStrings2.cl(1477246616)
        Me.ProgressBarB.Size = New System.Drawing.Size(287, 23)
        Me.ProgressBarB.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarB.TabIndex = 47
        '
        'LabelK
        '
        Me.LabelK.AutoSize = True
        Me.LabelK.Location = New System.Drawing.Point(325, 99)
        Me.LabelK.Name = ResourceStrings2.cl(1477246649)
        Me.LabelK.Size = New System.Drawing.Size(91, 17)
        Me.LabelK.TabIndex = 50
        Me.LabelK.Text = ResourceStrings2.cl(1477246670)
        '
        'StatusTextLabel
        '
        Me.StatusTextLabel.AutoSize = True
        Me.StatusTextLabel.Location = New System.Drawing.Point(18, 50)
        Me.StatusTextLabel.Name = ResourceStrings2.cl(1477246680)
        Me.StatusTextLabel.Size = New System.Drawing.Size(535, 17)
        Me.StatusTextLabel.TabIndex = 48
        Me.StatusTextLabel.Text = ResourceStrings2.cl(1477246701)
        '
        'LabelJ
        '
        Me.LabelJ.AutoSize = True
        Me.LabelJ.Location = New System.Drawing.Point(18, 434)
        Me.LabelJ.Name = ResourceStrings2.cl(1477246775)
        Me.LabelJ.Size = New System.Drawing.Size(0, 17)
        Me.LabelJ.TabIndex = 46
        '
        'CdToolStrip
        '
        Me.CdToolStrip.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.burnDriveLabel, Me.burnCdComboBox, Me.ToolStripButtonTwentyFive, Me.ToolStripButtonTwentyThree, Me.selectAllBurnFilesButton, Me.ToolStripButtonTwentyFour, Me.clearFileListButton, Me.fileSizesLabel, Me.checkFileSizeButton, Me.EjectButton, Me.FirstSeparator, Me.burnSelectedButton, Me.ThirdSeparator, Me.FourthSeparator, Me.FifthSeparator, Me.SixthSeparator, Me.SeekForwardButton, Me.StatusToolStripLabel, Me.AboutButton})
        Me.CdToolStrip.LayoutStyle = System.Windows.Forms.ToolStripLayoutStyle.HorizontalStackWithOverflow
        Me.CdToolStrip.Location = New System.Drawing.Point(3, 2)
        Me.CdToolStrip.Name = ResourceStrings2.cl(1477246808)
        Me.CdToolStrip.Size = New System.Drawing.Size(1195, 28)
        Me.CdToolStrip.TabIndex = 40
        Me.CdToolStrip.Text = ResourceStrings2.cl(1477235742)
        '
        'burnDriveLabel
        '
        Me.burnDriveLabel.Name = ResourceStrings2.cl(1477246820)
        Me.burnDriveLabel.Size = New System.Drawing.Size(95, 25)
        Me.burnDriveLabel.Text = ResourceStrings2.cl(1477246835)
        '
        'burnCdComboBox
        '
        Me.burnCdComboBox.Name = ResourceStrings2.cl(1477246872)
        Me.burnCdComboBox.Size = New System.Drawing.Size(121, 28)
        '
        'ToolStripButtonTwentyFive
        '
        Me.ToolStripButtonTwentyFive.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTwentyFive.Image = CType(resources.GetObject(ResourceStrings2.cl(1477246881)), System.Drawing.Image)
        Me.ToolStripButtonTwentyFive.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTwentyFive.Name = ResourceStrings2.cl(1477246920)
        Me.ToolStripButtonTwentyFive.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButtonTwentyFive.Text = ResourceStrings2.cl(1477234996)
        Me.ToolStripButtonTwentyFive.ToolTipText = ResourceStrings2.cl(1477246937)
        '
        'ToolStripButtonTwentyThree
        '
        Me.ToolStripButtonTwentyThree.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTwentyThree.Image = CType(resources.GetObject(ResourceStrings2.cl(1477246974)), System.Drawing.Image)
        Me.ToolStripButtonTwentyThree.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTwentyThree.Name = ResourceStrings2.cl(1477244955)
        Me.ToolStripButtonTwentyThree.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButtonTwentyThree.Text = ResourceStrings2.cl(1477234996)
        Me.ToolStripButtonTwentyThree.ToolTipText = ResourceStrings2.cl(1477244986)
        '
        'selectAllBurnFilesButton
        '
        Me.selectAllBurnFilesButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.selectAllBurnFilesButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477244995)), System.Drawing.Image)
        Me.selectAllBurnFilesButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.selectAllBurnFilesButton.Name = ResourceStrings2.cl(1477245047)
        Me.selectAllBurnFilesButton.Size = New System.Drawing.Size(23, 25)
        Me.selectAllBurnFilesButton.Text = ResourceStrings2.cl(1477245101)
        '
        'ToolStripButtonTwentyFour
        '
        Me.ToolStripButtonTwentyFour.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.ToolStripButtonTwentyFour.Image = CType(resources.GetObject(ResourceStrings2.cl(1477245132)), System.Drawing.Image)
        Me.ToolStripButtonTwentyFour.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.ToolStripButtonTwentyFour.Name = ResourceStrings2.cl(1477245160)
        Me.ToolStripButtonTwentyFour.Size = New System.Drawing.Size(23, 25)
        Me.ToolStripButtonTwentyFour.Text = ResourceStrings2.cl(1477245198)
        '
        'clearFileListButton
        '
        Me.clearFileListButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.clearFileListButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477245216)), System.Drawing.Image)
        Me.clearFileListButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.clearFileListButton.Name = ResourceStrings2.cl(1477245278)
        Me.clearFileListButton.Size = New System.Drawing.Size(23, 25)
        Me.clearFileListButton.Text = ResourceStrings2.cl(1477233126)
        Me.clearFileListButton.ToolTipText = ResourceStrings2.cl(1477245310)
        '
        'fileSizesLabel
        '
        Me.fileSizesLabel.Name = ResourceStrings2.cl(1477245339)
        Me.fileSizesLabel.Size = New System.Drawing.Size(118, 25)
        Me.fileSizesLabel.Text = ResourceStrings2.cl(1477245349)
        '
        'checkFileSizeButton
        '
        Me.checkFileSizeButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.checkFileSizeButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477245391)), System.Drawing.Image)
        Me.checkFileSizeButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.checkFileSizeButton.Name = ResourceStrings2.cl(1477245419)
        Me.checkFileSizeButton.Size = New System.Drawing.Size(23, 25)
        Me.checkFileSizeButton.Text = ResourceStrings2.cl(1477233230)
        Me.checkFileSizeButton.ToolTipText = ResourceStrings2.cl(1477245449)
        '
        'EjectButton
        '
        Me.EjectButton.BackColor = System.Drawing.SystemColors.Control
        Me.EjectButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.EjectButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477245476)), System.Drawing.Image)
        Me.EjectButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.EjectButton.Name = ResourceStrings2.cl(1477245533)
        Me.EjectButton.Size = New System.Drawing.Size(23, 25)
        Me.EjectButton.Text = ResourceStrings2.cl(1477233300)
        Me.EjectButton.ToolTipText = ResourceStrings2.cl(1477245560)
        '
        'FirstSeparator
        '
        Me.FirstSeparator.Name = ResourceStrings2.cl(1477245595)
        Me.FirstSeparator.Size = New System.Drawing.Size(6, 28)
        '
        'burnSelectedButton
        '
        Me.burnSelectedButton.BackColor = System.Drawing.Color.Red
        Me.burnSelectedButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.burnSelectedButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477245630)), System.Drawing.Image)
        Me.burnSelectedButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.burnSelectedButton.Name = ResourceStrings2.cl(1477245663)
        Me.burnSelectedButton.Size = New System.Drawing.Size(23, 25)
        Me.burnSelectedButton.Text = ResourceStrings2.cl(1477234996)
        Me.burnSelectedButton.ToolTipText = ResourceStrings2.cl(1477245666)
        '
        'ThirdSeparator
        '
        Me.ThirdSeparator.Name = ResourceStrings2.cl(1477245696)
        Me.ThirdSeparator.Size = New System.Drawing.Size(6, 28)
        '
        'FourthSeparator
        '
        Me.FourthSeparator.Name = ResourceStrings2.cl(1477245739)
        Me.FourthSeparator.Size = New System.Drawing.Size(6, 28)
        '
        'FifthSeparator
        '
        Me.FifthSeparator.Name = ResourceStrings2.cl(1477245774)
        Me.FifthSeparator.Size = New System.Drawing.Size(6, 28)
        '
        'SixthSeparator
        '
        Me.SixthSeparator.Name = ResourceStrings2.cl(1477245777)
        Me.SixthSeparator.Size = New System.Drawing.Size(6, 28)
        '
        'SeekForwardButton
        '
        Me.SeekForwardButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.SeekForwardButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477245812)), System.Drawing.Image)
        Me.SeekForwardButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.SeekForwardButton.Name = ResourceStrings2.cl(1477245827)
        Me.SeekForwardButton.Size = New System.Drawing.Size(23, 25)
        Me.SeekForwardButton.Text = ResourceStrings2.cl(1477234996)
        Me.SeekForwardButton.ToolTipText = ResourceStrings2.cl(1477245868)
        '
        'StatusToolStripLabel
        '
        Me.StatusToolStripLabel.Name = ResourceStrings2.cl(1477245886)
        Me.StatusToolStripLabel.Size = New System.Drawing.Size(49, 25)
        Me.StatusToolStripLabel.Text = ResourceStrings2.cl(1477245897)
        Me.StatusToolStripLabel.ToolTipText = ResourceStrings2.cl(1477245918)
        '
        'AboutButton
        '
        Me.AboutButton.DisplayStyle = System.Windows.Forms.ToolStripItemDisplayStyle.Image
        Me.AboutButton.Enabled = False
        Me.AboutButton.Image = CType(resources.GetObject(ResourceStrings2.cl(1477245931)), System.Drawing.Image)
        Me.AboutButton.ImageTransparentColor = System.Drawing.Color.Magenta
        Me.AboutButton.Name = ResourceStrings2.cl(1477243915)
        Me.AboutButton.Size = New System.Drawing.Size(23, 25)
        Me.AboutButton.Text = ResourceStrings2.cl(1477234996)
        Me.AboutButton.Visible = False
        '
        'LabelI
        '
        Me.LabelI.AutoSize = True
        Me.LabelI.Location = New System.Drawing.Point(18, 473)
        Me.LabelI.Name = ResourceStrings2.cl(1477243949)
        Me.LabelI.Size = New System.Drawing.Size(244, 17)
        Me.LabelI.TabIndex = 44
        Me.LabelI.Text = ResourceStrings2.cl(1477243953)
        '
        'GroupBoxA
        '
        Me.GroupBoxA.AutoSize = True
        Me.GroupBoxA.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.GroupBoxA.Controls.Add(Me.OptionRadioC)
        Me.GroupBoxA.Controls.Add(Me.OptionRadioD)
        Me.GroupBoxA.Location = New System.Drawing.Point(617, 119)
        Me.GroupBoxA.Margin = New System.Windows.Forms.Padding(4)
        Me.GroupBoxA.Name = ResourceStrings2.cl(1477244011)
        Me.GroupBoxA.Padding = New System.Windows.Forms.Padding(4)
        Me.GroupBoxA.Size = New System.Drawing.Size(190, 77)
        Me.GroupBoxA.TabIndex = 26
        Me.GroupBoxA.TabStop = False
        Me.GroupBoxA.Text = ResourceStrings2.cl(1477244023)
        '
        'OptionRadioC
        '
        Me.OptionRadioC.AutoSize = True
        Me.OptionRadioC.Location = New System.Drawing.Point(117, 33)
        Me.OptionRadioC.Margin = New System.Windows.Forms.Padding(4)
        Me.OptionRadioC.Name = ResourceStrings2.cl(1477244058)
        Me.OptionRadioC.Size = New System.Drawing.Size(65, 21)
        Me.OptionRadioC.TabIndex = 1
        Me.OptionRadioC.Text = ResourceStrings2.cl(1477244073)
        Me.OptionRadioC.UseVisualStyleBackColor = True
        '
        'OptionRadioD
        '
        Me.OptionRadioD.AutoSize = True
        Me.OptionRadioD.Checked = True
        Me.OptionRadioD.Location = New System.Drawing.Point(21, 33)
        Me.OptionRadioD.Margin = New System.Windows.Forms.Padding(4)
        Me.OptionRadioD.Name = ResourceStrings2.cl(1477244093)
        Me.OptionRadioD.Size = New System.Drawing.Size(59, 21)
        Me.OptionRadioD.TabIndex = 0
        Me.OptionRadioD.TabStop = True
        Me.OptionRadioD.Text = ResourceStrings2.cl(1477244083)
        Me.OptionRadioD.UseVisualStyleBackColor = True
        '
        'LabelC
        '
        Me.LabelC.AutoSize = True
        Me.LabelC.Location = New System.Drawing.Point(412, 473)
        Me.LabelC.Name = ResourceStrings2.cl(1477244102)
        Me.LabelC.Size = New System.Drawing.Size(129, 17)
        Me.LabelC.TabIndex = 23
        Me.LabelC.Text = ResourceStrings2.cl(1477244119)
        '
        'LabelD
        '
        Me.LabelD.AutoSize = True
        Me.LabelD.Location = New System.Drawing.Point(290, 356)
        Me.LabelD.Name = ResourceStrings2.cl(1477244153)
        Me.LabelD.Size = New System.Drawing.Size(54, 17)
        Me.LabelD.TabIndex = 22
        Me.LabelD.Text = ResourceStrings2.cl(1477244171)
        '
        'ProgressBarC
        '
        Me.ProgressBarC.Location = New System.Drawing.Point(415, 502)
        Me.ProgressBarC.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.ProgressBarC.Name = ResourceStrings2.cl(1477244185)
        Me.ProgressBarC.Size = New System.Drawing.Size(236, 23)
        Me.ProgressBarC.Style = System.Windows.Forms.ProgressBarStyle.Continuous
        Me.ProgressBarC.TabIndex = 16
        '
        'LabelE
        '
        Me.LabelE.AutoSize = True
        Me.LabelE.Location = New System.Drawing.Point(36, 356)
        Me.LabelE.Name = ResourceStrings2.cl(1477244203)
        Me.LabelE.Size = New System.Drawing.Size(122, 17)
        Me.LabelE.TabIndex = 21
        Me.LabelE.Text = ResourceStrings2.cl(1477244213)
        '
        'TextBoxA
        '
        Me.TextBoxA.Location = New System.Drawing.Point(614, 257)
        Me.TextBoxA.Margin = New System.Windows.Forms.Padding(4)
        Me.TextBoxA.Name = ResourceStrings2.cl(1477244254)
        Me.TextBoxA.Size = New System.Drawing.Size(184, 22)
        Me.TextBoxA.TabIndex = 24
        '
        'LabelH
        '
        Me.LabelH.AutoSize = True
        Me.LabelH.Location = New System.Drawing.Point(543, 365)
        Me.LabelH.Name = ResourceStrings2.cl(1477244264)
        Me.LabelH.Size = New System.Drawing.Size(138, 17)
        Me.LabelH.TabIndex = 27
        Me.LabelH.Text = ResourceStrings2.cl(1477244282)
        '
        'LabelG
        '
        Me.LabelG.AutoSize = True
        Me.LabelG.Location = New System.Drawing.Point(544, 412)
        Me.LabelG.Name = ResourceStrings2.cl(1477244317)
        Me.LabelG.Size = New System.Drawing.Size(137, 17)
        Me.LabelG.TabIndex = 28
        Me.LabelG.Text = ResourceStrings2.cl(1477244328)
        '
        'LabelF
        '
        Me.LabelF.AutoSize = True
        Me.LabelF.Location = New System.Drawing.Point(614, 225)
        Me.LabelF.Name = ResourceStrings2.cl(1477244339)
        Me.LabelF.Size = New System.Drawing.Size(198, 17)
        Me.LabelF.TabIndex = 25
        Me.LabelF.Text = ResourceStrings2.cl(1477244381)
        '
        'SetThirdTabPage
        '
        Me.SetThirdTabPage.Controls.Add(Me.SplitPanelB)
        Me.SetThirdTabPage.Location = New System.Drawing.Point(4, 28)
        Me.SetThirdTabPage.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetThirdTabPage.Name = ResourceStrings2.cl(1477244408)
        Me.SetThirdTabPage.Size = New System.Drawing.Size(1201, 606)
        Me.SetThirdTabPage.TabIndex = 2
        Me.SetThirdTabPage.Text = ResourceStrings2.cl(1477244431)
        Me.SetThirdTabPage.UseVisualStyleBackColor = True
        '
        'SplitPanelB
        '
        Me.SplitPanelB.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.SplitPanelB.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitPanelB.Location = New System.Drawing.Point(0, 0)
        Me.SplitPanelB.Margin = New System.Windows.Forms.Padding(4)
        Me.SplitPanelB.Name = ResourceStrings2.cl(1477244417)
        '
        'SplitPanelB.Panel1
        '
        Me.SplitPanelB.Panel1.AutoScroll = True
        Me.SplitPanelB.Panel1.Controls.Add(Me.WebViewTree)
        '
        'SplitPanelB.Panel2
        '
        Me.SplitPanelB.Panel2.AutoScroll = True
        Me.SplitPanelB.Panel2.Controls.Add(Me.SetWebBrowser)
        Me.SplitPanelB.Size = New System.Drawing.Size(1201, 606)
        Me.SplitPanelB.SplitterDistance = 181
        Me.SplitPanelB.SplitterWidth = 5
        Me.SplitPanelB.TabIndex = 1
        '
        'WebViewTree
        '
        Me.WebViewTree.AllowDrop = True
        Me.WebViewTree.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.WebViewTree.ContextMenuStrip = Me.TreeContextMenu
        Me.WebViewTree.Dock = System.Windows.Forms.DockStyle.Fill
        Me.WebViewTree.LabelEdit = True
        Me.WebViewTree.Location = New System.Drawing.Point(0, 0)
        Me.WebViewTree.Margin = New System.Windows.Forms.Padding(4)
        Me.WebViewTree.Name = ResourceStrings2.cl(1477244463)
        Me.WebViewTree.Size = New System.Drawing.Size(177, 602)
        Me.WebViewTree.TabIndex = 0
        '
        'TreeContextMenu
        '
        Me.TreeContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemK, Me.MenuItemL2, Me.SeparatorA, Me.MenuItemF, Me.MenuItemG2, Me.LibraryMenuItem, Me.SeparatorB, Me.MenuItemM, Me.SeparatorOne, Me.MenuItemEleven, Me.SeparatorTwo, Me.MenuItemH})
        Me.TreeContextMenu.Name = ResourceStrings2.cl(1477244473)
        Me.TreeContextMenu.Size = New System.Drawing.Size(231, 220)
        '
        'MenuItemK
        '
        Me.MenuItemK.Name = ResourceStrings2.cl(1477244491)
        Me.MenuItemK.Size = New System.Drawing.Size(230, 24)
        Me.MenuItemK.Text = ResourceStrings2.cl(1477244523)
        '
        'MenuItemL2
        '
        Me.MenuItemL2.Name = ResourceStrings2.cl(1477244530)
        Me.MenuItemL2.Size = New System.Drawing.Size(230, 24)
        Me.MenuItemL2.Text = ResourceStrings2.cl(1477244588)
        '
        'SeparatorA
        '
        Me.SeparatorA.Name = ResourceStrings2.cl(1477244607)
        Me.SeparatorA.Size = New System.Drawing.Size(227, 6)
        '
        'MenuItemF
        '
        Me.MenuItemF.Name = ResourceStrings2.cl(1477244610)
        Me.MenuItemF.Size = New System.Drawing.Size(230, 24)
        Me.MenuItemF.Text = ResourceStrings2.cl(1477244667)
        '
        'MenuItemG2
        '
        Me.MenuItemG2.Name = ResourceStrings2.cl(1477244702)
        Me.MenuItemG2.Size = New System.Drawing.Size(230, 24)
        Me.MenuItemG2.Text = ResourceStrings2.cl(1477244720)
        '
        'LibraryMenuItem
        '
        Me.LibraryMenuItem.Name = ResourceStrings2.cl(1477244739)
        Me.LibraryMenuItem.Size = New System.Drawing.Size(230, 24)
        Me.LibraryMenuItem.Text = ResourceStrings2.cl(1477244797)
        '
        'SeparatorB
        '
        Me.SeparatorB.Name = ResourceStrings2.cl(1477244808)
        Me.SeparatorB.Size = New System.Drawing.Size(227, 6)
        '
        'MenuItemM
        '
        Me.MenuItemM.Name = ResourceStrings2.cl(1477244819)
        Me.MenuItemM.Size = New System.Drawing.Size(230, 24)
        Me.MenuItemM.Text = ResourceStrings2.cl(1477244849)
        '
        'SeparatorOne
        '
        Me.SeparatorOne.Name = ResourceStrings2.cl(1477244888)
        Me.SeparatorOne.Size = New System.Drawing.Size(227, 6)
        '
        'MenuItemEleven
        '
        Me.MenuItemEleven.Name = ResourceStrings2.cl(1477244899)
        Me.MenuItemEleven.Size = New System.Drawing.Size(230, 24)
        Me.MenuItemEleven.Text = ResourceStrings2.cl(1477242904)
        '
        'SeparatorTwo
        '
        Me.SeparatorTwo.Name = ResourceStrings2.cl(1477242919)
        Me.SeparatorTwo.Size = New System.Drawing.Size(227, 6)
        '
        'MenuItemH
        '
        Me.MenuItemH.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemI})
        Me.MenuItemH.Name = ResourceStrings2.cl(1477242954)
        Me.MenuItemH.Size = New System.Drawing.Size(230, 24)
        Me.MenuItemH.Text = ResourceStrings2.cl(1477242984)
        '
        'MenuItemI
        '
        Me.MenuItemI.Name = ResourceStrings2.cl(1477243005)
        Me.MenuItemI.Size = New System.Drawing.Size(111, 24)
        Me.MenuItemI.Text = ResourceStrings2.cl(1477243033)
        '
        'SetWebBrowser
        '
        Me.SetWebBrowser.ContextMenuStrip = Me.ContextMenuB
        Me.SetWebBrowser.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SetWebBrowser.IsWebBrowserContextMenuEnabled = False
        Me.SetWebBrowser.Location = New System.Drawing.Point(0, 0)
        Me.SetWebBrowser.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SetWebBrowser.MinimumSize = New System.Drawing.Size(20, 20)
        Me.SetWebBrowser.Name = ResourceStrings2.cl(1477243053)
        Me.SetWebBrowser.Size = New System.Drawing.Size(1011, 602)
        Me.SetWebBrowser.TabIndex = 0
        Me.SetWebBrowser.Url = New System.Uri(ResourceStrings2.cl(1477243071), System.UriKind.Absolute)
        '
        'ContextMenuB
        '
        Me.ContextMenuB.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemN2, Me.MenuItemO, Me.MenuItemP, Me.MenuItemQ, Me.MenuItemTwo, Me.MenuItemR2, Me.MenuItemS2, Me.MenuItemThree, Me.MenuItemSeven, Me.MenuItemSeventeen, Me.MenuItemEighteen, Me.MenuItemNineteen})
        Me.ContextMenuB.Name = ResourceStrings2.cl(1477243073)
        Me.ContextMenuB.Size = New System.Drawing.Size(194, 292)
        '
        'MenuItemN2
        '
        Me.MenuItemN2.Name = ResourceStrings2.cl(1477243114)
        Me.MenuItemN2.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemN2.Text = ResourceStrings2.cl(1477243142)
        '
        'MenuItemO
        '
        Me.MenuItemO.Name = ResourceStrings2.cl(1477243180)
        Me.MenuItemO.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemO.Text = ResourceStrings2.cl(1477243213)
        '
        'MenuItemP
        '
        Me.MenuItemP.Name = ResourceStrings2.cl(1477243231)
        Me.MenuItemP.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemP.Text = ResourceStrings2.cl(1477243260)
        '
        'MenuItemQ
        '
        Me.MenuItemQ.Name = ResourceStrings2.cl(1477243248)
        Me.MenuItemQ.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemQ.Text = ResourceStrings2.cl(1477243308)
        '
        'MenuItemTwo
        '
        Me.MenuItemTwo.Name = ResourceStrings2.cl(1477243320)
        Me.MenuItemTwo.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemTwo.Text = ResourceStrings2.cl(1477243333)
        '
        'MenuItemR2
        '
        Me.MenuItemR2.Name = ResourceStrings2.cl(1477243351)
        Me.MenuItemR2.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemR2.Text = ResourceStrings2.cl(1477243381)
        '
        'MenuItemS2
        '
        Me.MenuItemS2.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemEight, Me.MenuItemNine, Me.MenuItemTwentySeven})
        Me.MenuItemS2.Name = ResourceStrings2.cl(1477243403)
        Me.MenuItemS2.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemS2.Text = ResourceStrings2.cl(1477243439)
        '
        'MenuItemEight
        '
        Me.MenuItemEight.Name = ResourceStrings2.cl(1477243426)
        Me.MenuItemEight.Size = New System.Drawing.Size(113, 24)
        Me.MenuItemEight.Text = ResourceStrings2.cl(1477243443)
        '
        'MenuItemNine
        '
        Me.MenuItemNine.Name = ResourceStrings2.cl(1477243462)
        Me.MenuItemNine.Size = New System.Drawing.Size(113, 24)
        Me.MenuItemNine.Text = ResourceStrings2.cl(1477243472)
        '
        'MenuItemTwentySeven
        '
        Me.MenuItemTwentySeven.Name = ResourceStrings2.cl(1477243492)
        Me.MenuItemTwentySeven.Size = New System.Drawing.Size(113, 24)
        Me.MenuItemTwentySeven.Text = ResourceStrings2.cl(1477243508)
        '
        'MenuItemThree
        '
        Me.MenuItemThree.DropDownItems.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemFour, Me.MenuItemFive, Me.MenuItemSix})
        Me.MenuItemThree.Name = ResourceStrings2.cl(1477243534)
        Me.MenuItemThree.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemThree.Text = ResourceStrings2.cl(1477243545)
        '
        'MenuItemFour
        '
        Me.MenuItemFour.Name = ResourceStrings2.cl(1477243561)
        Me.MenuItemFour.Size = New System.Drawing.Size(198, 24)
        Me.MenuItemFour.Text = ResourceStrings2.cl(1477243575)
        '
        'MenuItemFive
        '
        Me.MenuItemFive.Name = ResourceStrings2.cl(1477243586)
        Me.MenuItemFive.Size = New System.Drawing.Size(198, 24)
        Me.MenuItemFive.Text = ResourceStrings2.cl(1477243627)
        '
        'MenuItemSix
        '
        Me.MenuItemSix.Name = ResourceStrings2.cl(1477243632)
        Me.MenuItemSix.Size = New System.Drawing.Size(198, 24)
        Me.MenuItemSix.Text = ResourceStrings2.cl(1477243673)
        '
        'MenuItemSeven
        '
        Me.MenuItemSeven.Name = ResourceStrings2.cl(1477243680)
        Me.MenuItemSeven.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemSeven.Text = ResourceStrings2.cl(1477243714)
        '
        'MenuItemSeventeen
        '
        Me.MenuItemSeventeen.Name = ResourceStrings2.cl(1477243756)
        Me.MenuItemSeventeen.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemSeventeen.Text = "Config"
        '
        'MenuItemEighteen
        '
        Me.MenuItemEighteen.Name = ResourceStrings2.cl(1477243763)
        Me.MenuItemEighteen.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemEighteen.Text = ResourceStrings2.cl(1477243794)
        '
        'MenuItemNineteen
        '
        Me.MenuItemNineteen.Name = ResourceStrings2.cl(1477243808)
        Me.MenuItemNineteen.Size = New System.Drawing.Size(193, 24)
        Me.MenuItemNineteen.Text = ResourceStrings2.cl(1477243844)
        '
        'SetProgressTimer
        '
        Me.SetProgressTimer.Interval = 1000
        '
        'timermenu
        '
        Me.timermenu.Interval = 10000
        '
        'PlaybackTimer
        '
        Me.PlaybackTimer.Interval = 1000
        '
        'RefreshTimer
        '
        Me.RefreshTimer.Interval = 1000
        '
        'ImageListMain
        '
        Me.ImageListMain.ImageStream = CType(resources.GetObject(ResourceStrings2.cl(1477243871)), System.Windows.Forms.ImageListStreamer)
        Me.ImageListMain.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageListMain.Images.SetKeyName(0, ResourceStrings2.cl(1477243900))
        Me.ImageListMain.Images.SetKeyName(1, ResourceStrings2.cl(1477241868))
        Me.ImageListMain.Images.SetKeyName(2, ResourceStrings2.cl(1477241858))
        Me.ImageListMain.Images.SetKeyName(3, ResourceStrings2.cl(1477241897))
        Me.ImageListMain.Images.SetKeyName(4, ResourceStrings2.cl(1477241913))
        Me.ImageListMain.Images.SetKeyName(5, ResourceStrings2.cl(1477241928))
        Me.ImageListMain.Images.SetKeyName(6, ResourceStrings2.cl(1477241945))
        Me.ImageListMain.Images.SetKeyName(7, ResourceStrings2.cl(1477241962))
        Me.ImageListMain.Images.SetKeyName(8, ResourceStrings2.cl(1477241979))
        Me.ImageListMain.Images.SetKeyName(9, ResourceStrings2.cl(1477241989))
        Me.ImageListMain.Images.SetKeyName(10, ResourceStrings2.cl(1477242029))
        Me.ImageListMain.Images.SetKeyName(11, ResourceStrings2.cl(1477242044))
        Me.ImageListMain.Images.SetKeyName(12, ResourceStrings2.cl(1477242063))
        Me.ImageListMain.Images.SetKeyName(13, ResourceStrings2.cl(1477242075))
        Me.ImageListMain.Images.SetKeyName(14, ResourceStrings2.cl(1477242081))
        Me.ImageListMain.Images.SetKeyName(15, ResourceStrings2.cl(1477242124))
        Me.ImageListMain.Images.SetKeyName(16, ResourceStrings2.cl(1477233747))
        Me.ImageListMain.Images.SetKeyName(17, ResourceStrings2.cl(1477233703))
        Me.ImageListMain.Images.SetKeyName(18, ResourceStrings2.cl(1477242133))
        Me.ImageListMain.Images.SetKeyName(19, ResourceStrings2.cl(1477234125))
        Me.ImageListMain.Images.SetKeyName(20, ResourceStrings2.cl(1477242148))
        Me.ImageListMain.Images.SetKeyName(21, ResourceStrings2.cl(1477242161))
        Me.ImageListMain.Images.SetKeyName(22, ResourceStrings2.cl(1477242183))
        Me.ImageListMain.Images.SetKeyName(23, ResourceStrings2.cl(1477242222))
        Me.ImageListMain.Images.SetKeyName(24, ResourceStrings2.cl(1477242233))
        Me.ImageListMain.Images.SetKeyName(25, ResourceStrings2.cl(1477242246))
        Me.ImageListMain.Images.SetKeyName(26, ResourceStrings2.cl(1477242257))
        Me.ImageListMain.Images.SetKeyName(27, ResourceStrings2.cl(1477242081))
        Me.ImageListMain.Images.SetKeyName(28, ResourceStrings2.cl(1477242274))
        Me.ImageListMain.Images.SetKeyName(29, ResourceStrings2.cl(1477242318))
        Me.ImageListMain.Images.SetKeyName(30, ResourceStrings2.cl(1477242324))
        Me.ImageListMain.Images.SetKeyName(31, ResourceStrings2.cl(1477242341))
        Me.ImageListMain.Images.SetKeyName(32, ResourceStrings2.cl(1477242358))
        Me.ImageListMain.Images.SetKeyName(33, ResourceStrings2.cl(1477242396))
        Me.ImageListMain.Images.SetKeyName(34, ResourceStrings2.cl(1477242409))
        Me.ImageListMain.Images.SetKeyName(35, ResourceStrings2.cl(1477242425))
        Me.ImageListMain.Images.SetKeyName(36, ResourceStrings2.cl(1477242440))
        Me.ImageListMain.Images.SetKeyName(37, ResourceStrings2.cl(1477242463))
        Me.ImageListMain.Images.SetKeyName(38, ResourceStrings2.cl(1477242477))
        Me.ImageListMain.Images.SetKeyName(39, ResourceStrings2.cl(1477242492))
        Me.ImageListMain.Images.SetKeyName(40, ResourceStrings2.cl(1477242483))
        Me.ImageListMain.Images.SetKeyName(41, ResourceStrings2.cl(1477242523))
        Me.ImageListMain.Images.SetKeyName(42, ResourceStrings2.cl(1477242538))
        Me.ImageListMain.Images.SetKeyName(43, ResourceStrings2.cl(1477242546))
        Me.ImageListMain.Images.SetKeyName(44, ResourceStrings2.cl(1477242562))
        Me.ImageListMain.Images.SetKeyName(45, ResourceStrings2.cl(1477242603))
        Me.ImageListMain.Images.SetKeyName(46, ResourceStrings2.cl(1477242616))
        Me.ImageListMain.Images.SetKeyName(47, ResourceStrings2.cl(1477242630))
        Me.ImageListMain.Images.SetKeyName(48, ResourceStrings2.cl(1477242647))
        Me.ImageListMain.Images.SetKeyName(49, ResourceStrings2.cl(1477242662))
        Me.ImageListMain.Images.SetKeyName(50, ResourceStrings2.cl(1477242673))
        Me.ImageListMain.Images.SetKeyName(51, ResourceStrings2.cl(1477242716))
        Me.ImageListMain.Images.SetKeyName(52, ResourceStrings2.cl(1477242735))
        Me.ImageListMain.Images.SetKeyName(53, ResourceStrings2.cl(1477235704))
        Me.ImageListMain.Images.SetKeyName(54, ResourceStrings2.cl(1477233679))
        Me.ImageListMain.Images.SetKeyName(55, ResourceStrings2.cl(1477233691))
        Me.ImageListMain.Images.SetKeyName(56, ResourceStrings2.cl(1477233714))
        Me.ImageListMain.Images.SetKeyName(57, ResourceStrings2.cl(1477233730))
        Me.ImageListMain.Images.SetKeyName(58, ResourceStrings2.cl(1477233747))
        Me.ImageListMain.Images.SetKeyName(59, ResourceStrings2.cl(1477233763))
        Me.ImageListMain.Images.SetKeyName(60, ResourceStrings2.cl(1477233806))
        Me.ImageListMain.Images.SetKeyName(61, ResourceStrings2.cl(1477242741))
        Me.ImageListMain.Images.SetKeyName(62, ResourceStrings2.cl(1477242756))
        Me.ImageListMain.Images.SetKeyName(63, ResourceStrings2.cl(1477242773))
        Me.ImageListMain.Images.SetKeyName(64, ResourceStrings2.cl(1477242786))
        Me.ImageListMain.Images.SetKeyName(65, ResourceStrings2.cl(1477242801))
        Me.ImageListMain.Images.SetKeyName(66, ResourceStrings2.cl(1477242630))
        Me.ImageListMain.Images.SetKeyName(67, ResourceStrings2.cl(1477242823))
        Me.ImageListMain.Images.SetKeyName(68, ResourceStrings2.cl(1477242838))
        Me.ImageListMain.Images.SetKeyName(69, ResourceStrings2.cl(1477242854))
        Me.ImageListMain.Images.SetKeyName(70, ResourceStrings2.cl(1477240840))
        Me.ImageListMain.Images.SetKeyName(71, ResourceStrings2.cl(1477240854))
        Me.ImageListMain.Images.SetKeyName(72, ResourceStrings2.cl(1477240866))
        Me.ImageListMain.Images.SetKeyName(73, ResourceStrings2.cl(1477240909))
        Me.ImageListMain.Images.SetKeyName(74, ResourceStrings2.cl(1477240916))
        '
        'frmgarvirio
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.BackColor = System.Drawing.SystemColors.Window
        Me.ClientSize = New System.Drawing.Size(1209, 670)
        Me.Controls.Add(Me.SetMainTabs)
        Me.Controls.Add(Me.SetSearchComboBox)
        Me.Controls.Add(Me.SetMenuBar)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MainMenuStrip = Me.SetMenuBar
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.Name = "frmgarvirio"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Pelmenix Collection garvirio"
        Me.SetMenuBar.ResumeLayout(False)
        Me.SetMenuBar.PerformLayout()
        CType(Me.AxWindowsMediaPlayer1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnumediaplayer.ResumeLayout(False)
        Me.SetMainSplitter.Panel1.ResumeLayout(False)
        Me.SetMainSplitter.Panel2.ResumeLayout(False)
        CType(Me.SetMainSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SetMainSplitter.ResumeLayout(False)
        Me.SetTreeSplitter.Panel1.ResumeLayout(False)
        Me.SetTreeSplitter.Panel2.ResumeLayout(False)
        CType(Me.SetTreeSplitter, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SetTreeSplitter.ResumeLayout(False)
        Me.SplitPanel.Panel1.ResumeLayout(False)
        Me.SplitPanel.Panel1.PerformLayout()
        Me.SplitPanel.Panel2.ResumeLayout(False)
        CType(Me.SplitPanel, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanel.ResumeLayout(False)
        Me.ToolStripMain.ResumeLayout(False)
        Me.ToolStripMain.PerformLayout()
        Me.PlaylistContextMenu.ResumeLayout(False)
        Me.TrackContextMenu.ResumeLayout(False)
        Me.SetListContextMenu.ResumeLayout(False)
        Me.MainPanel.ResumeLayout(False)
        Me.MainPanel.PerformLayout()
        Me.ToolStripSecondary.ResumeLayout(False)
        Me.ToolStripSecondary.PerformLayout()
        CType(Me.balanceUpDown, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SetMainTabs.ResumeLayout(False)
        Me.SetFirstTabPage.ResumeLayout(False)
        Me.TabPageHf.ResumeLayout(False)
        Me.TabPageHf.PerformLayout()
        Me.MainToolStrip.ResumeLayout(False)
        Me.MainToolStrip.PerformLayout()
        CType(Me.TrackBarB, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBarA, System.ComponentModel.ISupportInitialize).EndInit()
        Me.OptionsGroup.ResumeLayout(False)
        Me.OptionsGroup.PerformLayout()
        Me.SetSecondTabPage.ResumeLayout(False)
        Me.SetSecondTabPage.PerformLayout()
        Me.MediaContextMenu.ResumeLayout(False)
        Me.CdToolStrip.ResumeLayout(False)
        Me.CdToolStrip.PerformLayout()
        Me.GroupBoxA.ResumeLayout(False)
        Me.GroupBoxA.PerformLayout()
        Me.SetThirdTabPage.ResumeLayout(False)
        Me.SplitPanelB.Panel1.ResumeLayout(False)
        Me.SplitPanelB.Panel2.ResumeLayout(False)
        CType(Me.SplitPanelB, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SplitPanelB.ResumeLayout(False)
        Me.TreeContextMenu.ResumeLayout(False)
        Me.ContextMenuB.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents SetMenuBar As System.Windows.Forms.MenuStrip
    Friend WithEvents playPauseMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwelve As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemThirteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemA As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemB As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SearchTextBox As System.Windows.Forms.ToolStripTextBox
    Friend WithEvents MenuItemE2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemC As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSixteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemJ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwentyOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemOne As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlayMediaMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetHelpMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MediaMenuSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemD As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemE As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemF2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemG As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemH2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemI2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemT As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemV As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemL As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemN As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorM As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents fullScreenMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorO As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemZ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorThree As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemFourteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetOpenFileDialog As System.Windows.Forms.OpenFileDialog
    Friend WithEvents SetSaveFileDialog As System.Windows.Forms.SaveFileDialog
    Friend WithEvents SetSearchComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SetMainSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents SetTreeSplitter As System.Windows.Forms.SplitContainer
    Friend WithEvents SplitPanel As System.Windows.Forms.SplitContainer
    Friend WithEvents ToolStripMain As System.Windows.Forms.ToolStrip
    Friend WithEvents PlaylistContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeventhSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemTwentyTwo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents OptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwentyThree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents EighthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents NinthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RecentMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents TenthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ToolStripButtonOne As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTwo As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonThree As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFour As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFive As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSeventeen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonEighteen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonNineteen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTwenty As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTwentyOne As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTwentyTwo As System.Windows.Forms.ToolStripButton
    Friend WithEvents SetNetworkTree As System.Windows.Forms.TreeView
    Friend WithEvents TrackContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemW As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemX As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemY As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorZ As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemHa As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents PlaylistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorB As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemHc As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorFour As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemFifteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwenty As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetMusicList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderC As System.Windows.Forms.ColumnHeader
    Friend WithEvents SetFirstColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SetSecondColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SetThirdColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SetFourthColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SetFifthColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SetSixthColumn As System.Windows.Forms.ColumnHeader
    Friend WithEvents SetListContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents SetRemoveMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwentyFive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetFirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetExitMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwentyFour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetAboutMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetUpdateMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetSecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SetOptionsMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents savePlaylistMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents saveSelectedMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorQ As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemS As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemU As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuSeparatorC As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemR As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents WebBrowserPane As System.Windows.Forms.WebBrowser
    Friend WithEvents MainPanel As System.Windows.Forms.Panel
    Friend WithEvents ToolStripSecondary As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonSix As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSeven As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBarMain As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripButtonEight As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonNine As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonEleven As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTwelve As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonThirteen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFourteen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonFifteen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonSixteen As System.Windows.Forms.ToolStripButton
    Friend WithEvents ProgressBarSecondary As System.Windows.Forms.ToolStripProgressBar
    Friend WithEvents ToolStripLabelSecondary As System.Windows.Forms.ToolStripLabel
    Friend WithEvents SetStatusLabel As System.Windows.Forms.Label
    Friend WithEvents SetTitleLabel As System.Windows.Forms.Label
    Friend WithEvents LabelN As System.Windows.Forms.Label
    Friend WithEvents StatusLabel As System.Windows.Forms.Label
    Friend WithEvents SetMainTabs As System.Windows.Forms.TabControl
    Friend WithEvents SetFirstTabPage As System.Windows.Forms.TabPage
    Friend WithEvents TabPageHf As System.Windows.Forms.TabPage
    Friend WithEvents MainToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents SecondSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents TitleLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents LabelB As System.Windows.Forms.Label
    Friend WithEvents LabelA As System.Windows.Forms.Label
    Friend WithEvents CheckBoxA As System.Windows.Forms.CheckBox
    Friend WithEvents TrackBarB As System.Windows.Forms.TrackBar
    Friend WithEvents TrackBarA As System.Windows.Forms.TrackBar
    Friend WithEvents OptionsGroup As System.Windows.Forms.GroupBox
    Friend WithEvents RepeatRadio As System.Windows.Forms.RadioButton
    Friend WithEvents OptionRadioA As System.Windows.Forms.RadioButton
    Friend WithEvents OptionRadioB As System.Windows.Forms.RadioButton
    Friend WithEvents DriveTree As System.Windows.Forms.TreeView
    Friend WithEvents InfoLabelIj As System.Windows.Forms.Label
    Friend WithEvents FilterComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents InfoLabelIh As System.Windows.Forms.Label
    Friend WithEvents ListComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents InfoLabelId As System.Windows.Forms.Label
    Friend WithEvents InfoLabelIe As System.Windows.Forms.Label
    Friend WithEvents InfoLabelIg As System.Windows.Forms.Label
    Friend WithEvents DeviceComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents FormatComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents SelectionComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents StopCommandButton As System.Windows.Forms.Button
    Friend WithEvents LabelL As System.Windows.Forms.Label
    Friend WithEvents ButtonC As System.Windows.Forms.Button
    Friend WithEvents VolumeBar As System.Windows.Forms.ProgressBar
    Friend WithEvents StatusLabelHl As System.Windows.Forms.Label
    Friend WithEvents LabelM As System.Windows.Forms.Label
    Friend WithEvents StatusLabelHn As System.Windows.Forms.Label
    Friend WithEvents SeekBar As System.Windows.Forms.ProgressBar
    Friend WithEvents PathTextBox As System.Windows.Forms.TextBox
    Friend WithEvents StatusLabelHi As System.Windows.Forms.Label
    Friend WithEvents TrackList As System.Windows.Forms.ListView
    Friend WithEvents ColumnTrackNameHw As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderD As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeaderB As System.Windows.Forms.ColumnHeader
    Friend WithEvents SetSecondTabPage As System.Windows.Forms.TabPage
    Friend WithEvents DurationLabel As System.Windows.Forms.Label
    Friend WithEvents InfoLabel As System.Windows.Forms.Label
    Friend WithEvents FolderTree As System.Windows.Forms.TreeView
    Friend WithEvents MediaContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents FileMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwentySix As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents FileList As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeaderA As System.Windows.Forms.ColumnHeader
    Friend WithEvents ProgressBarB As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelK As System.Windows.Forms.Label
    Friend WithEvents StatusTextLabel As System.Windows.Forms.Label
    Friend WithEvents LabelJ As System.Windows.Forms.Label
    Friend WithEvents CdToolStrip As System.Windows.Forms.ToolStrip
    Friend WithEvents ToolStripButtonTwentyFive As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTwentyThree As System.Windows.Forms.ToolStripButton
    Friend WithEvents ToolStripButtonTwentyFour As System.Windows.Forms.ToolStripButton
    Friend WithEvents EjectButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents FirstSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents ThirdSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FourthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents FifthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SixthSeparator As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents SeekForwardButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents StatusToolStripLabel As System.Windows.Forms.ToolStripLabel
    Friend WithEvents AboutButton As System.Windows.Forms.ToolStripButton
    Friend WithEvents LabelI As System.Windows.Forms.Label
    Friend WithEvents GroupBoxA As System.Windows.Forms.GroupBox
    Friend WithEvents OptionRadioC As System.Windows.Forms.RadioButton
    Friend WithEvents OptionRadioD As System.Windows.Forms.RadioButton
    Friend WithEvents LabelC As System.Windows.Forms.Label
    Friend WithEvents LabelD As System.Windows.Forms.Label
    Friend WithEvents ProgressBarC As System.Windows.Forms.ProgressBar
    Friend WithEvents LabelE As System.Windows.Forms.Label
    Friend WithEvents TextBoxA As System.Windows.Forms.TextBox
    Friend WithEvents LabelH As System.Windows.Forms.Label
    Friend WithEvents LabelG As System.Windows.Forms.Label
    Friend WithEvents LabelF As System.Windows.Forms.Label
    Friend WithEvents SetThirdTabPage As System.Windows.Forms.TabPage
    Friend WithEvents SplitPanelB As System.Windows.Forms.SplitContainer
    Friend WithEvents WebViewTree As System.Windows.Forms.TreeView
    Friend WithEvents TreeContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemK As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemL2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorA As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemF As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemG2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents LibraryMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorB As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemM As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorOne As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemEleven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SeparatorTwo As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents MenuItemH As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemI As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetWebBrowser As System.Windows.Forms.WebBrowser
    Friend WithEvents ContextMenuB As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MenuItemN2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemO As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemP As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemQ As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwo As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemR2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemS2 As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEight As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemNine As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemTwentySeven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemThree As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFour As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemFive As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSix As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSeven As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemSeventeen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemEighteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MenuItemNineteen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SetFolderDialog As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents SetProgressTimer As System.Windows.Forms.Timer
    Friend WithEvents FolderBrowser As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents PlaybackTimer As System.Windows.Forms.Timer
    Friend WithEvents RefreshTimer As System.Windows.Forms.Timer
    Friend WithEvents ImageListMain As System.Windows.Forms.ImageList

End Class
