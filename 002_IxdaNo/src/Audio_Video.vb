' Builds an exercise's trigger table while the author steps through an audio or video track. Each
' action type (zone, photo, timed pause, recordings, writing) stores a start time and a type code
' in Triggers, places a coloured object on the timeline at the Marker, and lists the object in
' ObjectList. Most actions run in steps: the A step opens the trigger and shows Pad or a prompt, a
' B step resumes the player or finishes the object, and a C step closes a zone at the Marker.
' After each step, ChooseNextAction1/2 set ReplyNo, which leads on to RecordingDetails,
' WritingDetails or ExplainAndRestart. Counter, TriggerNo, ActionCode, MSecs and ObjectLeft are
' shared across these steps, so they must run in this order.
Imports CefSharp
Imports CefSharp.WinForms
Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counter is the number of the latest trigger made and TriggerNo the one being filled in.
    ''' ReplyNo is read just after ChooseNextAction1 or ChooseNextAction2 returns.
    ''' </summary>
    Public TriggerNo, ReplyNo, Counter As Byte
    Public FromStart As Boolean
    Public IsYT As Boolean
    ''' <summary>
    ''' MSecs is the media position in milliseconds that new triggers take as their start time
    ''' (field 1).
    ''' </summary>
    Dim MSecs, RecordingLength As Long
    ''' <summary>
    ''' The Marker's left edge when a zone or recording began; object widths are later measured as
    ''' Marker.Left minus this value.
    ''' </summary>
    Dim ObjectLeft As Integer
    Dim TriggerTotal As Byte
    ''' <summary>
    ''' Set to -1 before every StartUnlimitedRecord call in this file.
    ''' </summary>
    Dim TimesAllowed As SByte
    ' The action being set: 0 none, else the trigger type 1-7 (4 while a model answer is recorded).
    Dim ActionCode As Byte
    Dim Preview, Recording, SkipTrigger, UseABoolean, Saved As Boolean
    ' A one-shot request from the Ctrl key to stop the player at the marker (see Audio_Video_KeyDown).
    Dim StopPlayer As Boolean
    ' Set once the player has played for the first time.
    Dim AMPlayerRun As Boolean
    ' Set once the page in the browser reports that it is ready.
    Dim PlayerReady As Boolean
    ' Environment.TickCount deadlines (0 = none) and countdown times.
    Dim StartActivityTime, StopActivityTime, StartTime, MyStartTime, PauseStart As Long
    Dim TimeAllowed As Integer
    Dim ClosedDoorSize As Integer
    ' 1 plays the recording, 2 plays a timed recording, 3 converts it to MP3 (BackgroundWorker_PlayRecord).
    Dim TaskNo As Byte
    Dim MediaButtonState(3) As Boolean
    ' Up to 99 triggers of five fields each (see GetTrigger and SetTrigger).
    Dim Triggers(99, 4) As String
    Dim MyTitle, HoldAuthor, ExType As String
    Dim JSRes2 As Object
    Friend WithEvents Marker As Button
    Friend WithEvents Button_ChangePos As Button
    Friend WithEvents ColorToUse As Button
    Friend WithEvents Button_StopRecord As Button
    Friend WithEvents Button_PauseRecord As Button
    Friend WithEvents StartMarker As Button
    Friend WithEvents ObjectList As ListBox
    Friend WithEvents MyPlayer As AxWMPLib.AxWindowsMediaPlayer
#Region "ACTIONS 1-10"
#Region "Action 1 - Stop"
    Private Sub Action1A()
        ' A zone starts at the marker. Its text (field 3) is shown while the zone plays; Pad stores it
        ' and goes on through Timer_Action to Action1B.
        ActionCode = 1
        ' Incrementing Counter and copying it gives a fresh TriggerNo. Field 1 gets the start time
        ' and field 2 the type code.
        Counter += 1
        TriggerNo = Counter
        SetTrigger(TriggerNo, 1, MSecs)
        SetTrigger(TriggerNo, 2, 1)

        ObjectLeft = Marker.Left
        ' StartMarker stays at the zone's start until Action1C hides it and parks it back at
        ' ScaleUp(60).
        StartMarker.Left = ObjectLeft
        StartMarker.BringToFront()
        StartMarker.Show()
        Pad.TextBox_Request.Text = GetText(76)
        Pad.TextItem = 3
        Pad.ModifyingText2 = True
        Pad.Top = ScaleUp(250, True)
        Pad.Height = ScaleUp(466, True)
        Pad.Opacity = 1
        ' ShowDialog is modal, so this routine waits until Pad closes.
        Pad.ShowDialog()
    End Sub
    Private Sub Action1B()
        ' The media plays on until the end of the zone is marked with StopPlayer (Action1C).
        TriggerTotal = Counter

        ShowRequest(GetText(170), "&OK")
        ' Playback resumes with FromStart False, so the author can mark the end of the zone with
        ' StopPlayer.
        FromStart = False
        StartPlayer()
    End Sub
    Private Sub Action1C()
        Dim TheName As String
        Dim ObjectWidth As Integer
        ' The zone length must be worked out before Counter moves on. For example, if trigger 3
        ' started at 5000 ms and MSecs is 12000, trigger 3 gets 7000 in field 4, trigger 4 starts
        ' at 12000, and the object is named "3$4".
        Dim MyPosInTime As Integer = MSecs - GetTrigger(TriggerNo, 1)  'Save this value in trigger after the new value is set
        Counter += 1
        TriggerNo = Counter
        TriggerTotal = Counter
        SetTrigger(TriggerNo - 1, 4, MyPosInTime)
        SetTrigger(TriggerNo, 1, MSecs)
        'Make the object here
        ColorToUse.BackColor = Color.FromArgb(255, 255, 64)
        ObjectWidth = Marker.Left - ObjectLeft
        TheName = TriggerNo - 1 & "$" & TriggerNo
        ' MakeObject with False and a width draws the zone object, which is listed with an "R"
        ' prefix. Objects drawn at a single position are listed with "F".
        MakeObject(False, TheName, ObjectLeft, Nothing, ObjectWidth)
        ObjectList.Items.Add("R" & TheName & ";;;")
        StartMarker.Hide()
        StartMarker.Left = ScaleUp(60)


        ChooseNextAction1()
        Dim TF As Boolean = False
        ' Replies 0 and 1 turn the new trigger into another type 1 trigger at the zone's end, then
        ' restart.
        If ReplyNo = 1 Or ReplyNo = 0 Then
            ReplyNo = 0
            SetTrigger(TriggerNo, 2, 1)
            ExplainAndRestart()
        ElseIf ReplyNo = 2 Then
            ReplyNo = 0
            Dim MyAns As String = ""
            ' The loop runs until the reply is a whole number of at least 1. OrElse tests IsWhole
            ' first, so the string is compared with 1 only when it is whole. A confirmed cancel
            ' restarts and leaves.
            While TF = False
                MyAns = ShowAsk(GetText(248), GetText(334))
                If MyAns = Nothing Or MyAns = "Cancel" Then
                    MyAns = ShowRequest(GetText(294), GetText(190), GetText(180))
                    If MyAns = GetText(190) Then ExplainAndRestart() : Exit Sub
                    TF = False
                Else
                    If IsWhole(MyAns) = False OrElse MyAns < 1 Then
                        TF = False
                    Else
                        TF = True
                    End If
                End If
            End While
            ' With reply 2, the new trigger becomes a type 2 pause at the zone's end. Its length
            ' is stored in milliseconds: 4 seconds gives 4000.
            SetTrigger(TriggerNo, 1, MSecs)
            SetTrigger(TriggerNo, 2, 2)
            SetTrigger(TriggerNo, 3, MyAns * 1000)
            Dim TheName2 As String = "p" & TriggerNo
            ColorToUse.BackColor = Color.FromArgb(255, 191, 255)
            MakeObject(True, TheName2, Marker.Left, GetText(200))
            ObjectList.Items.Add("F" & TheName2 & ";;;")
            ' These two calls order the pause object against the zone object it follows.
            SetObjectBehind("R" & TheName, "F" & TheName2)
            SetObjectInFront("F" & TheName2, "R" & TheName)
            ExplainAndRestart()

        ElseIf ReplyNo = 3 Then
            ' Replies 3 and 4 pass the zone object's name on, so the next object can be layered
            ' against it.
            RecordingDetails("R" & TheName)
        ElseIf ReplyNo = 4 Then
            WritingDetails("R" & TheName)


        End If
    End Sub
#End Region
#Region "Action 2 - Photo"
    Private Sub Action2A()
        'This is for a photo 
        ActionCode = 2
        Counter += 1
        TriggerNo = Counter
        SetTrigger(TriggerNo, 1, MSecs)
        SetTrigger(TriggerNo, 2, 2)

        ObjectLeft = Marker.Left
        StartMarker.Left = ObjectLeft
        StartMarker.BringToFront()
        StartMarker.Show()

        ' Pad edits text item 5 here, where Action1A uses item 3.
        Pad.TextBox_Request.Text = GetText(76) 'Duration of Photo
        Pad.TextItem = 5
        Pad.ModifyingText2 = True
        Pad.Top = ScaleUp(250, True)
        Pad.Height = ScaleUp(466, True)
        Pad.Opacity = 1
        Pad.ShowDialog()
    End Sub
    ''' <summary>
    ''' Asks for the photo's display time in seconds. A confirmed cancel deletes the .rtf file
    ''' stored under this trigger number before restarting.
    ''' </summary>
    Public Sub Action2B()
        Dim TF As Boolean = False
        Dim TheName As String = "p" & TriggerNo
        Dim MyAns As String = ""
        While TF = False
            MyAns = ShowAsk(GetText(248), GetText(334))
            If MyAns = Nothing Or MyAns = "Cancel" Then
                MyAns = ShowRequest(GetText(302), GetText(190), GetText(180))
                If MyAns = GetText(190) Then
                    Dim MyPhotoFile As String = FilesHome & "#" & TriggerNo & ".rtf"
                    If IO.File.Exists(MyPhotoFile) = True Then
                        ' Attributes are reset to Normal first, because File.Delete fails on a
                        ' read-only file.
                        IO.File.SetAttributes(MyPhotoFile, IO.FileAttributes.Normal)
                        IO.File.Delete(MyPhotoFile)
                    End If
                    ExplainAndRestart() : Exit Sub
                End If
                TF = False
            Else
                If IsWhole(MyAns) = False OrElse MyAns < 1 Then
                    TF = False
                Else
                    TF = True
                End If
            End If
        End While
        ColorToUse.BackColor = Color.FromArgb(255, 191, 255)
        MakeObject(True, TheName, Marker.Left, GetText(200))
        StartMarker.Hide()
        StartMarker.Left = ScaleUp(60)
        ' The seconds are stored as milliseconds in field 3, e.g. 5 gives 5000.
        SetTrigger(TriggerNo, 3, MyAns * 1000)
        TriggerTotal += 1
        ObjectList.Items.Add("F" & TheName & ";;;")
        SetDuration("F" & TheName, 3)

        ChooseNextAction2()
        ' ActionCode is cleared before restarting, so no action stays in progress.
        If ReplyNo = 1 Or ReplyNo = 0 Then
            ActionCode = 0
            ExplainAndRestart()
        ElseIf ReplyNo = 2 Then
            'They want to do a recording
            RecordingDetails("F" & TheName)

        ElseIf ReplyNo = 3 Then
            'They want to write something
            WritingDetails("F" & TheName)
        End If


    End Sub
#End Region
#Region "ACTION 3 - Unlimited Length Audio Recording"
    Private Sub Action3A()
        ActionCode = 3
        Counter += 1
        TriggerNo = Counter
        ObjectLeft = Marker.Left
        StartMarker.Left = ObjectLeft
        SetTrigger(TriggerNo, 1, MSecs)
        SetTrigger(TriggerNo, 2, 3)
        StartMarker.BringToFront()
        StartMarker.Show()
        ' A yes answer opens Pad to set a maximum length. Otherwise recording starts at once
        ' through StartUnlimitedRecord.
        Dim MyAns As String = ShowRequest(GetText(292), GetText(190), GetText(180))
        If MyAns = GetText(190) Then
            'Display screen here to choose the loops for this
            Pad.TextBox_Request.Text = GetText(76) 'Maximum length
            Pad.TextItem = 5
            Pad.ModifyingText2 = True
            Pad.NoConfirmation = True
            Pad.Top = ScaleUp(250, True)
            Pad.Height = ScaleUp(466, True)
            Pad.Opacity = 1
            Pad.ShowDialog()
        Else
            TimesAllowed = -1
            StartUnlimitedRecord()
        End If

    End Sub
    ''' <summary>
    ''' The parameter hides the RecordingLength field and is added to MSecs, so it is a length in
    ''' milliseconds.
    ''' </summary>
    Private Sub Action3B(RecordingLength As Integer)
        TriggerNo = Counter
        TriggerTotal = Counter
        SetTrigger(TriggerNo, 4, RecordingLength) 'Used to indicate the length (unless it's too long and we'lll work it out according to the marker here.

        ColorToUse.BackColor = Color.FromArgb(255, 191, 255)
        'Need to make the object then
        Dim TheName As String
        Dim ObjectWidth As Integer

        ' The object runs to the recording's end only if that end is left of ScaleUp(727);
        ' otherwise it stops at ScaleUp(720). For example, ObjectLeft 200 with the end at 500
        ' gives a width of 300.
        If PositionFromTime(MSecs + RecordingLength) < ScaleUp(727) Then
            ObjectWidth = PositionFromTime(MSecs + RecordingLength)
            ObjectWidth = ObjectWidth - ObjectLeft
        Else
            ObjectWidth = ScaleUp(720) - ObjectLeft
        End If

        ' Unlike a zone's "a$b" name, this object takes only its own trigger number.
        TheName = TriggerNo
        MakeObject(False, TheName, ObjectLeft, Nothing, ObjectWidth)
        ObjectList.Items.Add("R" & TheName & ";;;")
        StartMarker.Hide()
        StartMarker.Left = ScaleUp(60)

        Button_ChangePos.BringToFront()
        Marker.BringToFront()
        If IsYT = False Then
            ' The media player takes seconds, so 15000 ms becomes 15. The browser page is given
            ' the millisecond value unchanged.
            MyPlayer.Ctlcontrols.currentPosition = (MSecs + RecordingLength) / 1000
        Else
            Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'currentTime'," & MSecs + RecordingLength & ")")
        End If
        ' The Marker jumps to the recording's end, so any next object starts there.
        Marker.Left = PositionFromTime(MSecs + RecordingLength)
        ChooseNextAction2()

        If ReplyNo = 1 Or ReplyNo = 0 Then
            ExplainAndRestart()

        ElseIf ReplyNo = 2 Then
            ' MSecs is re-read from the Marker, so RecordingDetails stores its trigger start at
            ' the recording's end.
            MSecs = TimeFromPosition(ScaleUp(Marker.Left))
            ' Button_ChangePos is kept 30 scaled units left of the Marker.
            Button_ChangePos.Left = Marker.Left - ScaleUp(30)
            RecordingDetails("R" & TheName)

        ElseIf ReplyNo = 3 Then

            Button_ChangePos.Left = Marker.Left - ScaleUp(30)
            WritingDetails("R" & TheName)
        End If
    End Sub


#End Region
#Region "Action 6 - Timed Audio recording"
    Private Sub Action6A()
        ActionCode = 6
        Counter += 1
        TriggerNo = Counter
        SetTrigger(TriggerNo, 1, MSecs)
        SetTrigger(TriggerNo, 2, 6)

        ObjectLeft = Marker.Left
        StartMarker.Left = ObjectLeft
        StartMarker.BringToFront()
        StartMarker.Show()
        ' Follows Action3A, but with type code 6.
        Dim MyAns As String = ShowRequest(GetText(292), GetText(190), GetText(180))
        If MyAns = GetText(190) Then
            'Display screen here to choose the loops for this
            Pad.TextBox_Request.Text = GetText(76) 'Maximum Time
            Pad.TextItem = 5
            Pad.ModifyingText2 = True
            Pad.NoConfirmation = True
            Pad.Top = ScaleUp(250, True)
            Pad.Height = ScaleUp(466, True)
            Pad.Opacity = 1
            Pad.ShowDialog()
        Else
            TimesAllowed = -1
            StartUnlimitedRecord()
        End If
    End Sub
    ''' <summary>
    ''' Unlike Action3B, this only records the length in field 4 and draws a single-position object
    ''' at the Marker, without seeking the player.
    ''' </summary>
    Private Sub Action6B(RecordingLength As Integer)
        Dim MyName As String = "p" & TriggerNo
        SetTrigger(TriggerNo, 4, RecordingLength)
        ColorToUse.BackColor = Color.FromArgb(64, 255, 255)
        MakeObject(True, MyName, Marker.Left, GetText(200))

        StartMarker.Hide()
        StartMarker.Left = ScaleUp(60)
        TriggerTotal += 1
        ObjectList.Items.Add("F" & MyName & ";;;")

        ChooseNextAction2()
        If ReplyNo = 1 Or ReplyNo = 0 Then
            ActionCode = 0
            ExplainAndRestart()

        ElseIf ReplyNo = 2 Then
            RecordingDetails("F" & MyName)

        ElseIf ReplyNo = 3 Then
            WritingDetails("F" & MyName)
        End If
    End Sub
#End Region
#Region "Action 7 - Recording"
    Private Sub action7A()
        ActionCode = 7
        Counter += 1
        TriggerNo = Counter
        SetTrigger(TriggerNo, 1, MSecs)
        SetTrigger(TriggerNo, 2, 7)


        ObjectLeft = Marker.Left
        StartMarker.Left = ObjectLeft
        StartMarker.BringToFront()
        StartMarker.Show()
        ' A yes answer opens Pad for text item 3. Otherwise the routine goes straight on to
        ' Action7B.
        Dim MyAns As String = ShowRequest(GetText(291), GetText(190), GetText(180))
        If MyAns = GetText(190) Then
            Pad.TextBox_Request.Text = GetText(76)
            Pad.TextItem = 3
            Pad.ModifyingText2 = True
            Pad.Top = ScaleUp(250, True)
            Pad.Height = ScaleUp(466, True)
            Pad.Opacity = 1
            Pad.ShowDialog()
        Else
            Action7B()
        End If
    End Sub
    Private Sub Action7B()
        TriggerTotal = Counter

        ShowRequest(GetText(170), "&OK")
        FromStart = False
        StartPlayer()
    End Sub
    ''' <summary>
    ''' MyMilPos has no type, so it is an Object. It plays the part that MSecs plays in Action1C,
    ''' but the new trigger's start time is left for RecordingDetails to set from MSecs.
    ''' </summary>
    Private Sub Action7C(MyMilPos)
        Dim MyPosInTime As Integer = MyMilPos - GetTrigger(TriggerNo, 1)  'Save this value in trigger after the new value is set
        Counter += 1
        TriggerNo = Counter
        TriggerTotal = Counter
        SetTrigger(TriggerNo - 1, 4, MyPosInTime)

        'Make the object here
        ColorToUse.BackColor = Color.FromArgb(191, 191, 255)
        Dim TheName As String
        Dim ObjectWidth As Integer = Marker.Left - ObjectLeft
        TheName = TriggerNo - 1 & "$" & TriggerNo
        MakeObject(False, TheName, ObjectLeft, Nothing, ObjectWidth)
        ObjectList.Items.Add("R" & TheName & ";;;")
        StartMarker.Hide()
        StartMarker.Left = ScaleUp(60)

        Button_ChangePos.BringToFront()
        Marker.BringToFront()

        ' No next-action choice is offered; a type 7 zone always goes on to a recording.
        RecordingDetails("R" & TheName)


    End Sub
#End Region
#End Region
#Region "RECORDING AND WRITING DETAILS"
    ''' <summary>
    ''' Adds a type 4 recording trigger linked to the object named TheName, then optionally starts
    ''' recording at once.
    ''' </summary>
    Private Sub RecordingDetails(TheName As String)
        'WE GET HERE FOR WAV, MP4 AND JPEG
        If ActionCode > 1 And ActionCode <> 3 And ActionCode <> 7 Then  'ActionCode 1 = first trigger
            Counter += 1
            TriggerNo = Counter
            Marker.Left += ScaleUp(10)
        End If
        If ActionCode <> 3 Then
            SetTrigger(TriggerNo, 1, MSecs)
        Else
            Counter += 1
            TriggerNo = Counter
            SetTrigger(TriggerNo, 1, MSecs)
        End If
        If ActionCode = 7 Then
            ' For code 7, the Marker moves to the right edge of the zone object, found by name
            ' among the form's direct controls.
            Dim MyCon() = Me.Controls.Find(TheName, False)
            Marker.Left = MyCon(0).Left + MyCon(0).Width
        End If
        SetTrigger(TriggerNo, 2, 4)
        Dim TheName2 As String = "r" & TriggerNo
        Dim TheMenu As String = GetText(119)
        ' The label is the first six characters of text 119. In French, each "i" becomes ".".
        TheMenu = TheMenu.Substring(0, 6)
        If DefaultLanguage = "FRANÇAIS" Then TheMenu = TheMenu.Replace("i", ".")
        ColorToUse.BackColor = Color.FromArgb(64, 255, 64)
        MakeObject(True, TheName2, Marker.Left, TheMenu)
        ObjectList.Items.Add("F" & TheName2 & ";;;")
        SetDuration("F" & TheName2, 3)

        Button_ChangePos.BringToFront()
        Marker.BringToFront()
        SetObjectBehind(TheName, "F" & TheName2)
        SetObjectInFront("F" & TheName2, TheName)

        ' Field 5 takes an optional whole count of at least 1, offered with "1" as the default. A
        ' confirmed cancel leaves the loop without storing field 5.
        Dim MyAns As String = ShowRequest(GetText(296), GetText(190), GetText(180))
        Dim TF As Boolean = False
        If MyAns = GetText(190) Then
            While TF = False
                MyAns = ShowAsk(GetText(88), GetText(334), "1")
                If MyAns = Nothing Or MyAns = "Cancel" Then
                    MyAns = ShowRequest(GetText(235), GetText(190), GetText(180))
                    If MyAns = GetText(190) Then Exit While
                End If
                If IsWhole(MyAns) = False OrElse MyAns < 1 Then
                    TF = False
                Else
                    SetTrigger(TriggerNo, 5, MyAns)
                    TF = True
                End If
            End While
        End If
        MyAns = ShowRequest(GetText(133), GetText(190), GetText(180))
        If MyAns = GetText(190) Then
            ' ActionCode 4 marks that the model answer is being recorded, and the stop and pause
            ' buttons appear for it.
            ActionCode = 4
            Button_StopRecord.Show()
            Button_PauseRecord.Show()
            ShowRequest(GetText(204), "&OK")
            TimesAllowed = -1
            StartUnlimitedRecord()
        Else
            'They have said not to record now
            If ActionCode <> 3 Then ActionCode = 0
            ExplainAndRestart()
        End If

    End Sub
    ''' <summary>
    ''' Adds a type 5 writing trigger. Unlike RecordingDetails, code 7 also opens a new trigger and
    ''' moves the Marker here.
    ''' </summary>
    Private Sub WritingDetails(TheName As String)
        If ActionCode > 1 And ActionCode <> 3 Then
            Counter += 1
            TriggerNo = Counter
            Marker.Left += ScaleUp(10)
        End If
        If ActionCode <> 3 Then
            SetTrigger(TriggerNo, 1, MSecs)
        Else
            Counter += 1
            TriggerNo = Counter
            ' For code 3, the start time comes from the Marker's position rather than from MSecs.
            SetTrigger(TriggerNo, 1, TimeFromPosition(ScaleUp(Marker.Left)))
        End If

        SetTrigger(TriggerNo, 2, 5)
        Dim TheName2 As String = "e" & TriggerNo
        Dim TheMenu As String = GetText(106)
        ' The label is the first five characters of text 106. For English, it becomes the first
        ' four plus "e".
        TheMenu = TheMenu.Substring(0, 5)
        If InStr(DefaultLanguage, "ENGLISH") > 0 Then
            TheMenu = TheMenu.Substring(0, 4)
            TheMenu = TheMenu & "e"
        End If
        ColorToUse.BackColor = Color.FromArgb(240, 240, 240)
        MakeObject(True, TheName2, Marker.Left, TheMenu)
        ObjectList.Items.Add("F" & TheName2 & ";;;")
        SetDuration("F" & TheName2, 4)
        SetObjectBehind(TheName, "F" & TheName2)
        SetObjectInFront("F" & TheName2, TheName)
        Dim MyAns As String = ShowRequest(GetText(160), GetText(190), GetText(180))
        Dim TF As Boolean = False
        If MyAns = GetText(190) Then
            While TF = False
                MyAns = ShowAsk(GetText(249), GetText(334))
                If MyAns = Nothing Or MyAns = "Cancel" Then
                    MyAns = ShowRequest(GetText(235), GetText(190), GetText(180))
                    ' A confirmed cancel leaves before the ActionCode reset below.
                    If MyAns = GetText(190) Then ExplainAndRestart() : Exit Sub
                    TF = False
                Else
                    ' The time must be a whole number of at least 5 seconds and is stored in
                    ' milliseconds in field 4, e.g. 10 gives 10000.
                    If IsWhole(MyAns) = False OrElse MyAns < 5 Then
                        TF = False
                    Else
                        TF = True
                        SetTrigger(TriggerNo, 4, MyAns * 1000)
                    End If
                End If
            End While
        End If
        If ActionCode <> 3 Then ActionCode = 0
        ExplainAndRestart()
    End Sub
#End Region

End Class
