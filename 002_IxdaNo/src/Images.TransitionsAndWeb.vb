' Drives the lesson player of the Images form. Timer_Counter_Tick is a state machine that walks
' each presentation row of Pdetails through three phases: it opens the doors, starts a sound, a
' countdown or a wait for the user, and closes the doors when CountDown runs out. A phase either
' stops the timer and returns, handing control to a sound player, WebTool or the buttons, or
' leaves the timer running so later ticks count CountDown down to zero. PhaseOver, PhaseNumber,
' Nombre and CountDown carry the state from one tick to the next. ShowWebPage shows web rows in
' WebTool and can shrink this form into a small control strip, and Images_Move keeps the companion
' windows attached. Transition covers the form with FrontDoor, shows the Start, Audio_Video or
' Teacher_Console form, and then closes this one.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Web
Imports AxWMPLib

Partial Public Class Images
    Inherits Form

#Region "Revision"

    ' Set while a tick runs: the door animation and Sleep let the message loop run, and a tick
    ' coming then would start the next phase in the middle of this one; it is skipped.
    Private InTick As Boolean

    ''' <summary>
    ''' Each tick first advances the phase when PhaseOver is set, then runs the countdown. An Exit
    ''' Sub in the setup skips the countdown step, so paths that hand control to a sound, WebTool or
    ''' the user bypass it. Paths that fall through are counted down in the same tick. Finally
    ''' clears InTick on every exit, including the early ResetToStart return.
    ''' </summary>
    Private Sub Timer_Counter_Tick(sender As Object, e As EventArgs) Handles Timer_Counter.Tick
        If InTick Then Exit Sub
        InTick = True
        Try

        ' MONITOR THE COUNTER TO START EVENTS

        If PhaseOver = True Then
            ' Cleared at once so the setup below runs once per phase; the countdown's end branch
            ' sets it again when CountDown reaches zero.
            PhaseOver = False

            ' SHOW MEDIA CONTROLS IF NEED BE

            If WebTool.Visible = True Then
                Width = ScaleUp(500)
            End If


            ' PREPARE NEW STEP IN LESSON


            ' INCREMENT PHASE NUMBER

            TimeDisplay_Shadow.Hide()
            TimeDisplay.Hide()
            ' Phases run 1, 2, 3, and reaching 4 wraps to phase 1 of the next presentation.
            ' Example: Nombre 2 at phase 3 becomes Nombre 3 at phase 1, which reads row 2 of
            ' Pdetails.
            PhaseNumber = PhaseNumber + 1
            If PhaseNumber = 4 Then

                ' ONE PRESENTATION COMPLETE, INCREMENT TO NEXT PRESENTATION

                PhaseNumber = 1
                Nombre = Nombre + 1

                ' IS THERE ANOTHER PRESENTATION? IF SO GO ON OTHERWISE RESET

                If Pdetails(Nombre - 1, 0) = Nothing Then

                    ' An empty file name in column 0 marks the end of the rows, so the whole run
                    ' goes back to the start; a VB String compared with Nothing is also equal when
                    ' it is empty.
                    ResetToStart()
                    Exit Sub
                Else
                    If WebTool.Visible = True Then
                        ' AllowClose is set before Close so the previous presentation's web window
                        ' is let through to close before the next presentation starts.
                        WebTool.AllowClose = True
                        WebTool.Close()
                    End If
                End If

            End If

            ''''''''''''''''''''''''''''''''''''''
            ''    PREPARE NEW PRESENTATION
            ''''''''''''''''''''''''''''''''''''''

            If Nombre > 0 Then


                ''''''''''''''''''''''''''''''''''''''
                ''    PHASE 1
                ''''''''''''''''''''''''''''''''''''''



                If PhaseNumber = 1 Then

                    ''''''''''''''''''''''''''''''''''''''
                    ''    PREPARE A PRESENTATION
                    ''''''''''''''''''''''''''''''''''''''

                    ' START FIRST MP3 PHASE 1

                    Dim Temp As String = Pdetails(Nombre - 1, 0)
                    ' The phase sound is named from the image name, through RecNameFromImageName,
                    ' followed by the phase number and .mp3, and is looked up under FilesHome.
                    Temp = RecNameFromImageName(Temp) & PhaseNumber & ".mp3"

                    ' DECLARE NEW DOCUMENT IN CHARGE 

                    Dim FileN As String = Pdetails(Nombre - 1, 0).Trim

                    ' Column 1 picks the kind of document. Rows marked "web" open in WebTool and
                    ' stop the counter; any other value shows a picture in this form.
                    If Pdetails(Nombre - 1, 1) = "web" Then

                        IsExercise = True
                        Timer_Counter.Stop()
                        FileN = RemovePrefix(FileN)

                        ' The address is kept in the WebAddress field as well as passed on.
                        ' Label_Reload is shown only for web rows and hidden for pictures.
                        WebAddress = FileN
                        ShowWebPage(FileN, False)
                        Label_Reload.Show()

                    Else

                        ' The form is restored with ResetImagesForm only when it is narrower than
                        ' the saved TheWidth, as it is after ShowWebPage shrinks it into the
                        ' control strip.
                        If Width < TheWidth Then
                            ResetImagesForm()
                        End If

                        Label_Reload.Hide()
                        ShowPicture()


                    End If
                    ' The door banner combines the document number with a phase caption; phases 2
                    ' and 3 build it the same way with other captions.
                    OpenDoors(GetText(209, 0).ToUpper & " " & Nombre & " - " & GetText(188, 0))

                    ShowMyText()

                    ''''''''''''''''''''''''''
                    ''    STARTING SOUND
                    ''''''''''''''''''''''''''
                    Cursor = Cursors.Default

                    ' IF NO MP3 PHASE ONE DON'T SHOW RECORD BUTTON

                    If Pdetails(Nombre - 1, 3) = "xxxx" Then
                        ' Column 3 set to "xxxx" gives phase 1 no countdown. The counter stops,
                        ' Record and Pause are hidden and only Next is offered.
                        Button_Record.Hide()
                        Button_Pause.Hide()
                        Button_Next.Show()
                        UserControls.Show()
                        CountDown = 0
                        Timer_Counter.Stop()

                        ' PLAY SOUND FILE
                        If File.Exists(FilesHome & Temp) Then
                            ' Without WebTool the sound plays in this form. With WebTool, the file
                            ' is handed to it with IsLimited False and nothing is played here.
                            If WebTool.Visible = False Then
                                StartSoundPlayer(FilesHome & Temp)
                                Exit Sub
                            Else
                                WebTool.FileToPlay = FilesHome & Temp
                                WebTool.IsLimited = False

                                Timer_Counter.Stop()
                                Exit Sub
                            End If

                            ' NO SOUND
                        Else

                            ' With no sound file, a non-exercise run goes through DisplayTime(0).
                            ' An exercise shows the MEMORIZE caption and enables Next with its
                            ' start1 image.
                            If Exercise = False Then
                                DisplayTime(0)
                                Exit Sub
                            Else
                                TimeDisplay.Text = GetText(77) ' MEMORIZE
                                ' The shadow label is resized to the text label after each text
                                ' change so the two keep the same size.
                                TimeDisplay_Shadow.Width = TimeDisplay.Width
                                TimeDisplay_Shadow.Height = TimeDisplay.Height
                                TimeDisplay.Show()
                                TimeDisplay_Shadow.Show()
                                Button_Next.Enabled = True
                                Button_Next.Image = My.Resources.start1
                                Exit Sub
                            End If

                        End If

                    Else

                        ''''''''''''''''''''''''''''''''''''''
                        ''    PHASE 2 TIMER
                        ''''''''''''''''''''''''''''''''''''''
                        ' 0 = FILE NAME
                        ' 1 = TYPE
                        ' 2 = PIC FILE
                        ' 3 = HAS RECORD
                        ' 4 = REC HAS TIMER
                        ' 5 = HAS FLOW TIME
                        ' 6 = FLOW IS TYPED
                        ' 7 = TYPED TEXT OR FILE
                        ' 8 = TIMER OR WORDS


                        If Exercise = True Then CountDown = CInt(Pdetails(Nombre - 1, 3) + 2) Else CountDown = 0

                        ' BEGIN LETTER
                        If File.Exists(FilesHome & Temp) Then
                            ' In an exercise CountDown is column 3 plus 2, and 0 otherwise; VB
                            ' adds the numeric string as a number, so "30" gives 32. When the
                            ' sound plays here, one tick is taken off (31), while the WebTool path
                            ' keeps 32. The counter is stopped on both paths.
                            If WebTool.Visible = False Then
                                CountDown = CountDown - 1
                                StartSoundPlayer2(FilesHome & Temp)
                            Else

                                WebTool.FileToPlay = FilesHome & Temp
                                WebTool.IsLimited = True
                            End If
                            Timer_Counter.Stop()
                            Exit Sub

                            ' NO SOUND START TIMER
                        Else

                            If Exercise = False Then
                                Timer_Counter.Stop()
                                ' Outside exercises the raw column value goes to DisplayTime and
                                ' the counter stops.
                                DisplayTime(Pdetails(Nombre - 1, 3))
                                Exit Sub
                            Else
                                ' In an exercise the timer keeps running. The TimeLeft caption
                                ' depends on whether column 4 is filled, and control falls through
                                ' to the countdown below, which takes a tick off in this same call
                                ' (32 becomes 31).
                                If Pdetails(Nombre - 1, 4) <> Nothing Then
                                    DisplayTimeLeft(GetText(119) & " " & GetText(98))
                                Else
                                    DisplayTimeLeft(GetText(106) & " " & GetText(98))
                                End If
                                TimeLeft.Show()

                                ' Update paints the caption at once instead of waiting for the
                                ' next paint message.
                                Update()

                            End If

                        End If
                    End If

                    ''''''''''''''''''''''''''''''''''''''
                    ''    PHASE 2
                    ''''''''''''''''''''''''''''''''''''''

                ElseIf PhaseNumber = 2 Then

                    Dim Temp As String = Pdetails(Nombre - 1, 0)
                    ' Same naming as phase 1, so phase 2 looks for the name followed by 2.mp3.
                    Temp = RecNameFromImageName(Temp) & PhaseNumber & ".mp3"

                    ' IF IT HAS NO FLOW, SHOW "LIGHT OUT" TO RECORD TO

                    If Pdetails(Nombre - 1, 4) = "xxxx" Then

                        ' Column 4 set to "xxxx" gives phase 2 no countdown. Record, Pause and
                        ' Next are shown and the timer is stopped, so no tick advances the phase
                        ' until the timer starts again.
                        OpenDoors(GetText(209, 0).ToUpper & " " & Nombre & " - " & GetText(119))

                        ShowMyText()

                        Button_Record.Show()
                        Button_Pause.Show()
                        Button_Next.Show()
                        UserControls.Show()

                        ' Exercises show LightOff and widen a web strip to 790 scaled. Other runs
                        ' show the instruction panel with its shadow and make a web strip 185
                        ' scaled tall.
                        If Exercise = True Then
                            If WebTool.Visible = True Then
                                Width = ScaleUp(790)
                            End If
                            LightOff.Show()
                        Else

                            If WebTool.Visible = True Then
                                Height = ScaleUp(185, True)
                            End If
                            UserControls_Instructions.Show()
                            UserControls_Shadow.Show()
                        End If

                        Timer_Counter.Stop()
                        CountDown = 0

                        ' PLAY SOUND FILE
                        If File.Exists(FilesHome & Temp) Then

                            StartSoundPlayer(FilesHome & Temp)
                            Exit Sub

                            ' NO SOUND
                        Else

                            Cursor = Cursors.Default

                            If Exercise = False Then
                                DisplayTime(0)
                                Exit Sub
                            Else
                                ' In an exercise with no phase 2 sound, recording is enabled at
                                ' once with the MIC_on image and the RECORD caption is shown.
                                Button_Record.Enabled = True
                                Button_Record.Image = My.Resources.MIC_on
                                TimeDisplay.Text = GetText(75) ' RECORD
                                TimeDisplay_Shadow.Width = TimeDisplay.Width
                                TimeDisplay_Shadow.Height = TimeDisplay.Height
                                TimeDisplay.Show()
                                TimeDisplay_Shadow.Show()
                                Exit Sub

                            End If

                        End If

                    Else

                        ''''''''''''''''''''''''''''''''''''''
                        ''   IT HAS A RECORDING FLOW TIMER
                        ''''''''''''''''''''''''''''''''''''''

                        'ACTIVATE COUNTER
                        If Pdetails(Nombre - 1, 4) = Nothing Then
                            ' An empty column 4 skips phase 2. CountDown 0 with the timer running
                            ' falls into the countdown's end branch in this same tick, which sets
                            ' PhaseOver, so the next tick starts phase 3.
                            CountDown = 0
                            Timer_Counter.Start()
                        Else

                            OpenDoors(GetText(209, 0).ToUpper & " " & Nombre & " - " & GetText(119))

                            ShowMyText()

                            If Exercise = True Then
                                If WebTool.Visible = True Then
                                    Width = ScaleUp(790)
                                End If
                                ' LightOff is painted with Update and held for 500 ms. When no
                                ' sound plays, the fall-through countdown then swaps it for
                                ' LightOn in this same tick.
                                LightOff.Show()
                                Update()
                                Sleep(500)
                                ' Same rule as phase 1 but read from column 4: a value of 20 gives
                                ' 22, or 21 once a sound starts below.
                                CountDown = CInt(Pdetails(Nombre - 1, 4) + 2)
                            Else
                                CountDown = 0
                            End If

                            ' BEGIN LETTER
                            If File.Exists(FilesHome & Temp) Then
                                CountDown = CountDown - 1
                                StartSoundPlayer2(FilesHome & Temp)
                                Timer_Counter.Stop()
                                Exit Sub

                                ' NO SOUND START TIMER
                            Else

                                If Exercise = False Then
                                    Timer_Counter.Stop()
                                    DisplayTime(Pdetails(Nombre - 1, 4))
                                    Exit Sub
                                Else
                                    ' The caption chosen here depends on whether column 5, the
                                    ' phase 3 setting, is filled.
                                    If Pdetails(Nombre - 1, 5) <> Nothing Then
                                        DisplayTimeLeft(GetText(106) & " " & GetText(98))
                                    Else
                                        DisplayTimeLeft(GetText(149) & " " & GetText(98))
                                    End If
                                    TimeLeft.Show()
                                    Update()

                                End If

                            End If
                        End If

                    End If

                    ''''''''''''''''''''''''''''''''''''''
                    ''    PHASE 3
                    ''''''''''''''''''''''''''''''''''''''

                ElseIf PhaseNumber = 3 Then

                    Dim Temp As String = Pdetails(Nombre - 1, 0)
                    Temp = RecNameFromImageName(Temp) & PhaseNumber & ".mp3"

                    If Pdetails(Nombre - 1, 5) = "xxxx" Then

                        ''''''''''''''''''''''''''''''''''''''
                        '' NO FLOW TIME
                        ''''''''''''''''''''''''''''''''''''''

                        OpenDoors(GetText(209, 0).ToUpper & " " & Nombre & " - " & GetText(106))

                        ' Column 5 set to "xxxx" gives phase 3 no countdown: only Next is offered
                        ' and the timer stops.
                        ShowMyText()

                        Button_Record.Hide()
                        Button_Pause.Hide()
                        Button_Next.Show()
                        UserControls.Show()
                        Timer_Counter.Stop()
                        CountDown = 0

                        ' PLAY SOUND FILE
                        If File.Exists(FilesHome & Temp) Then

                            StartSoundPlayer(FilesHome & Temp)
                            Exit Sub

                            ' NO SOUND
                        Else

                            If Exercise = False Then
                                DisplayTime(0)
                                Exit Sub
                            Else

                                ' An exercise without a phase 3 sound opens Pad owned by this
                                ' form. Over a web page Pad is made TopMost instead of being
                                ' placed 250 scaled from the top, and it takes focus.
                                With Pad
                                    .Button_ClosePad.BackColor = Color.FromArgb(192, 220, 192)

                                    .Owner = Me
                                    If WebTool.Visible = False Then
                                        .Top = ScaleUp(250, True)
                                    Else
                                        .TopMost = True
                                    End If

                                    .Height = ScaleUp(466, True)

                                    .Opacity = 1
                                    .Show()
                                    .Focus()
                                End With
                                Exit Sub

                            End If

                        End If

                    Else

                        ''''''''''''''''''''''''''''''''''''''
                        '' IT HAS A FLOW TIME
                        ''''''''''''''''''''''''''''''''''''''

                        'ACTIVATE COUNTER
                        If Pdetails(Nombre - 1, 5) = Nothing Then
                            ' An empty column 5 skips phase 3 the same way an empty column 4 skips
                            ' phase 2, so the next tick wraps to the next presentation.
                            CountDown = 0
                            Timer_Counter.Start()
                        Else

                            OpenDoors(GetText(209, 0).ToUpper & " " & Nombre & " - " & GetText(106))

                            ShowMyText()

                            If Exercise = True Then

                                ' Countdown from column 5 plus 2, without the Sleep or the light
                                ' switch used in phase 2.
                                CountDown = CInt(Pdetails(Nombre - 1, 5) + 2)
                            Else
                                CountDown = 0
                            End If

                            ' BEGIN LETTER
                            If File.Exists(FilesHome & Temp) Then
                                CountDown = CountDown - 1
                                StartSoundPlayer2(FilesHome & Temp)
                                Timer_Counter.Stop()
                                Exit Sub

                                ' NO SOUND START TIMER
                            Else

                                Cursor = Cursors.Default

                                If Exercise = False Then
                                    Timer_Counter.Stop()
                                    DisplayTime(Pdetails(Nombre - 1, 5))
                                    Exit Sub
                                Else

                                    DisplayTimeLeft(GetText(149) & " " & GetText(98))

                                    TimeLeft.Show()
                                    Update()

                                    ' start pad
                                    With Pad
                                        ' Here Pad opens with NoConfirmation set and the countdown
                                        ' keeps running. The end branch below closes Pad when
                                        ' CountDown reaches zero.
                                        .Button_ClosePad.BackColor = Color.FromArgb(192, 220, 192)
                                        .Owner = Me
                                        .Top = ScaleUp(250, True)
                                        .Height = ScaleUp(390, True)
                                        .NoConfirmation = True
                                        .Opacity = 1
                                        .Show()
                                    End With

                                End If

                            End If
                        End If

                    End If

                End If

            End If
        End If


        ''''''''''''''''''''''''''''''''''''''
        '' RUN COUNTER
        ''''''''''''''''''''''''''''''''''''''

        If CountDown > 0 Then

            ' Each tick with time left takes one off. Exercises show the remainder through
            ' SecondsToMinSec, so a CountDown of 32 is shown as 31 after its first tick.
            CountDown = CountDown - 1

            If Exercise = True Then
                CounterDisplay.Text = SecondsToMinSec(CountDown)
                CounterDisplay.Update()
            End If

            ''''''''''''''''''''''''''''''''''''''
            ' PAUSE BETWEEN PHASE ONE AND TWO
            ''''''''''''''''''''''''''''''''''''''
            If PhaseNumber = 2 Then
                ' In phase 2 the first counted tick swaps LightOff for LightOn and shows the
                ' Label_Record caption. Later ticks find LightOff hidden and change nothing.
                If LightOff.Visible = True Then
                    LightOff.Hide()
                    LightOn.Show()

                    Label_Record.Text = GetText(117)
                    Label_Record_Shadow.Width = Label_Record.Width
                    Label_Record_Shadow.Height = Label_Record.Height
                    Label_Record.Show()
                    Label_Record_Shadow.Show()
                End If

            End If

        Else ' NO SOUND TIMER FINISHING START ANOTHER CAPTATION

            ' A CountDown of zero or below ends whichever phase was running. PhaseOver is set so
            ' the next tick advances, the doors close, and the phase controls are hidden or
            ' disabled.
            ResetTextDisplay()
            PhaseOver = True

            CloseDoors()

            LightOff.Hide()
            If LightOn.Visible = True Then
                LightOn.Hide()
                Label_Record.Hide()
                Label_Record_Shadow.Hide()
            End If

            If UserControls_Instructions.Visible = True Then
                UserControls_Shadow.Hide()
                UserControls_Instructions.Hide()
            End If

            UserControls.Hide()
            Button_Next.Enabled = False
            Button_Next.Image = My.Resources.start2
            Button_Record.Enabled = False
            Button_Pause.Enabled = False

            If TimeLeft.Visible = True Then TimeLeft.Hide()
            ' Pad is closed at each phase end, whether or not this phase opened it.
            Pad.Close()
            ' END OF SCENE 3 LESSON
            If Dtype = 2 And Exercise = False And PhaseNumber = 1 Then
                ' With Dtype 2 outside an exercise, a finished phase 1 jumps to 3. The next tick
                ' then wraps to 4 and moves straight to the next presentation, skipping phases 2
                ' and 3.
                PhaseNumber = 3
            End If
        End If
        Finally
            ' Cleared in Finally so an early Exit Sub or an exception does not leave later ticks
            ' skipped.
            InTick = False
        End Try
    End Sub

#End Region

#Region "Transitions"

    ''' <summary>
    ''' Covers the whole form with FrontDoor, sized to the current Width and Height and brought to
    ''' the front. Update and Refresh force an immediate paint so the cover shows before Transition
    ''' swaps forms.
    ''' </summary>
    Private Sub ShowFrontDoor()
        ' ALL CURTAIN DOORS OPEN
        FrontDoor.FlatAppearance.BorderSize = 1
        FrontDoor.BringToFront()
        FrontDoor.Width = Width
        FrontDoor.Height = Height
        FrontDoor.Show()
        FrontDoor.Update()
        Refresh()
    End Sub

    ''' <summary>
    ''' Saves this form's position and maximized state in TheLeft, TheTop and LastWindowState and
    ''' covers the form. It then shows the destination chosen by DestinationCode (3 Start, 1
    ''' Audio_Video, 2 Teacher_Console) before closing this form. Any other code only covers the
    ''' form and clears UseLanguage.
    ''' </summary>
    Private Sub Transition(DestinationCode As Byte)
        Transitioning = True
        TheLeft = Left
        TheTop = Top

        If WindowState = FormWindowState.Maximized Then
            LastWindowState = 1

        Else
            LastWindowState = 0
        End If

        ShowFrontDoor()
        UseLanguage = False
        ' GO TO A DESTINATION 
        If DestinationCode = 3 Then
            ' GO BACK TO REVIEW OR PRESENTATION
            Start.Location = New Point(TheLeft, TheTop)
            Start.ShowInTaskbar = True
            Start.Opacity = 1

            ' Start's animation timer is started only when SubjectTotal is below 7.
            If SubjectTotal < 7 Then
                Start.Timer_Animation.Start()
            End If

            Start.Show()
            ' The destination copies the saved window state, so a maximized Images form returns to
            ' a maximized Start.
            If LastWindowState = 1 Then
                Start.WindowState = FormWindowState.Maximized
            Else
                Start.WindowState = FormWindowState.Normal

            End If
            Start.Update()
            ' This form closes only after the destination has been shown and updated. Setting
            ' TopMost True then False raises the destination to the front without keeping it above
            ' other windows.
            Close()
            Start.TopMost = True
            Start.TopMost = False
            Start.GetSubjects(True)

        ElseIf DestinationCode = 1 Then

            ' GO BACK TO THE EDITOR IF NEED BU

            Audio_Video.SetToAudioOrVideo()

            ' An existing exercise is reloaded into the editor from HoldEx. A new one has its name
            ' cleared instead, as has this picture exercise when no other was opened (LoadFile
            ' cleared HoldEx), so the audio editor starts empty.
            If NewExercise = False And HoldEx <> Nothing Then
                Audio_Video.LoadFile(HoldEx)
            Else
                ExName = ""
            End If

            Audio_Video.Show()
            Audio_Video.Update()
            Close()
            Audio_Video.TopMost = True
            Audio_Video.TopMost = False

        ElseIf DestinationCode = 2 Then

            ' GO BACK TO CONSOLE

            Cursor = Cursors.WaitCursor

            ' Teacher_Console is shown with its exit overlay, its animation and user-name timers
            ' disabled, following the same Show, Close, TopMost order as the other destinations.
            With Teacher_Console
                ' INDICATE IT IS AN EXIT 
                .Panel_Overlay1.Hide()
                .Panel_Overlay2.Show()
                .LinkLabel_Video.Hide()
                .Button_Animation.Hide()
                .Speech.Hide()
                .Panel_RoundShape.Hide()
                .Timer_Animation.Enabled = False
                .Timer_UserName.Enabled = False

                .Show()
                .Update()
                Close()
                .TopMost = True
                .TopMost = False
            End With

        End If
    End Sub

    Private Sub Images_Move(sender As Object, e As System.EventArgs) Handles Me.Move


        ' Keeps Exploitation at fixed scaled offsets from this form. WebTool is moved too, but
        ' only while Button_DisplayPage shows GetText(1), using the same 20,20 offset ShowWebPage
        ' gives the reduced web window, so both follow the form.
        Exploitation.Left = Left + ScaleUp(500)
        Exploitation.Top = Top + ScaleUp(34, True)

        If Button_DisplayPage.Text = GetText(1) Then
            WebTool.Left = Left + ScaleUp(20)
            WebTool.Top = Top + ScaleUp(20, True)
        End If

    End Sub

    Private Sub Images_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Cleared from the message loop, once the form left behind has closed (Mono raises Shown
        ' inside Show).
        BeginInvoke(Sub() Transitioning = False)

        ' When ISPlayerRun is False the player start is left to a timer tick. Timer_RunSoundPlayer
        ' stops itself and plays defaultA.mp3 once.
        If ISPlayerRun = False Then
            Timer_RunSoundPlayer.Start()
        End If
    End Sub

#End Region

#Region "Volume Controls"


    ''' <summary>
    ''' Handles both volume buttons. sender is used late-bound to put a wait cursor on whichever
    ''' button was clicked, and Volume_Controls opens owned by this form in its background colour.
    ''' </summary>
    Private Sub Button_Volume2_Click(sender As Object, e As EventArgs) Handles Button_Volume2.Click, Button_Volume.Click


        sender.Cursor = Cursors.WaitCursor

        With Volume_Controls
            .Owner = Me
            .BackColor = BackColor
            .VolPic.BackgroundImage = My.Resources.Volume_Green
            .Show()
        End With


    End Sub

#End Region

#Region "Lesson Player"

    Private Sub Timer_Restart_Tick(sender As Object, e As EventArgs) Handles Timer_Restart.Tick


        ' Runs once per enabling: it disables itself, hides the time caption and restarts
        ' Timer_Counter. The next counter tick carries on with CountDown and PhaseOver as they
        ' were left.
        Timer_Restart.Enabled = False
        TimeDisplay_Shadow.Hide()
        TimeDisplay.Hide()

        Timer_Counter.Start()


    End Sub

    Private Sub Timer_RunSoundPlayer_Tick(sender As Object, e As EventArgs) Handles Timer_RunSoundPlayer.Tick

        Timer_RunSoundPlayer.Stop()
        ' SoundPlayer is the Windows Media Player control; it is pointed at defaultA.mp3 in the
        ' application folder and started.
        SoundPlayer.URL = Application.StartupPath & "\defaultA.mp3"
        SoundPlayer.Ctlcontrols.play()

    End Sub

    ''' <summary>
    ''' Shows the address in WebTool; the parameter hides the WebAddress field inside this method.
    ''' It first un-maximizes this form and remembers the state in LastWindowState. With IsExercise
    ''' set, this form becomes a small always-on-top control strip. Reduce picks a small WebTool
    ''' over this form; otherwise WebTool starts at the screen's top-left corner.
    ''' </summary>
    Public Sub ShowWebPage(WebAddress As String, Reduce As Boolean)

        ' HIDE ELEMENTS ON BACKSCREEN
        PictureBox1.Hide()
        Shadow.Hide()
        If WindowState = FormWindowState.Maximized Then
            LastWindowState = 1
            WindowState = FormWindowState.Normal
        Else
            LastWindowState = 0
        End If

        If IsExercise = True Then
            Button_Volume3.Enabled = False
            Button_Volume3.Show()
            ControlBox = False
            WebTool.Text = "Document " & Nombre & " - " & GetText(188) & " - " & WebAddress
            Panel_OnWebPage.Left = 0
            Panel_OnWebPage.Top = 0
            Images2.Top = ScaleUp(15, True)
            Images2.Left = Screen.PrimaryScreen.Bounds.Width - ScaleUp(484)

            ' Strip size is 500 by 130 outside exercises. In an exercise it is 185 tall, and 630
            ' wide when column 3 is "xxxx" or 500 otherwise, each passed through ScaleUp.
            If Exercise = False Then
                Width = ScaleUp(500)
                Height = ScaleUp(130, True)
            Else
                If Pdetails(Nombre - 1, 3) = "xxxx" Then
                    Width = ScaleUp(630)
                Else
                    Width = ScaleUp(500)
                End If

                Height = ScaleUp(185, True)
            End If

            TimeDisplay.Top = ScaleUp(10, True)
            TimeDisplay.Left = ScaleUp(30)
            TimeDisplay_Shadow.Top = ScaleUp(15, True)
            TimeDisplay_Shadow.Left = ScaleUp(35)
            Left = ScaleUp(40)
            ' The strip is placed 40 scaled from the left and 230 scaled above the bottom of the
            ' primary screen; Images2 goes 484 scaled in from its right edge.
            Top = Screen.PrimaryScreen.Bounds.Height - ScaleUp(230, True)
            TopMost = True
        Else

            WebTool.Text = WebAddress

        End If

        WebTool.Panel_Browser.Top = 0
        WebTool.Timer_Progress.Start()

        If Reduce = True Then
            ' This form's geometry is first saved in TheLeft, TheTop, TheWidth and TheHeight.
            ' WebTool stays fully transparent while it is shown, loads and is positioned, and
            ' becomes opaque only once in place.
            WebTool.Opacity = 0
            TheLeft = Left
            TheTop = Top
            TheWidth = Width
            TheHeight = Height
            WebTool.Show()
            WebTool.Browser.Load(WebAddress)
            Cursor = Cursors.WaitCursor

            WebTool.Width = ScaleUp(436)
            WebTool.Height = ScaleUp(260, True)

            WebTool.Left = Left + ScaleUp(20)
            WebTool.Top = Top + ScaleUp(20, True)

            WebTool.TopMost = True
            WebTool.Opacity = 1

        Else
            ' Full view: WebTool sits at the screen origin and is not topmost, and loading starts
            ' before it is shown.
            WebTool.Left = 0
            WebTool.Top = 0
            WebTool.TopMost = False
            WebTool.Timer_Progress.Enabled = True
            WebTool.Browser.Load(WebAddress)
            WebTool.Show()
        End If

    End Sub

#End Region

#Region "Web"

    Private Sub Button_DisplayPage_Click(sender As Object, e As EventArgs) Handles Button_DisplayPage.Click

        ' Button_DisplayPage's text doubles as its state. Unless it reads GetText(230) the page
        ' goes full screen; otherwise the form is restored.
        If Not (Button_DisplayPage.Text = GetText(230)) Then

            Dim Temp As String = Pdetails(Nombre - 1, 0)

            FullScreenWebPage()


        Else
            ResetImagesForm()
        End If
    End Sub

#End Region

End Class
