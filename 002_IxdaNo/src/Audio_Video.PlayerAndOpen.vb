' Plays the form's audio or video through one of two paths: the embedded player control or, when
' IsYT is set, script calls into the hosted browser page. It keeps a time scale (StartPos to
' EndPos in milliseconds) in step with a marker on the form. PositionFromTime and TimeFromPosition
' convert between milliseconds and pixels, and both must see the same
' SettingMediaStart/SettingMediaEnd flags to stay inverse. Seeking or starting playback also
' rebuilds Counter and the TriggersDone flags from MSecs, so triggers before the new time are
' skipped and later ones can fire again. It also lists and opens exercises and restores the form
' when opening is refused.
Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

    Dim TotalLength As Long
    Dim Loaded As Boolean
    Dim Stopped As Boolean
    Dim MediaLoaded As Boolean
    ''' <summary>
    ''' One flag per trigger slot; ResetDone writes indices up to 99, so the array needs at least
    ''' 100 elements.
    ''' </summary>
    Dim TriggersDone() As Boolean

    Private Unit As Single    'store units per millisecond
    Dim StartPos As Long
    Dim EndPos As Long
    Dim EndStop As Long
    Dim MyCountDown As Integer
    Dim ScaleStart As Integer
    Dim Started As Boolean
    Dim FLV As Boolean
    Dim Moving As Boolean
    Dim AutoStop As Boolean
    Dim SettingMediaStart As Boolean
    Dim SettingMediaEnd As Boolean
    Dim WasVideo As Boolean
    Dim AllowGoEnd As Boolean
    Dim Acounter As Byte

    Friend WithEvents Timer_Media As System.Windows.Forms.Timer
    Friend WithEvents Button_Play As System.Windows.Forms.Button
    Friend WithEvents Button_Pause As System.Windows.Forms.Button
    Friend WithEvents Button_GoStart As System.Windows.Forms.Button
    Friend WithEvents Button_GoEnd As System.Windows.Forms.Button
    Friend WithEvents Label_Record As System.Windows.Forms.Label
    Friend WithEvents Label_Record_Shadow As System.Windows.Forms.Button
    Friend WithEvents Label_ShowMessage As System.Windows.Forms.Label
    Friend WithEvents Label_ShowMessage_Shadow As System.Windows.Forms.Button
    Friend WithEvents Button_Replay As System.Windows.Forms.Button
    Friend WithEvents Speech As System.Windows.Forms.Button
    Friend WithEvents LightOff As System.Windows.Forms.Button
    Friend WithEvents Panel_TextDisplay As System.Windows.Forms.Panel
    Friend WithEvents Timer_Media2 As System.Windows.Forms.Timer
    Friend WithEvents Timer_PlayerLoading As System.Windows.Forms.Timer
    Friend WithEvents Button_Hide As System.Windows.Forms.Button


    ''' <summary>
    ''' Moves playback to the time under the marker, restarts the trigger bookkeeping from there,
    ''' and clamps the marker while a media start or end is being set.
    ''' </summary>
    Private Sub SetMediaPositionToMarker()
        Dim TempWidth As Integer
        Dim Message As String
        Moving = False
        Button_ChangePos.Cursor = Cursors.WaitCursor
        StartMarker.Hide()
        Button_Hide.Hide()
        TempWidth = ScaleUp(Marker.Left, False)
        MSecs = TimeFromPosition(TempWidth)
        ' A time outside the current StartPos..EndPos window sends playback back to the start
        ' instead of seeking.
        If MSecs < StartPos Or MSecs > EndPos Then
            GoStart()
            Exit Sub
        End If
        ' For FLV media the URL is cleared and set again, with a short pause, before the new
        ' position is applied.
        If FLV Then
            Message = MyPlayer.URL
            MyPlayer.URL = Nothing
            Sleep(100)
            MyPlayer.URL = Message
        End If
        Try
            TempWidth = TempWidth - 100
        Catch ex As Exception

        End Try
        If Not IsYT Then
            ' The player control takes seconds while the page script is given milliseconds.
            MyPlayer.Ctlcontrols.currentPosition = MSecs / 1000
            Timer_Media.Start()
        Else
            Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'currentTime'," & MSecs & ");")
        End If
        AutoStop = True
        If Not IsYT Then MyPlayer.Ctlcontrols.play()
        ResetCounter()
        Button_GoStart.Enabled = True
        If AllowGoEnd Then
            Button_GoEnd.Enabled = True
        End If
        Button_Pause.Enabled = False
        Button_Play.Enabled = True
        ' A start point must leave at least 20 seconds before the end. For example, with
        ' TotalLength 180000 a marker at 170000 is pulled back to 160000 and the user hears a
        ' beep.
        If SettingMediaStart Then
            If MSecs >= TotalLength - 20000 Then
                MSecs = TotalLength - 20000
                Marker.Left = PositionFromTime(MSecs)
                Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
                Beep()
            Else
                ' Anything under 80 ms snaps to the very beginning.
                If MSecs < 80 Then
                    MSecs = 0
                    Marker.Left = PositionFromTime(MSecs)
                    Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
                    Beep()
                End If
            End If
        Else
            If SettingMediaEnd Then
                ' An end point must lie at least 2 seconds before the end of the media.
                If MSecs > TotalLength - 2000 Then
                    MSecs = TotalLength - 2000
                    Marker.Left = PositionFromTime(MSecs)
                    Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
                    Beep()
                Else
                    Marker.Left = PositionFromTime(MSecs)
                    Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
                End If
            End If
        End If

        ' MSecs is read back from the marker pixel, so it matches what the scale shows after any
        ' clamping or rounding.
        MSecs = TimeFromPosition(Marker.Left)
        If IsYT Then
            SetNewPos()
        End If
    End Sub
    ''' <summary>
    ''' Counts the triggers that come before MSecs, stopping at the first one at or after it, which
    ''' relies on triggers being stored in time order. For example, triggers at 1000, 5000 and 9000
    ''' with MSecs 6000 give Counter 2, and flags 2..99 are cleared.
    ''' </summary>
    Private Sub ResetCounter()
        Dim Count As Integer
        Dim Number As Byte
        For Count = 1 To TriggerTotal
            If GetTrigger(Count, 1) >= MSecs Then
                Exit For
            End If
            Number += 1
        Next
        Counter = Number
        ResetDone(Counter)
    End Sub
    ''' <summary>
    ''' Clears the done flags from Start through 99; a Start above 99 clears nothing.
    ''' </summary>
    Private Sub ResetDone(ByVal Start As Integer)
        For z = Start To 99
            TriggersDone(z) = False
        Next
    End Sub
    ''' <summary>
    ''' While a start or end is being set the scale spans the whole media from zero; otherwise it
    ''' begins at StartPos. For example, Unit 0.01, ScaleStart 50, StartPos 10000 and time 30000
    ''' give (20000 * 0.01) + 50 = 250.
    ''' </summary>
    Private Function PositionFromTime(ByVal Result As Long)
        If SettingMediaStart Or SettingMediaEnd Then
            Try
                Result = (Result * Unit) + ScaleStart
            Catch ex As Exception
            End Try
        Else
            Result = ((Result - StartPos) * Unit) + ScaleStart
        End If
        PositionFromTime = Result
    End Function
    ''' <summary>
    ''' Inverse of PositionFromTime, truncated with Int. For example, pixel 250 with the same values
    ''' gives (200 / 0.01) + 10000 = 30000.
    ''' </summary>
    Private Function TimeFromPosition(ByVal Result As Double)
        If SettingMediaStart Or SettingMediaEnd Then
            Result = (Result - ScaleStart) / Unit
        Else
            Result = ((Result - ScaleStart) / Unit) + StartPos
        End If
        TimeFromPosition = Int(Result)
    End Function

    Public Sub StartPlayer()
        Dim Temp As Double
        Stopped = False
        ' Playback state is reset on every start, before either player path runs.
        MyCountDown = -5000
        EndStop = ScaleUp(727, False)
        AutoStop = False
        ' On the first run of the embedded player a loading message is shown and the buttons are
        ' disabled, and Timer_PlayerLoading takes over from there.
        If AMPlayerRun = False And (IsYT = False) Then
            Button_Play.Cursor = Cursors.WaitCursor
            Cursor = Cursors.WaitCursor
            Dim VerString As String = System.Environment.OSVersion.ToString()
            ' When the OS version string contains "6.0", a second text line is added to the
            ' message.
            If InStr(VerString, "6.0") > 0 Then
                Label_ShowMessage.Text = GetText(275, 0, False) & " " & GetText(275, 1, False)
            Else
                Label_ShowMessage.Text = GetText(275, 0, False)
            End If
            Label_ShowMessage_Shadow.Width = Label_ShowMessage.Width
            Label_ShowMessage_Shadow.Height = Label_ShowMessage.Height
            Label_ShowMessage.Show()
            Label_ShowMessage_Shadow.Show()
            ' Update forces a repaint so the message is visible before the blocking load work
            ' begins.
            Update()
            DisableButtons()
            ShowPleaseWait(GetText(279, 0, False))
            Timer_PlayerLoading.Start()
        End If
        LightOff.Hide()
        Label_Record.Hide()
        Label_Record_Shadow.Hide()
        Button_Replay.Hide()
        Button_StopRecord.Hide()
        Button_PauseRecord.Hide()
        If ActionCode < 1 Then
            Panel_TextDisplay.Hide()
        End If
        ' Keeps the marker and its button above the panels that were just shown or hidden.
        Button_ChangePos.BringToFront()
        Marker.BringToFront()
        ' A run from the start begins with no action passed, as ResetToStart leaves it.
        If FromStart Then Counter = 0 : ResetDone(0)
        ' For FLV the resume point is MSecs, or StartPos on a run from the start. It is divided by
        ' 1000 only when IsYT is off, and it is applied after the URL reload.
        If FLV Then
            If FromStart = False Then
                If IsYT = False Then
                    Temp = MSecs / 1000
                Else
                    Temp = MSecs
                End If
            Else
                If IsYT = False Then
                    Temp = StartPos / 1000
                Else
                    Temp = StartPos
                End If
            End If
            Dim Message As String
            Message = MyPlayer.URL
            MyPlayer.URL = Nothing
            Sleep(100)
            MyPlayer.URL = Message
            MyPlayer.Ctlcontrols.currentPosition = Temp
        Else
            If FromStart Then
                If IsYT = False Then
                    MyPlayer.Ctlcontrols.currentPosition = StartPos / 1000
                Else
                    ' On the script path the trigger state is reset here, because no seek is sent;
                    ' the page receives the range in the playBetween call below.
                    MSecs = StartPos
                    ResetDone(0)
                End If
            End If
        End If
        If FromStart = False Then Sleep(100)

        ' Buttons switch to the playing state at once only when a player is already available;
        ' otherwise they stay disabled from DisableButtons.
        If IsYT Or AMPlayerRun Then
            Button_Play.Enabled = False
            Button_Pause.Enabled = True
            Button_GoStart.Enabled = True
            If AllowGoEnd Then
                Button_GoEnd.Enabled = True
            End If
            Update()
        End If
        If IsYT = False Then
            MyPlayer.Ctlcontrols.play()
            Timer_Media.Start()
        Else
            ' playBetween is used when playback must start after zero on a run from the start, or
            ' stop before the end. Both bounds are sent as milliseconds in one comma-joined
            ' argument.
            If (StartPos > 0 And FromStart) Or (EndPos < TotalLength) Then
                Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'playBetween', '" & StartPos & "," & EndPos & "');tbfunction_pgTimer('', '', 'isLoaded', true);")
            Else
                Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'play');tbfunction_pgTBObjSet('isLoaded', 'user');")
            End If
            Timer_Media2.Start()
        End If
        Button_Hide.Hide()
        Started = True
    End Sub
    Private Sub PausePlayer()
        If Not IsYT Then
            MyPlayer.Ctlcontrols.pause()
        Else
            Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'pause')")
        End If
    End Sub
    ''' <summary>
    ''' Each tick either hides the speech bubble or shows it with a new phrase, so the bubble blinks
    ''' on alternate ticks.
    ''' </summary>
    Private Sub Timer_Animation_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_Animation.Tick
        Dim Direction As Integer
        Dim Length As Integer
        ' The side is chosen at random; a Direction of 1 puts the bubble at 645 and any other
        ' value at 777.
        Direction = RandomNumber(2, 0)
        ' When WinVerNo is 5, a different upper value is passed when choosing the phrase line.
        If WinVerNo = 5 Then
            Length = RandomNumber(5, 0)
        Else
            Length = RandomNumber(6, 0)
        End If
        If Speech.Visible Then
            Speech.Hide()
        Else
            Speech.Hide()
            If Direction = 1 Then
                Speech.Left = ScaleUp(645, False)
            Else
                Speech.Left = ScaleUp(777, False)
            End If
            ' Acounter cycles 1, 2, 3, 1, and so on, choosing both the height and which part of
            ' the line is shown.
            Acounter += 1
            If Acounter = 4 Then
                Acounter = 1
            End If
            If Acounter = 1 Then
                Speech.Top = ScaleUp(345, 1)
            ElseIf Acounter = 2 Then
                Speech.Top = ScaleUp(434, 1)
            ElseIf Acounter = 3 Then
                Speech.Top = ScaleUp(530, 1)
            End If
            Dim Parts() As String
            ' Each entry in SpeechLines must hold at least three ';'-separated phrases.
            Parts = CStr(Start.SpeechLines.Items(Length)).Split(";")
            Dim Phrase As String = Parts(Acounter - 1)

            Speech.Text = Phrase
            Speech.Show()
        End If
    End Sub
    ''' <summary>
    ''' Fills the selection list with the names of the subfolders, not the files, under the
    ''' teacher's folder. The dialog then runs modally with list type 4.
    ''' </summary>
    Private Sub OpenFile()
        Dim M As Integer
        Dim File() As String
        Dim Filename As String
        ' The path is joined by plain concatenation, and no separator is added between saverep and
        ' language.
        File = IO.Directory.GetDirectories(saverep & language & "\teachers\" & teacher)
        UserSelectList.ListBox_UserSelect.Items.Clear()
        UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.One
        For M = 0 To File.Length - 1
            Filename = IO.Path.GetFileName(File(M))
            UserSelectList.ListBox_UserSelect.Items.Add(Filename)
        Next
        UserSelectList.Text = GetText(84, 1, False)
        UserSelectList.ListType = 4
        UserSelectList.ShowDialog()
    End Sub
    Public Sub OpenFile2(ByVal ExName As String)
        Dim FileName As String
        ' The exercise file is looked up inside the folder named ExName, and the result goes to
        ' OpenExercise.
        FileName = FileInDirectory(saverep & language & "\teachers\" & teacher & "\" & ExName)
        OpenExercise(FileName)
    End Sub
    ''' <summary>
    ''' Reads a comma-separated result from Returns, which needs at least three fields. Field 1 must
    ''' be positive to continue. Field 2 equal to 1 triggers a reload, and field 0 chooses the
    ''' transition and media type.
    ''' </summary>
    Public Sub OpenExercise3()
        Dim rets() As String
        rets = Returns.Split(",")
        If rets(1) > 0 Then
            If rets(2) = 1 Then
                ShowFrontDoor()
                Loaded = False
                MediaLoaded = False
                ' A value of 1 uses transition 2, a value of 2 opens audio, and any other value
                ' opens video.
                If rets(0) = 1 Then
                    Transition(2)
                ElseIf rets(0) = 2 Then
                    Transition(1)
                    IsVideo = False
                Else
                    Transition(1)
                    IsVideo = True
                End If
            End If
        Else
            ShowRequest(GetText(535, 0, False), "&OK", "", "", False, 0)
            PutBack()
        End If
        ' Returns is cleared so the same result is not read again by a later call.
        Returns = Nothing
    End Sub
    ''' <summary>
    ''' Restores the media type saved in WasVideo and puts the normal form back in place of
    ''' FrontDoor.
    ''' </summary>
    Private Sub PutBack()
        IsVideo = WasVideo
        SetToAudioOrVideo()
        ShowAll()
        EnableButtons()
        FrontDoor.Hide()
    End Sub
End Class
