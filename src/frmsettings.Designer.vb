<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class frmsettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.TabSettings = New System.Windows.Forms.TabControl
        Me.TabMedia = New System.Windows.Forms.TabPage
        Me.MediaMessageLabel = New System.Windows.Forms.Label
        Me.OnTopCheckBox = New System.Windows.Forms.CheckBox
        Me.AutoAddCheckBox = New System.Windows.Forms.CheckBox
        Me.DoublePlayCheckBox = New System.Windows.Forms.CheckBox
        Me.OnClickCheckBox = New System.Windows.Forms.CheckBox
        Me.MenuAutoHideCheckBox = New System.Windows.Forms.CheckBox
        Me.FillPlayNowCheckBox = New System.Windows.Forms.CheckBox
        Me.MusicListComboBox = New System.Windows.Forms.ComboBox
        Me.FileTypesList = New System.Windows.Forms.ListView
        Me.PlayColumnHeader = New System.Windows.Forms.ColumnHeader
        Me.FileTypesLabel = New System.Windows.Forms.Label
        Me.MediaHintLabel = New System.Windows.Forms.Label
        Me.AutoPlayCheckBox = New System.Windows.Forms.CheckBox
        Me.TabBurn = New System.Windows.Forms.TabPage
        Me.BurnMessageLabel = New System.Windows.Forms.Label
        Me.TabWeb = New System.Windows.Forms.TabPage
        Me.WebNodeDoubleClickCheckBox = New System.Windows.Forms.CheckBox
        Me.HomePageTextBox = New System.Windows.Forms.TextBox
        Me.HomePageLabel = New System.Windows.Forms.Label
        Me.WebMessageLabel = New System.Windows.Forms.Label
        Me.WebLimitLabel = New System.Windows.Forms.Label
        Me.RecentVisitsNumeric = New System.Windows.Forms.NumericUpDown
        Me.CacheGroup = New System.Windows.Forms.GroupBox
        Me.CacheRadio3 = New System.Windows.Forms.RadioButton
        Me.CacheRadio2 = New System.Windows.Forms.RadioButton
        Me.CacheRadio1 = New System.Windows.Forms.RadioButton
        Me.OptionCheckBox6 = New System.Windows.Forms.CheckBox
        Me.OptionCheckBox5 = New System.Windows.Forms.CheckBox
        Me.ShortcutCheckBox = New System.Windows.Forms.CheckBox
        Me.SearchCheckBox = New System.Windows.Forms.CheckBox
        Me.DragCheckBox = New System.Windows.Forms.CheckBox
        Me.SuppressCheckBox = New System.Windows.Forms.CheckBox
        Me.GeneralTab = New System.Windows.Forms.TabPage
        Me.FontTypeNameLabel = New System.Windows.Forms.Label
        Me.FontSizeValueLabel = New System.Windows.Forms.Label
        Me.FontTypeLabel = New System.Windows.Forms.Label
        Me.FontSizeLabel = New System.Windows.Forms.Label
        Me.EffectFontButton = New System.Windows.Forms.Button
        Me.DisplayFontButton = New System.Windows.Forms.Button
        Me.ViewGroup = New System.Windows.Forms.GroupBox
        Me.MusicColorLabel = New System.Windows.Forms.Label
        Me.NetworkColorLabel = New System.Windows.Forms.Label
        Me.TabBackColorLabel = New System.Windows.Forms.Label
        Me.MenuColorLabel = New System.Windows.Forms.Label
        Me.DefaultColourButton = New System.Windows.Forms.Button
        Me.MenuColorButton = New System.Windows.Forms.Button
        Me.MusicViewRadio = New System.Windows.Forms.RadioButton
        Me.NetworkViewRadio = New System.Windows.Forms.RadioButton
        Me.TabBackgroundRadio = New System.Windows.Forms.RadioButton
        Me.MenuItemsRadio = New System.Windows.Forms.RadioButton
        Me.FontsLabel = New System.Windows.Forms.Label
        Me.SaveButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.ColorDialog = New System.Windows.Forms.ColorDialog
        Me.FontDialog = New System.Windows.Forms.FontDialog
        Me.TabSettings.SuspendLayout()
        Me.TabMedia.SuspendLayout()
        Me.TabBurn.SuspendLayout()
        Me.TabWeb.SuspendLayout()
        CType(Me.RecentVisitsNumeric, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.CacheGroup.SuspendLayout()
        Me.GeneralTab.SuspendLayout()
        Me.ViewGroup.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabSettings
        '
        Me.TabSettings.Controls.Add(Me.TabMedia)
        Me.TabSettings.Controls.Add(Me.TabBurn)
        Me.TabSettings.Controls.Add(Me.TabWeb)
        Me.TabSettings.Controls.Add(Me.GeneralTab)
        Me.TabSettings.Location = New System.Drawing.Point(12, 11)
        Me.TabSettings.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabSettings.Name = "tabsettings"
        Me.TabSettings.SelectedIndex = 0
        Me.TabSettings.Size = New System.Drawing.Size(789, 449)
        Me.TabSettings.TabIndex = 0
        '
        'TabMedia
        '
        Me.TabMedia.Controls.Add(Me.MediaMessageLabel)
        Me.TabMedia.Controls.Add(Me.OnTopCheckBox)
        Me.TabMedia.Controls.Add(Me.AutoAddCheckBox)
        Me.TabMedia.Controls.Add(Me.DoublePlayCheckBox)
        Me.TabMedia.Controls.Add(Me.OnClickCheckBox)
        Me.TabMedia.Controls.Add(Me.MenuAutoHideCheckBox)
        Me.TabMedia.Controls.Add(Me.FillPlayNowCheckBox)
        Me.TabMedia.Controls.Add(Me.MusicListComboBox)
        Me.TabMedia.Controls.Add(Me.FileTypesList)
        Me.TabMedia.Controls.Add(Me.FileTypesLabel)
        Me.TabMedia.Controls.Add(Me.MediaHintLabel)
        Me.TabMedia.Controls.Add(Me.AutoPlayCheckBox)
        Me.TabMedia.Location = New System.Drawing.Point(4, 25)
        Me.TabMedia.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabMedia.Name = "TabMedia"
        Me.TabMedia.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabMedia.Size = New System.Drawing.Size(781, 420)
        Me.TabMedia.TabIndex = 0
        Me.TabMedia.Text = "Media"
        Me.TabMedia.UseVisualStyleBackColor = True
        '
        'MediaMessageLabel
        '
        Me.MediaMessageLabel.AutoSize = True
        Me.MediaMessageLabel.Location = New System.Drawing.Point(13, 384)
        Me.MediaMessageLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MediaMessageLabel.Name = "lbwebmircmessagemedia"
        Me.MediaMessageLabel.Size = New System.Drawing.Size(449, 17)
        Me.MediaMessageLabel.TabIndex = 12
        Me.MediaMessageLabel.Text = "Setting takes effect only when image is completely stopped and playlist is not ope" & _
            "ned"
        '
        'OnTopCheckBox
        '
        Me.OnTopCheckBox.AutoSize = True
        Me.OnTopCheckBox.Location = New System.Drawing.Point(17, 271)
        Me.OnTopCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OnTopCheckBox.Name = "chkontop"
        Me.OnTopCheckBox.Size = New System.Drawing.Size(122, 21)
        Me.OnTopCheckBox.TabIndex = 11
        Me.OnTopCheckBox.Text = "Stay on top of other applications "
        Me.OnTopCheckBox.UseVisualStyleBackColor = True
        '
        'AutoAddCheckBox
        '
        Me.AutoAddCheckBox.AutoSize = True
        Me.AutoAddCheckBox.Location = New System.Drawing.Point(17, 244)
        Me.AutoAddCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AutoAddCheckBox.Name = "chkautoadd"
        Me.AutoAddCheckBox.Size = New System.Drawing.Size(231, 21)
        Me.AutoAddCheckBox.TabIndex = 10
        Me.AutoAddCheckBox.Text = "Add music to list on selection "
        Me.AutoAddCheckBox.UseVisualStyleBackColor = True
        '
        'DoublePlayCheckBox
        '
        Me.DoublePlayCheckBox.AutoSize = True
        Me.DoublePlayCheckBox.Location = New System.Drawing.Point(17, 217)
        Me.DoublePlayCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.DoublePlayCheckBox.Name = "chkdoubleplay"
        Me.DoublePlayCheckBox.Size = New System.Drawing.Size(175, 21)
        Me.DoublePlayCheckBox.TabIndex = 8
        Me.DoublePlayCheckBox.Text = "Double-click play"
        Me.DoublePlayCheckBox.UseVisualStyleBackColor = True
        '
        'OnClickCheckBox
        '
        Me.OnClickCheckBox.AutoSize = True
        Me.OnClickCheckBox.Location = New System.Drawing.Point(17, 190)
        Me.OnClickCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.OnClickCheckBox.Name = "chkonclick"
        Me.OnClickCheckBox.Size = New System.Drawing.Size(174, 21)
        Me.OnClickCheckBox.TabIndex = 7
        Me.OnClickCheckBox.Text = "Play music on selection "
        Me.OnClickCheckBox.UseVisualStyleBackColor = True
        '
        'MenuAutoHideCheckBox
        '
        Me.MenuAutoHideCheckBox.AutoSize = True
        Me.MenuAutoHideCheckBox.Location = New System.Drawing.Point(17, 162)
        Me.MenuAutoHideCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MenuAutoHideCheckBox.Name = "chkmenuautohide"
        Me.MenuAutoHideCheckBox.Size = New System.Drawing.Size(180, 21)
        Me.MenuAutoHideCheckBox.TabIndex = 6
        Me.MenuAutoHideCheckBox.Text = "Hide title bar when full"
        Me.MenuAutoHideCheckBox.UseVisualStyleBackColor = True
        '
        'FillPlayNowCheckBox
        '
        Me.FillPlayNowCheckBox.AutoSize = True
        Me.FillPlayNowCheckBox.Location = New System.Drawing.Point(17, 135)
        Me.FillPlayNowCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FillPlayNowCheckBox.Name = "chkfillplaynow"
        Me.FillPlayNowCheckBox.Size = New System.Drawing.Size(244, 21)
        Me.FillPlayNowCheckBox.TabIndex = 5
        Me.FillPlayNowCheckBox.Text = "Fill list before playing"
        Me.FillPlayNowCheckBox.UseVisualStyleBackColor = True
        '
        'MusicListComboBox
        '
        Me.MusicListComboBox.FormattingEnabled = True
        Me.MusicListComboBox.Location = New System.Drawing.Point(17, 96)
        Me.MusicListComboBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MusicListComboBox.Name = "cmdmusiclistset"
        Me.MusicListComboBox.Size = New System.Drawing.Size(147, 24)
        Me.MusicListComboBox.TabIndex = 4
        '
        'FileTypesList
        '
        Me.FileTypesList.CheckBoxes = True
        Me.FileTypesList.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.PlayColumnHeader})
        Me.FileTypesList.FullRowSelect = True
        Me.FileTypesList.Location = New System.Drawing.Point(523, 54)
        Me.FileTypesList.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.FileTypesList.Name = "lviewfiletypes"
        Me.FileTypesList.Size = New System.Drawing.Size(253, 303)
        Me.FileTypesList.TabIndex = 3
        Me.FileTypesList.UseCompatibleStateImageBehavior = False
        '
        'PlayColumnHeader
        '
        Me.PlayColumnHeader.Text = "Filetype"
        '
        'FileTypesLabel
        '
        Me.FileTypesLabel.AutoSize = True
        Me.FileTypesLabel.Location = New System.Drawing.Point(519, 20)
        Me.FileTypesLabel.Name = "Label2"
        Me.FileTypesLabel.Size = New System.Drawing.Size(120, 17)
        Me.FileTypesLabel.TabIndex = 2
        Me.FileTypesLabel.Text = "Music file types list"
        '
        'MediaHintLabel
        '
        Me.MediaHintLabel.AutoSize = True
        Me.MediaHintLabel.Location = New System.Drawing.Point(13, 76)
        Me.MediaHintLabel.Name = "Label1"
        Me.MediaHintLabel.Size = New System.Drawing.Size(115, 17)
        Me.MediaHintLabel.TabIndex = 1
        Me.MediaHintLabel.Text = "Music List Setting"
        '
        'AutoPlayCheckBox
        '
        Me.AutoPlayCheckBox.AutoSize = True
        Me.AutoPlayCheckBox.Location = New System.Drawing.Point(17, 36)
        Me.AutoPlayCheckBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.AutoPlayCheckBox.Name = "autoplayplayer"
        Me.AutoPlayCheckBox.Size = New System.Drawing.Size(86, 21)
        Me.AutoPlayCheckBox.TabIndex = 0
        Me.AutoPlayCheckBox.Text = "Autoplay"
        Me.AutoPlayCheckBox.UseVisualStyleBackColor = True
        '
        'TabBurn
        '
        Me.TabBurn.Controls.Add(Me.BurnMessageLabel)
        Me.TabBurn.Location = New System.Drawing.Point(4, 25)
        Me.TabBurn.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabBurn.Name = "tabburn"
        Me.TabBurn.Padding = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabBurn.Size = New System.Drawing.Size(781, 420)
        Me.TabBurn.TabIndex = 1
        Me.TabBurn.Text = "Burn"
        Me.TabBurn.UseVisualStyleBackColor = True
        '
        'BurnMessageLabel
        '
        Me.BurnMessageLabel.AutoSize = True
        Me.BurnMessageLabel.Location = New System.Drawing.Point(21, 384)
        Me.BurnMessageLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.BurnMessageLabel.Name = "lbwebmircmessageburn"
        Me.BurnMessageLabel.Size = New System.Drawing.Size(449, 17)
        Me.BurnMessageLabel.TabIndex = 10
        Me.BurnMessageLabel.Text = "Setting takes effect only when image is completely stopped and playlist is not ope" & _
            "ned"
        '
        'TabWeb
        '
        Me.TabWeb.Controls.Add(Me.WebNodeDoubleClickCheckBox)
        Me.TabWeb.Controls.Add(Me.HomePageTextBox)
        Me.TabWeb.Controls.Add(Me.HomePageLabel)
        Me.TabWeb.Controls.Add(Me.WebMessageLabel)
        Me.TabWeb.Controls.Add(Me.WebLimitLabel)
        Me.TabWeb.Controls.Add(Me.RecentVisitsNumeric)
        Me.TabWeb.Controls.Add(Me.CacheGroup)
        Me.TabWeb.Controls.Add(Me.OptionCheckBox6)
        Me.TabWeb.Controls.Add(Me.OptionCheckBox5)
        Me.TabWeb.Controls.Add(Me.ShortcutCheckBox)
        Me.TabWeb.Controls.Add(Me.SearchCheckBox)
        Me.TabWeb.Controls.Add(Me.DragCheckBox)
        Me.TabWeb.Controls.Add(Me.SuppressCheckBox)
        Me.TabWeb.Location = New System.Drawing.Point(4, 25)
        Me.TabWeb.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.TabWeb.Name = "Tabweb"
        Me.TabWeb.Size = New System.Drawing.Size(781, 420)
        Me.TabWeb.TabIndex = 2
        Me.TabWeb.Text = "Web && MIRC"
        Me.TabWeb.UseVisualStyleBackColor = True
        '
        'WebNodeDoubleClickCheckBox
        '
        Me.WebNodeDoubleClickCheckBox.AutoSize = True
        Me.WebNodeDoubleClickCheckBox.Location = New System.Drawing.Point(4, 104)
        Me.WebNodeDoubleClickCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.WebNodeDoubleClickCheckBox.Name = "chkwebnodedbclk"
        Me.WebNodeDoubleClickCheckBox.Size = New System.Drawing.Size(233, 21)
        Me.WebNodeDoubleClickCheckBox.TabIndex = 12
        Me.WebNodeDoubleClickCheckBox.Text = "Web Search"
        Me.WebNodeDoubleClickCheckBox.UseVisualStyleBackColor = True
        '
        'HomePageTextBox
        '
        Me.HomePageTextBox.Location = New System.Drawing.Point(253, 146)
        Me.HomePageTextBox.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.HomePageTextBox.Name = "txthomepage"
        Me.HomePageTextBox.Size = New System.Drawing.Size(247, 22)
        Me.HomePageTextBox.TabIndex = 11
        Me.HomePageTextBox.Text = ""
        '
        'HomePageLabel
        '
        Me.HomePageLabel.AutoSize = True
        Me.HomePageLabel.Location = New System.Drawing.Point(8, 146)
        Me.HomePageLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.HomePageLabel.Name = "Label3"
        Me.HomePageLabel.Size = New System.Drawing.Size(123, 17)
        Me.HomePageLabel.TabIndex = 10
        Me.HomePageLabel.Text = "Home page"
        '
        'WebMessageLabel
        '
        Me.WebMessageLabel.AutoSize = True
        Me.WebMessageLabel.Location = New System.Drawing.Point(8, 389)
        Me.WebMessageLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.WebMessageLabel.Name = "lbwebmircmessage"
        Me.WebMessageLabel.Size = New System.Drawing.Size(379, 17)
        Me.WebMessageLabel.TabIndex = 9
        Me.WebMessageLabel.Text = "Mirc Color"
        '
        'WebLimitLabel
        '
        Me.WebLimitLabel.AutoSize = True
        Me.WebLimitLabel.Location = New System.Drawing.Point(92, 352)
        Me.WebLimitLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.WebLimitLabel.Name = "lbweblimit"
        Me.WebLimitLabel.Size = New System.Drawing.Size(232, 17)
        Me.WebLimitLabel.TabIndex = 8
        Me.WebLimitLabel.Text = "Recent visits to keep"
        '
        'RecentVisitsNumeric
        '
        Me.RecentVisitsNumeric.Location = New System.Drawing.Point(12, 350)
        Me.RecentVisitsNumeric.Margin = New System.Windows.Forms.Padding(4)
        Me.RecentVisitsNumeric.Name = "numrecentvisits"
        Me.RecentVisitsNumeric.Size = New System.Drawing.Size(75, 22)
        Me.RecentVisitsNumeric.TabIndex = 7
        Me.RecentVisitsNumeric.Value = New Decimal(New Integer() {10, 0, 0, 0})
        '
        'CacheGroup
        '
        Me.CacheGroup.Controls.Add(Me.CacheRadio3)
        Me.CacheGroup.Controls.Add(Me.CacheRadio2)
        Me.CacheGroup.Controls.Add(Me.CacheRadio1)
        Me.CacheGroup.Location = New System.Drawing.Point(4, 198)
        Me.CacheGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.CacheGroup.Name = "cachegrp"
        Me.CacheGroup.Padding = New System.Windows.Forms.Padding(4)
        Me.CacheGroup.Size = New System.Drawing.Size(271, 130)
        Me.CacheGroup.TabIndex = 6
        Me.CacheGroup.TabStop = False
        Me.CacheGroup.Text = "Cache Web History"
        '
        'CacheRadio3
        '
        Me.CacheRadio3.AutoSize = True
        Me.CacheRadio3.Location = New System.Drawing.Point(8, 94)
        Me.CacheRadio3.Margin = New System.Windows.Forms.Padding(4)
        Me.CacheRadio3.Name = "cacherad3"
        Me.CacheRadio3.Size = New System.Drawing.Size(202, 21)
        Me.CacheRadio3.TabIndex = 2
        Me.CacheRadio3.TabStop = True
        Me.CacheRadio3.Text = "Do not Cache"
        Me.CacheRadio3.UseVisualStyleBackColor = True
        '
        'CacheRadio2
        '
        Me.CacheRadio2.AutoSize = True
        Me.CacheRadio2.Location = New System.Drawing.Point(8, 65)
        Me.CacheRadio2.Margin = New System.Windows.Forms.Padding(4)
        Me.CacheRadio2.Name = "cacherad2"
        Me.CacheRadio2.Size = New System.Drawing.Size(119, 21)
        Me.CacheRadio2.TabIndex = 1
        Me.CacheRadio2.TabStop = True
        Me.CacheRadio2.Text = "Until Page Close"
        Me.CacheRadio2.UseVisualStyleBackColor = True
        '
        'CacheRadio1
        '
        Me.CacheRadio1.AutoSize = True
        Me.CacheRadio1.Location = New System.Drawing.Point(8, 37)
        Me.CacheRadio1.Margin = New System.Windows.Forms.Padding(4)
        Me.CacheRadio1.Name = "cacherad1"
        Me.CacheRadio1.Size = New System.Drawing.Size(71, 21)
        Me.CacheRadio1.TabIndex = 0
        Me.CacheRadio1.TabStop = True
        Me.CacheRadio1.Text = "Cache Folder"
        Me.CacheRadio1.UseVisualStyleBackColor = True
        '
        'OptionCheckBox6
        '
        Me.OptionCheckBox6.AutoSize = True
        Me.OptionCheckBox6.Enabled = False
        Me.OptionCheckBox6.Location = New System.Drawing.Point(303, 236)
        Me.OptionCheckBox6.Margin = New System.Windows.Forms.Padding(4)
        Me.OptionCheckBox6.Name = "CheckBox6"
        Me.OptionCheckBox6.Size = New System.Drawing.Size(100, 21)
        Me.OptionCheckBox6.TabIndex = 5
        Me.OptionCheckBox6.Text = "CheckBox6"
        Me.OptionCheckBox6.UseVisualStyleBackColor = True
        Me.OptionCheckBox6.Visible = False
        '
        'OptionCheckBox5
        '
        Me.OptionCheckBox5.AutoSize = True
        Me.OptionCheckBox5.Enabled = False
        Me.OptionCheckBox5.Location = New System.Drawing.Point(303, 274)
        Me.OptionCheckBox5.Margin = New System.Windows.Forms.Padding(4)
        Me.OptionCheckBox5.Name = "CheckBox5"
        Me.OptionCheckBox5.Size = New System.Drawing.Size(100, 21)
        Me.OptionCheckBox5.TabIndex = 4
        Me.OptionCheckBox5.Text = "CheckBox5"
        Me.OptionCheckBox5.UseVisualStyleBackColor = True
        Me.OptionCheckBox5.Visible = False
        '
        'ShortcutCheckBox
        '
        Me.ShortcutCheckBox.AutoSize = True
        Me.ShortcutCheckBox.Location = New System.Drawing.Point(4, 75)
        Me.ShortcutCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.ShortcutCheckBox.Name = "chkshortcut"
        Me.ShortcutCheckBox.Size = New System.Drawing.Size(196, 21)
        Me.ShortcutCheckBox.TabIndex = 3
        Me.ShortcutCheckBox.Text = "All Shortcut in typed order"
        Me.ShortcutCheckBox.UseVisualStyleBackColor = True
        '
        'SearchCheckBox
        '
        Me.SearchCheckBox.AutoSize = True
        Me.SearchCheckBox.Enabled = False
        Me.SearchCheckBox.Location = New System.Drawing.Point(303, 307)
        Me.SearchCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.SearchCheckBox.Name = "chksearch"
        Me.SearchCheckBox.Size = New System.Drawing.Size(160, 21)
        Me.SearchCheckBox.TabIndex = 2
        Me.SearchCheckBox.Text = "Web Search"
        Me.SearchCheckBox.UseVisualStyleBackColor = True
        Me.SearchCheckBox.Visible = False
        '
        'DragCheckBox
        '
        Me.DragCheckBox.AutoSize = True
        Me.DragCheckBox.Location = New System.Drawing.Point(4, 46)
        Me.DragCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.DragCheckBox.Name = "chkdrag"
        Me.DragCheckBox.Size = New System.Drawing.Size(164, 21)
        Me.DragCheckBox.TabIndex = 1
        Me.DragCheckBox.Text = "Drag&&Drop Enabled"
        Me.DragCheckBox.UseVisualStyleBackColor = True
        '
        'SuppressCheckBox
        '
        Me.SuppressCheckBox.AutoSize = True
        Me.SuppressCheckBox.Location = New System.Drawing.Point(4, 17)
        Me.SuppressCheckBox.Margin = New System.Windows.Forms.Padding(4)
        Me.SuppressCheckBox.Name = "chksupse"
        Me.SuppressCheckBox.Size = New System.Drawing.Size(192, 21)
        Me.SuppressCheckBox.TabIndex = 0
        Me.SuppressCheckBox.Text = "Single Window App"
        Me.SuppressCheckBox.UseVisualStyleBackColor = True
        '
        'GeneralTab
        '
        Me.GeneralTab.Controls.Add(Me.FontTypeNameLabel)
        Me.GeneralTab.Controls.Add(Me.FontSizeValueLabel)
        Me.GeneralTab.Controls.Add(Me.FontTypeLabel)
        Me.GeneralTab.Controls.Add(Me.FontSizeLabel)
        Me.GeneralTab.Controls.Add(Me.EffectFontButton)
        Me.GeneralTab.Controls.Add(Me.DisplayFontButton)
        Me.GeneralTab.Controls.Add(Me.ViewGroup)
        Me.GeneralTab.Controls.Add(Me.FontsLabel)
        Me.GeneralTab.Location = New System.Drawing.Point(4, 25)
        Me.GeneralTab.Margin = New System.Windows.Forms.Padding(4)
        Me.GeneralTab.Name = "tabgen"
        Me.GeneralTab.Size = New System.Drawing.Size(781, 420)
        Me.GeneralTab.TabIndex = 3
        Me.GeneralTab.Text = "General"
        Me.GeneralTab.UseVisualStyleBackColor = True
        '
        'FontTypeNameLabel
        '
        Me.FontTypeNameLabel.AutoSize = True
        Me.FontTypeNameLabel.Location = New System.Drawing.Point(300, 65)
        Me.FontTypeNameLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FontTypeNameLabel.Name = "lbtypefont"
        Me.FontTypeNameLabel.Size = New System.Drawing.Size(0, 17)
        Me.FontTypeNameLabel.TabIndex = 9
        '
        'FontSizeValueLabel
        '
        Me.FontSizeValueLabel.AutoSize = True
        Me.FontSizeValueLabel.Location = New System.Drawing.Point(300, 25)
        Me.FontSizeValueLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FontSizeValueLabel.Name = "lbsizefont"
        Me.FontSizeValueLabel.Size = New System.Drawing.Size(0, 17)
        Me.FontSizeValueLabel.TabIndex = 8
        '
        'FontTypeLabel
        '
        Me.FontTypeLabel.AutoSize = True
        Me.FontTypeLabel.Location = New System.Drawing.Point(143, 65)
        Me.FontTypeLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FontTypeLabel.Name = "lbfonttype"
        Me.FontTypeLabel.Size = New System.Drawing.Size(72, 17)
        Me.FontTypeLabel.TabIndex = 6
        Me.FontTypeLabel.Text = "Mirc Color"
        '
        'FontSizeLabel
        '
        Me.FontSizeLabel.AutoSize = True
        Me.FontSizeLabel.Location = New System.Drawing.Point(143, 25)
        Me.FontSizeLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FontSizeLabel.Name = "lbfontsize"
        Me.FontSizeLabel.Size = New System.Drawing.Size(35, 17)
        Me.FontSizeLabel.TabIndex = 5
        Me.FontSizeLabel.Tag = ""
        Me.FontSizeLabel.Text = "Font"
        '
        'EffectFontButton
        '
        Me.EffectFontButton.Location = New System.Drawing.Point(609, 18)
        Me.EffectFontButton.Margin = New System.Windows.Forms.Padding(4)
        Me.EffectFontButton.Name = "btneffont"
        Me.EffectFontButton.Size = New System.Drawing.Size(148, 28)
        Me.EffectFontButton.TabIndex = 4
        Me.EffectFontButton.Text = "Default Font"
        Me.EffectFontButton.UseVisualStyleBackColor = True
        '
        'DisplayFontButton
        '
        Me.DisplayFontButton.Location = New System.Drawing.Point(445, 18)
        Me.DisplayFontButton.Margin = New System.Windows.Forms.Padding(4)
        Me.DisplayFontButton.Name = "btnfontdisplay"
        Me.DisplayFontButton.Size = New System.Drawing.Size(148, 28)
        Me.DisplayFontButton.TabIndex = 3
        Me.DisplayFontButton.Text = "Display Colors/Font"
        Me.DisplayFontButton.UseVisualStyleBackColor = True
        '
        'ViewGroup
        '
        Me.ViewGroup.Controls.Add(Me.MusicColorLabel)
        Me.ViewGroup.Controls.Add(Me.NetworkColorLabel)
        Me.ViewGroup.Controls.Add(Me.TabBackColorLabel)
        Me.ViewGroup.Controls.Add(Me.MenuColorLabel)
        Me.ViewGroup.Controls.Add(Me.DefaultColourButton)
        Me.ViewGroup.Controls.Add(Me.MenuColorButton)
        Me.ViewGroup.Controls.Add(Me.MusicViewRadio)
        Me.ViewGroup.Controls.Add(Me.NetworkViewRadio)
        Me.ViewGroup.Controls.Add(Me.TabBackgroundRadio)
        Me.ViewGroup.Controls.Add(Me.MenuItemsRadio)
        Me.ViewGroup.Location = New System.Drawing.Point(4, 161)
        Me.ViewGroup.Margin = New System.Windows.Forms.Padding(4)
        Me.ViewGroup.Name = "GroupBox1"
        Me.ViewGroup.Padding = New System.Windows.Forms.Padding(4)
        Me.ViewGroup.Size = New System.Drawing.Size(771, 229)
        Me.ViewGroup.TabIndex = 2
        Me.ViewGroup.TabStop = False
        Me.ViewGroup.Text = "Appearance"
        '
        'MusicColorLabel
        '
        Me.MusicColorLabel.AutoSize = True
        Me.MusicColorLabel.Location = New System.Drawing.Point(240, 129)
        Me.MusicColorLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MusicColorLabel.Name = "lbmusiccolor"
        Me.MusicColorLabel.Size = New System.Drawing.Size(36, 17)
        Me.MusicColorLabel.TabIndex = 11
        Me.MusicColorLabel.Text = "___"
        '
        'NetworkColorLabel
        '
        Me.NetworkColorLabel.AutoSize = True
        Me.NetworkColorLabel.Location = New System.Drawing.Point(240, 98)
        Me.NetworkColorLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.NetworkColorLabel.Name = "lbnetworkcolor"
        Me.NetworkColorLabel.Size = New System.Drawing.Size(36, 17)
        Me.NetworkColorLabel.TabIndex = 10
        Me.NetworkColorLabel.Text = "___"
        '
        'TabBackColorLabel
        '
        Me.TabBackColorLabel.AutoSize = True
        Me.TabBackColorLabel.Location = New System.Drawing.Point(240, 73)
        Me.TabBackColorLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.TabBackColorLabel.Name = "lbtabbkcolor"
        Me.TabBackColorLabel.Size = New System.Drawing.Size(36, 17)
        Me.TabBackColorLabel.TabIndex = 9
        Me.TabBackColorLabel.Text = "___"
        '
        'MenuColorLabel
        '
        Me.MenuColorLabel.AutoSize = True
        Me.MenuColorLabel.Location = New System.Drawing.Point(240, 42)
        Me.MenuColorLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.MenuColorLabel.Name = "lbmenuscolor"
        Me.MenuColorLabel.Size = New System.Drawing.Size(36, 17)
        Me.MenuColorLabel.TabIndex = 8
        Me.MenuColorLabel.Text = "___"
        '
        'DefaultColourButton
        '
        Me.DefaultColourButton.Location = New System.Drawing.Point(605, 23)
        Me.DefaultColourButton.Margin = New System.Windows.Forms.Padding(4)
        Me.DefaultColourButton.Name = "btndefcolour"
        Me.DefaultColourButton.Size = New System.Drawing.Size(148, 28)
        Me.DefaultColourButton.TabIndex = 7
        Me.DefaultColourButton.Text = "Default Colours"
        Me.DefaultColourButton.UseVisualStyleBackColor = True
        '
        'MenuColorButton
        '
        Me.MenuColorButton.Location = New System.Drawing.Point(441, 23)
        Me.MenuColorButton.Margin = New System.Windows.Forms.Padding(4)
        Me.MenuColorButton.Name = "btnfontmenucolor"
        Me.MenuColorButton.Size = New System.Drawing.Size(148, 28)
        Me.MenuColorButton.TabIndex = 6
        Me.MenuColorButton.Text = "Menu Font && Color"
        Me.MenuColorButton.UseVisualStyleBackColor = True
        '
        'MusicViewRadio
        '
        Me.MusicViewRadio.AutoSize = True
        Me.MusicViewRadio.Location = New System.Drawing.Point(8, 124)
        Me.MusicViewRadio.Margin = New System.Windows.Forms.Padding(4)
        Me.MusicViewRadio.Name = "radmusicview"
        Me.MusicViewRadio.Size = New System.Drawing.Size(110, 21)
        Me.MusicViewRadio.TabIndex = 3
        Me.MusicViewRadio.TabStop = True
        Me.MusicViewRadio.Text = "Music view"
        Me.MusicViewRadio.UseVisualStyleBackColor = True
        '
        'NetworkViewRadio
        '
        Me.NetworkViewRadio.AutoSize = True
        Me.NetworkViewRadio.Location = New System.Drawing.Point(8, 96)
        Me.NetworkViewRadio.Margin = New System.Windows.Forms.Padding(4)
        Me.NetworkViewRadio.Name = "ranetworkview"
        Me.NetworkViewRadio.Size = New System.Drawing.Size(132, 21)
        Me.NetworkViewRadio.TabIndex = 2
        Me.NetworkViewRadio.TabStop = True
        Me.NetworkViewRadio.Text = "Network view"
        Me.NetworkViewRadio.UseVisualStyleBackColor = True
        '
        'TabBackgroundRadio
        '
        Me.TabBackgroundRadio.AutoSize = True
        Me.TabBackgroundRadio.Location = New System.Drawing.Point(8, 68)
        Me.TabBackgroundRadio.Margin = New System.Windows.Forms.Padding(4)
        Me.TabBackgroundRadio.Name = "radtabbackgr"
        Me.TabBackgroundRadio.Size = New System.Drawing.Size(106, 21)
        Me.TabBackgroundRadio.TabIndex = 1
        Me.TabBackgroundRadio.TabStop = True
        Me.TabBackgroundRadio.Text = "Tab background"
        Me.TabBackgroundRadio.UseVisualStyleBackColor = True
        '
        'MenuItemsRadio
        '
        Me.MenuItemsRadio.AutoSize = True
        Me.MenuItemsRadio.Location = New System.Drawing.Point(8, 39)
        Me.MenuItemsRadio.Margin = New System.Windows.Forms.Padding(4)
        Me.MenuItemsRadio.Name = "radmenuitems"
        Me.MenuItemsRadio.Size = New System.Drawing.Size(71, 21)
        Me.MenuItemsRadio.TabIndex = 0
        Me.MenuItemsRadio.TabStop = True
        Me.MenuItemsRadio.Text = "Menu items"
        Me.MenuItemsRadio.UseVisualStyleBackColor = True
        '
        'FontsLabel
        '
        Me.FontsLabel.AutoSize = True
        Me.FontsLabel.Location = New System.Drawing.Point(8, 18)
        Me.FontsLabel.Margin = New System.Windows.Forms.Padding(4, 0, 4, 0)
        Me.FontsLabel.Name = "lbfonts"
        Me.FontsLabel.Size = New System.Drawing.Size(48, 17)
        Me.FontsLabel.TabIndex = 0
        Me.FontsLabel.Text = "Colors"
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(265, 479)
        Me.SaveButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.SaveButton.Name = "Button1"
        Me.SaveButton.Size = New System.Drawing.Size(104, 38)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "OK"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(439, 479)
        Me.CancelButton.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.CancelButton.Name = "Button2"
        Me.CancelButton.Size = New System.Drawing.Size(104, 38)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Text = "CANCEL"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'FontDialog
        '
        Me.FontDialog.Color = System.Drawing.SystemColors.ControlText
        '
        'frmsettings
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(8.0!, 16.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.White
        Me.ClientSize = New System.Drawing.Size(813, 529)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.SaveButton)
        Me.Controls.Add(Me.TabSettings)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.Fixed3D
        Me.Margin = New System.Windows.Forms.Padding(3, 2, 3, 2)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "frmsettings"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Setting Manager"
        Me.TabSettings.ResumeLayout(False)
        Me.TabMedia.ResumeLayout(False)
        Me.TabMedia.PerformLayout()
        Me.TabBurn.ResumeLayout(False)
        Me.TabBurn.PerformLayout()
        Me.TabWeb.ResumeLayout(False)
        Me.TabWeb.PerformLayout()
        CType(Me.RecentVisitsNumeric, System.ComponentModel.ISupportInitialize).EndInit()
        Me.CacheGroup.ResumeLayout(False)
        Me.CacheGroup.PerformLayout()
        Me.GeneralTab.ResumeLayout(False)
        Me.GeneralTab.PerformLayout()
        Me.ViewGroup.ResumeLayout(False)
        Me.ViewGroup.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents TabSettings As System.Windows.Forms.TabControl
    Friend WithEvents TabMedia As System.Windows.Forms.TabPage
    Friend WithEvents TabBurn As System.Windows.Forms.TabPage
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents AutoPlayCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MediaHintLabel As System.Windows.Forms.Label
    Friend WithEvents FileTypesList As System.Windows.Forms.ListView
    Friend WithEvents PlayColumnHeader As System.Windows.Forms.ColumnHeader
    Friend WithEvents FileTypesLabel As System.Windows.Forms.Label
    Friend WithEvents DoublePlayCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OnClickCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MenuAutoHideCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents FillPlayNowCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MusicListComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents TabWeb As System.Windows.Forms.TabPage
    Friend WithEvents AutoAddCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents OnTopCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents RecentVisitsNumeric As System.Windows.Forms.NumericUpDown
    Friend WithEvents CacheGroup As System.Windows.Forms.GroupBox
    Friend WithEvents CacheRadio3 As System.Windows.Forms.RadioButton
    Friend WithEvents CacheRadio2 As System.Windows.Forms.RadioButton
    Friend WithEvents CacheRadio1 As System.Windows.Forms.RadioButton
    Friend WithEvents OptionCheckBox6 As System.Windows.Forms.CheckBox
    Friend WithEvents OptionCheckBox5 As System.Windows.Forms.CheckBox
    Friend WithEvents ShortcutCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SearchCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents DragCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents SuppressCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents WebLimitLabel As System.Windows.Forms.Label
    Friend WithEvents MediaMessageLabel As System.Windows.Forms.Label
    Friend WithEvents BurnMessageLabel As System.Windows.Forms.Label
    Friend WithEvents WebMessageLabel As System.Windows.Forms.Label
    Friend WithEvents GeneralTab As System.Windows.Forms.TabPage
    Friend WithEvents ViewGroup As System.Windows.Forms.GroupBox
    Friend WithEvents MusicViewRadio As System.Windows.Forms.RadioButton
    Friend WithEvents NetworkViewRadio As System.Windows.Forms.RadioButton
    Friend WithEvents TabBackgroundRadio As System.Windows.Forms.RadioButton
    Friend WithEvents MenuItemsRadio As System.Windows.Forms.RadioButton
    Friend WithEvents FontsLabel As System.Windows.Forms.Label
    Friend WithEvents ColorDialog As System.Windows.Forms.ColorDialog
    Friend WithEvents HomePageTextBox As System.Windows.Forms.TextBox
    Friend WithEvents HomePageLabel As System.Windows.Forms.Label
    Friend WithEvents MenuColorButton As System.Windows.Forms.Button
    Friend WithEvents DisplayFontButton As System.Windows.Forms.Button
    Friend WithEvents FontDialog As System.Windows.Forms.FontDialog
    Friend WithEvents EffectFontButton As System.Windows.Forms.Button
    Friend WithEvents DefaultColourButton As System.Windows.Forms.Button
    Friend WithEvents FontTypeLabel As System.Windows.Forms.Label
    Friend WithEvents FontSizeLabel As System.Windows.Forms.Label
    Friend WithEvents MusicColorLabel As System.Windows.Forms.Label
    Friend WithEvents NetworkColorLabel As System.Windows.Forms.Label
    Friend WithEvents TabBackColorLabel As System.Windows.Forms.Label
    Friend WithEvents MenuColorLabel As System.Windows.Forms.Label
    Friend WithEvents FontTypeNameLabel As System.Windows.Forms.Label
    Friend WithEvents FontSizeValueLabel As System.Windows.Forms.Label
    Friend WithEvents WebNodeDoubleClickCheckBox As System.Windows.Forms.CheckBox
End Class
