''' <summary>
''' Settings dialog that loads stored options into its controls and, on Save, writes them back both
''' to AppSettings fields and to values under a writable key in the LocalMachine registry hive. Most
''' options are integer flags where 1 means on: loading maps them to check boxes, and saving writes
''' 1 or 0 back, setting the field before the registry value. Loading clears TopMost on frmgarvirio,
''' and Save and Cancel each set it again. The font and colour buttons bypass Save: each writes
''' My.Settings and saves it at once, so Cancel does not undo them.
''' </summary>
Public Class frmsettings
    Private Sub frmsettings_Load() Handles MyBase.Load
        Try
            FileTypesList.View = View.Details
            ' Only the value 1 checks a box here and in the blocks below; any other stored value,
            ' not just 0, leaves it unchecked.
            If AppSettings.autoplayvalue = 1 Then
                AutoPlayCheckBox.Checked = True
            Else
                AutoPlayCheckBox.Checked = False
            End If
            'Display the music list settings to the combo box 
            MusicListComboBox.Items.Clear()
            ' Each entry is added and the one equal to the stored musicsetting is selected. If
            ' none matches, nothing is selected, and Save then keeps the stored value.
            For Each value As String In AppSettings.musiclistsettingarray
                MusicListComboBox.Items.Add(value)
                If AppSettings.musicsetting = value Then
                    MusicListComboBox.SelectedItem = value
                End If
            Next
            ''filltouchplaynow
            If AppSettings.fillfromnowplay = 1 Then
                FillPlayNowCheckBox.Checked = True
            Else
                FillPlayNowCheckBox.Checked = False
            End If
            If AppSettings.menuautohide = 1 Then
                MenuAutoHideCheckBox.Checked = True
            Else
                MenuAutoHideCheckBox.Checked = False
            End If
            ''playonclick
            If AppSettings.playnow = 1 Then
                OnClickCheckBox.Checked = True
            Else
                OnClickCheckBox.Checked = False
            End If
            ''playondoubleclick
            If AppSettings.playnowdoubleclick = 1 Then
                DoublePlayCheckBox.Checked = True
            Else
                DoublePlayCheckBox.Checked = False
            End If
            'autoaddtolist
            If AppSettings.autoaddtolist = 1 Then
                AutoAddCheckBox.Checked = True
            Else
                AutoAddCheckBox.Checked = False
            End If
            'staytotop
            If AppSettings.stayontop = 1 Then
                OnTopCheckBox.Checked = True
            Else
                OnTopCheckBox.Checked = False
            End If

            ' TopMost is cleared while this form is open. OK sets it again from the check box,
            ' CANCEL from the stored setting.
            frmgarvirio.TopMost = False
            'Display all filetypes list i wanted 
            FileTypesList.Items.Clear()
            FileTypesList.Refresh()
            ' Each filetypes entry is an extension followed by a one-digit check flag. For
            ' example, "mp31" gives the item "mp3", checked, and "wma0" gives "wma", unchecked.
            For Each value In AppSettings.filetypes

                Dim checkvalue As Integer
                ' The one-character string is converted implicitly to Integer. A last character
                ' that is not a digit makes the conversion throw, and the Catch then skips every
                ' setting below.
                checkvalue = value.Substring(value.Length - 1, 1)

                Dim lvitem = FileTypesList.Items.Add(value.Substring(0, value.Length - 1))
                If checkvalue = 1 Then
                    lvitem.Checked = True
                Else
                    lvitem.Checked = False
                End If

            Next

            If AppSettings.hidepanel = 1 Then
                SuppressCheckBox.Checked = True
            Else
                SuppressCheckBox.Checked = False

            End If

            If AppSettings.expandtree = 1 Then
                DragCheckBox.Checked = True
            Else
                DragCheckBox.Checked = False

            End If

            If AppSettings.showtooltip = 1 Then
                SearchCheckBox.Checked = True
            Else
                SearchCheckBox.Checked = False

            End If
            If AppSettings.allowmultipleinstance = 1 Then
                ShortcutCheckBox.Checked = True
            Else
                ShortcutCheckBox.Checked = False

            End If

            ' NumericUpDown throws if the stored count is outside its Minimum and Maximum. The
            ' controls after this line, such as the cache radios, homepage, font and colours,
            ' would then keep their designer values.
            RecentVisitsNumeric.Value = AppSettings.historyrecentvisit

            'cache
            Select Case AppSettings.cachewebsettings
                ' The stored value picks one of the three radios. A value outside 0 to 2 leaves
                ' them as designed.
                Case 0
                    CacheRadio1.Checked = True
                Case 1
                    CacheRadio2.Checked = True
                Case 2
                    CacheRadio3.Checked = True
            End Select
            'homepage
            HomePageTextBox.Text = AppSettings.homepage

            'frmsettings display values:
            FontSizeValueLabel.Text = My.Settings.lbrip011.Size.ToString
            FontTypeNameLabel.Text = My.Settings.lbrip011.Name.ToString
            'Colors:
            MenuColorLabel.BackColor = My.Settings.mnuaudiovideoopts
            TabBackColorLabel.BackColor = My.Settings.TabControl1
            NetworkColorLabel.BackColor = My.Settings.treenetwork
            MusicColorLabel.BackColor = My.Settings.lstmusicplay

            If AppSettings.refreshicon = 1 Then
                WebNodeDoubleClickCheckBox.Checked = True
            Else
                WebNodeDoubleClickCheckBox.Checked = False
            End If
        Catch ex As Exception
            AppSettings.showerror(ex.Message, AppSettings.errorloadsettings)
        End Try


    End Sub
    ''' <summary>
    ''' Steps run in order, and each change is applied as soon as it is reached. If any step throws,
    ''' the Catch reports it and the form stays open. Values written before the failure remain in
    ''' both the registry and AppSettings.
    ''' </summary>
    Private Sub SaveButton_Click() Handles SaveButton.Click
        'Save settings 
        Dim regkey As Microsoft.Win32.RegistryKey = Nothing
        Dim checkedtypes As String
        Try

            regkey = Microsoft.Win32.Registry.LocalMachine.OpenSubKey(AppSettings.settingskeypath, True)
            'Setting for music set auto/manual; with no entry selected the stored one stays
            If Not IsNothing(MusicListComboBox.SelectedItem) Then regkey.SetValue(AppSettings.musicsettingvar, MusicListComboBox.SelectedItem.ToString)

            ' With no types checked, nothing is written, and the stored file types and AppSettings
            ' stay as they were.
            If FileTypesList.CheckedItems.Count > 0 Then
                Dim checkedtype As String
                Dim lconvertstring As String = String.Empty
                For inttickitem = 0 To FileTypesList.CheckedItems.Count - 1
                    checkedtype = FileTypesList.CheckedItems(inttickitem).Text
                    ' For checked items A and B, this builds A, separator, B, separator. Trim
                    ' removes only surrounding white space, and the Substring below drops the
                    ' final character, leaving A, separator, B.
                    lconvertstring = lconvertstring & checkedtype & AppSettings.filetypeseparator
                Next
                lconvertstring = lconvertstring.Trim
                checkedtypes = lconvertstring.Substring(0, lconvertstring.Length - 1)
                regkey.SetValue(AppSettings.filetypesettingvar, checkedtypes)
                'filetypes
                AppSettings.setfiletypes(checkedtypes)
            End If

            ''filltouchplaynow
            If FillPlayNowCheckBox.Checked = True Then
                AppSettings.fillfromnowplay = 1
            Else
                AppSettings.fillfromnowplay = 0
            End If
            regkey.SetValue(AppSettings.touchplaynowsettingvar, AppSettings.fillfromnowplay)


            'Setting for total auto hide of menu
            If MenuAutoHideCheckBox.Checked = True Then
                AppSettings.menuautohide = 1
            Else
                AppSettings.menuautohide = 0
            End If
            regkey.SetValue(AppSettings.menuhidesettingvar, AppSettings.menuautohide)

            ''playonclick
            If OnClickCheckBox.Checked = True Then
                AppSettings.playnow = 1
            Else
                AppSettings.playnow = 0
            End If
            regkey.SetValue(AppSettings.playnowsettingvar, AppSettings.playnow)


            ''playondoubleclick
            If DoublePlayCheckBox.Checked = True Then
                AppSettings.playnowdoubleclick = 1
            Else
                AppSettings.playnowdoubleclick = 0
            End If
            regkey.SetValue(AppSettings.doubleplaynowsettingvar, AppSettings.playnowdoubleclick)


            'autoaddtolist
            If AutoAddCheckBox.Checked = True Then
                AppSettings.autoaddtolist = 1
            Else
                AppSettings.autoaddtolist = 0
            End If
            regkey.SetValue(AppSettings.autoaddsettingvar, AppSettings.autoaddtolist)


            'staytotop
            If OnTopCheckBox.Checked = True Then
                ' TopMost is applied at once, which also undoes the clearing done on load.
                frmgarvirio.TopMost = True
                AppSettings.stayontop = 1
            Else
                frmgarvirio.TopMost = False
                AppSettings.stayontop = 0
            End If
            regkey.SetValue(AppSettings.stayontopsettingvar, AppSettings.stayontop)

            'autoplayvar
            If AutoPlayCheckBox.Checked = True Then
                AppSettings.autoplayvalue = 1
                ' Besides the stored flag, the new value goes straight to the media player's
                ' autoStart setting, so it takes effect without a restart.
                frmgarvirio.AxWindowsMediaPlayer1.settings.autoStart = True
            Else
                AppSettings.autoplayvalue = 0
                frmgarvirio.AxWindowsMediaPlayer1.settings.autoStart = False
            End If
            regkey.SetValue(AppSettings.autoplaysettingvar, AppSettings.autoplayvalue)

            If SuppressCheckBox.Checked = True Then
                AppSettings.hidepanel = 1
            Else
                AppSettings.hidepanel = 0
            End If
            regkey.SetValue(AppSettings.hidepanelsettingvar, AppSettings.hidepanel)

            If DragCheckBox.Checked = True Then
                AppSettings.expandtree = 1
            Else
                AppSettings.expandtree = 0
            End If
            ' These three values use literal registry names rather than AppSettings name fields.
            ' Loading reads them through the AppSettings fields expandtree, showtooltip and
            ' allowmultipleinstance.
            regkey.SetValue("chkdrag", AppSettings.expandtree)

            If SearchCheckBox.Checked = True Then
                AppSettings.showtooltip = 1
            Else
                AppSettings.showtooltip = 0
            End If
            regkey.SetValue("chksearch", AppSettings.showtooltip)

            If ShortcutCheckBox.Checked = True Then
                AppSettings.allowmultipleinstance = 1
            Else
                AppSettings.allowmultipleinstance = 0
            End If
            regkey.SetValue("chkshortcut", AppSettings.allowmultipleinstance)

            ' The registry gets the control's Decimal value, while the field gets it rounded to
            ' Integer by CInt.
            regkey.SetValue(AppSettings.recentvisitssettingvar, RecentVisitsNumeric.Value)
            AppSettings.historyrecentvisit = CInt(RecentVisitsNumeric.Value)

            ' The three checks are independent. If no radio is checked, cachewebsettings keeps its
            ' old value, which is written again below.
            If CacheRadio1.Checked = True Then
                AppSettings.cachewebsettings = 0
            End If
            If CacheRadio2.Checked = True Then
                AppSettings.cachewebsettings = 1
            End If
            If CacheRadio3.Checked = True Then
                AppSettings.cachewebsettings = 2
            End If
            regkey.SetValue(AppSettings.cachewebsettingvar, AppSettings.cachewebsettings)

            ' An empty box is ignored, so the homepage cannot be cleared from this form.
            If Not HomePageTextBox.Text = String.Empty Then
                regkey.SetValue(AppSettings.homepagesettingvar, HomePageTextBox.Text)
                AppSettings.homepage = HomePageTextBox.Text
            End If

            If WebNodeDoubleClickCheckBox.Checked = True Then
                AppSettings.refreshicon = 1
            Else
                AppSettings.refreshicon = 0
            End If
            regkey.SetValue("refresh", AppSettings.refreshicon)
            ' The form closes only after every write succeeds, because an exception jumps past
            ' this line.
            Me.Close()
        Catch ex As Exception
            AppSettings.showerror(ex.Message, AppSettings.errorsavesettings)
        Finally
            ' Runs on success and on failure, so the key is released either way.
            If Not IsNothing(regkey) Then regkey.Close()
        End Try


    End Sub
    Private Sub CancelButton_Click() Handles CancelButton.Click
        ' Load cleared TopMost, so it is set back from the stored flag, ignoring any unsaved
        ' change to the check box.
        frmgarvirio.TopMost = (AppSettings.stayontop = 1)
        Me.Close()
    End Sub

    Private Sub MenuColorButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MenuColorButton.Click
        Try
            ' SolidColorOnly and AnyColor limit the dialog to solid colours from its palette.
            ColorDialog.SolidColorOnly = True
            ColorDialog.AnyColor = False
            If ColorDialog.ShowDialog = DialogResult.OK Then
                ' Each radio that is checked gets the chosen colour in both its preview label and
                ' My.Settings.
                If MenuItemsRadio.Checked = True Then
                    MenuColorLabel.BackColor = ColorDialog.Color
                    My.Settings.mnuaudiovideoopts = ColorDialog.Color
                End If
                If TabBackgroundRadio.Checked = True Then
                    TabBackColorLabel.BackColor = ColorDialog.Color
                    My.Settings.TabControl1 = ColorDialog.Color
                End If
                If NetworkViewRadio.Checked = True Then
                    NetworkColorLabel.BackColor = ColorDialog.Color
                    My.Settings.treenetwork = ColorDialog.Color
                End If
                If MusicViewRadio.Checked = True Then
                    MusicColorLabel.BackColor = ColorDialog.Color
                    My.Settings.lstmusicplay = ColorDialog.Color
                End If
                ' This runs on every OK, even when no radio is checked and nothing changed, so the
                ' saved settings are written and the display colour update is called anyway.
                My.Settings.Save()
                AppSettings.updatedisplaycolor()
            End If
        Catch ex As Exception
            AppSettings.showerror(ex.Message, AppSettings.errordisplaycolour)
        End Try

    End Sub

    Private Sub DisplayFontButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DisplayFontButton.Click
        Try
            FontDialog.FontMustExist = True
            ' The dialog only offers sizes from 6 to 15 points.
            FontDialog.MaxSize = 15
            FontDialog.MinSize = 6
            FontDialog.ScriptsOnly = False
            FontDialog.ShowColor = False
            FontDialog.ShowApply = True
            FontDialog.ShowEffects = True
            FontDialog.ShowHelp = True
            ' This later assignment overrides the True set above, so the dialog shows no Apply
            ' button.
            FontDialog.ShowApply = False
            ' The dialog opens on the currently stored font.
            FontDialog.Font = My.Settings.lbrip011
            If FontDialog.ShowDialog = DialogResult.OK Then
                FontSizeValueLabel.Text = FontDialog.Font.Size.ToString
                FontTypeNameLabel.Text = FontDialog.Font.Name.ToString
                My.Settings.lbrip011 = FontDialog.Font
                My.Settings.Save()
                AppSettings.updatedisplayfont()
            End If
        Catch ex As Exception
            AppSettings.showerror(ex.Message, AppSettings.errordisplayfont)
        End Try

    End Sub

    Private Sub EffectFontButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles EffectFontButton.Click
        Try
            FontSizeValueLabel.Text = Windows.Forms.Control.DefaultFont.Size.ToString
            FontTypeNameLabel.Text = Windows.Forms.Control.DefaultFont.Name.ToString
            ' Resets the display font to the Windows Forms default right away, with no
            ' confirmation, and saves it as the dialog does.
            My.Settings.lbrip011 = Windows.Forms.Control.DefaultFont
            My.Settings.Save()
            AppSettings.updatedisplayfont()
        Catch ex As Exception
            AppSettings.showerror(ex.Message, AppSettings.errordefaultfont)
        End Try


    End Sub

    Private Sub DefaultColourButton_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles DefaultColourButton.Click
        Try

            ' All four colours, labels and settings alike, go back to the default control
            ' background in one step, with no prompt.
            MenuColorLabel.BackColor = System.Windows.Forms.Control.DefaultBackColor()
            My.Settings.mnuaudiovideoopts = System.Windows.Forms.Control.DefaultBackColor()
            TabBackColorLabel.BackColor = System.Windows.Forms.Control.DefaultBackColor()
            My.Settings.TabControl1 = System.Windows.Forms.Control.DefaultBackColor()
            NetworkColorLabel.BackColor = System.Windows.Forms.Control.DefaultBackColor()
            My.Settings.treenetwork = System.Windows.Forms.Control.DefaultBackColor()
            MusicColorLabel.BackColor = System.Windows.Forms.Control.DefaultBackColor()
            My.Settings.lstmusicplay = System.Windows.Forms.Control.DefaultBackColor()
            My.Settings.Save()
            AppSettings.updatedisplaycolor()
        Catch ex As Exception
            AppSettings.showerror(ex.Message, AppSettings.errordefaultcolours)
        End Try
    End Sub
End Class
