Partial Public Class Images
    Inherits System.Windows.Forms.Form

    ' Seconds left in the current phase; Timer_Counter counts it down once a second.
    Private CountDown As Integer
    ' Set once the warm-up sound has played, so it is not played again.
    Private ISPlayerRun As Boolean
    ' Set by LoadFile, which already ran SetButtons, so that Images_Load skips it once.
    Private IsImages As Boolean
    ' Set while a web item of the running exercise is shown.
    Private IsExercise As Boolean
    ' Tick count at which the current recording pause began.
    Private PauseStart As Integer

    ''' <summary>
    ''' The start button of the run in progress: Button_Start2 for an exercise, Button_Start1 for a
    ''' presentation.
    ''' </summary>
    Private ReadOnly Property Button_Start As Button
        Get
            If Exercise Then Return Button_Start2 Else Return Button_Start1
        End Get
    End Property

    ''' <summary>
    ''' The language the lesson is presented in: the exercise language when UseLanguage is set,
    ''' otherwise the program's default language.
    ''' </summary>
    Private ReadOnly Property PresentationLanguage As String
        Get
            If UseLanguage Then Return language Else Return DefaultLanguage
        End Get
    End Property

    ''' <summary>
    ''' The user's own language, the program's default language.
    ''' </summary>
    Private ReadOnly Property UseMyOwnLanguage As String
        Get
            Return DefaultLanguage
        End Get
    End Property

    ''' <summary>
    ''' The exercise that is loaded.
    ''' </summary>
    Private ReadOnly Property CurrentFile As String
        Get
            Return ExName
        End Get
    End Property

    ''' <summary>
    ''' The name of the operating system, sent with a code request.
    ''' </summary>
    Private ReadOnly Property OsName As String
        Get
            Return Environment.OSVersion.VersionString
        End Get
    End Property

#Region "Exercise file"

    ''' <summary>
    ''' The number of items of the exercise: the rows of Pdetails that name an image or a page.
    ''' </summary>
    Private Function MaxLine() As Integer
        Dim Count As Integer = 0
        For Row As Integer = 0 To Pdetails.GetUpperBound(0)
            If Pdetails(Row, 0) <> Nothing Then Count += 1
        Next
        Return Count
    End Function

    ''' <summary>
    ''' The key of a numbered line of a text: the name left of the number, "Line3" for the third.
    ''' </summary>
    Private Function leftOf(Name As String, Number As Integer) As String
        Return Name & Number
    End Function

    ''' <summary>
    ''' The line of Text that Key numbers (from 1, counting only non-empty lines, as LoadFile and
    ''' OpenExercise count them), or an empty string when Text has no such line.
    ''' </summary>
    Private Function ReadLine(Key As String, Text As String) As String
        Dim Lines() As String = Text.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim Number As Integer = CInt(Val(Key.Substring(Key.TrimEnd("0123456789".ToCharArray).Length)))
        If Number < 1 Or Number > Lines.Length Then Return ""
        Return Lines(Number - 1)
    End Function

    ''' <summary>
    ''' The name of an item's phase sounds without the phase number: the file name of column 0
    ''' without its folder and extension, so "cat.jpg" gives "cat" and the phase 1 sound "cat1.mp3".
    ''' </summary>
    Private Function RecNameFromImageName(Name As String) As String
        Return IO.Path.GetFileNameWithoutExtension(Name.Trim)
    End Function

    ''' <summary>
    ''' Lists the teacher's exercises; the one picked in UserSelectList comes back through OpenFile2.
    ''' </summary>
    Private Sub OpenFile()
        Dim Folders() As String = IO.Directory.GetDirectories(saverep & language & "\teachers\" & teacher)
        UserSelectList.ListBox_UserSelect.Items.Clear()
        UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.One
        For M As Integer = 0 To Folders.Length - 1
            UserSelectList.ListBox_UserSelect.Items.Add(IO.Path.GetFileName(Folders(M)))
        Next
        UserSelectList.Text = GetText(84, 1, False)
        UserSelectList.ListType = 3
        UserSelectList.ShowDialog()
    End Sub

    ''' <summary>
    ''' Opens the exercise picked in the list: its file goes through Module1.OpenExercise and its
    ''' access-code check.
    ''' </summary>
    Public Sub OpenFile2(ByVal ExName As String)
        OpenExercise(FileInDirectory(saverep & language & "\teachers\" & teacher & "\" & ExName))
    End Sub

#End Region

#Region "Lesson player"

    ''' <summary>
    ''' Shows the text of a phase (1 observe, 2 record, 3 write) of the current item, or hides the
    ''' text display when that phase has none.
    ''' </summary>
    Private Sub DisplayText(Phase As Integer)
        Dim ThisText As String = Pdetails(Nombre - 1, Phase + 5)
        If ThisText = Nothing Then
            Panel_TextDisplay.Hide()
        Else
            FitText(ThisText)
        End If
    End Sub

    ''' <summary>
    ''' Shows a text that is read by scrolling: it always goes to the scrolling RichTextBox, whatever
    ''' its length.
    ''' </summary>
    Private Sub startScroller(Txt As String)
        FitText(Txt)
        RichTextBox1.Text = restoreCRLF(Txt.Trim)
        Label1.Hide()
        RichTextBox1.Height = ScaleUp(360, True)
        Mask.Height = ScaleUp(360, True)
        LeftBorder.Height = ScaleUp(360, True)
        Button_Base.Height = ScaleUp(405, True)
        Panel_TextDisplay.Height = ScaleUp(405, True)
        RichTextBox1.Show()
        Mask.Show()
        LeftBorder.Show()
        RichTextBox1.Select(0, 0)
        RichTextBox1.ScrollToCaret()
        Update()
    End Sub

    ''' <summary>
    ''' Puts the run controls back to the state of a new step: no recording, Next disabled, no time
    ''' or text shown. All also hides the picture, which a single-item exercise keeps.
    ''' </summary>
    Private Sub ResetButtons(Optional All As Boolean = True)
        If Button_Record.BackColor = Color.FromArgb(255, 191, 255) Then
            EndRecord()
            Button_Record.Text = GetText(119)
            Button_Record.Image = My.Resources.MIC_on
            Button_Record.BackColor = Color.DarkGray
        End If
        Button_Record.Enabled = False
        Button_Pause.Enabled = False
        Button_Pause.Text = GetText(200)
        Button_Next.Enabled = False
        Button_Next.Image = My.Resources.start2
        Button_Next.Show()
        LightOn.Hide()
        LightOff.Hide()
        Label_Record.Hide()
        Label_Record_Shadow.Hide()
        TimeDisplay.Hide()
        TimeDisplay_Shadow.Hide()
        TimeLeft.Hide()
        ResetTextDisplay()
        If All Then
            PictureBox1.Hide()
            Shadow.Hide()
        End If
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Ends the run in progress: timers and players stop, the writing pad and the web page close
    ''' and the doors close.
    ''' </summary>
    Private Sub FinishExercise()
        Timer_Counter.Stop()
        Timer_Restart.Stop()
        SoundPlayer.Ctlcontrols.stop()
        SoundPlayer2.Ctlcontrols.stop()
        Pad.Close()
        If WebTool.Visible Then
            WebTool.AllowClose = True
            WebTool.Close()
            ResetImagesForm()
        End If
        If Images2.Visible Then Images2.Close()
        CloseDoors()
        UserControls.Hide()
        Buttons1.Show()
    End Sub

    ''' <summary>
    ''' Switches the lesson between the exercise language and the default language.
    ''' </summary>
    Private Sub ChangeDefaultLanguage()
        UseLanguage = Not UseLanguage
        SetButtons()
    End Sub

    Private Sub ClickButton(TheButton As Button)
        TheButton.PerformClick()
    End Sub

    ''' <summary>
    ''' Offers the choices as the buttons of a request; the first title heads the message. Returns
    ''' the caption of the button clicked.
    ''' </summary>
    Private Function ShowChoices(Titles() As String, Choices() As String, Message As String, Optional Check As Boolean = False) As String
        Dim B2 As String = "", B3 As String = ""
        If Choices.Length > 1 Then B2 = Choices(1)
        If Choices.Length > 2 Then B3 = Choices(2)
        Return ShowRequest(Titles(0) & vbCrLf & vbCrLf & Message, Choices(0), B2, B3, Check, 0)
    End Function

    ''' <summary>
    ''' The template with each key ("%0", "%1"...) replaced by the value at the same place.
    ''' </summary>
    Private Function Calculate(Template As String, Keys() As String, Values() As Object) As String
        For i As Integer = 0 To Keys.Length - 1
            Template = Template.Replace(Keys(i), CStr(Values(i)))
        Next
        Return Template
    End Function

    Private Sub TracerError(Message As String)
        Trace.WriteLine(Date.Now.ToString("s") & " " & Message)
    End Sub

    ''' <summary>
    ''' True when a form of that name is open and shown.
    ''' </summary>
    Private Function FenetreOuverte(FormName As String) As Boolean
        For Each F As Form In Application.OpenForms
            If F.Name = FormName AndAlso F.Visible Then Return True
        Next
        Return False
    End Function

    ''' <summary>
    ''' Puts the title of the page the browser has loaded in the web window's caption.
    ''' </summary>
    Private Sub GetPageTitle()
        If WebTool.PageTitle <> Nothing Then WebTool.Text = WebTool.PageTitle
    End Sub

    ''' <summary>
    ''' Clears the item settings window before it is filled for another item.
    ''' </summary>
    Private Sub ReSetExploitation()
        Exploitation.Enabled = True
        Exploitation.Button_Resize.Enabled = True
        Exploitation.EnableRecord()
        Exploitation.EnableWrite()
        For n As Integer = 1 To 3
            Exploitation.ShowEnabled(n)
        Next
        Exploitation.Counter_1.Text = Nothing
        Exploitation.Counter_2.Text = Nothing
        Exploitation.Counter_3.Text = Nothing
        Exploitation.CheckBox_Limited_1.Checked = False
        Exploitation.CheckBox_Limited_2.Checked = False
        Exploitation.CheckBox_Limited_3.Checked = False
        Exploitation.CheckBox_Unlimited_1.Checked = False
        Exploitation.CheckBox_Unlimited_2.Checked = False
        Exploitation.CheckBox_Unlimited_3.Checked = False
    End Sub

#End Region

#Region "Other screens"

    ' SaveFile's NextAction 4 loads the audio editor, 2 the console and 3 the start screen.
    Private Sub loadAudio()
        Transition(1)
    End Sub

    Private Sub loadTranscribe()
        Transition(2)
    End Sub

    Private Sub loadSummary()
        Transition(3)
    End Sub

    ''' <summary>
    ''' Starts the animation of the welcome picture.
    ''' </summary>
    Private Sub Button_Animation_Click(Optional sender As Object = Nothing, Optional e As EventArgs = Nothing)
        Acounter = 0
        Panel_RoundShape.Show()
        Button_Animation.Show()
        Timer_Animation.Start()
    End Sub

#End Region

#Region "Access code server"

    ''' <summary>
    ''' Asks the code server for a page; Nothing when the server cannot be reached or refuses.
    ''' </summary>
    Private Async Function CheckInternetIsAvailable(Page As String) As Task(Of String)
        Try
            Using Client As New Net.Http.HttpClient
                Return Await Client.GetStringAsync("https://licensing.example/plus/" & Page)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    ''' <summary>
    ''' Posts a form query and returns the server's answer, or Nothing when the post fails.
    ''' </summary>
    Private Function HTTPPost(Url As String, Query As String) As String
        Try
            Using Client As New Net.WebClient
                Client.Headers(Net.HttpRequestHeader.ContentType) = "application/x-www-form-urlencoded"
                Return Client.UploadString(Url, Query)
            End Using
        Catch ex As Exception
            Return Nothing
        End Try
    End Function

    Private Function EncrypString(Text As String) As String
        Return psEncrypt(Text)
    End Function

#End Region

#Region "Buttons"

    ' In an exercise Next ends the phase the learner has finished, as keeping a recording does:
    ' the counter goes on and, at zero, moves to the next phase.
    Private Sub Button_Next_Click(sender As Object, e As EventArgs) Handles Button_Next.Click
        If Exercise Then Timer_Counter.Start() Else NewImageOrFolder(False)
    End Sub

    ''' <summary>
    ''' Starts a recording, or stops the one in progress. A stopped exercise recording is played
    ''' back with the choice to go on or record again; in a presentation it is converted to MP3
    ''' and played in the player panel.
    ''' </summary>
    Private Sub Button_Record_Click(sender As Object, e As EventArgs) Handles Button_Record.Click
        If Button_Record.BackColor <> Color.FromArgb(255, 191, 255) Then
            BeginRecording()
        Else
            EndRecord()
            Button_Record.Text = GetText(119)
            Button_Record.Image = My.Resources.MIC_on
            Button_Record.BackColor = Color.DarkGray
            Button_Pause.Enabled = False
            LightOn.Hide()
            Update()
            If Exercise Then TaskNo = 1 Else TaskNo = 2
            Application.UseWaitCursor = True
            BackgroundWorker_PlayRecord.RunWorkerAsync()
        End If
    End Sub

    ''' <summary>
    ''' Shows the record button as a stop button and starts a recording, its time counted from now.
    ''' </summary>
    Private Sub BeginRecording()
        Button_Record.Text = GetText(19)
        Button_Record.Image = My.Resources.STOPICON
        Button_Record.BackColor = Color.FromArgb(255, 191, 255)
        Button_Pause.Enabled = True
        LightOn.Show()
        LightOff.Hide()
        Update()
        ' The pause total and the start tick are reset before StartRecord, so the
        ' elapsed recording time is counted from this point.
        PauseLength = 0
        RecStart = Environment.TickCount
        StartRecord()
    End Sub

    ''' <summary>
    ''' Pauses the recording or resumes it; the button's text holds the state (200 recording, 224
    ''' paused) and the pause time is added to PauseLength.
    ''' </summary>
    Private Sub Button_Pause_Click(sender As Object, e As EventArgs) Handles Button_Pause.Click
        If Button_Pause.Text = GetText(200) Then
            Button_Pause.Text = GetText(224)
            Button_Record.Enabled = False
            PauseRecord()
            PauseStart = Environment.TickCount
            LightOn.Hide()
        Else
            Button_Pause.Text = GetText(200)
            Button_Record.Enabled = True
            LightOn.Show()
            PauseLength = PauseLength + (Environment.TickCount - PauseStart)
            ResumeRecord()
        End If
    End Sub

    ''' <summary>
    ''' The list of exercises is shown once the browser page is ready; until then the request waits
    ''' for Timer_CheckLoading.
    ''' </summary>
    Private Sub Button_Open_Click(sender As Object, e As EventArgs) Handles Button_Open.Click
        If BrowserReady Then
            OpenFile()
        Else
            FileToOpen = True
        End If
    End Sub

    ''' <summary>
    ''' Makes a new picture exercise and opens it: a folder of the teacher's under the name asked
    ''' for, holding the exercise file with its nine header lines and no item yet (Documents adds
    ''' the pictures). The access-code line is left empty for the code the code server gives.
    ''' </summary>
    Private Sub Button_New_Click(sender As Object, e As EventArgs) Handles Button_New.Click
        Dim Name As String
        Dim Allowed As Integer
        ' A refused name is asked for again while the answer is OK (0).
        Do
            Name = ShowAsk(GetText(186))
            If Name = "Cancel" Then Exit Sub
            Allowed = CheckForbidden(Name)
            If Allowed = -1 Then Exit Sub
        Loop Until Allowed = 1
        Name = NewName(saverep & language & "\teachers\" & teacher, Name, False)
        If Name = "Cancel" Then Exit Sub
        ' The loaded exercise is saved first, as Quit and Back save it.
        If Total > 0 Then SaveFile(0)
        Dim Text As String = String.Join(vbCrLf, {"Médiacours " & language, "images", "1", Name, teacher, "1,0", "1", "1", "code,"}) & vbCrLf
        IO.Directory.CreateDirectory(saverep & language & "\teachers\" & teacher & "\" & Name)
        IO.File.WriteAllText(saverep & language & "\teachers\" & teacher & "\" & Name & "\" & Name & ".jrd", Text)
        LoadFile(Text)
    End Sub

    ''' <summary>
    ''' Saves the exercise that is loaded, then closes the window.
    ''' </summary>
    Private Sub Button_Quit_Click(sender As Object, e As EventArgs) Handles Button_Quit.Click
        If Total > 0 Then SaveFile(0)
        Close()
    End Sub

    ''' <summary>
    ''' Shows the help text of TextBox_Help2 in the user's language.
    ''' </summary>
    Private Sub Button_Help_Click(sender As Object, e As EventArgs) Handles Button_Help.Click
        Help.Buttons_AV2.Hide()
        Help.Buttons_AV5.Hide()
        Help.Label_Txt.Text = HelpSection(TextBox_Help2.Text)
        Help.Height = Help.Label_Txt.Height + ScaleUp(130, True)
        Help.Button_OK.Top = Help.Label_Txt.Height + ScaleUp(30, True)
        Help.Label_Ctrl.Hide()
        Help.ShowDialog()
    End Sub

    ''' <summary>
    ''' Adds a picture to the exercise as its next item: the file is copied into the exercise folder,
    ''' its size goes to column 1 and its phases start untimed.
    ''' </summary>
    Private Sub Button_Documents_Click(sender As Object, e As EventArgs) Handles Button_Documents.Click
        If FileInDirectory(FilesHome) = "" Or Total > Pdetails.GetUpperBound(0) Then
            Beep()
            Exit Sub
        End If
        ShowRequest(GetText(282, 1, False), "OK", "", "", False, 0)
        OpenFileDialog1.Filter = GetText(283, 1, False) & " (*.*)|*.*"
        OpenFileDialog1.InitialDirectory = OpenPersoFolder
        If OpenFileDialog1.ShowDialog() <> DialogResult.OK Then Exit Sub
        Dim Name As String = IO.Path.GetFileName(OpenFileDialog1.FileName)
        ' A file that is not a picture is refused before it is copied.
        Try
            Using Picture As Image = Image.FromFile(OpenFileDialog1.FileName)
                Pdetails(Total, 1) = Picture.Width & "," & Picture.Height
            End Using
        Catch ex As OutOfMemoryException
            ShowRequest(GetText(604, 1, False).Replace("$", Name), "&OK", "", "", False, 0)
            Exit Sub
        End Try
        IO.File.Copy(OpenFileDialog1.FileName, FilesHome & Name, True)
        Pdetails(Total, 0) = Name
        Pdetails(Total, 3) = "xxxx"
        Pdetails(Total, 4) = "xxxx"
        Pdetails(Total, 5) = "xxxx"
        Total = CByte(Total + 1)
        Show_Group(Total)
        Change_Field_Text(Total, "nom", Name)
        Change_Field_Text(Total, "obs", "xxxx")
        Change_Field_Text(Total, "rec", "xxxx")
        Change_Field_Text(Total, "wri", "xxxx")
        Position_Tools(Total)
        ' The previews and attempts counters and Details, as a loaded exercise shows them.
        Buttons2.Visible = True
        SaveFile(0)
    End Sub

    Private Sub Button_Bigger_Click(sender As Object, e As EventArgs) Handles Button_Bigger.Click
        ResizePicture(1.1)
    End Sub

    Private Sub Button_Smaller_Click(sender As Object, e As EventArgs) Handles Button_Smaller.Click
        ResizePicture(0.9)
    End Sub

    ''' <summary>
    ''' Changes the size stored in column 1 of the item last picked (Nombre), redraws it if it is
    ''' shown and saves. Web items have no size.
    ''' </summary>
    Private Sub ResizePicture(Factor As Double)
        If Nombre = 0 OrElse Pdetails(Nombre - 1, 1) = Nothing OrElse Pdetails(Nombre - 1, 1) = "web" Then
            Beep()
            Exit Sub
        End If
        Dim Size() As String = Pdetails(Nombre - 1, 1).Split(","c)
        Pdetails(Nombre - 1, 1) = CInt(Val(Size(0)) * Factor) & "," & CInt(Val(Size(1)) * Factor)
        If PictureBox1.Visible Then ShowPicture()
        SaveFile(0)
    End Sub

#End Region

End Class
