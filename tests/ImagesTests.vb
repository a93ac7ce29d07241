' Tests of the picture-exercise editor and player (Images, with Exploitation, WebTool, Images2).
' Each test lays out an exercise as the console leaves it (language, teacher, data folder) and opens
' it in the editor, behind the access-code check; the jobs are driven through Images' own controls.

Public Class ImagesTests
    Implements IDisposable

    ' Header of Animals.jrd (nine lines, "|" for the line breaks): language, kind, name, author,
    ' attempts and right-to-left, previews, display type, access code line.
    Private Const Header As String = "Médiacours ENGLISH|images|1|Animals|Teacher One|2,0|3|1|code,x§y"
    ' Items: an untimed picture, a picture with timed phases (5, 4, 3 s), a web page.
    Private Const Items As String = "cat.png,32¤24,,xxxx,xxxx,xxxx,Look at the cat.,Say cat.,Write cat.|" &
        "dog.png,30¤20,,5,4,3,The dog¶runs.,Say dog.,Write dog.|P-1-www.example.test/page.html,web,,xxxx,,,A page.,,"

    Private ReadOnly D As New DataFolder
    Private ReadOnly ExFile As String = Path.Combine(D.Root, "ENGLISH/teachers/T1/Animals/Animals.jrd")

    ' Writes the exercise with its pictures; returns the file's text.
    Private Function Lay(Optional Rows As String = Items) As String
        IxdaNo.Module1.language = "ENGLISH"
        IxdaNo.Module1.DefaultLanguage = "ENGLISH"
        IxdaNo.Module1.teacher = "T1"
        IxdaNo.Module1.ComputerName = "PC1"
        Directory.CreateDirectory(Path.Combine(D.Root, "machines2/PC1"))
        Directory.CreateDirectory(Path.GetDirectoryName(ExFile))
        For Each Pic In {"cat.png", "dog.png"}
            Using B As New System.Drawing.Bitmap(32, 24)
                B.Save(Path.Combine(Path.GetDirectoryName(ExFile), Pic), System.Drawing.Imaging.ImageFormat.Png)
            End Using
        Next
        Dim Text As String = (Header & "|" & Rows).Replace("|", vbCrLf) & vbCrLf
        File.WriteAllText(ExFile, Text)
        Return Text
    End Function

    ' The editor with the exercise loaded, as the console's Transition(4) leaves it.
    Private Function Editor(Optional Rows As String = Items) As IxdaNo.Images
        Dim Text As String = Lay(Rows)
        Return Ui.Run(Function()
                          Dim F = IxdaNo.My.MyProject.Forms.Images
                          F.LoadFile(Text)
                          F.Show()
                          Return F
                      End Function)
    End Function

    ' Raises a control's event as the control does (OnMouseDown, OnDragDrop, OnKeyDown...).
    Private Shared Sub Raise(C As Control, OnEvent As String, E As EventArgs)
        GetType(Control).GetMethod(OnEvent, BindingFlags.NonPublic Or BindingFlags.Instance).Invoke(C, {E})
    End Sub

    ' A private field of the form, for the state a real mouse drag or the browser page would leave.
    Private Shared Function Field(F As IxdaNo.Images, Name As String) As FieldInfo
        Return GetType(IxdaNo.Images).GetField(Name, BindingFlags.NonPublic Or BindingFlags.Instance)
    End Function

    Private Function Lines() As String()
        Return File.ReadAllLines(ExFile).Where(Function(L) L <> "").ToArray()
    End Function

    Private Shared Function Drop(Target As Control) As DragEventArgs
        Return New DragEventArgs(New DataObject(Target), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)
    End Function

    ' True while a Timer_Counter tick runs: its door animation lets the message loop run, and what a
    ' test does then would happen in the middle of the tick.
    Private Shared Function InTick(F As IxdaNo.Images) As Boolean
        Return CBool(Field(F, "InTick").GetValue(F))
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        ' A run still going is stopped between two ticks, as Escape stops it: a tick cut off by the
        ' form's end would go on afterwards and start its timers again.
        Ui.WaitFor(Function()
                       For Each F In Application.OpenForms.OfType(Of IxdaNo.Images).ToList()
                           If InTick(F) Then Return False
                           F.ResetToStart()
                       Next
                       Return True
                   End Function)
        Ui.Run(Sub()
                   IxdaNo.Module1.Transitioning = True
                   For Each F As Form In Application.OpenForms.Cast(Of Form).ToList()
                       If F.Modal Then F.Close()
                   Next
                   With IxdaNo.My.MyProject.Forms
                       .Images = Nothing
                       .Exploitation = Nothing
                       .WebTool = Nothing
                       .Images2 = Nothing
                       .UserSelectList = Nothing
                       .Pad = Nothing
                       .Volume_Controls = Nothing
                       .Help = Nothing
                       .Audio_Video = Nothing
                       .Teacher_Console = Nothing
                       .Start = Nothing
                   End With
                   IxdaNo.Module1.Transitioning = False
                   IxdaNo.Module1.EndRecord()
               End Sub)
        D.Dispose()
    End Sub

    ' Round trip: what LoadFile reads, SaveFile writes back unchanged (line breaks and commas of the
    ' texts kept as ¶ and ¤, empty and "xxxx" times, the code line), and a loaded copy equals it.
    <Fact>
    Public Sub ExerciseFileRoundTrip()
        Dim F = Editor()
        Dim Before As String = File.ReadAllText(ExFile)
        Ui.Run(Sub()
                   F.Pdetails(0, 7) = "Say, then" & vbCrLf & "write."
                   F.SaveFile(0)
                   F.LoadFile(File.ReadAllText(ExFile))
                   Assert.Equal("Say, then" & vbCrLf & "write.", F.Pdetails(0, 7))
                   F.Pdetails(0, 7) = "Say cat."
                   F.SaveFile(0)
               End Sub)
        Assert.Equal(Before, File.ReadAllText(ExFile))
    End Sub

    <Fact>
    Public Sub ConsoleOpensTheExerciseInTheEditor()
        IxdaNo.Module1.HoldEx = Lay()
        IxdaNo.Module1.Returns = "1,1,1"
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Teacher_Console.OpenExercise3())
        Ui.Run(Sub()
                   Dim F = IxdaNo.My.MyProject.Forms.Images
                   Assert.True(F.Visible)
                   Assert.Equal({"cat.png", "dog.png", "www.example.test/page.html"}, {F.nom1.Text, F.nom2.Text, F.nom3.Text})
                   Assert.Equal({"xxxx", "0:05", ""}, {F.obs1.Text, F.obs2.Text, F.rec3.Text})
                   Assert.True(F.Group3.Visible)
                   Assert.False(F.Group4.Visible)
                   Assert.Equal({"3", "2"}, {F.Dcounter.Text, F.Tcounter.Text})
                   Assert.Equal("The dog" & vbCrLf & "runs.", F.Pdetails(1, 6))
               End Sub)
    End Sub

    <Fact>
    Public Sub OpenListHandsThePickedExerciseToTheAccessCheck()
        Dim F = Editor()
        IxdaNo.Module1.Returns = Nothing
        Ui.Run(Sub()
                   ' The page set.htm reports "ready" in the browser's title once it has loaded.
                   Dim Browser = CType(Field(F, "_Browser").GetValue(F), CefSharp.WinForms.ChromiumWebBrowser)
                   Browser.Load("ready")
                   F.BeginInvoke(New MethodInvoker(Sub() F.Button_Open.PerformClick()))
               End Sub)
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.UserSelectList.Visible))
        Ui.Run(Sub()
                   Dim List = IxdaNo.My.MyProject.Forms.UserSelectList.ListBox_UserSelect
                   Assert.Equal({"Animals"}, List.Items.Cast(Of String).ToArray())
                   List.SelectedIndex = 0
                   ' This exercise's code line is refused by the check (message 535).
                   Ui.Answer("OK")
                   Raise(List, "OnClick", EventArgs.Empty)
               End Sub)
        Assert.True(Ui.WaitFor(Function() IxdaNo.Module1.Returns IsNot Nothing))
        Assert.StartsWith("1,", IxdaNo.Module1.Returns)
        Assert.Equal(0, Ui.AnswersLeft())
        ' The refused exercise is held nowhere: Back reaches the audio editor, empty.
        Assert.Null(IxdaNo.Module1.HoldEx)
        Ui.Run(Sub() F.Button_Teacher.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.IsDisposed AndAlso IxdaNo.My.MyProject.Forms.Audio_Video.Visible))
    End Sub

    <Fact>
    Public Sub NewExerciseMakesAnEmptyExerciseFile()
        Lay()
        ' The console's new picture exercise opens the editor empty and uncovered.
        Dim F = Ui.Run(Function()
                           IxdaNo.My.MyProject.Forms.Teacher_Console.NewExercise(1)
                           Return IxdaNo.My.MyProject.Forms.Images
                       End Function)
        Ui.Run(Sub() Assert.True(F.Visible And Not F.FrontDoor.Visible))
        ' A name that is refused (601) is asked for again after OK.
        Ui.Answer("OK", "A/B") : Ui.Answer("OK") : Ui.Answer("OK", "Birds")
        Ui.Run(Sub() F.Button_New.PerformClick())
        Assert.Equal(0, Ui.AnswersLeft())
        Dim NewFile = Path.Combine(D.Root, "ENGLISH/teachers/T1/Birds/Birds.jrd")
        Assert.Equal({"Médiacours ENGLISH", "images", "1", "Birds", "T1", "1,0", "1", "1", "code,"}, File.ReadAllLines(NewFile))
        Ui.Run(Sub()
                   Assert.Equal(0, CInt(F.Total))
                   Assert.False(F.Group1.Visible)
                   Assert.EndsWith("Birds\", IxdaNo.Module1.FilesHome)
               End Sub)
        ' Its first pictures bring the counters and Details, as a loaded exercise has them; a file
        ' that is not a picture is refused and not copied.
        File.WriteAllText(Path.Combine(D.Root, "notes.txt"), "notes")
        For Each Picked In {ExFile.Replace("Animals.jrd", "cat.png"), ExFile.Replace("Animals.jrd", "dog.png"), Path.Combine(D.Root, "notes.txt")}
            Ui.Answer("OK") : Ui.Answer("Open")     ' notice 282, the file dialog
            If Picked.EndsWith("txt") Then Ui.Answer("OK")
            Ui.Run(Sub()
                       F.OpenFileDialog1.FileName = Picked
                       F.Button_Documents.PerformClick()
                   End Sub)
        Next
        Assert.Equal(0, Ui.AnswersLeft())
        Ui.Run(Sub() Assert.True(F.Group2.Visible And F.Buttons2.Visible And F.Details_Button.Visible And F.Total = 2))
        Assert.False(File.Exists(Path.Combine(D.Root, "ENGLISH/teachers/T1/Birds/notes.txt")))
    End Sub

    ' New saves the loaded exercise first, as the other ways out of it do.
    <Fact>
    Public Sub NewSavesTheLoadedExerciseFirst()
        Dim F = Editor()
        Ui.Answer("OK", "Fish")
        Ui.Run(Sub()
                   IxdaNo.Module1.Attempts = 5
                   F.Button_New.PerformClick()
               End Sub)
        Assert.Equal("5,0", Lines()(5))
        Assert.True(File.Exists(Path.Combine(D.Root, "ENGLISH/teachers/T1/Fish/Fish.jrd")))
    End Sub

    ' Back and Back to reception leave the empty editor (the console's New project) for the audio
    ' editor and Start, and write no file: FilesHome names the exercise open before, then none.
    <Fact>
    Public Sub BackOnTheEmptyEditorWritesNothing()
        Dim Before As String = Lay()
        IxdaNo.Module1.FilesHome = Path.GetDirectoryName(ExFile) & "\"
        IxdaNo.Module1.HoldEx = Nothing
        Dim Home As IxdaNo.Start = Ui.Run(AddressOf Ui.StartBehindTheCheck)
        Dim F = Ui.Run(Function()
                           IxdaNo.My.MyProject.Forms.Teacher_Console.NewExercise(1)
                           Return IxdaNo.My.MyProject.Forms.Images
                       End Function)
        Assert.True(Ui.WaitFor(Function() Not IxdaNo.Module1.Transitioning))
        Ui.Run(Sub() F.Button_Teacher.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.IsDisposed AndAlso IxdaNo.My.MyProject.Forms.Audio_Video.Visible))
        Assert.Equal(Before, File.ReadAllText(ExFile))
        IxdaNo.Module1.FilesHome = ""
        F = Ui.Run(Function()
                       Home.Hide()
                       IxdaNo.My.MyProject.Forms.Teacher_Console.NewExercise(1)
                       Return IxdaNo.My.MyProject.Forms.Images
                   End Function)
        Assert.True(Ui.WaitFor(Function() Not IxdaNo.Module1.Transitioning))
        Ui.Run(Sub() F.Button_Reception.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.IsDisposed AndAlso Home.Visible))
    End Sub

    <Fact>
    Public Sub DragOntoAnotherSlotReordersAndSaves()
        Dim F = Editor()
        Ui.Run(Sub()
                   ' The state a mouse-down on the first line leaves while it is dragged.
                   F.Nombre = 1
                   Field(F, "DragNo").SetValue(F, CByte(1))
                   Raise(F.nom3, "OnDragDrop", Drop(F.nom1))
                   Assert.Equal({"dog.png", "www.example.test/page.html", "cat.png"}, {F.nom1.Text, F.nom2.Text, F.nom3.Text})
                   Assert.Equal({"0:05", "xxxx", "xxxx"}, {F.obs1.Text, F.obs2.Text, F.obs3.Text})
               End Sub)
        Dim L = Lines()
        Assert.Equal(12, L.Length)
        Assert.StartsWith("dog.png,30¤20,", L(9))
        Assert.StartsWith("P-1-www", L(10))
        Assert.Equal("cat.png,32¤24,,xxxx,xxxx,xxxx,Look at the cat.,Say cat.,Write cat.", L(11))
        Assert.Equal("code,x§y", L(8))
    End Sub

    <Fact>
    Public Sub DropOnItselfShowsTheItemSettings()
        Dim F = Editor()
        Ui.Run(Sub()
                   F.Nombre = 2
                   Field(F, "DragNo").SetValue(F, CByte(2))
                   Raise(F.nom2, "OnDragDrop", Drop(F.nom2))
                   Dim X = IxdaNo.My.MyProject.Forms.Exploitation
                   Assert.True(X.Visible)
                   Assert.Equal({"2", "0:05", "0:04", "0:03"}, {X.PictureNumber.Text, X.Counter_1.Text, X.Counter_2.Text, X.Counter_3.Text})
                   Assert.True(X.CheckBox_Limited_1.Checked And X.PictureUp.Enabled And X.PictureDown.Enabled)
                   Assert.True(F.PictureBox1.Visible)
                   Assert.NotNull(F.PictureBox1.Image)
                   Assert.Equal("The dog" & vbCrLf & "runs.", F.Label1.Text)
                   ' The arrow goes back to the first item, untimed.
                   X.PictureDown.PerformClick()
                   Assert.Equal({"1", "xxxx"}, {X.PictureNumber.Text, X.Counter_1.Text})
                   Assert.True(X.CheckBox_Unlimited_1.Checked)
                   Assert.False(X.PictureDown.Enabled)
               End Sub)
    End Sub

    <Fact>
    Public Sub CountersAndDetailsAreSaved()
        Dim F = Editor()
        Ui.Answer(IxdaNo.Module1.GetText(180))
        Ui.Run(Sub()
                   Raise(F.Button_CounterUp, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Raise(F.Button_CounterUp, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Raise(F.Button_CounterDown2, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Raise(F.Button_CounterDown2, "OnMouseUp", New MouseEventArgs(MouseButtons.Left, 1, 0, 0, 0))
                   Assert.Equal({"4", "1"}, {F.Dcounter.Text, F.Tcounter.Text})
                   ' Details: "No" to the standard layout gives display type 2, and saves.
                   F.Details_Button.PerformClick()
               End Sub)
        Assert.Equal({"1,0", "4", "2"}, Lines().Skip(5).Take(3).ToArray())
    End Sub

    <Fact>
    Public Sub PresentationShowsTheItemsInTurn()
        Dim F = Editor()
        Ui.Run(Sub() F.Button_Start1.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.PictureBox1.Visible AndAlso F.Label1.Text = "Look at the cat."))
        Assert.True(Ui.WaitFor(Function() F.Nombre = 2 AndAlso F.PictureBox1.ImageLocation.EndsWith("dog.png"), 30))
        Ui.Run(Sub() Assert.False(F.Buttons1.Visible))
    End Sub

    ' Phase timing: a timed phase counts its seconds plus 2, one less when its sound plays first
    ' (the counter then starts when the sound ends); observe, record (the light comes on), write
    ' (the pad opens), then the round ends.
    <Fact>
    Public Sub ExercisePhasesCountTheirTimes()
        Dim F = Editor("dog.png,30¤20,,5,4,3,The dog.,Say dog.,Write dog.")
        Dim Wav = Path.Combine(D.Root, "s.wav")
        Using W As New NAudio.Wave.WaveFileWriter(Wav, New NAudio.Wave.WaveFormat(8000, 16, 1))
            W.Write(New Byte(15999) {}, 0, 16000)
        End Using
        IxdaNo.Module1.ConvertToMP3(Wav, Path.Combine(Path.GetDirectoryName(ExFile), "dog3.mp3"))
        Dim Seen As New List(Of String)
        Dim Light, Pad As Boolean
        Ui.Run(Sub()
                   AddHandler F.CounterDisplay.TextChanged, Sub()
                                                                Seen.Add(F.CounterDisplay.Text)
                                                                Light = Light Or F.LightOn.Visible
                                                                Pad = Pad Or IxdaNo.My.MyProject.Forms.Pad.Visible
                                                            End Sub
                   F.Button_Start2.PerformClick()
               End Sub)
        Ui.WaitFor(Function() F.Buttons1.Visible, 40)
        Assert.Equal("0:06 0:05 0:04 0:03 0:02 0:01 0:00 0:05 0:04 0:03 0:02 0:01 0:00 0:03 0:02 0:01 0:00", String.Join(" ", Seen))
        Assert.True(Light And Pad)
    End Sub

    <Fact>
    Public Sub NextEndsAnUntimedPhase()
        Dim F = Editor("cat.png,32¤24,,xxxx,,,Look.,,")
        Ui.Run(Sub() F.Button_Start2.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.Button_Next.Enabled))
        Ui.Run(Sub() Assert.Equal(IxdaNo.Module1.GetText(77), F.TimeDisplay.Text))
        Ui.Run(Sub() F.Button_Next.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.Buttons1.Visible, 10))
    End Sub

    <Fact>
    Public Sub RecordingIsPlayedAndKeptOrConvertedToMp3()
        Dim F = Editor("cat.png,32¤24,,xxxx,xxxx,,Look.,Say cat.,")
        Ui.Run(Sub() F.Button_Start2.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.Button_Next.Enabled))
        Ui.Run(Sub() F.Button_Next.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.Button_Record.Enabled AndAlso F.Button_Record.Visible, 20))
        Ui.Run(Sub() F.Button_Record.PerformClick())
        Threading.Thread.Sleep(400)
        Ui.Answer(IxdaNo.Module1.GetText(190))
        Ui.Run(Sub() F.Button_Record.PerformClick())
        Dim Take = Path.Combine(D.Root, "machines2/PC1/" & IxdaNo.Module1.Temp)
        Assert.True(New FileInfo(Take & ".wav").Length > 44)
        ' "Yes, keep it": the phase goes on and the round ends.
        Assert.True(Ui.WaitFor(Function() F.Buttons1.Visible, 20))
        ' Outside an exercise the recording is converted to MP3 and played in the player panel.
        Ui.Run(Sub()
                   F.Exercise = False
                   Raise(F.Button_Record, "OnClick", EventArgs.Empty)
                   Raise(F.Button_Record, "OnClick", EventArgs.Empty)
               End Sub)
        Assert.True(Ui.WaitFor(Function() F.Panel_Player.Visible, 20))
        Take = Path.Combine(D.Root, "machines2/PC1/" & IxdaNo.Module1.Temp)
        Assert.True(File.Exists(Take & ".mp3"))
        Ui.Run(Sub() Assert.EndsWith(IxdaNo.Module1.Temp & ".mp3", F.SoundPlayer.URL))
    End Sub

    <Fact>
    Public Sub WebItemIsShownReducedThenFullScreen()
        Dim F = Editor()
        Ui.Run(Sub()
                   F.Nombre = 3
                   Field(F, "DragNo").SetValue(F, CByte(3))
                   Raise(F.nom3, "OnDragDrop", Drop(F.nom3))
                   Dim W = IxdaNo.My.MyProject.Forms.WebTool
                   Assert.True(W.Visible)
                   Assert.Equal("www.example.test/page.html", W.Browser.Address)
                   Assert.Equal(IxdaNo.Module1.ScaleUp(436), W.Width)
               End Sub)
        ' Full screen and the item settings are given back once the page has loaded.
        Assert.True(Ui.WaitFor(Function() F.Button_DisplayPage.Enabled AndAlso IxdaNo.My.MyProject.Forms.Exploitation.Enabled))
        Ui.Run(Sub()
                   Dim W = IxdaNo.My.MyProject.Forms.WebTool
                   F.Button_DisplayPage.PerformClick()
                   Assert.Equal(IxdaNo.Module1.GetText(230), F.Button_DisplayPage.Text)
                   Assert.Equal(Screen.PrimaryScreen.Bounds.Width, W.Width)
                   F.Button_DisplayPage.PerformClick()
                   Assert.Equal(IxdaNo.Module1.ScaleUp(436), W.Width)
               End Sub)
    End Sub

    <Fact>
    Public Sub VolumeOpensTheVolumeWindow()
        Dim F = Editor()
        Ui.Run(Sub()
                   F.Button_Volume.PerformClick()
                   Assert.True(IxdaNo.My.MyProject.Forms.Volume_Controls.Visible)
                   Assert.Same(F, IxdaNo.My.MyProject.Forms.Volume_Controls.Owner)
               End Sub)
    End Sub

    <Fact>
    Public Sub HelpShowsTheEnglishSection()
        Dim F = Editor()
        Dim Shown As String = Nothing
        Ui.Run(Sub() F.TextBox_Help2.Text = "fr§en help§it§es§de")
        Ui.Answer("OK")
        Ui.Run(Sub()
                   AddHandler IxdaNo.My.MyProject.Forms.Help.Shown, Sub() Shown = IxdaNo.My.MyProject.Forms.Help.Label_Txt.Text
                   F.Button_Help.PerformClick()
               End Sub)
        Assert.Equal("en help", Shown)
    End Sub

    <Fact>
    Public Sub EscapeStopsTheRun()
        Dim F = Editor()
        Ui.Run(Sub() F.Button_Start1.PerformClick())
        Assert.True(Ui.WaitFor(Function() F.Nombre = 1 AndAlso Not InTick(F)))
        Ui.Run(Sub()
                   Raise(F, "OnKeyDown", New KeyEventArgs(Keys.Escape))
                   Assert.True(F.Buttons1.Visible)
                   Assert.False(F.Timer_Counter.Enabled Or F.PictureBox1.Visible)
                   Assert.Equal(0, CInt(F.Nombre))
               End Sub)
    End Sub

    <Fact>
    Public Sub TeacherButtonSavesAndOpensTheAudioEditor()
        Dim F = Editor()
        Ui.Run(Sub()
                   F.Tcounter.Text = "1"
                   IxdaNo.Module1.Attempts = 5
                   F.Button_Teacher.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() F.IsDisposed AndAlso IxdaNo.My.MyProject.Forms.Audio_Video.Visible))
        Assert.Equal("5,0", Lines()(5))
    End Sub

    <Fact>
    Public Sub ReceptionButtonSavesAndGoesBackToStart()
        Dim F = Editor()
        Ui.Run(Sub()
                   IxdaNo.Module1.Previews = 7
                   F.Button_Reception.PerformClick()
               End Sub)
        Assert.True(Ui.WaitFor(Function() F.IsDisposed OrElse Not F.Visible))
        Assert.Equal("7", Lines()(6))
    End Sub

    <Fact>
    Public Sub QuitSavesAndClosesTheProgram()
        Dim F = Editor()
        Dim StartClosed As Boolean
        Ui.Run(Sub()
                   AddHandler IxdaNo.My.MyProject.Forms.Start.FormClosed, Sub() StartClosed = True
                   IxdaNo.My.MyProject.Forms.Start.Show()
                   IxdaNo.Module1.Dtype = 2
                   F.Button_Quit.PerformClick()
                   Assert.False(F.Visible)
               End Sub)
        Assert.True(StartClosed)
        Assert.Equal("2", Lines()(7))
    End Sub
End Class
