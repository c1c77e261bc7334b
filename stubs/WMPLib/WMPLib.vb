' Plain stand-in for Windows Media Player (WMPLib and its AxWMPLib control), a device that can't
' be had here. It keeps the play state, the current playlist and item, and reads each song's
' duration with TagLibSharp; it plays no sound.
Namespace WMPLib

    Public Enum WMPPlayState
        wmppsUndefined = 0
        wmppsStopped = 1
        wmppsPaused = 2
        wmppsPlaying = 3
        wmppsScanForward = 4
    End Enum

    ''' <summary>One song, known by its path.</summary>
    Public Class IWMPMedia
        Public Sub New(url As String)
            sourceURL = url
        End Sub

        Public ReadOnly Property sourceURL As String

        ''' <summary>The song's length as "mm:ss", or "" when the file can't be read.</summary>
        Public ReadOnly Property durationString As String
            Get
                Try
                    Using song = TagLib.File.Create(sourceURL)
                        Dim length = song.Properties.Duration
                        Return String.Format("{0:00}:{1:00}", Math.Floor(length.TotalMinutes), length.Seconds)
                    End Using
                Catch ex As Exception
                    Return ""
                End Try
            End Get
        End Property
    End Class

    Public Class IWMPPlaylist
        Friend ReadOnly Items As New List(Of IWMPMedia)

        Public Sub New(name As String)
            Me.name = name
        End Sub

        Public ReadOnly Property name As String

        Public ReadOnly Property count As Integer
            Get
                Return Items.Count
            End Get
        End Property

        Public Sub appendItem(item As IWMPMedia)
            Items.Add(item)
        End Sub
    End Class

    ''' <summary>The transport controls; they act on the player's playlist and state.</summary>
    Public Class IWMPControls
        Private ReadOnly _player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(player As AxWMPLib.AxWindowsMediaPlayer)
            _player = player
        End Sub

        Public Sub play()
            If _player.currentPlaylist.count > 0 Then _player.SetState(WMPPlayState.wmppsPlaying)
        End Sub

        Public Sub pause()
            If _player.playState = WMPPlayState.wmppsPlaying Then _player.SetState(WMPPlayState.wmppsPaused)
        End Sub

        Public Sub [stop]()
            If _player.currentPlaylist.count > 0 Then _player.SetState(WMPPlayState.wmppsStopped)
        End Sub

        Public Sub [next]()
            _player.Step(1)
        End Sub

        Public Sub previous()
            _player.Step(-1)
        End Sub

        Public Sub fastForward()
            If _player.playState = WMPPlayState.wmppsPlaying Then _player.SetState(WMPPlayState.wmppsScanForward)
        End Sub
    End Class
End Namespace

Namespace AxWMPLib

    ''' <summary>
    ''' The player control: shows the current song and its state as text.
    ''' </summary>
    Public Class AxWindowsMediaPlayer
        Inherits Control

        Private _playlist As New WMPLib.IWMPPlaylist("")
        Private _index As Integer

        Public Sub New()
            Ctlcontrols = New WMPLib.IWMPControls(Me)
        End Sub

        Public ReadOnly Property Ctlcontrols As WMPLib.IWMPControls
        Public ReadOnly Property playState As WMPLib.WMPPlayState

        Public Property currentPlaylist As WMPLib.IWMPPlaylist
            Get
                Return _playlist
            End Get
            Set(value As WMPLib.IWMPPlaylist)
                _playlist = value
                _index = 0
                SetState(WMPLib.WMPPlayState.wmppsStopped)
            End Set
        End Property

        ''' <summary>The playing song; Nothing while the playlist is empty, as no media is loaded.</summary>
        Public ReadOnly Property currentMedia As WMPLib.IWMPMedia
            Get
                If _index < _playlist.count Then Return _playlist.Items(_index)
                Return Nothing
            End Get
        End Property

        ''' <summary>Setting a song's path makes it a playlist of its own and plays it.</summary>
        Public Property URL As String
            Get
                If currentMedia Is Nothing Then Return ""
                Return currentMedia.sourceURL
            End Get
            Set(value As String)
                Dim only As New WMPLib.IWMPPlaylist("")
                only.appendItem(New WMPLib.IWMPMedia(value))
                currentPlaylist = only
                Ctlcontrols.play()
            End Set
        End Property

        Public Function newPlaylist(name As String, url As String) As WMPLib.IWMPPlaylist
            Return New WMPLib.IWMPPlaylist(name)
        End Function

        Public Function newMedia(url As String) As WMPLib.IWMPMedia
            Return New WMPLib.IWMPMedia(url)
        End Function

        Friend Sub SetState(state As WMPLib.WMPPlayState)
            _playState = state
            Text = IO.Path.GetFileName(URL) & " - " & state.ToString().Substring(5)
            Invalidate()
        End Sub

        ''' <summary>Moves through the playlist, wrapping at either end, keeping the play state.</summary>
        Friend Sub [Step](offset As Integer)
            If _playlist.count = 0 Then Return
            _index = (_index + offset + _playlist.count) Mod _playlist.count
            SetState(_playState)
        End Sub

        Protected Overrides Sub OnPaint(e As PaintEventArgs)
            MyBase.OnPaint(e)
            TextRenderer.DrawText(e.Graphics, Text, Font, ClientRectangle, ForeColor, TextFormatFlags.VerticalCenter)
        End Sub
    End Class
End Namespace
