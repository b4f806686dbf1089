Imports System.IO
Imports Microsoft.Win32

''' <summary>
''' The program's global settings, lists and helpers. Settings are read from the registry key
''' settingskeypath at start (the key is created with the defaults when it is missing); playlists,
''' the saved trees and the error log live in the user's application data folder.
''' </summary>
Public Module AppSettings

#Region " Registry key and value names "
    Public Const settingskeypath As String = "SOFTWARE\garvirio"
    Public Const musicsettingvar As String = "musicsetting"
    Public Const filetypesettingvar As String = "filetypes"
    Public Const touchplaynowsettingvar As String = "filltouchplaynow"
    Public Const menuhidesettingvar As String = "menuautohide"
    Public Const playnowsettingvar As String = "playonclick"
    Public Const doubleplaynowsettingvar As String = "playondoubleclick"
    Public Const autoaddsettingvar As String = "autoaddtolist"
    Public Const stayontopsettingvar As String = "staytotop"
    Public Const autoplaysettingvar As String = "autoplay"
    Public Const hidepanelsettingvar As String = "hidepanel"
    Public Const recentvisitssettingvar As String = "recentvisits"
    Public Const cachewebsettingvar As String = "cache"
    Public Const homepagesettingvar As String = "homepage"
    Public Const filetypeseparator As String = "|"
#End Region

#Region " Settings "
    Public musiclistsettingarray As String() = {"auto", "manual"}
    ''' <summary>
    ''' The music-list setting as stored under the key, "auto" when none is stored. OK writes it
    ''' only to the key, so it is read from there each time.
    ''' </summary>
    Public ReadOnly Property musicsetting As String
        Get
            Using regkey As RegistryKey = Registry.LocalMachine.OpenSubKey(settingskeypath)
                If regkey Is Nothing Then Return musiclistsettingarray(0)
                Return CStr(regkey.GetValue(musicsettingvar, musiclistsettingarray(0)))
            End Using
        End Get
    End Property
    ''' <summary>Every known media type, each ending in its check flag: 1 in use, 0 not.</summary>
    Public filetypes As String() = {"mp31", "wma1", "wav1", "mid1", "ogg1", "flac1", "m4a1", "aac1", "avi1", "wmv1", "mpg1", "mp41", "mov1", "asf1", "jpg0", "gif0", "png0", "bmp0", "htm0", "html0"}
    Public autoplayvalue As Integer = 1
    Public fillfromnowplay As Integer = 0
    Public menuautohide As Integer = 0
    Public playnow As Integer = 1
    Public playnowdoubleclick As Integer = 0
    Public autoaddtolist As Integer = 1
    Public stayontop As Integer = 0
    Public hidepanel As Integer = 1
    Public expandtree As Integer = 0
    Public showtooltip As Integer = 1
    Public allowmultipleinstance As Integer = 1
    Public historyrecentvisit As Integer = 10
    Public cachewebsettings As Integer = 0
    Public homepage As String = "about:blank"
    Public refreshicon As Integer = 0
    Public isuriallow As Integer = 1
    Public screennumber As Integer = 0
    Public coverwritedestinationfile As Integer = 0
    Public riptoformat As Integer = 0
    Public IsErasing As Boolean = False
    Public g_Boolburning As Boolean = False
    Public g_Longhourlisteneddif As Long = 0
    Public g_Longstreeviewtottl As Long = 0
    Public loadedplaylist As String = String.Empty
    ''' <summary>The registration check for the rip and burn tabs; nothing in the program sets it.</summary>
    Public ReadOnly GrantAccess As Boolean = False
    Public Const blankpage As String = "about:blank"
    Public Const strtotalburnfiles As String = "totalburnfiles"

    Public ReadOnly Property autohidemenu As Integer
        Get
            Return menuautohide
        End Get
    End Property
    Public ReadOnly Property recentvisitlimit As Integer
        Get
            Return historyrecentvisit
        End Get
    End Property
    Public ReadOnly Property g_Strdefaultpath As String
        Get
            Return homepage
        End Get
    End Property
    Public ReadOnly Property g_Intdisplayfiles As Integer
        Get
            Return playnow
        End Get
    End Property
    Public ReadOnly Property playonclick As Integer
        Get
            Return playnow
        End Get
    End Property
    Public ReadOnly Property playondoubleclick As Integer
        Get
            Return playnowdoubleclick
        End Get
    End Property
    Public ReadOnly Property addtolistonplay As Integer
        Get
            Return autoaddtolist
        End Get
    End Property
    Public ReadOnly Property suppressscripterrors As Integer
        Get
            Return hidepanel
        End Get
    End Property
    Public ReadOnly Property browsercontextmenu As Integer
        Get
            Return allowmultipleinstance
        End Get
    End Property
    Public ReadOnly Property IeCache As Integer
        Get
            Return cachewebsettings
        End Get
    End Property
    Public Function allowdrag() As Integer
        Return expandtree
    End Function
    Public ReadOnly Property burnfileskey As String
        Get
            Return strtotalburnfiles
        End Get
    End Property

    ''' <summary>The extensions of the checked file types, the one list the media checks use.</summary>
    Public ReadOnly Property extensionlist As ArrayList
        Get
            Dim list As New ArrayList
            For Each value As String In filetypes
                If value.EndsWith("1") Then list.Add(value.Substring(0, value.Length - 1).ToLower)
            Next
            Return list
        End Get
    End Property
    Public ReadOnly Property strmediumtypes As ArrayList
        Get
            Return extensionlist
        End Get
    End Property

    ''' <summary>Marks the types named in checkedtypes ("mp3|wma") as in use and every other as not.</summary>
    Public Sub setfiletypes(ByVal checkedtypes As String)
        Dim names As New List(Of String)(checkedtypes.ToLower.Split("|"c))
        For i As Integer = 0 To filetypes.Length - 1
            Dim name As String = filetypes(i).Substring(0, filetypes(i).Length - 1)
            filetypes(i) = name & If(names.Contains(name.ToLower), "1", "0")
        Next
    End Sub

    ''' <summary>Creates the key with the defaults when it is missing, then reads every value from it.</summary>
    Public Sub loadsettings()
        Dim regkey As RegistryKey = Registry.LocalMachine.OpenSubKey(settingskeypath, True)
        If regkey Is Nothing Then
            regkey = Registry.LocalMachine.CreateSubKey(settingskeypath)
            Dim checkedtypes As New List(Of String)
            For Each value As String In filetypes
                If value.EndsWith("1") Then checkedtypes.Add(value.Substring(0, value.Length - 1))
            Next
            regkey.SetValue(musicsettingvar, musiclistsettingarray(0))
            regkey.SetValue(filetypesettingvar, String.Join(filetypeseparator, checkedtypes.ToArray))
            regkey.SetValue(touchplaynowsettingvar, fillfromnowplay)
            regkey.SetValue(menuhidesettingvar, menuautohide)
            regkey.SetValue(playnowsettingvar, playnow)
            regkey.SetValue(doubleplaynowsettingvar, playnowdoubleclick)
            regkey.SetValue(autoaddsettingvar, autoaddtolist)
            regkey.SetValue(stayontopsettingvar, stayontop)
            regkey.SetValue(autoplaysettingvar, autoplayvalue)
            regkey.SetValue(hidepanelsettingvar, hidepanel)
            regkey.SetValue("chkdrag", expandtree)
            regkey.SetValue("chksearch", showtooltip)
            regkey.SetValue("chkshortcut", allowmultipleinstance)
            regkey.SetValue(recentvisitssettingvar, historyrecentvisit)
            regkey.SetValue(cachewebsettingvar, cachewebsettings)
            regkey.SetValue(homepagesettingvar, homepage)
            regkey.SetValue("refresh", refreshicon)
        End If
        setfiletypes(CStr(regkey.GetValue(filetypesettingvar, String.Empty)))
        fillfromnowplay = CInt(regkey.GetValue(touchplaynowsettingvar, fillfromnowplay))
        menuautohide = CInt(regkey.GetValue(menuhidesettingvar, menuautohide))
        playnow = CInt(regkey.GetValue(playnowsettingvar, playnow))
        playnowdoubleclick = CInt(regkey.GetValue(doubleplaynowsettingvar, playnowdoubleclick))
        autoaddtolist = CInt(regkey.GetValue(autoaddsettingvar, autoaddtolist))
        stayontop = CInt(regkey.GetValue(stayontopsettingvar, stayontop))
        autoplayvalue = CInt(regkey.GetValue(autoplaysettingvar, autoplayvalue))
        hidepanel = CInt(regkey.GetValue(hidepanelsettingvar, hidepanel))
        expandtree = CInt(regkey.GetValue("chkdrag", expandtree))
        showtooltip = CInt(regkey.GetValue("chksearch", showtooltip))
        allowmultipleinstance = CInt(regkey.GetValue("chkshortcut", allowmultipleinstance))
        historyrecentvisit = CInt(regkey.GetValue(recentvisitssettingvar, historyrecentvisit))
        cachewebsettings = CInt(regkey.GetValue(cachewebsettingvar, cachewebsettings))
        homepage = CStr(regkey.GetValue(homepagesettingvar, homepage))
        refreshicon = CInt(regkey.GetValue("refresh", refreshicon))
        regkey.Close()
    End Sub

    ''' <summary>Reads the settings and rebuilds the main window's trees, lists and display.</summary>
    Public Sub startup()
        loadsettings()
        restartTreeView()
        loadsourcetree()
        loadtree(frmgarvirio.WebViewTree)
        frmgarvirio.cmdmlists.Items.AddRange(playlists.ToArray)
        loadcdromdrives()
        updatedisplaycolor()
        updatedisplayfont()
        frmgarvirio.TopMost = (stayontop = 1)
        frmgarvirio.AxWindowsMediaPlayer1.settings.autoStart = (autoplayvalue = 1)
    End Sub
#End Region

#Region " Files and folders "
    Public ReadOnly Property datafolder As String
        Get
            Dim folder As String = Path.Combine(Environment.GetFolderPath(Environment.SpecialFolder.ApplicationData), "garvirio")
            Directory.CreateDirectory(folder)
            Return folder
        End Get
    End Property
    Public ReadOnly Property playlistfolder As String
        Get
            Dim folder As String = Path.Combine(datafolder, "playlists")
            Directory.CreateDirectory(folder)
            Return folder
        End Get
    End Property
    Private Function playlistfile(ByVal name As String) As String
        Return Path.Combine(playlistfolder, name & ".lst")
    End Function
    Private Function treefile(ByVal tree As TreeView) As String
        Return Path.Combine(datafolder, If(tree Is frmgarvirio.WebViewTree, "webtree.txt", "networktree.txt"))
    End Function

    Public Function ReadListFile(ByVal filename As String) As ArrayList
        If File.Exists(filename) Then Return New ArrayList(File.ReadAllLines(filename))
        Return New ArrayList
    End Function
#End Region

#Region " Error reporting "
    ''' <summary>Appends the error to the log file and shows it to the user.</summary>
    Public Sub ShowError(ByVal message As String, ByVal where As String)
        Try
            File.AppendAllText(Path.Combine(datafolder, "garvirio.log"), Now.ToString("s") & " " & where & ": " & message & Environment.NewLine)
        Catch
        End Try
        MsgBox(message, MsgBoxStyle.Critical, where)
    End Sub
    Public Sub ErrMsg(ByVal message As String, ByVal where As String)
        ShowError(message, where)
    End Sub
    Public Sub errmsgboxlog(ByVal message As String, ByVal where As String)
        ShowError(message, where)
    End Sub
    Public Sub CopyTextToClipboard(ByVal message As String, ByVal where As String)
        ShowError(message, where)
    End Sub
    Public Sub writelog(ByVal message As String, ByVal where As String)
        ShowError(message, where)
    End Sub
    Public Sub Error_handler(ByVal message As String, ByVal where As String)
        ShowError(message, where)
    End Sub
    Public Sub logerror(ByVal message As String, ByVal where As String)
        ShowError(message, where)
    End Sub
    Public Const errordisplaycolour As String = "Display colour"
    Public Const errorloadsettings As String = "Load settings"
    Public Const errorsavesettings As String = "Save settings"
    Public Const errordefaultcolours As String = "Default colours"
    Public Const errordisplayfont As String = "Display font"
    Public Const errordefaultfont As String = "Default font"
#End Region

#Region " Media types "
    Private ReadOnly browsertypes As String() = {"jpg", "jpeg", "gif", "png", "bmp", "htm", "html"}

    ''' <summary>
    ''' Entry 0: the file's type is a checked media type. Entry 1: its extension. Entry 2: it is
    ''' shown in the browser pane (pictures and pages) rather than the player.
    ''' </summary>
    Public Function Isfiles(ByVal filename As String) As ArrayList
        Dim extension As String = Path.GetExtension(filename).TrimStart("."c).ToLower
        Return New ArrayList From {extension <> String.Empty AndAlso extensionlist.Contains(extension), extension, Array.IndexOf(browsertypes, extension) >= 0}
    End Function
    Public Function getextinarray(ByVal filename As String) As ArrayList
        Return Isfiles(filename)
    End Function
    Public Function VerifyInputMediafile(ByVal filename As String) As ArrayList
        Return Isfiles(filename)
    End Function
    Public Function mediafileinfo(ByVal filename As String) As ArrayList
        Return Isfiles(filename)
    End Function
    Public Function mediumplayerinfo(ByVal filename As String) As ArrayList
        Return Isfiles(filename)
    End Function
    Public Function filetypeinfo(ByVal filename As String) As ArrayList
        Return Isfiles(filename)
    End Function
#End Region

#Region " Music list and playlists "
    ''' <summary>The files getfileslist collects; the music list's and the burn list's collectors read it under their own names.</summary>
    Public ReadOnly g_Strtreeviewstartstruct As New ArrayList
    Public ReadOnly Property OpensubFoldersloaded As ArrayList
        Get
            Return g_Strtreeviewstartstruct
        End Get
    End Property
    Public ReadOnly Property ListeDefichiers As ArrayList
        Get
            Return g_Strtreeviewstartstruct
        End Get
    End Property
    Public ReadOnly Property strbrowsefiletypes As ArrayList
        Get
            Return g_Strtreeviewstartstruct
        End Get
    End Property

    ''' <summary>The files queued to play next, each also handed to the player as its next item.</summary>
    Public ReadOnly _filetoplayNext As New PlayNextList
    Public Class PlayNextList
        Inherits ArrayList
        ''' <summary>Appends the file to the end of the player's current playlist.</summary>
        Public Overrides Function Add(ByVal value As Object) As Integer
            With frmgarvirio.AxWindowsMediaPlayer1
                .currentPlaylist.appendItem(.newMedia(CStr(value)))
            End With
            Return MyBase.Add(value)
        End Function
    End Class

    ''' <summary>Adds a row for each media file: name, duration, type and, in sub-item 3, its folder.</summary>
    Public Sub opensubfolders(ByVal files As ArrayList)
        For Each filename As String In files
            Dim info As ArrayList = Isfiles(filename)
            If info(0) Then
                Dim row As ListViewItem = frmgarvirio.SetMusicList.Items.Add(Path.GetFileName(filename))
                row.SubItems.Add(frmgarvirio.AxWindowsMediaPlayer1.newMedia(filename).durationString)
                row.SubItems.Add(info(1))
                row.SubItems.Add(Path.GetDirectoryName(filename))
            End If
        Next
    End Sub
    Public Sub DispTitle(ByVal files As ArrayList)
        opensubfolders(files)
    End Sub
    Public Sub updateplaylist(ByVal files As ArrayList)
        opensubfolders(files)
    End Sub

    ''' <summary>The names of the saved playlists, read from the playlist folder.</summary>
    Public ReadOnly Property playlists As ArrayList
        Get
            Dim names As New ArrayList
            For Each filename As String In Directory.GetFiles(playlistfolder, "*.lst")
                names.Add(Path.GetFileNameWithoutExtension(filename))
            Next
            names.Sort()
            Return names
        End Get
    End Property

    ''' <summary>Writes the playlist file and lists the name in the playlists combo.</summary>
    Public Sub SavePlaylist(ByVal name As String, ByVal songs As ArrayList)
        File.WriteAllLines(playlistfile(name), CType(songs.ToArray(GetType(String)), String()))
        With frmgarvirio.cmdmlists.Items
            .Clear()
            .AddRange(playlists.ToArray)
        End With
    End Sub
    Public Sub savelists(ByVal name As String, ByVal songs As ArrayList)
        Dim all As ArrayList = ReadListFile(playlistfile(name))
        all.AddRange(songs)
        SavePlaylist(name, all)
    End Sub

    ''' <summary>Replaces the music list with the playlist's files.</summary>
    Public Sub loadplaylists(ByVal name As String)
        frmgarvirio.SetMusicList.Items.Clear()
        opensubfolders(ReadListFile(playlistfile(name)))
        setloadedplaylist(name, True)
    End Sub

    ''' <summary>Saves the files into the loaded playlist, or into one named in the save dialog.</summary>
    Public Sub savetoplaylist(ByVal files As ArrayList)
        If loadedplaylist = String.Empty Then
            With frmgarvirio.SetSaveFileDialog
                .InitialDirectory = playlistfolder
                .Filter = "Playlist (*.lst)|*.lst"
                If .ShowDialog() <> DialogResult.OK Then Exit Sub
                setloadedplaylist(Path.GetFileNameWithoutExtension(.FileName), True)
            End With
        End If
        SavePlaylist(loadedplaylist, files)
    End Sub
    Public Sub setloadedplaylist(ByVal name As String, ByVal loaded As Boolean)
        loadedplaylist = If(loaded, name, String.Empty)
    End Sub

    ''' <summary>Writes one line per playlist, "name^number of files", and returns the file's path.</summary>
    Public ReadOnly Property PlaylistInfoFile As String
        Get
            Dim lines As New List(Of String)
            For Each name As String In playlists
                lines.Add(name & "^" & ReadListFile(playlistfile(name)).Count)
            Next
            Dim filename As String = Path.Combine(datafolder, "playlistinfo.txt")
            File.WriteAllLines(filename, lines.ToArray)
            Return filename
        End Get
    End Property

    ''' <summary>Fills one row per file with what can be read plainly, and the total time.</summary>
    Public Sub fillfiledetails(ByVal files As ArrayList, ByVal view As ListView, ByVal totallabel As Label)
        Dim total As Double = 0
        For Each filename As String In files
            Dim info As New FileInfo(filename)
            Dim media As WMPLib.IWMPMedia = frmgarvirio.AxWindowsMediaPlayer1.newMedia(filename)
            total += media.duration
            Dim row As ListViewItem = view.Items.Add(info.Name)
            row.SubItems.AddRange(New String() {media.durationString, info.Extension.TrimStart("."c), info.DirectoryName,
                                                If(info.Exists, formatdiskspace(info.Length)(0), String.Empty), media.name, String.Empty,
                                                If(info.Exists, info.CreationTime.ToString, String.Empty), If(info.Exists, info.LastAccessTime.ToString, String.Empty),
                                                String.Empty, String.Empty, If(info.Exists, info.Attributes.ToString, String.Empty)})
        Next
        totallabel.Text = "Total time : " & TimeSpan.FromSeconds(Math.Round(total)).ToString
    End Sub
#End Region

#Region " Player "
    ''' <summary>The selected music list row, else the first one, else nothing.</summary>
    Public ReadOnly Property CurrentFile As String
        Get
            With frmgarvirio.SetMusicList
                Dim row As ListViewItem = If(.SelectedItems.Count > 0, .SelectedItems(0), If(.Items.Count > 0, .Items(0), Nothing))
                If row Is Nothing Then Return String.Empty
                Return row.SubItems(3).Text + "\" + row.Text
            End With
        End Get
    End Property
    Public Sub Fileplay(ByVal filename As String)
        If filename <> String.Empty Then
            frmgarvirio.AxWindowsMediaPlayer1.URL = filename
            frmgarvirio.AxWindowsMediaPlayer1.Ctlcontrols.play()
        End If
    End Sub
    Public Sub setvolume(ByVal volume As Integer)
        frmgarvirio.AxWindowsMediaPlayer1.settings.volume = volume
    End Sub
    ''' <summary>Moves playback to the given percentage of the current item.</summary>
    Public Sub movemusicto(ByVal percent As Integer)
        With frmgarvirio.AxWindowsMediaPlayer1.Ctlcontrols
            .currentPosition = .currentItem.duration * percent / 100
        End With
    End Sub
    Public Function extractName(ByVal url As String) As String
        Return Path.GetFileName(url.Replace("\", "/"))
    End Function
    Public Sub displayDetails(ByVal name As String)
        frmgarvirio.SetStatusLabel.Text = name
        frmgarvirio.LabelN.Text = frmgarvirio.AxWindowsMediaPlayer1.Ctlcontrols.currentItem.durationString
    End Sub
    Public Sub cleardisplayDetails()
        frmgarvirio.SetStatusLabel.Text = String.Empty
        frmgarvirio.LabelN.Text = String.Empty
    End Sub
    Public Sub refresh_RecentIEFavourites(ByVal files As ArrayList)
        Dim player As AxWMPLib.AxWindowsMediaPlayer = frmgarvirio.AxWindowsMediaPlayer1
        player.URL = CStr(files(0))
        For i As Integer = 1 To files.Count - 1
            player.currentPlaylist.appendItem(player.newMedia(CStr(files(i))))
        Next
    End Sub
#End Region

#Region " Trees "
    ''' <summary>Saves each node as "parent index, key, text", one line each, parents first.</summary>
    Public Sub savefileslists(ByVal tree As TreeView)
        Dim lines As New List(Of String)
        Dim index As New Dictionary(Of TreeNode, Integer)
        Dim pending As New Queue(Of TreeNode)
        For Each node As TreeNode In tree.Nodes
            pending.Enqueue(node)
        Next
        While pending.Count > 0
            Dim node As TreeNode = pending.Dequeue()
            index(node) = lines.Count
            lines.Add(If(node.Parent Is Nothing, -1, index(node.Parent)) & vbTab & node.Name & vbTab & node.Text)
            For Each child As TreeNode In node.Nodes
                pending.Enqueue(child)
            Next
        End While
        File.WriteAllLines(treefile(tree), lines.ToArray)
    End Sub
    Public Sub updateplaylist(ByVal tree As TreeView)
        savefileslists(tree)
    End Sub
    Public Sub printout(ByVal tree As TreeView)
        savefileslists(tree)
    End Sub
    Public Sub refresh_RecentIEFavourites(ByVal tree As TreeView)
        savefileslists(tree)
    End Sub

    ''' <summary>Rebuilds the tree from its file; without one, from its first-start roots.</summary>
    Public Sub loadtree(ByVal tree As TreeView)
        Dim nodes As New List(Of TreeNode)
        tree.Nodes.Clear()
        For Each line As String In ReadListFile(treefile(tree))
            Dim fields As String() = line.Split(CChar(vbTab))
            Dim parent As Integer = CInt(fields(0))
            nodes.Add(If(parent < 0, tree.Nodes, nodes(parent).Nodes).Add(fields(1), fields(2)))
        Next
        If tree.Nodes.Count = 0 AndAlso tree Is frmgarvirio.WebViewTree Then
            tree.Nodes.Add("MyComputer", "Recent addresses")
        ElseIf tree.Nodes.Count = 0 Then
            adddriveroots(tree, "grandChildNode")
            tree.Nodes.Add("SEARCH BY ART ARTIST,GENRES,ALBUMS", "SEARCH BY ART ARTIST,GENRES,ALBUMS")
        End If
    End Sub
    ''' <summary>
    ''' The burn tab's source tree starts with the computer's drives, each with the placeholder child
    ''' (the key its expand handlers look for) that gives it an expand arrow.
    ''' </summary>
    Private Sub loadsourcetree()
        frmgarvirio.FolderTree.Nodes.Clear()
        adddriveroots(frmgarvirio.FolderTree, ResourceStrings2.cl(1477239899))
    End Sub
    ''' <summary>Adds a root per drive of this machine, each with the placeholder child keyed as the tree's expand handlers look for.</summary>
    Private Sub adddriveroots(ByVal tree As TreeView, ByVal placeholder As String)
        For Each drive As String In Directory.GetLogicalDrives()
            If Directory.Exists(drive) Then tree.Nodes.Add(drive, drive).Nodes.Add(placeholder, String.Empty)
        Next
    End Sub
    Public Sub restartTreeView()
        loadtree(frmgarvirio.SetNetworkTree)
    End Sub
    Public Sub CheckUncheckAll(ByVal tree As TreeView)
        savefileslists(tree)
    End Sub
#End Region

#Region " CD drives, rip and burn "
    Public ReadOnly Property CdRomTotal As Integer
        Get
            Return frmgarvirio.AxWindowsMediaPlayer1.cdromCollection.count
        End Get
    End Property
    Public ReadOnly Property gblNumOfCDroms As Integer
        Get
            Return CdRomTotal
        End Get
    End Property

    ''' <summary>
    ''' Lists every drive as "D:\" in the drive boxes, or "No drive". The burn box, whose code reads
    ''' "Empty" as no disc, lists a drive without tracks as "D:\ Empty".
    ''' </summary>
    Public Sub loadcdromdrives()
        For Each combo As ComboBox In New ComboBox() {frmgarvirio.cdRomComboBox.ComboBox, frmgarvirio.burnCdComboBox.ComboBox, frmgarvirio.DeviceComboBox}
            combo.Items.Clear()
            For i As Integer = 0 To CdRomTotal - 1
                Dim drive As WMPLib.IWMPCdrom = frmgarvirio.AxWindowsMediaPlayer1.cdromCollection.Item(i)
                combo.Items.Add(drive.driveSpecifier & "\" & If(combo Is frmgarvirio.burnCdComboBox.ComboBox AndAlso drive.Playlist.count = 0, " Empty", String.Empty))
            Next
            If combo.Items.Count = 0 Then combo.Items.Add("No drive")
            combo.SelectedIndex = 0
        Next
    End Sub

    ''' <summary>One track row per Chr(224)-separated entry: name, duration, genre, author, album, year.</summary>
    Public Sub filltracklist(ByVal tracks As ArrayList)
        frmgarvirio.TrackList.Items.Clear()
        For Each track As String In tracks
            Dim fields As String() = track.Split(Chr(224))
            Dim row As New ListViewItem(fields)
            row.Checked = True
            frmgarvirio.TrackList.Items.Add(row)
        Next
    End Sub

    ''' <summary>Shows every drive's tracks in the drives tree, one node per file.</summary>
    Public Sub filldrivetree(ByVal files As ArrayList)
        frmgarvirio.DriveTree.Nodes.Clear()
        For Each filename As String In files
            frmgarvirio.DriveTree.Nodes.Add(filename, Path.GetFileName(filename))
        Next
    End Sub

    ''' <summary>Field n (0 name ... 5 year, as LoadPlaylistToList joins them) of each track of the drive.</summary>
    Public Function GetPlaylistItems(ByVal field As Integer, ByVal drive As String) As ArrayList
        Dim result As New ArrayList
        Dim list As WMPLib.IWMPPlaylist = playlistofdrive(drive)
        Dim names As String() = {"name", "durationString", "Genre", "Author", "Albumn", "Year"}
        For i As Integer = 0 To list.count - 1
            result.Add(If(field < 2, CallByName(list.Item(i), names(field), CallType.Get), list.Item(i).getItemInfo(names(field))))
        Next
        Return result
    End Function

    ''' <summary>The disc in the drive: folder name, total time, seconds listened to, files burned.</summary>
    Public Function getriparrayforcurrentcd(ByVal mode As Integer, ByVal drive As String) As ArrayList
        Dim list As WMPLib.IWMPPlaylist = playlistofdrive(drive)
        Dim total As Double = 0
        Dim folder As String = String.Empty
        For i As Integer = 0 To list.count - 1
            total += list.Item(i).duration
            folder = Path.GetFileName(Path.GetDirectoryName(list.Item(i).sourceURL))
        Next
        Return New ArrayList From {folder, TimeSpan.FromSeconds(Math.Round(total)).ToString, String.Empty, pubBrowseData(strtotalburnfiles).Count}
    End Function

    ''' <summary>The drive's tracks; an unknown drive (the box shows "No drive") has none.</summary>
    Private Function playlistofdrive(ByVal drive As String) As WMPLib.IWMPPlaylist
        Dim cdrom As WMPLib.IWMPCdrom = frmgarvirio.AxWindowsMediaPlayer1.cdromCollection.getByDriveSpecifier(drive)
        If cdrom Is Nothing Then Return New WMPLib.MediaPlaylist()
        Return cdrom.Playlist
    End Function

    Public Sub fontriptoname()
        riptoformat = 0
    End Sub
    Public Sub fontriptoform()
        riptoformat = 1
    End Sub
    Public Sub fontriptovideo()
        riptoformat = 2
    End Sub
    Public Sub fontriptoextract()
        riptoformat = 3
    End Sub

    ''' <summary>Adds a burn row per file: name, size in bytes, size, folder.</summary>
    Public Sub addburnfiles(ByVal files As ArrayList)
        For Each filename As String In files
            Dim info As New FileInfo(filename)
            Dim row As ListViewItem = frmgarvirio.FileList.Items.Add(info.Name)
            row.SubItems.AddRange(New String() {info.Length.ToString, formatdiskspace(info.Length)(0), info.DirectoryName})
        Next
    End Sub
    Public Sub printout(ByVal files As ArrayList)
        addburnfiles(files)
    End Sub

    Private ReadOnly browsedata As New Dictionary(Of String, ArrayList)
    ''' <summary>Returns the stored entries ("bytes" separator "name") of the key.</summary>
    Public Function pubBrowseData(ByVal key As String) As ArrayList
        If browsedata.ContainsKey(key) Then Return browsedata(key)
        Return New ArrayList
    End Function
    ''' <summary>Stores the entries (False clears them) and shows their total size.</summary>
    Public Sub pubBrowseData(ByVal key As String, ByVal entries As Object)
        Dim total As Long = 0
        browsedata(key) = If(TypeOf entries Is ArrayList, CType(entries, ArrayList), New ArrayList)
        For Each entry As String In browsedata(key)
            total += CLng(Split(entry, ResourceStrings2.cl(1477240129))(0))
        Next
        frmgarvirio.fileSizesLabel.Text = formatdiskspace(total)(0)
    End Sub
    Public Sub storebrowsedata(ByVal key As String, ByVal entries As Object)
        pubBrowseData(key, entries)
    End Sub

    ''' <summary>Entry 0: the size in its unit, entry 1: the unit, entry 2: the size in bytes.</summary>
    Public Function formatdiskspace(ByVal bytes As Long) As ArrayList
        Dim units As String() = {"bytes", "KB", "MB", "GB", "TB"}
        Dim size As Double = bytes
        Dim unit As Integer = 0
        While size >= 1024 AndAlso unit < units.Length - 1
            size /= 1024
            unit += 1
        End While
        Return New ArrayList From {size.ToString("0.##") & " " & units(unit), units(unit), bytes.ToString("N0") & " bytes"}
    End Function
#End Region

#Region " Display "
    ''' <summary>Applies the colours kept in My.Settings to the main window.</summary>
    Public Sub updatedisplaycolor()
        With frmgarvirio
            .SetMenuBar.BackColor = My.Settings.mnuaudiovideoopts
            For Each page As TabPage In .SetMainTabs.TabPages
                page.BackColor = My.Settings.TabControl1
            Next
            .SetNetworkTree.BackColor = My.Settings.treenetwork
            .SetMusicList.BackColor = My.Settings.lstmusicplay
        End With
    End Sub
    ''' <summary>Applies the display font kept in My.Settings to the main window's lists and trees.</summary>
    Public Sub updatedisplayfont()
        With frmgarvirio
            For Each view As Control In New Control() {.SetMusicList, .SetNetworkTree, .WebViewTree, .FolderTree, .FileList, .TrackList}
                view.Font = My.Settings.lbrip011
            Next
        End With
    End Sub
#End Region

End Module
