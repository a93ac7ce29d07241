' Tests of the start screen (Start): its jobs from the program's start to the teacher console.
' Start_Load holds the licence/trial check, which no test passes. Past the check, the tests take
' Start_Load off the Load event and set what it leaves behind a passed check (OpenStart).

Public Class StartTests
    Inherits ProgramTestBase

    ''' <summary>
    ''' Module1's fields are shared, so every test instance resets the language, teacher, year,
    ''' master and shutdown flags that an earlier test may have changed, and sets the computer name
    ''' PC1 that the machines2 paths below depend on.
    ''' </summary>
    Public Sub New()
        IxdaNo.Module1.DefaultLanguage = "ENGLISH"
        IxdaNo.Module1.ComputerName = "PC1"
        IxdaNo.Module1.WinVerNo = 8
        ' ProgDataFolder sits under D.Root, the same root as the data files the tests write, so
        ' QuitClosesAndRemovesThePage can place set.htm where the program looks for it.
        IxdaNo.Module1.ProgDataFolder = D.Root & "\progdata"
        IxdaNo.Module1.language = Nothing
        IxdaNo.Module1.teacher = Nothing
        IxdaNo.Module1.CurrentYear = Nothing
        IxdaNo.Module1.IsMaster = False
        IxdaNo.Module1.ShutDown = False
        ' grade.dat must exist for the start-up checks to pass;
        ' StartUpChecksStopAStartWithoutDataFolderOrFiles deletes it to reach the second refusal.
        D.Write("grade.dat", "1")
        ' What the installer puts beside the program.
        PutBeside("Headings\rschemeEN.hen", "Pronunciation")
        ' The two heading files are what ChoosingATeacherOpensTheConsole expects to find copied
        ' into the teacher's folder as rscheme.hen and sscheme.hen.
        PutBeside("Headings\sschemeEN.hen", "Spelling")
        ' DeviceMic=Microphone is the device the microphone check accepts;
        ' MicrophoneCheckLetsTheNamedDeviceStartAndStopsAnother rewrites this file with another
        ' name to see the refusal.
        PutBeside("MWA_vol.ini", "[Volume]" & vbCrLf & "InputVol=60" & vbCrLf & "DeviceMic=Microphone" & vbCrLf & "VolWindowName=Sound")
    End Sub

    ''' <summary>
    ''' Setting a My.Forms entry to Nothing disposes that default instance, so the next test gets
    ''' new forms and a new Start_Load; this is done before the base's own clean-up.
    ''' </summary>
    Public Overrides Sub Dispose()
        Ui.Run(Sub()
                   With IxdaNo.My.MyProject.Forms
                       .Teacher_Console = Nothing
                       .UserSelectList = Nothing
                       .Exercise_Viewer = Nothing
                       .InfoBox = Nothing
                       .Help = Nothing
                       .Volume_Controls = Nothing
                       .Start = Nothing
                   End With
               End Sub)
        MyBase.Dispose()
    End Sub

    ''' <summary>
    ''' Expected messages are read from the program's own text tables by id and table, so the
    ''' assertions follow the tables rather than literal wording.
    ''' </summary>
    Private Shared Function Txt(id As Integer, Optional table As Integer = 0) As String
        Return IxdaNo.Module1.GetText(id, table, False)
    End Function

    ' Start as Start_Load leaves it past a passed licence/trial check: the folders it makes, the
    ' subject list and the microphone found (InputSet); the splash "Click here to start" is up.
    Private Function OpenStart() As IxdaNo.Start
        ' machines2/PC1 is the folder that Start_Load would make for ComputerName PC1;
        ' CheckOpenClassDates and the master test read and clear it.
        Directory.CreateDirectory(D.Root & "/machines2/PC1")
        Return Ui.Run(Function()
                          Dim S As IxdaNo.Start = Ui.StartBehindTheCheck()
                          ' SetButtons is private, so it is called by reflection through
                          ' RunPrivate, and only because it takes no arguments.
                          RunPrivate(S, "SetButtons")
                          S.GetSubjects(False)
                          ' InputSet is set as if CheckInput had found the named microphone; the
                          ' microphone test clears it again to see what CheckInput sets.
                          S.InputSet = True
                          Return S
                      End Function)
    End Function

    ' The start clicked: the school year is set up and the subject list shown.
    Private Function Started() As IxdaNo.Start
        Dim S As IxdaNo.Start = OpenStart()
        ' The reply is queued before the click because the message comes during the update work;
        ' without it the prompt would wait for an answer.
        Reply("OK")     ' "New school year": a new data folder has no folder for it yet
        Dim Done As Boolean
        Ui.Run(Sub()
                   ' The handler is attached before the splash click so the worker cannot finish
                   ' before anyone listens; Done is set only when RunWorkerCompleted fires.
                   AddHandler S.BackgroundWorker_Updates.RunWorkerCompleted, Sub() Done = True
                   Raise(S.Panel_Splash, "OnClick", EventArgs.Empty)
               End Sub)
        ' If the worker does not finish within the wait, the test fails here instead of reading a
        ' half-built list.
        Assert.True(Ui.WaitFor(Function() Done, 60))
        Return S
    End Function

    ' A subject's teacher list, with the teacher SMITH.
    Private Function Teachers() As IxdaNo.Start
        ' With one subject the list is the heading then ENGLISH, so index 1 is ENGLISH; after that
        ' press the list is the heading then SMITH, so Press(S, 1) in later tests picks SMITH.
        D.Write("start.dat", "ENGLISH")
        Directory.CreateDirectory(D.Root & "/ENGLISH/teachers/SMITH")
        Dim S As IxdaNo.Start = Started()
        Press(S, 1)
        Return S
    End Function

    ' A mouse press on item Index of the name list, as ListBox_Names_MouseDown gets it.
    Private Sub Press(S As IxdaNo.Start, index As Integer, Optional button As MouseButtons = MouseButtons.Left)
        ' The press lands 5 pixels in from the item's left edge and at its vertical middle; for an
        ' item at Y=16 with height 16 that is y=24.
        Ui.Run(Sub()
                   Dim R As Drawing.Rectangle = S.ListBox_Names.GetItemRectangle(index)
                   ' SelectedIndex is set first, as a real click would select the item before the
                   ' handler reads it.
                   S.ListBox_Names.SelectedIndex = index
                   Raise(S.ListBox_Names, "OnMouseDown", New MouseEventArgs(button, 1, R.X + 5, R.Y + R.Height \ 2, 0))
               End Sub)
    End Sub

    Private Shared Sub Raise(target As Control, method As String, e As EventArgs)
        ' On* methods are protected on Control, so they are found by reflection; a misspelled name
        ' makes GetMethod return Nothing and the Invoke throw.
        GetType(Control).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(target, {e})
    End Sub

    Private Shared Function Names(S As IxdaNo.Start) As String()
        ' Items are trimmed, so these comparisons cannot tell whether the program itself trimmed a
        ' name.
        Return Ui.Run(Function() S.ListBox_Names.Items.Cast(Of Object).Select(Function(o) CStr(o).Trim).ToArray())
    End Function

    ' The lines of a data file (written with the system's line end).
    Private Shared Function Lines(content As String) As String()
        ' vbCrLf is tried before vbLf so "a" & vbCrLf & "b" splits into "a" and "b" and not "a" &
        ' vbCr; with StringSplitOptions.None a trailing line end gives an empty last item.
        Return content.Split({vbCrLf, vbLf}, StringSplitOptions.None)
    End Function

    Private Shared Sub RunPrivate(S As IxdaNo.Start, method As String)
        GetType(IxdaNo.Start).GetMethod(method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(S, Nothing)
    End Sub

    ' Application.Exit must not end the tests' own message loop: while the action runs, this form
    ' refuses it.
    Private Shared Sub KeepingTheLoop(action As Action)
        Dim Keeper As New Form
        ' Application.Exit raises FormClosing on each open form and stops if one cancels, so this
        ' form makes the exit give up; other close reasons pass through.
        AddHandler Keeper.FormClosing, Sub(o, e) e.Cancel = e.CloseReason = CloseReason.ApplicationExitCall
        Ui.Run(Sub() Keeper.Show())
        Try
            action()
        Finally
            ' The keeper is disposed in Finally, so a failing action does not leave it blocking
            ' exits in later tests.
            Ui.Run(Sub() Keeper.Dispose())
        End Try
    End Sub

    Private Sub Settings(common As String)
        ' The Common line is written only when a value is given; with Nothing the settings file
        ' has no Common entry at all.
        PutBeside("Branelio.ini", "[Settings]" & vbCrLf & "DefaultLanguage=ENGLISH" & vbCrLf & If(common Is Nothing, "", "Common=" & common & vbCrLf))
    End Sub

    ' --- the program's own start, which ends at its checks --------------------------------------

    <Fact>
    Public Sub StartUpChecksStopAStartWithoutDataFolderOrFiles()
        ' First start: no Common entry. Exactly one message is said, and the form never becomes
        ' visible.
        Settings(Nothing)
        Reply("OK")
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Start.Show())
        Assert.Equal({Txt(100, 1)}, Said)
        Assert.False(Ui.Run(Function() IxdaNo.My.MyProject.Forms.Start.Visible))

        ' The default Start is dropped so the next Show builds a new form and runs Start_Load
        ' again.
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Start = Nothing)
        Settings(D.Root & "\")
        ' Second start: Common points at D.Root but grade.dat is gone, which gives a different
        ' message.
        File.Delete(D.Root & "/grade.dat")
        Reply("OK")
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Start.Show())
        Assert.Equal(Txt(29, 1), Said.Last)
        Assert.False(Ui.Run(Function() IxdaNo.My.MyProject.Forms.Start.Visible))
    End Sub

    ' A message or prompt longer than a line shows on all its lines, the rest of the box under it.
    <Fact>
    Public Sub LongMessagesAndPromptsShowWhole()
        ' Three texts are joined so the string is longer than one line of either box.
        Dim Long1 As String = Txt(100, 1) & " " & Txt(29, 1) & " " & Txt(525)
        Dim Lines As New List(Of Integer)
        Answer(Function(f) TypeOf f Is IxdaNo.RequestBox,
               Sub(f)
                   Dim B = DirectCast(f, IxdaNo.RequestBox)
                   ' A line count is taken only when the button sits below the label, that is when
                   ' the label has grown; label height \ font height gives the lines, for example
                   ' 45 \ 15 = 3.
                   If B.Button1.Top > B.Label_Request.Bottom Then Lines.Add(B.Label_Request.Height \ B.Label_Request.Font.Height)
                   B.Button1.PerformClick()
               End Sub)
        Answer(Function(f) TypeOf f Is IxdaNo.AskBox,
               Sub(f)
                   Dim B = DirectCast(f, IxdaNo.AskBox)
                   If B.TextBox_Answer.Top > B.Label_Prompt.Bottom Then Lines.Add(B.Label_Prompt.Height \ B.Label_Prompt.Font.Height)
                   B.Button_OK.PerformClick()
               End Sub)
        Ui.Run(Sub()
                   IxdaNo.Module1.ShowRequest(Long1)
                   IxdaNo.Module1.ShowAsk(Long1)
               End Sub)
        ' Two counts mean both the request box and the ask box grew below their text.
        Assert.Equal(2, Lines.Count)
        Assert.All(Lines, Sub(n) Assert.True(n >= 3, n & " lines"))
    End Sub

    <Fact>
    Public Sub WithoutLicenceOrTrialTheStartEndsAtTheCheck()
        ' Common and grade.dat are both in place, so only the licence/trial check is left to
        ' refuse the start.
        Settings(D.Root & "\")
        Reply("OK")
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Start.Show())
        Assert.Equal({":-("}, Said)
        Assert.False(Ui.Run(Function() IxdaNo.My.MyProject.Forms.Start.Visible))
        ' No machines2 folder shows that the folders are made only after the check.
        Assert.False(D.Exists("machines2"))
    End Sub

    <Fact>
    Public Sub StartUpClearsStaleClassLocks()
        Dim S As IxdaNo.Start = OpenStart()
        ' Four lock files of three kinds are written; three are aged below, and 5C.ope keeps the
        ' current time.
        D.Write("machines2\PC1\4A.ope", "")
        D.Write("machines2\PC1\4A.ftp", "")
        D.Write("machines2\PC1\4B.opc", "")
        D.Write("machines2\PC1\5C.ope", "")
        For Each Old In {"4A.ope", "4A.ftp", "4B.opc"}
            ' 51 minutes back makes the three files count as stale; the fresh file shows that a
            ' new lock is kept.
            File.SetLastWriteTime(D.Root & "/machines2/PC1/" & Old, DateTime.Now.AddMinutes(-51))
        Next
        Ui.Run(Sub() RunPrivate(S, "CheckOpenClassDates"))
        ' Only 5C.ope remains, so an aged .ope, .ftp and .opc are all deleted and a fresh .ope is
        ' not.
        Assert.Equal({"5C.ope"}, Directory.GetFiles(D.Root & "/machines2/PC1").Select(Function(f) Path.GetFileName(f)).ToArray())
    End Sub

    ' --- the microphone named in MWA_vol.ini -------------------------------------------------------

    <Fact>
    Public Sub MicrophoneCheckLetsTheNamedDeviceStartAndStopsAnother()
        Dim S As IxdaNo.Start = OpenStart()
        Ui.Run(Sub()
                   ' InputSet is cleared so its value after CheckInput is what CheckInput set.
                   S.InputSet = False
                   RunPrivate(S, "CheckInput")
               End Sub)
        Assert.True(S.InputSet)
        ' With the named device found, nothing is said.
        Assert.Empty(Said)

        ' A device name that does not match makes CheckInput refuse.
        PutBeside("MWA_vol.ini", "[Volume]" & vbCrLf & "InputVol=60" & vbCrLf & "DeviceMic=USB Headset" & vbCrLf & "VolWindowName=Sound")
        Reply("OK")
        ' The refusal ends the program, so the exit it causes must not stop the tests' loop.
        KeepingTheLoop(Sub()
                           Ui.Run(Sub()
                                      S.InputSet = False
                                      RunPrivate(S, "CheckInput")
                                  End Sub)
                       End Sub)
        Assert.False(S.InputSet)
        ' In the message, $ is replaced by the device name with "..." and £ by the window name
        ' from VolWindowName.
        Assert.Equal(Txt(31, 1).Replace("$", "USB Headset...").Replace("£", "Sound"), Said.Last)
        ' With no sound window of that name open, the program still closes, for a start on the device set.
        Assert.True(Ui.Run(Function() S.IsDisposed))
    End Sub

    ' --- click to start: the school year and the subject list -------------------------------------

    <Fact>
    Public Sub ClickToStartRollsTheSchoolYearOver()
        D.Write("start.dat", "ENGLISH" & vbCrLf & "FRENCH")
        ' month1.dat gives the month the school year starts; 12 selects the same year rule as the
        ' "12" case in SchoolYearFolderFollowsTheStartMonth.
        D.Write("month1.dat", "12")
        Dim Y As Integer = DateTime.Now.Year
        ' The folder name is the first year, "_", and the last two digits of the next year; for a
        ' Y ending in 05, ThisYear ends "04_05" and LastYear ends "03_04".
        Dim ThisYear As String = (Y - 1) & "_" & (Y Mod 100).ToString("00")
        Dim LastYear As String = (Y - 2) & "_" & ((Y - 1) Mod 100).ToString("00")
        ' Last year's class folders exist at the root and under ENGLISH only; FRENCH has none yet
        ' still gets this year's folder.
        D.Write(LastYear & "\classes\4A\list.txt", "")
        D.Write("ENGLISH\" & LastYear & "\classes\4A\list.txt", "")
        Dim S As IxdaNo.Start = Started()
        Assert.Equal(ThisYear, IxdaNo.Module1.CurrentYear)
        ' Single means exactly one message: the new-year text followed by text 279.
        Assert.Equal(Txt(30, 1) & " " & Txt(279), Said.Single)
        For Each Made In {ThisYear & "\classes", "ENGLISH\" & ThisYear & "\classes", "FRENCH\" & ThisYear & "\classes"}
            Assert.True(D.Exists(Made), Made)
        Next
        Assert.False(D.Exists(LastYear))
        Assert.False(D.Exists("ENGLISH\" & LastYear))
        ' The subject list starts with its heading (text 561), then the subjects in the order of
        ' start.dat.
        Assert.Equal({Txt(561), "ENGLISH", "FRENCH"}, Names(S))
    End Sub

    <Fact>
    Public Sub SchoolYearFolderFollowsTheStartMonth()
        Dim S As IxdaNo.Start = OpenStart()
        Dim Y As Integer = DateTime.Now.Year
        ' Three cases: "0" gives the plain year Y; no month1.dat gives (Y-1)_Y up to August and
        ' Y_(Y+1) from September; "12" gives (Y-1)_Y. For a Y ending in 05, "12" gives a name
        ' ending "04_05".
        Dim Cases As New Dictionary(Of String, String) From {
            {"0", CStr(Y)},
            {"", If(DateTime.Now.Month <= 8, (Y - 1) & "_" & (Y Mod 100).ToString("00"), Y & "_" & ((Y + 1) Mod 100).ToString("00"))},
            {"12", (Y - 1) & "_" & (Y Mod 100).ToString("00")}}
        For Each C In Cases
            ' The empty key stands for a missing file, so it is deleted rather than written.
            If C.Key = "" Then File.Delete(D.Root & "/month1.dat") Else D.Write("month1.dat", C.Key)
            Ui.Run(Sub() RunPrivate(S, "GetCurrentYear"))
            Assert.Equal(C.Value, IxdaNo.Module1.CurrentYear)
        Next
    End Sub

    <Fact>
    Public Sub SubjectListIsReadFromStartDat()
        ' The file mixes a blank line, padded spaces, an LF-only line end and a trailing CRLF.
        D.Write("start.dat", "ENGLISH" & vbCrLf & vbCrLf & "  FRENCH " & vbLf & "GERMAN" & vbCrLf)
        Dim S As IxdaNo.Start = OpenStart()
        Assert.Equal({Txt(561), "ENGLISH", "FRENCH", "GERMAN"}, Names(S))
        ' SubjectTotal is 3, so the blank lines are not counted as subjects.
        Assert.Equal(3, IxdaNo.Module1.SubjectTotal)
        ' On the subject list the add button reads text 16, and Back is hidden.
        Assert.Equal(Txt(16), Ui.Run(Function() S.Button_AddName.Text))
        Assert.False(Ui.Run(Function() S.Button_Back.Visible))

        File.Delete(D.Root & "/start.dat")
        Ui.Run(Sub() S.GetSubjects(False))
        ' With no start.dat the list is empty, without even the heading.
        Assert.Empty(Names(S))
    End Sub

    ' --- the update notice -------------------------------------------------------------------------

    Private Class LocalUpdates
        Implements Net.IWebRequestCreate
        Public Shared Port As Integer
        ''' <summary>
        ''' RegisterPrefix sends each request for the registered update prefix here; it is rebuilt
        ''' as plain HTTP to loopback on Port with the same path and query.
        ''' </summary>
        Public Function Create(uri As Uri) As Net.WebRequest Implements Net.IWebRequestCreate.Create
            Dim R As Net.HttpWebRequest = Net.WebRequest.CreateHttp("http://127.0.0.1:" & Port & uri.PathAndQuery)
            ' Without a proxy the loopback request goes straight to this test's listener.
            R.Proxy = Nothing
            Return R
        End Function
    End Class

    <Fact>
    Public Sub UpdateNoticeNamesTheNewVersions()
        ' The update host is served from this test (in the process, not through /etc/hosts).
        Dim Probe As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Probe.Start()
        LocalUpdates.Port = DirectCast(Probe.LocalEndpoint, Net.IPEndPoint).Port
        Probe.Stop()
        Net.WebRequest.RegisterPrefix("https://updates.example/", New LocalUpdates)
        Dim Server As New Net.HttpListener
        Server.Prefixes.Add("http://127.0.0.1:" & LocalUpdates.Port & "/")
        Server.Start()
        Dim Serving As New Threading.Thread(Sub()
                                               Try
                                                   Do
                                                       Dim C = Server.GetContext()
                                                       Dim Body() As Byte = Text.Encoding.ASCII.GetBytes(If(C.Request.Url.AbsolutePath.Contains("/teacher/"), "2.0.3.1", "3.1.0.0"))
                                                       C.Response.OutputStream.Write(Body, 0, Body.Length)
                                                       C.Response.Close()
                                                   Loop
                                               Catch ex As Exception
                                               End Try
                                           End Sub) With {.IsBackground = True}
        Serving.Start()
        Try
            PutBeside("update.ini", "[Release]" & vbCrLf & "CurrentNo=2.0.2.0")
            D.Write("Versions.ini", "[Versions]" & vbCrLf & "MDCS=3.0.9.0")
            ' These two replies and the one queued in Started answer the new-year message and the
            ' two notices; all are "OK", so the order they are used in does not matter.
            Reply("OK")
            Reply("OK")
            Started()
            Dim Notice As String = Txt(571).Replace("branelio", "ixdano").Replace("Médiacours", "Médiacours Teacher")
            ' Said(0) is the new-year message; Said(1) is the teacher notice, text 571 with its
            ' two words replaced.
            Assert.Equal(Notice, Said(1))
            ' The student notice adds text 571 of table 1 in brackets on a new line.
            Assert.Equal(Txt(571).Replace("Médiacours", "Médiacours Student").Replace("branelio", "branelio_student") & vbCrLf & "(" & Txt(571, 1) & ")", Said(2))
            ' The temporary TempText.txt is gone once the notices are shown.
            Assert.False(D.Exists("TempText.txt"))
        Finally
            Server.Close()
        End Try
    End Sub

    ' --- subject, teacher, console ----------------------------------------------------------------

    <Fact>
    Public Sub ChoosingASubjectListsItsTeachers()
        Dim S As IxdaNo.Start = Teachers()
        Assert.Equal("ENGLISH", IxdaNo.Module1.language)
        Assert.Equal({Txt(42, 1), "SMITH"}, Names(S))
        Assert.True(Ui.Run(Function() S.Button_Back.Visible))
        Assert.Equal(Txt(17), Ui.Run(Function() S.Button_AddName.Text))
        ' Choosing a subject makes its COMMON_RESOURCES media folders and the recording-only
        ' exercise files.
        For Each Made In {"media_audio", "media_video", "media_images", "Recording only\Recording only.jrd", "Recording only\Micro.jpg"}
            Assert.True(D.Exists("ENGLISH\teachers\COMMON_RESOURCES\" & Made), Made)
        Next
        Assert.True(D.Exists("ENGLISH\Recording only.mdc"))
    End Sub

    ' A language subject gets its own recording-only exercise; the screen speaks the user's language.
    <Fact>
    Public Sub ChoosingALanguageSubjectListsItsTeachers()
        D.Write("start.dat", "FRANÇAIS")
        Directory.CreateDirectory(D.Root & "/FRANÇAIS/teachers/DUPONT")
        Dim S As IxdaNo.Start = Started()
        ' The default language is changed after the start, so the teacher list heading must come
        ' from the DEUTSCH table.
        IxdaNo.Module1.DefaultLanguage = "DEUTSCH"
        Press(S, 1)
        Assert.Equal({TextIn("DEUTSCH", "IxdaNo", 1, 42), "DUPONT"}, Names(S))
        ' This guards the check above: if both tables held the same heading, it would prove
        ' nothing.
        Assert.NotEqual(TextIn("ENGLISH", "IxdaNo", 1, 42), TextIn("DEUTSCH", "IxdaNo", 1, 42))
        Const Own As String = "FRANÇAIS\teachers\COMMON_RESOURCES\Enregistrement seul\"
        Assert.True(D.Exists(Own & "Micro.jpg"))
        ' The .jrd file names the picture by subject and a path relative to the subject, in the
        ' subject's own wording.
        Assert.Contains("FRANÇAIS,COMMON_RESOURCES\Enregistrement seul\Micro.jpg", D.Read(Own & "Enregistrement seul.jrd"))
    End Sub

    <Fact>
    Public Sub ChoosingATeacherOpensTheConsole()
        Dim S As IxdaNo.Start = Teachers()
        ' A press below the last name hits no teacher: nothing is opened.
        Ui.Run(Sub()
                   ' y is R.Bottom + R.Height, one item height below the last of the two items, so
                   ' the press hits no name; SelectedIndex is left as it is.
                   Dim R As Drawing.Rectangle = S.ListBox_Names.GetItemRectangle(1)
                   Raise(S.ListBox_Names, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, R.X + 5, R.Bottom + R.Height, 0))
               End Sub)
        Assert.True(Ui.Run(Function() S.Visible))
        Press(S, 1)
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.Teacher_Console.Visible))
        Assert.False(Ui.Run(Function() S.Visible))
        Assert.Equal("SMITH", IxdaNo.Module1.teacher)
        ' Opening the console makes the teacher's folder for CurrentYear.
        Assert.True(D.Exists("ENGLISH\teachers\SMITH\" & IxdaNo.Module1.CurrentYear))
        Assert.Equal("Pronunciation", D.Read("ENGLISH\teachers\SMITH\rscheme.hen"))
        Assert.Equal("Spelling", D.Read("ENGLISH\teachers\SMITH\sscheme.hen"))
    End Sub

    <Fact>
    Public Sub MasterComputerClosesTheOpenClasses()
        ' master.dat lists PC9 and PC1; PC1 matches ComputerName, so this computer is the master.
        D.Write("master.dat", "PC9" & vbCrLf & "PC1")
        D.Write("machines2\PC1\4A.ope", "")
        D.Write("machines2\PC1\4B.opc", "")
        Dim S As IxdaNo.Start = Teachers()
        ' This answer, text 20 of table 1, takes the choice that closes the open classes; the
        ' closing then says text 12 of table 1.
        Reply(Txt(20, 1))
        Press(S, 1)
        Assert.Equal(Txt(12, 1), Said.Last)
        Assert.True(IxdaNo.Module1.IsMaster)
        ' Both lock files are removed whatever their age.
        Assert.Empty(Directory.GetFiles(D.Root & "/machines2/PC1"))
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.Teacher_Console.Visible))
    End Sub

    ' --- teachers' passwords and the rules of users.dat ---------------------------------------------

    Private Shared Function UserLine(name As String, password As String) As String
        ' A users.dat line is the encrypted name, ";", then the encrypted password; the equality
        ' checks rely on psEncrypt giving the same output for the same input.
        Return IxdaNo.Module1.psEncrypt(name, "NAME_KEY_PLACEHOLDER") & ";" & IxdaNo.Module1.psEncrypt(password, "ENCRYPTION_KEY_PLACEHOLDER")
    End Function

    <Fact>
    Public Sub TeacherSetsAPassword()
        Dim S As IxdaNo.Start = Teachers()
        ' The replies are queued in the order the prompts come: a notice, the choice (text 190),
        ' then the password and its confirmation.
        Reply("OK")
        Ui.Run(Sub() S.Button_Password.PerformClick())
        Reply(Txt(190))
        Reply("OK", "tulip")
        Reply("OK", "tulip")
        Press(S, 1)
        ' Skip(1) drops the new-year message from Started.
        Assert.Equal({Txt(498), Txt(502), Txt(452), Txt(276)}, Said.Skip(1))
        Assert.Equal(UserLine("SMITH", "tulip"), D.Read("users.dat"))
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.Teacher_Console.Visible))
    End Sub

    <Fact>
    Public Sub PasswordsOfUsersDatAreChecked()
        ' SMITH's line comes second, so a match must look past the first line.
        D.Write("users.dat", UserLine("JONES", "rose") & vbCrLf & UserLine("SMITH", "tulip"))
        Dim S As IxdaNo.Start = Teachers()
        ' A wrong password is refused with a message, a cancelled one without.
        Reply("OK", "rose")
        Reply("OK")
        Press(S, 1)
        Reply(Txt(334))
        Press(S, 1)
        Assert.Equal({Txt(278), Txt(505), Txt(278)}, Said.Skip(1))
        Assert.False(Ui.Run(Function() IxdaNo.My.MyProject.Forms.Teacher_Console.Visible))
        ' A changed password replaces the teacher's own line only.
        Reply("OK")
        Ui.Run(Sub() S.Button_Password.PerformClick())
        ' The change goes through choice 534, the old password, then the new one twice.
        Reply(Txt(534))
        Reply("OK", "tulip")
        Reply("OK", "lily")
        Reply("OK", "lily")
        Press(S, 1)
        ' JONES keeps his line and its place; only SMITH's line changes.
        Assert.Equal({UserLine("JONES", "rose"), UserLine("SMITH", "lily")}, Lines(D.Read("users.dat")))
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.Teacher_Console.Visible))
    End Sub

    <Fact>
    Public Sub MasterRemovesATeachersPassword()
        ' mediac.dat holds the encrypted master password that the right-press asks for.
        D.Write("mediac.dat", IxdaNo.Module1.psEncrypt("admin", "ENCRYPTION_KEY_PLACEHOLDER"))
        D.Write("users.dat", UserLine("SMITH", "tulip") & vbCrLf & UserLine("JONES", "rose"))
        Dim S As IxdaNo.Start = Teachers()
        Reply("OK", "admin")
        Reply(Txt(190))
        Reply("OK")
        ' A right press on a teacher asks for the master password, a choice (text 190) and a
        ' confirmation, then removes that teacher's line.
        Press(S, 1, MouseButtons.Right)
        Assert.Equal({Txt(277), Txt(581), Txt(511)}, Said.Skip(1))
        Assert.Equal(UserLine("JONES", "rose"), D.Read("users.dat"))
    End Sub

    ' --- names, subjects, back --------------------------------------------------------------------

    ' A subject whose folders can't be made (a file stands in the way) shows why and lists no one.
    <Fact>
    Public Sub ASubjectWhoseFoldersCannotBeMadeShowsWhy()
        D.Write("start.dat", "ENGLISH")
        Dim S As IxdaNo.Start = Started()
        ' The teachers folder is replaced with a file so the folder creation fails.
        If Directory.Exists(D.Root & "/ENGLISH/teachers") Then Directory.Delete(D.Root & "/ENGLISH/teachers", True)
        D.Write("ENGLISH\teachers", "a file, not a folder")
        Dim Before As Integer = Said.Count
        Reply("OK")
        Press(S, 1)
        ' The failure adds exactly one message, and the heading does not appear in the list.
        Assert.Equal(Before + 1, Said.Count)
        Assert.DoesNotContain(Txt(42, 1), Names(S))
    End Sub

    ' The teacher's password goes with the teacher.
    <Fact>
    Public Sub DeletingATeacherFromAllSubjects()
        ' SMITH has a folder in two subjects and a password line; deleting him must remove all
        ' three.
        D.Write("mediac.dat", IxdaNo.Module1.psEncrypt("admin", "ENCRYPTION_KEY_PLACEHOLDER"))
        D.Write("users.dat", UserLine("SMITH", "tulip") & vbCrLf & UserLine("JONES", "rose"))
        Directory.CreateDirectory(D.Root & "/FRENCH/teachers/SMITH")
        Directory.CreateDirectory(D.Root & "/ENGLISH/teachers/JONES")
        Dim S As IxdaNo.Start = Teachers()
        Reply("OK", "admin")
        Reply("OK")
        ' SMITH is picked in the user list by a click on the selected item, and choice 258 deletes
        ' him from every subject.
        Expect(Of IxdaNo.UserSelectList)(Sub(L)
                                              L.ListBox_UserSelect.SelectedItem = "SMITH"
                                              Raise(L.ListBox_UserSelect, "OnClick", EventArgs.Empty)
                                          End Sub)
        Reply(Txt(258))
        Ui.Run(Sub() S.Button_DeleteName.PerformClick())
        ' The message names the subject being shown, with $ replaced by ENGLISH.
        Assert.Equal(Txt(160, 1).Replace("$", "ENGLISH"), Said.Last)
        Assert.False(D.Exists("ENGLISH\teachers\SMITH"))
        Assert.False(D.Exists("FRENCH\teachers\SMITH"))
        Assert.Equal({Txt(42, 1), "JONES"}, Names(S))
        Assert.Equal(UserLine("JONES", "rose"), D.Read("users.dat"))
    End Sub

    <Fact>
    Public Sub AddingATeacherName()
        Dim S As IxdaNo.Start = Teachers()
        Reply("OK", "Jones")
        Ui.Run(Sub() S.Button_AddName.PerformClick())
        ' The name is kept in the case it was typed in, both for the folder and in the list.
        Assert.True(D.Exists("ENGLISH\teachers\Jones"))
        Assert.Equal({Txt(42, 1), "Jones", "SMITH"}, Names(S))
        ' A name that is there already is refused with the message that says so.
        Reply("OK", "SMITH")
        Reply("OK")
        Ui.Run(Sub() S.Button_AddName.PerformClick())
        Assert.Equal(Txt(603, 1), Said.Last)
        Assert.Equal({Txt(42, 1), "Jones", "SMITH"}, Names(S))
    End Sub

    <Fact>
    Public Sub AddingASubject()
        D.Write("start.dat", "ENGLISH")
        Dim S As IxdaNo.Start = Started()
        Reply("OK")
        Expect(Of IxdaNo.Exercise_Viewer)(Sub(V)
                                              ' The subject is typed in mixed case and stored
                                              ' upper case, both in start.dat and as the folder
                                              ' name.
                                              V.TextBox_NewSubject.Text = "History"
                                              V.Button_OK.PerformClick()
                                          End Sub)
        Ui.Run(Sub() S.Button_AddName.PerformClick())
        Assert.Equal({"ENGLISH", "HISTORY"}, Lines(D.Read("start.dat")))
        Assert.True(D.Exists("HISTORY\teachers\COMMON_RESOURCES"))
        ' A new subject gets its COMMON_RESOURCES and the current year's classes folder at once.
        Assert.True(D.Exists("HISTORY\" & IxdaNo.Module1.CurrentYear & "\classes"))
        Assert.Equal({Txt(561), "ENGLISH", "HISTORY"}, Names(S))
    End Sub

    <Fact>
    Public Sub BackReturnsToTheSubjects()
        Dim S As IxdaNo.Start = Teachers()
        ' Back restores the subject list, hides itself and returns the add button to text 16.
        Ui.Run(Sub() S.Button_Back.PerformClick())
        Assert.Equal({Txt(561), "ENGLISH"}, Names(S))
        Assert.False(Ui.Run(Function() S.Button_Back.Visible))
        Assert.Equal(Txt(16), Ui.Run(Function() S.Button_AddName.Text))
    End Sub

    ' --- help, about, quitting and the admin corner ------------------------------------------------

    <Fact>
    Public Sub HelpShowsTheTextInTheUsersLanguage()
        Dim S As IxdaNo.Start = Started()
        Dim Shown As String = Nothing
        Expect(Of IxdaNo.Help)(Sub(H)
                                   Shown = H.Label_Txt.Text
                                   H.Button_OK.PerformClick()
                               End Sub)
        Ui.Run(Sub() S.Button_Help.PerformClick())
        ' Help shows the second part of TextBox_Help, split on §; a text without § would make the
        ' index fail.
        Assert.Equal(Ui.Run(Function() S.TextBox_Help.Text.Split("§"c)(1)), Shown)
    End Sub

    <Fact>
    Public Sub AboutOpensTheInfoBox()
        Dim S As IxdaNo.Start = Started()
        Ui.Run(Sub() S.Button_Branelio.PerformClick())
        ' The info box must be visible and owned by the start form.
        Assert.True(Ui.Run(Function() IxdaNo.My.MyProject.Forms.InfoBox.Visible AndAlso IxdaNo.My.MyProject.Forms.InfoBox.Owner Is S))
    End Sub

    <Fact>
    Public Sub QuitClosesAndRemovesThePage()
        Dim S As IxdaNo.Start = Started()
        ' set.htm under the common progdata folder is removed when the program quits.
        D.Write("progdata\branelio\common\set.htm", "")
        Ui.Run(Sub() S.Button_Quit.PerformClick())
        Assert.True(Ui.Run(Function() S.IsDisposed))
        Assert.False(D.Exists("progdata\branelio\common\set.htm"))
    End Sub

    <Fact>
    Public Sub SessionEndClosesTheProgram()
        Dim S As IxdaNo.Start = Started()
        KeepingTheLoop(Sub()
                           Ui.Run(Sub()
                                      ' The message is built for S's own handle and given straight
                                      ' to the private WndProc by reflection.
                                      Dim M As Message = Message.Create(S.Handle, &H11, IntPtr.Zero, IntPtr.Zero)
                                      Dim Args() As Object = {M}
                                      GetType(IxdaNo.Start).GetMethod("WndProc", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(S, Args)
                                  End Sub)
                       End Sub)
        ' WndProc sets ShutDown before the form closes.
        Assert.True(IxdaNo.Module1.ShutDown)
        Assert.True(Ui.Run(Function() S.IsDisposed))
    End Sub

    <Fact>
    Public Sub AdminCornerStartsTheSetupProgram()
        Dim S As IxdaNo.Start = Started()
        ' Process ids from before the click let only a newly started process count as the setup
        ' program.
        Dim Before As HashSet(Of Integer) = New HashSet(Of Integer)(Diagnostics.Process.GetProcesses().Select(Function(p) p.Id))
        Ui.Run(Sub() Raise(S.Panel_Admin, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 5, 5, 0)))
        Dim Setup As Diagnostics.Process = Nothing
        Ui.WaitFor(Function()
                       ' A process's command line is read from /proc; the File.Exists guard covers
                       ' processes that end between listing and reading.
                       Setup = Diagnostics.Process.GetProcesses().FirstOrDefault(Function(p) Not Before.Contains(p.Id) AndAlso
                           File.Exists("/proc/" & p.Id & "/cmdline") AndAlso File.ReadAllText("/proc/" & p.Id & "/cmdline").Contains("ObriBex.exe"))
                       Return Setup IsNot Nothing
                   End Function, 10)
        ' The started program is killed so it does not outlive the test.
        If Setup IsNot Nothing Then Setup.Kill()
        ' A setup process must appear exactly when ObriBex.exe exists in Home.
        Assert.Equal(File.Exists(Path.Combine(Home, "ObriBex.exe")), Setup IsNot Nothing)
    End Sub

End Class
