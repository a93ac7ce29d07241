''' <summary>
''' The volume panel that the Volume buttons of Teacher_Console, Audio_Video and Images open beside
''' their form (the caller sets its colours and the picture VolPic). It sets the volume of the
''' media players of the form that owns it, and the recording level, which is kept in
''' MWA_vol.ini [Volume] InputVol beside the program (the audio setup writes it first; Start
''' refuses to run without it). Start opens it unseen once the recording device has been checked.
''' </summary>
Partial Public Class Volume_Controls

    Private ReadOnly VolFile As String = Application.StartupPath & "\MWA_vol.ini"

    ''' <summary>
    ''' The system's sound window, whose title MWA_vol.ini [Volume] VolWindowName holds, while it is
    ''' open; Nothing otherwise. Start closes it when the program ends.
    ''' </summary>
    Public ReadOnly Property VolWindow As ManagedWinapi.Windows.SystemWindow
        Get
            Dim VLabel As String = New IniFile(VolFile).GetString("Volume", "VolWindowName", Nothing)
            If VLabel = Nothing Then Return Nothing
            For Each Window As ManagedWinapi.Windows.SystemWindow In ManagedWinapi.Windows.SystemWindow.AllToplevelWindows
                If Window.Title = VLabel Then Return Window
            Next
            Return Nothing
        End Get
    End Property

    Private Sub Volume_Controls_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim InputVol As String = New IniFile(VolFile).GetString("Volume", "InputVol", Nothing)
        If IsNumeric(InputVol) AndAlso CInt(InputVol) >= TrackBar_InputVol.Minimum AndAlso CInt(InputVol) <= TrackBar_InputVol.Maximum Then
            TrackBar_InputVol.Value = CInt(InputVol)
        End If
        ' The players of one form share a volume: the panel starts from the first one's.
        Dim Players As List(Of AxWMPLib.AxWindowsMediaPlayer) = OwnerPlayers()
        If Players.Count > 0 Then
            TrackBar_Volume.Value = Players(0).settings.volume
        Else
            TrackBar_Volume.Enabled = False
        End If
    End Sub

    Private Sub TrackBar_Volume_Scroll(sender As Object, e As EventArgs) Handles TrackBar_Volume.Scroll
        For Each Player As AxWMPLib.AxWindowsMediaPlayer In OwnerPlayers()
            Player.settings.volume = TrackBar_Volume.Value
        Next
    End Sub

    Private Sub TrackBar_InputVol_Scroll(sender As Object, e As EventArgs) Handles TrackBar_InputVol.Scroll
        ' A file copied from the main PC may be read-only, and a read-only file can't be written.
        If IO.File.Exists(VolFile) Then IO.File.SetAttributes(VolFile, IO.FileAttributes.Normal)
        Dim VolIni As New IniFile(VolFile)
        VolIni.WriteString("Volume", "InputVol", CStr(TrackBar_InputVol.Value))
    End Sub

    ''' <summary>
    ''' The media players anywhere on the owner form.
    ''' </summary>
    Private Function OwnerPlayers() As List(Of AxWMPLib.AxWindowsMediaPlayer)
        Dim Players As New List(Of AxWMPLib.AxWindowsMediaPlayer)
        If Owner IsNot Nothing Then FindPlayers(Owner, Players)
        Return Players
    End Function

    Private Sub FindPlayers(ByVal Parent As Control, ByVal Players As List(Of AxWMPLib.AxWindowsMediaPlayer))
        For Each Child As Control In Parent.Controls
            If TypeOf Child Is AxWMPLib.AxWindowsMediaPlayer Then Players.Add(DirectCast(Child, AxWMPLib.AxWindowsMediaPlayer))
            FindPlayers(Child, Players)
        Next
    End Sub

End Class
