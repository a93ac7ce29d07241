' Runs the phased presentation on the Images form: NewImageOrFolder advances PhaseNumber and
' Nombre, shows the row's picture from Pdetails, plays the row's sound in SoundPlayer and puts the
' row's text in a panel that turns into a scrolling box for long text. The PlayStateChange
' handlers react when playback stops by enabling Button_Next or Button_Record, writing time labels
' through DisplayTime, or opening Pad and starting Timer_Counter with durations stored in
' Pdetails. PhaseNumber, Nombre, PlayStarted and Exercise are shared by all of these methods.
' Pdetails is read at row Nombre - 1 with a column taken from PhaseNumber, so Nombre must be at
' least 1 before ShowPicture, ShowMyText or the handlers read it. While WebTool is visible, text
' and titles go to Images2 and WebTool in place of the form's own panel and doors.
Partial Public Class Images
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by Button_Start2 and cleared on each new item in NewImageOrFolder; it decides whether
    ''' the end of playback enables the next control (True) or only writes a time label (False).
    ''' </summary>
    Public Exercise As Boolean
    ''' <summary>
    ''' Set True by startPhase and when the last row wraps past phase 3, then cleared once the
    ''' counters are reset.
    ''' </summary>
    Private PhaseOver As Boolean
    ''' <summary>
    ''' One-shot latch: it is set when playback is seen running and cleared on the first non-playing
    ''' state after that, so the end-of-play work runs once per play.
    ''' </summary>
    Private PlayStarted As Boolean
    ''' <summary>
    ''' Phase within the cycle, 0 to 3; NewImageOrFolder raises it by one and turns a 4 back into 0.
    ''' It picks the Pdetails columns: sound file at PhaseNumber + 2, text at PhaseNumber + 5.
    ''' </summary>
    Private PhaseNumber As Byte

    ''' <summary>
    ''' Timer_Counter is started by startPhase and after SoundPlayer2 ends during an exercise, and
    ''' stopped when a new item is shown; DisplayTime turns Timer_Restart on.
    ''' </summary>
    Friend WithEvents Timer_Counter As Timer
    Friend WithEvents Timer_Restart As Timer
    Friend WithEvents TimeDisplay As Label
    ''' <summary>
    ''' The shadow buttons sit behind their labels and are resized to the label's size each time the
    ''' label text changes.
    ''' </summary>
    Friend WithEvents TimeDisplay_Shadow As Button
    Friend WithEvents TimeLeft As Panel
    Friend WithEvents TimeLeft_Seconds As Label
    Friend WithEvents TimeLeft_Phase As Label
    Friend WithEvents CounterDisplay As Label
    Friend WithEvents TimeLeft_Base As Label
    Friend WithEvents TimeLeft_Shadow As Button
    Friend WithEvents Button_Next As Button
    Friend WithEvents Button_Record As Button
    Friend WithEvents Label_ShowMessage As Label
    Friend WithEvents Label_ShowMessage_Shadow As Button
    Friend WithEvents DoorsAndTextDisplay As Panel
    ''' <summary>
    ''' The doors and their covers are shown only while OpenDoors runs and are hidden again by
    ''' CloseDoors.
    ''' </summary>
    Friend WithEvents DoorCoverRight As Button
    Friend WithEvents RightDoor As Button
    Friend WithEvents DoorCoverLeft As Button
    Friend WithEvents PhaseDisplay As Label

    Public Async Sub NewImageOrFolder(NewFolder As Boolean)
        ' Logs the current media's Location attribute, if it has one, before anything changes.
        For i As Integer = 0 To Me.SoundPlayer.currentMedia.attributeCount - 1
            If Me.SoundPlayer.currentMedia.getAttributeName(i) = "Location" Then
                TracerError("Images.NewImageOrFolder_0: " + Me.SoundPlayer.currentMedia.getItemInfo(Me.SoundPlayer.currentMedia.getAttributeName(i)))
            End If
        Next i

        ' With a listed language, the user chooses: GetText(256) saves with code 2 and stops,
        ' GetText(134) changes the default language and goes on, GetText(55) just goes on.
        If LanguageIsOnList() Then
                Dim Translate As String = Calculate(GetText(391), {"%0", "%1", "%2", "%3", "%4"},
                {language, UseMyOwnLanguage, PresentationLanguage, CurrentFile, Environment.NewLine})
                Select Case ShowChoices({GetText(314)}, {GetText(256), GetText(134), GetText(55)}, Translate, True)
                    Case GetText(256)
                        SaveFile(2)
                        Exit Sub
                    Case GetText(134)
                        ChangeDefaultLanguage()
                    Case GetText(55)
                End Select
            End If

        ' While ISPlayerRun is set, no advance happens here; the play-state handler runs directly
        ' with no event arguments.
        If ISPlayerRun Then
            Call SoundPlayer_PlayStateChange(Nothing, Nothing)
        Else
            ' A disabled Button_Next means the current playback has not ended yet, so the click is
            ' ignored.
            If Button_Next.Enabled = False Then Exit Sub
            PhaseNumber += 1
            PlayStarted = False
            ' On the last row, moving to PhaseNumber 4 ends the cycle. The user can finish and
            ' restart from row 0, or finish and go back to the start button. Otherwise the doors
            ' close and the counters go back to 0.
            If Nombre = MaxLine() Then
                If PhaseNumber = 4 Then
                    DisplayTime(0)
                    PhaseOver = True
                    If LanguageIsOnList() Then
                        Dim Translate = Calculate(GetText(391), {"%0", "%1", "%2", "%3", "%4"},
                                                  {language, UseMyOwnLanguage, PresentationLanguage, CurrentFile, Environment.NewLine})
                        Select Case ShowChoices({GetText(315)}, {GetText(261), GetText(243)}, Translate)
                            Case GetText(261)
                                Timer_Counter.Stop()
                                FinishExercise()
                                ResetButtons()

                                Nombre = 0
                                PhaseNumber = 0
                                PhaseOver = False
                                ClickButton(Button_Start)
                                Exit Sub
                            Case GetText(243)
                                FinishExercise()
                                ResetButtons()
                                ClickButton(Button_Start)
                                Exit Sub
                        End Select

                    End If
                    CloseDoors()
                    PhaseNumber = 0
                    Nombre = 0
                    PhaseOver = False
                End If
            End If

            ' A 4 here means the last-row branch above did not reset it. With a single-row file
            ' the user can finish, or reset the counters, and then the doors close and code 0 is
            ' saved. Otherwise the cycle wraps to phase 0 and row 0.
            If PhaseNumber = 4 Then
                If MaxLine() = 1 Then
                    If LanguageIsOnList() Then
                        Dim Translate = Calculate(GetText(391), {"%0", "%1", "%2", "%3", "%4"},
                                                  {language, UseMyOwnLanguage, PresentationLanguage, CurrentFile, Environment.NewLine})
                        Select Case ShowChoices({GetText(315)}, {GetText(243), GetText(122)}, Translate)
                            Case GetText(243)
                                FinishExercise()
                                ResetButtons()
                                ClickButton(Button_Start)
                                Exit Sub
                            Case GetText(122)
                                PhaseNumber = 0
                                Nombre = 0

                        End Select
                    End If
                    CloseDoors()
                    SaveFile(0)
                    Exit Sub
                End If
                PhaseNumber = 0
                Nombre = 0
            End If
            ' At the start of a cycle the buttons are reset; a one-row file passes False to
            ' ResetButtons.
            If PhaseNumber = 0 Then
                If MaxLine() = 1 Then
                    ResetButtons(False)
                Else
                    ResetButtons()
                End If
            End If
            ' Phase 3 does not move to the next picture; startPhase resets Nombre to 0 and starts
            ' Timer_Counter.
            If PhaseNumber = 3 Then
                startPhase()
            Else
                Exercise = False
                Timer_Counter.Stop()

                ' Nombre is one-based, so after this increment row Nombre - 1 holds the picture,
                ' sounds and texts for this step.
                Nombre += 1
                ShowPicture()
                ' Puts the text area back to its compact heights, the same ones ResetTextDisplay
                ' uses, before the new item's text is measured.
                RichTextBox1.Height = ScaleUp(39, True)
                Mask.Height = ScaleUp(37, True)
                LeftBorder.Height = ScaleUp(39, True)
                Button_Base.Height = ScaleUp(84, True)
                Panel_TextDisplay.Height = ScaleUp(88, True)

                If PhaseNumber = 1 Then
                    Button_Next.Image = My.Resources.pause1
                    ' Column 7 holds the phase-1 text. PText is kept only when UseLanguage is on
                    ' or the presentation language differs from the current one; otherwise the
                    ' GetText(256) text replaces it.
                    Dim m As String = Pdetails(Nombre - 1, 7), PText As String = Nothing
                    If m <> Nothing Then
                        If UseLanguage Then PText = m
                        If Not UseLanguage And PresentationLanguage <> language Then PText = m
                        ' With Dtype above 1, the text scrolls through startScroller and the
                        ' method returns without calling ShowMyText.
                        If Dtype > 1 Then
                            startScroller(m)
                            Exit Sub
                        Else
                            FitText(m)
                        End If

                    End If
                    If PText = Nothing Then FitText(GetText(256))

                    ' ShowMyText then reads column 6 (PhaseNumber + 5). If that column has text,
                    ' it replaces what FitText just showed; if it is empty, the text panel is
                    ' hidden.
                    ShowMyText()
                    Exit Sub
                End If

                If PhaseNumber = 2 Then
                    Button_Record.Image = My.Resources.REC_off
                    FitText(GetText(100) + " " + GetText(245))
                End If
                If PhaseNumber = 0 AndAlso FenetreOuverte("WebTool") Then GetPageTitle()
                ' Plays the sound in column PhaseNumber + 2, so phase 0 uses column 2 and phase 2
                ' uses column 4; phase 1 has already returned above.
                StartSoundPlayer(FilesHome + Pdetails(Nombre - 1, PhaseNumber + 2))
                ' A one-row file has no later item to refresh the text, so the panel is reset and
                ' filled for this phase here.
                If MaxLine() = 1 Then
                    ResetTextDisplay()
                    ShowMyText()
                End If

            End If
        End If
    End Sub

    Public Function RemovePrefix(Nom As String)
        If Nom <> Nothing Then
            Nom = Nom.Trim
            Nom = Nom.Replace("https://", Nothing)
            Nom = Nom.Replace("http://", Nothing)
            ' And binds tighter than Or, so this reads as ("P" and "-") or ("$" and "-").
            If Nom(0) = "P" And Nom(1) = "-" Or Nom(0) = "$" And Nom(1) = "-" Then
                Dim x As String
                Dim i As Integer = Nom.Length - 4
                x = Nom
                ' Start 4 with length Length - 4 takes everything from the fifth character to the
                ' end.
                x = x.Substring(4, i)
                Return x
            Else
                Return Nom
            End If
        Else
            Return Nothing
        End If
    End Function



    Private Sub Button_Teacher_Click(sender As Object, e As EventArgs) Handles Button_Teacher.Click
        ' With Total above zero, this saves with code 4 instead of loading the audio view;
        ' Button_Reception below does the same with code 5.
        If Total > 0 Then SaveFile(4) Else loadAudio()
    End Sub

    Private Sub Button_Reception_Click(sender As Object, e As EventArgs) Handles Button_Reception.Click
        If Total > 0 Then SaveFile(5) Else loadSummary()
    End Sub


    Private Sub Details_Button_Click(sender As Object, e As EventArgs) Handles Details_Button.Click
        Dim LanguageListed As Boolean = LanguageIsOnList()
        Dim TypeStandard As String = ShowRequest(GetText(379), GetText(190), GetText(180))
        ' Choosing GetText(180) sets Dtype to 2. That makes phase-1 text scroll in
        ' NewImageOrFolder and stops DisplayTime from showing TimeDisplay.
        If TypeStandard = GetText(180) Then Dtype = 2 Else Dtype = 1
        Dim b As Boolean
        ' The language question is asked only when the default language differs from the current
        ' one, the pair is not ENGLISH_US with ENGLISH, and the language is listed.
        If DefaultLanguage = language Then b = False Else If DefaultLanguage = "ENGLISH_US" And language = "ENGLISH" Then b = False Else If Not LanguageListed Then b = False Else b = True
        If b Then
            ' ENGLISH_US is offered under the label ENGLISH; UseLanguage becomes True only if the
            ' current language is picked.
            If DefaultLanguage = "ENGLISH_US" Then TypeStandard = ShowRequest(GetText(168), "ENGLISH", language) Else TypeStandard = ShowRequest(GetText(168), DefaultLanguage, language)
            If TypeStandard = language Then
                UseLanguage = True
            Else
                UseLanguage = False
            End If
            SetButtons()
        End If
        ' Saves with code 0 whichever answers were given.
        SaveFile(0)
    End Sub

    ''' <summary>
    ''' Each control in this list hides the Instructions popup and its shadow when the pointer
    ''' leaves.
    ''' </summary>
    Private Sub Shared_MouseLeave(sender As Object, e As EventArgs) Handles Details_Button.MouseLeave,
                    Label_Reload.MouseLeave, Button_Next.MouseLeave, Button_Record.MouseLeave, Button_Pause.MouseLeave, Button_Open.MouseLeave, Button_New.MouseLeave, Button_Documents.MouseLeave, Button_Help.MouseLeave, Button_Volume.MouseLeave,
                    Button_Volume2.MouseLeave, Button_Teacher.MouseLeave, Button_Reception.MouseLeave, Button_Quit.MouseLeave, Button_Start1.MouseLeave, Button_Start2.MouseLeave

        Instructions_Shadow.Hide()
        Instructions.Hide()
    End Sub

    Private Sub Shared_MouseDown(sender As Object, e As EventArgs) Handles Details_Button.MouseDown
        Instructions_Shadow.Hide()
        Instructions.Hide()
    End Sub

    Private Sub OpenDoors(txt As String)
        If Not WebTool.Visible Then
            ' The doors animate only from the fully closed width. CloseDoors snaps the width back
            ' to ClosedDoorSize, so this equality holds again after a full close.
            If LeftDoor.Width = ClosedDoorSize Then
                PhaseDisplay.Text = txt
                DoorCoverLeft.Show()
                DoorCoverRight.Show()
                LeftDoor.Show()
                RightDoor.Show()
                PhaseDisplay.Show()
                ' Each of 33 steps narrows both doors by ScaleUp(5) and moves the right door's
                ' left edge right by the same amount, which keeps its right edge fixed. Update
                ' repaints each frame because Sleep blocks the message loop, so the whole opening
                ' takes at least 330 ms.
                For i As Integer = 1 To 33
                    LeftDoor.Width = LeftDoor.Width - ScaleUp(5)
                    RightDoor.Width = RightDoor.Width - ScaleUp(5)
                    RightDoor.Left = RightDoor.Left + ScaleUp(5)
                    Me.Update()
                    Sleep(10)
                Next
                Cursor = Cursors.Default
            End If
        Else
            ' In web mode the doors are not used; from phase 2 on, the WebTool title shows txt
            ' plus the row's file name without its prefix.
            If PhaseNumber > 1 Then
                txt = txt + " - " & RemovePrefix(Pdetails(Nombre - 1, 0))
                WebTool.Text = txt
            End If
        End If
    End Sub

    ''' <summary>
    ''' Reverses the opening animation. It then sets both widths to exactly ClosedDoorSize, so
    ''' scaled rounding cannot break the check in OpenDoors.
    ''' </summary>
    Private Sub CloseDoors()
        If LeftDoor.Width = ClosedDoorSize Then Exit Sub
        For i As Integer = 1 To 33
            LeftDoor.Width = LeftDoor.Width + ScaleUp(5)
            RightDoor.Width = RightDoor.Width + ScaleUp(5)
            RightDoor.Left = RightDoor.Left - ScaleUp(5)
            Me.Update()
            Sleep(10)
        Next
        LeftDoor.Width = ClosedDoorSize
        RightDoor.Width = ClosedDoorSize
        PhaseDisplay.Hide()
        LeftDoor.Hide()
        RightDoor.Hide()
        DoorCoverLeft.Hide()
        DoorCoverRight.Hide()
        Me.Update()
    End Sub

    ''' <summary>
    ''' Starts phase 3 from row 0 and starts Timer_Counter.
    ''' </summary>
    Private Sub startPhase()
        Nombre = 0
        PhaseNumber = 3
        PhaseOver = True
        Timer_Counter.Start()
    End Sub

    Public Sub FitText(txt As String)
        ' Text direction is set before the empty-text check, so it follows R2L even when there is
        ' nothing to show.
        If R2L > 0 Then
            RichTextBox1.RightToLeft = RightToLeft.Yes
            Label1.RightToLeft = RightToLeft.Yes
        Else
            RichTextBox1.RightToLeft = RightToLeft.No
            Label1.RightToLeft = RightToLeft.No
        End If

        If txt = Nothing Then Exit Sub
        Try

            txt = txt.Trim()
            txt = restoreCRLF(txt)
            ' Layout is chosen from Label1's height after the text is assigned. Above ScaleUp(360,
            ' True), the text moves to RichTextBox1 at a fixed 360 height with a 405 base.
            ' Otherwise the base is the label height plus 45 and the panel is 4 taller.
            Label1.Text = txt
            If Label1.Height > ScaleUp(360, True) Then
                RichTextBox1.Text = txt
                Label1.Hide()
                RichTextBox1.Height = ScaleUp(360, True)
                Mask.Height = ScaleUp(360, True)
                LeftBorder.Height = ScaleUp(360, True)
                Button_Base.Height = ScaleUp(405, True)
                Panel_TextDisplay.Height = ScaleUp(409, True)
                RichTextBox1.ScrollToCaret()
                RichTextBox1.Show()
                Mask.Show()
                LeftBorder.Show()
            Else
                RichTextBox1.Hide()
                Mask.Hide()
                LeftBorder.Hide()
                Button_Base.Height = Label1.Height + ScaleUp(45, True)
                Panel_TextDisplay.Height = Button_Base.Height + ScaleUp(4, True)
                Label1.Show()
            End If
        Catch ex As Exception

        End Try
        Panel_TextDisplay.Show()
        ' When the scrolling box is visible the panel is capped at ScaleUp(405, True), which cuts
        ' the 409 set in the long-text branch down to 405.
        If RichTextBox1.Visible And Panel_TextDisplay.Height > ScaleUp(405, True) Then Panel_TextDisplay.Height = ScaleUp(405, True)
        Update()
    End Sub


    ''' <summary>
    ''' Hides and empties the text panel and restores the compact heights used before any text is
    ''' fitted.
    ''' </summary>
    Private Sub ResetTextDisplay()
        Panel_TextDisplay.Hide()
        Panel_TextDisplay.Height = ScaleUp(88, True)
        Label1.Text = Nothing
        RichTextBox1.Text = Nothing
        RichTextBox1.Height = ScaleUp(39, True)
        Mask.Height = ScaleUp(37, True)
        LeftBorder.Height = ScaleUp(39, True)
        Button_Base.Height = ScaleUp(84, True)
    End Sub

    Private Sub ShowPicture()
        Panel_OnWebPage.Left = ScaleUp(41)
        Panel_OnWebPage.Top = ScaleUp(550, True)
        ' A new picture closes the Images2 text window and any open WebTool, and puts the time
        ' label back to its standard spot.
        If Images2.Visible Then Images2.Close()
        If WebTool.Visible Then
            WebTool.Close()
            Button_DisplayPage.Hide()

            Panel_OnWebPage.Left = ScaleUp(41)
            Panel_OnWebPage.Top = ScaleUp(550, True)

            TimeDisplay.Top = ScaleUp(29, True)
            TimeDisplay.Left = ScaleUp(587)
            TimeDisplay_Shadow.Top = ScaleUp(34, True)
            TimeDisplay_Shadow.Left = ScaleUp(592)

        End If

        ' Column 1 holds "width,height". For example, "400,300" gives a picture box of
        ' ScaleUp(400) by ScaleUp(300, True). A value without a comma leaves token(1) missing.
        Dim TextDetails = Pdetails(Nombre - 1, 1)
        Dim Pd As String = TextDetails
        Dim token() As String = Pd.Split(New Char() {","c})

        PictureBox1.Width = ScaleUp(token(0))
        PictureBox1.Height = ScaleUp(token(1), True)
        ' The shadow is one scaled pixel narrower than the picture and is placed 10 scaled pixels
        ' right and down from it.
        Shadow.Width = PictureBox1.Width - ScaleUp(1)
        Shadow.Height = PictureBox1.Height

        Dim ItemFile = Pdetails(Nombre - 1, 0)
        ItemFile = ItemFile.TrimStart()

        Dim path As String = FilesHome + ItemFile

        PictureBox1.ImageLocation = path
        ' Load reads the file synchronously from FilesHome plus column 0 with leading spaces
        ' removed. (Read through File, which maps the backslash path here; Image.FromFile does not.)
        PictureBox1.Image = Image.FromStream(New IO.MemoryStream(IO.File.ReadAllBytes(path)))

        Dim monPoint As Point = PictureBox1.Location
        Dim monPointX = monPoint.X, monPointY = monPoint.Y
        monPointX = monPointX + ScaleUp(10)
        monPointY = monPointY + ScaleUp(10, True)
        Shadow.Location = New Point(monPointX, monPointY)
        PictureBox1.Visible = True
        Shadow.Visible = True
        Update()
    End Sub

    Private Sub Images_MouseEnter(sender As Object, e As EventArgs) Handles Me.MouseEnter
        Instructions_Shadow.Hide()
        Instructions.Hide()
    End Sub

    Private Sub Group_Tools_MouseEnter(sender As Object, e As EventArgs) Handles Group_Tools.MouseEnter
        Instructions_Shadow.Hide()
        Instructions.Hide()
    End Sub

    Private Sub Button_Start2_Click(sender As Object, e As EventArgs) Handles Button_Start2.Click
        ' The wait cursor blocks a second start; the play-state handlers set the cursor back to
        ' Default.
        If Cursor <> Cursors.WaitCursor Then
            Exercise = True
            Cursor = Cursors.WaitCursor
            ' Hides every control in Buttons2 through late binding, then shows the exercise panels
            ' and starts at phase 3.
            For Each Itm In Buttons2.Controls
                Itm.visible = False
            Next
            Buttons1.Hide()
            Panel_OnWebPage.Show()
            DoorsAndTextDisplay.Show()
            startPhase()
        End If
    End Sub

    Private Sub SoundPlayer_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles SoundPlayer.PlayStateChange

        ' The first time playing is reported while ISPlayerRun is False, the message is hidden,
        ' defaultA.mp3 from the startup folder plays in Images2's player, ISPlayerRun is set, and
        ' nothing else is done.
        If Not ISPlayerRun And SoundPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then

            Label_ShowMessage_Shadow.Hide()
            Label_ShowMessage.Hide()
            Cursor = Cursors.Default
            Dim Fimages As Images2 = Images2
            Fimages.SoundPlayer.URL = Application.StartupPath + "\defaultA.mp3"
            Fimages.SoundPlayer.Ctlcontrols.play()
            ISPlayerRun = True
            Return
        End If
        If Exploitation.Visible = False Then
            ' Nothing happens while Exploitation is visible. PlayStarted is latched only while
            ' Button_Next is shown but disabled, so only playback that NewImageOrFolder is waiting
            ' on counts.
            If Button_Next.Visible And Button_Next.Enabled = False AndAlso SoundPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying And PlayStarted = False Then
                PlayStarted = True
            End If
            If PlayStarted And SoundPlayer.playState <> WMPLib.WMPPlayState.wmppsPlaying Then
                Cursor = Cursors.Default
                PlayStarted = False
                ' In an exercise, the end of playback enables Button_Next in phase 1, enables
                ' Button_Record in phase 2, or opens Pad in phase 3. Outside one, it stops the
                ' counter and writes the GetText(255) time label, in web mode only through
                ' DisplayTime's IsWeb flag.
                If Exercise Then
                    If PhaseNumber = 1 Then
                        TimeDisplay.Text = GetText(77)
                        TimeDisplay_Shadow.Width = TimeDisplay.Width
                        TimeDisplay_Shadow.Height = TimeDisplay.Height
                        TimeDisplay.Show()
                        TimeDisplay_Shadow.Show()
                        Button_Next.Enabled = True
                        Button_Next.Image = My.Resources.start1

                    ElseIf PhaseNumber = 2 Then
                        TimeDisplay.Text = GetText(75)
                        TimeDisplay_Shadow.Width = TimeDisplay.Width
                        TimeDisplay_Shadow.Height = TimeDisplay.Height
                        TimeDisplay.Show()
                        TimeDisplay_Shadow.Show()
                        Button_Record.Enabled = True
                        Button_Record.Image = My.Resources.MIC_on
                    ElseIf PhaseNumber = 3 Then
                        Pad.Button_ClosePad.BackColor = Color.FromArgb(192, 220, 192)
                        Pad.Owner = Me
                        Pad.Top = ScaleUp(250, True)
                        Pad.Height = ScaleUp(466, True)
                        Pad.Opacity = 1
                        Pad.Show()
                    End If
                Else
                    WebTool.PlayStarted = False
                    Timer_Counter.Stop()
                    If PhaseNumber > 1 Then
                        DisplayTime()
                    Else
                        If Not WebTool.Visible Then
                            DisplayTime()
                        Else
                            DisplayTime(0, True)
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub SoundPlayer2_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles SoundPlayer2.PlayStateChange
        ' Uses the same latch as the first player, but with no button condition.
        If SoundPlayer2.playState = WMPLib.WMPPlayState.wmppsPlaying And PlayStarted = False Then
            PlayStarted = True
        End If
        If PlayStarted And SoundPlayer2.playState <> WMPLib.WMPPlayState.wmppsPlaying Then
            Cursor = Cursors.Default
            PlayStarted = False
            ' During an exercise the counter starts from the duration in column 3, 4 or 5 for
            ' phases 1 to 3. The label names the next step depending on whether the following
            ' column has a value, and phase 3 also opens Pad without confirmation.
            If Exercise Then
                Dim playDuration As Integer
                If PhaseNumber = 1 Then
                    playDuration = CInt(Pdetails(Nombre - 1, 3))
                    CounterDisplay.Text = SecondsToMinSec(playDuration)
                    If Pdetails(Nombre - 1, 4) <> Nothing Then
                        DisplayTimeLeft(GetText(119) & " " & GetText(98))
                    Else
                        DisplayTimeLeft(GetText(106) & " " & GetText(98))
                    End If
                ElseIf PhaseNumber = 2 Then
                    playDuration = CInt(Pdetails(Nombre - 1, 4))
                    CounterDisplay.Text = SecondsToMinSec(playDuration)
                    If Pdetails(Nombre - 1, 5) <> Nothing Then
                        DisplayTimeLeft(GetText(106) & " " & GetText(98))
                    Else
                        DisplayTimeLeft(GetText(149) & " " & GetText(98))
                    End If
                ElseIf PhaseNumber = 3 Then
                    playDuration = CInt(Pdetails(Nombre - 1, 5))
                    CounterDisplay.Text = SecondsToMinSec(playDuration)
                    DisplayTimeLeft(GetText(149) & " " & GetText(98))
                    Pad.Button_ClosePad.BackColor = Color.FromArgb(192, 220, 192)
                    Pad.Top = ScaleUp(250, True)
                    Pad.Height = ScaleUp(390, True)
                    Pad.Owner = Me
                    Pad.NoConfirmation = True
                    Pad.Opacity = 1
                    Pad.Show()
                End If
                Timer_Counter.Start()
            Else
                ' Outside an exercise, the stored duration for the phase, column PhaseNumber + 2,
                ' is converted and shown as the time label.
                Timer_Counter.Stop()
                If PhaseNumber > 1 Then
                    DisplayTime(Pdetails(Nombre - 1, PhaseNumber + 2))
                Else
                    If Not WebTool.Visible Then
                        DisplayTime(Pdetails(Nombre - 1, PhaseNumber + 2))
                    Else
                        DisplayTime(Pdetails(Nombre - 1, PhaseNumber + 2), True)
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Setting URL loads the file, and play starts it; the play-state handlers above react to the
    ''' resulting state changes.
    ''' </summary>
    Public Sub StartSoundPlayer(FileName As String)
        SoundPlayer.URL = FileName
        SoundPlayer.Ctlcontrols.play()
    End Sub

    Public Sub StartSoundPlayer2(FileName As String)
        SoundPlayer2.URL = FileName
        SoundPlayer2.Ctlcontrols.play()
    End Sub

    ''' <summary>
    ''' A SetTime of 0 hides Button_Next and uses the GetText(255) text. Up to 59, the seconds
    ''' replace "$" in GetText(113). In web mode below phase 2, text is written only when IsWeb is
    ''' passed.
    ''' </summary>
    Public Sub DisplayTime(Optional SetTime As Integer = 0, Optional IsWeb As Boolean = False)
        If PhaseNumber > 1 Or Not WebTool.Visible Or IsWeb Then
            Dim txt As String = Nothing
            Dim s As String = Nothing
            If SetTime = 0 Then
                Button_Next.Hide()
                txt = " - " & GetText(255)
            Else
                If SetTime > 59 Then
                    txt = " - " & GetText(113)
                    ' Characters 0-1 are read as minutes and 3-4 as seconds, so the result of
                    ' SecondsToMinSec is taken to be two digits, a separator, then two digits. For
                    ' example, 125 read as "02:05" gives Min 2 and Sec 5; Min 1 uses the singular
                    ' GetText(178, 1).
                    s = SecondsToMinSec(SetTime)
                    Dim Min As Integer = CInt(s(0) & s(1))
                    Dim Sec As Integer = CInt(s(3) & s(4))
                    Dim u As String
                    If Min = 1 Then u = CStr(Min) + " " & GetText(178, 1) & ", " & Sec Else u = CStr(Min) + " " & GetText(178) & ", " & Sec

                    txt = txt.Replace("$", u)
                Else
                    s = SetTime.ToString
                    txt = " - " & GetText(113)
                    txt = txt.Replace("$", s)
                End If
            End If

            ' The phase name is put in front, so phase 2 at 45 seconds reads GetText(119) followed
            ' by " - " and the GetText(113) text with "$" replaced by 45.
            If PhaseNumber = 1 Then
                txt = GetText(188) & txt
            ElseIf PhaseNumber = 2 Then
                txt = GetText(119) & txt
            ElseIf PhaseNumber = 3 Then
                txt = GetText(106) & txt
            End If

            If Dtype <> 2 Then
                TimeDisplay.Text = txt
                TimeDisplay_Shadow.Width = TimeDisplay.Width
                TimeDisplay_Shadow.Height = TimeDisplay.Height
                TimeDisplay.Show()
                TimeDisplay_Shadow.Show()
            End If

            ' In web mode outside an exercise, the form shrinks to ScaleUp(130, True). Phase 2
            ' instead becomes ScaleUp(185, True), and only when SetTime is 0.
            If WebTool.Visible AndAlso Not Exercise Then
                If PhaseNumber <> 2 Then
                    Height = ScaleUp(130, True)
                Else
                    If SetTime = 0 Then
                        Height = ScaleUp(185, True)
                    End If
                End If
            End If
            Update()
            Timer_Restart.Enabled = True
        End If
    End Sub

    Private Sub ShowMyText()
        ' Reads the text column for the current phase, PhaseNumber + 5. With no text, both text
        ' displays are hidden. In web mode the text is shown in Images2 owned by this form, and
        ' focus returns here.
        Dim ThisText = Pdetails(Nombre - 1, PhaseNumber + 5)
        If ThisText = Nothing Then
            Images2.Hide()
            Panel_TextDisplay.Hide()
            Exit Sub
        End If
        If Not WebTool.Visible Then
            FitText(ThisText)
            Update()
        Else
            Images2.Owner = Me
            Images2.FitText(ThisText)
            Images2.Show()
            Focus()
        End If

    End Sub

    Private Sub DisplayTimeLeft(Message As String)
        ' Lays the pieces out left to right with gaps of 6, 2 and 2 scaled pixels. If ScaleUp
        ' returns its argument, a phase width of 100, counter width 40 and seconds width 30 give
        ' CounterDisplay.Left 106, TimeLeft_Seconds.Left 148 and a base width of 180.
        TimeLeft_Phase.Text = Message
        CounterDisplay.Left = TimeLeft_Phase.Width + ScaleUp(6)
        TimeLeft_Seconds.Left = TimeLeft_Phase.Width + ScaleUp(6) + CounterDisplay.Width + ScaleUp(2)
        TimeLeft_Base.Width = TimeLeft_Phase.Width + ScaleUp(6) + CounterDisplay.Width + ScaleUp(2) + TimeLeft_Seconds.Width + ScaleUp(2)
        TimeLeft_Shadow.Width = TimeLeft_Base.Width
        TimeLeft.Show()
        ' In web mode during an exercise, phases 1 and 3 widen the form to ScaleUp(500) so the
        ' counter fits.
        If WebTool.Visible And Exercise AndAlso (PhaseNumber = 1 Or PhaseNumber = 3) Then
            Width = ScaleUp(500)
        End If
        Update()
    End Sub
End Class
