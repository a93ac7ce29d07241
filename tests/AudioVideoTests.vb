' Tests of the audio/video editor and player (Audio_Video, with MoveObjects, ShowActions and the
' recording helpers of Module1). Each test lays out an audio exercise as the console leaves it
' (subject, teacher, data folder, the exercise accepted by the access-code check) and drives the
' editor through its own buttons; the stand-in player plays nothing aloud but keeps its position.

Public Class AudioVideoTests
    Implements IDisposable

    ' Lesson.jrd as Create_JRD writes it (one value a line): a 40 s WAV, two attempts, two previews,
    ' display type 2, the code the page gave, four triggers (a text zone from 5 s to 8 s, a 4 s pause
    ' with a text at 12 s, a student recording at 16 s) and the three objects on the scale.
    Private Const Code As String = "CODE-GIVEN-BY-THE-PAGE"
    Private Shared ReadOnly Lesson As String() = {
        "#NewFile Properties ENGLISH_Stretch=0", "audio", "Lesson", "40000", "2", "2", "2",
        "ENGLISH,Smith\Lesson\Lesson.wav", "ENGLISH,Smith\Lesson\", "#Field Properties",
        "0:10", "0:20", "0:30", "0:40", "40000", "#System Variables", Code, "4", "AUDIO", "-", "-",
        "0", "40000", "#Triggers",
        "5000,1,Hello¤ world,3000,", "8000,1,,,", "12000,2,4000,,Pause¶text", "16000,4,,1,2",
        "#Objects",
        "R,1$2,152,8805,49,755,,field p3,60,62.5625,100",
        "F,p3,267,8790,Pause,,rectangle 1$2,,3,300,87.4375,100",
        "F,r4,333,8790,Record,,,,3,120,62.5625,100"}

    Private ReadOnly D As New DataFolder
    Private ReadOnly ExFolder As String = Path.Combine(D.Root, "ENGLISH/teachers/Smith/Lesson")

    Public Sub New()
        ' What Start and the console leave behind the licence check.
        IxdaNo.Module1.language = "ENGLISH"
        IxdaNo.Module1.DefaultLanguage = "ENGLISH"
        IxdaNo.Module1.teacher = "Smith"
        IxdaNo.Module1.ComputerName = "PC1"
        IxdaNo.Module1.ExName = Nothing
        IxdaNo.Module1.IsVideo = False
        IxdaNo.Module1.NewExercise = False
        IxdaNo.Module1.ScaleW = 1
        IxdaNo.Module1.ScaleH = 1
        Directory.CreateDirectory(Path.Combine(D.Root, "machines2/PC1"))
        Directory.CreateDirectory(Path.Combine(D.Root, "ENGLISH/teachers/COMMON_RESOURCES/media_audio"))
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Answers a failed test left queued must not answer the next test's dialogs.
        Ui.ClearAnswers()
        Ui.Run(Sub()
                   IxdaNo.Module1.Transitioning = True
                   For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                       If F.Modal Then F.Close()
                   Next
                   With IxdaNo.My.MyProject.Forms
                       .MoveObjects = Nothing
                       .ShowActions = Nothing
                       .Pad = Nothing
                       .UserSelectList = Nothing
                       .Audio_Video = Nothing
                       .Teacher_Console = Nothing
                       .Start = Nothing
                       .Volume_Controls = Nothing
                   End With
                   IxdaNo.Module1.Transitioning = False
               End Sub)
        D.Dispose()
    End Sub

    ' The editor; only on the UI thread (default instances belong to their thread).
    Private Shared ReadOnly Property AV As IxdaNo.Audio_Video
        Get
            Return IxdaNo.My.MyProject.Forms.Audio_Video
        End Get
    End Property

    ' A silent WAV file (the stand-in player takes its length from it).
    Private Shared Sub MakeWav(FileName As String, Seconds As Integer)
        Directory.CreateDirectory(Path.GetDirectoryName(FileName))
        Using W As New NAudio.Wave.WaveFileWriter(FileName, New NAudio.Wave.WaveFormat(8000, 16, 1))
            W.Write(New Byte(Seconds * 16000 - 1) {}, 0, Seconds * 16000)
        End Using
    End Sub

    ' Lesson opened as the console hands it on once its code is accepted (OpenExercise leaves the
    ' text in HoldEx and "name|code" in HoldCode), loaded and ready to play.
    Private Sub Open(Optional Lines As String() = Nothing)
        Dim Text As String = String.Join(vbCrLf, If(Lines, Lesson))
        MakeWav(Path.Combine(ExFolder, "Lesson.wav"), 40)
        File.WriteAllText(Path.Combine(ExFolder, "Lesson.jrd"), Text)
        IxdaNo.Module1.HoldCode = "Lesson|" & Code
        Ui.Run(Sub()
                   AV.LoadFile(Text)
                   AV.Show()
               End Sub)
        ' Play stays enabled while the media loads; the load's end sets the player back to the start.
        Assert.True(Ui.WaitFor(Function() AV.Button_Play.Enabled AndAlso Not AV.Timer_PlayerLoading.Enabled))
    End Sub

    Private Function Saved() As String()
        Return File.ReadAllLines(Path.Combine(ExFolder, "Lesson.jrd")).Select(Function(L) L.Trim).Where(Function(L) L <> "").ToArray()
    End Function

    ' Raises a control's event as the control does (OnMouseUp, OnKeyDown...).
    Private Shared Sub Raise(C As Control, OnEvent As String, E As EventArgs)
        C.GetType().GetMethod(OnEvent, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, {E})
    End Sub

    ' Waits until a modal dialog showing this text is in front.
    Private Shared Function DialogShows(Text As String) As Boolean
        Return Ui.WaitFor(Function()
                              Dim F = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal AndAlso x.Visible)
                              Return F IsNot Nothing AndAlso Ui.FindAll(Of Control)(F).Any(Function(c) c.Text.Contains(Text))
                          End Function)
    End Function

    Private Shared Function T(Id As Integer, Optional Table As Integer = 0) As String
        Return IxdaNo.Module1.GetText(Id, Table, False)
    End Function

    ' Drags the marker to x (what Button_ChangePos' MouseMove does), then lets it go.
    Private Shared Sub DragMarkerTo(X As Integer)
        Ui.Run(Sub()
                   AV.Marker.Left = X
                   Raise(AV.Button_ChangePos, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
               End Sub)
        Assert.True(Ui.WaitFor(Function() AV.MyPlayer.playState = WMPLib.WMPPlayState.wmppsPaused))
        ' The media waits at the marker (Lesson: 40 s over 657 px from x 70).
        Assert.InRange(Ui.Run(Function() AV.MyPlayer.Ctlcontrols.currentPosition), (X - 70) * 40 / 657 - 0.1, (X - 70) * 40 / 657 + 0.5)
    End Sub

    ' Clicks a button from the UI loop, so that the test goes on while the modal dialog it opens is
    ' shown; the answers to the dialogs it opens are queued in the same turn. Clicked is set once
    ' the click's handler has returned (a dialog may be hidden before the code after it has run).
    Private Shared Clicked As Boolean
    Private Shared Sub ClickLater(Target As Func(Of Button), ParamArray Answers() As String)
        Clicked = False
        Ui.Run(Sub() AV.BeginInvoke(New MethodInvoker(Sub()
                                                          For Each A In Answers
                                                              Ui.Answer(A)
                                                          Next
                                                          Raise(Target(), "OnClick", EventArgs.Empty)
                                                          Clicked = True
                                                      End Sub)))
    End Sub

    ' Ctrl while the media plays (its first play has ended the wait for the player): the editor stops
    ' at the marker for a new action.
    Private Shared Sub PressCtrl()
        Assert.True(Ui.WaitFor(Function() AV.Button_Pause.Enabled AndAlso Not AV.Timer_PlayerLoading.Enabled))
        Ui.Run(Sub() Raise(AV, "OnKeyDown", New KeyEventArgs(Keys.ControlKey Or Keys.Control)))
    End Sub

    ' ---- Rules the jobs rest on ----

    <Fact>
    Public Sub JrdReadBackAndSavedAgainKeepsItsLayout()
        Open()
        Ui.Run(Sub()
                   Assert.Equal("Hello, world", AV.GetTrigger(1, 3))
                   Assert.Equal("Pause" & vbCrLf & "text", AV.GetTrigger(3, 5))
                   Assert.Equal({"R1$2;;Fp3;", "Fp3;R1$2;;3", "Fr4;;;3"}, AV.ObjectList.Items.Cast(Of String))
                   Assert.Equal(152, AV.Controls("R1$2").Left)
                   Assert.Equal(49, AV.Controls("R1$2").Width)
                   Assert.Equal("Pause", AV.Controls("Fp3").Text)
                   AV.SetTrigger(4, 4, "7")
                   AV.SaveFile(0)
               End Sub)
        ' Saving renumbers the student recordings in trigger order (field 4 of a type-4 trigger).
        Assert.Equal(Lesson, Saved())
        Assert.True(File.GetAttributes(Path.Combine(ExFolder, "Lesson.jrd")).HasFlag(FileAttributes.ReadOnly))
    End Sub

    <Fact>
    Public Sub TimesAndScalePositionsConvertBothWays()
        Open()
        Ui.Run(Sub()
                   ' 40 s over the 657 px scale from x 70: the quarter marks and the end.
                   Assert.Equal({"0:10", "0:20", "0:30", "0:40"}, {AV.QuarterTime.Text, AV.HalfTime.Text, AV.ThreeQuarterTime.Text, AV.FullTime.Text})
                   AV.Button_GoEnd.PerformClick()
                   ' Go to end shows the marker 1 s before the end: 70 + 39000 * 657 / 40000 = 710.6.
                   Assert.Equal(711, AV.Marker.Left)
               End Sub)
        ' x 399 is (399 - 70) * 40000 / 657 = 20030 ms.
        DragMarkerTo(399)
        Assert.InRange(Ui.Run(Function() AV.MyPlayer.Ctlcontrols.currentPosition), 20.03, 20.4)
    End Sub

    <Fact>
    Public Sub NewActionsOnlyAfterTheLastTriggerAndOffTheObjects()
        Open()
        ' Before the last trigger (16 s): message 314, and play goes on.
        DragMarkerTo(250)
        Ui.Run(Sub() AV.Button_Play.PerformClick())
        PressCtrl()
        Assert.True(DialogShows(T(314)))
        Ui.Answer("OK")
        Assert.True(Ui.WaitFor(Function() AV.MyPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying))
        ' After it, but on the record label r4 (x 333 to 342): message 150.
        Ui.Run(Sub() AV.Button_Pause.PerformClick())
        DragMarkerTo(338)
        Ui.Run(Sub() AV.Button_Play.PerformClick())
        PressCtrl()
        Assert.True(DialogShows(T(150)))
        Ui.Answer("OK")
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft() = 0))
        Assert.Equal(4, Saved().Count(Function(L) L Like "*,*,*,*,*" AndAlso Char.IsDigit(L(0))))
    End Sub

    <Fact>
    Public Sub NoMoreThan99Actions()
        Open(Lesson.Take(17).Concat({"99"}).Concat(Lesson.Skip(18).Take(6)).
             Concat(Enumerable.Range(1, 99).Select(Function(n) n * 100 & ",1,,,")).Concat({"#Objects"}).ToArray())
        DragMarkerTo(500)
        Ui.Run(Sub() AV.Button_Play.PerformClick())
        PressCtrl()
        Assert.True(DialogShows("Too many actions!"))
        Ui.Answer("")
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft() = 0))
    End Sub

    ' ---- Jobs ----

    ' Runs the action on the form once it is shown (a modal form holds the UI loop).
    Private Shared Sub WhenShown(F As Form, Action As Action)
        Dim Handler As EventHandler = Nothing
        Handler = Sub()
                      RemoveHandler F.Shown, Handler
                      F.BeginInvoke(Action)
                  End Sub
        AddHandler F.Shown, Handler
    End Sub

    Private Shared Function Row(Lines As String(), N As Integer) As String()
        Return Lines(23 + N).Split(","c)
    End Function

    <Fact>
    Public Sub MoveAnObjectLater()
        Open()
        Ui.Run(Sub() AV.BeginInvoke(New MethodInvoker(Sub() Raise(AV.Controls("Fr4"), "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)))))
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.MoveObjects.Visible))
        Ui.Run(Sub()
                   Dim Later = IxdaNo.My.MyProject.Forms.MoveObjects.Button_Later10FO
                   Raise(Later, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                   Raise(Later, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0))
                   IxdaNo.My.MyProject.Forms.MoveObjects.Button_CloseWindow.PerformClick()
               End Sub)
        ' One step of 0.1 s is 2 px on this scale; the record task (trigger 4) starts there now.
        Dim Lines = Saved()
        Assert.Equal("F,r4,335,8790,Record,,,,3,120,62.5625,100", Lines(31))
        Assert.Equal(((335 - 70) * 40000 \ 657).ToString, Row(Lines, 4)(0))
    End Sub

    <Fact>
    Public Sub AddATextZoneAtTheMarker()
        Open()
        DragMarkerTo(500)
        Ui.Run(Sub() AV.Button_Play.PerformClick())
        Ui.Answer("1")                                  ' ShowActions: a text zone starts here
        PressCtrl()
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.Pad.Visible))
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Pad.RichTextBox1.Text = "Listen")
        ClickLater(Function() IxdaNo.My.MyProject.Forms.Pad.Button_ClosePad, T(190), "OK")
        ' The media plays on until Ctrl marks the end of the zone.
        Assert.True(Ui.WaitFor(Function() AV.MyPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying AndAlso Ui.AnswersLeft() = 0))
        Threading.Thread.Sleep(800)
        Ui.Answer("1")                                  ' nothing more
        Ui.Answer("OK")
        PressCtrl()
        Assert.True(Ui.WaitFor(Function() Saved()(17) = "6"))
        Dim Lines = Saved()
        Assert.Equal({"1", "Listen"}, Row(Lines, 5).Skip(1).Take(2))
        Assert.InRange(CInt(Row(Lines, 5)(3)), 600, 2000)
        Assert.Equal("1", Row(Lines, 6)(1))
        Assert.StartsWith("R,5$6,", Lines.Last())
    End Sub

    <Fact>
    Public Sub TeacherRecordingBecomesAnMp3()
        Open()
        DragMarkerTo(500)
        Ui.Run(Sub() AV.Button_Play.PerformClick())
        Ui.Answer("3") : Ui.Answer(T(180)) : Ui.Answer("OK")  ' a sound, no time limit, start
        PressCtrl()
        Assert.True(Ui.WaitFor(Function() AV.Button_StopRecord.Visible AndAlso AV.LightOn.Visible))
        Threading.Thread.Sleep(1000)
        ' Stop: the take is played back, kept, converted, and nothing follows.
        ClickLater(Function() AV.Button_StopRecord, T(190), "1", "OK")
        Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(ExFolder, "r5.mp3")) AndAlso Saved()(17) = "5", 20))
        Assert.Single(Directory.GetFiles(Path.Combine(D.Root, "machines2/PC1"), "*.wav"))
        Dim Trigger = Row(Saved(), 5)
        Assert.Equal({"3", "r5"}, Trigger.Skip(1).Take(2))
        Assert.InRange(CInt(Trigger(3)), 900, 3000)
    End Sub

    <Fact>
    Public Sub TestRunShowsTextsAndRecordsTheStudent()
        Dim Quick = Lesson.Take(24).Concat({"1000,1,Hello¤ world,1000,", "2000,1,,,", "2500,2,500,,Speak", "3000,4,,1,", "#Objects"}).ToArray()
        Quick(17) = "4"
        Open(Quick)
        Ui.Run(Sub() AV.Button_Test.PerformClick())
        Ui.Run(Sub() AV.Button_Start2.PerformClick())
        Assert.True(Ui.WaitFor(Function() AV.Panel_TextDisplay.Visible AndAlso AV.Label1.Text = "Hello, world"))
        ' The pause leads to the student's recording (no time limit): a take of 8 s is converted
        ' and played back to the student.
        Ui.Answer("OK")
        Assert.True(Ui.WaitFor(Function() AV.Button_StopRecord.Visible AndAlso AV.LightOn.Visible))
        Threading.Thread.Sleep(8500)
        Ui.Run(Sub() AV.Button_StopRecord.PerformClick())
        Assert.True(Ui.WaitFor(Function() AV.Panel_Player.Visible, 20))
        Assert.NotEmpty(Directory.GetFiles(Path.Combine(D.Root, "machines2/PC1"), "*.mp3"))
    End Sub

    <Fact>
    Public Sub ATestRunAfterEditingBeginsAtTheFirstAction()
        ' The editor has played past both triggers of the text zone (as after adding actions).
        Dim Quick = Lesson.Take(24).Concat({"1000,1,Hello¤ world,1000,", "2000,1,,,", "#Objects"}).ToArray()
        Quick(17) = "2"
        Open(Quick)
        Ui.Run(Sub() AV.Button_Play.PerformClick())
        Assert.True(Ui.WaitFor(Function() AV.Counter = 2 AndAlso AV.Button_Pause.Enabled))
        Ui.Run(Sub() AV.Button_Pause.PerformClick())
        Ui.Run(Sub() AV.Button_Test.PerformClick())
        ' Start plays from the start with no action passed, so each action fires again.
        Ui.Run(Sub()
                   AV.Button_Start2.PerformClick()
                   Assert.Equal(0, CInt(AV.Counter))
               End Sub)
    End Sub

    <Fact>
    Public Sub PreviewAnnouncesTheTaskAndTimedWritingCountsDown()
        ' Display type 1; a text from 1 s, then a writing task of 6 s at 1.5 s.
        Dim Quick = Lesson.Take(24).Concat({"1000,1,Write¤ please,500,", "1500,5,1,6000,", "#Objects"}).ToArray()
        Quick(6) = "1" : Quick(17) = "2"
        Open(Quick)
        Ui.Run(Sub() AV.Button_Test.PerformClick())
        Ui.Run(Sub() AV.Button_Start1.PerformClick())
        Assert.True(Ui.WaitFor(Function() AV.Panel_ShowTask.Visible AndAlso AV.Label_ShowTask.Text = T(115)))
        ' Test again: back to the start; once more, and the real run.
        Ui.Run(Sub() AV.Button_Test.PerformClick())
        Ui.Run(Sub() AV.Button_Test.PerformClick())
        Ui.Run(Sub() AV.Button_Start2.PerformClick())
        Assert.True(Ui.WaitFor(Function() AV.Writing_Counter.Visible AndAlso AV.Writing_Counter.Text = "0:06" AndAlso IxdaNo.My.MyProject.Forms.Pad.Visible))
        Assert.True(Ui.WaitFor(Function() Not IxdaNo.My.MyProject.Forms.Pad.Visible AndAlso AV.MyPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying, 12))
    End Sub

    <Fact>
    Public Sub VolumeAndHelp()
        Open()
        Ui.Run(Sub() AV.Button_Volume.PerformClick())
        Ui.Run(Sub() Assert.True(IxdaNo.My.MyProject.Forms.Volume_Controls.Visible))
        Ui.Run(Sub() AV.Button_Volume.PerformClick())
        Ui.Run(Sub() Assert.False(IxdaNo.My.MyProject.Forms.Volume_Controls.Visible))
        Ui.Run(Sub() AV.BeginInvoke(New MethodInvoker(Sub() AV.Button_Help2.PerformClick())))
        ' The English section of the editor's help text.
        Assert.True(DialogShows("Make an exercise from an audio or video file"))
        Ui.Answer("OK")
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft() = 0))
    End Sub

    <Fact>
    Public Sub LeavingTheTestGivesBackTheEditingView()
        ' Display type 1: the test hides the player buttons and holds the position handle.
        Dim Lines = Lesson.ToArray()
        Lines(6) = "1"
        Open(Lines)
        Ui.Run(Sub() AV.Button_Test.PerformClick())
        Ui.Run(Sub() Assert.False(AV.Controls("Fr4").Visible OrElse AV.Button_Play.Visible OrElse AV.Button_ChangePos.Enabled))
        Ui.Run(Sub() AV.Button_Test.PerformClick())
        Ui.Run(Sub()
                   Assert.True({"R1$2", "Fp3", "Fr4"}.All(Function(N) AV.Controls(N).Visible))
                   Assert.True({AV.Button_Play, AV.Button_Pause, AV.Button_GoStart, AV.Button_GoEnd}.All(Function(B) B.Visible))
                   Assert.True(AV.Button_ChangePos.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub TheVolumeSetStaysWhenPlayIsPressed()
        Open()
        Ui.Run(Sub()
                   AV.Button_Volume.PerformClick()
                   Dim Slider = IxdaNo.My.MyProject.Forms.Volume_Controls.TrackBar_Volume
                   Slider.Value = 80
                   Raise(Slider, "OnScroll", EventArgs.Empty)
                   AV.Button_Play.PerformClick()
                   Assert.Equal(80, AV.MyPlayer.settings.volume)
               End Sub)
    End Sub

    <Fact>
    Public Sub BackToTheConsoleSaves()
        Open()
        Ui.Run(Sub()
                   AV.SetTrigger(1, 3, "Back")
                   AV.Button_Back2.PerformClick()
               End Sub)
        Assert.Equal("5000,1,Back,3000,", Saved()(24))
        Ui.Run(Sub() Assert.True(IxdaNo.My.MyProject.Forms.Teacher_Console.Visible))
    End Sub

    <Fact>
    Public Sub ReceptionSavesAndLeaves()
        Open()
        Dim Editor = Ui.Run(Function() AV)
        Ui.Run(Sub()
                   AV.SetTrigger(1, 3, "Reception")
                   AV.Button_Reception.PerformClick()
               End Sub)
        Assert.Equal("5000,1,Reception,3000,", Saved()(24))
        ' The editor gives way to Start (whose own licence check ends it here).
        Assert.True(Editor.IsDisposed)
    End Sub

    <Fact>
    Public Sub QuitSavesAndCloses()
        Open()
        Dim Editor = Ui.Run(Function() AV)
        Ui.Run(Sub() AV.SetTrigger(1, 3, "Changed"))
        Ui.Run(Sub() AV.Button_Quit.PerformClick())
        Assert.Equal("5000,1,Changed,3000,", Saved()(24))
        Assert.True(Editor.IsDisposed)
    End Sub

    <Fact>
    Public Sub PlayPauseGoToStart()
        Open()
        Ui.Run(Sub() AV.Button_Play.PerformClick())
        ' The marker follows the media (1 px is 61 ms).
        Assert.True(Ui.WaitFor(Function() AV.Marker.Left > 75 AndAlso AV.Button_Pause.Enabled))
        Ui.Run(Sub() AV.Button_Pause.PerformClick())
        Ui.Run(Sub()
                   Assert.Equal(WMPLib.WMPPlayState.wmppsPaused, AV.MyPlayer.playState)
                   AV.Button_GoStart.PerformClick()
                   Assert.Equal(70, AV.Marker.Left)
                   Assert.Equal(WMPLib.WMPPlayState.wmppsStopped, AV.MyPlayer.playState)
               End Sub)
    End Sub

    <Fact>
    Public Sub DetailsChangeTheDisplayTypeAndAreSaved()
        Open()
        Ui.Answer("OK")     ' the Details window is modal: OK takes the choices
        Ui.Run(Sub()
                   AddHandler IxdaNo.My.MyProject.Forms.MoveObjects.Shown, Sub() Raise(IxdaNo.My.MyProject.Forms.MoveObjects.CheckBox_NoPlayerButtons, "OnClick", EventArgs.Empty)
                   AV.Button_Details.PerformClick()
               End Sub)
        ' No player buttons, tasks shown: display type 1 (line 6).
        Assert.Equal("1", Saved()(6))
    End Sub

    <Fact>
    Public Sub DeleteTheLastActionThenAll()
        Open()
        ClickLater(Function() AV.Button_Delete)
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.MoveObjects.Visible))
        ClickLater(Function() IxdaNo.My.MyProject.Forms.MoveObjects.Button_DeleteLastAction, T(190))
        ' The record label r4 and its trigger go; the window closes and the exercise is saved.
        Assert.True(Ui.WaitFor(Function() AV.Controls.Find("Fr4", False).Length = 0 AndAlso Not IxdaNo.My.MyProject.Forms.MoveObjects.Visible))
        Assert.Equal("3", Saved()(17))
        ClickLater(Function() AV.Button_Delete)
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.MoveObjects.Visible))
        ClickLater(Function() IxdaNo.My.MyProject.Forms.MoveObjects.Button_DeleteAll, T(190))
        Assert.True(Ui.WaitFor(Function() AV.ObjectList.Items.Count = 0))
        Assert.Equal("0", Saved()(17))
    End Sub

    ' The Delete panel's New length on an exercise with no action left, its end point to be set.
    Private Sub NewLengthPanel()
        Open(Lesson.Take(17).Concat({"0"}).Concat(Lesson.Skip(18).Take(6)).Concat({"#Objects"}).ToArray())
        ClickLater(Function() AV.Button_Delete)
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.MoveObjects.Visible))
        ClickLater(Function() IxdaNo.My.MyProject.Forms.MoveObjects.Button_NewLength, "OK")    ' notice 169
        Assert.True(DialogShows(T(239)))
        Ui.Answer("OK")
        Assert.True(Ui.WaitFor(Function() AV.Panel_SetLength.Visible AndAlso Ui.AnswersLeft() = 0))
    End Sub

    <Fact>
    Public Sub TrimTheStartOnTheWholeMedia()
        ' A new length is offered once there is no action left.
        NewLengthPanel()
        ' +10 s puts the marker at 10 s on the whole media's scale: 70 + 10000 * 657 / 40000.
        Ui.Run(Sub() AV.Button_Plus10.PerformClick())
        Ui.Run(Sub() Assert.Equal(234, AV.Marker.Left))
    End Sub

    <Fact>
    Public Sub NewLengthThenCtrlAddsAnActionAgain()
        NewLengthPanel()
        ' The end at 11 s, confirmed: the new length is saved.
        Ui.Run(Sub()
                   AV.Button_Plus10.PerformClick()
                   AV.Button_Plus1.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() AV.MyPlayer.playState = WMPLib.WMPPlayState.wmppsPaused))
        Ui.Run(Sub() AV.Button_ConfirmLength.PerformClick())
        Assert.InRange(CInt(Saved()(22)), 10900, 11500)
        ' Ctrl while the media plays, past the start of the scale, offers the actions again.
        Ui.Run(Sub() AV.Button_Play.PerformClick())
        Assert.True(Ui.WaitFor(Function() AV.Marker.Left > 100))
        PressCtrl()
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.ShowActions.Visible))
        Ui.Answer("")
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft() = 0))
    End Sub

    ' The page says it is ready, and the editor's list of exercises picks this one once shown (a
    ' new list: a form is Shown only once).
    Private Shared Sub PickInTheOpenList(Name As String)
        Ui.Run(Sub()
                   IxdaNo.My.MyProject.Forms.UserSelectList = Nothing
                   AV.Panel_Browser.Controls.OfType(Of CefSharp.WinForms.ChromiumWebBrowser).First.Load("ready")
                   AddHandler IxdaNo.My.MyProject.Forms.UserSelectList.Shown, Sub()
                                                                             Dim L = IxdaNo.My.MyProject.Forms.UserSelectList.ListBox_UserSelect
                                                                             L.SelectedItem = Name
                                                                             Raise(L, "OnClick", EventArgs.Empty)
                                                                         End Sub
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenFromTheEditorsListIsCheckedThenLoaded()
        MakeWav(Path.Combine(ExFolder, "Lesson.wav"), 40)
        File.WriteAllText(Path.Combine(ExFolder, "Lesson.jrd"), String.Join(vbCrLf, Lesson))
        Ui.Run(Sub() AV.Show())
        PickInTheOpenList("Lesson")
        Ui.Run(Sub() AV.Button_Open.PerformClick())
        ' A code the page does not know is refused (535) ...
        Assert.True(DialogShows(T(535)))
        Ui.Answer("OK")
        ' ... and held nowhere; an accepted one opens the exercise.
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft() = 0 AndAlso IxdaNo.Module1.HoldEx Is Nothing))
        Ui.Run(Sub()
                   IxdaNo.Module1.HoldEx = String.Join(vbCrLf, Lesson)
                   IxdaNo.Module1.Returns = "2," & Path.Combine(ExFolder, "Lesson.jrd")
                   IxdaNo.Module1.OpenExercise2(1)
               End Sub)
        Assert.True(Ui.WaitFor(Function() AV.Button_Play.Enabled AndAlso AV.Controls.Find("Fr4", False).Length = 1))
    End Sub

    ' A refused Open in the editor leaves the loaded exercise as it was: a video exercise stays
    ' video, and the next save keeps each exercise's kind and its own code.
    <Fact>
    Public Sub ARefusedOpenKeepsTheLoadedExercise()
        ' Locked's code is asked of the page, which refuses it.
        Dim Locked As String() = Lesson.ToArray()
        Locked(2) = "Locked" : Locked(16) = "***§one§two§three"
        Directory.CreateDirectory(Path.Combine(D.Root, "ENGLISH/teachers/Smith/Locked"))
        File.WriteAllText(Path.Combine(D.Root, "ENGLISH/teachers/Smith/Locked/Locked.jrd"), String.Join(vbCrLf, Locked))
        For Each Kind In {"video", "audio"}
            PickInTheOpenList("Locked")
            Dim Lines As String() = Lesson.ToArray()
            If Kind = "video" Then Lines(1) = "video" : Lines(18) = "9605,5405" : Lines(19) = "9600,5400" : Lines(20) = "2022"
            Open(Lines)
            ClickLater(Function() AV.Button_Open)
            Assert.True(DialogShows(T(535)))
            Ui.Answer("OK")
            Assert.True(Ui.WaitFor(Function() Clicked AndAlso Ui.AnswersLeft() = 0))
            Ui.Run(Sub() Assert.Equal(Kind = "video", IxdaNo.Module1.IsVideo))
            ' A New exercise click saves, then asks.
            ClickLater(Function() AV.Button_New2, "Cancel")
            Assert.True(Ui.WaitFor(Function() Clicked AndAlso Ui.AnswersLeft() = 0))
            Assert.Equal({Kind, Code}, {Saved()(1), Saved()(16)})
        Next
    End Sub

    <Fact>
    Public Sub NewAudioExerciseFromAFile()
        Dim Source As String = Path.Combine(D.Root, "incoming/Song.wav")
        MakeWav(Source, 30)
        Ui.Run(Sub()
                   AV.Show()
                   AV.OpenFileDialog3.FileName = Source     ' the file picked in the dialog
               End Sub)
        ClickLater(Function() AV.Button_New, T(220, 1), T(389), "Open", "OK", "OK", "OK", "OK")
        ' A file from the course folder, named Song, copied into Smith\Song; the player measures it.
        Dim Jrd As String = Path.Combine(D.Root, "ENGLISH/teachers/Smith/Song/Song.jrd")
        Assert.True(Ui.WaitFor(Function() File.Exists(Jrd), 20))
        Assert.True(File.Exists(Path.Combine(D.Root, "ENGLISH/teachers/Smith/Song/Song.wav")))
        Assert.Equal({"audio", "Song", "30000"}, File.ReadAllLines(Jrd).Skip(1).Take(3))
        ' The editor then waits for the teacher (no writing task, no countdown).
        Threading.Thread.Sleep(1000)
        Ui.Run(Sub() Assert.True(AV.Visible AndAlso AV.Button_Play.Enabled AndAlso AV.MyPlayer.playState <> WMPLib.WMPPlayState.wmppsPlaying))
    End Sub

    ' The chooser's type list starts from the designer's filter at each opening.
    <Fact>
    Public Sub TheChooserShowsTheSameTypesAtEachOpening()
        Dim Filters As New List(Of String)
        Ui.Run(Sub() AV.Show())
        For Opening = 1 To 2
            Ui.Answer(T(220, 1)) : Ui.Answer(T(389)) : Ui.Answer("Cancel")
            Ui.Run(Sub()
                       Raise(AV.Button_New, "OnClick", EventArgs.Empty)
                       Filters.Add(AV.OpenFileDialog3.Filter)
                   End Sub)
        Next
        Assert.Equal(0, Ui.AnswersLeft())
        Assert.Equal("Audio Files  (*.mp3;*.wav;*.wma)|*.mp3;*.wav;*.wma", Filters(0))
        Assert.Equal(Filters(0), Filters(1))
    End Sub

    ' Two new exercises in a row in one window: the second loads as the first, and the buttons
    ' come back.
    <Fact>
    Public Sub ASecondNewExerciseLoadsAsTheFirst()
        Ui.Run(Sub() AV.Show())
        For Each Name In {"Song", "Talk"}
            Dim Source As String = Path.Combine(D.Root, "incoming/" & Name & ".wav")
            MakeWav(Source, 30)
            Ui.Run(Sub() AV.OpenFileDialog3.FileName = Source)
            ClickLater(Function() AV.Button_New, T(220, 1), T(389), "Open", "OK", "OK", "OK", "OK")
            Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(D.Root, "ENGLISH/teachers/Smith", Name, Name & ".jrd")), 20))
            Assert.True(Ui.WaitFor(Function() AV.Button_New2.Enabled AndAlso AV.Button_Back.Enabled AndAlso Not AV.FrontDoor.Visible, 20))
        Next
    End Sub

    ' A switch to video cancelled at the first question, then in the chooser, leaves the audio
    ' editor uncovered, and the next save keeps the lesson an audio exercise.
    <Fact>
    Public Sub ACancelledSwitchKeepsTheKind()
        Directory.CreateDirectory(Path.Combine(D.Root, "ENGLISH/teachers/COMMON_RESOURCES/media_video"))
        Open()
        For Each Answers In {({T(212), "OK", "Cancel"}), ({T(212), "OK", T(220, 1), T(389), "Cancel"})}
            ClickLater(Function() AV.Button_New2, Answers)
            Assert.True(Ui.WaitFor(Function() Clicked AndAlso Ui.AnswersLeft() = 0))
            Ui.Run(Sub() Assert.False(IxdaNo.Module1.IsVideo Or AV.FrontDoor.Visible))
        Next
        ' The next click saves, then asks again.
        ClickLater(Function() AV.Button_New2, "Cancel")
        Assert.True(Ui.WaitFor(Function() Clicked AndAlso Ui.AnswersLeft() = 0))
        Assert.Equal({"audio", "AUDIO"}, {Saved()(1), Saved()(18)})
    End Sub

    ' A long web link, confirmed past its notice, is the new exercise's media; a file picked next
    ' loads from its own exercise's folder.
    <Fact>
    Public Sub NewExercisesFromALongWebLinkThenAFile()
        Const Link As String = "https://youtu.be/abcdefghijklmnopqrstuvwxyz"
        Ui.Run(Sub() AV.Show())
        Ui.Answer(T(221, 1)) : Ui.Answer("OK", Link) : Ui.Answer(T(90)) : Ui.Answer("OK", "Clip") : Ui.Answer(T(190))
        ClickLater(Function() AV.Button_New)
        Assert.True(Ui.WaitFor(Function() AV.MyPlayer.URL = Link))
        Dim Source As String = Path.Combine(D.Root, "incoming/Song.wav")
        MakeWav(Source, 30)
        Ui.Run(Sub() AV.OpenFileDialog3.FileName = Source)
        ClickLater(Function() AV.Button_New, T(220, 1), T(389), "Open", "OK", "OK", "OK", "OK")
        ' The file's exercise is made and loaded before the test ends, so nothing of it runs on into the next.
        Assert.True(Ui.WaitFor(Function() File.Exists(Path.Combine(D.Root, "ENGLISH/teachers/Smith/Song/Song.jrd")) AndAlso AV.Button_New2.Enabled AndAlso Not AV.FrontDoor.Visible, 20))
        Assert.Equal(IxdaNo.Module1.saverep & "ENGLISH\teachers\Smith\Song\Song.wav", Ui.Run(Function() AV.MyPlayer.URL))
    End Sub

    <Fact>
    Public Sub NewVideoExerciseFromAFile()
        ' A 5 s AVI: its main header (avih) tells 40000 µs a frame and 125 frames, one video stream
        ' (strh "vids", the rest zeros) follows, and no frame.
        Dim Source As String = Path.Combine(D.Root, "incoming/Clip.avi")
        Directory.CreateDirectory(Path.GetDirectoryName(Source))
        Using W As New BinaryWriter(File.Create(Source))
            For Each Part In {"RIFF", 168, "AVI LIST", 144, "hdrlavih", 56, 40000, 0, 0, 0, 125, 0, 1, 0, 0, 0, 0, 0, 0, 0,
                              "LIST", 68, "strlstrh", 56, "vids" & New String(ChrW(0), 52), "LIST", 4, "movi"}
                If TypeOf Part Is String Then W.Write(CStr(Part).ToCharArray()) Else W.Write(CInt(Part))
            Next
        End Using
        Directory.CreateDirectory(Path.Combine(D.Root, "ENGLISH/teachers/COMMON_RESOURCES/media_video"))
        IxdaNo.Module1.IsVideo = True
        Ui.Run(Sub()
                   AV.SetToAudioOrVideo()
                   AV.Show()
                   AV.OpenFileDialog2.FileName = Source     ' the file picked in the dialog
               End Sub)
        ClickLater(Function() AV.Button_New, T(220, 1), T(389), "Open", "OK", "OK", "OK", "OK")
        Dim Jrd As String = Path.Combine(D.Root, "ENGLISH/teachers/Smith/Clip/Clip.jrd")
        Assert.True(Ui.WaitFor(Function() File.Exists(Jrd), 20))
        Assert.Equal({"video", "Clip", "5000"}, File.ReadAllLines(Jrd).Skip(1).Take(3))
        Ui.Run(Sub() Assert.Equal({"0:01", "0:02", "0:03", "0:05"}, {AV.QuarterTime.Text, AV.HalfTime.Text, AV.ThreeQuarterTime.Text, AV.FullTime.Text}))
    End Sub

    <Fact>
    Public Sub DocumentsAreCopiedIntoTheExercise()
        Open()
        Dim Doc As String = Path.Combine(D.Root, "incoming/words.txt")
        Directory.CreateDirectory(Path.GetDirectoryName(Doc))
        File.WriteAllText(Doc, "words")
        Ui.Answer("OK")                 ' notice 282
        Ui.Answer("Open")
        Ui.Run(Sub()
                   AV.OpenFileDialog1.FileName = Doc     ' the file picked in the dialog
                   AV.Button_Documents.PerformClick()
               End Sub)
        Assert.True(File.Exists(Path.Combine(ExFolder, "words.txt")))
    End Sub

End Class
