' Stand-in for the Windows Media Player type library (WMPLib): its enums and interfaces, with plain classes for media items, playlists and CD drives (each drive is a folder; its rip copies files).
Imports System.Threading

Namespace WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
        wmppsScanReverse = 5
        wmppsBuffering = 6
        wmppsWaiting = 7
        wmppsMediaEnded = 8
        wmppsTransitioning = 9
        wmppsReady = 10
        wmppsReconnecting = 11
        wmppsLast = 12
    End Enum

    Public Enum WMPOpenState
        wmposUndefined = 0
        wmposPlaylistChanging = 1
        wmposPlaylistLocating = 2
        wmposPlaylistConnecting = 3
        wmposPlaylistLoading = 4
        wmposPlaylistOpening = 5
        wmposPlaylistOpenNoMedia = 6
        wmposPlaylistChanged = 7
        wmposMediaChanging = 8
        wmposMediaLocating = 9
        wmposMediaConnecting = 10
        wmposMediaLoading = 11
        wmposMediaOpening = 12
        wmposMediaOpen = 13
        wmposBeginCodecAcquisition = 14
        wmposEndCodecAcquisition = 15
        wmposBeginLicenseAcquisition = 16
        wmposEndLicenseAcquisition = 17
        wmposBeginIndividualization = 18
        wmposEndIndividualization = 19
        wmposMediaWaiting = 20
        wmposOpeningUnknownURL = 21
    End Enum

    Public Enum WMPRipState
        wmprsUnknown = 0
        wmprsRipping = 1
        wmprsStopped = 2
    End Enum

    Public Enum WMPBurnState
        wmpbsUnknown = 0
        wmpbsBusy = 1
        wmpbsReady = 2
        wmpbsWaitingForDisc = 3
        wmpbsRefreshStatusPending = 4
        wmpbsPreparingToBurn = 5
        wmpbsBurning = 6
        wmpbsStopped = 7
        wmpbsErasing = 8
        wmpbsDownloading = 9
    End Enum

    Public Interface IWMPCdrom
        ReadOnly Property driveSpecifier As String
        Sub eject()
        ReadOnly Property Playlist As IWMPPlaylist
    End Interface

    Public Interface IWMPCdromRip
        ReadOnly Property ripState As WMPRipState
        ReadOnly Property ripProgress As Integer
        Sub startRip()
        Sub stopRip()
    End Interface

    Public Interface IWMPCdromBurn
        ReadOnly Property burnState As WMPBurnState
        ReadOnly Property burnProgress As Integer
        Sub stopBurn()
    End Interface

    Public Interface IWMPCdromCollection
        ReadOnly Property count As Integer
        Function Item(ByVal index As Integer) As IWMPCdrom
        Function getByDriveSpecifier(ByVal driveSpecifier As String) As IWMPCdrom
    End Interface

    ''' <summary>
    ''' Only part of the library interface: members such as attributeCount, getAttributeName and
    ''' isReadOnlyItem are absent, so code that calls them will not build against this stub.
    ''' </summary>
    Public Interface IWMPMedia
        ReadOnly Property name As String
        ReadOnly Property sourceURL As String
        ReadOnly Property duration As Double
        ReadOnly Property durationString As String
        Function getItemInfo(ByVal attribute As String) As String
        Sub setItemInfo(ByVal attribute As String, ByVal value As String)
    End Interface

    ''' <summary>
    ''' Also a subset: the library playlist has name, clear, insertItem, removeItem and moveItem,
    ''' none of which are declared here.
    ''' </summary>
    Public Interface IWMPPlaylist
        ReadOnly Property count As Integer
        ReadOnly Property Item(ByVal index As Integer) As IWMPMedia
        Function getItemInfo(ByVal name As String) As String
        Sub appendItem(ByVal item As IWMPMedia)
    End Interface

    Public Interface IWMPControls
        Sub play()
        Sub pause()
        Sub [stop]()
        Sub fastForward()
        Sub fastReverse()
        Sub [next]()
        Sub previous()
        ReadOnly Property currentItem As IWMPMedia
        Property currentPosition As Double
        ReadOnly Property currentPositionString As String
        ReadOnly Property isAvailable(ByVal name As String) As Boolean
    End Interface

    ''' <summary>
    ''' Declares no members of its own, whereas the library's IWMPControls2 adds step.
    ''' </summary>
    Public Interface IWMPControls2
        Inherits IWMPControls
    End Interface

    ''' <summary>
    ''' Declares no members of its own, whereas the library's IWMPControls3 adds the audio-language
    ''' members and currentPositionTimecode.
    ''' </summary>
    Public Interface IWMPControls3
        Inherits IWMPControls2
    End Interface

    ''' <summary>
    ''' A subset: the library settings also carry members such as rate, playCount and baseURL.
    ''' </summary>
    Public Interface IWMPSettings
        Property autoStart As Boolean
        Property mute As Boolean
        Property volume As Integer
        Property balance As Integer
        Sub setMode(ByVal modeName As String, ByVal value As Boolean)
        Function getMode(ByVal modeName As String) As Boolean
    End Interface

    Public Interface WMPVideoSettingsCtrl
        Property brightness As Integer
    End Interface

    Friend Module TimeText
        ' Seconds as WMP shows them, e.g. 125.4 gives "02:05".
        Function FormatTime(ByVal seconds As Double) As String
            Dim rounded As Long = CLng(Math.Floor(Math.Max(0, seconds) + 0.5))
            Return (rounded \ 60).ToString("00") & ":" & (rounded Mod 60).ToString("00")
        End Function
    End Module

    ''' <summary>One media file: name from the file name, sourceURL the path, attributes in a plain store.</summary>
    Public Class MediaItem
        Implements IWMPMedia

        Private ReadOnly _url As String
        Private ReadOnly _name As String
        Private _duration As Double = -1
        Private ReadOnly _info As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public Sub New(ByVal url As String)
            _url = If(url, "")
            Dim file As String = _url.Substring(Math.Max(_url.LastIndexOf("/"c), _url.LastIndexOf("\"c)) + 1)
            Dim dot As Integer = file.LastIndexOf("."c)
            _name = If(dot > 0, file.Substring(0, dot), file)
        End Sub

        Public ReadOnly Property name As String Implements IWMPMedia.name
            Get
                Return _name
            End Get
        End Property

        Public ReadOnly Property sourceURL As String Implements IWMPMedia.sourceURL
            Get
                Return _url
            End Get
        End Property

        Public ReadOnly Property duration As Double Implements IWMPMedia.duration
            Get
                ' Only WAVE files get a length here. WMP reports the duration of any format it can
                ' play, but in this stub an MP3 or WMA gives 0 and so an empty durationString.
                If _duration < 0 Then _duration = WaveSeconds(_url)
                Return _duration
            End Get
        End Property

        Public ReadOnly Property durationString As String Implements IWMPMedia.durationString
            Get
                Return If(duration > 0, FormatTime(duration), "")
            End Get
        End Property

        Public Function getItemInfo(ByVal attribute As String) As String Implements IWMPMedia.getItemInfo
            Dim value As String = Nothing
            If attribute IsNot Nothing AndAlso _info.TryGetValue(attribute, value) Then Return value
            Return ""
        End Function

        Public Sub setItemInfo(ByVal attribute As String, ByVal value As String) Implements IWMPMedia.setItemInfo
            ' Any attribute name is stored, including ones the library treats as read-only and
            ' refuses to change.
            If attribute IsNot Nothing Then _info(attribute) = If(value, "")
        End Sub

        ' Length in seconds of a RIFF/WAVE file (data chunk size / byte rate); 0 for anything else.
        Private Shared Function WaveSeconds(ByVal path As String) As Double
            Try
                If Not File.Exists(path) Then path = path.Replace("\"c, "/"c)
                If Not File.Exists(path) Then Return 0
                Using reader As New BinaryReader(File.OpenRead(path))
                    Dim length As Long = reader.BaseStream.Length
                    If length < 12 OrElse Tag(reader) <> "RIFF" Then Return 0
                    reader.ReadUInt32()
                    If Tag(reader) <> "WAVE" Then Return 0
                    Dim byteRate As Long = 0
                    Do While reader.BaseStream.Position + 8 <= length
                        Dim id As String = Tag(reader)
                        Dim size As Long = reader.ReadUInt32()
                        Dim start As Long = reader.BaseStream.Position
                        If id = "fmt " AndAlso size >= 12 Then
                            reader.ReadBytes(8) ' format, channels, sample rate
                            byteRate = reader.ReadUInt32()
                        ElseIf id = "data" Then
                            If byteRate <= 0 Then Return 0
                            Return Math.Min(size, length - start) / byteRate
                        End If
                        reader.BaseStream.Position = start + size + (size And 1)
                    Loop
                End Using
            Catch ex As Exception
            End Try
            Return 0
        End Function

        Private Shared Function Tag(ByVal reader As BinaryReader) As String
            Return System.Text.Encoding.ASCII.GetString(reader.ReadBytes(4))
        End Function
    End Class

    ''' <summary>A list of media items.</summary>
    Public Class MediaPlaylist
        Implements IWMPPlaylist

        Private ReadOnly _items As New List(Of IWMPMedia)
        Private ReadOnly _info As New Dictionary(Of String, String)(StringComparer.OrdinalIgnoreCase)

        Public ReadOnly Property count As Integer Implements IWMPPlaylist.count
            Get
                Return _items.Count
            End Get
        End Property

        Public ReadOnly Property Item(ByVal index As Integer) As IWMPMedia Implements IWMPPlaylist.Item
            Get
                Return _items(index)
            End Get
        End Property

        Public Function getItemInfo(ByVal name As String) As String Implements IWMPPlaylist.getItemInfo
            Dim value As String = Nothing
            ' _info is never filled, so every name gives "". In the library, attributes such as
            ' "Name" return the playlist's values.
            If name IsNot Nothing AndAlso _info.TryGetValue(name, value) Then Return value
            Return ""
        End Function

        Public Sub appendItem(ByVal item As IWMPMedia) Implements IWMPPlaylist.appendItem
            _items.Add(item)
        End Sub
    End Class

    ''' <summary>A CD drive whose disc is a folder: its playlist is the media files there, its rip copies them to the rip folder.</summary>
    Public Class CdromDrive
        Implements IWMPCdrom, IWMPCdromRip, IWMPCdromBurn

        Private Shared ReadOnly MediaExtensions As String() = {".wav", ".mp3", ".wma", ".ogg", ".flac", ".m4a", ".aac", ".mid"}

        Private ReadOnly _letter As String
        Private ReadOnly _folder As String
        Private _playlist As MediaPlaylist
        Private _files As String
        Private _ripState As WMPRipState = WMPRipState.wmprsUnknown
        Private _ripProgress As Integer
        Private _ripRun As Integer ' bumped by stopRip and startRip, so an older rip thread sees it must end
        Private _burnState As WMPBurnState = WMPBurnState.wmpbsUnknown

        Public Sub New(ByVal letter As String, ByVal folder As String)
            _letter = If(letter, "")
            _folder = If(folder, "")
        End Sub

        Public ReadOnly Property Folder As String
            Get
                Return _folder
            End Get
        End Property

        ''' <summary>GARVIRIO_RIPS, else a "rips" folder under My Music (or the temp folder).</summary>
        Public Shared ReadOnly Property RipFolder As String
            Get
                Dim setting As String = Environment.GetEnvironmentVariable("GARVIRIO_RIPS")
                If Not String.IsNullOrEmpty(setting) Then Return setting
                Dim music As String = Environment.GetFolderPath(Environment.SpecialFolder.MyMusic)
                If String.IsNullOrEmpty(music) Then music = Path.GetTempPath()
                Return Path.Combine(music, "rips")
            End Get
        End Property

        Public ReadOnly Property driveSpecifier As String Implements IWMPCdrom.driveSpecifier
            Get
                Return _letter
            End Get
        End Property

        ''' <summary>
        ''' Does nothing, whereas the library's eject opens the drive's tray.
        ''' </summary>
        Public Sub eject() Implements IWMPCdrom.eject
            ' A folder has no tray.
        End Sub

        ' Rebuilt only when the folder's files change, so attributes set on the tracks stay for the rip.
        Public ReadOnly Property Playlist As IWMPPlaylist Implements IWMPCdrom.Playlist
            Get
                Dim files As New List(Of String)
                Try
                    If _folder.Length > 0 AndAlso Directory.Exists(_folder) Then
                        For Each f As String In Directory.GetFiles(_folder)
                            If Array.IndexOf(MediaExtensions, Path.GetExtension(f).ToLowerInvariant()) >= 0 Then files.Add(f)
                        Next
                    End If
                Catch ex As Exception
                End Try
                files.Sort(StringComparer.OrdinalIgnoreCase)
                Dim key As String = String.Join("|", files.ToArray())
                If _playlist Is Nothing OrElse key <> _files Then
                    _playlist = New MediaPlaylist()
                    For Each f As String In files
                        _playlist.appendItem(New MediaItem(f))
                    Next
                    _files = key
                End If
                Return _playlist
            End Get
        End Property

        Public ReadOnly Property ripState As WMPRipState Implements IWMPCdromRip.ripState
            Get
                Return _ripState
            End Get
        End Property

        Public ReadOnly Property ripProgress As Integer Implements IWMPCdromRip.ripProgress
            Get
                Return _ripProgress
            End Get
        End Property

        Public Sub startRip() Implements IWMPCdromRip.startRip
            If _ripState = WMPRipState.wmprsRipping Then Return
            Dim tracks As New List(Of String)
            Dim list As IWMPPlaylist = Playlist
            For i As Integer = 0 To list.count - 1
                If Not String.Equals(list.Item(i).getItemInfo("SelectedForRip"), "False", StringComparison.OrdinalIgnoreCase) Then tracks.Add(list.Item(i).sourceURL)
            Next
            _ripRun += 1
            Dim run As Integer = _ripRun
            _ripProgress = 0
            _ripState = WMPRipState.wmprsRipping
            ' A library rip encodes tracks into the player's rip folder under its own settings.
            ' This thread instead copies the files byte for byte to RipFolder, and ripProgress
            ' jumps once per track, for example 33, 66, then 100 for three tracks.
            Dim ripThread As New Thread(Sub() RipTracks(tracks, run))
            ripThread.IsBackground = True
            ripThread.Start()
        End Sub

        ''' <summary>The time the drive takes to read one track while ripping.</summary>
        Private Const TrackReadMilliseconds As Integer = 500

        Private Sub RipTracks(ByVal tracks As List(Of String), ByVal run As Integer)
            Try
                Dim dest As String = RipFolder
                Directory.CreateDirectory(dest)
                For i As Integer = 0 To tracks.Count - 1
                    ' A drive takes a while to read a track, so the rip can be watched and stopped.
                    For waited As Integer = 0 To TrackReadMilliseconds - 1 Step 50
                        If run <> _ripRun Then Return
                        Thread.Sleep(50)
                    Next
                    If run <> _ripRun Then Return
                    File.Copy(tracks(i), Path.Combine(dest, Path.GetFileName(tracks(i))), True)
                    If run <> _ripRun Then Return
                    _ripProgress = (i + 1) * 100 \ tracks.Count
                Next
                _ripProgress = 100
            Catch ex As Exception
                ' A track that cannot be copied ends the rip where it is.
            Finally
                If run = _ripRun Then _ripState = WMPRipState.wmprsStopped
            End Try
        End Sub

        Public Sub stopRip() Implements IWMPCdromRip.stopRip
            _ripRun += 1
            _ripState = WMPRipState.wmprsStopped
        End Sub

        Public ReadOnly Property burnState As WMPBurnState Implements IWMPCdromBurn.burnState
            Get
                Return _burnState
            End Get
        End Property

        Public ReadOnly Property burnProgress As Integer Implements IWMPCdromBurn.burnProgress
            Get
                ' Always 0, whereas the library reports burn progress from 0 to 100 while a burn
                ' runs.
                Return 0
            End Get
        End Property

        Public Sub stopBurn() Implements IWMPCdromBurn.stopBurn
            ' Only records the state, since nothing is burning here. The library's stopBurn halts
            ' a running burn.
            _burnState = WMPBurnState.wmpbsStopped
        End Sub

        ' Set when the player raises a burn-state change for this drive.
        Friend Sub SetBurnState(ByVal state As WMPBurnState)
            _burnState = state
        End Sub
    End Class

    ''' <summary>The drives named by a setting such as "D:=/path/disc1;E:=/path/disc2".</summary>
    Public Class CdromCollection
        Implements IWMPCdromCollection

        Private ReadOnly _drives As New List(Of CdromDrive)

        Public Sub New(ByVal setting As String)
            For Each entry As String In If(setting, "").Split(";"c)
                Dim eq As Integer = entry.IndexOf("="c)
                If eq > 0 Then
                    _drives.Add(New CdromDrive(entry.Substring(0, eq).Trim(), entry.Substring(eq + 1).Trim()))
                ElseIf entry.Trim().Length > 0 Then
                    _drives.Add(New CdromDrive(entry.Trim(), "")) ' a drive with no disc
                End If
            Next
        End Sub

        Public ReadOnly Property count As Integer Implements IWMPCdromCollection.count
            Get
                Return _drives.Count
            End Get
        End Property

        Public Function Item(ByVal index As Integer) As IWMPCdrom Implements IWMPCdromCollection.Item
            Return _drives(index)
        End Function

        Public Function getByDriveSpecifier(ByVal driveSpecifier As String) As IWMPCdrom Implements IWMPCdromCollection.getByDriveSpecifier
            For Each d As CdromDrive In _drives
                If String.Equals(d.driveSpecifier, driveSpecifier, StringComparison.OrdinalIgnoreCase) Then Return d
            Next
            Return Nothing
        End Function
    End Class

End Namespace
