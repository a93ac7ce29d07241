' Plays a media timeline that carries a numbered list of triggers, each read through GetTrigger
' with column 1 as its time and column 2 as its type. Timer_Media_Tick reads the player position
' on each tick, moves the marker and advances Counter when play passes the next trigger's time,
' then hands that trigger to DoAction. DoAction shows text, pauses, plays an extra mp3 or starts a
' record or write task, and CheckForTimedInput looks one trigger ahead to start a countdown when a
' timed task follows. The two methods hand work to later ticks through shared fields: SkipTrigger,
' StartActivityTime, StopActivityTime, Recording and MyCountDown. The transport buttons and the
' draggable position button act only while ActionCode is below 1.
Imports AxWMPLib
Imports WMPLib
Imports System.Xml.XPath
Imports ManagedWinapi.Windows
Imports CefSharp
Imports CefSharp.WinForms
Imports System.Threading


Partial Public Class Audio_Video
    Inherits Form

    ''' <summary>
    ''' Runs the trigger at index Counter: it moves the marker to the trigger's time and then
    ''' branches on the trigger's type. Types 1, 2, 3, 6 and 7 show the trigger's text. Types 4 and
    ''' 5 start an unlimited record or write task, unless an earlier trigger already claimed that
    ''' task through SkipTrigger. Any exception is swallowed, so a malformed trigger leaves the
    ''' media timer running.
    ''' </summary>
    Private Sub DoAction()
        Dim action, action2 As Integer
        ' In preview, a Dtype above 2 suppresses every trigger action, including the marker move.
        If Preview And Dtype > 2 Then Exit Sub

        Marker.Left = PositionFromTime(GetTrigger(Counter, 1))

        Try
            action = GetTrigger(Counter, 2)
            ' A trigger that is not itself a record or write start clears the pending flag, so a
            ' stale claim from an earlier pair cannot swallow a later task; in preview the flag
            ' cleared is UseABoolean.
            If action <> 4 And action <> 5 Then
                If Preview = True Then
                    UseABoolean = False
                Else
                    SkipTrigger = False
                End If
            End If
            If action = 1 Then
                ' An empty column 3 means this text trigger has no text, so the text panel is
                ' hidden instead.
                If Not (GetTrigger(Counter, 3) = Nothing) Then
                    FitText(GetTrigger(Counter, 3))
                Else
                    Panel_TextDisplay.Hide()
                End If
                ' Called here only for its effect on the following trigger, such as setting
                ' Recording and TimesAllowed or starting a countdown.
                CheckForTimedInput(action)
            ElseIf action = 2 Then
                PausePlayer()
                FitText(GetTrigger(Counter, 5))
                ' Result 0 means no record or write trigger follows, 4 or 5 means one follows with
                ' no time limit or in preview, and 6 means a countdown was started.
                action2 = CheckForTimedInput(action)
                If action2 = 4 Or action2 = 5 Then 'Don't want to respond to this since to record response
                    SkipTrigger = True 'Instruct not to respond to next trigger - else it will record before response given
                    ' Column 3 of a type 2 trigger is a pause length in ms. For example, with
                    ' TickCount at 100000 and column 3 at 3000, StartActivityTime becomes 103000,
                    ' and the first tick after that starts the task.
                    StartActivityTime = Environment.TickCount + GetTrigger(Counter, 3) 'Want to record - mark the start time for checker timer
                ElseIf action2 = 0 Then 'Respond to this trigger
                    Update()
                    ' With no task following, the form blocks for the pause length and then
                    ' resumes play from the marker.
                    Sleep(GetTrigger(Counter, 3))
                    FromStart = False 'Want to continue play from marker
                    StartPlayer()
                End If
            ElseIf action = 3 Then
                ' For type 3, column 4 is the wait for Timer_SoundStopped and column 3 is the mp3
                ' file name, appended to FilesHome.
                Dim wait As Integer = GetTrigger(Counter, 4)
                Timer_SoundStopped.Interval = wait
                Timer_SoundStopped.Start()
                FitText(GetTrigger(Counter, 5))
                SoundPlayer.URL = FilesHome & GetTrigger(Counter, 3) & ".mp3"
                SoundPlayer.Ctlcontrols.play()
                action2 = CheckForTimedInput(action)
                ' When no countdown was started (result below 6), the main media is paused and
                ' played again after 100 ms, through the WMP control or through the browser script
                ' when IsYT is set.
                If action2 < 6 Then
                    If Not IsYT Then
                        MyPlayer.Ctlcontrols.pause()
                        Sleep(100)
                        MyPlayer.Ctlcontrols.play()
                    Else
                        Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'pause')")
                        Sleep(100)
                        Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'play')")
                    End If
                End If
            ElseIf action = 4 Then
                ' Outside preview the record starts only if the preceding trigger did not claim
                ' it; a claimed trigger just clears the flag, so the claim is used up once.
                If Not Preview Then
                    If SkipTrigger = False Then
                        StartUnlimitedRecord()
                    Else
                        SkipTrigger = False
                    End If
                Else
                    If Dtype < 3 Then
                        ' Preview message 1 is for a record with no time limit in column 3,
                        ' message 2 for one with a limit.
                        If GetTrigger(Counter, 3) = Nothing Then
                            TaskPreview(1)
                        Else
                            TaskPreview(2)
                        End If
                    End If
                End If
            ElseIf action = 5 Then
                If Not Preview Then
                    If SkipTrigger = False Then
                        ' A write task pauses the media before it opens.
                        If Not IsYT Then
                            MyPlayer.Ctlcontrols.pause()
                        Else
                            Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'pause')")
                        End If
                        StartUnlimitedWrite()
                    Else
                        SkipTrigger = False
                    End If
                Else
                    If Dtype < 3 Then
                        ' Write triggers keep their time limit in column 4, so the preview message
                        ' is 3 without a limit and 4 with one.
                        If GetTrigger(Counter, 4) = Nothing Then
                            TaskPreview(3)
                        Else
                            TaskPreview(4)
                        End If
                    End If
                End If
            ElseIf action = 6 Then
                ' Type 6 works like type 2 but also plays an mp3 named in column 3, and it uses
                ' column 4 as its wait.
                PausePlayer()
                FitText(GetTrigger(Counter, 5))
                SoundPlayer.URL = FilesHome & GetTrigger(Counter, 3) & ".mp3"
                SoundPlayer.Ctlcontrols.play()
                Dim action6 As Integer = CheckForTimedInput(action)
                If action6 = 4 Or action6 = 5 Then 'Don't want to respond to this since to record response
                    SkipTrigger = True 'Instruct not to respond to next trigger - else it will record before response given
                    StartActivityTime = Environment.TickCount + GetTrigger(Counter, 4) 'Want to record - mark the start time for checker timer
                ElseIf action6 = 0 Then 'Respond to this trigger
                    ' With no task next, clearing Recording sends the timer's stop branch to the
                    ' external-audio case, which hides the text and resumes play once column 4 ms
                    ' have passed.
                    Recording = False 'External audio should be played
                    StopActivityTime = Environment.TickCount + GetTrigger(Counter, 4)
                End If
            ElseIf action = 7 Then
                ' Builds an exclamation from text 223: French gets a non-breaking space before
                ' "!", and Spanish also gets a leading "¡".
                Dim sec_mess As String = GetText(223, 0, False)
                If InStr(DefaultLanguage, "FRANÇAIS") > 0 Then
                    sec_mess &= ChrW(160) & "!"
                Else
                    sec_mess &= "!"
                End If
                If DefaultLanguage = "ESPAÑOL" Then sec_mess = "¡" & sec_mess
                ShowLabel_Record(sec_mess)
                FitText(GetTrigger(Counter, 3))
                ' The look-ahead runs so that a following timed record can start its countdown
                ' with the third StartCountdown argument set.
                Dim action7 As Integer = CheckForTimedInput(action)

            End If
        Catch ex As Exception
        End Try
    End Sub

    ''' <summary>
    ''' Pauses play and shows Panel_ShowTask with one of four texts: 1 and 2 for record without or
    ''' with a limit, 3 and 4 for write without or with a limit. It then starts Timer_TaskPreview.
    ''' Any other value leaves the label's previous text in place.
    ''' </summary>
    Private Sub TaskPreview(ByVal MessageType As Byte)

        PausePlayer()
        If MessageType = 1 Then
            Label_ShowTask.Text = GetText(111, 0, False)
        ElseIf MessageType = 2 Then
            Label_ShowTask.Text = GetText(114, 0, False)
        ElseIf MessageType = 3 Then
            Label_ShowTask.Text = GetText(110, 0, False)
        ElseIf MessageType = 4 Then
            Label_ShowTask.Text = GetText(115, 0, False)
        End If
        ' Centres the label by computing (panel width − label width) / 2. The / on Integer yields
        ' a Double that is rounded back on assignment, so 601 − 200 = 401 gives 200.5, which
        ' rounds to even as 200.
        Dim TopX As Integer = Panel_ShowTask.Width
        TopX -= Label_ShowTask.Width
        TopX /= 2
        Label_ShowTask.Left = TopX
        Panel_ShowTask.BringToFront()
        Panel_ShowTask.Show()
        Update()
        Timer_TaskPreview.Start()

    End Sub

    ''' <summary>
    ''' Looks ahead at trigger Counter + 1 and returns 0 unless it is a record (4) or write (5)
    ''' trigger. The function has no declared return type, so it returns Object, and callers compare
    ''' the result as an integer.
    ''' </summary>
    Private Function CheckForTimedInput(ByVal ActionType As Integer)
        ' On the last trigger there is nothing to look ahead to, so the result is 0.
        If Counter + 1 <= TriggerTotal Then
            If GetTrigger(Counter + 1, 2) = 4 Then 'start recording
                Recording = True
                Dim myt As String = GetTrigger(Counter + 1, 5)
                ' Column 5 is the number of times allowed. If it is empty, TimesAllowed is -1,
                ' which the timer's stop branch handles the same way as 2 or more.
                If myt = Nothing Then
                    TimesAllowed = -1
                Else
                    TimesAllowed = myt
                End If
                Dim TimeLimit As String = GetTrigger(Counter + 1, 3)
                If Not (TimeLimit = Nothing) Then 'Time limit for record is set
                    If Not Preview Then
                        ' EndStop is set to the next trigger's screen position; the
                        ' marker-following code stops moving the marker there.
                        EndStop = PositionFromTime(GetTrigger(Counter + 1, 1))
                        TimeAllowed = TimeLimit
                        ' The countdown length comes from the current trigger's own wait column,
                        ' which is column 3 for type 2 and column 4 otherwise. The second argument
                        ' is True only for the pausing types 2 and 6.
                        If ActionType = 1 Then
                            StartCountdown(GetTrigger(Counter, 4), False, False)
                        ElseIf ActionType = 2 Then
                            StartCountdown(GetTrigger(Counter, 3), True, False)
                        ElseIf ActionType = 3 Then
                            StartCountdown(GetTrigger(Counter, 4), False, False)
                        ElseIf ActionType = 6 Then
                            StartCountdown(GetTrigger(Counter, 4), True, False)
                        ElseIf ActionType = 7 Then
                            StartCountdown(GetTrigger(Counter, 4), False, True)
                        End If
                        ' Claims the next trigger so it won't start an unlimited task when
                        ' reached; the countdown in Timer_Media_Tick starts the timed task
                        ' instead.
                        SkipTrigger = True
                        Return 6
                    Else
                        'Show record option for time selected
                        UseABoolean = True
                        ' In preview, UseABoolean makes the timer show the with-limit preview
                        ' message when the pause ends.
                        Return 4
                    End If
                Else
                    Return 4
                End If
            ElseIf GetTrigger(Counter + 1, 2) = 5 Then 'Stop recording
                Recording = False
                ' Write triggers keep their limit in column 4, unlike the column 3 of record
                ' triggers. Type 7 has no countdown case in this branch.
                Dim TimeLimit As String = GetTrigger(Counter + 1, 4)
                If Not (TimeLimit = Nothing) Then 'Time limit for record is set
                    If Not Preview Then
                        EndStop = PositionFromTime(GetTrigger(Counter + 1, 1))
                        TimeAllowed = TimeLimit
                        If ActionType = 1 Then
                            StartCountdown(GetTrigger(Counter, 4), False, False)
                        ElseIf ActionType = 2 Then
                            StartCountdown(GetTrigger(Counter, 3), True, False)
                        ElseIf ActionType = 3 Then
                            StartCountdown(GetTrigger(Counter, 4), False, False)
                        ElseIf ActionType = 6 Then
                            StartCountdown(GetTrigger(Counter, 4), True, False)
                        End If
                        SkipTrigger = True
                        Return 6
                    Else
                        UseABoolean = True
                        Return 5
                    End If
                Else
                    Return 5
                End If
            End If
        End If
        Return 0

    End Function

    ''' <summary>
    ''' Runs each media tick in a fixed order: the countdown, the end-of-list prompt, a pending
    ''' StopPlayer, the activity deadlines, the play-state updates, finding the media length, and
    ''' finally position tracking with trigger dispatch. Several branches exit early, which skips
    ''' the steps after them for that tick.
    ''' </summary>
    Private Sub Timer_Media_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Media.Tick

        Dim XX As Integer
        ' MyCountDown drops in 1000 ms steps, and -5000 marks it finished. While paused it is
        ' paced by TickCount; while playing it is paced by media time MSecs, so it follows the
        ' video.
        If MyCountDown > 0 Then
            If MyPlayer.playState = WMPPlayState.wmppsPaused Then
                Dim CurrentTime As Long = Environment.TickCount
                If MyCountDown <> -5000 And CurrentTime > StartTime Then
                    MyCountDown -= 1000
                    ' For example, 3000 becomes 2000 and shows 2. At 0 the display reads 0, and
                    ' below 0 XX stays 0.
                    If MyCountDown > -1 Then XX = MyCountDown / 1000
                    CountDown.Text = XX
                    StartTime = CurrentTime + 1000
                End If
            Else
                If MyCountDown <> -5000 And MSecs > StartTime Then
                    MyCountDown -= 1000
                    If MyCountDown > -1 Then XX = MyCountDown / 1000
                    CountDown.Text = XX
                    StartTime = MSecs + 1000
                End If
            End If
        ElseIf MyCountDown <> -5000 Then
            MyCountDown = -5000
            PausePlayer()
            Sleep(1000)
            CloseDoors()
            If Recording = True Then
                LightOn.Show()
                StartRecord()
                StopActivityTime = Environment.TickCount + TimeAllowed
            Else
                ' Converts the limit to whole seconds, so 90500 ms becomes Fix(90.5) = 90.
                WritingTime = Fix(TimeAllowed / 1000)
                Dim tim As String = SecondsToMinSec(WritingTime)
                ShowWritingTime(tim)
                Pad.Owner = Me
                Button_Play.Enabled = False
                Button_GoEnd.Enabled = False
                Button_GoStart.Enabled = False
                Button_ChangePos.Enabled = False
                Pad.NoConfirmation = True
                Pad.Button_ClosePad.Hide()
                Pad.Owner = Me
                Pad.Height = ScaleUp(390, True)
                Pad.NoConfirmation = True
                Pad.Top = ScaleUp(250, True)
                Pad.Opacity = 1
                Pad.Show()
                Sleep(500)
                Timer_Writing.Enabled = True
            End If
        End If

        ' When play is idle on the last trigger and no other mode or panel is active, the actions
        ' prompt is shown.
        If ActionCode = 0 And Not SettingMediaStart And Not SettingMediaEnd And Not Label_Actions.Visible And Not Test And Not Button_Base.Visible Then
            If Counter = TriggerTotal Then
                Label_Actions.Show()
                Label_ActionsShadow.Size = New Point(Label_Actions.Size)
                Label_ActionsShadow.Show()
            End If
        End If

        ' StopPlayer is handled once and then cleared. Before the last trigger, message 314 is
        ' shown and play resumes; on the last trigger the user may add a new action.
        If StopPlayer Then
            StopPlayer = False
            PausePlayer()
            Timer_Media.Stop()
            If ActionCode = 0 Then
                If Counter < TriggerTotal Then
                    ShowRequest(GetText(314, 0, False), "&OK", "", "", False, 0)
                    FromStart = False
                    StartPlayer()
                Else
                    If CheckForObjectLeftOfMarker() = True Then
                        ShowRequest(GetText(150, 0, False), "&OK", "", "", False, 0)
                        FromStart = False
                        StartPlayer()
                        Exit Sub
                    End If
                    ' With TriggerTotal at 99 or more, the user only gets the warning and play
                    ' stays paused.
                    If TriggerTotal > 98 Then
                        ShowRequest("Too many actions!", "", "", "", False, 0)
                        Exit Sub
                    End If
                    ChooseAction()
                    ' ChooseAction's ReplyNo values map as follows: 0 or 6 resumes play; 1 to 3 go
                    ' to Action1A to Action3A; 4 goes to Action6A; 5 goes to action7A.
                    If ReplyNo = 6 Or ReplyNo = 0 Then
                        ReplyNo = 0
                        FromStart = False
                        StartPlayer()
                    ElseIf ReplyNo = 1 Then
                        ReplyNo = 0
                        Action1A()
                        Exit Sub
                    ElseIf ReplyNo = 2 Then
                        ReplyNo = 0
                        Action2A()
                        Exit Sub
                    ElseIf ReplyNo = 3 Then
                        ReplyNo = 0
                        Action3A()
                        Exit Sub
                    ElseIf ReplyNo = 4 Then
                        Action6A()
                        Exit Sub
                    ElseIf ReplyNo = 5 Then
                        action7A()
                        Exit Sub
                    Else
                        Exit Sub
                    End If
                End If
            Else
                If ActionCode = 1 Then 'Time to change position from go to pause
                    ActionCode = 0
                    Action1C()
                    Exit Sub
                ElseIf ActionCode = 7 Then
                    Action7C(MSecs)
                End If
            End If
        End If

        ' During action code 1, reaching within 500 ms of StartPos + MediaLength ends the action
        ' as if it had been stopped.
        If ActionCode = 1 AndAlso MSecs > StartPos + MediaLength - 500 Then 'Media has reached end during pauseAction
            PausePlayer()
            Timer_Media.Stop()
            Action1C()
            Exit Sub
        End If

        ' StartActivityTime is a TickCount deadline set by DoAction. It is zeroed before acting so
        ' it fires once. In preview, UseABoolean selects the with-limit message and is then
        ' cleared.
        If StartActivityTime > 0 AndAlso Environment.TickCount > StartActivityTime Then
            StartActivityTime = 0
            If Recording Then 'Start Record
                If Not Preview Then
                    StartUnlimitedRecord()
                Else
                    If Dtype < 3 Then
                        If UseABoolean = False Then
                            TaskPreview(1)
                        Else
                            UseABoolean = False
                            TaskPreview(2)
                        End If
                    End If
                End If
            Else 'Start write
                If Not Preview Then
                    StartUnlimitedWrite()
                Else
                    If Dtype < 3 Then
                        If UseABoolean = False Then
                            TaskPreview(3)
                        Else
                            UseABoolean = False
                            TaskPreview(4)
                        End If
                    End If
                End If
            End If
        End If

        ' Ends a recording or external audio at its deadline. TimesAllowed of 0 or 1 resumes play;
        ' -1 or 2 or more runs the background worker with TaskNo 2.
        If StopActivityTime > 0 AndAlso Environment.TickCount > StopActivityTime Then
            StopActivityTime = 0
            If Recording Then
                LightOn.Hide()
                Update()
                EndRecord()
                If TimesAllowed <> -1 And TimesAllowed < 2 Then
                    FromStart = False
                    StartPlayer()
                Else
                    TaskNo = 2
                    Windows.Forms.Application.UseWaitCursor = True
                    BackgroundWorker_PlayRecord.RunWorkerAsync()
                End If
            Else 'Stop playing external audio in window
                Panel_TextDisplay.Hide()
                FromStart = False
                StartPlayer()
            End If
        End If

        ' The first tick that finds the player playing sets AMPlayerRun and enables the buttons,
        ' and later ticks skip that block.
        If Started And MyPlayer.playState = WMPPlayState.wmppsPlaying Then
            If Label_ShowMessage.Visible Then
                Panel_ShowTask.Hide()
                Label_ShowMessage.Hide()
                Label_ShowMessage_Shadow.Hide()
                Update()
            End If
            If AMPlayerRun = False Then
                Button_Play.Cursor = Cursors.Hand
                Cursor = Cursors.Default
                AMPlayerRun = True
                AllowGoEnd = True
                Button_Hide.Hide()
                EnableButtons()
                EndProgress2()
            End If

            If Windows.Forms.Cursor.Current = Cursors.WaitCursor Then
                Button_Start1.Cursor = Cursors.Hand
                Button_Start2.Cursor = Cursors.Hand
                Button_Play.Cursor = Cursors.Hand
                Cursor = Cursors.Default
            End If
        ElseIf MyPlayer.playState = WMPPlayState.wmppsStopped Then
            Label_ActionsShadow.Hide()
            Label_Actions.Hide()
            If Not SettingMediaEnd Then
                ResetToStart()
            End If
            If Not SettingMediaStart And Not SettingMediaEnd AndAlso Test And Not Preview And Attempts > 1 Then
                Button_Replay.Show()
            End If
        End If

        ' A MediaLength of 0 means the duration is not yet known. It is read in seconds and turned
        ' into ms (125.4 becomes 125400). Errors while loading are ignored, and Timer_EndLoad is
        ' started when no length is found yet.
        If MediaLength = 0 Then
            Cursor = Cursors.WaitCursor
            Try
                MediaLength = MyPlayer.currentMedia.duration * 1000
                TotalLength = MediaLength
            Catch ex As Exception
            End Try

            If MediaLength > 0 Then
                Label_ShowMessage_Shadow.Hide()
                Label_ShowMessage.Hide()
                SetGapType()
                MyPlayer.Ctlcontrols.stop()
                Timer_Media.Stop()
                Marker.Left = ScaleStart
                Button_ChangePos.Left = ScaleStart - ScaleUp(30, False)
                EndPos = MediaLength
                TotalLength = MediaLength
                ShowNewLength()
                SaveFile(0)
                ' After the length is found, the setting-start mode opens the set-length panel;
                ' otherwise play stops with the marker at the scale start.
                If GetMediaLength Then
                    GetMediaLength = False
                    If SettingMediaStart Then 'Insert slide show after media length found
                        FromStart = True
                        Marker.Left = ScaleUp(70, False)
                        Button_ChangePos.Left = ScaleUp(40, False)
                        StartPos = 0
                        EndPos = MediaLength
                        MoveObjects.Close()
                        ShadeLeft.Width = 0
                        Panel_SetLength.Show()
                        SetLength_Shadow.Show()
                        SettingMediaStart = True
                        ShowRequest(GetText(239, 0, False), "&OK", "", "", False, 0)
                        DisableButtons()
                        DisableMediaButtons()
                        Update()
                    Else 'make sure goes back to start
                        Timer_Media.Stop()
                        Marker.Left = ScaleUp(70, False)
                        Button_ChangePos.Left = ScaleUp(40, False)
                        MyPlayer.Ctlcontrols.stop()
                        Exit Sub
                    End If
                    ' A volume of 0 is replaced by 50 so that restored playback is audible.
                    If CurrentVolume = 0 Then CurrentVolume = 50
                    MyPlayer.settings.volume = CurrentVolume
                    Exit Sub
                Else
                    Button_Play.Enabled = True
                    Button_Pause.Enabled = False
                    Button_GoEnd.Enabled = True
                    Button_GoStart.Enabled = True
                    Exit Sub
                End If
            Else
                Timer_EndLoad.Start()
            End If
        Else
            ' MSecs holds the media position in ms. Reaching EndPos, or Stopped being set, resets
            ' to the start.
            Dim tpos As Double = MyPlayer.Ctlcontrols.currentPosition
            MSecs = tpos * 1000
            If MSecs >= EndPos Or Stopped = True Then
                ResetToStart()
                Exit Sub
            Else
                If MyPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                    ' AutoStop is set by GoEnd after a muted seek. The first playing tick pauses,
                    ' restores the volume, places the position button and shades the excluded side
                    ' when a start or end point is being set.
                    If AutoStop = True Then
                        AutoStop = False
                        PausePlayer()
                        Timer_Media.Stop()
                        If (MSecs >= MyPos) Then
                            Label_ActionsShadow.Hide()
                            Label_Actions.Hide()
                            MyPos = 0
                        End If
                        Button_ChangePos.Cursor = Cursors.Hand
                        FromStart = False
                        Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
                        If CurrentVolume = 0 Then CurrentVolume = 50
                        MyPlayer.settings.volume = CurrentVolume
                        If SettingMediaStart Then
                            ShadeLeft.Width = Marker.Left - ScaleUp(70, False)
                            ShadeLeft.Show()
                        ElseIf SettingMediaEnd Then
                            ShadeRight.Left = Marker.Left
                            ShadeRight.Width = ScaleUp(737, False) - Marker.Left
                            ShadeRight.Show()
                        End If
                        Dim MarkerPosition As Long = TimeFromPosition(ScaleUp(Marker.Left, False))
                        If MarkerPosition > 0 Then Started = True 'Otherwise a set length hides play button
                        Cursor = Cursors.Default
                        Button_ChangePos.Cursor = Cursors.Hand
                        Button_ChangePos.Enabled = True
                        Exit Sub
                    Else
                        ' When play passes the next trigger's time, Counter advances and the
                        ' action runs only within 100 ms of it. For a trigger at 12000, MSecs
                        ' 12040 runs it; MSecs 12300 advances Counter but skips the action. At
                        ' most one trigger advances per tick.
                        If Counter < TriggerTotal Then
                            Dim Had As Integer = GetTrigger(Counter + 1, 1)
                            If MSecs > Had Then
                                Counter += 1
                                If MSecs < Had + 100 Then
                                    DoAction()
                                End If
                            End If
                        End If
                    End If
                End If

                Dim XPos As Integer = PositionFromTime(MSecs)
                ' The marker follows play only between the scaled left edge and EndStop.
                If XPos > ScaleUp(69, False) And XPos < EndStop Then 'Move marker as media plays
                    Marker.Left = XPos
                    Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
                End If
            End If
        End If

        If Started And MyPlayer.playState = WMPLib.WMPPlayState.wmppsStopped Then
            ResetToStart()
        End If

    End Sub

    ''' <summary>
    ''' Preview mirrors Test, so test mode plays with trigger tasks shown as previews.
    ''' </summary>
    Private Sub Button_Play_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Play.Click
        If Test Then
            Preview = True
        Else
            Preview = False
        End If
        ' Starting from the beginning disables Button_Start2 for this run.
        If FromStart Then
            Button_Start2.Enabled = False
            Button_Start2.Image = My.Resources.start2
        End If
        ' A level set on the player (Volume panel) is kept; a muted player gets the kept level back.
        If MyPlayer.settings.volume > 0 Then CurrentVolume = MyPlayer.settings.volume
        If CurrentVolume = 0 Then CurrentVolume = 50
        MyPlayer.settings.volume = CurrentVolume
        StopPlayer = False

        StartPlayer()

    End Sub

    Private Sub Button_Pause_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Pause.Click

        ' Pausing is allowed only while no action is in progress (ActionCode below 1); otherwise
        ' the form beeps. Go-end and go-start use the same check.
        If ActionCode < 1 Then
            PausePlayer()
            FromStart = False
            Button_Pause.Enabled = False
            Button_Play.Enabled = True
        Else
            Beep()
        End If

    End Sub

    Private Sub Button_GoEnd_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GoEnd.Click
        If ActionCode < 1 Then
            GoEnd()
        Else
            Beep()
        End If

    End Sub

    ''' <summary>
    ''' When IsYT is not set, it mutes the player, seeks to 750 ms before EndPos and plays, and
    ''' AutoStop makes the next tick pause there and restore the volume. When IsYT is set, the
    ''' browser seeks 2000 ms before EndPos and pauses. Counter is set to TriggerTotal so earlier
    ''' triggers cannot fire.
    ''' </summary>
    Private Sub GoEnd()
        StartMarker.Hide()
        Button_Hide.Hide() 'Hide Finished complete button
        ClearAll()
        If Not IsYT Then
            Timer_Media.Start()
            CurrentVolume = MyPlayer.settings.volume
            MyPlayer.settings.volume = 0
            MyPos = EndPos - 750
            ' For FLV media the URL is cleared and set again before the seek.
            If FLV Then
                MyPlayer.URL = Nothing
                Sleep(100)
                MyPlayer.URL = MediaHome
            End If
            ' The position is set in seconds: EndPos 60000 gives MyPos 59250, which becomes 59.25.
            MyPlayer.Ctlcontrols.currentPosition = MyPos / 1000
            Marker.Left = PositionFromTime(EndPos - 1000)
            MyPlayer.Ctlcontrols.play()
            Sleep(100)
            AutoStop = True
        Else
            Stopped = False
            MyPos = EndPos - 2000
            Marker.Left = PositionFromTime(MyPos)
            Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
            Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'seek', " & MyPos & ");tbfunction_htmlVideoControl('screen', 'pause')")
        End If
        MSecs = MyPos

        Button_GoEnd.Enabled = False
        Button_GoStart.Enabled = True
        Button_Pause.Enabled = False
        Counter = TriggerTotal
        FromStart = False
        ResetCounter()
        ResetDone(Counter)

    End Sub

    Private Sub Button_GoStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_GoStart.Click
        If ActionCode < 1 Then
            GoStart()
        Else
            Beep()
        End If

    End Sub

    Private Sub GoStart()
        ResetToStart()

    End Sub

    ''' <summary>
    ''' Clears both activity deadlines so a drag cannot fire a pending task. A drag starts only when
    ''' the button shows the hand cursor. The cursor is moved to the button's (30, 15) scaled
    ''' offset, which MouseMove subtracts again.
    ''' </summary>
    Private Sub Button_ChangePos_MouseDown(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_ChangePos.MouseDown

        StartActivityTime = 0 'Stops unwanted action after pause
        StopActivityTime = 0 'Stops unwanted action after pause
        Instructions_Shadow.Hide()
        Instructions.Hide()
        If Button_ChangePos.Cursor = Cursors.Hand Then
            ClearAll()
            Button_ChangePos.BringToFront()
            Marker.BringToFront()
            If Panel_ShowTask.Visible Then
                Panel_ShowTask.Hide()
                Timer_TaskPreview.Stop()
            End If
            Dim RightEdge As Integer = ScaleUp(30, False)
            Dim TopEdge As Integer = ScaleUp(15, True)
            Cursor.Position = PointToScreen(Button_ChangePos.Location + New Point(RightEdge, TopEdge))
            Moving = True
        End If

    End Sub

    ''' <summary>
    ''' Keeps the button's left edge strictly between 39 and 704 scaled, at a fixed height of 649.
    ''' The marker sits 30 scaled to the right of the button, so it moves between 69 and 734.
    ''' </summary>
    Private Sub Button_ChangePos_MouseMove(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_ChangePos.MouseMove

        If Moving Then
            Dim Ypos As Integer = ScaleUp(649, True)
            Dim RightEdge As Integer = ScaleUp(30, False)
            Dim TopEdge As Integer = ScaleUp(15, True)
            Dim Posi As Point = PointToClient(Cursor.Position() - New Point(RightEdge, TopEdge))
            Dim LeftEdge As Integer = ScaleUp(39, False)
            Dim RightPos As Integer = ScaleUp(704, False)
            If Posi.X > LeftEdge And Posi.X < RightPos Then
                Button_ChangePos.Location = New Point(Posi.X, Ypos)
                Button_ChangePos.Cursor = Cursors.Hand
                Dim Xpos As Integer = Posi.X + RightEdge
                Marker.Left = Xpos
            End If
        End If

    End Sub

    ''' <summary>
    ''' On release, the media position is set from where the marker was left.
    ''' </summary>
    Private Sub Button_ChangePos_MouseUp(ByVal sender As Object, ByVal e As System.Windows.Forms.MouseEventArgs) Handles Button_ChangePos.MouseUp
        SetMediaPositionToMarker()
        Button_ChangePos.Cursor = Cursors.Hand

    End Sub

End Class
