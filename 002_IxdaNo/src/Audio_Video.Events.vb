' Handles the form's background work and timers for recording, converting and playing media
' against a list of timed triggers. A background worker either converts the temporary WAV take to
' MP3 (TaskNo 3) or plays the recording back, and its completion handler branches on TaskNo and
' ActionCode to offer a new take, resume the player or finish a trigger action. Timer_Media2 is
' the main polling loop: it reads the position from MyTitle into MSecs, runs the countdown, fires
' triggers in order, starts and stops timed record or write activities, and moves the position
' marker. Timer_Loading and Timer_PlayerLoading animate rows of block controls until a conversion
' or the media is ready. These handlers share state such as TaskNo, Counter, TriggerTotal,
' StartPos, EndPos and the activity tick deadlines, so TaskNo must be set before each worker run.
Imports AxWMPLib
Imports NAudio
Imports NAudio.Wave
Imports CefSharp
Imports CefSharp.WinForms
Imports System.IO.Compression
Imports System.Threading

Partial Public Class Audio_Video
    Inherits Form

#Region " Events  "

    ''' <summary>
    ''' Runs off the UI thread. With TaskNo 3 it converts the take to an MP3 with the same base
    ''' name, in the same folder built from saverep, "machines2\", ComputerName and Temp; any other
    ''' TaskNo plays the recording.
    ''' </summary>
    Private Sub BackgroundWorker_PlayRecord_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_PlayRecord.DoWork
        If TaskNo = 3 Then
            ConvertToMP3(saverep & "machines2\" & ComputerName & "\" & Temp & ".wav", saverep & "machines2\" & ComputerName & "\" & Temp & ".mp3")
        Else
            PlayRecord()
        End If

    End Sub

    ''' <summary>
    ''' Runs on the UI thread after DoWork. When Counter is 0 nothing is done except clearing
    ''' TaskNo; otherwise TaskNo picks the follow-up.
    ''' </summary>
    Private Sub BackgroundWorker_PlayRecord_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_PlayRecord.RunWorkerCompleted
        If Counter > 0 Then
            ' TaskNo 1 follows the playback of a trigger's recording. The reply is compared with
            ' the same GetText(180) text that was offered as a button, so that text is what
            ' identifies the "record again" choice.
            If TaskNo = 1 Then
                Application.UseWaitCursor = False
                Dim Timer As Long = Environment.TickCount
                Dim MyReply As String = ""
                ' A positive TimesAllowed is only shown here between two texts and is not
                ' decremented, unlike the TaskNo 2 branch.
                If TimesAllowed > 0 Then
                    MyReply = ShowRequest(GetText(132, 0, False) & " " & GetText(156, 0, False) & " " & TimesAllowed & " " & GetText(256, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                Else
                    MyReply = ShowRequest(GetText(132, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                End If
                If MyReply = GetText(180, 0, False) Then
                    Button_StopRecord.Show()
                    Button_PauseRecord.Show()
                    Update()
                    ShowRequest(GetText(72, 0, False), "&OK", "", "", False, 0)
                    Sleep(500)
                    Button_PauseRecord.Enabled = True
                    LightOn.Show()
                    RecStart = Environment.TickCount
                    ' A new take starts with no time paused.
                    PauseLength = 0
                    StartRecord()
                ElseIf ActionCode = 0 Then
                    FromStart = False
                    StartPlayer()
                ElseIf ActionCode = 4 Then
                    SetTrigger(TriggerNo, 3, RecordingLength)
                    If Not IsYT Then
                        MyPlayer.Ctlcontrols.currentPosition = GetTrigger(Counter, 1) / 1000
                    Else
                        Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'currentTime'," & GetTrigger(Counter, 1) & ")")
                    End If
                    ExplainAndRestart(Nothing)
                ElseIf ActionCode = 3 Or ActionCode = 6 Then
                    Dim txt As String = "r" & TriggerNo
                    SetTrigger(TriggerNo, 3, txt)
                    Me.Cursor = Cursors.WaitCursor
                    Label_ShowMessage.Text = GetText(355, 0, False)
                    ' The shadow label is sized to the message label before both are shown, so it
                    ' matches the new text.
                    Label_ShowMessage_Shadow.Width = Label_ShowMessage.Width
                    Label_ShowMessage_Shadow.Height = Label_ShowMessage.Height
                    Label_ShowMessage.Show()
                    Label_ShowMessage_Shadow.Show()
                    ' Repaints before the blocking conversion, otherwise the message would not
                    ' appear until the conversion had finished.
                    Update()
                    ConvertToMP3(saverep & "machines2\" & ComputerName & "\" & Temp & ".wav", FilesHome & txt & ".mp3")
                    Label_ShowMessage.Hide()
                    Label_ShowMessage_Shadow.Hide()
                    Me.Cursor = Cursors.Default
                    ' ActionCode picks the second step that receives the recorded length: 3 goes
                    ' to Action3B and 6 to Action6B.
                    If ActionCode = 3 Then
                        Action3B(RecordingLength)
                    Else
                        Action6B(RecordingLength)
                    End If
                End If
            ElseIf TaskNo = 2 Then
                Application.UseWaitCursor = False
                Dim MyReply As String
                If TimesAllowed = -1 Then
                    MyReply = ShowRequest(GetText(132, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                Else
                    TimesAllowed -= 1
                    MyReply = ShowRequest(GetText(132, 0, False) & " " & GetText(156, 0, False) & " " & TimesAllowed & " " & GetText(256, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                End If
                If MyReply = GetText(180, 0, False) Then
                    ShowRequest(GetText(72, 0, False), "&OK", "", "", False, 0)
                    Sleep(500)
                    ' The new take is bounded by StopActivityTime, TimeAllowed milliseconds from
                    ' now; Timer_Media2 ends the take once the tick count passes it.
                    StopActivityTime = CInt(Environment.TickCount + TimeAllowed)
                    LightOn.Show()
                    StartRecord()
                Else
                    FromStart = False
                    StartPlayer()
                End If
            Else
                Timer_Loading.Start()
            End If
        End If
        ' Cleared after every completion, so each worker run must set TaskNo again or it falls
        ' into the last branch.
        TaskNo = 0
    End Sub

    ''' <summary>
    ''' Each tick adds one progress block until PercentDone reaches 100. The loading then stops, the
    ''' blocks are cleared, and the converted MP3 is loaded into SoundPlayer and played.
    ''' </summary>
    Private Sub Timer_Loading_Tick(sender As Object, e As EventArgs) Handles Timer_Loading.Tick
        If PercentDone >= 100 Then
            Timer_Loading.Stop()
            EndProgress()
            Label_ShowMessage.Hide()
            Label_ShowMessage_Shadow.Hide()
            SoundPlayer.URL = saverep & "machines2\" & ComputerName & "\" & Temp & ".mp3"
            Panel_Player.Show()
            Button_PlayerShadow.Show()
            Sleep(100)
            SoundPlayer.Ctlcontrols.play()
            Application.UseWaitCursor = False
        Else
            GetProgress()
        End If
    End Sub

    ''' <summary>
    ''' Shows the first hidden block of block1 to block10, one per call, and repaints. Once all ten
    ''' are visible, the next call hides them all, so the bar cycles through eleven states; with
    ''' block1 to block3 visible, a call shows block4.
    ''' </summary>
    Private Sub GetProgress()
        If Not block1.Visible Then
            block1.Show()
            Update()
            Exit Sub
        End If
        If Not block2.Visible Then
            block2.Show()
            Update()
            Exit Sub
        End If
        If Not block3.Visible Then
            block3.Show()
            Update()
            Exit Sub
        End If
        If Not block4.Visible Then
            block4.Show()
            Update()
            Exit Sub
        End If
        If Not block5.Visible Then
            block5.Show()
            Update()
            Exit Sub
        End If
        If Not block6.Visible Then
            block6.Show()
            Update()
            Exit Sub
        End If
        If Not block7.Visible Then
            block7.Show()
            Update()
            Exit Sub
        End If
        If Not block8.Visible Then
            block8.Show()
            Update()
            Exit Sub
        End If
        If Not block9.Visible Then
            block9.Show()
            Update()
            Exit Sub
        End If
        If Not block10.Visible Then
            block10.Show()
            Update()
            Exit Sub
        End If
        ' All ten blocks were visible, so the bar is emptied and starts again on the next call.
        block1.Hide()
        block2.Hide()
        block3.Hide()
        block4.Hide()
        block5.Hide()
        block6.Hide()
        block7.Hide()
        block8.Hide()
        block9.Hide()
        block10.Hide()
        Update()
    End Sub

    ''' <summary>
    ''' Hides the ten blocks without repainting; the caller's later changes to the form bring the
    ''' repaint.
    ''' </summary>
    Private Sub EndProgress()
        block1.Visible = False
        block2.Visible = False
        block3.Visible = False
        block4.Visible = False
        block5.Visible = False
        block6.Visible = False
        block7.Visible = False
        block8.Visible = False
        block9.Visible = False
        block10.Visible = False
    End Sub

    ''' <summary>
    ''' Works the same way as GetProgress over B1 to B28. When every block is visible, the whole
    ''' panel is hidden and emptied, then shown again after a half-second pause, so the bar visibly
    ''' restarts.
    ''' </summary>
    Private Sub GetProgress2()
        If Not B1.Visible Then
            B1.Show()
            Update()
            Exit Sub
        End If
        If Not B2.Visible Then
            B2.Show()
            Update()
            Exit Sub
        End If
        If Not B3.Visible Then
            B3.Show()
            Update()
            Exit Sub
        End If
        If Not B4.Visible Then
            B4.Show()
            Update()
            Exit Sub
        End If
        If Not B5.Visible Then
            B5.Show()
            Update()
            Exit Sub
        End If
        If Not B6.Visible Then
            B6.Show()
            Update()
            Exit Sub
        End If
        If Not B7.Visible Then
            B7.Show()
            Update()
            Exit Sub
        End If
        If Not B8.Visible Then
            B8.Show()
            Update()
            Exit Sub
        End If
        If Not B9.Visible Then
            B9.Show()
            Update()
            Exit Sub
        End If
        If Not B10.Visible Then
            B10.Show()
            Update()
            Exit Sub
        End If
        If Not B11.Visible Then
            B11.Show()
            Update()
            Exit Sub
        End If
        If Not B12.Visible Then
            B12.Show()
            Update()
            Exit Sub
        End If
        If Not B13.Visible Then
            B13.Show()
            Update()
            Exit Sub
        End If
        If Not B14.Visible Then
            B14.Show()
            Update()
            Exit Sub
        End If
        If Not B15.Visible Then
            B15.Show()
            Update()
            Exit Sub
        End If
        If Not B16.Visible Then
            B16.Show()
            Update()
            Exit Sub
        End If
        If Not B17.Visible Then
            B17.Show()
            Update()
            Exit Sub
        End If
        If Not B17.Visible Then
            B17.Show()
            Update()
            Exit Sub
        End If
        If Not B18.Visible Then
            B18.Show()
            Update()
            Exit Sub
        End If
        If Not B19.Visible Then
            B19.Show()
            Update()
            Exit Sub
        End If
        If Not B20.Visible Then
            B20.Show()
            Update()
            Exit Sub
        End If
        If Not B21.Visible Then
            B21.Show()
            Update()
            Exit Sub
        End If
        If Not B22.Visible Then
            B22.Show()
            Update()
            Exit Sub
        End If
        If Not B23.Visible Then
            B23.Show()
            Update()
            Exit Sub
        End If
        If Not B24.Visible Then
            B24.Show()
            Update()
            Exit Sub
        End If
        If Not B25.Visible Then
            B25.Show()
            Update()
            Exit Sub
        End If
        If Not B26.Visible Then
            B26.Show()
            Update()
            Exit Sub
        End If
        If Not B27.Visible Then
            B27.Show()
            Update()
            Exit Sub
        End If
        If Not B28.Visible Then
            B28.Show()
            Update()
            Exit Sub
        End If
        Panel_Progress.Hide()
        B1.Hide()
        B2.Hide()
        B3.Hide()
        B4.Hide()
        B5.Hide()
        B6.Hide()
        B7.Hide()
        B8.Hide()
        B9.Hide()
        B10.Hide()
        B11.Hide()
        B12.Hide()
        B13.Hide()
        B14.Hide()
        B15.Hide()
        B16.Hide()
        B17.Hide()
        B18.Hide()
        B19.Hide()
        B20.Hide()
        B21.Hide()
        B22.Hide()
        B23.Hide()
        B24.Hide()
        B25.Hide()
        B26.Hide()
        B27.Hide()
        B28.Hide()
        ' Sleep runs on the UI thread, so the form does not respond during this pause.
        Sleep(500)
        Panel_Progress.Show()
    End Sub

    ''' <summary>
    ''' Stops Timer_PlayerLoading as well as hiding the bar, so after this call the animation does
    ''' not come back on a later tick.
    ''' </summary>
    Private Sub EndProgress2()
        Panel_Progress.Hide()
        Timer_PlayerLoading.Stop()
        B1.Hide()
        B2.Hide()
        B3.Hide()
        B4.Hide()
        B5.Hide()
        B6.Hide()
        B7.Hide()
        B8.Hide()
        B9.Hide()
        B10.Hide()
        B11.Hide()
        B12.Hide()
        B13.Hide()
        B14.Hide()
        B15.Hide()
        B16.Hide()
        B17.Hide()
        B18.Hide()
        B19.Hide()
        B20.Hide()
        B21.Hide()
        B22.Hide()
        B23.Hide()
        B24.Hide()
        B25.Hide()
        B26.Hide()
        B27.Hide()
        B28.Hide()
    End Sub

    ''' <summary>
    ''' Returns True as soon as any of the first TriggerTotal triggers has type 4 or 5 in column 1.
    ''' It returns False otherwise, including when TriggerTotal is 0; the Boolean is returned as an
    ''' Object.
    ''' </summary>
    Private Function CheckForStudentResponse() As Object
        CheckForStudentResponse = False
        For n = 0 To TriggerTotal - 1
            If Triggers(n, 1) = 4 Or Triggers(n, 1) = 5 Then
                CheckForStudentResponse = True
                Exit Function
            End If
        Next
    End Function

    ''' <summary>
    ''' One-shot: the timer stops itself, then plays defaultA.mp3 from the application folder.
    ''' </summary>
    Private Sub Timer_RunSoundPlayer_Tick(sender As Object, e As EventArgs) Handles Timer_RunSoundPlayer.Tick
        Timer_RunSoundPlayer.Stop()
        SoundPlayer.URL = Application.StartupPath & "\defaultA.mp3"
        SoundPlayer.Ctlcontrols.play()
    End Sub

    ''' <summary>
    ''' Focus is handed on to Button_Base whenever the rich text box receives it, so the box never
    ''' keeps keyboard focus.
    ''' </summary>
    Private Sub RichTextBox1_GotFocus(sender As Object, e As EventArgs) Handles RichTextBox1.GotFocus
        Button_Base.Focus()
    End Sub

    ''' <summary>
    ''' One-shot: once the task preview has been shown, the player resumes from its current
    ''' position.
    ''' </summary>
    Private Sub Timer_TaskPreview_Tick(sender As Object, e As EventArgs) Handles Timer_TaskPreview.Tick
        Timer_TaskPreview.Stop()
        Panel_ShowTask.Hide()
        FromStart = False
        StartPlayer()
    End Sub

    ''' <summary>
    ''' Saves the four buttons' Enabled states in MediaButtonState(0..3) before disabling them, and
    ''' EnableMediaButtons restores exactly these values. Calls must alternate: a second Disable
    ''' before an Enable would save the disabled states and later restore them as disabled.
    ''' </summary>
    Public Sub DisableMediaButtons()
        MediaButtonState(0) = Button_Play.Enabled
        MediaButtonState(1) = Button_Pause.Enabled
        MediaButtonState(2) = Button_GoStart.Enabled
        MediaButtonState(3) = Button_GoEnd.Enabled
        ' Assigning 0 to Enabled converts to False.
        Button_Play.Enabled = 0
        Button_Pause.Enabled = 0
        Button_GoStart.Enabled = 0
        Button_GoEnd.Enabled = 0
    End Sub

    Private Sub EnableMediaButtons()
        Button_Play.Enabled = MediaButtonState(0)
        Button_Pause.Enabled = MediaButtonState(1)
        Button_GoStart.Enabled = MediaButtonState(2)
        Button_GoEnd.Enabled = MediaButtonState(3)
    End Sub

    ''' <summary>
    ''' One-shot: hides FrontDoor and brings the position controls to the front. The marker is shown
    ''' unless NewExercise is set; that flag is cleared here, so only the first hide after a new
    ''' exercise leaves the marker hidden.
    ''' </summary>
    Private Sub Timer_HideDoor_Tick(sender As Object, e As EventArgs) Handles Timer_HideDoor.Tick
        Timer_HideDoor.Stop()
        FrontDoor.Hide()
        Button_ChangePos.BringToFront()
        Marker.BringToFront()
        If Not NewExercise Then
            Marker.Show()
        Else
            NewExercise = False
        End If
    End Sub

    ''' <summary>
    ''' One-shot: hides the text display and stops the timer.
    ''' </summary>
    Private Sub Timer_SoundStopped_Tick(sender As Object, e As EventArgs) Handles Timer_SoundStopped.Tick
        Panel_TextDisplay.Hide()
        Timer_SoundStopped.Stop()
    End Sub

    ''' <summary>
    ''' Polls until CefInit is set and MyTitle is "Ready" in either casing. It then marks the player
    ''' ready and stops; a file waiting on FileToOpen is opened once, with the flag cleared first.
    ''' </summary>
    Private Sub Timer_BrowserInit_Tick(sender As Object, e As EventArgs) Handles Timer_BrowserInit.Tick
        If CefInit AndAlso (MyTitle = "Ready" Or MyTitle = "ready") Then
            PlayerReady = True
            Timer_BrowserInit.Stop()
            If FileToOpen Then
                FileToOpen = False
                OpenFile()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Moves the progress blocks while the media loads. The media timers end the loading
    ''' themselves at their first playing tick, and a file being copied is not ready yet; otherwise
    ''' the loading is over once the player has the media (or, for YouTube, once the page is
    ''' ready), and the player is left at the start with the buttons enabled.
    ''' </summary>
    Private Sub Timer_PlayerLoading_Tick(sender As Object, e As EventArgs) Handles Timer_PlayerLoading.Tick
        Dim Waiting As Boolean
        ' While a copy or either media timer is running, the media counts as still loading.
        If BackgroundWorkerCopyFile.IsBusy Or Timer_Media.Enabled Or Timer_Media2.Enabled Then
            ' Once the media has played (AMPlayerRun), the media timer has ended the loading.
            If AMPlayerRun And Not BackgroundWorkerCopyFile.IsBusy Then Timer_PlayerLoading.Stop() : Exit Sub
            Waiting = True
        ElseIf IsYT Then
            Waiting = Not PlayerReady
        Else
            ' The player starts the media by itself when it is given the URL.
            Waiting = MyPlayer.currentMedia Is Nothing OrElse Not (MyPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Or
                MyPlayer.playState = WMPLib.WMPPlayState.wmppsPaused Or MyPlayer.playState = WMPLib.WMPPlayState.wmppsStopped)
        End If
        If Waiting Then
            Panel_Progress.BringToFront()
            Panel_Progress.Show()
            GetProgress2()
            Exit Sub
        End If
        ' The loading timer stops before the rest runs, so the end-of-loading steps happen once.
        Timer_PlayerLoading.Stop()
        If Not IsYT Then
            MyPlayer.Ctlcontrols.stop()
            ' StartPos is in milliseconds, so 30000 leaves the stopped player at 30 s.
            MyPlayer.Ctlcontrols.currentPosition = StartPos / 1000
        End If
        Loaded = True
        MediaLoaded = True
        EndProgress2()
        Label_ShowMessage.Hide()
        Label_ShowMessage_Shadow.Hide()
        Cursor = Cursors.Default
        EnableButtons()
    End Sub

    ''' <summary>
    ''' Started while the length of the media cannot be read yet (Timer_Media): the player is given
    ''' the media again so that it reads it anew, for instance once a copy has finished.
    ''' </summary>
    Private Sub Timer_EndLoad_Tick(sender As Object, e As EventArgs) Handles Timer_EndLoad.Tick
        Timer_EndLoad.Stop()
        ' The reload happens only for media whose length is still 0 and that has a URL. The URL is
        ' cleared and then set back to the saved value.
        If Not IsYT And MediaLength = 0 And MyPlayer.URL <> "" Then
            Dim MediaURL As String = MyPlayer.URL
            MyPlayer.URL = Nothing
            MyPlayer.URL = MediaURL
        End If
    End Sub

    ''' <summary>
    ''' Handles one polling step. Its order is: read the position, run the countdown, handle
    ''' StopPlayer, handle the ActionCode 1 end, check the activity deadlines and the status
    ''' display, then either wait for the media length or handle the end, the triggers and the
    ''' marker.
    ''' </summary>
    Private Sub Timer_Media2_Tick(sender As Object, e As EventArgs) Handles Timer_Media2.Tick
        Dim CurrentSec As Integer
        Dim Txt As String
        ' MSecs changes only when MyTitle is numeric; status words such as "ended" leave the last
        ' position in place.
        If IsNumeric(MyTitle) Then MSecs = CLng(MyTitle)
        ' The countdown is in milliseconds and drops 1000 each time StartTime, the next one-second
        ' threshold, is passed. While paused it follows the tick count; while playing it follows
        ' the media position. For example, with MyCountDown 5000 and MSecs past StartTime, it
        ' becomes 4000, the label shows 4, and StartTime becomes MSecs + 1000.
        If MyCountDown > 0 Then
            If MyStatus = "paused" Then
                Dim NewTime As Long = Environment.TickCount
                If Not MyCountDown = -5000 And NewTime > StartTime Then
                    MyCountDown -= 1000
                    If MyCountDown > -1 Then CurrentSec = CInt(MyCountDown / 1000)
                    CountDown.Text = CStr(CurrentSec)
                    StartTime = CInt(NewTime + 1000)
                End If
            Else
                If Not MyCountDown = -5000 And MSecs > StartTime Then
                    MyCountDown -= 1000
                    If MyCountDown > -1 Then CurrentSec = CInt(MyCountDown / 1000)
                    CountDown.Text = CStr(CurrentSec)
                    StartTime = CInt(MSecs + 1000)
                End If
            End If
        ElseIf MyCountDown <> -5000 Then
            MyCountDown = -5000
            PausePlayer()
            Sleep(1000)
            CloseDoors()
            ' Recording starts a take bounded by StopActivityTime. Writing opens the pad with
            ' WritingTime in whole seconds: TimeAllowed 90500 gives 90, which is formatted by
            ' SecondsToMinSec.
            If Recording Then
                LightOn.Show()
                StartRecord()
                StopActivityTime = CInt(Environment.TickCount + TimeAllowed)
            Else
                WritingTime = Fix(TimeAllowed / 1000)
                Txt = SecondsToMinSec(WritingTime)
                ShowWritingTime(Txt)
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
        ' The actions label is shown only in plain playback (ActionCode 0, no start or end being
        ' set, not a test, Button_Base hidden) once every trigger has been passed, meaning Counter
        ' equals TriggerTotal.
        If ActionCode = 0 And Not SettingMediaStart And Not SettingMediaEnd _
            And Not Label_Actions.Visible And Not Test And Not Button_Base.Visible _
            AndAlso Counter = TriggerTotal Then
            Label_Actions.Show()
            Label_ActionsShadow.Size = New Point(Label_Actions.Size)
            Label_ActionsShadow.Show()
        End If
        ' StopPlayer is cleared when handled, so one request pauses the player once. With
        ' ActionCode 0 and triggers still ahead, the player resumes after a message; otherwise the
        ' user may add an action.
        If StopPlayer Then
            StopPlayer = False
            PausePlayer()
            Timer_Media2.Stop()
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
                    ' More than 98 triggers blocks a new action, and the player is left paused.
                    If TriggerTotal > 98 Then
                        ShowRequest("Too many actions!", "", "", "", False, 0)
                        Exit Sub
                    End If
                    ChooseAction()
                    ' ReplyNo 0 or 6 resumes playback; 1 to 5 start an action. ReplyNo is cleared
                    ' here only for 1 to 3, so for 4 and 5 it is left as it is for Action6A and
                    ' action7A.
                    If ReplyNo = 6 Or ReplyNo = 0 Then
                        ReplyNo = 0
                        FromStart = False
                        StartPlayer()
                    Else
                        If ReplyNo = 1 Then
                            ReplyNo = 0
                            Action1A()
                        ElseIf ReplyNo = 2 Then
                            ReplyNo = 0
                            Action2A()
                        ElseIf ReplyNo = 3 Then
                            ReplyNo = 0
                            Action3A()
                        ElseIf ReplyNo = 4 Then
                            Action6A()
                        ElseIf ReplyNo = 5 Then
                            action7A()
                        End If
                        Exit Sub
                    End If
                End If
            ElseIf ActionCode = 1 Then
                ActionCode = 0
                Action1C()
                Exit Sub
            ElseIf ActionCode = 7 Then
                Action7C(MSecs)
            End If
        End If
        ' An ActionCode 1 pass ends 500 ms before StartPos + MediaLength; StartPos 10000 with
        ' MediaLength 60000 ends once MSecs passes 69500.
        If ActionCode = 1 Then
            If MSecs > (StartPos + MediaLength) - 500 Then
                PausePlayer()
                Timer_Media2.Stop()
                Action1C()
                Exit Sub
            End If
        End If
        ' The start deadline is cleared first so it fires once. Recording chooses between a take
        ' and writing. In preview, TaskPreview runs only when Dtype is below 3, and UseABoolean,
        ' which is cleared when used, selects variant 2 or 4 instead of 1 or 3.
        If StartActivityTime > 0 AndAlso Environment.TickCount > StartActivityTime Then
            StartActivityTime = 0
            If Recording Then
                If Not Preview Then
                    StartUnlimitedRecord()
                Else
                    If Dtype < 3 Then
                        If Not UseABoolean Then
                            TaskPreview(1)
                        Else
                            UseABoolean = False
                            TaskPreview(2)
                        End If
                    End If
                End If
            Else
                If Not Preview Then
                    StartUnlimitedWrite()
                Else
                    If Dtype < 3 Then
                        If Not UseABoolean Then
                            TaskPreview(3)
                        Else
                            UseABoolean = False
                            TaskPreview(4)
                        End If
                    End If
                End If
            End If
        End If
        ' When the stop deadline passes, a take is ended. With TimesAllowed 0 or 1 the player
        ' resumes; with -1 or 2 and above, TaskNo 2 plays the take back and the completion handler
        ' offers another. For example, 2 plays it back and then offers one more take, shown as 1.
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
                    Application.UseWaitCursor = True
                    BackgroundWorker_PlayRecord.RunWorkerAsync()
                End If
            Else
                Panel_TextDisplay.Hide()
                FromStart = False
                StartPlayer()
            End If
        End If

        ' Once playback runs, the loading message and wait cursors are cleared. A "stopped" status
        ' hides the actions label, returns to the start unless the end is being set, and shows
        ' Replay for tests with more than one attempt outside preview.
        If Started And MyStatus = "playing" Then
            If Label_ShowMessage.Visible Then
                Panel_ShowTask.Hide()
                Label_ShowMessage.Hide()
                Label_ShowMessage_Shadow.Hide()
                Update()
            End If
            If Cursor.Current = Cursors.WaitCursor Then
                Button_Start1.Cursor = Cursors.Hand
                Button_Start2.Cursor = Cursors.Hand
                Button_Play.Cursor = Cursors.Hand
                Cursor = Cursors.Default
            End If
        ElseIf MyStatus = "stopped" Then
            Label_ActionsShadow.Hide()
            Label_Actions.Hide()
            If Not SettingMediaEnd Then ResetToStart()
            If Not SettingMediaStart And Not SettingMediaEnd Then
                If Test And Not Preview AndAlso Attempts > 1 Then
                    Button_Replay.Show()
                End If
            End If
        End If

        ' A length of 0 means the media is not ready yet, so the wait cursor stays.
        If MediaLength = 0 Then
            Cursor = Cursors.WaitCursor
#Region "Show Media"
            If MediaLength > 0 Then
                Label_ShowMessage_Shadow.Hide()
                Label_ShowMessage.Hide()
                SetGapType()
                Timer_Media2.Stop()
                Marker.Left = ScaleStart
                Button_ChangePos.Left = ScaleStart - ScaleUp(30, False)
                EndPos = MediaLength
                ' Unit is pixels per millisecond across the 657-pixel scale; a 60000 ms media
                ' gives 657/60000, about 0.011.
                Unit = (ScaleUp(657, False) / MediaLength)
                ShowFractions()
                ScaleStart = ScaleUp(70, False)
                SaveFile(0)
                If Not GetMediaLength Then
                    Button_Play.Enabled = True
                    Button_Pause.Enabled = False
                    If AllowGoEnd Then Button_GoEnd.Enabled = True
                    Button_GoStart.Enabled = True
                Else
                    GetMediaLength = False
                    If SettingMediaStart Then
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
                    Else
                        Timer_Media2.Stop()
                        Marker.Left = ScaleUp(70, False)
                        Button_ChangePos.Left = ScaleUp(40, False)
                        Browser.ExecuteScriptAsync("tbfunction_pgTBObjSet('screen', 'stop');")
                        Exit Sub
                    End If
                    If CurrentVolume = Nothing Then CurrentVolume = 50
                    MyPlayer.settings.volume = CInt(CurrentVolume)
                End If
                Exit Sub
            End If
#End Region
        Else
            ' At EndPos, or when Stopped is set, playback is ended. MyTitle becomes "ended" so the
            ' next tick does not read it as a position, MSecs returns to StartPos, both deadlines
            ' are cleared, and Counter returns to 0 so triggers are checked again from the first.
            If MSecs >= EndPos Or Stopped Then
                MyTitle = "ended"
                MSecs = StartPos
                Timer_Media2.Stop()
                StartActivityTime = 0
                StopActivityTime = 0
                FromStart = True
                Timer_EndLoad.Start()
                Label_ActionsShadow.Hide()
                Label_Actions.Hide()
                Counter = 0
                Cursor = Cursors.Default
                Button_ChangePos.Cursor = Cursors.Hand
                Button_ChangePos.Enabled = True
                If Not SettingMediaEnd Then ResetToStart()
                If Test And Not Preview AndAlso Attempts > 1 Then
                    Button_Replay.Show()
                End If
                Exit Sub
            End If
            If MyStatus = "playing" Then
                ' AutoStop is cleared when handled and pauses at the current position. When the
                ' start is being set, StartPos takes MSecs and the left shade covers the scale up
                ' to the marker. When the end is being set, EndPos and the right shade follow the
                ' marker, unless UseABoolean is set, in which case only that flag is cleared.
                If AutoStop Then
                    AutoStop = False
                    PausePlayer()
                    Timer_Media2.Stop()
                    Button_ChangePos.Cursor = Cursors.Hand
                    FromStart = False
                    Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
                    If SettingMediaStart Then
                        StartPos = MSecs
                        ShadeLeft.Width = Marker.Left - ScaleUp(70, False)
                        ShadeLeft.Show()
                    ElseIf SettingMediaEnd Then
                        If Not UseABoolean Then
                            EndPos = MSecs
                            ShadeRight.Left = Marker.Left
                            ShadeRight.Width = (ScaleUp(737, False)) - Marker.Left
                            ShadeRight.Show()
                        Else
                            UseABoolean = False
                        End If
                    End If
                    Dim TempTimer As Long = TimeFromPosition(ScaleUp(Marker.Left, False))
                    If TempTimer > 0 Then
                        Started = True
                        If Stopped Then
                            Timer_Media2.Stop()
                            ResetToStart()
                            Exit Sub
                        End If
                    End If
                    Cursor = Cursors.Default
                    Button_ChangePos.Cursor = Cursors.Hand
                    Button_ChangePos.Enabled = True
                    Exit Sub
                End If
                ' The next trigger is Counter + 1, and it fires once its time has passed;
                ' TriggersDone keeps DoAction from running twice for it. Counter moves at most one
                ' step per tick: with Counter 2 and trigger 3 at 15000, MSecs 15020 sets Counter
                ' to 3 and runs DoAction.
                If Counter < TriggerTotal Then
                    Dim ThisTime As Integer = GetTrigger(Counter + 1, 1)
                    If MSecs > ThisTime Then
                        Counter += 1
                        If Not TriggersDone(Counter) Then
                            TriggersDone(Counter) = True
                            DoAction()
                        End If
                    End If
                End If
            End If
            ' The marker moves only while its new position stays inside the scale, right of 69
            ' scaled pixels and left of EndStop.
            Dim NewPos As Integer = PositionFromTime(MSecs)
            If NewPos > ScaleUp(69, False) And NewPos < EndStop Then
                Marker.Left = NewPos
                Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
            End If
        End If
        If Started AndAlso MyStatus = "stopped" Then ResetToStart()
    End Sub

#End Region

End Class
