' Loads an exercise from its text description and builds its clickable timeline objects, with
' helpers for text display, the trigger table, the door animation, the countdown and the recording
' buttons. LoadFile reads each non-empty line by its position: fixed positions set form-level
' state such as language, title, attempts, media source and scale, a later line starts the trigger
' rows, and "#Objects" switches to object rows, which MakeObject turns into labels or buttons that
' are also listed in ObjectList. GetTrigger and SetTrigger read and write the filled trigger table
' with 1-based indices. OpenDoors and CloseDoors animate the same panels in opposite directions
' and both test ClosedDoorSize, so each one runs only from the other's end state. StartCountdown
' shows a status label, stores the countdown and opens the doors, while the stop and pause buttons
' end or suspend recording and pass follow-up work to BackgroundWorker_PlayRecord through TaskNo.
Option Strict Off
Option Explicit On

Imports System.IO
Imports Microsoft.VisualBasic.FileIO.FileSystem
Imports NAudio
Imports System
Imports System.Drawing.Drawing2D
Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

    Public Sub LoadFile(ByVal ContentsOfFile As String)
        SetToAudioOrVideo()
        HideAll(True)
        Marker.Hide()
        Me.Update()
        'Load Instructions
        Dim ImgArr() As String
        Dim Ttype, Nline, Parts, MyCheckText As String
        Ttype = ""
        Dim TrList As Integer = -1
        Dim Instructions() As String
        ' CR and LF are each treated as a separator and empty entries are dropped, so a CRLF pair
        ' yields no blank line. Blank lines in the file are also removed, which means the
        ' positions in the Select Case below count only non-empty lines.
        Instructions = ContentsOfFile.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        NewFileName = Nothing
        'Extract the details.
        Dim UseTemplate As Boolean
        Dim TrigMode As Boolean = False
        For i = 0 To Instructions.Length - 1
            Nline = Instructions(i).Trim
            Parts = Nline
            ImgArr = Parts.Split(",")
            Select Case i
                Case 0 'Language
                    ' Walks back from the end of the first line to its last space, and y counts
                    ' the characters after that space. For "... fr", y is 2 and lang is "fr". If
                    ' "Stretch=" appears anywhere in the line, 10 characters are taken off that
                    ' count.
                    Dim x As Integer = Nline.Length - 1
                    Dim y As Integer = 0
                    Do Until Nline(x) = " "
                        y = y + 1
                        x = x - 1
                    Loop
                    If InStr(Nline, "Stretch=") > 0 Then
                        y = y - 10
                    End If
                    Dim lang As String = Nline.Substring(x + 1, y)
                    ' This is parsed as (lang = language) = True, so UseLanguage is set only when
                    ' the file's language matches the current one and LanguageIsOnList also
                    ' agrees.
                    If lang = language = True And LanguageIsOnList() = True Then
                        UseLanguage = True
                    Else
                        UseLanguage = False
                    End If
                Case 2
                    ExName = Nline
                    Me.Text = "Médiacours - " & ExName
                ' If the value cannot be converted, the error is swallowed and TotalLength keeps
                ' its earlier value.
                Case 3 : Try : TotalLength = Nline : Catch ex As Exception : End Try
                Case 4
                    If ImgArr.Length = 1 Then
                        Attempts = CByte(Nline) : R2L = 0
                    Else
                        Attempts = CByte(ImgArr(0).Trim)
                        R2L = CByte(ImgArr(1).Trim)
                    End If
                Case 5 : Previews = CByte(Nline)
                Case 6 : Dtype = CByte(Nline)
                Case 7
                    Me.Cursor = Cursors.WaitCursor

                    ShowPleaseWait(GetText(279, 0, False))
                    Timer_PlayerLoading.Start()
                    MediaLoaded = False
                    Loaded = False
                    ' A value containing "//" is used as a URL. For "//yout" no URL is given to
                    ' MyPlayer here. Any other value is a local path: the second comma field is
                    ' split on backslashes and its parts 1 and 2 are joined, so " x\ dir \
                    ' clip.mp4" becomes "dir\clip.mp4" under saverep, the language, the teachers
                    ' folder and the teacher. MyPlayer.URL is set only when it differs, so the
                    ' same media is not reloaded.
                    If InStr(Nline, "//") > 0 Then
                        MediaHome = Nline
                        If InStr(Nline, "//yout") > 0 Then
                            MyStartTime = 0
                            IsYT = True
                            ShowButtonHide(False)
                        Else
                            IsYT = False
                            If MyPlayer.URL <> MediaHome Then
                                MyPlayer.URL = MediaHome
                            End If
                        End If
                    Else
                        AllowGoEnd = True
                        IsYT = False
                        MediaHome = ImgArr(1)
                        Dim Barr() As String = MediaHome.Split("\")
                        MediaHome = Barr(1).Trim & "\" & Barr(2).Trim

                        If InStr(MediaHome, ".flv") > 0 Then
                            FLV = True
                        Else
                            FLV = False
                        End If
                        MediaHome = saverep & language & "\teachers\" & teacher & "\" & MediaHome
                        If MyPlayer.URL <> MediaHome Then
                            MyPlayer.URL = MediaHome
                        End If
                    End If
                Case 8
                    Dim AuthorArr() As String = Nline.Split("\")
                    HoldAuthor = AuthorArr(0).Trim
                    FilesHome = saverep & language & "\teachers\" & teacher & "\" & ExName & "\"
                Case 14
                    ' Unit is scaled pixels per unit of media length. For example, a scaled width
                    ' of 657 and a MediaLength of 219 give a Unit of 3.
                    MediaLength = Nline
                    SetGapType()
                    Unit = (ScaleUp(657, False) / MediaLength)
                    ShowFractions()
                    ScaleStart = ScaleUp(70, False)
                Case 17
                    TriggerTotal = CByte(Nline)
                Case 18
                    If Nline <> "AUDIO" Then
                        IsVideo = True
                        Panel_RoundShape.Hide()
                        If IsYT = False Then
                            Panel_Browser.Left = -600
                        Else
                            Panel_Browser.Left = 13
                        End If
                        VideoBase.Show()
                        Button_Shadow.Show()
                    Else
                        IsVideo = False
                        Panel_RoundShape.Show()
                        MyPlayer.Hide()
                        VideoBase.Hide()
                        Button_Shadow.Hide()
                        Panel_Browser.Left = -600
                        Button_Hide.Hide()
                    End If
                Case 21 : StartPos = Nline
                Case 22 : DisableButtons() : EndPos = Nline
                Case 23
                    TrigMode = True
                Case Else
                    If TrigMode = True Then
                        If Nline = "#Objects" Then
                            UseTemplate = True
                            TrigMode = False
                            Exit Select
                        Else
                            'Triggers:
                            TrList = TrList + 1
                            For x = 0 To ImgArr.Length - 1
                                Try : Ttype = ImgArr(x).Trim : Triggers(TrList, x) = restoreCRLF(Ttype) : Catch : End Try
                            Next
                        End If
                    Else
                        'Objects
                        If UseTemplate = True Then
                            ' Only rows with 12 fields whose first field is "F" make labels, and
                            ' only rows with 11 fields make buttons. Rows with any other field
                            ' count are ignored.
                            If ImgArr.Length - 1 = 11 Then
                                Select Case ImgArr(0)
                                    Case "F"
                                        ' The three colour fields are joined with commas and
                                        ' mapped through ColorBox by HLSTOHEX before FromHtml
                                        ' parses them. Only the first of the three is trimmed.
                                        Dim tcolor As String = ImgArr(9).Trim & "," & ImgArr(10) & "," & ImgArr(11)
                                        tcolor = HLSTOHEX(tcolor)
                                        ColorToUse.BackColor = ColorTranslator.FromHtml(tcolor)
                                        Dim lp As Integer = CInt(ImgArr(2).Trim)
                                        lp = ScaleUp(lp, False)
                                        MakeObject(True, ImgArr(1).Trim, lp, ImgArr(4).Trim)
                                        ' ObjectList entries for labels take the form
                                        ' "F<name>;<target>;<target>;<value>". GetNameOnly turns
                                        ' "field 3" into "F3".
                                        MyCheckText = "F" & ImgArr(1).Trim & ";" & GetNameOnly(ImgArr(6).Trim) & ";" & GetNameOnly(ImgArr(7).Trim) & ";" & ImgArr(8).Trim
                                        ObjectList.Items.Add(MyCheckText)
                                End Select

                            Else
                                If ImgArr.Length - 1 = 10 Then
                                    Dim tcolor As String = ImgArr(8).Trim & "," & ImgArr(9) & "," & ImgArr(10)
                                    tcolor = HLSTOHEX(tcolor)
                                    ColorToUse.BackColor = ColorTranslator.FromHtml(tcolor)
                                    Dim lp As Integer = CInt(ImgArr(2).Trim)
                                    lp = ScaleUp(lp, False)
                                    Dim ObjWidth As Integer = CInt(ImgArr(4).Trim)
                                    ObjWidth = ScaleUp(ObjWidth, False)
                                    MakeObject(False, ImgArr(1).Trim, lp, Nothing, ObjWidth)
                                    ' Button entries keep the same layout with the second slot
                                    ' left empty, giving "R<name>;;<target>;".
                                    MyCheckText = "R" & ImgArr(1).Trim & ";;" & GetNameOnly(ImgArr(7).Trim) & ";"

                                    ObjectList.Items.Add(MyCheckText)
                                End If
                            End If
                        End If
                    End If
            End Select
        Next
        ' The read-only attribute is cleared before the delete because File.Delete fails on
        ' read-only files. Any error is ignored, so a locked Thumbs.db leaves loading unaffected.
        If System.IO.File.Exists(FilesHome & "Thumbs.db") Then
            Try
                File.SetAttributes(FilesHome & "Thumbs.db", FileAttributes.Normal)
                File.Delete(FilesHome & "Thumbs.db")
            Catch ex As Exception
            End Try
        End If
        HoldEx = Nothing
        ' The loaded exercise's kind is the one that a later refused Open puts back.
        WasVideo = IsVideo
        Button_Animation.Hide()
        Speech.Hide()
        Timer_Animation.Stop()
        Panel_Bottom_Section.Hide()
        Object_Base.Show()
        Panel_Buttons_Top.Show()
        Panel_Buttons_Bottom.Show()
        Button_ChangePos.Enabled = True
        SetButtons()
        Timer_HideDoor.Start()
    End Sub
    ''' <summary>
    ''' Labels get a fixed scaled width of 9, while buttons take MyWidth. Both sit 3 scaled pixels
    ''' below the top of Object_Base and are 55 scaled pixels high. The "F"/"R" name prefixes match
    ''' the ObjectList entries, and all objects share the same three mouse handlers.
    ''' </summary>
    Private Sub MakeObject(ByVal IsLabel As Boolean, ByVal MyName As String, ByVal LeftPos As Integer, Optional ByVal MyText As String = " ", Optional ByVal MyWidth As Integer = 0)
        Dim TopPos As Integer = Object_Base.Top + ScaleUp(3, True)
        If IsLabel = True Then
            Dim NewLabel As New Label()

            NewLabel.Name = ("F" & MyName)
            NewLabel.Font = New Font("Arial", 6, FontStyle.Bold)
            NewLabel.TextAlign = ContentAlignment.TopCenter
            NewLabel.Width = ScaleUp(9, False)
            NewLabel.Height = ScaleUp(55, True)
            NewLabel.FlatStyle = FlatStyle.Flat
            NewLabel.BorderStyle = BorderStyle.Fixed3D
            NewLabel.BackColor = ColorToUse.BackColor

            NewLabel.Location = New System.Drawing.Point(LeftPos, TopPos)
            NewLabel.Text = MyText
            NewLabel.Padding = New Padding(ScaleUp(1, False), 0, 0, 0)
            NewLabel.Cursor = Cursors.Hand
            Me.Controls.Add(NewLabel)
            AddHandler NewLabel.MouseDown, AddressOf ObjectResponse
            AddHandler NewLabel.MouseEnter, AddressOf ObjectMouseEnter
            AddHandler NewLabel.MouseLeave, AddressOf ObjectMouseLeave
            NewLabel.BringToFront()
            ' FrontDoor is raised again after each new control so the door stays above every
            ' object.
            FrontDoor.BringToFront()
        Else
            Dim NewButton As New Button()

            NewButton.Name = ("R" & MyName)

            NewButton.Width = MyWidth
            NewButton.Height = ScaleUp(55, True)
            NewButton.FlatStyle = FlatStyle.Flat
            NewButton.FlatAppearance.BorderSize = 0
            NewButton.BackColor = ColorToUse.BackColor
            ' Back, fore, hover and pressed colours are all the same, so a button's text is
            ' invisible and its colour never changes on hover or click.
            NewButton.ForeColor = ColorToUse.BackColor
            NewButton.FlatAppearance.MouseOverBackColor = ColorToUse.BackColor
            NewButton.FlatAppearance.MouseDownBackColor = ColorToUse.BackColor
            NewButton.Location = New System.Drawing.Point(LeftPos, TopPos)
            NewButton.Cursor = System.Windows.Forms.Cursors.Hand
            NewButton.TabStop = False
            Me.Controls.Add(NewButton)
            AddHandler NewButton.MouseDown, AddressOf ObjectResponse
            AddHandler NewButton.MouseEnter, AddressOf ObjectMouseEnter
            AddHandler NewButton.MouseLeave, AddressOf ObjectMouseLeave
            NewButton.BringToFront()
            FrontDoor.BringToFront()
        End If
    End Sub
    ''' <summary>
    ''' Disables every child of both button panels and the transport buttons, then shows the wait
    ''' message and Button_Back3. EnableButtons undoes this.
    ''' </summary>
    Private Sub DisableButtons()
        For x = 0 To Panel_Buttons_Top.Controls.Count - 1
            Panel_Buttons_Top.Controls(x).Enabled = False
        Next
        For x = 0 To Panel_Buttons_Bottom.Controls.Count - 1
            Panel_Buttons_Bottom.Controls(x).Enabled = False
        Next
        Button_Play.Enabled = False
        Button_Pause.Enabled = False
        Button_GoStart.Enabled = False
        Button_GoEnd.Enabled = False
        ShowPleaseWait(GetText(279, 0, False))
        Button_Back3.Show()
    End Sub
    Private Sub EnableButtons()
        For x = 0 To Panel_Buttons_Top.Controls.Count - 1
            Panel_Buttons_Top.Controls(x).Enabled = True
        Next
        For x = 0 To Panel_Buttons_Bottom.Controls.Count - 1
            Panel_Buttons_Bottom.Controls(x).Enabled = True
        Next
        ' Play and Pause are enabled as opposites, depending on whether the player or MyStatus
        ' reports playing. GoEnd is re-enabled only when AllowGoEnd is set, which LoadFile does
        ' only for local media.
        If MyPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Or MyStatus = "playing" Then
            Button_Play.Enabled = False
            Button_Pause.Enabled = True
            Button_GoStart.Enabled = True
        Else
            Button_Play.Enabled = True
            Button_Pause.Enabled = False
            Button_GoStart.Enabled = False
        End If
        If AllowGoEnd = True Then Button_GoEnd.Enabled = True
        Button_Back3.Hide()
        Instructions_Shadow.Hide()
        Instructions.Hide()
    End Sub

    ''' <summary>
    ''' "field N" gives "FN", and any other first word gives "RN". Input without a space throws on
    ''' txname(1), and the catch returns Nothing.
    ''' </summary>
    Private Function GetNameOnly(ByVal CompleteTBName As String)
        Try
            Dim txname As String() = CompleteTBName.Split(" ")
            If txname(0) = "field" Then
                Return "F" & txname(1).Trim
            Else
                Return "R" & txname(1).Trim
            End If

        Catch ex As Exception
            GetNameOnly = Nothing
        End Try

    End Function
    ''' <summary>
    ''' ColorBox items take the form "key;value". The loop goes on after a match and compares later
    ''' keys with the replaced value. Input that matches no key is returned unchanged.
    ''' </summary>
    Private Function HLSTOHEX(ByVal Acolor As String)
        For y As Integer = 0 To ColorBox.Items.Count - 1
            Dim Barr() As String = ColorBox.Items(y).Trim.ToString.Split(";")
            If Barr(0).ToString.Trim = Acolor Then Acolor = Barr(1).ToString.Trim
        Next
        Return Acolor
    End Function
    ''' <summary>
    ''' Label1 is loaded first so its height can be measured. Text taller than 360 scaled pixels
    ''' moves to the fixed-height RichTextBox; otherwise the panel is sized to the label plus 45. VB
    ''' treats an empty string as equal to Nothing, so empty text also skips all of this.
    ''' </summary>
    Public Sub FitText(ByVal txt As String)
        If R2L > 0 Then
            RichTextBox1.RightToLeft = RightToLeft.Yes
            Label1.RightToLeft = RightToLeft.Yes
        Else
            RichTextBox1.RightToLeft = RightToLeft.No
            Label1.RightToLeft = RightToLeft.No
        End If
        If txt <> Nothing Then
            Try
                txt = txt.Trim
                txt = restoreCRLF(txt)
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
            ' Caps the panel at 405 scaled pixels whenever the scrolling text box is shown.
            If RichTextBox1.Visible = True And Panel_TextDisplay.Height > ScaleUp(405, True) Then
                Panel_TextDisplay.Height = ScaleUp(405, True)
            End If
            Me.Update()
        End If
    End Sub
    ''' <summary>
    ''' Both indices are 1-based, so GetTrigger(1, 3) reads Triggers(0, 2). A line of 0 or less
    ''' returns Nothing, but the item index is not checked. SetTrigger has no guard at all.
    ''' </summary>
    Public Function GetTrigger(ByVal TriggerLine As Integer, ByVal TriggerItem As Integer)
        If TriggerLine > 0 Then
            Dim TriggerTrue As String
            TriggerLine = TriggerLine - 1
            TriggerItem = TriggerItem - 1
            TriggerTrue = Triggers(TriggerLine, TriggerItem)
            Return TriggerTrue
        Else
            Return Nothing
        End If
    End Function
    Public Sub SetTrigger(ByVal TriggerLine As Integer, ByVal TriggerItem As Integer, ByVal NewValue As String)
        TriggerLine = TriggerLine - 1
        TriggerItem = TriggerItem - 1
        Triggers(TriggerLine, TriggerItem) = NewValue
    End Sub
    Private Sub OpenDoors(ByVal txt As String)
        ' Runs only from the fully closed width. Over 23 steps each door shrinks by 5 scaled
        ' pixels, and the right door's Left moves right by the same amount so its right edge stays
        ' fixed.
        If LeftDoor.Width = ClosedDoorSize Then
            Ready.Text = txt
            Doors_Panel.Show()
            For y As Integer = 1 To 23
                LeftDoor.Width = LeftDoor.Width - ScaleUp(5, False)
                RightDoor.Width = RightDoor.Width - ScaleUp(5, False)
                RightDoor.Left = RightDoor.Left + ScaleUp(5, False)
                Me.Update()

                Sleep(10)
            Next
            Me.Cursor = Cursors.Default
        End If
    End Sub
    Private Sub CloseDoors()
        If LeftDoor.Width <> ClosedDoorSize Then
            For y As Integer = 1 To 23
                LeftDoor.Width = LeftDoor.Width + ScaleUp(5, False)
                RightDoor.Width = RightDoor.Width + ScaleUp(5, False)
                RightDoor.Left = RightDoor.Left - ScaleUp(5, False)
                Me.Update()
                Sleep(10)
            Next
            ' Widths are set exactly to ClosedDoorSize after the steps, so the equality test in
            ' OpenDoors holds next time.
            LeftDoor.Width = ClosedDoorSize
            RightDoor.Width = ClosedDoorSize
            Doors_Panel.Hide()
            Me.Update()
        End If
    End Sub
    Private Sub StartCountdown(ByVal CountdownTime As Integer, ByVal PlayerPaused As Boolean, Optional ByVal Repetition As Boolean = False)
        If Repetition = True Then
            ShowLabel_Record(GetText(223, 0, False))
            LightOff.Show()

        Else
            If Recording = True Then
                ShowLabel_Record(GetText(119, 0, False))
                LightOff.Show()
            Else
                ShowLabel_Record(GetText(217, 0, False))
            End If
        End If
        Dim tv As String
        ' The time is formatted in seconds and split at TheSeparator. For 3500 ms the text is
        ' "3.500", giving count "3" and ms "500". For 500 ms the text is ".500", so count is empty
        ' and becomes 1.
        Dim c As Double = CountdownTime / 1000
        tv = c.ToString(".000;(.000);Zero")
        Dim count, ms As String
        count = ""
        ms = ""
        For i = 0 To tv.Length - 1
            If tv(i) = TheSeparator Then
                count = tv.Substring(0, i)
                ms = tv.Substring(i + 1, 3)
            End If
        Next
        If count = Nothing Then count = 1
        CountDown.Text = count
        MyCountDown = CountdownTime

        If PlayerPaused = True Then
            ' With Option Strict Off, the string ms is converted to a number and added, so the
            ' fractional milliseconds push StartTime later. The base is the current tick count
            ' when the player is paused, otherwise MSecs.
            StartTime = Environment.TickCount + ms
        Else
            StartTime = MSecs + ms
        End If
        If Recording = True Then
            OpenDoors(GetText(195, 0, False))
        Else
            OpenDoors(GetText(107, 0, False))
        End If
    End Sub
    ''' <summary>
    ''' Ends any recording, closes the doors, hides the text and record labels, stops SoundPlayer
    ''' and closes the Pad form.
    ''' </summary>
    Private Sub ClearAll()
        EndRecord()
        StopActivityTime = 0
        LightOn.Hide()
        Button_StopRecord.Hide()
        Button_PauseRecord.Hide()
        CloseDoors()
        Panel_TextDisplay.Hide()
        Label_Record.Hide()
        Label_Record_Shadow.Hide()
        SoundPlayer.Ctlcontrols.stop()
        My.Forms.Pad.Close()
    End Sub
    Private Sub Button_StopRecord_Click(sender As Object, e As EventArgs) Handles Button_StopRecord.Click
        LightOn.Hide()
        Button_StopRecord.Hide()
        Button_PauseRecord.Hide()
        Button_PauseRecord.Enabled = False
        Me.Update()
        EndRecord()
        Dim stop1 As Long = Environment.TickCount
        ' Paused time is subtracted from the elapsed time. For example, RecStart 10000, a stop at
        ' 25000 and PauseLength 3000 give 12000 ms.
        RecordingLength = stop1 - RecStart - PauseLength
        ' A TimesAllowed of -1 means unlimited and is never decremented. With 1 left, the count
        ' drops to 0 and the Else branch restarts the player instead of processing the take.
        If TimesAllowed <> -1 Then
            TimesAllowed = TimesAllowed - 1
        End If
        If TimesAllowed = -1 Or TimesAllowed > 0 Then
            ' The player's URL is cleared before the old r<TriggerNo>.mp3 is deleted, so the
            ' player is no longer pointed at that file. Test takes of 8000 ms or longer use the
            ' other path, which sets TaskNo 3.
            If Test = False Or RecordingLength < 8000 Then
                Dim fname As String = "r" & TriggerNo
                If System.IO.File.Exists(FilesHome & fname & ".mp3") Then
                    SoundPlayer.URL = Nothing
                    File.SetAttributes(FilesHome & fname & ".mp3", FileAttributes.Normal)
                    File.Delete(FilesHome & fname & ".mp3")
                End If
                TaskNo = 1
                BackgroundWorker_PlayRecord.RunWorkerAsync()
            Else
                Label_Record.Hide()
                Label_Record_Shadow.Hide()
                Me.Cursor = Cursors.WaitCursor
                Label_ShowMessage.Text = Module1.GetText(355, 0, False)
                Label_ShowMessage_Shadow.Width = Label_ShowMessage.Width

                Label_ShowMessage_Shadow.Height = Label_ShowMessage.Height
                Label_ShowMessage.Show()
                Label_ShowMessage_Shadow.Show()

                Dim AITemp As String = saverep & "machines2\" & ComputerName & "\" & Temp & ".mp3"
                If System.IO.File.Exists(AITemp) Then
                    File.SetAttributes(saverep & "machines2\" & ComputerName & "\" & Temp & ".mp3", FileAttributes.Normal)
                    File.Delete(saverep & "machines2\" & ComputerName & "\" & Temp & ".mp3")
                End If
                TaskNo = 3
                Button_StopRecord.Cursor = Cursors.Hand
                Me.Cursor = Cursors.Default
                Application.UseWaitCursor = True
                BackgroundWorker_PlayRecord.RunWorkerAsync()
            End If
        Else
            FromStart = False
            StartPlayer()
        End If

    End Sub
    ''' <summary>
    ''' The button's caption tells paused from recording. Stop is disabled while paused because the
    ''' paused time is only added to PauseLength on resume, so RecordingLength would otherwise be
    ''' too long.
    ''' </summary>
    Private Sub Button_PauseRecord_Click(sender As Object, e As EventArgs) Handles Button_PauseRecord.Click
        If Button_PauseRecord.Text = GetText(200, 0, False) Then
            Button_PauseRecord.Text = GetText(224, 0, False)
            Button_StopRecord.Enabled = False
            PauseRecord()
            PauseStart = Environment.TickCount
            Timer_RedLight.Enabled = True
        Else
            Timer_RedLight.Enabled = False
            LightOn.Show()
            Me.Update()
            Button_PauseRecord.Text = GetText(200, 0, False)
            Button_StopRecord.Enabled = True
            Button_StopRecord.Image = My.Resources.Resources.STOPICON
            Dim PauseTotal As Long = Environment.TickCount - PauseStart
            PauseLength = PauseLength + PauseTotal
            ResumeRecord()
        End If

    End Sub
    ''' <summary>
    ''' Toggling on each tick makes the light blink while recording is paused.
    ''' </summary>
    Private Sub Timer_RedLight_Tick(sender As Object, e As EventArgs) Handles Timer_RedLight.Tick
        If LightOn.Visible = True Then
            LightOn.Hide()
        Else
            LightOn.Show()
        End If
        Me.Update()
    End Sub
    Private Sub ShowLabel_Record(ByVal txt As String)
        ' The label and its shadow appear only when Dtype is below 3. The shadow is resized to
        ' match the label each time.
        If Dtype < 3 Then
            Label_Record.Text = txt
            Label_Record_Shadow.Width = Label_Record.Width

            Label_Record_Shadow.Height = Label_Record.Height
            Label_Record.Show()
            Label_Record_Shadow.Show()
            Me.Update()
        End If
    End Sub
End Class
