' Handles two jobs on the media form: undoing placed objects (the newest one or all of them) and a
' set-length mode where the user picks a start and an end point on the media timeline. Undo works
' from the ObjectList entries: it removes the matching controls, clears rows of the trigger table,
' deletes the numbered r*.mp3 recordings in FilesHome and then saves. In set-length mode,
' SetMediaLength enters the mode, the plus and minus buttons move MSecs and the marker, and
' Button_ConfirmLength_Click is pressed twice, first to fix StartPos and then EndPos. MediaLength,
' StartPos, EndPos, MSecs and the SettingMediaStart/SettingMediaEnd flags are the shared state
' that ties these steps together.
Imports System.IO
Imports CefSharp
Imports CefSharp.WinForms

Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Holds the browser playback start for the last-three-seconds preview, which is EndPos minus
    ''' 3500 ms.
    ''' </summary>
    Dim MyPos As Long
    Public Test As Boolean
    ''' <summary>
    ''' Length in milliseconds of the range being worked on; ShowFractions, SetGapType and the
    ''' pixels-per-millisecond Unit in ShowNewLength are all computed from it.
    ''' </summary>
    Dim MediaLength As Long
    ''' <summary>
    ''' Filled just before the player is muted while media loads, and written back to the player
    ''' once the length panel appears; the last-three-seconds preview falls back to 50 when it is
    ''' still zero.
    ''' </summary>
    Dim CurrentVolume As Byte ' so can be restored

    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents QuarterTime As System.Windows.Forms.Label
    Friend WithEvents HalfTime As System.Windows.Forms.Label
    Friend WithEvents ThreeQuarterTime As System.Windows.Forms.Label
    Friend WithEvents FullTime As System.Windows.Forms.Label
    Friend WithEvents SetLength_Shadow As System.Windows.Forms.Button
    Friend WithEvents Panel_SetLength As System.Windows.Forms.Panel
    Friend WithEvents Label_SetLength As System.Windows.Forms.Label
    Friend WithEvents Button_ConfirmLength As System.Windows.Forms.Button
    Friend WithEvents Button_Last3Seconds As System.Windows.Forms.Button
    Friend WithEvents FrontDoor As System.Windows.Forms.Button
    Friend WithEvents SoundPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents ShadeLeft As System.Windows.Forms.Button
    Friend WithEvents ShadeRight As System.Windows.Forms.Button


    Private Function CheckForObjectLeftOfMarker()
        ' checks whether left half of new object would extend in front of an existing object
        ' these are the only ones that a child can cover a higher (triggered) object
        Dim X As Integer = Marker.Left - ScaleUp(1, False)
        ' The probe point sits one scaled unit left of the marker and five scaled units below its
        ' top, so it lands where the left half of a new object would be.
        Dim Y As Integer = Marker.Top + ScaleUp(5, True)
        ' A point left of the timeline start counts as blocked, so the function answers True.
        If X < ScaleStart Then
            Return True ' outside of media area
        End If
        Dim LeftChild As New Point(X, Y)  ' looking if object
        Dim TheChildOnTheLeft As Object = GetChildAtPoint(LeftChild)
        ' True means some other control sits at the probe point; the base control, any control
        ' whose name contains ShowTask or FrontDoor, and empty space count as free. Names are
        ' matched by substring, so a control named, for example, "ShowTask7" also counts as free.
        If Not TheChildOnTheLeft.Name = "Object_Base" And
                InStr(TheChildOnTheLeft.Name, "ShowTask") <= 0 And
                InStr(TheChildOnTheLeft.Name, "FrontDoor") <= 0 Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Undoes the newest placed object. Its control name is the text before the first ';' of the
    ''' last ObjectList entry, so an entry "Obj4; ..." gives the key "Obj4". Which rows are cleared
    ''' depends on the trigger table and on whether another object lies in front.
    ''' </summary>
    Public Sub DeleteLastAction()
        Dim Obj As String
        ' With no trigger rows there is nothing to undo.
        If TriggerTotal = 0 Then Exit Sub
        Dim LastObjectNum As Integer = ObjectList.Items.Count - 1
        Dim LastObjectName As String = ObjectList.Items(LastObjectNum)
        Dim parts As String() = LastObjectName.Split(New Char() {";"c})
        Obj = parts(0).Trim
        ' This branch runs when column 2 of both the last and the second-last trigger rows equals
        ' 1.
        If TriggerTotal > 1 And GetTrigger(TriggerTotal, 2) = 1 And GetTrigger(TriggerTotal - 1, 2) = 1 Then
            ' older item has same X and Y meaning at least 2 items on the same place - so the last 2 must be deleted
            Dim Loop1 As Integer
            For Loop1 = 1 To 5 ' so top line of triggers can be reset
                SetTrigger(TriggerTotal, Loop1, Nothing)
                SetTrigger(TriggerTotal - 1, Loop1, Nothing)
            Next Loop1
            ' In this branch two trigger rows are cleared and TriggerTotal drops by 2, while only
            ' the newest control and list entry are removed.
            Me.Controls.RemoveByKey(Obj) ' last item deleted (most recent)
            ObjectList.Items.RemoveAt(LastObjectNum)
            TriggerTotal -= 2 ' that's the number of time lines
        Else
            ' Asks for the name of an object lying in front of the newest one; Nothing means there
            ' is none, so only one row is undone.
            Dim FrontObject As String = GetObjectInFront(Obj)
            If FrontObject = Nothing Then
                ' no shadow of last object can lay behind
                Dim Loop1 As Integer
                For Loop1 = 1 To 5 ' so top line of triggers can be reset
                    SetTrigger(TriggerTotal, Loop1, Nothing)
                Next Loop1
                Me.Controls.RemoveByKey(Obj) ' last item deleted (most recent)
                ObjectList.Items.RemoveAt(LastObjectNum)
                TriggerTotal -= 1 ' that's the number of time lines
            Else
                Dim Loop1 As Integer
                For Loop1 = 1 To 5 ' deleting both last objects
                    SetTrigger(TriggerTotal, Loop1, Nothing)
                    SetTrigger(TriggerTotal - 1, Loop1, Nothing)
                Next Loop1
                Me.Controls.RemoveByKey(Obj) ' last item and shadow deleted (most recent)
                Me.Controls.RemoveByKey(FrontObject) ' last object in front deleted
                ' The higher index is removed first so the lower index still points at the right
                ' entry; with 5 entries, index 4 goes and then index 3.
                ObjectList.Items.RemoveAt(LastObjectNum)
                ObjectList.Items.RemoveAt(LastObjectNum - 1)
                TriggerTotal -= 2 ' that's the number of time lines
            End If
        End If
        ' The player is switched to defaultA.mp3 in the application folder before any recording
        ' file is touched.
        SoundPlayer.URL = Application.StartupPath + "\defaultA.mp3"
        ' The recording name uses the zero-based list index taken before removal; with three
        ' entries the file deleted is r2.mp3. The attributes are set to Normal so a read-only file
        ' can still be deleted.
        If File.Exists(FilesHome & "r" & LastObjectNum & ".mp3") Then
            File.SetAttributes(FilesHome & "r" & LastObjectNum & ".mp3", FileAttributes.Normal)
            File.Delete(FilesHome & "r" & LastObjectNum & ".mp3")
        End If
        ' Once nothing is left, the empty state is saved and the MoveObjects buttons are reset so
        ' that a new length may be chosen; otherwise the MoveObjects dialog is closed.
        If TriggerTotal = 0 Then
            SaveFile(0) ' so this action is recorded
            MoveObjects.Button_NewLength.Enabled = True
            MoveObjects.Button_DeleteLastAction.Enabled = False
            MoveObjects.Button_DeleteAll.Enabled = False
        Else
            MoveObjects.Close()
        End If
        PlayBinned()
    End Sub

    ''' <summary>
    ''' Removes every listed control, from the last entry to the first, then clears trigger rows 1
    ''' to TriggerTotal and deletes r1.mp3 up to rN.mp3 where they exist.
    ''' </summary>
    Public Sub DeleteAll()
        If TriggerTotal = 0 Then Exit Sub
        Dim Obj As String
        For I = ObjectList.Items.Count - 1 To 0 Step -1
            Dim LastObjectName As String = ObjectList.Items(I)
            Dim parts As String() = LastObjectName.Split(New Char() {";"c})
            Obj = parts(0).Trim
            Me.Controls.RemoveByKey(Obj)
        Next

        SoundPlayer.URL = Application.StartupPath + "\defaultA.mp3"
        ' With TriggerTotal 3, rows 1 to 3 are cleared and r1.mp3, r2.mp3 and r3.mp3 are removed
        ' if present.
        For Loop1 = 1 To TriggerTotal
            For Loop2 = 1 To 5 ' so top line of triggers can be reset
                SetTrigger(Loop1, Loop2, Nothing)
            Next
            If File.Exists(FilesHome & "r" & Loop1 & ".mp3") Then
                File.SetAttributes(FilesHome & "r" & Loop1 & ".mp3", FileAttributes.Normal)
                File.Delete(FilesHome & "r" & Loop1 & ".mp3")
            End If
        Next
        ObjectList.Items.Clear()
        MoveObjects.Button_NewLength.Enabled = True
        MoveObjects.Button_DeleteLastAction.Enabled = False
        MoveObjects.Button_DeleteAll.Enabled = False
        ' TriggerTotal is zeroed before SaveFile(0), so the saved file records an empty set of
        ' actions.
        TriggerTotal = 0
        SaveFile(0) ' so this action is recorded
        PlayBinned()
    End Sub

    ''' <summary>
    ''' Looks up each listed control by name among the form's direct children only, then disposes it
    ''' (Delete True, which also clears ObjectList) or only hides it. Each entry is expected to have
    ''' a matching control, because element 0 of the search result is used.
    ''' </summary>
    Private Sub HideAll(Optional Delete As Boolean = False) ' while moving text it disappears and reappears
        If TriggerTotal = 0 Then Exit Sub
        For Loop1 = ObjectList.Items.Count - 1 To 0 Step -1
            Dim LastObjectName As String = ObjectList.Items(Loop1)
            Dim parts As String() = LastObjectName.Split(New Char() {";"c})
            Dim Obj = parts(0).Trim
            Dim aControl() As Object = Me.Controls.Find(Obj, False)
            If Delete Then
                aControl(0).Dispose()
            Else
                aControl(0).Hide()
            End If
        Next
        If Delete Then
            ObjectList.Items.Clear()
        End If
        ' Repaints at once so the hidden controls vanish before the move goes on.
        Update()
    End Sub

    ''' <summary>
    ''' Reverses HideAll without Delete by showing each listed control again, found the same way by
    ''' name.
    ''' </summary>
    Private Sub ShowAll()
        If TriggerTotal = 0 Then Exit Sub
        Dim Obj As String
        For Loop1 = ObjectList.Items.Count - 1 To 0 Step -1
            Dim LastObjectName As String = ObjectList.Items(Loop1)
            Dim parts As String() = LastObjectName.Split(New Char() {";"c})
            Obj = parts(0).Trim()
            Dim aControl() As Object = Me.Controls.Find(Obj, False)
            aControl(0).Show()
        Next
    End Sub

    Private Sub Button_Delete_Click(sender As System.Object, e As System.EventArgs) Handles Button_Delete.Click
        ' not in use
        If MSecs > StartPos Then GoStart()
        ' Rewinds to the start when the position is past StartPos, then zeroes the position.
        MSecs = 0

        ' The undo buttons are enabled only when trigger rows exist, and a new length may be
        ' chosen only when none exist.
        If TriggerTotal = 0 Then
            MoveObjects.Button_NewLength.Enabled = True
            MoveObjects.Button_DeleteLastAction.Enabled = False
            MoveObjects.Button_DeleteAll.Enabled = False
        Else
            MoveObjects.Button_NewLength.Enabled = False
            MoveObjects.Button_DeleteLastAction.Enabled = True
            MoveObjects.Button_DeleteAll.Enabled = True
        End If

        MoveObjects.Details.Hide()
        MoveObjects.Zones.Hide()
        MoveObjects.Fixed_Size_Objects.Hide()
        MoveObjects.MoveRecording.Hide()

        ' Switches MoveObjects to its deleting view, hiding its other panels, and shows it modally
        ' at a scaled size, so this handler waits until that dialog closes.
        MoveObjects.Text = GetText(109, 0, False)
        MoveObjects.IsDeleting = True
        MoveObjects.Deleting.Show()

        MoveObjects.Width = ScaleUp(340, False)
        MoveObjects.Height = ScaleUp(212, True)
        MoveObjects.Top = ScaleUp(50, True)
        MoveObjects.ShowDialog()
    End Sub

    Private Sub ShowFractions()
        ' shows time fractions while Setting length
        Dim HalfT As String

        ' Works in seconds; for example, MediaLength 90000 gives 90 s, so the minutes-and-seconds
        ' label is used.
        Dim Secs As Single = MediaLength / 1000

        If Secs < 60 Then
            Label_Seconds.Text = "0 " & GetText(237, 0, False) 'seconds
        Else
            Label_Seconds.Text = GetText(413, 0, False) ' minutes and seconds
        End If

        HalfT = SecondsToMinSec(Fix(Secs)) ' whole seconds only
        FullTime.Text = HalfT

        ' The quarter marks are truncated to whole seconds: with 90000 ms the labels read 22, 45,
        ' 67 and 90 seconds, before SecondsToMinSec formats them.
        Secs = MediaLength * 0.25 / 1000
        HalfT = SecondsToMinSec(Fix(Secs)) ' whole seconds only
        QuarterTime.Text = HalfT
        Secs = MediaLength * 0.5 / 1000
        HalfT = SecondsToMinSec(Fix(Secs)) ' whole seconds only
        HalfTime.Text = HalfT
        Secs = MediaLength * 0.75 / 1000
        HalfT = SecondsToMinSec(Fix(Secs)) ' whole seconds only
        ThreeQuarterTime.Text = HalfT

        Update()
    End Sub


    Private Sub Button_New_Click(sender As System.Object, e As System.EventArgs) Handles Button_New.Click
        ' Remembers whether the media shown before was a video, before another file is opened.
        WasVideo = IsVideo
        OpenMediaFile()
    End Sub

    ''' <summary>
    ''' Enters set-length mode by hiding the action labels, raising the shades, moving the marker to
    ''' the timeline start and rescaling for the full TotalLength. For non-IsYT media the URL is
    ''' reloaded. If fewer than five media attributes are reported, the player is muted and started
    ''' with timers and MediaLength is set to 0, so the length panel is not shown in this call.
    ''' </summary>
    Public Sub SetMediaLength()
        Button_Hide.Hide()
        ShadeLeft.BringToFront()
        ShadeRight.BringToFront()
        Label_ActionsShadow.Hide()
        Label_Actions.Hide()
        Marker.Left = ScaleStart
        Button_ChangePos.Left = ScaleStart - ScaleUp(30, False)
        GetMediaLength = True
        SettingMediaStart = True
        MediaLength = TotalLength
        ShowNewLength()

        If Not IsYT Then
            Dim MyURL As String = MyPlayer.URL
            ' Clearing the URL and assigning it again makes the player load the same media anew.
            MyPlayer.URL = Nothing
            MyPlayer.URL = MyURL
            If MyPlayer.currentMedia.attributeCount < 5 Then    ' is Flash player not working?
                ShowRequest(GetText(169, 0, False), "&OK", "", "", False, 0)
                MediaLength = 0
                CurrentVolume = MyPlayer.settings.volume
                MyPlayer.settings.volume = 0
                If AMPlayerRun = False Then
                    Timer_PlayerLoading.Start()
                    Dim ptr As String = Environment.OSVersion.ToString
                    ' When the OS version string contains "6.0", a second text is appended to the
                    ' loading message.
                    If InStr(ptr, "6.0") > 0 Then
                        Label_ShowMessage.Text = GetText(275, 0, False) & " " & GetText(275, 1, False)
                    Else
                        Label_ShowMessage.Text = GetText(275, 0, False)
                    End If
                    Label_ShowMessage_Shadow.Width = Label_ShowMessage.Width
                    Label_ShowMessage_Shadow.Height = Label_ShowMessage.Height
                    Label_ShowMessage.Show()
                    Label_ShowMessage_Shadow.Show()
                    Update()
                    Started = True
                End If
                Timer_Media.Start()
                MyPlayer.Ctlcontrols.play()
            Else
                MediaLength = TotalLength
            End If
        End If
        ' IsYT media always goes on to the length panel; other media only when a length was
        ' obtained.
        If IsYT Or MediaLength > 0 Then
            SetGapType()
            StartPos = 0
            ' The starting range is the whole media, from 0 to MediaLength.
            EndPos = MediaLength
            ShowFractions()
            MoveObjects.Close()
            ShadeLeft.Width = 0
            Panel_SetLength.Show()
            SetLength_Shadow.Show()
            SettingMediaStart = True
            ShowRequest(GetText(239, 0, False), "&OK", "", "", False, 0)
            If Not IsYT Then
                MyPlayer.Ctlcontrols.stop()
                MyPlayer.settings.volume = CurrentVolume
            End If
            ' The marker goes back to the scaled 70 left edge, the same value ShowNewLength stores
            ' in ScaleStart.
            Marker.Left = ScaleUp(70, False)
            Button_ChangePos.Left = ScaleUp(40, False)
            DisableButtons()
            DisableMediaButtons()
            Update()
        End If
    End Sub

    ''' <summary>
    ''' Ranks the length in three bands: above 60000 ms gives 3, 30001 to 60000 gives 2, and
    ''' anything else gives 1. For example, 45000 gives 2, exactly 60000 gives 2 and exactly 30000
    ''' gives 1.
    ''' </summary>
    Private Sub SetGapType()
        If MediaLength > 60000 Then
            GapType = 3
        ElseIf MediaLength > 30000 And MediaLength < 60001 Then
            GapType = 2
        Else
            GapType = 1
        End If

    End Sub

    Private Sub Button_Plus10_Click(sender As System.Object, e As System.EventArgs) Handles Button_Plus10.Click
        Buttons_Plus(10)
    End Sub
    Private Sub Button_Plus1_Click(sender As System.Object, e As System.EventArgs) Handles Button_Plus1.Click
        Buttons_Plus(1)
    End Sub

    Private Sub Button_Plus0_5_Click(sender As System.Object, e As System.EventArgs) Handles Button_Plus0_5.Click
        Buttons_Plus(0.5)
    End Sub

    ''' <summary>
    ''' Moves MSecs forward by TheUnit seconds, never past TotalLength minus 10000. With TotalLength
    ''' 120000 the cap is 110000: from 105000 a ten-second step is clamped to 110000, and at 110000
    ''' the button only beeps.
    ''' </summary>
    Private Sub Buttons_Plus(TheUnit As Single)
        Button_Hide.Hide()
        Dim MaxTime As Integer = TotalLength - 10000

        If MSecs >= MaxTime Then
            Beep()
        Else
            ' 0.5 becomes 500 ms; the step is converted to an Integer.
            Dim Step1 As Integer = TheUnit * 1000
            Dim Temp As Integer = MSecs + Step1
            If Temp >= MaxTime Then
                MSecs = MaxTime
            Else
                MSecs = Temp
            End If

            ' The browser seek takes milliseconds, while the Windows Media Player position is in
            ' seconds, hence the division by 1000. The media player also plays with AutoStop and
            ' the media timer running.
            If IsYT Then
                Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'seek'," & MSecs & ");")
                SetNewPos()
            Else
                AutoStop = True
                Timer_Media.Start()
                MyPlayer.Ctlcontrols.currentPosition = MSecs / 1000
                MyPlayer.Ctlcontrols.play()
            End If
            Marker.Left = PositionFromTime(MSecs)
            Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
        End If
    End Sub

    ''' <summary>
    ''' Moves MSecs back by TheUnit seconds. While the start is being set, the floor is 80 ms and
    ''' anything at or below it snaps to 0; otherwise the floor is 20000 ms, and a position of 0
    ''' first jumps to TotalLength minus 1000.
    ''' </summary>
    Private Sub Buttons_Minus(TheUnit As Single)
        Button_Hide.Hide()
        Dim MinTime As Integer
        If SettingMediaStart Then
            MinTime = 80
        Else
            MinTime = 20000
            If MSecs = 0 Then MSecs = TotalLength - 1000
        End If

        If MSecs <= MinTime Then
            If SettingMediaStart Then
                MSecs = 0
            Else
                MSecs = MinTime
            End If
            Beep()
        Else
            ' Example: setting the start at 5000 ms, a ten-second step gives -5000, which snaps to
            ' 0. Setting the end at 25000 ms, the same step gives 15000, which is raised to 20000.
            Dim Step1 As Integer = TheUnit * 1000
            Dim Temp As Integer = MSecs - Step1
            If SettingMediaStart Then
                If Temp <= MinTime Then
                    MSecs = 0
                Else
                    MSecs = Temp
                End If
            Else
                If Temp <= MinTime Then
                    MSecs = MinTime
                Else
                    MSecs = Temp
                End If
            End If

            If IsYT Then
                Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'seek'," & MSecs & ")")
                SetNewPos()
            Else
                AutoStop = True
                Timer_Media.Start()
                MyPlayer.Ctlcontrols.currentPosition = MSecs / 1000
                MyPlayer.Ctlcontrols.play()
            End If
            Marker.Left = PositionFromTime(MSecs)
            Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
        End If
    End Sub

    ''' <summary>
    ''' Shades the timeline between the timeline start and the marker while the start is set, and
    ''' between the marker and the scaled 737 edge while the end is set. For example, Marker.Left
    ''' 200 with ScaleStart 70 gives a left shade 130 wide.
    ''' </summary>
    Private Sub SetNewPos() ' in set length mode or set start or end of recording when pasing buttons or clicked
        ' sets background color of scaleline
        Marker.Left = PositionFromTime(MSecs)
        Dim Temp As Integer = Marker.Left
        Temp = Temp - ScaleStart
        If SettingMediaStart Then
            ShadeLeft.Width = Temp
            ShadeLeft.Show()
        ElseIf SettingMediaEnd Then
            ShadeRight.Left = Marker.Left
            ShadeRight.Width = ScaleUp(737, False) - Marker.Left
            ShadeRight.Show()
        End If
    End Sub


    Private Sub Button_Minus10_Click(sender As System.Object, e As System.EventArgs) Handles Button_Minus10.Click
        Buttons_Minus(10)
    End Sub

    Private Sub Button_Minus1_Click(sender As System.Object, e As System.EventArgs) Handles Button_Minus1.Click
        Buttons_Minus(1)
    End Sub

    Private Sub Button_Minus0_5_Click(sender As System.Object, e As System.EventArgs) Handles Button_Minus0_5.Click
        Buttons_Minus(0.5)
    End Sub

    Private Sub ShowNewLength()
        ' Unit is pixels per millisecond over the scaled 657 pixel timeline; 65700 ms on an
        ' unscaled timeline gives 0.01 pixels per millisecond.
        Unit = ScaleUp(657, False) / MediaLength
        ScaleStart = ScaleUp(70, False)
        SetGapType()
        ShowFractions()
    End Sub

    ''' <summary>
    ''' Runs in two stages, told apart by the text of Label_SetLength. In the first stage the answer
    ''' to the request decides the path: one answer fixes StartPos and jumps straight to the second
    ''' stage through PerformClick. The other fixes StartPos, moves to the end and sets
    ''' SettingMediaEnd so that the end can be chosen.
    ''' </summary>
    Private Sub Button_ConfirmLength_Click(sender As System.Object, e As System.EventArgs) Handles Button_ConfirmLength.Click
        If Label_SetLength.Text = GetText(100, 0, False) Then
            Dim BT As String = ShowRequest(GetText(217, 1, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            If BT = GetText(180, 0, False) Then
                StartPos = MSecs
                ' MSecs is zeroed here, so the second stage that follows sets EndPos to
                ' TotalLength.
                MediaLength = TotalLength - MSecs
                MSecs = 0
                Label_SetLength.Text = GetText(149, 0, False) ' Set the end point of the recording
                Sleep(500)
                ' Clicking again with the changed label text runs the end-confirm stage at once.
                Button_ConfirmLength.PerformClick()
                Cursor = Cursors.Default
                Exit Sub
            Else
                StartPos = MSecs
                Label_SetLength.Text = GetText(149, 0, False) ' Set the end point of the recording
                SettingMediaStart = False
                ShadeLeft.Width = 0
                ShadeLeft.Hide()
                Button_Last3Seconds.Show()
                Update()
                ShowRequest(GetText(456, 0, False), "&OK", "", "", False, 0)
                If Not IsYT Then
                    GoEnd()
                Else
                    ' On the browser path the end point is first placed 2000 ms before the end,
                    ' with the marker at the scaled 680 position.
                    MSecs = TotalLength - 2000
                    Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'seek'," & MSecs & ");")
                    Marker.Left = ScaleUp(680, False)
                    Button_ChangePos.Left = ScaleUp(650, False)
                    ShadeRight.Left = Marker.Left
                    ShadeRight.Width = ScaleUp(737, False) - Marker.Left
                    ShadeRight.Show()
                End If
                SettingMediaEnd = True
            End If
        Else
            ' An MSecs of 0 means no end was chosen, so the full TotalLength is used.
            If MSecs <> 0 Then EndPos = MSecs Else EndPos = TotalLength
            GetMediaLength = False
            SettingMediaStart = False
            SettingMediaEnd = False
            Button_Last3Seconds.Hide()

            ShadeLeft.SendToBack()
            ShadeRight.SendToBack()
            ShadeLeft.Hide()
            ShadeRight.Hide()
            ShadeLeft.Width = 0
            ShadeRight.Width = 0

            ' For example, start 5000 and end 65000 give MediaLength 60000, which SetGapType then
            ' ranks as 2.
            MediaLength = EndPos - StartPos
            If IsYT Then
                Browser.ExecuteScriptAsync("tbfunction_pgTBObjSet('sharedActions', 'setEndPos'," & EndPos & " );")
                Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'stop');")
                ShowButtonHide(True)
            End If
            ShowNewLength()
            Panel_SetLength.Hide()
            SetLength_Shadow.Hide()
            If Not IsYT Then
                Timer_Media.Stop()
            Else
                Timer_Media2.Stop()
            End If

            If Not IsYT Then MyPlayer.Ctlcontrols.stop()  ' sets to start of recording
            Cursor = Cursors.Default
            Button_ChangePos.Cursor = Cursors.Hand
            If AllowGoEnd Then Button_GoEnd.Enabled = True
            Button_Play.Enabled = True
            Button_GoStart.Enabled = True
            Button_Pause.Enabled = False
            Marker.Left = ScaleUp(70, False)
            Button_ChangePos.Left = ScaleUp(40, False)
            ' When FLV is set, FromStart is flagged instead of seeking to StartPos.
            If Not FLV Then
                If Not IsYT Then
                    MyPlayer.Ctlcontrols.currentPosition = StartPos / 1000
                Else
                    Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'currentTime'," & StartPos & ")")
                End If
            Else
                FromStart = True
            End If
            ResetToStart()
            ' Saves after ResetToStart, so the new range is stored.
            SaveFile(0)
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Copies NewFileName into MediaHome with the standard Windows copy dialogs shown. On any
    ''' exception it shows a message and deletes the FilesHome folder.
    ''' </summary>
    Private Sub BackgroundWorkerCopyFile_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorkerCopyFile.DoWork
        Dim ShowUI As FileIO.UIOption
        ShowUI = FileIO.UIOption.AllDialogs
        Try
            FileIO.FileSystem.CopyFile(NewFileName, MediaHome, ShowUI)
        Catch ex As Exception
            MsgBox("Error: The file was not copied.")
            Directory.Delete(FilesHome)
        End Try
    End Sub

    ''' <summary>
    ''' Previews the last three seconds before EndPos. The media player path only starts if nothing
    ''' is playing, restoring the volume and seeking to EndPos minus 3000 ms in seconds; for EndPos
    ''' 65000 that is 62 s. The browser path starts 3500 ms early instead, at 61500, and plays up to
    ''' TotalLength.
    ''' </summary>
    Private Sub Button_Last3Seconds_Click(sender As System.Object, e As System.EventArgs) Handles Button_Last3Seconds.Click
        EndPos = TimeFromPosition(Marker.Left)    ' not required, because every time the screen is paused EndPos is set
        If Not IsYT Then
            If MyPlayer.playState <> WMPLib.WMPPlayState.wmppsPlaying Then
                If CurrentVolume = 0 Then CurrentVolume = 50
                MyPlayer.settings.volume = CurrentVolume
                ' This local StartPos hides the form's StartPos field, so the stored start point
                ' is not changed here.
                Dim StartPos = CDbl(EndPos - 3000) / 1000
                MyPlayer.Ctlcontrols.currentPosition = StartPos
                MyPlayer.Ctlcontrols.play()
                Started = True
                Timer_Media.Start()
            End If
        Else
            Stopped = False
            AutoStop = False   ' so that VB order does not interfere
            ' When the right shade is already shown, its left edge defines the end point;
            ' otherwise the shade is drawn from the marker.
            If ShadeRight.Visible Then
                EndPos = TimeFromPosition(ShadeRight.Left)
            Else
                EndPos = TimeFromPosition(Marker.Left) ' not required, because every time the screen is paused EndPos is set
                ShadeRight.Left = Marker.Left
                ShadeRight.Width = ScaleUp(737, False) - Marker.Left
                ShadeRight.Show()
            End If
            MyPos = EndPos - 3500   ' so video stops a bit before stop time
            MSecs = MyPos   ' so screen is redrawn
            Browser.ExecuteScriptAsync("tbfunction_pgTBObjSet('sharedActions', 'play3Secs');")
            Timer_Media2.Start()
            Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'playBetween','" & MyPos & "," & TotalLength & "');")
        End If
    End Sub

    ''' <summary>
    ''' Shows a notice, then lets the user pick any file, starting in OpenPersoFolder, and passes it
    ''' to AddDoc if the user confirms.
    ''' </summary>
    Private Sub Button_Documents_Click(sender As Object, e As EventArgs) Handles Button_Documents.Click
        ShowRequest(GetText(282, 1, False), "OK", "", "", False, 0)
        OpenFileDialog1.Filter = GetText(283, 1, False) & " (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = OpenPersoFolder
        Dim Answer As DialogResult = OpenFileDialog1.ShowDialog
        If Answer = DialogResult.OK Then
            AddDoc(OpenFileDialog1.FileName)
        End If
    End Sub

    ''' <summary>
    ''' A document for the students is copied into the exercise folder, where it goes with the
    ''' exercise.
    ''' </summary>
    Private Sub AddDoc(ByVal FilePath As String)
        ' The target is FilesHome joined directly with the file name, and a file of the same name
        ' is overwritten.
        File.Copy(FilePath, FilesHome & Path.GetFileName(FilePath), True)
    End Sub

    Private Sub Button_Reception_Click(sender As System.Object, e As System.EventArgs) Handles Button_Reception.Click
        ' In test mode the position is reset to the start before SaveFile(5) runs.
        If Test Then ResetToStart()
        SaveFile(5)
    End Sub
End Class
