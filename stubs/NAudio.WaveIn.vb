' Stand-in for NAudio's Windows recording device (NAudio.WinMM: WaveIn and WaveInCapabilities).
' The microphone is a device that is not here: one input device is listed, and while recording it
' hands on silent buffers in its WaveFormat every BufferMilliseconds, as a quiet microphone would.
' Wave files themselves are written and read with the real NAudio.Core.

Namespace NAudio.Wave

    Public Structure WaveInCapabilities
        Public ReadOnly Property ProductName As String

        Friend Sub New(name As String)
            ProductName = name
        End Sub
    End Structure

    Public Class WaveIn
        Implements IWaveIn

        Private Const DeviceName As String = "Microphone"
        Private WithEvents Clock As Timer
        Private Started As DateTime
        Private BytesGiven As Long

        Public Event DataAvailable As EventHandler(Of WaveInEventArgs) Implements IWaveIn.DataAvailable
        Public Event RecordingStopped As EventHandler(Of StoppedEventArgs) Implements IWaveIn.RecordingStopped

        Public Shared ReadOnly Property DeviceCount As Integer
            Get
                Return 1
            End Get
        End Property

        Public Shared Function GetCapabilities(devNumber As Integer) As WaveInCapabilities
            If devNumber < 0 OrElse devNumber >= DeviceCount Then Throw New ArgumentOutOfRangeException(NameOf(devNumber))
            Return New WaveInCapabilities(DeviceName)
        End Function

        Public Property DeviceNumber As Integer
        Public Property BufferMilliseconds As Integer = 100
        Public Property WaveFormat As WaveFormat = New WaveFormat(8000, 16, 1) Implements IWaveIn.WaveFormat

        Public Sub StartRecording() Implements IWaveIn.StartRecording
            If Clock IsNot Nothing Then Throw New InvalidOperationException("Already recording")
            Started = DateTime.Now
            BytesGiven = 0
            Clock = New Timer With {.Interval = BufferMilliseconds}
            Clock.Start()
        End Sub

        Public Sub StopRecording() Implements IWaveIn.StopRecording
            If Clock Is Nothing Then Return
            GiveBuffer()
            Clock.Dispose()
            Clock = Nothing
            RaiseEvent RecordingStopped(Me, New StoppedEventArgs())
        End Sub

        ' Hands on the silence recorded since the last buffer.
        Private Sub GiveBuffer() Handles Clock.Tick
            Dim Due As Long = CLng((DateTime.Now - Started).TotalMilliseconds * WaveFormat.AverageBytesPerSecond / 1000)
            Due -= Due Mod WaveFormat.BlockAlign
            Dim Count As Integer = CInt(Due - BytesGiven)
            If Count <= 0 Then Return
            BytesGiven = Due
            RaiseEvent DataAvailable(Me, New WaveInEventArgs(New Byte(Count - 1) {}, Count))
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            StopRecording()
        End Sub
    End Class

End Namespace
