Partial Public Module Module1

    ''' <summary>
    ''' Base name of the recording in hand: saverep\machines2\ComputerName\Temp.wav, and Temp.mp3
    ''' once converted. Start deletes these files when it opens.
    ''' </summary>
    Public Temp As String
    ''' <summary>
    ''' Progress of ConvertToMP3 in percent: 0 while it runs, 100 once the MP3 file is written.
    ''' </summary>
    Public PercentDone As Integer

    Private RecordDevice As NAudio.Wave.WaveIn
    Private RecordFile As NAudio.Wave.WaveFileWriter

    ''' <summary>
    ''' Path of the recording in hand, with the given extension.
    ''' </summary>
    Private Function RecordPath(ByVal Extension As String) As String
        Return saverep & "machines2\" & ComputerName & "\" & Temp & Extension
    End Function

    ''' <summary>
    ''' Starts recording from the microphone into a new WAV file. Each take gets a file of its own,
    ''' so that a player still holding the previous one does not stand in the way.
    ''' </summary>
    Public Sub StartRecord()
        EndRecord()
        Temp = "Rec" & Now.ToString("yyyyMMddHHmmssfff")
        RecordDevice = New NAudio.Wave.WaveIn()
        RecordDevice.WaveFormat = New NAudio.Wave.WaveFormat(44100, 16, 1)
        RecordFile = New NAudio.Wave.WaveFileWriter(RecordPath(".wav"), RecordDevice.WaveFormat)
        AddHandler RecordDevice.DataAvailable, AddressOf RecordDevice_DataAvailable
        RecordDevice.StartRecording()
    End Sub

    ''' <summary>
    ''' Every buffer the microphone hands on is written to the WAV file.
    ''' </summary>
    Private Sub RecordDevice_DataAvailable(ByVal sender As Object, ByVal e As NAudio.Wave.WaveInEventArgs)
        If RecordFile IsNot Nothing Then RecordFile.Write(e.Buffer, 0, e.BytesRecorded)
    End Sub

    ''' <summary>
    ''' Stops the recording and closes the WAV file. Does nothing when no recording is running.
    ''' </summary>
    Public Sub EndRecord()
        If RecordDevice Is Nothing Then Exit Sub
        RecordDevice.StopRecording()
        RemoveHandler RecordDevice.DataAvailable, AddressOf RecordDevice_DataAvailable
        RecordDevice.Dispose()
        RecordDevice = Nothing
        RecordFile.Dispose()
        RecordFile = Nothing
    End Sub

    ''' <summary>
    ''' Stops taking sound from the microphone; the WAV file stays open for ResumeRecord.
    ''' </summary>
    Public Sub PauseRecord()
        If RecordDevice Is Nothing Then Exit Sub
        RecordDevice.StopRecording()
    End Sub

    Public Sub ResumeRecord()
        If RecordDevice Is Nothing Then Exit Sub
        RecordDevice.StartRecording()
    End Sub

    ''' <summary>
    ''' Plays the recording in hand and returns once it has been heard to the end. It runs on a
    ''' BackgroundWorker, so it has a player of its own and touches no form.
    ''' </summary>
    Public Sub PlayRecord()
        Using Player As New AxWMPLib.AxWindowsMediaPlayer
            Player.URL = RecordPath(".wav")
            Player.Ctlcontrols.play()
            Do While Player.playState = WMPLib.WMPPlayState.wmppsPlaying AndAlso
                Player.Ctlcontrols.currentPosition < Player.currentMedia.duration
                Threading.Thread.Sleep(50)
            Loop
            Player.Ctlcontrols.stop()
        End Using
    End Sub

    ''' <summary>
    ''' Encodes a WAV file as MP3 with the LAME encoder and waits until it is done. PercentDone goes
    ''' from 0 to 100; it reaches 100 even if the encoder fails, so that nobody waits for ever.
    ''' </summary>
    Public Sub ConvertToMP3(ByVal WavFile As String, ByVal Mp3File As String)
        PercentDone = 0
        Try
            ' The encoder is another program: it gets the paths with this system's separator.
            Dim Encoder As New ProcessStartInfo("lame", "--quiet """ & WavFile.Replace("\"c, IO.Path.DirectorySeparatorChar) & """ """ &
                                                Mp3File.Replace("\"c, IO.Path.DirectorySeparatorChar) & """")
            Encoder.UseShellExecute = False
            Encoder.CreateNoWindow = True
            Using Encoding As Process = Process.Start(Encoder)
                Encoding.WaitForExit()
            End Using
        Finally
            PercentDone = 100
        End Try
    End Sub

End Module
