' Stand-in for the Windows Media Player ActiveX control (AxWMPLib/WMPLib): no sound or video; keeps the player's state and raises its events.
Imports System.ComponentModel
Imports System.Drawing
Imports System.Windows.Forms
Imports WMPLib

Namespace AxWMPLib

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_PlayStateChangeEvent)
    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Inherits EventArgs
        Public newState As Integer
        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_OpenStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_OpenStateChangeEvent)
    Public Class _WMPOCXEvents_OpenStateChangeEvent
        Inherits EventArgs
        Public newState As Integer
        Public Sub New(ByVal newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_CdromBurnStateChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_CdromBurnStateChangeEvent)
    Public Class _WMPOCXEvents_CdromBurnStateChangeEvent
        Inherits EventArgs
        Public pCdromBurn As IWMPCdromBurn
        Public wmpbs As WMPBurnState
        Public Sub New(ByVal pCdromBurn As IWMPCdromBurn, ByVal wmpbs As WMPBurnState)
            Me.pCdromBurn = pCdromBurn
            Me.wmpbs = wmpbs
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_CdromBurnErrorEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_CdromBurnErrorEvent)
    Public Class _WMPOCXEvents_CdromBurnErrorEvent
        Inherits EventArgs
        Public pCdromBurn As IWMPCdromBurn
        Public hrError As Integer
        Public Sub New(ByVal pCdromBurn As IWMPCdromBurn, ByVal hrError As Integer)
            Me.pCdromBurn = pCdromBurn
            Me.hrError = hrError
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_CdromMediaChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_CdromMediaChangeEvent)
    Public Class _WMPOCXEvents_CdromMediaChangeEvent
        Inherits EventArgs
        Public cdromNum As Integer
        Public Sub New(ByVal cdromNum As Integer)
            Me.cdromNum = cdromNum
        End Sub
    End Class

    ''' <summary>The fields shared by the click and mouse events: button 1 left, 2 right, 4 middle; shift state 1 Shift, 2 Ctrl, 4 Alt; the client point.</summary>
    Public MustInherit Class _WMPOCXEvents_MouseEventBase
        Inherits EventArgs
        Public nButton As Short
        Public nShiftState As Short
        Public fX As Integer
        Public fY As Integer
        Protected Sub New(ByVal nButton As Short, ByVal nShiftState As Short, ByVal fX As Integer, ByVal fY As Integer)
            Me.nButton = nButton
            Me.nShiftState = nShiftState
            Me.fX = fX
            Me.fY = fY
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_ClickEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_ClickEvent)
    Public Class _WMPOCXEvents_ClickEvent
        Inherits _WMPOCXEvents_MouseEventBase
        Public Sub New(ByVal nButton As Short, ByVal nShiftState As Short, ByVal fX As Integer, ByVal fY As Integer)
            MyBase.New(nButton, nShiftState, fX, fY)
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_MouseDownEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_MouseDownEvent)
    Public Class _WMPOCXEvents_MouseDownEvent
        Inherits _WMPOCXEvents_MouseEventBase
        Public Sub New(ByVal nButton As Short, ByVal nShiftState As Short, ByVal fX As Integer, ByVal fY As Integer)
            MyBase.New(nButton, nShiftState, fX, fY)
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_MouseMoveEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_MouseMoveEvent)
    Public Class _WMPOCXEvents_MouseMoveEvent
        Inherits _WMPOCXEvents_MouseEventBase
        Public Sub New(ByVal nButton As Short, ByVal nShiftState As Short, ByVal fX As Integer, ByVal fY As Integer)
            MyBase.New(nButton, nShiftState, fX, fY)
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_MouseUpEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_MouseUpEvent)
    Public Class _WMPOCXEvents_MouseUpEvent
        Inherits _WMPOCXEvents_MouseEventBase
        Public Sub New(ByVal nButton As Short, ByVal nShiftState As Short, ByVal fX As Integer, ByVal fY As Integer)
            MyBase.New(nButton, nShiftState, fX, fY)
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_ModeChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_ModeChangeEvent)
    Public Class _WMPOCXEvents_ModeChangeEvent
        Inherits EventArgs
        Public ModeName As String
        Public NewValue As Boolean
        Public Sub New(ByVal ModeName As String, ByVal NewValue As Boolean)
            Me.ModeName = ModeName
            Me.NewValue = NewValue
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_MediaChangeEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_MediaChangeEvent)
    Public Class _WMPOCXEvents_MediaChangeEvent
        Inherits EventArgs
        Public item As Object
        Public Sub New(ByVal item As Object)
            Me.item = item
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_MediaErrorEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_MediaErrorEvent)
    Public Class _WMPOCXEvents_MediaErrorEvent
        Inherits EventArgs
        Public pMediaObject As Object
        Public Sub New(ByVal pMediaObject As Object)
            Me.pMediaObject = pMediaObject
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_DeviceSyncErrorEventHandler(ByVal sender As Object, ByVal e As _WMPOCXEvents_DeviceSyncErrorEvent)
    Public Class _WMPOCXEvents_DeviceSyncErrorEvent
        Inherits EventArgs
        Public pDevice As Object
        Public pMedia As Object
        Public Sub New(ByVal pDevice As Object, ByVal pMedia As Object)
            Me.pDevice = pDevice
            Me.pMedia = pMedia
        End Sub
    End Class

    ''' <summary>A blank control holding the player's state: current playlist and item, play and open state, position, settings and CD drives.</summary>
    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements ISupportInitialize, WMPVideoSettingsCtrl

        Private ReadOnly _controls As PlayerControls
        Private ReadOnly _settings As PlayerSettings
        Private ReadOnly _noMedia As New MediaItem("")
        Private _playlist As IWMPPlaylist = New MediaPlaylist()
        Private _current As IWMPMedia ' Nothing while nothing is open
        Private _currentIndex As Integer
        Private _position As Double
        Private _playState As WMPPlayState = WMPPlayState.wmppsUndefined
        Private _drives As CdromCollection
        Private _drivesSetting As String
        Private _lastButton As Short = 1

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler
        Public Event OpenStateChange As _WMPOCXEvents_OpenStateChangeEventHandler
        Public Event CdromBurnStateChange As _WMPOCXEvents_CdromBurnStateChangeEventHandler
        Public Event CdromBurnError As _WMPOCXEvents_CdromBurnErrorEventHandler
        Public Event CdromMediaChange As _WMPOCXEvents_CdromMediaChangeEventHandler
        Public Event ClickEvent As _WMPOCXEvents_ClickEventHandler
        Public Event MouseDownEvent As _WMPOCXEvents_MouseDownEventHandler
        Public Event MouseMoveEvent As _WMPOCXEvents_MouseMoveEventHandler
        Public Event MouseUpEvent As _WMPOCXEvents_MouseUpEventHandler
        Public Event ModeChange As _WMPOCXEvents_ModeChangeEventHandler
        Public Event MediaChange As _WMPOCXEvents_MediaChangeEventHandler
        Public Event MediaError As _WMPOCXEvents_MediaErrorEventHandler
        Public Event DeviceSyncError As _WMPOCXEvents_DeviceSyncErrorEventHandler
        Public Event ErrorEvent As EventHandler

        Public Sub New()
            BackColor = Color.Black
            _controls = New PlayerControls(Me)
            _settings = New PlayerSettings(Me)
        End Sub

        Public Sub BeginInit() Implements ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements ISupportInitialize.EndInit
        End Sub

        Public Property OcxState As AxHost.State
        Public Property uiMode As String = "full"
        Public Property enableContextMenu As Boolean = True
        Public Property fullScreen As Boolean
        Public Property brightness As Integer Implements WMPVideoSettingsCtrl.brightness

        ''' <summary>Setting a path opens it as the only item of a new current playlist (and plays it with autoStart); "" stops and clears.</summary>
        Public Property URL As String
            Get
                Return If(_current Is Nothing, "", _current.sourceURL)
            End Get
            Set(ByVal value As String)
                ' In this stub, opening is synchronous: every open-state and play-state event
                ' fires before the setter returns. The Windows Media Player control opens media
                ' asynchronously and reports those states later through its events.
                Dim list As New MediaPlaylist()
                If Not String.IsNullOrEmpty(value) Then list.appendItem(New MediaItem(value))
                OpenPlaylist(list)
            End Set
        End Property

        Public ReadOnly Property playState As WMPPlayState
            Get
                Return _playState
            End Get
        End Property

        Public ReadOnly Property Ctlcontrols As IWMPControls
            Get
                Return _controls
            End Get
        End Property

        Public ReadOnly Property settings As IWMPSettings
            Get
                Return _settings
            End Get
        End Property

        ''' <summary>The drives named by GARVIRIO_CDROMS, read again when that setting changes.</summary>
        Public ReadOnly Property cdromCollection As IWMPCdromCollection
            Get
                ' In this stub, the drive list comes from the GARVIRIO_CDROMS environment
                ' variable. The Windows Media Player control lists the machine's actual CD drives
                ' instead.
                Dim setting As String = Environment.GetEnvironmentVariable("GARVIRIO_CDROMS")
                If _drives Is Nothing OrElse setting <> _drivesSetting Then
                    _drives = New CdromCollection(setting)
                    _drivesSetting = setting
                End If
                Return _drives
            End Get
        End Property

        Public ReadOnly Property currentMedia As IWMPMedia
            Get
                Return If(_current, _noMedia)
            End Get
        End Property

        Public Property currentPlaylist As IWMPPlaylist
            Get
                Return _playlist
            End Get
            Set(ByVal value As IWMPPlaylist)
                OpenPlaylist(If(value, New MediaPlaylist()))
            End Set
        End Property

        Public Function newMedia(ByVal url As String) As IWMPMedia
            Return New MediaItem(url)
        End Function

        ' ---- state changes (each stores the state, then raises its event) ----

        Private Sub SetPlayState(ByVal state As WMPPlayState)
            If _playState = state Then Return
            _playState = state
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(state))
        End Sub

        Private Sub SetOpenState(ByVal state As WMPOpenState)
            RaiseEvent OpenStateChange(Me, New _WMPOCXEvents_OpenStateChangeEvent(state))
        End Sub

        Private Sub OpenPlaylist(ByVal list As IWMPPlaylist)
            SetOpenState(WMPOpenState.wmposPlaylistChanging)
            _playlist = list
            SetOpenState(WMPOpenState.wmposPlaylistChanged)
            If list.count = 0 Then
                If _current IsNot Nothing Then SetPlayState(WMPPlayState.wmppsStopped)
                _current = Nothing
                _position = 0
                SetOpenState(WMPOpenState.wmposPlaylistOpenNoMedia)
            Else
                OpenItem(0)
                SetPlayState(WMPPlayState.wmppsReady)
                If _settings.autoStart Then Play()
            End If
        End Sub

        Private Sub OpenItem(ByVal index As Integer)
            SetOpenState(WMPOpenState.wmposMediaChanging)
            _current = _playlist.Item(index)
            _currentIndex = index
            _position = 0
            RaiseEvent MediaChange(Me, New _WMPOCXEvents_MediaChangeEvent(_current))
            SetOpenState(WMPOpenState.wmposMediaOpening)
            SetOpenState(WMPOpenState.wmposMediaOpen)
        End Sub

        Private ReadOnly Property IsPlaying As Boolean
            Get
                Return _playState = WMPPlayState.wmppsPlaying OrElse _playState = WMPPlayState.wmppsScanForward OrElse _playState = WMPPlayState.wmppsScanReverse
            End Get
        End Property

        ' ---- what Ctlcontrols does ----

        Friend Sub Play()
            ' In this stub, play moves straight to wmppsPlaying and nothing is decoded. The
            ' position therefore never advances and an item never ends on its own. The real
            ' control passes through transitioning states and moves the position while media
            ' plays.
            If _current IsNot Nothing Then SetPlayState(WMPPlayState.wmppsPlaying)
        End Sub

        Friend Sub Pause()
            If IsPlaying Then SetPlayState(WMPPlayState.wmppsPaused)
        End Sub

        Friend Sub StopPlay()
            _position = 0
            If _current IsNot Nothing Then SetPlayState(WMPPlayState.wmppsStopped)
        End Sub

        Friend Sub Scan(ByVal state As WMPPlayState)
            If IsPlaying OrElse _playState = WMPPlayState.wmppsPaused Then SetPlayState(state)
        End Sub

        ' next/previous: opens the neighbouring item; playback goes on when it was playing, else the item is ready.
        Friend Sub MoveBy(ByVal delta As Integer)
            Dim index As Integer = _currentIndex + delta
            If _current Is Nothing OrElse index < 0 OrElse index >= _playlist.count Then Return
            Dim wasPlaying As Boolean = IsPlaying
            OpenItem(index)
            If wasPlaying Then
                SetPlayState(WMPPlayState.wmppsTransitioning)
                SetPlayState(WMPPlayState.wmppsPlaying)
            Else
                SetPlayState(WMPPlayState.wmppsReady)
            End If
        End Sub

        Friend ReadOnly Property CurrentItem As IWMPMedia
            Get
                Return currentMedia
            End Get
        End Property

        Friend Property Position As Double
            Get
                Return _position
            End Get
            Set(ByVal value As Double)
                value = Math.Max(0, value)
                If _current IsNot Nothing AndAlso _current.duration > 0 Then value = Math.Min(value, _current.duration)
                _position = value
            End Set
        End Property

        Friend ReadOnly Property PositionString As String
            Get
                Return If(_current Is Nothing, "", FormatTime(_position))
            End Get
        End Property

        Friend Function IsAvailable(ByVal name As String) As Boolean
            Select Case If(name, "").ToLowerInvariant()
                Case "play"
                    Return _current IsNot Nothing
                Case "pause", "fastforward", "fastreverse"
                    Return IsPlaying
                Case "stop"
                    Return IsPlaying OrElse _playState = WMPPlayState.wmppsPaused
                Case "next"
                    Return _current IsNot Nothing AndAlso _currentIndex + 1 < _playlist.count
                Case "previous"
                    Return _current IsNot Nothing AndAlso _currentIndex > 0
                Case Else
                    Return False
            End Select
        End Function

        ' ---- mouse: the control's own mouse events raised as the player's ----

        Private Shared Function ButtonCode(ByVal buttons As MouseButtons) As Short
            If (buttons And MouseButtons.Right) <> 0 Then Return 2
            If (buttons And MouseButtons.Middle) <> 0 Then Return 4
            If (buttons And MouseButtons.Left) <> 0 Then Return 1
            Return 0
        End Function

        Private Shared Function ShiftCode() As Short
            Dim modifiers As Keys = Control.ModifierKeys
            Return CShort(If((modifiers And Keys.Shift) <> 0, 1, 0) Or If((modifiers And Keys.Control) <> 0, 2, 0) Or If((modifiers And Keys.Alt) <> 0, 4, 0))
        End Function

        Protected Overrides Sub OnMouseDown(ByVal e As MouseEventArgs)
            MyBase.OnMouseDown(e)
            _lastButton = ButtonCode(e.Button)
            RaiseEvent MouseDownEvent(Me, New _WMPOCXEvents_MouseDownEvent(_lastButton, ShiftCode(), e.X, e.Y))
        End Sub

        Protected Overrides Sub OnMouseUp(ByVal e As MouseEventArgs)
            MyBase.OnMouseUp(e)
            RaiseEvent MouseUpEvent(Me, New _WMPOCXEvents_MouseUpEvent(ButtonCode(e.Button), ShiftCode(), e.X, e.Y))
        End Sub

        Protected Overrides Sub OnMouseMove(ByVal e As MouseEventArgs)
            MyBase.OnMouseMove(e)
            RaiseEvent MouseMoveEvent(Me, New _WMPOCXEvents_MouseMoveEvent(ButtonCode(e.Button), ShiftCode(), e.X, e.Y))
        End Sub

        Protected Overrides Sub OnClick(ByVal e As EventArgs)
            MyBase.OnClick(e)
            Dim clickPoint As Point = PointToClient(Control.MousePosition)
            RaiseEvent ClickEvent(Me, New _WMPOCXEvents_ClickEvent(_lastButton, ShiftCode(), clickPoint.X, clickPoint.Y))
        End Sub

        ' ---- RaiseOnXxx, as the ActiveX importer's wrappers have them ----

        Public Sub RaiseOnOpenStateChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_OpenStateChangeEvent)
            RaiseEvent OpenStateChange(sender, e)
        End Sub

        ' The drive keeps the raised state as its burnState.
        Public Sub RaiseOnCdromBurnStateChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_CdromBurnStateChangeEvent)
            ' The wrappers made by the ActiveX importer only raise the event. This stub also
            ' writes the raised state into the drive.
            If TypeOf e.pCdromBurn Is CdromDrive Then DirectCast(e.pCdromBurn, CdromDrive).SetBurnState(e.wmpbs)
            RaiseEvent CdromBurnStateChange(sender, e)
        End Sub

        Public Sub RaiseOnCdromMediaChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_CdromMediaChangeEvent)
            RaiseEvent CdromMediaChange(sender, e)
        End Sub

        Public Sub RaiseOnClickEvent(ByVal sender As Object, ByVal e As _WMPOCXEvents_ClickEvent)
            RaiseEvent ClickEvent(sender, e)
        End Sub

        Public Sub RaiseOnMouseDownEvent(ByVal sender As Object, ByVal e As _WMPOCXEvents_MouseDownEvent)
            RaiseEvent MouseDownEvent(sender, e)
        End Sub

        Public Sub RaiseOnModeChange(ByVal sender As Object, ByVal e As _WMPOCXEvents_ModeChangeEvent)
            RaiseEvent ModeChange(sender, e)
        End Sub

        Public Sub RaiseOnMouseMoveEvent(ByVal sender As Object, ByVal e As _WMPOCXEvents_MouseMoveEvent)
            RaiseEvent MouseMoveEvent(sender, e)
        End Sub

    End Class

    ''' <summary>The player's Ctlcontrols: hands each call to the player.</summary>
    Public Class PlayerControls
        Implements IWMPControls3

        Private ReadOnly _player As AxWindowsMediaPlayer

        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            _player = player
        End Sub

        Public Sub play() Implements IWMPControls.play
            _player.Play()
        End Sub

        Public Sub pause() Implements IWMPControls.pause
            _player.Pause()
        End Sub

        Public Sub [stop]() Implements IWMPControls.stop
            _player.StopPlay()
        End Sub

        Public Sub fastForward() Implements IWMPControls.fastForward
            _player.Scan(WMPPlayState.wmppsScanForward)
        End Sub

        Public Sub fastReverse() Implements IWMPControls.fastReverse
            _player.Scan(WMPPlayState.wmppsScanReverse)
        End Sub

        Public Sub [next]() Implements IWMPControls.next
            _player.MoveBy(1)
        End Sub

        Public Sub previous() Implements IWMPControls.previous
            _player.MoveBy(-1)
        End Sub

        Public ReadOnly Property currentItem As IWMPMedia Implements IWMPControls.currentItem
            Get
                Return _player.CurrentItem
            End Get
        End Property

        Public Property currentPosition As Double Implements IWMPControls.currentPosition
            Get
                Return _player.Position
            End Get
            Set(ByVal value As Double)
                _player.Position = value
            End Set
        End Property

        Public ReadOnly Property currentPositionString As String Implements IWMPControls.currentPositionString
            Get
                Return _player.PositionString
            End Get
        End Property

        Public ReadOnly Property isAvailable(ByVal name As String) As Boolean Implements IWMPControls.isAvailable
            Get
                Return _player.IsAvailable(name)
            End Get
        End Property
    End Class

    ''' <summary>The player's settings: autoStart (on at first), mute, volume 0..100 (50 at first), balance -100..100 and the named modes, all stored.</summary>
    Public Class PlayerSettings
        Implements IWMPSettings

        Private ReadOnly _player As AxWindowsMediaPlayer
        Private ReadOnly _modes As New Dictionary(Of String, Boolean)(StringComparer.OrdinalIgnoreCase)
        Private _volume As Integer = 50
        Private _balance As Integer

        Friend Sub New(ByVal player As AxWindowsMediaPlayer)
            _player = player
            _modes("autoStart") = True
        End Sub

        Public Property autoStart As Boolean Implements IWMPSettings.autoStart
            Get
                Return getMode("autoStart")
            End Get
            Set(ByVal value As Boolean)
                _modes("autoStart") = value
            End Set
        End Property

        Public Property mute As Boolean Implements IWMPSettings.mute

        Public Property volume As Integer Implements IWMPSettings.volume
            Get
                Return _volume
            End Get
            Set(ByVal value As Integer)
                _volume = Math.Max(0, Math.Min(100, value))
            End Set
        End Property

        Public Property balance As Integer Implements IWMPSettings.balance
            Get
                Return _balance
            End Get
            Set(ByVal value As Integer)
                _balance = Math.Max(-100, Math.Min(100, value))
            End Set
        End Property

        Public Sub setMode(ByVal modeName As String, ByVal value As Boolean) Implements IWMPSettings.setMode
            If modeName Is Nothing Then Return
            _modes(modeName) = value
            _player.RaiseOnModeChange(_player, New _WMPOCXEvents_ModeChangeEvent(modeName, value))
        End Sub

        Public Function getMode(ByVal modeName As String) As Boolean Implements IWMPSettings.getMode
            Dim value As Boolean
            Return modeName IsNot Nothing AndAlso _modes.TryGetValue(modeName, value) AndAlso value
        End Function
    End Class

End Namespace
