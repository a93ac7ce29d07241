' Stand-in for the Windows Media Player ActiveX control (AxWMPLib.AxWindowsMediaPlayer and WMPLib).
' There is no media renderer here: the control plays nothing aloud and shows nothing, but it keeps
' the player's state. Setting URL opens the media (its length is known after a moment, as with WMP)
' and starts it (as WMP's autoStart does); while playing, the position advances with the clock, and
' at the end of the media the player reports MediaEnded and then Stopped (media of unknown length
' plays until stopped). The length of a WAV or MP3 file is read with NAudio.Core, that of a video
' or other media file (AVI, MP4, WMV, MPEG, WMA) with TagLibSharp.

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
    End Enum

    Public Class IWMPSettings
        Private _volume As Integer = 50

        Public Property volume As Integer
            Get
                Return _volume
            End Get
            Set(value As Integer)
                _volume = Math.Max(0, Math.Min(100, value))
            End Set
        End Property
    End Class

    Public Class IWMPMedia
        Private ReadOnly Attributes As New List(Of KeyValuePair(Of String, String))

        ' While the player is still opening the media, only its address is known.
        Friend Sub New(url As String, duration As Double, Optional opening As Boolean = False)
            Me.duration = duration
            Attributes.Add(New KeyValuePair(Of String, String)("SourceURL", url))
            If opening Then Return
            Attributes.Add(New KeyValuePair(Of String, String)("Duration", duration.ToString(Globalization.CultureInfo.InvariantCulture)))
            If IO.File.Exists(url) Then
                Attributes.Add(New KeyValuePair(Of String, String)("FileSize", New IO.FileInfo(url).Length.ToString()))
                Attributes.Add(New KeyValuePair(Of String, String)("FileType", IO.Path.GetExtension(url).TrimStart("."c).ToLower()))
                Attributes.Add(New KeyValuePair(Of String, String)("Title", IO.Path.GetFileNameWithoutExtension(url)))
            End If
        End Sub

        Public ReadOnly Property duration As Double

        Public ReadOnly Property attributeCount As Integer
            Get
                Return Attributes.Count
            End Get
        End Property

        Public Function getAttributeName(lIndex As Integer) As String
            Return Attributes(lIndex).Key
        End Function

        Public Function getItemInfo(bstrItemName As String) As String
            Return Attributes.FirstOrDefault(Function(A) A.Key = bstrItemName).Value
        End Function
    End Class

    Public Class IWMPControls
        Private ReadOnly Player As AxWMPLib.AxWindowsMediaPlayer

        Friend Sub New(player As AxWMPLib.AxWindowsMediaPlayer)
            Me.Player = player
        End Sub

        Public Sub play()
            Player.Play()
        End Sub

        Public Sub pause()
            Player.Pause()
        End Sub

        Public Sub [stop]()
            Player.StopPlaying()
        End Sub

        Public Property currentPosition As Double
            Get
                Return Player.Position
            End Get
            Set(value As Double)
                Player.Position = value
            End Set
        End Property
    End Class

End Namespace

Namespace AxWMPLib

    Public Class _WMPOCXEvents_PlayStateChangeEvent
        Public newState As Integer

        Public Sub New(newState As Integer)
            Me.newState = newState
        End Sub
    End Class

    Public Delegate Sub _WMPOCXEvents_PlayStateChangeEventHandler(sender As Object, e As _WMPOCXEvents_PlayStateChangeEvent)

    Public Class AxWindowsMediaPlayer
        Inherits Control
        Implements System.ComponentModel.ISupportInitialize

        Public Event PlayStateChange As _WMPOCXEvents_PlayStateChangeEventHandler

        Private _url As String = ""
        Private _state As WMPLib.WMPPlayState = WMPLib.WMPPlayState.wmppsUndefined
        Private _media As WMPLib.IWMPMedia
        Private _opening As WMPLib.IWMPMedia
        Private ReadOnly Opening As New Diagnostics.Stopwatch
        Private PositionAtStart As Double
        Private ReadOnly Clock As New Diagnostics.Stopwatch
        Private WithEvents EndCheck As New Timer With {.Interval = 50}

        Public Sub New()
            Ctlcontrols = New WMPLib.IWMPControls(Me)
        End Sub

        Public ReadOnly Property Ctlcontrols As WMPLib.IWMPControls
        Public ReadOnly Property settings As New WMPLib.IWMPSettings
        Public Property stretchToFit As Boolean
        Public Property OcxState As AxHost.State

        Public Property URL As String
            Get
                Return _url
            End Get
            Set(value As String)
                StopPlaying()
                _url = If(value, "")
                _media = If(_url = "", Nothing, New WMPLib.IWMPMedia(_url, ReadDuration(_url)))
                _opening = If(_url = "", Nothing, New WMPLib.IWMPMedia(_url, 0, True))
                Opening.Restart()
                If _media IsNot Nothing Then Play()
            End Set
        End Property

        Public ReadOnly Property playState As WMPLib.WMPPlayState
            Get
                Return _state
            End Get
        End Property

        ' As WMP does, the player opens the media in the background: for a moment after URL is set the
        ' media has no length yet.
        Public ReadOnly Property currentMedia As WMPLib.IWMPMedia
            Get
                If Opening.ElapsedMilliseconds < 150 Then Return _opening
                Return _media
            End Get
        End Property

        Friend Property Position As Double
            Get
                Return PositionAtStart + Clock.Elapsed.TotalSeconds
            End Get
            Set(value As Double)
                PositionAtStart = Math.Max(0, value)
                If Clock.IsRunning Then Clock.Restart() Else Clock.Reset()
            End Set
        End Property

        Friend Sub Play()
            If _media Is Nothing OrElse _state = WMPLib.WMPPlayState.wmppsPlaying Then Return
            SetState(WMPLib.WMPPlayState.wmppsTransitioning)
            Clock.Start()
            EndCheck.Start()
            SetState(WMPLib.WMPPlayState.wmppsPlaying)
        End Sub

        Friend Sub Pause()
            If _state <> WMPLib.WMPPlayState.wmppsPlaying Then Return
            PositionAtStart = Position
            Clock.Reset()
            EndCheck.Stop()
            SetState(WMPLib.WMPPlayState.wmppsPaused)
        End Sub

        Friend Sub StopPlaying()
            EndCheck.Stop()
            Clock.Reset()
            PositionAtStart = 0
            If _state <> WMPLib.WMPPlayState.wmppsUndefined AndAlso _state <> WMPLib.WMPPlayState.wmppsStopped Then SetState(WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        ' At the end of the media the player reports MediaEnded, then Stopped.
        Private Sub EndCheck_Tick(sender As Object, e As EventArgs) Handles EndCheck.Tick
            If _media.duration <= 0 OrElse Position < _media.duration Then Return
            EndCheck.Stop()
            Clock.Reset()
            PositionAtStart = 0
            SetState(WMPLib.WMPPlayState.wmppsMediaEnded)
            SetState(WMPLib.WMPPlayState.wmppsStopped)
        End Sub

        Private Sub SetState(state As WMPLib.WMPPlayState)
            _state = state
            RaiseEvent PlayStateChange(Me, New _WMPOCXEvents_PlayStateChangeEvent(state))
        End Sub

        ' The length in seconds of a WAV or MP3 file, or of another media file (TagLibSharp); 0 when
        ' it can't be read.
        Private Shared Function ReadDuration(path As String) As Double
            Try
                Select Case IO.Path.GetExtension(path).ToLower()
                    Case ".wav"
                        Using Reader As New WaveFileReader(path)
                            Return Reader.TotalTime.TotalSeconds
                        End Using
                    Case ".mp3"
                        Dim Total As Double
                        Using Stream As IO.FileStream = IO.File.OpenRead(path)
                            Dim Frame As Mp3Frame = Mp3Frame.LoadFromStream(Stream)
                            Do While Frame IsNot Nothing
                                Total += Frame.SampleCount / Frame.SampleRate
                                Frame = Mp3Frame.LoadFromStream(Stream)
                            Loop
                        End Using
                        Return Total
                    Case Else
                        Using Media As TagLib.File = TagLib.File.Create(path)
                            Return Media.Properties.Duration.TotalSeconds
                        End Using
                End Select
            Catch ex As Exception
            End Try
            Return 0
        End Function

        Public Sub BeginInit() Implements System.ComponentModel.ISupportInitialize.BeginInit
        End Sub

        Public Sub EndInit() Implements System.ComponentModel.ISupportInitialize.EndInit
        End Sub

        Protected Overrides Sub Dispose(disposing As Boolean)
            If disposing Then EndCheck.Dispose()
            MyBase.Dispose(disposing)
        End Sub
    End Class

End Namespace
