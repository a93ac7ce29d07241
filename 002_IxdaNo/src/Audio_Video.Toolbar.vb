' Toolbar handlers for the Audio_Video form. They save before New and Open, switch the form
' between its orange video look and grey audio look, fill the details dialog, hand off to another
' screen, and enter test mode. New and Open share one pattern: while Saved is False, the click is
' turned into a SaveFile call with that button's code and goes no further. New uses 3, Open 2 and
' Quit 1. IsVideo is the shared switch: New flips it, SetToAudioOrVideo reads it to pick every
' colour and image, and Transition reads it to tint the cover. Dtype drives both the details
' checkboxes and which playback buttons test mode shows.
Imports ManagedWinapi
Imports Microsoft.Win32
Imports CefSharp
Imports CefSharp.WinForms
Imports System.Security.Permissions
Imports NAudio
Imports NAudio.Wave
Imports NAudio.CoreAudioApi
Imports NAudio.Wave.Asio

Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Creates a new exercise of the kind the user picks. Picking the images choice leaves for the
    ''' images screen; the other choices open a media file in this form, switching between video and
    ''' audio when needed.
    ''' </summary>
    Private Sub Button_New2_Click(sender As Object, e As EventArgs) Handles Button_New2.Click
        ' The first click while Saved is False only goes back to the start, zeroes MSecs and calls
        ' SaveFile(3), leaving Saved True. A later click skips this block, clears Saved and asks
        ' what to create.
        If Saved = False Then
            Saved = True
            ' GoStart runs only when the position is past StartPos, so a recording already at its
            ' start is not moved before MSecs is reset to zero.
            If MSecs > StartPos Then
                GoStart()
            End If
            MSecs = 0
            SaveFile(3)
            Exit Sub
        End If

        Saved = False

        ' The answer is compared as text. "Cancel" ends the handler and GetText(274) leads to
        ' images. The answer that keeps the current kind is GetText(212) in video mode and "Audio"
        ' in audio mode; any other answer switches kind.
        Dim XX As String = ShowRequest(GetText(210, 0, False), "Audio", GetText(212, 0, False), GetText(274, 0, False), False, 0)
        If XX = "Cancel" Then
            Exit Sub
        End If

        ' Transition(2) goes to the images form. Because NewExercise is True, that branch clears
        ' ExName and resets the flag instead of loading HoldEx.
        If XX = GetText(274, 0, False) Then
            NewExercise = True
            Call Transition(2)
        Else    '212
            Call MsgBox(XX)
            Call HideAll(False)
            ' The kind PutBack gives back when the new exercise is cancelled.
            WasVideo = IsVideo

            If IsVideo Then
                If XX = GetText(212, 0, False) Then
                    ' When IsYT is set, the browser page is told through script to unload its
                    ' screen video before a new file is opened.
                    If IsYT Then
                        Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'unload');")
                    End If

                    OpenMediaFile()
                    Exit Sub
                Else
                    ' When switching to audio, IsVideo must change before SetToAudioOrVideo, which
                    ' reads it to choose the palette. The front door covers the form while it is
                    ' restyled.
                    WasVideo = True
                    IsVideo = False
                    ShowFrontDoor()
                    SetToAudioOrVideo()
                    OpenMediaFile()
                End If
            Else    'Audio
                If XX = "Audio" Then
                    OpenMediaFile()
                    Exit Sub
                Else
                    ' Mirror of the video case: IsVideo becomes True first, so SetToAudioOrVideo
                    ' applies the orange video look, with the cover shown during the change.
                    WasVideo = False
                    IsVideo = True
                    ShowFrontDoor()
                    SetToAudioOrVideo()
                    OpenMediaFile()
                End If
            End If
        End If
    End Sub

    Private Sub Button_Open2_Click(sender As Object, e As EventArgs) Handles Button_Open2.Click
        ' Same save-first pattern as New, with code 2; the open itself happens on a later click,
        ' when Saved is True.
        If Saved = False Then
            Saved = True
            If MSecs > StartPos Then
                GoStart()
            End If
            MSecs = 0
            SaveFile(2)
            Exit Sub
        End If

        Saved = False
        Dim X As String

        ' With the player ready, the file is opened at once. Otherwise a wait message is shown and
        ' only FileToOpen is set, so the open is left pending.
        If PlayerReady Then
            OpenFile()
            Exit Sub
        End If

        X = GetText(279, 0, False) 'Please Wait: Closing Page
        ShowPleaseWait(X)
        FileToOpen = True

    End Sub

    'UPDATE WITH VIDEO OR AUDIO VERSION IN MOVEOBJECTS.SETOBJECTS
    Public Sub SetToAudioOrVideo()
        'Set object colours to either orange for Video, yellow for Audio

        Dim Fwhite As Color

        ' IsVideo picks one of two complete palettes. Both branches assign Fwhite, which the
        ' shared tail then applies to the blocks, buttons, doors and labels, so both modes restyle
        ' the same controls.
        If IsVideo Then
            For X As Integer = 0 To Panel_Progress.Controls.Count - 1
                Panel_Progress.Controls(X).BackColor = Color.FromArgb(64, 191, 255)
            Next

            Me.BackColor = Color.FromArgb(255, 128, 0)
            Panel_Player.BackColor = Color.FromArgb(255, 128, 0)
            Fwhite = Color.FromArgb(64, 191, 255)
            Instructions.BackColor = Color.LemonChiffon
            Recording_Instructions.BackColor = Color.LemonChiffon
            Label_ShowMessage.BackColor = Color.LemonChiffon

            Label_Actions.BackColor = Color.LemonChiffon
            Arrow_Button.BackColor = Color.LemonChiffon

            ' The title is set only while it still reads "XXXX", so a title already set stays
            ' unchanged on later calls.
            If Me.Text = "XXXX" Then Me.Text = "Médiacours - " & GetText(144, 0, False)
            Button_Mask.BackgroundImage = My.Resources.mask
            Panel_Backdrop.BackgroundImage = My.Resources.Video_Background1
            Object_Base.BackgroundImage = My.Resources.Video_Scale

            Button_Machine.BackgroundImage = My.Resources.Video_Machine

            Panel_RoundShape.BackgroundImage = My.Resources.Video_Round_Shape

            Button_Animation.BackgroundImage = My.Resources.Animation_orange
            Panel_Buttons_Top.BackColor = Me.BackColor
            Panel_Buttons_Bottom.BackColor = Me.BackColor
            Panel_SetLength.BackgroundImage = My.Resources.StartVideo

            Speech.BackgroundImage = My.Resources.Speech_video
            LightOn.BackgroundImage = My.Resources.lightOn_video
            LightOff.BackgroundImage = My.Resources.lightOff_video
            DoorCoverLeft.BackgroundImage = My.Resources.BlueDoorCover
            DoorCoverRight.BackgroundImage = My.Resources.BlueDoorCover
            Arrow_Button.BackgroundImage = My.Resources.small_blue

            Button_Bit.BackgroundImage = My.Resources.OrangeBit
            ' The cover buttons get one colour for normal, pressed and hover states, so they show
            ' no change when clicked or hovered.
            Button_CoverLeft.BackColor = Color.FromArgb(254, 131, 8)
            Button_CoverRight.BackColor = Color.FromArgb(254, 131, 8)
            Button_CoverLeft.FlatAppearance.MouseDownBackColor = Color.FromArgb(254, 131, 8)
            Button_CoverLeft.FlatAppearance.MouseOverBackColor = Color.FromArgb(254, 131, 8)
            Button_CoverRight.FlatAppearance.MouseDownBackColor = Color.FromArgb(254, 131, 8)
            Button_CoverRight.FlatAppearance.MouseOverBackColor = Color.FromArgb(254, 131, 8)
            Button_SmallBit.BackColor = Color.FromArgb(255, 196, 192)

            ' In video mode, the player pieces show only for a loaded exercise; for a new one, the
            ' round shape stands in. Panel_Browser sits on-screen at 13 only when IsYT is set and
            ' is parked off the left edge at -600 otherwise.
            If NewExercise = False Then
                Panel_RoundShape.Hide()

                VideoBase.Show()
                Button_Shadow.Show()
                MyPlayer.Show()
                If IsYT = False Then
                    Panel_Browser.Left = -600
                Else
                    Panel_Browser.Left = 13
                End If
            Else
                Panel_RoundShape.Show()
                Button_Shadow.Hide()
                MyPlayer.Hide()
                VideoBase.Hide()
            End If

            Line_Top.BackColor = Color.FromArgb(255, 192, 196)
            Line_Bottom1.BackColor = Color.FromArgb(183, 56, 71)
            Line_Bottom2.BackColor = Color.FromArgb(183, 56, 71)
            Line_Bottom3.BackColor = Color.FromArgb(183, 56, 71)
            Line_TopLeft.BackColor = Color.FromArgb(255, 192, 196)
            Line_BottomLeft.BackColor = Color.FromArgb(255, 192, 196)
            Line_Right1.BackColor = Color.FromArgb(183, 56, 71)
            Line_Right2.BackColor = Color.FromArgb(183, 56, 71)
        Else    'AUDIO

            If Me.Text = "XXXX" Then Me.Text = "Médiacours - " & GetText(143, 0, False)

            For X As Integer = 0 To Panel_Progress.Controls.Count - 1
                Panel_Progress.Controls(X).BackColor = Color.LemonChiffon
            Next

            ' Audio mode never uses the browser, so it is always moved off-screen here.
            Panel_Browser.Left = -600

            ' The player pieces are swapped for the round shape only while Button_Animation is
            ' hidden; otherwise their visibility is left as it was.
            If Button_Animation.Visible = False Then
                Button_Shadow.Hide()
                VideoBase.Hide()
                MyPlayer.Hide()
                Panel_RoundShape.Show()
            End If

            Me.BackColor = Color.FromArgb(192, 192, 192)
            Panel_Player.BackColor = Color.FromArgb(192, 192, 192)
            Fwhite = Color.FromArgb(255, 255, 191)
            Instructions.BackColor = Color.White
            Recording_Instructions.BackColor = Color.White
            Label_ShowMessage.BackColor = Color.White

            Label_Actions.BackColor = Color.White
            Arrow_Button.BackColor = Color.White

            Button_Mask.BackgroundImage = My.Resources.mask2
            Panel_Backdrop.BackgroundImage = My.Resources.Audio_Background1

            Object_Base.BackgroundImage = My.Resources.Audio_Scale

            Button_Machine.BackgroundImage = My.Resources.Audio_Machine

            Panel_RoundShape.BackgroundImage = My.Resources.Audio_Round_Shape

            Button_Animation.BackgroundImage = My.Resources.Animation_gray
            Panel_Buttons_Top.BackColor = Me.BackColor
            Panel_Buttons_Bottom.BackColor = Me.BackColor
            Panel_SetLength.BackgroundImage = My.Resources.StartAudio

            Speech.BackgroundImage = My.Resources.Speech_audio
            LightOn.BackgroundImage = My.Resources.lightOn_audio
            LightOff.BackgroundImage = My.Resources.lightOff_audio
            DoorCoverLeft.BackgroundImage = My.Resources.DoorCoverYellow
            DoorCoverRight.BackgroundImage = My.Resources.DoorCoverYellow
            Arrow_Button.BackgroundImage = My.Resources.small_cream

            Button_Bit.BackgroundImage = My.Resources.GreyBit
            Button_CoverLeft.BackColor = Color.FromArgb(192, 192, 192)
            Button_CoverRight.BackColor = Color.FromArgb(192, 192, 192)
            Button_CoverLeft.FlatAppearance.MouseDownBackColor = Color.FromArgb(192, 192, 192)
            Button_CoverLeft.FlatAppearance.MouseOverBackColor = Color.FromArgb(192, 192, 192)
            Button_CoverRight.FlatAppearance.MouseDownBackColor = Color.FromArgb(192, 192, 192)
            Button_CoverRight.FlatAppearance.MouseOverBackColor = Color.FromArgb(192, 192, 192)
            Button_SmallBit.BackColor = Color.FromArgb(240, 240, 240)

            Line_Top.BackColor = Color.FromArgb(242, 242, 242)
            Line_Bottom1.BackColor = Color.FromArgb(121, 121, 121)
            Line_Bottom2.BackColor = Color.FromArgb(121, 121, 121)
            Line_Bottom3.BackColor = Color.FromArgb(121, 121, 121)
            Line_TopLeft.BackColor = Color.FromArgb(242, 242, 242)
            Line_BottomLeft.BackColor = Color.FromArgb(242, 242, 242)
            Line_Right1.BackColor = Color.FromArgb(121, 121, 121)
            Line_Right2.BackColor = Color.FromArgb(121, 121, 121)
        End If

        'COLOURS CAN BE EASILY LOST SO WE SET THEM EACH TIME ON STARTUP - THIS IS BETTER THAN A CLAR BUTTON

        block1.BackColor = Fwhite
        block2.BackColor = Fwhite
        block3.BackColor = Fwhite
        block4.BackColor = Fwhite
        block5.BackColor = Fwhite
        block6.BackColor = Fwhite
        block7.BackColor = Fwhite
        block8.BackColor = Fwhite
        block9.BackColor = Fwhite
        block10.BackColor = Fwhite
        Label_SetLength.BackColor = Fwhite

        ' Button_Base also gets its border, pressed and hover colours, so the flat button blends
        ' into the backdrop in every state.
        Button_Base.BackColor = Fwhite
        Button_Base.FlatAppearance.BorderColor = Fwhite
        Button_Base.FlatAppearance.MouseDownBackColor = Fwhite
        Button_Base.FlatAppearance.MouseOverBackColor = Fwhite

        Button_Back.BackColor = Fwhite
        Button_ChangePos.BackColor = Fwhite
        Button_Delete.BackColor = Fwhite
        Button_Details.BackColor = Fwhite
        Button_GoEnd.BackColor = Fwhite
        Button_Back2.BackColor = Fwhite
        Button_Back3.BackColor = Fwhite
        Button_GoStart.BackColor = Fwhite
        Button_Help.BackColor = Fwhite
        Button_Help2.BackColor = Fwhite
        Button_New.BackColor = Fwhite
        Button_New2.BackColor = Fwhite
        Button_Next.BackColor = Fwhite
        Button_Open.BackColor = Fwhite
        Button_Open2.BackColor = Fwhite
        Button_Pause.BackColor = Fwhite
        Button_Play.BackColor = Fwhite
        Button_PauseRecord.BackColor = Fwhite
        Button_Quit.BackColor = Fwhite
        Button_Replay.BackColor = Fwhite
        Button_Documents.BackColor = Fwhite
        Button_StopRecord.BackColor = Fwhite
        Label_System.BackColor = Fwhite
        Button_Volume.BackColor = Fwhite
        Button_Test.BackColor = Fwhite
        Button_Reception.BackColor = Fwhite
        Doors_Panel.BackColor = Fwhite
        Label_Branelio.BackColor = Fwhite

        LeftDoor.BackColor = Fwhite
        RightDoor.BackColor = Fwhite


    End Sub

    Private Sub Button_Details_Click(sender As Object, e As EventArgs) Handles Button_Details.Click
        ' Dtype encodes two choices shown as paired checkboxes. Values 1 and 3 tick no player
        ' buttons, 2 and 4 tick player buttons; 1 and 2 tick tasks shown, 3 and 4 do not. The
        ' ticked box is highlighted LemonChiffon and the other White, and any other Dtype leaves
        ' the boxes as they were.
        If Dtype = 1 Then
            With MoveObjects
                .CheckBox_NoPlayerButtons.Checked = True
                .CheckBox_NoPlayerButtons.BackColor = Color.LemonChiffon
                .CheckBox_PlayerButtons.Checked = False
                .CheckBox_PlayerButtons.BackColor = Color.White
                .CheckBox_TasksShown.Checked = True
                .CheckBox_TasksShown.BackColor = Color.LemonChiffon
            End With
        ElseIf Dtype = 2 Then
            With MoveObjects
                .CheckBox_NoPlayerButtons.Checked = False
                .CheckBox_NoPlayerButtons.BackColor = Color.White
                .CheckBox_PlayerButtons.Checked = True
                .CheckBox_PlayerButtons.BackColor = Color.LemonChiffon
                .CheckBox_TasksShown.Checked = True
                .CheckBox_TasksShown.BackColor = Color.LemonChiffon
            End With
        ElseIf Dtype = 3 Then
            With MoveObjects
                .CheckBox_NoPlayerButtons.Checked = True
                .CheckBox_NoPlayerButtons.BackColor = Color.LemonChiffon
                .CheckBox_PlayerButtons.Checked = False
                .CheckBox_PlayerButtons.BackColor = Color.White
                .CheckBox_TasksShown.Checked = False
                .CheckBox_TasksShown.BackColor = Color.White
            End With
        ElseIf Dtype = 4 Then 'Storyboard

            With MoveObjects
                .CheckBox_NoPlayerButtons.Checked = False
                .CheckBox_NoPlayerButtons.BackColor = Color.White
                .CheckBox_PlayerButtons.Checked = True
                .CheckBox_PlayerButtons.BackColor = Color.LemonChiffon
                .CheckBox_TasksShown.Checked = False
                .CheckBox_TasksShown.BackColor = Color.White
            End With
        End If

        ' When the language is not on the list, its option is disabled and GetText(196) gets the
        ' language name plus a full stop in place of "$". For example, a language of "French" puts
        ' "French." where "$" stood.
        If LanguageIsOnList() = True Then
            MoveObjects.CheckBox_Language.Enabled = True
            MoveObjects.CheckBox_Language.Text = GetText(168, 0, False) & " " & language
        Else
            Dim XX As String = GetText(196, 0, False)
            XX = XX.Replace("$", language & ".")
            MoveObjects.CheckBox_Language.Enabled = False
            MoveObjects.CheckBox_Language.Text = XX
        End If

        ' UseLanguage decides which of the two language boxes is ticked and highlighted; exactly
        ' one of them ends up ticked either way.
        If UseLanguage Then
            MoveObjects.CheckBox_DefaultLanguage.Checked = False
            MoveObjects.CheckBox_Language.Checked = True

            MoveObjects.CheckBox_DefaultLanguage.BackColor = Color.White
            MoveObjects.CheckBox_Language.BackColor = Color.LemonChiffon
        Else
            MoveObjects.CheckBox_DefaultLanguage.Checked = True
            MoveObjects.CheckBox_Language.Checked = False

            MoveObjects.CheckBox_DefaultLanguage.BackColor = Color.LemonChiffon
            MoveObjects.CheckBox_Language.BackColor = Color.White
        End If

        ' The counters show Previews and Attempts, converted to text on assignment.
        MoveObjects.Dcounter.Text = Previews
        MoveObjects.Tcounter.Text = Attempts

        ' Only the Details panel is shown among the dialog's panels, and its close button is
        ' hidden, so the same dialog serves this view.
        MoveObjects.Details.Show()
        MoveObjects.Zones.Hide()
        MoveObjects.Fixed_Size_Objects.Hide()
        MoveObjects.MoveRecording.Hide()
        MoveObjects.Deleting.Hide()

        ' Sizes and position pass through ScaleUp, with False for the width and True for the
        ' height and top.
        MoveObjects.Width = ScaleUp(423, False)
        MoveObjects.Height = ScaleUp(673, True)
        MoveObjects.Text = GetText(102, 0, False)

        MoveObjects.Button_CloseWindow.Hide()

        MoveObjects.Top = ScaleUp(50, True)
        ' ShowDialog is modal, so the handler waits here until MoveObjects is closed.
        MoveObjects.ShowDialog()

    End Sub


    ''' <summary>
    ''' Covers the whole form with FrontDoor, brought to the front and sized to the form. Update
    ''' paints it at once, so the cover is visible before the slower work that follows.
    ''' </summary>
    Private Sub ShowFrontDoor()
        FrontDoor.FlatAppearance.BorderSize = 1
        FrontDoor.BringToFront()
        FrontDoor.Width = Me.Width
        FrontDoor.Height = Me.Height
        FrontDoor.Show()
        Me.Update()
    End Sub

    Private Sub Transition(DestinationCode As Byte)
        ' DestinationCode picks the next screen: 4 the Start form, 1 this form, 2 the images form
        ' and 3 the teacher console. Position and window state are saved first for the Start
        ' branch, and any other code shows only the cover.
        Transitioning = True

        TheLeft = Me.Left
        TheTop = Me.Top

        If Me.WindowState = FormWindowState.Maximized Then
            LastWindowState = 1 ' Max
        Else
            LastWindowState = 0 ' Norm
        End If

        ' The cover takes the form's current background colour, orange for video and grey for
        ' audio, so it blends with what it hides.
        If IsVideo Then
            FrontDoor.BackColor = Color.FromArgb(255, 128, 0)
        Else
            FrontDoor.BackColor = Color.FromArgb(192, 192, 192)
        End If

        ShowFrontDoor()

        If DestinationCode = 4 Then
            Dim ThePoint As New Point(TheLeft, TheTop)

            Start.Location = ThePoint

            ' The Start animation timer is started only when SubjectTotal is below 7.
            If SubjectTotal < 7 Then
                Start.Timer_Animation.Start()
            End If

            Start.ShowInTaskbar = True
            Start.Opacity = 1
            Start.Show()

            If LastWindowState = 1 Then
                Start.WindowState = FormWindowState.Maximized
            Else
                Start.WindowState = FormWindowState.Normal
            End If
            Start.Update()

            ' This form closes only after Start is shown and painted, so a window stays visible
            ' throughout. GetSubjects runs last, after the switch.
            Me.Close()

            ' Setting TopMost on and then off raises the window above others without leaving it
            ' always on top; the images and console branches do the same.
            Start.TopMost = True
            Start.TopMost = False

            Start.GetSubjects(True)

            Exit Sub

        ElseIf DestinationCode = 1 Then 'AUDIO VIDEO
            ' Code 1 is the only branch that keeps this form, so it clears Transitioning. It
            ' reloads HoldEx unless a new exercise is starting, in which case it clears ExName and
            ' NewExercise, then restyles for the current kind.
            Transitioning = False

            If Not NewExercise Then
                LoadFile(HoldEx)
            Else
                NewExercise = False
                ExName = ""
            End If

            Call SetToAudioOrVideo()            'Allow the user to know if it is video or audio

            MyCountDown = -5000


            Exit Sub

        ElseIf DestinationCode = 2 Then  'IMAGES

            ' Same new-or-load rule as code 1, applied to the images form before it is shown.
            If Not NewExercise Then
                Images.LoadFile(HoldEx)
            Else
                NewExercise = False
                ExName = ""
            End If


            Images.Show()
            Images.Update()

            Me.Close()

            Images.TopMost = True
            Images.TopMost = False

            Exit Sub

        ElseIf DestinationCode = 3 Then  'TEACHER CONSOLE

            ' The wait cursor covers the console setup. Its animation and user-name timers are
            ' stopped and its overlays switched before it is shown.
            Me.Cursor = Cursors.WaitCursor

            Teacher_Console.Panel_Overlay1.Hide()
            Teacher_Console.Panel_Overlay2.Show()
            Teacher_Console.LinkLabel_Video.Hide()

            Teacher_Console.Button_Animation.Hide()
            Teacher_Console.Speech.Hide()
            Teacher_Console.Panel_RoundShape.Hide()
            Teacher_Console.Timer_Animation.Enabled = False
            Teacher_Console.Timer_UserName.Enabled = False
            Teacher_Console.Show()

            Teacher_Console.Update()

            Me.Close()

            Teacher_Console.TopMost = True
            Teacher_Console.TopMost = False

            Exit Sub

        End If

    End Sub

    ''' <summary>
    ''' Quit goes through SaveFile with code 1, alongside the save-first paths of Open (2) and New
    ''' (3).
    ''' </summary>
    Private Sub Button_Quit_Click(sender As Object, e As EventArgs) Handles Button_Quit.Click
        SaveFile(1)
    End Sub

    Private Sub Button_Test_Click(sender As Object, e As EventArgs) Handles Button_Test.Click
        ' Button_Test toggles: a second click while Test is set calls ResetToStart instead of
        ' showing test mode again.
        If Test Then
            ResetToStart()
            Exit Sub
        End If

        ShowTest()
    End Sub

    Private Sub ShowTest()
        ' Entering test mode disables Help, Back and Quit and shows the cover buttons. It also
        ' re-enables both start buttons with the start1 image that the start handlers swap away.
        Test = True

        HideAll(False)

        Label_ActionsShadow.Hide()
        Label_Actions.Hide()
        SetButtons()

        Button_CoverLeft.Show()
        Button_CoverRight.Show()
        Button_Bit.Show()
        Button_SmallBit.Hide()

        Button_Help2.Enabled = False
        Button_Back2.Enabled = False
        Button_Quit.Enabled = False

        Button_Start1.Enabled = True
        Button_Start1.Image = My.Resources.start1
        Button_Start2.Enabled = True
        Button_Start2.Image = My.Resources.start1

        ' Dtype 1 and 3, shown as no player buttons in the details dialog, hide play, pause and
        ' the jump buttons, block ChangePos and offer both start buttons. Values 2 and 4 keep
        ' those controls, allow ChangePos and offer only Start2.
        If Dtype = 1 Or Dtype = 3 Then         'AUDIO 
            Button_ChangePos.Enabled = False

            Button_Play.Hide()
            Button_Pause.Hide()
            Button_GoStart.Hide()
            Button_GoEnd.Hide()

            Button_Start1.Show()
            Button_Start2.Show()

        Else ' VIDEO
            Button_ChangePos.Enabled = True
            Button_Start2.Show()
        End If

        ' Replay appears only when Attempts is above 1; with 0 or 1 it stays hidden.
        If Attempts > 1 Then
            Button_Replay.Show()
        Else
            Button_Replay.Hide()
        End If

    End Sub


    Private Sub Button_Start1_Click(sender As Object, e As EventArgs) Handles Button_Start1.Click
        ' Both start buttons are disabled and given the start2 image at once, so neither can be
        ' clicked again while StartPlayer runs; ShowTest restores them.
        Button_Start1.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        Button_Start1.Enabled = False
        Button_Start1.Image = My.Resources.start2
        Button_Start2.Enabled = False
        Button_Start2.Image = My.Resources.start2

        ' Set just before StartPlayer is called, marking this run as a preview taken from the
        ' start.
        Preview = True
        FromStart = True
        StartPlayer()

    End Sub

    Private Sub Button_Start2_Click(sender As Object, e As EventArgs) Handles Button_Start2.Click
        Button_Start2.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        Button_Start1.Enabled = False
        Button_Start1.Image = My.Resources.start2
        Button_Start2.Enabled = False
        Button_Start2.Image = My.Resources.start2

        ' For Dtype 2 and 4, whose player buttons stayed visible in test mode, those buttons are
        ' hidden once the run begins.
        If Dtype = 2 Or Dtype = 4 Then 'VIDEO 
            Button_Play.Hide()
            Button_Pause.Hide()
            Button_GoStart.Hide()
            Button_GoEnd.Hide()
        End If

        ' Same as Start1 except that Preview is False, so this run is not a preview.
        Preview = False
        FromStart = True
        StartPlayer()

    End Sub


End Class
