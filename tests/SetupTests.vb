' Tests of the setup program (ObriBex, main form SetupMDC): each job through the handler the form
' joins it to. SetupMDC_Load holds the install-path gate, the EULA flag and the licence/trial check,
' which no test passes: past them, the tests take SetupMDC_Load off the Load event and set what it
' leaves behind (OpenSetup). The forms are the default instances (ObriBex.My.MyProject.Forms).

Public Class SetupTests
    Inherits ProgramTestBase

    ' Application.Exit (gate, refused licence, close checks) must not end the tests' own message
    ' loop: this form refuses it.
    Private Keeper As Form
    ''' <summary>
    ''' Holds the setup form a test opened, by OpenSetup or directly, so that Dispose can stop its
    ''' start-up timer and dispose it even when the test failed halfway.
    ''' </summary>
    Private S As ObriBex.SetupMDC

    ''' <summary>
    ''' The module fields are Shared, so they are set afresh for each test: a test that changes
    ''' WinVerNo or a close that sets ShutDown would otherwise carry into the next test.
    ''' </summary>
    Public Sub New()
        IxdaNo.Module1.DefaultLanguage = "ENGLISH"
        IxdaNo.Module1.ComputerName = "PC1"
        IxdaNo.Module1.WinVerNo = 8
        IxdaNo.Module1.ScaleW = 1
        IxdaNo.Module1.ScaleH = 1
        IxdaNo.Module1.ShutDown = False
        IxdaNo.Module1.MaxNo = 10
        ' Runs the module's year calculation before any form opens;
        ' ClickToStartRollsTheSchoolYearOver reads CurrentYear right after the constructor, before
        ' OpenSetup.
        IxdaNo.Module1.GetCurrentYear(8)
        ' The common folder is the data folder with a trailing backslash, so the files the
        ' handlers write land in D, where the tests read them with D.Read and D.Exists.
        Settings(D.Root & "\")
        ' Gives the audio step a settings file by default; the tests that need that step undone
        ' remove it again with PutBeside(..., Nothing).
        PutBeside("MWA_vol.ini", "[Volume]" & vbCrLf & "InputVol=60")
        Ui.Run(Sub()
                   Keeper = New Form
                   ' Only a close from Application.Exit is cancelled; any other close reason goes
                   ' through, so Dispose can still remove this form.
                   AddHandler Keeper.FormClosing, Sub(o, e) e.Cancel = e.CloseReason = CloseReason.ApplicationExitCall
                   Keeper.Show()
               End Sub)
    End Sub

    ''' <summary>
    ''' The program's forms are ended on the UI thread first; only then does the base stop the reply
    ''' timer, restore the files beside the program and delete the data folder.
    ''' </summary>
    Public Overrides Sub Dispose()
        Ui.Run(Sub()
                   If S IsNot Nothing Then
                       ' Sets the same aborted flag that the gate, a refused licence and a
                       ' confirmed quit leave, before the form is disposed.
                       S.InstallAborted = True
                       ' A form the gate closed in its Load keeps its start-up timer: it must not tick into the next test.
                       S.Timer_StartUp.Stop()
                       S.Dispose()
                   End If
                   ' The My.Forms properties accept only Nothing and dispose the instance they
                   ' held, so the next access creates a fresh form and no test sees a form that an
                   ' earlier test opened or changed.
                   With ObriBex.My.MyProject.Forms
                       .UserSelectList = Nothing
                       .Exercise_Viewer = Nothing
                       .InfoBox = Nothing
                       .Volume_Setup = Nothing
                       .RecordingHelp = Nothing
                       .SetupMDC = Nothing
                   End With
                   ' Keeper goes last, once no program form is left that could call
                   ' Application.Exit.
                   Keeper.Dispose()
               End Sub)
        MyBase.Dispose()
    End Sub

    ' Branelio.ini as a passed install leaves it (EULA agreed), with or without the common folder.
    Private Sub Settings(common As String, Optional registered As Boolean = True)
        ' Example: Settings(D.Root & "\") writes [Settings], DefaultLanguage=ENGLISH,
        ' Registered=Yes and Common=<root>\ on separate lines; Settings(Nothing) leaves out the
        ' Common line, which is what the first-run tests rely on.
        PutBeside("Branelio.ini", "[Settings]" & vbCrLf & "DefaultLanguage=ENGLISH" & vbCrLf &
                  If(registered, "Registered=Yes" & vbCrLf, "") & If(common Is Nothing, "", "Common=" & common & vbCrLf))
    End Sub

    Private Function Setting(file As String, section As String, key As String) As String
        ' Reads through the program's own IniFile class, from beside the program, so the asserts
        ' see exactly what the handlers wrote there.
        Return New IxdaNo.Module1.IniFile(Home & "\" & file).GetString(section, key, Nothing)
    End Function

    ' SetupMDC as SetupMDC_Load leaves it past the gate, the EULA and the licence check: texts and
    ' buttons set; Shown then runs Timer_StartUp_Tick (its folder checks), waited for here.
    Private Function OpenSetup() As ObriBex.SetupMDC
        ' Set by the extra Tick handler on the UI thread and read by WaitFor from the test thread.
        Dim Ticked As Boolean
        ' The steps run in a fixed order: the Load handler must be gone before Show, because Show
        ' raises Load; the private path and the texts and buttons are set before the form appears,
        ' as SetupMDC_Load would have set them.
        S = Ui.Run(Function()
                       Dim F As ObriBex.SetupMDC = ObriBex.My.MyProject.Forms.SetupMDC
                       ' A delegate built on the same target and method compares equal to the one
                       ' the Handles clause joined to Load, so RemoveHandler finds that handler
                       ' and removes it.
                       RemoveHandler F.Load, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), F, Member(F, "SetupMDC_Load")), EventHandler)
                       ' Points the program-files path into the data folder;
                       ' AudioSetupWritesMwaVol places a monitor's MWA_vol.ini under progfiles for
                       ' the copy case.
                       F.GetType().GetField("StrProgramFilesPath", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(F, D.Root & "\progfiles")
                       Member(F, "Setup_Text").Invoke(F, Nothing)
                       Member(F, "SetButtons").Invoke(F, Nothing)
                       ' Added next to the form's own Tick handler and before Show, so the first
                       ' tick after Shown is not missed.
                       AddHandler F.Timer_StartUp.Tick, Sub() Ticked = True
                       F.Show()
                       Return F
                   End Function)
        ' While this waits, the base's reply timer answers the boxes that the tick's folder checks
        ' show, from the replies a test queued before calling OpenSetup.
        Assert.True(Ui.WaitFor(Function() Ticked))
        Return S
    End Function

    ''' <summary>
    ''' Finds non-public instance methods, including inherited protected ones such as OnClick and
    ''' WndProc; for a name the type lacks GetMethod returns Nothing, and the Invoke that follows
    ''' then fails.
    ''' </summary>
    Private Shared Function Member(F As Object, name As String) As Reflection.MethodInfo
        Return F.GetType().GetMethod(name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
    End Function

    Private Shared Sub Raise(target As Control, method As String, e As EventArgs)
        ' Calling the protected On<Event> method raises the event to the form's own handlers, as a
        ' user action would, without needing mouse or keyboard input on screen.
        Member(target, method).Invoke(target, {e})
    End Sub

    ' A click on this item of the single-choice list (it closes the list).
    Private Shared Sub Pick(f As ObriBex.UserSelectList, item As String)
        ' IndexOf gives -1 for an item that is not listed, and SelectedIndex -1 clears the
        ' selection, so a wrong name clicks with nothing selected.
        f.ListBox_UserSelect.SelectedIndex = f.ListBox_UserSelect.Items.IndexOf(item)
        Raise(f.ListBox_UserSelect, "OnClick", EventArgs.Empty)
    End Sub

    Private Shared Function Items(f As ObriBex.UserSelectList) As String()
        ' Each item is converted with CStr, so the lists compare as plain strings in the asserts.
        Return f.ListBox_UserSelect.Items.Cast(Of Object).Select(Function(o) CStr(o)).ToArray()
    End Function

    ' The lines of a data file (written with the system's line end).
    Private Function Lines(relative As String) As String()
        ' At each position the first matching separator in the array wins, so CRLF is taken before
        ' LF; a trailing line end would add an empty last element, so the exact-array asserts also
        ' check that none is written.
        Return D.Read(relative).Split({vbCrLf, vbLf}, StringSplitOptions.None)
    End Function

    Private Shared Function Enc(text As String) As String
        ' The password asserts compare mediac.dat with this value, so the same text must encrypt
        ' to the same output every time.
        Return IxdaNo.Module1.psEncrypt(text, "ENCRYPTION_KEY_PLACEHOLDER")
    End Function

    Private Shared Function SchoolYear(first As Integer) As String
        ' Example: first = 99 gives "99_" followed by (100 Mod 100).ToString("00") = "00", so the
        ' result is "99_00".
        Return first & "_" & ((first + 1) Mod 100).ToString("00")
    End Function

    ' --- start-up --------------------------------------------------------------------------------

    <Fact>
    Public Sub StartUpEndsAtTheInstallPathGate()
        ' SetupMDC_Load is still joined here, so Show runs the real install-path gate; the single
        ' OK answers its message.
        Reply("OK")
        ' Only fetches the default instance; Show comes separately, so that Load and its gate run
        ' inside the second Ui.Run.
        S = Ui.Run(Function() ObriBex.My.MyProject.Forms.SetupMDC)
        Ui.Run(Sub() S.Show())
        ' The gate's one message names the program's start-up folder.
        Assert.Contains(Home, Said.Single())
        Assert.True(Ui.Run(Function() S.InstallAborted AndAlso Not S.Visible))
    End Sub

    <Fact>
    Public Sub FirstRunWithoutFolderOffersTheServerHelp()
        ' Rewrites Branelio.ini without Common before OpenSetup, so the start-up tick finds no
        ' common folder and treats this as a first run.
        Settings(Nothing)
        Reply("Set it up")
        Reply("OK")     ' 62: first set the common folder
        OpenSetup()
        Assert.Equal(2, Said.Count)
        ' FirstTime is private, so it is read through reflection.
        Assert.True(CBool(S.GetType().GetField("FirstTime", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).GetValue(S)))
        Assert.True(Ui.Run(Function() ObriBex.My.MyProject.Forms.RecordingHelp.Visible))
    End Sub

    <Fact>
    Public Sub StartUpClosesWhenTheFolderIsGone()
        ' A Common path under the data folder that is never created.
        Settings(D.Root & "\gone\")
        Reply("OK")     ' 74: the folder is no longer there
        ' The missing folder makes the tick close the form, which runs the close checks; this Yes
        ' answers the first of them.
        Reply("Yes")    ' 154, the first close check the missing folder fails: quit anyway
        OpenSetup()
        Assert.Contains("no longer where it was", Said(0))
        Assert.Equal(2, Said.Count)
        Assert.False(Ui.Run(Function() S.Visible))
    End Sub

    <Fact>
    Public Sub LicenceAgreementRegistersOrEndsTheSetup()
        ' Without Registered=Yes, ShowLicense is expected to ask again; it is invoked directly
        ' because SetupMDC_Load, which would call it, was taken off.
        Settings(D.Root & "\", registered:=False)
        OpenSetup()
        ' The licence box holds the two texts separated by §: part 0 is shown first and part 1
        ' after Button_EN_FR.
        Dim Parts() As String = Ui.Run(Function() ObriBex.My.MyProject.Forms.Exercise_Viewer.TextBox_LicenseTexts.Text.Split("§"c))
        Dim Shown As New List(Of String)
        Expect(Of ObriBex.Exercise_Viewer)(Sub(f)
                                               Shown.Add(f.TextBox_License.Text)
                                               f.Button_EN_FR.PerformClick()
                                               Shown.Add(f.TextBox_License.Text)
                                               Shown.Add(f.Button_Agree.Text)
                                               f.Button_Agree.PerformClick()
                                           End Sub)
        ' Expect(Of Form) fits any dialog, so whichever box Register opens next is simply closed.
        Expect(Of Form)(Sub(f) f.Close())   ' regsvr32 is not on this machine: Register shows the error
        Ui.Run(Sub() Member(S, "ShowLicense").Invoke(S, Nothing))
        ' The texts shown are compared with the parts trimmed, followed by the Agree caption read
        ' after the switch.
        Assert.Equal({Parts(0).Trim, Parts(1).Trim, "J'accepte"}, Shown)
        ' Registered=Yes is written even though Register showed its error.
        Assert.Equal("Yes", Setting("Branelio.ini", "Settings", "Registered"))

        ' Refusing ends the setup through Application.Exit; Keeper refuses that exit, so the
        ' test's message loop survives and can still read the form's state.
        Expect(Of ObriBex.Exercise_Viewer)(Sub(f) f.Button_Refuse.PerformClick())
        Ui.Run(Sub() Member(S, "ShowLicense").Invoke(S, Nothing))
        Assert.True(Ui.Run(Function() S.InstallAborted AndAlso Not S.Visible))
    End Sub

    ' --- the splash click ------------------------------------------------------------------------

    <Fact>
    Public Sub ClickToStartRollsTheSchoolYearOver()
        ' Both values are read before OpenSetup; last year's folders exist at the root and under
        ' ENGLISH but not under GERMAN, so the roll-over has to make GERMAN's year folder from
        ' nothing.
        Dim Last As String = IxdaNo.Module1.GetLastYear()
        Dim Year As String = IxdaNo.Module1.CurrentYear
        D.Write("start.dat", "ENGLISH" & vbCrLf & "GERMAN")
        Directory.CreateDirectory(D.Root & "/ENGLISH/" & Last & "/classes")
        Directory.CreateDirectory(D.Root & "/" & Last)
        OpenSetup()
        Reply("OK")     ' 177: a new school year begins
        ' The splash handler runs on the UI thread; the one queued OK answers its new-year
        ' message.
        Ui.Run(Sub() Raise(S.Panel_Splash, "OnClick", EventArgs.Empty))
        Assert.True(S.Panel_Splash.IsDisposed)
        Assert.True(D.Exists(Year & "\classes") AndAlso D.Exists("ENGLISH\" & Year & "\classes") AndAlso D.Exists("GERMAN\" & Year & "\classes"))
        Assert.False(D.Exists(Last) OrElse D.Exists("ENGLISH\" & Last))
        ' The roll-over also writes internet.ini into the data folder with this key.
        Assert.Equal("Clavier", New IxdaNo.Module1.IniFile(D.Root & "\internet.ini").GetString("Settings", "Key", Nothing))
    End Sub

    <Fact>
    Public Sub UpdateCheckOffersTheNewRelease()
        ' The installed number 1.0 is lower than the 2.0 that ends the served list, so an update
        ' is offered.
        PutBeside("update.ini", "[Release]" & vbCrLf & "CurrentNo=1.0")
        ' A local proxy answers the update host: the release list ends with 2.0.
        Dim Server As New Net.Sockets.TcpListener(Net.IPAddress.Loopback, 0)
        Server.Start()
        Dim Asked As String = Nothing
        ' Serves exactly one connection: it reads the request line, skips the headers up to the
        ' blank line, then sends an HTTP/1.0 response with a Content-Length and Connection: close.
        Dim Serve As Task = Task.Run(Sub()
                                         Using Client = Server.AcceptTcpClient(), Stream = Client.GetStream()
                                             Dim R As New StreamReader(Stream)
                                             Asked = R.ReadLine()
                                             ' In VB, Nothing compares equal to "", so the loop
                                             ' also stops if the stream ends before the blank
                                             ' line.
                                             Do While R.ReadLine() <> ""
                                             Loop
                                             Dim Body As String = "1.0" & vbCrLf & "2.0"
                                             Dim W As New StreamWriter(Stream)
                                             ' The body is ASCII, so its character count equals
                                             ' the byte count given in Content-Length.
                                             W.Write("HTTP/1.0 200 OK" & vbCrLf & "Content-Length: " & Body.Length & vbCrLf & "Connection: close" & vbCrLf & vbCrLf & Body)
                                             W.Flush()
                                         End Using
                                     End Sub)
        Dim Proxy As Net.IWebProxy = Net.WebRequest.DefaultWebProxy
        ' Through a proxy the request line carries the absolute URL, which is why Asked can be
        ' checked for the update path.
        Net.WebRequest.DefaultWebProxy = New Net.WebProxy("127.0.0.1", CType(Server.LocalEndpoint, Net.IPEndPoint).Port)
        Try
            OpenSetup()
            Reply("OK")     ' 133: install the new version
            Ui.Run(Sub() Raise(S.Panel_Splash, "OnClick", EventArgs.Empty))
            ' A longer wait than the default, because the update check makes a network round trip
            ' before the install message appears.
            Assert.True(Ui.WaitFor(Function() S.InstallAborted, 20))
            Assert.Contains("update/teacher/framework4/update.txt", Asked)
            Assert.Contains("Ixnelin Teacher", Said.Last)
        Finally
            ' The old proxy is restored and the listener stopped even when an assert fails, so
            ' later tests do not send their web requests to a closed port.
            Net.WebRequest.DefaultWebProxy = Proxy
            Server.Stop()
        End Try
    End Sub

    ' --- common folder, master station, admin password -------------------------------------------

    <Fact>
    Public Sub CommonFolderAndMasterStationAreSaved()
        ' Without Common, OpenSetup shows the first-run boxes, which are declined here.
        Settings(Nothing)
        Reply("Not now")
        Reply("OK")     ' 63: nothing changed
        OpenSetup()
        Dim Common As String = D.Root & "/common"
        ' The folder is created only after OpenSetup, so the start-up check still sees a first
        ' run.
        Directory.CreateDirectory(Common)
        Reply("Yes")    ' 54: this is the master computer
        Reply("Yes")    ' 176: the folder is on the server
        ' The path is typed without a trailing backslash; the assert below shows it is saved with
        ' one.
        Reply("OK", D.Root & "\common")
        Reply("OK")     ' 57: saved
        ' The click consumes the four replies in order: master Yes, server Yes, the typed path,
        ' then the saved OK.
        Ui.Run(Sub() S.Button_CreateINI.PerformClick())
        Assert.Equal(D.Root & "\common\", Setting("Branelio.ini", "Settings", "Common"))
        Assert.Equal({"Yes", "Yes"}, {Setting("Branelio.ini", "Settings", "Master"), Setting("Branelio.ini", "Settings", "LocalDisk")})
        Assert.Equal("PC1", File.ReadAllText(Common & "/master.dat"))
        Assert.True(Directory.Exists(Common & "/machines") AndAlso Directory.Exists(Common & "/machines2/PC1"))
        ' No test.txt is left in the common folder after the save.
        Assert.False(File.Exists(Common & "/test.txt"))

        ' Set again as a computer that is not the master: its name leaves master.dat.
        Reply("No")
        ' Second round: No to the master question, then Yes to setting the folder again, this time
        ' typed with a trailing backslash.
        Reply("Yes")    ' 55: set the folder again
        Reply("OK", D.Root & "\common\")
        Reply("OK")
        Ui.Run(Sub() S.Button_CreateINI.PerformClick())
        ' The file stays in place but is emptied, rather than deleted.
        Assert.Equal("", File.ReadAllText(Common & "/master.dat"))
        Assert.Equal("No", Setting("Branelio.ini", "Settings", "Master"))
    End Sub

    <Fact>
    Public Sub AdminPasswordIsSetAndChanged()
        ' No mediac.dat exists yet, so the click asks for the password twice and then reports it
        ' saved.
        OpenSetup()
        Reply("OK", "secret")
        Reply("OK", "secret")
        Reply("OK")     ' 67: saved
        Ui.Run(Sub() S.Button_Password.PerformClick())
        Assert.Equal(Enc("secret"), D.Read("mediac.dat"))

        ' With a password stored, Yes to changing it and a wrong old password lead to box 73, and
        ' mediac.dat is left unchanged.
        Reply("Yes")    ' 70: change it
        Reply("OK", "wrong")
        Reply("OK")     ' 73: wrong password
        Ui.Run(Sub() S.Button_Password.PerformClick())
        Assert.Equal(Enc("secret"), D.Read("mediac.dat"))

        ' The right old password, then the new one twice, replaces the stored value.
        Reply("Yes")
        Reply("OK", "secret")
        Reply("OK", "other")
        Reply("OK", "other")
        Reply("OK")
        Ui.Run(Sub() S.Button_Password.PerformClick())
        Assert.Equal(Enc("other"), D.Read("mediac.dat"))
    End Sub

    ' --- school year and its roll-over month ------------------------------------------------------

    ' Clicks the start month in the month panel of Button_SchoolYear; returns the month marked.
    Private Function ChooseMonth(month As Integer) As Integer
        ' Set inside the list's action on the UI thread; it stays 0 if no month button is
        ' OrangeRed.
        Dim Marked As Integer
        ' No to 180 opens the month choice; the OK answers 86, and the list then gets the action
        ' below.
        Reply("No")     ' 180: choose the start month
        Reply("OK")     ' 86
        Expect(Of ObriBex.UserSelectList)(Sub(f)
                                              For n As Integer = 1 To 12
                                                  ' Find searches all child controls; indexing with
                                                  ' (0) fails if no button of that name exists.
                                                  If f.Controls.Find("Button" & n, True)(0).BackColor = Drawing.Color.OrangeRed Then Marked = n
                                              Next
                                              DirectCast(f.Controls.Find("Button" & month, True)(0), Button).PerformClick()
                                          End Sub)
        ' The click blocks in the modal dialogs until the reply timer has answered them all, so
        ' Marked is set by the time Ui.Run returns.
        Ui.Run(Sub() S.Button_SchoolYear.PerformClick())
        Return Marked
    End Function

    <Fact>
    Public Sub SchoolYearStartsInTheMonthClickedOrNow()
        D.Write("start.dat", "ENGLISH")
        ' A stored 12 marks January, and choosing October stores 9; the second call then finds
        ' October marked.
        D.Write("month1.dat", "12")
        OpenSetup()
        Assert.Equal(1, ChooseMonth(10))    ' a stored 12 is a January start
        Assert.Equal("9", D.Read("month1.dat"))
        Assert.Equal(10, ChooseMonth(10))

        ' Yes: the school year is the calendar year, its folders made at once.
        Reply("Yes")
        ' Answers the new-school-year message that the Yes to the calendar year brings.
        Reply("OK")     ' 177
        Ui.Run(Sub() S.Button_SchoolYear.PerformClick())
        ' 0 stands for a calendar-year school year, so CurrentYear becomes the plain year number.
        Assert.Equal("0", D.Read("month1.dat"))
        Assert.Equal(CStr(Now.Year), IxdaNo.Module1.CurrentYear)
        Assert.True(D.Exists("ENGLISH\" & Now.Year & "\classes"))
    End Sub

    ' month1.dat holds the month before the start month (12 for January): the school year folder
    ' changes after that month.
    <Fact>
    Public Sub SchoolYearRollsOverInTheStartMonth()
        OpenSetup()
        ' Skipped in January, where Now.Month - 1 would give 0, the value that stands for a
        ' calendar year.
        If Now.Month > 1 Then
            ChooseMonth(Now.Month)
            Assert.Equal(CStr(Now.Month - 1), D.Read("month1.dat"))
            Assert.Equal(SchoolYear(Now.Year), IxdaNo.Module1.CurrentYear)
        End If
        ' Next month, wrapping from December to 1: month 5 gives 5 Mod 12 + 1 = 6. A start month
        ' still ahead means the current school year began the year before.
        ChooseMonth(Now.Month Mod 12 + 1)
        Assert.Equal(SchoolYear(Now.Year - 1), IxdaNo.Module1.CurrentYear)
        ChooseMonth(1)
        ' A January start is stored as 12, the month before it.
        Assert.Equal("12", D.Read("month1.dat"))
    End Sub

    ' --- subjects --------------------------------------------------------------------------------

    <Fact>
    Public Sub AddSubjectMakesItsFoldersAndListsIt()
        D.Write("start.dat", "ENGLISH")
        OpenSetup()
        ' The OK answers 64; the name is typed in lower case and the folders assert shows it
        ' stored in upper case.
        Reply("OK")     ' 64: enter the name
        Expect(Of ObriBex.Exercise_Viewer)(Sub(f)
                                               f.TextBox_NewSubject.Text = "history"
                                               f.Button_OK.PerformClick()
                                           End Sub)
        Reply("Yes")    ' 51: HISTORY will be added
        Reply("No")     ' 126: no other subject
        Ui.Run(Sub() S.Button_AddSubject.PerformClick())
        ' Each new subject gets a teachers folder and a classes folder under the current school
        ' year.
        Assert.True(D.Exists("HISTORY\teachers") AndAlso D.Exists("HISTORY\" & IxdaNo.Module1.CurrentYear & "\classes"))
        Assert.Equal({"ENGLISH", "HISTORY"}, Lines("start.dat"))
    End Sub

    ' The list is rebuilt in the hidden sorted ListBox_Sorter: every subject once a line, in
    ' alphabetical order, blank lines dropped. A language button adds the language.
    <Fact>
    Public Sub SubjectListIsRewrittenWithTheNewSubject()
        ' A blank line and a trailing line end are written on purpose; the rewritten list comes
        ' back sorted, without either.
        D.Write("start.dat", "SPANISH" & vbCrLf & vbCrLf & "ENGLISH" & vbCrLf)
        OpenSetup()
        Reply("OK")
        ' The language button enters DEUTSCH as the new subject's name.
        Expect(Of ObriBex.Exercise_Viewer)(Sub(f) f.Button_Deutsch.PerformClick())
        Reply("Yes")    ' 126: another subject
        ' Cancel on the second viewer ends the adding loop without a second subject.
        Expect(Of ObriBex.Exercise_Viewer)(Sub(f) f.Button_Cancel.PerformClick())
        Ui.Run(Sub() S.Button_AddSubject.PerformClick())
        Assert.Equal({"DEUTSCH", "ENGLISH", "SPANISH"}, Lines("start.dat"))
        Assert.True(D.Exists("DEUTSCH\teachers"))
    End Sub

    <Fact>
    Public Sub ShowSubjectsListsStartDat()
        ' Lines separated by LF only are still listed as two subjects.
        D.Write("start.dat", "ENGLISH" & vbLf & "GERMAN")
        OpenSetup()
        Dim Shown() As String = Nothing
        Expect(Of ObriBex.UserSelectList)(Sub(f)
                                              ' The list's caption is appended after the items, so
                                              ' a single array compare covers both.
                                              Shown = Items(f).Concat({f.Text}).ToArray()
                                              f.Close()
                                          End Sub)
        Ui.Run(Sub() S.Button_Subjects.PerformClick())
        Assert.Equal({"ENGLISH", "GERMAN", "Subjects"}, Shown)
        ' After closing, the default list instance is left with no items.
        Assert.Empty(Ui.Run(Function() Items(ObriBex.My.MyProject.Forms.UserSelectList)))
    End Sub

    <Fact>
    Public Sub DeleteSubjectRemovesItsFolderAndLine()
        D.Write("start.dat", "ENGLISH" & vbCrLf & "GERMAN" & vbCrLf & "SPANISH")
        ' A file inside GERMAN makes sure a folder with content is deleted too.
        D.Write("GERMAN\teachers\SMITH\notes.txt", "x")
        OpenSetup()
        Reply("OK")     ' 85: delete the selected subject
        Expect(Of ObriBex.UserSelectList)(Sub(f) Pick(f, "GERMAN"))
        Ui.Run(Sub() S.Button_DeleteSubject.PerformClick())
        Assert.False(D.Exists("GERMAN"))
        Assert.Equal({"ENGLISH", "SPANISH"}, Lines("start.dat"))
        ' A subject with no folder left goes from the list all the same.
        Reply("OK")
        ' SPANISH has no folder in the data folder at all.
        Expect(Of ObriBex.UserSelectList)(Sub(f) Pick(f, "SPANISH"))
        Ui.Run(Sub() S.Button_DeleteSubject.PerformClick())
        Assert.Equal({"ENGLISH"}, Lines("start.dat"))
    End Sub

    ' No choice deletes nothing; a subject listed twice goes with all its lines.
    <Fact>
    Public Sub DeletingASubjectNeedsAChoiceAndDropsEveryLineOfIt()
        D.Write("start.dat", "GERMAN" & vbCrLf & "ENGLISH" & vbCrLf & "GERMAN")
        D.Write("GERMAN\teachers\SMITH\notes.txt", "x")
        OpenSetup()
        Reply("OK")
        ' Closing the list without a pick deletes neither the folder nor any line.
        Expect(Of ObriBex.UserSelectList)(Sub(f) f.Close())
        Ui.Run(Sub() S.Button_DeleteSubject.PerformClick())
        Assert.True(D.Exists("GERMAN\teachers\SMITH\notes.txt"))
        Assert.Equal({"GERMAN", "ENGLISH", "GERMAN"}, Lines("start.dat"))

        Reply("OK")
        Expect(Of ObriBex.UserSelectList)(Sub(f) Pick(f, "GERMAN"))
        Ui.Run(Sub() S.Button_DeleteSubject.PerformClick())
        Assert.False(D.Exists("GERMAN"))
        Assert.Equal({"ENGLISH"}, Lines("start.dat"))
    End Sub

    ' --- grading system --------------------------------------------------------------------------

    <Fact>
    Public Sub GradingSystemIsWrittenToGradeDat()
        OpenSetup()
        ' Left button, one click at (2, 2); raised through OnMouseDown because the choice is
        ' handled on MouseDown, not Click.
        Dim Down As New MouseEventArgs(MouseButtons.Left, 1, 2, 2, 0)
        Ui.Run(Sub() Raise(S.RadioButtonM10, "OnMouseDown", Down))
        ' With no grade.dat yet, the first choice is written without a question.
        Assert.Equal("3", D.Read("grade.dat"))
        Assert.True(S.RadioButtonM10.Checked)

        ' Once grade.dat exists, a change asks 88 first, and then 182, where the E letter scale is
        ' picked.
        Reply("Yes")    ' 88: change the grading system
        Reply("E")      ' 182: letters with E
        Ui.Run(Sub() Raise(S.RadioButtonM06, "OnMouseDown", Down))
        Assert.Equal("7", D.Read("grade.dat"))

        Reply("OK")
        Ui.Run(Sub() S.Button_Explanations.PerformClick())
        Assert.Contains("Double-click", Said.Last)
    End Sub

    ' --- audio setup, about ----------------------------------------------------------------------

    <Fact>
    Public Sub AudioSetupWritesMwaVol()
        ' With no MWA_vol.ini, the audio button opens the volume form.
        PutBeside("MWA_vol.ini", Nothing)
        OpenSetup()
        Ui.Run(Sub() S.Button_Audio.PerformClick())
        ' The click also makes this computer's folder under machines2.
        Assert.True(D.Exists("machines2\PC1"))
        Ui.Run(Sub()
                   Dim V As ObriBex.Volume_Setup = ObriBex.My.MyProject.Forms.Volume_Setup
                   Assert.True(V.Visible)
                   V.TrackBar_InputVol.Value = 70
                   V.Button_Save.PerformClick()
               End Sub)
        ' The microphone name is expected to be input device 0's product name, so this assert
        ' needs an input device.
        Assert.Equal({"70", NAudio.Wave.WaveIn.GetCapabilities(0).ProductName, "Sound"},
                     {"InputVol", "DeviceMic", "VolWindowName"}.Select(Function(k) Setting("MWA_vol.ini", "Volume", k)).ToArray())

        ' A computer with no settings of its own takes those of the main computer's monitor.
        PutBeside("MWA_vol.ini", Nothing)
        ' This sits under the progfiles path that OpenSetup set, so the copy brings 40 beside the
        ' program.
        D.Write("progfiles\Student-Screen-Monitor_8\MWA_vol.ini", "[Volume]" & vbCrLf & "InputVol=40")
        Reply("OK")     ' 93: copied
        Ui.Run(Sub() S.Button_Audio.PerformClick())
        Assert.Equal("40", Setting("MWA_vol.ini", "Volume", "InputVol"))
    End Sub

    <Fact>
    Public Sub AboutOpensTheInfoBox()
        OpenSetup()
        Ui.Run(Sub() S.Button_Branelio.PerformClick())
        ' The info box must be shown with the setup form as its owner.
        Assert.True(Ui.Run(Function() ObriBex.My.MyProject.Forms.InfoBox.Visible AndAlso ObriBex.My.MyProject.Forms.InfoBox.Owner Is S))
    End Sub

    ' --- passwords, accounts, computers -----------------------------------------------------------

    <Fact>
    Public Sub ForgottenPasswordDeletesTheTeachersLine()
        ' The lines as the start screen writes them (Start.Passwords.vb): the name under its own key.
        Dim User = Function(name As String, pw As String) IxdaNo.Module1.psEncrypt(name, "NAME_KEY_PLACEHOLDER") & ";" & Enc(pw)
        ' Two teachers' lines, each in the same form the start screen writes.
        D.Write("users.dat", User("SMITH", "pw1") & vbCrLf & User("JONES", "pw2"))
        OpenSetup()
        Reply("OK")     ' 90: select the teacher
        Expect(Of ObriBex.UserSelectList)(Sub(f) Pick(f, "SMITH"))
        Reply("OK")     ' 131: deleted
        Ui.Run(Sub() S.Button_DeleteCode.PerformClick())
        ' Only the picked teacher's line is removed; once the last line goes, the file itself is
        ' deleted.
        Assert.Equal({User("JONES", "pw2")}, Lines("users.dat"))

        Reply("OK")
        Expect(Of ObriBex.UserSelectList)(Sub(f) Pick(f, "JONES"))
        Reply("OK")
        Ui.Run(Sub() S.Button_DeleteCode.PerformClick())
        Assert.False(D.Exists("users.dat"))
    End Sub

    ' --- the licence key file --------------------------------------------------------------------

    <Fact>
    Public Sub NewKeyFileReplacesTheOldOneAndCloses()
        D.Write("branelio.cle", "old")
        ' The old key is read-only; the asserts show it is replaced and that the new file is
        ' read-only too.
        File.SetAttributes(D.Root & "/branelio.cle", FileAttributes.ReadOnly)
        D.Write("in/new.cle", "new")
        ' Both files exist so that the close which follows the new key passes its checks.
        D.Write("month1.dat", "9") : D.Write("grade.dat", "1")     ' set up: the close checks pass
        ' The dialog opens on Documents (a Windows 8 library is no folder here).
        IxdaNo.Module1.WinVerNo = 7
        OpenSetup()
        ' Mono's file dialog, once its file-name box is up: the name typed into it, then Open.
        Answer(Function(f) Ui.FindAll(Of ComboBox)(f).Any(Function(b) b.Visible AndAlso b.DropDownStyle = ComboBoxStyle.DropDown),
               Sub(f)
                   ' Types the full path into the editable name box of the dialog, then presses
                   ' Open.
                   Ui.FindAll(Of ComboBox)(f).First(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown).Text = D.Root & "/in/new.cle"
                   Ui.FindAll(Of Button)(f).First(Function(b) b.Text = "Open").PerformClick()
               End Sub)
        Reply("OK")     ' 82: thanks for the licence
        ' The click consumes both answers: the file dialog, then the thanks box; after that the
        ' form closes.
        Ui.Run(Sub() S.Button_NewKey.PerformClick())
        Assert.Equal("new", D.Read("branelio.cle"))
        Assert.True(File.GetAttributes(D.Root & "/branelio.cle").HasFlag(FileAttributes.ReadOnly))
        Assert.False(Ui.Run(Function() S.Visible))
    End Sub

    <Fact>
    Public Sub DeleteAccountRemovesTheTeacherFromEverySubject()
        D.Write("start.dat", "ENGLISH" & vbCrLf & "GERMAN")
        ' COMMON_RESOURCES is not offered; the list holds each teacher once, sorted, across all
        ' subjects.
        For Each Folder In {"ENGLISH\teachers\SMITH", "ENGLISH\teachers\COMMON_RESOURCES", "GERMAN\teachers\SMITH", "GERMAN\teachers\JONES"}
            D.Write(Folder & "\a.txt", "x")
        Next
        OpenSetup()
        Dim Offered() As String = Nothing
        Reply("OK")     ' 159: select the teacher
        Expect(Of ObriBex.UserSelectList)(Sub(f)
                                              Offered = Items(f)
                                              Pick(f, "SMITH")
                                          End Sub)
        Ui.Run(Sub() S.Button_DeleteAccount.PerformClick())
        Assert.Equal({"JONES", "SMITH"}, Offered)
        Assert.False(D.Exists("ENGLISH\teachers\SMITH") OrElse D.Exists("GERMAN\teachers\SMITH"))
        Assert.True(D.Exists("GERMAN\teachers\JONES") AndAlso D.Exists("ENGLISH\teachers\COMMON_RESOURCES"))
    End Sub

    <Fact>
    Public Sub RemoveComputersDeletesTheSelectedOnes()
        For Each N In {"PC1", "PC2", "PC3"}
            Directory.CreateDirectory(D.Root & "/machines/" & N)
        Next
        OpenSetup()
        Reply("OK")     ' 129: select the computers
        Expect(Of ObriBex.UserSelectList)(Sub(f)
                                              ' Two rows selected in a multi-select list; Enter,
                                              ' raised through OnKeyDown, confirms them.
                                              f.ListBox_UserSelect.SetSelected(f.ListBox_UserSelect.Items.IndexOf("PC1"), True)
                                              f.ListBox_UserSelect.SetSelected(f.ListBox_UserSelect.Items.IndexOf("PC3"), True)
                                              Raise(f.ListBox_UserSelect, "OnKeyDown", New KeyEventArgs(Keys.Enter))
                                          End Sub)
        Ui.Run(Sub() S.Button_RemoveComputer.PerformClick())
        Assert.Equal({"PC2"}, Directory.GetDirectories(D.Root & "/machines").Select(Function(p) Path.GetFileName(p)).ToArray())
    End Sub

    ' --- interface language ----------------------------------------------------------------------

    <Fact>
    Public Sub LanguageChangeIsSavedAndShown()
        ' The asserts below show that a language change deletes both scheme files.
        D.Write("rscheme.hen", "x")
        D.Write("sscheme.hen", "x")
        OpenSetup()
        Dim Offered() As String = Nothing
        Reply("Change")
        Expect(Of ObriBex.UserSelectList)(Sub(f)
                                              Offered = Items(f)
                                              Pick(f, "FRANÇAIS")
                                          End Sub)
        Ui.Run(Sub() S.Button_Language.PerformClick())
        ' The current language, ENGLISH, is not among those offered.
        Assert.Equal({"DEUTSCH", "ENGLISH_US", "ESPAÑOL", "FRANÇAIS", "ITALIANO"}, Offered)
        Assert.Equal("FRANÇAIS", Setting("Branelio.ini", "Settings", "DefaultLanguage"))
        Assert.False(D.Exists("rscheme.hen") OrElse D.Exists("sscheme.hen"))
        ' TextIn reads Texts.xml directly; the check below makes sure the two texts differ, so
        ' equality here proves the buttons were re-labelled.
        Assert.Equal(TextIn("FRANÇAIS", "ObriBex", 0, 11), Ui.Run(Function() S.Button_AddSubject.Text))
        Assert.NotEqual(TextIn("ENGLISH", "ObriBex", 0, 11), TextIn("FRANÇAIS", "ObriBex", 0, 11))
        Ui.Run(Sub()
                   ' After the change the rich text box shows the first §-part of the setup text.
                   Assert.Equal(S.TextBox_Setup.Text.Split("§"c)(0), S.RichTextBox_Setup.Text)
                   Assert.Contains(" : Internet VIDEO F1", S.LinkLabel_Video.Text)
               End Sub)
    End Sub

    ' --- checklist, diagram, help ----------------------------------------------------------------

    <Fact>
    Public Sub ChecklistTicksWhatIsSetUp()
        ' mediac.dat, grade.dat and PC1.cli, together with the two ini files from the constructor,
        ' are present; month1.dat is not, so only the school-year mark stays empty.
        D.Write("mediac.dat", "x")
        D.Write("grade.dat", "1")
        D.Write("PC1.cli", "")
        OpenSetup()
        Dim Ticks() As String = Nothing
        Expect(Of ObriBex.Exercise_Viewer)(Sub(f)
                                               Ticks = {f.Label_IniFile.Text, f.Label_Audio.Text, f.Label_ComputerList.Text, f.Label_Password.Text,
                                                        f.Label_GradeSystem.Text, f.Label_SchoolYear.Text, CStr(f.Panel_Checklist.Visible)}
                                               f.Close()
                                           End Sub)
        Ui.Run(Sub() S.Button_CheckList.PerformClick())
        Assert.Equal({"ü", "ü", "ü", "ü", "ü", "", "True"}, Ticks)
    End Sub

    <Fact>
    Public Sub MasterSetupLinkShowsTheDiagram()
        OpenSetup()
        Dim Shown As String = Nothing
        Expect(Of ObriBex.Exercise_Viewer)(Sub(f)
                                               ' The caption and the panel's visibility are joined
                                               ' with "|" into one string for a single assert; the
                                               ' panel is hidden again after closing.
                                               Shown = f.Text & "|" & f.Panel_Computers.Visible
                                               f.Close()
                                           End Sub)
        Ui.Run(Sub() Raise(S.LinkLabel_MasterSetup, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(S.LinkLabel_MasterSetup.Links(0))))
        Assert.Equal("Master computer and student computers|True", Shown)
        Assert.False(Ui.Run(Function() ObriBex.My.MyProject.Forms.Exercise_Viewer.Panel_Computers.Visible))
    End Sub

    <Fact>
    Public Sub HideServerHelpOpensAndCloses()
        OpenSetup()
        Reply("OK")     ' 179: read the help
        ' Raised through OnLinkClicked with the label's first link, as a click on it would be.
        Ui.Run(Sub() Raise(S.LinkLabel_HideServerHelp, "OnLinkClicked", New LinkLabelLinkClickedEventArgs(S.LinkLabel_HideServerHelp.Links(0))))
        Ui.Run(Sub()
                   Dim H As ObriBex.RecordingHelp = ObriBex.My.MyProject.Forms.RecordingHelp
                   Assert.True(H.Visible AndAlso H.Label_HideServer.Text.StartsWith("The Branelio folder on a server"))
                   Assert.Equal("&Close", H.Button_HideServerClose.Text)
                   H.Button_HideServerClose.PerformClick()
                   Assert.False(H.Visible)
               End Sub)
    End Sub

    ' F1 opens the help page in the browser; no browser opener works under Mono here, so
    ' Process.Start refuses the page, from ShowVideo.
    <Fact>
    Public Sub F1OpensTheHelpPage()
        OpenSetup()
        ' Record.Exception catches what escapes Ui.Run, so its text can be searched for ShowVideo
        ' and Process.Start.
        Dim Err As Exception = Record.Exception(Sub() Ui.Run(Sub() Raise(S, "OnKeyDown", New KeyEventArgs(Keys.F1))))
        Assert.Contains("ShowVideo", Err.ToString())
        Assert.Contains("Process.Start", Err.ToString())
        ' The wait cursor is reset even though the call failed.
        Assert.False(Application.UseWaitCursor)
    End Sub

    ' --- closing ---------------------------------------------------------------------------------

    <Fact>
    Public Sub ClosingAsksForEachStepNotDone()
        ' Branelio.ini and MWA_vol.ini are removed only after OpenSetup, so the start-up tick
        ' finds them but the close checks find them missing.
        OpenSetup()
        Settings(Nothing)
        PutBeside("MWA_vol.ini", Nothing)
        For i As Integer = 1 To 4
            Reply("No")
        Next
        Ui.Run(Sub() S.Close())
        ' Each No answers one close check, and four refusals leave the form open.
        Assert.Equal(4, Said.Count)     ' 75, 76, 154, 178
        Assert.Contains("grading system", Said(3))
        Assert.True(Ui.Run(Function() S.Visible))

        ' On the second close a single Yes quits, which brings the total to five boxes.
        Reply("Yes")    ' quit anyway
        Ui.Run(Sub() S.Close())
        Assert.True(Ui.Run(Function() S.InstallAborted AndAlso Not S.Visible))
        Assert.Equal(5, Said.Count)
    End Sub

    <Fact>
    Public Sub SessionEndClosesWithoutTheChecks()
        OpenSetup()
        PutBeside("MWA_vol.ini", Nothing)
        Ui.Run(Sub()
                   ' Message &H11 is built for the form's handle and passed straight to its
                   ' WndProc.
                   Dim Args() As Object = {Message.Create(S.Handle, &H11, IntPtr.Zero, IntPtr.Zero)}
                   Member(S, "WndProc").Invoke(S, Args)
               End Sub)
        ' The form sets ShutDown and closes without showing any close-check box.
        Assert.True(IxdaNo.Module1.ShutDown)
        Assert.Empty(Said)
        Assert.False(Ui.Run(Function() S.Visible))
    End Sub

End Class
