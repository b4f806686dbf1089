' Settings dialog, display colours and font, about dialog, help link, display handlers.
Imports System.Drawing
Imports System.Reflection
Imports Microsoft.Win32

Public Class SettingsTests

    ''' <summary>
    ''' Shared AppSettings fields that the tests change, read and written by name through
    ''' reflection. Order matters after the first entry, because
    ''' FirstStartCreatesTheKeyWithTheDefaults pairs Fields.Skip(1) by position with its fifteen
    ''' registry value names: autoplayvalue goes with autoplay, historyrecentvisit with
    ''' recentvisits, and so on. If a name has no matching public field, GetField returns Nothing
    ''' and the setup fails.
    ''' </summary>
    Private Shared ReadOnly Fields As String() = {"filetypes", "autoplayvalue", "fillfromnowplay", "menuautohide", "playnow",
        "playnowdoubleclick", "autoaddtolist", "stayontop", "hidepanel", "expandtree", "showtooltip", "allowmultipleinstance",
        "historyrecentvisit", "cachewebsettings", "homepage", "refreshicon"}
    ''' <summary>
    ''' Holds each field in Fields as it stood before the test. Teardown restores from it, and tests
    ''' compare against it for values that a cancelled dialog or a first start must reproduce.
    ''' </summary>
    Private ReadOnly Saved As New Dictionary(Of String, Object)

    <SetUp>
    Public Sub KeepSettings()
        For Each name As String In Fields
            ' Copy detaches string arrays, so a test that changes filetypes element by element
            ' cannot alter the snapshot it is later restored from.
            Saved(name) = Copy(GetType(AppSettings).GetField(name).GetValue(Nothing))
        Next
    End Sub

    ''' <summary>The settings back, and the key written anew from them as at a first start.</summary>
    <TearDown>
    Public Sub PutSettingsBack()
        ' The fields go back first because the key is then deleted and loadsettings runs against
        ' the missing key. FirstStartCreatesTheKeyWithTheDefaults shows that this path writes a
        ' key whose values equal the snapshot. Passing False lets the delete pass quietly when a
        ' test has already removed the key.
        PutBack()
        Registry.LocalMachine.DeleteSubKeyTree(AppSettings.settingskeypath, False)
        AppSettings.loadsettings()
        ' Harness.Main is shared by every test, so window state applied by an OK click (TopMost
        ' and the player's autoStart) is reset here. autoStart is True only when the restored
        ' autoplayvalue is 1.
        Harness.Main.TopMost = False
        Harness.Main.AxWindowsMediaPlayer1.settings.autoStart = (AppSettings.autoplayvalue = 1)
    End Sub

    ''' <summary>
    ''' Restores the fields without touching the registry. This lets
    ''' WhatOkSavedIsWhatTheNextStartReads rebuild a fresh-start state and then load only what the
    ''' key holds. Each value is copied again, so Saved stays usable for the second restore in
    ''' teardown.
    ''' </summary>
    Private Sub PutBack()
        For Each name As String In Fields
            GetType(AppSettings).GetField(name).SetValue(Nothing, Copy(Saved(name)))
        Next
    End Sub

    Private Shared Function Copy(ByVal value As Object) As Object
        ' Only String() values are cloned. The clone is shallow, which is enough because strings
        ' cannot be changed in place; every other value is returned as it is.
        Return If(TypeOf value Is String(), CType(value, String()).Clone(), value)
    End Function

    ''' <summary>Clicks the opener and hands the dialog it opens to the action, which must close it.</summary>
    Private Shared Function OpenSettings(ByVal opener As ToolStripItem, ByVal action As Action(Of frmsettings)) As Boolean
        ' The handler is registered before the click because the dialog opens modally inside
        ' PerformClick. Any other form it receives is closed so the click can return. seen keeps
        ' the last form received, so the result is True only when that form was the settings
        ' dialog.
        Dim seen As Form = Nothing
        Harness.OnDialog(Sub(f)
            seen = f
            If TypeOf f Is frmsettings Then action(CType(f, frmsettings)) Else f.Close()
        End Sub)
        opener.PerformClick()
        Harness.Pump()
        Return TypeOf seen Is frmsettings
    End Function

    ''' <summary>What the dialog shows when the opener opens it (then cancelled), in one line.</summary>
    Private Shared Function Shows(ByVal opener As ToolStripItem) As String
        Dim seen As String = Nothing
        ' Joins the dialog's state into one line, such as auto,manual=auto fill=True click=False
        ' …, so that a single string comparison covers the whole dialog: the combo items, then =
        ' and the selected item, then the checked file types in list order. Cancel closes without
        ' saving, and opener.Name labels a failed assertion with the item that opened the dialog.
        Assert.That(OpenSettings(opener, Sub(s)
            seen = String.Join(",", s.MusicListComboBox.Items.Cast(Of Object)) & "=" & CStr(s.MusicListComboBox.SelectedItem) &
                " fill=" & s.FillPlayNowCheckBox.Checked & " click=" & s.OnClickCheckBox.Checked & " top=" & s.OnTopCheckBox.Checked &
                " types=" & String.Join(",", s.FileTypesList.Items.Cast(Of ListViewItem).Where(Function(i) i.Checked).Select(Function(i) i.Text)) &
                " recent=" & s.RecentVisitsNumeric.Value & " cache3=" & s.CacheRadio3.Checked & " cache2=" & s.CacheRadio2.Checked &
                " home=" & s.HomePageTextBox.Text & " font=" & s.FontTypeNameLabel.Text
            s.CancelButton.PerformClick()
        End Sub), opener.Name)
        Return seen
    End Function

    ''' <summary>A click inside a dialog action (the harness is busy): its dialog goes to the answer.</summary>
    Private Shared Function Nested(ByVal click As Action, ByVal answer As Action(Of Form)) As String
        Dim said = ""
        ' Forms that are already modal and visible, including the settings dialog, are recorded so
        ' the poll below reacts only to a dialog opened by the click.
        Dim outer As Form() = Application.OpenForms.Cast(Of Form).Where(Function(d) d.Modal AndAlso d.Visible).ToArray
        ' A Windows Forms timer ticks on the UI thread, and the nested message loop of the dialog
        ' opened by the click dispatches those ticks. That is how this code runs while click() is
        ' still blocked.
        Dim watch As New Timer With {.Interval = 30}
        AddHandler watch.Tick, Sub()
            ' Polls every 30 ms for the first new modal visible form. Until one appears, the tick
            ' does nothing and said stays empty.
            Dim d As Form = Application.OpenForms.Cast(Of Form).FirstOrDefault(Function(o) o.Modal AndAlso o.Visible AndAlso Not outer.Contains(o))
            If d Is Nothing Then Exit Sub
            watch.Stop()
            ' Records the title, a colon, then the text of each direct child control separated by
            ' spaces; a title of Save settings gives Save settings: followed by those texts. The
            ' timer stops first so the same dialog is not recorded twice.
            said = d.Text & ": " & String.Join(" ", d.Controls.Cast(Of Control).Select(Function(c) c.Text))
            ' answer must close the dialog, here by setting DialogResult, or click() never
            ' returns.
            answer(d)
        End Sub
        watch.Start()
        click()
        watch.Dispose()
        Return said
    End Function

    Private Shared Sub Check(ByVal s As frmsettings, ByVal type As String, ByVal value As Boolean)
        ' First throws when no list item has exactly this text, so a misspelt type fails the test
        ' instead of being skipped.
        s.FileTypesList.Items.Cast(Of ListViewItem).First(Function(i) i.Text = type).Checked = value
    End Sub

    <Test>
    Public Sub EachSettingsCommandOpensTheDialogShowingTheStoredSettings()
        ' Stored values that the expected line reads back as fill=True, click=False, recent=42 and
        ' cache2=True. setfiletypes with wav|jpg leaves exactly wav and jpg checked.
        AppSettings.fillfromnowplay = 1 : AppSettings.playnow = 0 : AppSettings.historyrecentvisit = 42
        AppSettings.cachewebsettings = 1 : AppSettings.homepage = "http://stored.test/"
        AppSettings.setfiletypes("wav|jpg")
        Dim f = Harness.Main
        ' Five different menu and toolbar items must open the same dialog with the same contents.
        ' The font label shows the name of the lbrip011 font from the application settings.
        For Each opener As ToolStripItem In New ToolStripItem() {f.ToolStripButtonFive, f.MenuItemE2, f.MenuItemW, f.MenuItemSeventeen, f.ToolStripButtonSixteen}
            Assert.That(Shows(opener), [Is].EqualTo("auto,manual=auto fill=True click=False top=False types=wav,jpg recent=42 cache3=False cache2=True " &
                "home=http://stored.test/ font=" & Global.garvirio.My.MySettings.Default.lbrip011.Name), opener.Name)
        Next
    End Sub

    <Test>
    Public Sub OkSavesEveryChoiceUnderTheKeyAndIntoAppSettingsAndCancelSavesNothing()
        Dim f = Harness.Main
        ' Cancel after editing must leave both the home page and stayontop as they were; stayontop
        ' is expected to be stored as 0.
        OpenSettings(f.ToolStripButtonFive, Sub(s)
            s.HomePageTextBox.Text = "http://cancelled.test/"
            s.OnTopCheckBox.Checked = True
            s.CancelButton.PerformClick()
        End Sub)
        Assert.That({AppSettings.homepage, CStr(AppSettings.stayontop)}, [Is].EqualTo({Saved("homepage"), "0"}))
        ' This OK pass moves controls away from their stored state, then checks three places: the
        ' registry values, the AppSettings fields and the live window.
        OpenSettings(f.ToolStripButtonFive, Sub(s)
            s.MusicListComboBox.SelectedItem = "manual"
            s.FillPlayNowCheckBox.Checked = True : s.OnTopCheckBox.Checked = True
            s.AutoPlayCheckBox.Checked = False : s.SuppressCheckBox.Checked = False
            Check(s, "mp3", False) : Check(s, "jpg", True)
            s.RecentVisitsNumeric.Value = 25
            s.CacheRadio3.Checked = True
            s.HomePageTextBox.Text = "http://home.test/"
            s.SaveButton.PerformClick()
        End Sub)
        Using key = Registry.LocalMachine.OpenSubKey(AppSettings.settingskeypath)
            ' Registry names differ from field and control names. CacheRadio3 is stored as cache 2
            ' and the numeric as recentvisits; checked boxes are written as 1 and cleared ones as
            ' 0.
            Assert.That({"musicsetting", "filltouchplaynow", "staytotop", "autoplay", "hidepanel", "recentvisits", "cache", "homepage"}.Select(Function(n) CStr(key.GetValue(n))),
                        [Is].EqualTo({"manual", "1", "1", "0", "0", "25", "2", "http://home.test/"}))
        End Using
        Assert.That({AppSettings.fillfromnowplay, AppSettings.stayontop, AppSettings.autoplayvalue, AppSettings.hidepanel, AppSettings.historyrecentvisit,
                     AppSettings.cachewebsettings, AppSettings.homepage}, [Is].EqualTo({1, 1, 0, 0, 25, 2, "http://home.test/"}))
        ' OK applies to the main window at once: it stays on top, and the player's autoStart is
        ' off because autoplay was saved as 0.
        Assert.That({f.TopMost, f.AxWindowsMediaPlayer1.settings.autoStart}, [Is].EqualTo({True, False}))
        ' Reopening through another item shows the saved state. With mp3 unchecked and jpg
        ' checked, the default mp3|wma|…|asf list turns into wma,…,asf,jpg.
        Assert.That(Shows(f.MenuItemW), Does.StartWith("auto,manual=manual fill=True click=True top=True types=wma,").And.Contain(",asf,jpg recent=25 cache3=True"))
    End Sub

    <Test>
    Public Sub CancelLeavesTheWindowOnTopAsStored()
        ' With stayontop stored as 1, Cancel must not take the window off top.
        AppSettings.stayontop = 1
        Harness.Main.TopMost = True
        OpenSettings(Harness.Main.ToolStripButtonFive, Sub(s) s.CancelButton.PerformClick())
        Assert.That(Harness.Main.TopMost, [Is].True)
    End Sub

    <Test>
    Public Sub WhatOkSavedIsWhatTheNextStartReads()
        Dim f = Harness.Main
        ' The values chosen here differ from those in the OK test, so the read-back below cannot
        ' pass on leftovers.
        OpenSettings(f.MenuItemE2, Sub(s)
            s.MusicListComboBox.SelectedItem = "manual"
            s.OnClickCheckBox.Checked = False
            Check(s, "mp3", False) : Check(s, "gif", True)
            s.RecentVisitsNumeric.Value = 7
            s.CacheRadio2.Checked = True
            s.HomePageTextBox.Text = "http://next.test/"
            s.SaveButton.PerformClick()
        End Sub)
        ' The next start: AppSettings holds what it held before, then reads the key.
        PutBack()
        AppSettings.loadsettings()
        ' OnClickCheckBox cleared reads back as playnow 0, and CacheRadio2 as cachewebsettings 1.
        ' PutBack restored the pre-test fields first, so these values can only come from the key.
        Assert.That({AppSettings.playnow, AppSettings.historyrecentvisit, AppSettings.cachewebsettings, AppSettings.homepage}, [Is].EqualTo({0, 7, 1, "http://next.test/"}))
        ' Each filetypes entry is the type followed by 1 when checked or 0 when not. So mp3,
        ' unchecked, appears as mp30, and wav, left checked, as wav1.
        Assert.That(AppSettings.filetypes, Has.Member("mp30").And.Member("gif1").And.Member("wav1"))
        Assert.That(AppSettings.musicsetting, [Is].EqualTo("manual"))
    End Sub

    <Test>
    Public Sub FirstStartCreatesTheKeyWithTheDefaults()
        ' Deleting the key makes loadsettings take the first-start path, which creates the key
        ' again.
        Registry.LocalMachine.DeleteSubKeyTree(AppSettings.settingskeypath, False)
        AppSettings.loadsettings()
        Dim names As String() = {"autoplay", "filltouchplaynow", "menuautohide", "playonclick", "playondoubleclick", "autoaddtolist", "staytotop",
            "hidepanel", "chkdrag", "chksearch", "chkshortcut", "recentvisits", "cache", "homepage", "refresh"}
        Using key = Registry.LocalMachine.OpenSubKey(AppSettings.settingskeypath)
            Assert.That(key.GetValue("musicsetting"), [Is].EqualTo("auto"))
            Assert.That(key.GetValue("filetypes"), [Is].EqualTo("mp3|wma|wav|mid|ogg|flac|m4a|aac|avi|wmv|mpg|mp4|mov|asf"))
            ' Each remaining registry value, read as a string, must equal the snapshot of its
            ' paired field. This ties the first-start defaults to the values AppSettings held when
            ' the test began.
            Assert.That(names.Select(Function(n) CStr(key.GetValue(n))), [Is].EqualTo(Fields.Skip(1).Select(Function(n) CStr(Saved(n)))))
        End Using
        Assert.That(AppSettings.filetypes, [Is].EqualTo(Saved("filetypes")))
    End Sub

    <Test>
    Public Sub PickedColourAndFontAreSavedAndShownThenResetToTheDefaults()
        Dim f = Harness.Main
        Dim picked As Color = Color.FromArgb(255, 128, 255, 255)
        OpenSettings(f.ToolStripButtonFive, Sub(s)
            ' Selecting the general tab and MusicViewRadio sends the colour and the font to the
            ' music list, which is what the assertions below read.
            s.TabSettings.SelectedTab = s.GeneralTab
            s.MusicViewRadio.Checked = True
            ' Nested answers each common dialog. The colour or font is put on the form's dialog
            ' component while the dialog is open, and OK closes it so the button's handler takes
            ' that value.
            Nested(Sub() s.MenuColorButton.PerformClick(), Sub(d)
                s.ColorDialog.Color = picked
                d.DialogResult = DialogResult.OK
            End Sub)
            Nested(Sub() s.DisplayFontButton.PerformClick(), Sub(d)
                s.FontDialog.Font = New Font(FontFamily.GenericSerif, 11, FontStyle.Bold)
                d.DialogResult = DialogResult.OK
            End Sub)
            ' The settings dialog is then cancelled, yet the asserts below find the colour and
            ' font both applied and stored, so these buttons act without OK.
            s.CancelButton.PerformClick()
        End Sub)
        Assert.That(f.SetMusicList.BackColor.ToArgb, [Is].EqualTo(picked.ToArgb))
        Assert.That({f.SetMusicList.Font.Size, f.WebViewTree.Font.Size}, [Is].EqualTo({11.0F, 11.0F}))
        ' A new settings object reads the saved file, as the next start does.
        Dim stored As New Global.garvirio.My.MySettings
        ' lstmusicplay takes the picked colour while TabControl1 stays white, so only the target
        ' chosen with MusicViewRadio changed.
        Assert.That({stored.lstmusicplay.ToArgb, stored.TabControl1.ToArgb}, [Is].EqualTo({picked.ToArgb, Color.White.ToArgb}))
        Assert.That(stored.lbrip011.Size, [Is].EqualTo(11.0F))
        ' DefaultColourButton and EffectFontButton restore Control's default back colour and font,
        ' both on screen and in the stored settings. TabControl1 also becomes the default back
        ' colour rather than white.
        OpenSettings(f.ToolStripButtonFive, Sub(s)
            s.TabSettings.SelectedTab = s.GeneralTab
            s.DefaultColourButton.PerformClick()
            s.EffectFontButton.PerformClick()
            s.CancelButton.PerformClick()
        End Sub)
        Assert.That(f.SetMusicList.BackColor, [Is].EqualTo(Control.DefaultBackColor))
        Assert.That(f.SetMusicList.Font, [Is].EqualTo(Control.DefaultFont))
        stored = New Global.garvirio.My.MySettings
        Assert.That({stored.lstmusicplay, stored.TabControl1}, [Is].EqualTo({Control.DefaultBackColor, Control.DefaultBackColor}))
        Assert.That(stored.lbrip011.Size, [Is].EqualTo(Control.DefaultFont.Size))
    End Sub

    <Test>
    Public Sub AboutCommandShowsTheAboutDialog()
        ' The queued OK answers the about box. Its record starts with the title and holds the
        ' product name and the version on separate lines.
        Harness.Answer(DialogResult.OK)
        Harness.Main.MenuItemNineteen.PerformClick()
        Assert.That(Harness.Shown.Last, Does.StartWith("About garvirio: ").And.Contain("garvirio" & Environment.NewLine & "Version 1.0.0"))
    End Sub

    <Test>
    Public Sub HelpLinkHandsTheAddressToTheSystemWhichCannotOpenItHere()
        ' Process.Start of the https address: Mono finds no program that opens it on this machine.
        Assert.That(Assert.Throws(Of System.ComponentModel.Win32Exception)(Sub() Harness.Main.MenuItemEighteen.PerformClick()).StackTrace, Does.Contain("Process.Start"))
    End Sub

    <Test>
    Public Sub ValidateCdMenuShowsTheHiddenBurnButtons()
        Dim f = Harness.Main
        ' AboutButton starts hidden. MenuItemSixteen makes it available, together with the
        ' separator and the clear button.
        Assert.That(f.AboutButton.Available, [Is].False)
        f.MenuItemSixteen.PerformClick()
        Assert.That({f.SeparatorOne.Available, f.AboutButton.Available, f.clearFileListButton.Available}, [Is].All.True)
        ' Hidden again so the opening assertion still holds for later runs on the same shared
        ' window.
        f.AboutButton.Available = False
    End Sub

    <Test>
    Public Sub MouseDownOnTheMusicListShowsItsMenuItems()
        Dim f = Harness.Main
        Dim items As ToolStripItem() = {f.SetOptionsMenuItem, f.SetExitMenuItem, f.MenuItemR}
        Array.ForEach(items, Sub(i) i.Available = False)
        ' OnMouseDown is protected, so it is invoked by reflection; a MethodInfo taken from
        ' Control still dispatches to any override on the list. A single right-button press at
        ' (5,5) is raised.
        GetType(Control).GetMethod("OnMouseDown", BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(f.SetMusicList, {New MouseEventArgs(MouseButtons.Right, 1, 5, 5, 0)})
        Assert.That(items.Select(Function(i) i.Available), [Is].All.True)
    End Sub

    <Test>
    Public Sub HiddenListButtonShowsTheListContextMenuAlone()
        Dim f = Harness.Main
        ' ContextMenuB is shown first, so the test can see the button close the other menus while
        ' it opens the list menu.
        f.ContextMenuB.Show(f, 10, 10)
        f.ToolStripButtonTwentyTwo.PerformClick()
        ' Pump lets queued messages run before Visible is read.
        Harness.Pump()
        Assert.That(f.SetListContextMenu.Visible, [Is].True)
        Assert.That({f.MediaContextMenu.Visible, f.mnumediaplayer.Visible, f.ContextMenuB.Visible}, [Is].All.False)
        ' Closed so the open menu does not carry into later tests.
        f.SetListContextMenu.Close()
    End Sub

    <Test>
    Public Sub LoadSetsTheListsToDetailsViewAndThePlayerMenu()
        Dim f = Harness.Main
        Assert.That({f.SetMusicList.View, f.TrackList.View, f.FileList.View}, [Is].All.EqualTo(View.Details))
        Assert.That(f.AxWindowsMediaPlayer1.ContextMenuStrip, [Is].SameAs(f.mnumediaplayer))
    End Sub

    <Test>
    Public Sub OkWithTheKeyMissingReportsTheSaveErrorAndKeepsTheDialogOpen()
        ' With the key gone, the write on OK fails. Nested answers the message box that follows
        ' and returns its title and texts.
        Registry.LocalMachine.DeleteSubKeyTree(AppSettings.settingskeypath, False)
        Dim open As Boolean
        Dim said = ""
        OpenSettings(Harness.Main.ToolStripButtonFive, Sub(s)
            said = Nested(Sub() s.SaveButton.PerformClick(), Sub(d) d.DialogResult = DialogResult.OK)
            ' Visibility is read after the error, which shows that a failed save leaves the dialog
            ' open. Cancel then closes it so OpenSettings can return.
            open = s.Visible
            s.CancelButton.PerformClick()
        End Sub)
        Assert.That(said, Does.StartWith("Save settings: "))
        Assert.That(open, [Is].True)
    End Sub

    <Test>
    Public Sub StoredRecentVisitsOutsideTheRangeIsReportedAsALoadError()
        ' 150 is outside the range the dialog accepts for recent visits. The home page is marked
        ' so the test can show that loading stopped before the home page box was filled.
        AppSettings.historyrecentvisit = 150
        AppSettings.homepage = "http://not-reached.test/"
        ' The message box opens while the dialog loads, and the dialog may already count as shown.
        Dim said = ""
        Harness.OnDialog(Sub(f)
            ' The message box is found as the last modal visible form instead of being taken from
            ' f. It is closed with OK so the dialog's load can return.
            Dim box As Form = Application.OpenForms.Cast(Of Form).Last(Function(o) o.Modal AndAlso o.Visible)
            said = box.Text
            box.DialogResult = DialogResult.OK
        End Sub)
        Dim seen As String = Shows(Harness.Main.ToolStripButtonFive)
        Assert.That(said, [Is].EqualTo("Load settings"))
        Assert.That(seen, Does.Not.Contain("not-reached"))
    End Sub

End Class
