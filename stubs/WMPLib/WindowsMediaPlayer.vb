' Stands in for the Windows Media Player COM interop (WMPLib: WindowsMediaPlayer, IWMPControls,
' IWMPSettings, IWMPMedia, WMPPlayState), which no registry serves. A silent player: it goes through
' the play states over the media's duration, read from the file, and raises PlayStateChange on
' the thread that created it.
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

    Public Interface IWMPMedia
        ' Seconds.
        ReadOnly Property duration As Double
    End Interface

    Public Interface IWMPControls
        Sub play()
        Sub pause()
        Sub [stop]()
        ' Seconds from the start of the media.
        Property currentPosition As Double
    End Interface

    Public Interface IWMPSettings
        Property autoStart As Boolean
    End Interface

    Public Class WindowsMediaPlayer

        Public Event PlayStateChange(NewState As Integer)

        Private _url As String
        Private _media As Media
        Private _stato As WMPPlayState = WMPPlayState.wmppsUndefined
        Private _posizione As Double          ' seconds played before _avvio
        Private _avvio As DateTime            ' when playing last (re)started
        Private WithEvents _timer As New System.Windows.Forms.Timer With {.Interval = 100}
        Private ReadOnly _controlli As New Controlli(Me)
        Private ReadOnly _impostazioni As New Impostazioni()

        ''' <summary>
        ''' Only stored: this player has no window, so the flag changes nothing, whereas Windows
        ''' Media Player uses it to allow or block the right-click menu of its display.
        ''' </summary>
        Public Property enableContextMenu As Boolean = True

        Public ReadOnly Property controls As IWMPControls
            Get
                Return _controlli
            End Get
        End Property

        Public ReadOnly Property settings As IWMPSettings
            Get
                Return _impostazioni
            End Get
        End Property

        Public ReadOnly Property currentMedia As IWMPMedia
            Get
                Return _media
            End Get
        End Property

        Public ReadOnly Property playState As WMPPlayState
            Get
                Return _stato
            End Get
        End Property

        ' Opening a file stops the current one; the new one is Ready, or starts when autoStart is on.
        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                ' Everything here runs synchronously, and PlayStateChange is raised before the
                ' setter returns, whereas Windows Media Player opens the media asynchronously and
                ' reports its states afterwards. A path to a missing file just leaves no media and
                ' raises no further state, where Windows Media Player raises a media error.
                Ferma()
                _url = value
                _media = Nothing
                _posizione = 0
                If String.IsNullOrEmpty(value) OrElse Not File.Exists(value) Then Return
                _media = New Media(Media.Durata(value))
                Cambia(WMPPlayState.wmppsReady)
                If _impostazioni.autoStart Then Avvia()
            End Set
        End Property

        Friend Sub Avvia()
            If _media Is Nothing OrElse _stato = WMPPlayState.wmppsPlaying Then Return
            If _stato <> WMPPlayState.wmppsPaused Then Cambia(WMPPlayState.wmppsTransitioning)
            _avvio = DateTime.Now
            _timer.Start()
            Cambia(WMPPlayState.wmppsPlaying)
        End Sub

        Friend Sub Pausa()
            If _stato <> WMPPlayState.wmppsPlaying Then Return
            _posizione = Posizione
            _timer.Stop()
            Cambia(WMPPlayState.wmppsPaused)
        End Sub

        Friend Sub Ferma()
            _timer.Stop()
            _posizione = 0
            If _stato = WMPPlayState.wmppsPlaying OrElse _stato = WMPPlayState.wmppsPaused OrElse _stato = WMPPlayState.wmppsMediaEnded Then Cambia(WMPPlayState.wmppsStopped)
        End Sub

        Friend Property Posizione As Double
            Get
                If _stato <> WMPPlayState.wmppsPlaying Then Return _posizione
                Return Math.Min(_posizione + (DateTime.Now - _avvio).TotalSeconds, _media.duration)
            End Get
            Set(value As Double)
                If _media Is Nothing Then Return
                _posizione = Math.Max(0, Math.Min(value, _media.duration))
                _avvio = DateTime.Now
            End Set
        End Property

        ' At the end of the media: MediaEnded, then Stopped unless a handler already stopped it.
        Private Sub _timer_Tick(sender As Object, e As EventArgs) Handles _timer.Tick
            If _stato <> WMPPlayState.wmppsPlaying OrElse Posizione < _media.duration Then Return
            _timer.Stop()
            _posizione = 0
            Cambia(WMPPlayState.wmppsMediaEnded)
            If _stato = WMPPlayState.wmppsMediaEnded Then Cambia(WMPPlayState.wmppsStopped)
        End Sub

        Private Sub Cambia(stato As WMPPlayState)
            _stato = stato
            RaiseEvent PlayStateChange(stato)
        End Sub

    End Class

    Friend Class Controlli
        Implements IWMPControls

        Private ReadOnly _player As WindowsMediaPlayer

        Friend Sub New(player As WindowsMediaPlayer)
            _player = player
        End Sub

        Public Sub play() Implements IWMPControls.play
            _player.Avvia()
        End Sub

        Public Sub pause() Implements IWMPControls.pause
            _player.Pausa()
        End Sub

        Public Sub [stop]() Implements IWMPControls.stop
            _player.Ferma()
        End Sub

        Public Property currentPosition As Double Implements IWMPControls.currentPosition
            Get
                Return _player.Posizione
            End Get
            Set(value As Double)
                _player.Posizione = value
            End Set
        End Property

    End Class

    Friend Class Impostazioni
        Implements IWMPSettings

        Public Property autoStart As Boolean = True Implements IWMPSettings.autoStart

    End Class

    Friend Class Media
        Implements IWMPMedia

        Private ReadOnly _durata As Double

        Friend Sub New(durata As Double)
            _durata = durata
        End Sub

        Public ReadOnly Property duration As Double Implements IWMPMedia.duration
            Get
                Return _durata
            End Get
        End Property

        ' WAV: data size over the byte rate of the header; MP3: size over the bitrate of the
        ' first frame (after an ID3v2 tag); anything else: 0.
        Friend Shared Function Durata(percorso As String) As Double
            Dim b As Byte() = File.ReadAllBytes(percorso)
            If b.Length >= 12 AndAlso Testo(b, 0) = "RIFF" AndAlso Testo(b, 8) = "WAVE" Then
                Dim byteRate As Integer = 0, i As Integer = 12
                While i + 8 <= b.Length
                    Dim lunghezza As Integer = BitConverter.ToInt32(b, i + 4)
                    If Testo(b, i) = "fmt " Then byteRate = BitConverter.ToInt32(b, i + 16)
                    If Testo(b, i) = "data" AndAlso byteRate > 0 Then Return Math.Min(lunghezza, b.Length - i - 8) / byteRate
                    i += 8 + lunghezza + (lunghezza And 1)
                End While
                Return 0
            End If
            Dim inizio As Integer = 0
            If b.Length >= 10 AndAlso Testo(b, 0).StartsWith("ID3") Then
                inizio = 10 + ((b(6) And &H7F) << 21 Or (b(7) And &H7F) << 14 Or (b(8) And &H7F) << 7 Or (b(9) And &H7F))
            End If
            For i As Integer = inizio To b.Length - 4
                If b(i) <> &HFF OrElse (b(i + 1) And &HE0) <> &HE0 Then Continue For
                Dim mpeg1 As Boolean = (b(i + 1) And &H18) = &H18
                Dim indice As Integer = b(i + 2) >> 4
                If indice = 0 OrElse indice = 15 OrElse (b(i + 1) And &H6) = 0 Then Continue For
                Dim kbps As Integer() = If(mpeg1, {0, 32, 40, 48, 56, 64, 80, 96, 112, 128, 160, 192, 224, 256, 320},
                                                  {0, 8, 16, 24, 32, 40, 48, 56, 64, 80, 96, 112, 128, 144, 160})
                Return (b.Length - i) * 8.0 / (kbps(indice) * 1000)
            Next
            Return 0
        End Function

        Private Shared Function Testo(b As Byte(), da As Integer) As String
            Return Text.Encoding.ASCII.GetString(b, da, 4)
        End Function

    End Class

End Namespace
