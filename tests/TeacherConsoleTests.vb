' Tests of the teacher console (Teacher_Console): one test per job of the console, through its own
' buttons, lists and drops, then the rules the jobs rest on. Each test starts behind the licence
' check and the teacher's password, with the module state Start leaves, on a data folder of its own:
' subject English, teacher Smith, school year 2024_25, classes 5A (students Annie and Bobby) and 5B,
' a personal lesson Lesson1 given to 5A, a common exercise Shared1.

Public Class TeacherConsoleTests
    Implements IDisposable

    Private Const Year As String = "2024_25"
    Private ReadOnly D As New DataFolder
    Private Const S As String = "English\"
    Private Const Ann As String = S & Year & "\classes\5A\Annie\"

    ' An exception on the UI thread fails the test that caused it instead of waiting in a dialog.
    Private Shared Failure As Exception

    Public Sub New()
        Ui.Run(Sub()
                   RemoveHandler Application.ThreadException, AddressOf Fail
                   AddHandler Application.ThreadException, AddressOf Fail
               End Sub)
        Failure = Nothing
        Ui.ClearAnswers()
        D.Write("grade.dat", "1")
        D.Write("month1.dat", "8")
        D.Write("start.dat", "English")
        Directory.CreateDirectory(Path.Combine(D.Root, "machines2", "PC1"))
        D.Write(S & "teachers\Smith\" & Year & "\classes.rep", "5A" & vbCrLf & "5B")
        D.Write(S & "teachers\Smith\Lesson1\Lesson1.jrd", Jrd("Lesson1", "Smith"))
        D.Write(S & "teachers\Smith\Lesson1\Lesson1.mp3", "")
        D.Write(S & "teachers\Smith\Lesson1\Lesson1.ctr", Year & vbCrLf & "Smith - 5A")
        D.Write(S & "teachers\COMMON_RESOURCES\Shared1\Shared1.jrd", Jrd("Shared1", "Jones"))
        D.Write(S & "teachers\COMMON_RESOURCES\Shared1\Shared1.mp3", "")
        Directory.CreateDirectory(Path.Combine(D.Root, "English", "teachers", "COMMON_RESOURCES", "media_audio"))
        D.Write(S & Year & "\classes\5A\Lesson1.mdc", "x")
        ' Annie did Ex1 (written task 1 graded 14, recording 1 not yet) and Ex2 (graded 10).
        D.Write(Ann & "do.hen", IxdaNo.Module1.psEncrypt("24.0", "X1Annie") & vbCrLf & "Ex1,14.0" & vbCrLf & "Ex2,10.0")
        D.Write(Ann & "Ex1\sol.hen", Sol(2, "r,14.0", "Grammar,14,20"))
        D.Write(Ann & "Ex1\Text 1.rtf", "{\rtf1 Annie's text}")
        D.Write(Ann & "Ex1\Recording 1.mp3", "")
        D.Write(Ann & "Ex2\sol.hen", Sol(1, "r,10.0"))
        D.Write(Ann & "user.dat", "x")
        Directory.CreateDirectory(Path.Combine(D.Root, "English", Year, "classes", "5A", "Bobby"))
        Directory.CreateDirectory(Path.Combine(D.Root, "English", Year, "classes", "5B", "Chris"))
        IxdaNo.Module1.language = "English"
        IxdaNo.Module1.teacher = "Smith"
        IxdaNo.Module1.CurrentYear = Year
        IxdaNo.Module1.GradeSystem = 1
        IxdaNo.Module1.DefaultLanguage = "ENGLISH"
        IxdaNo.Module1.ComputerName = "PC1"
        IxdaNo.Module1.IsMaster = True
        IxdaNo.Module1.School = "School"
        IxdaNo.Module1.TheSeparator = "."
        IxdaNo.Module1.Transitioning = False
    End Sub

    Private Shared Sub Fail(sender As Object, e As Threading.ThreadExceptionEventArgs)
        Failure = e.Exception
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Dim Thrown As Exception = Failure
        Ui.ClearAnswers()
        Ui.Run(Sub()
                   For Each F As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList
                       F.Close()
                   Next
                   With IxdaNo.My.MyProject.Forms
                       If .Teacher_Console IsNot Nothing Then .Teacher_Console.Busy = False
                       .Teacher_Console = Nothing
                       .Exercise_Viewer = Nothing
                       .Teacher_Viewer = Nothing
                       .Pad = Nothing
                       .Volume_Controls = Nothing
                       .Help = Nothing
                       .Start = Nothing
                   End With
               End Sub)
        D.Dispose()
        If Thrown IsNot Nothing Then Throw New Exception("On the UI thread: " & Thrown.ToString)
    End Sub

    ' An audio exercise file: non-empty lines, kind on line 1, name on line 2, media path on 7,
    ' folder on 8, access code on 16.
    Private Shared Function Jrd(Name As String, Author As String) As String
        Return String.Join(vbCrLf, {"Branelio", "audio", Name, "-", "-", "-", "-",
                                    "English," & Author & "\" & Name & "\" & Name & ".mp3", "English,School\" & Name & "\",
                                    "-", "-", "-", "-", "-", "-", "-", "***§1§2§3"})
    End Function

    ' A sol.hen as the student's program leaves it: the encrypted total on line 0, ten lines per task
    ' (the given lines from line 9 on), ten more at the end, each line ended.
    Private Shared Function Sol(Tasks As Integer, ParamArray Lines() As String) As String
        Dim All(Tasks * 10 + 9) As String
        All(0) = "total"
        Lines.CopyTo(All, 9)
        Return String.Join(vbCrLf, All) & vbCrLf
    End Function

    ' The lines of a data file, whichever line ends it was written with.
    Private Function Lines(Relative As String) As String()
        Return D.Read(Relative).Split({vbCrLf, vbLf}, StringSplitOptions.None)
    End Function

    ' The console as the teacher reaches it; with Classes, on its classes panel (Button_Access),
    ' where the class buttons are.
    Private Function Console(Optional Classes As Boolean = True) As IxdaNo.Teacher_Console
        Return Ui.Run(Function()
                          Dim C As IxdaNo.Teacher_Console = IxdaNo.My.MyProject.Forms.Teacher_Console
                          C.Show()
                          If Classes Then C.Button_Access.PerformClick()
                          Return C
                      End Function)
    End Function

    Private Shared Sub Raise(Target As Control, Method As String, Args As EventArgs)
        GetType(Control).GetMethod(Method, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance, Nothing, {Args.GetType}, Nothing).Invoke(Target, {Args})
    End Sub

    Private Shared Sub Click(Target As Control, Index As Integer, Optional Button As MouseButtons = MouseButtons.Left)
        Dim R As Drawing.Rectangle = DirectCast(Target, ListBox).GetItemRectangle(Index)
        Raise(Target, "OnMouseDown", New MouseEventArgs(Button, 1, R.X + 2, R.Y + 2, 0))
    End Sub

    ' Drags item Index of a list onto Target as the mouse does: the hover that names the item, the
    ' press that starts the drag, the drop, and the Escape that ends Mono's drag loop (a release over the
    ' screen would drop a second time where the pointer is).
    Private Shared Sub Drag(Source As ListBox, Index As Integer, Target As Control, Optional Button As MouseButtons = MouseButtons.Left)
        Ui.Run(Sub()
                   Dim R As Drawing.Rectangle = Source.GetItemRectangle(Index)
                   Raise(Source, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, R.X + 2, R.Y + 2, 0))
                   Dim T As New Timer With {.Interval = 100}
                   AddHandler T.Tick, Sub()
                                          T.Stop()
                                          Dim E As New DragEventArgs(New DataObject(Source), 0, 0, 0, DragDropEffects.Move, DragDropEffects.Move)
                                          DirectCast(Target, IDropTarget).OnDragEnter(E)
                                          DirectCast(Target, IDropTarget).OnDragDrop(E)
                                          Dim X As Type = GetType(Form).Assembly.GetType("System.Windows.Forms.XplatUI")
                                          Dim KeyDown As Object = [Enum].ToObject(GetType(Form).Assembly.GetType("System.Windows.Forms.Msg"), &H100)
                                          X.GetMethods(Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Static).First(Function(M) M.Name = "PostMessage" And M.GetParameters.Length = 4).Invoke(Nothing, {Source.Handle, KeyDown, New IntPtr(Keys.Escape), IntPtr.Zero})
                                      End Sub
                   T.Start()
                   Raise(Source, "OnMouseDown", New MouseEventArgs(Button, 1, R.X + 2, R.Y + 2, 0))
               End Sub)
    End Sub

    Private Function Items(List As ListBox) As String()
        Return Ui.Run(Function() List.Items.Cast(Of Object).Select(Function(i) CStr(i)).ToArray)
    End Function

    Private Function Full(Relative As String) As String
        Return Path.Combine(D.Root, Relative.Replace("\", "/"))
    End Function

    ' The page of the access-code checks has loaded (its title is "ready"); it runs no script here.
    Private Sub PageReady(C As IxdaNo.Teacher_Console)
        Ui.Run(Sub() C.Panel_Browser.Controls.OfType(Of CefSharp.WinForms.ChromiumWebBrowser).First.Load("ready"))
        Threading.Thread.Sleep(1500)
    End Sub

    ' The file dialog that is open (or opens) gets this file: its name typed in the name box, then Open.
    Private Shared Sub ChooseFile(Name As String)
        Dim Box As ComboBox = Nothing
        Assert.True(Ui.WaitFor(Function()
                                   Dim F = Application.OpenForms.Cast(Of Form).LastOrDefault(Function(x) x.Modal And x.Visible)
                                   Box = If(F Is Nothing, Nothing, Ui.FindAll(Of ComboBox)(F).FirstOrDefault(Function(b) b.DropDownStyle = ComboBoxStyle.DropDown))
                                   Return Box IsNot Nothing
                               End Function))
        Ui.Run(Sub()
                   Box.Text = Name
                   Ui.FindAll(Of Button)(Box.FindForm).First(Function(b) b.Text = "Open").PerformClick()
               End Sub)
    End Sub

    ' The modal dialog of this kind, once it is up.
    Private Shared Function Dialog(Of T As Form)() As T
        Dim Found As T = Nothing
        Assert.True(Ui.WaitFor(Function()
                                   Found = Application.OpenForms.OfType(Of T).LastOrDefault(Function(f) f.Visible And f.Modal)
                                   Return Found IsNot Nothing
                               End Function))
        Return Found
    End Function

    Private Shared Sub SetField(C As IxdaNo.Teacher_Console, Name As String, Value As Object)
        GetType(IxdaNo.Teacher_Console).GetField(Name, Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).SetValue(C, Value)
    End Sub

    ' The scripts the console asked the page of the access-code checks to run.
    Private Function Scripts(C As IxdaNo.Teacher_Console) As String
        Return Ui.Run(Function() String.Join(" ", C.Panel_Browser.Controls.OfType(Of CefSharp.WinForms.ChromiumWebBrowser).First.ScriptsAsked))
    End Function

    ' The console on a teacher whose Documents folder is Docs in the data folder.
    Private Function ConsoleWithDocs() As IxdaNo.Teacher_Console
        Dim C = Console(False)
        Directory.CreateDirectory(Full("Docs"))
        SetField(C, "PersoFolder", Full("Docs"))
        PageReady(C)
        Return C
    End Function

    ' Behind the access-code check, as it leaves things when it lets the exercises through: the
    ' worker's entries and task set, and the worker started as the console starts it.
    Private Shared Sub Behind(C As IxdaNo.Teacher_Console, Task As Byte, ParamArray Entries() As String)
        SetField(C, "Classes", Entries)
        SetField(C, "TaskNo", Task)
        Ui.Run(Sub()
                   C.Busy = True
                   GetType(IxdaNo.Teacher_Console).GetMethod("StartWorker", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance).Invoke(C, Nothing)
               End Sub)
    End Sub

    ' --- Jobs ---

    <Fact>
    Public Sub StartUp_ListsTheTeachersLessonsClassesAndStudents()
        Dim C = Console(False)
        Assert.Equal({"Lesson1"}, Items(C.ListBox_Perso))
        Assert.Equal({"Shared1"}, Items(C.ListBox_Common))
        Assert.Equal({"5A", "5B"}, Items(C.ListBox_Classes))
        Assert.Equal({"Annie", "Bobby"}, Items(C.ListBox_ClassList))
        Assert.Equal({"Lesson1"}, Items(C.ListBox_Class))
        Assert.True(Ui.Run(Function() C.Button_OpenClass.Enabled And C.Panel_Overlay1.Visible))
        Assert.Equal("5A", IxdaNo.Module1.SelectedClass)
    End Sub

    <Fact>
    Public Sub Quit_AsksWhileBusyAndClosesOtherwise()
        Dim C = Console()
        Dim Home As IxdaNo.Start = Ui.Run(AddressOf Ui.StartBehindTheCheck)
        Ui.Run(Sub() C.Busy = True)
        Ui.Answer("OK")
        Ui.Run(Sub() C.Button_Quit2.PerformClick())
        ' "OK" keeps working: the console stays, and so does Start, the main form.
        Assert.True(Ui.Run(Function() C.Visible And Home.Visible))
        Ui.Run(Sub() C.Busy = False)
        Ui.Run(Sub() C.Button_Quit2.PerformClick())
        Assert.True(Ui.Run(Function() C.IsDisposed Or Not C.Visible))
    End Sub

    <Fact>
    Public Sub Overlays_GoToTheClassesAndBack()
        Dim C = Console(False)
        Ui.Run(Sub() C.Button_Access.PerformClick())
        Assert.True(Ui.Run(Function() C.Panel_Overlay2.Visible And Not C.Panel_Overlay1.Visible And C.Timer_ClassList.Enabled))
        Ui.Run(Sub() C.Button_Back.PerformClick())
        Assert.True(Ui.Run(Function() C.Panel_Overlay1.Visible And Not C.Panel_Overlay2.Visible))
    End Sub

    <Fact>
    Public Sub AddClass_MakesItsFolderAndListsIt()
        Dim C = Console()
        Ui.Answer("OK", "6C") : Ui.Answer("Yes")
        Ui.Run(Sub() C.Button_AddClass.PerformClick())
        Assert.True(D.Exists(S & Year & "\classes\6C"))
        Assert.Equal("5A" & vbCrLf & "5B" & vbCrLf & "6C", D.Read(S & "teachers\Smith\" & Year & "\classes.rep"))
        Assert.Contains("6C", Items(C.ListBox_Classes))
    End Sub

    <Fact>
    Public Sub Classes_SelectShowsItsStudentsAndRightClickDeletesIt()
        Dim C = Console()
        Ui.Run(Sub()
                   C.ListBox_Classes.SelectedIndex = 1
                   Click(C.ListBox_Classes, 1)
               End Sub)
        Assert.Equal({"Chris"}, Items(C.ListBox_ClassList))
        Assert.Empty(Items(C.ListBox_Class))
        Ui.Answer("Yes")
        Ui.Run(Sub() Click(C.ListBox_Classes, 0, MouseButtons.Right))
        Assert.Equal("5B", D.Read(S & "teachers\Smith\" & Year & "\classes.rep"))
        Assert.Equal({"5B"}, Items(C.ListBox_Classes))
    End Sub

    <Fact>
    Public Sub Students_ExercisesDeletionAndPassword()
        Dim C = Console()
        Ui.Answer("close")
        Ui.Run(Sub() Click(C.ListBox_ClassList, 0))
        Dim Shown = Ui.Run(Function() IxdaNo.My.MyProject.Forms.Exercise_Viewer.ListView_Exercises.Items.Cast(Of ListViewItem).Select(Function(i) i.Text & "=" & i.SubItems(1).Text).ToArray)
        Assert.Equal({"Ex1=14.0", "Ex2=10.0"}, Shown)
        Ui.Answer(IxdaNo.Module1.GetText(179, 0, False)) : Ui.Answer("OK")
        Ui.Run(Sub() Click(C.ListBox_ClassList, 0, MouseButtons.Right))
        Assert.False(D.Exists(Ann & "user.dat"))
        Ui.Answer("Delete") : Ui.Answer("Continue")
        Ui.Run(Sub() Click(C.ListBox_ClassList, 0, MouseButtons.Right))
        Assert.False(D.Exists(Ann))
        Assert.Equal({"Bobby"}, Items(C.ListBox_ClassList))
    End Sub

    <Fact>
    Public Sub AssignLesson_DropOnTheClassWritesTheClassFileAndRecord()
        Dim C = Console()
        Ui.Run(Sub()
                   C.ListBox_Classes.SelectedIndex = 1
                   Click(C.ListBox_Classes, 1)
               End Sub)
        Drag(C.ListBox_Perso, 0, C.ListBox_Class)
        Assert.True(File.GetAttributes(Full(S & Year & "\classes\5B\Lesson1.mdc")).HasFlag(FileAttributes.ReadOnly))
        Assert.Equal(Year & vbCrLf & "Smith - 5A" & vbCrLf & "Smith - 5B", D.Read(S & "teachers\Smith\Lesson1\Lesson1.ctr"))
        Assert.Equal({"Lesson1"}, Items(C.ListBox_Class))
    End Sub

    ' Another teacher's shared exercise is binned with the administrator password, as the setup
    ' program keeps it in mediac.dat.
    <Fact>
    Public Sub Bin_DeletesAnotherTeachersSharedItemWithTheAdminPassword()
        D.Write("mediac.dat", IxdaNo.Module1.psEncrypt("admin", "ENCRYPTION_KEY_PLACEHOLDER"))
        Dim C = Console()
        Ui.Answer("Continue") : Ui.Answer("OK", "admin") : Ui.Answer("Yes")
        Drag(C.ListBox_Common, 0, C.Bin)
        Assert.Equal(0, Ui.AnswersLeft)
        Assert.False(D.Exists(S & "teachers\COMMON_RESOURCES\Shared1"))
    End Sub

    <Fact>
    Public Sub Bin_TakesALessonBackFromTheClass()
        Dim C = Console()
        Ui.Answer("Yes")
        Drag(C.ListBox_Class, 0, C.Bin)
        Assert.False(D.Exists(S & Year & "\classes\5A\Lesson1.mdc"))
        Assert.DoesNotContain("5A", D.Read(S & "teachers\Smith\Lesson1\Lesson1.ctr"))
        Assert.Empty(Items(C.ListBox_Class))
    End Sub

    <Fact>
    Public Sub CommonToPerso_CopiesTheExercise()
        Dim C = Console()
        PageReady(C)
        Drag(C.ListBox_Common, 0, C.ListBox_Perso)
        Assert.True(Ui.WaitFor(Function() Not C.Busy AndAlso C.ListBox_Perso.Items.Contains("Shared1"), 10))
        Assert.True(D.Exists(S & "teachers\Smith\Shared1\Shared1.jrd"))
    End Sub

    <Fact>
    Public Sub PersoToCommonAndOpen_AreRefusedWithoutTheAccessCode()
        Dim C = Console()
        PageReady(C)
        Ui.Answer("OK")
        Drag(C.ListBox_Perso, 0, C.ListBox_Common)
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft = 0, 5))
        Assert.False(D.Exists(S & "teachers\COMMON_RESOURCES\Lesson1"))
        Ui.Answer("OK")
        Drag(C.ListBox_Perso, 0, C.ListBox_Perso)
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft = 0, 5))
        Assert.True(Ui.Run(Function() C.Visible))
    End Sub

    <Fact>
    Public Sub Hover_ShowsTheNameBesideTheList()
        Dim C = Console()
        Ui.Run(Sub()
                   Dim R = C.ListBox_Common.GetItemRectangle(0)
                   Raise(C.ListBox_Common, "OnMouseMove", New MouseEventArgs(MouseButtons.None, 0, R.X + 2, R.Y + 2, 0))
               End Sub)
        Assert.Equal("Shared1", Ui.Run(Function() If(C.DisplayName.Visible, C.DisplayName.Text, "")))
        Ui.Run(Sub() Raise(C.ListBox_Common, "OnMouseLeave", EventArgs.Empty))
        Assert.False(Ui.Run(Function() C.DisplayName.Visible))
    End Sub

    <Fact>
    Public Sub OpenClass_MarksItOpenOnThisComputerAndClosesIt()
        Dim C = Console()
        Dim Marker As String = "machines2\PC1\English_5A.ope"
        Ui.Answer("Yes")
        Ui.Run(Sub() C.Button_OpenClass.PerformClick())
        Assert.True(File.GetAttributes(Full(Marker)).HasFlag(FileAttributes.ReadOnly))
        Assert.Equal({"5A"}, Items(C.ListBox_Open))
        Ui.Answer("Yes")
        Ui.Run(Sub() C.Button_OpenClass.PerformClick())
        Assert.False(D.Exists(Marker))
    End Sub

    <Fact>
    Public Sub Network_ShowsTheNetworkViewer()
        Dim C = Console()
        Ui.Answer("close")
        Ui.Run(Sub() C.Button_Network.PerformClick())
        Assert.Contains(IxdaNo.Module1.GetText(225, 0, False), Ui.Run(Function() IxdaNo.My.MyProject.Forms.Network_Viewer.Text))
    End Sub

    <Fact>
    Public Sub Results_ReportTheStudentsGradesAndAverage()
        Dim C = Console()
        Ui.Answer("Student") : Ui.Answer("close")
        Ui.Run(Sub() C.Button_Results.PerformClick())
        Dim Report As String = Ui.Run(Function() IxdaNo.My.MyProject.Forms.Teacher_Viewer.RichTextBox1.Text)
        Assert.Contains("Annie", Report)
        Assert.Matches("Ex1\.+14\.0", Report)
        Assert.Contains("12.0", Report)
    End Sub

    ' Blank lines and blank scores count in neither report, and a student's name too long to show
    ' whole still finds the student's file.
    <Fact>
    Public Sub Results_LeaveOutBlanksAndFindLongNames()
        D.Write(Ann & "do.hen", "x" & vbCrLf & "Ex1,14.0" & vbCrLf & vbCrLf & "Ex2," & vbCrLf & "Ex3,10.0")
        D.Write(S & Year & "\classes\5A\Zoe" & New String("L"c, 57) & "\do.hen", "x" & vbCrLf & "Ex1,16.0")
        Dim C = Console()
        Ui.Answer("Student") : Ui.Answer("close")
        Ui.Run(Sub() C.Button_Results.PerformClick())
        Dim Report As String = Ui.Run(Function() IxdaNo.My.MyProject.Forms.Teacher_Viewer.RichTextBox1.Text)
        Assert.Matches("Ex3\.+10\.0", Report)
        Assert.Contains("12.0", Report)
        Ui.Answer("Class") : Ui.Answer("close")
        Ui.Run(Sub() C.Button_Results.PerformClick())
        Report = Ui.Run(Function() IxdaNo.My.MyProject.Forms.Teacher_Viewer.RichTextBox1.Text)
        Assert.Matches("Annie\.+12\.0", Report)
        Assert.Matches("ZoeL{51}\.\.16\.0", Report)
        Assert.Contains("14.0", Report)
    End Sub

    <Fact>
    Public Sub NewProject_OpensTheAudioEditor()
        Dim C = Console()
        Ui.Answer("Audio")
        Ui.Run(Sub() C.Button_NewProject.PerformClick())
        Assert.True(Ui.Run(Function() IxdaNo.My.MyProject.Forms.Audio_Video.Visible))
        Assert.False(IxdaNo.Module1.IsVideo)
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Audio_Video = Nothing)
    End Sub

    ' The picture editor opens and the console closes behind it; Start, the main form, stays open.
    <Fact>
    Public Sub NewProject_OpensTheImageEditorAndStartStaysOpen()
        Dim Home As IxdaNo.Start = Ui.Run(AddressOf Ui.StartBehindTheCheck)
        Dim StartClosed As Boolean
        Ui.Run(Sub() AddHandler Home.FormClosed, Sub() StartClosed = True)
        Dim C = Console()
        Ui.Answer("Images")
        Ui.Run(Sub() C.Button_NewProject.PerformClick())
        Assert.True(Ui.WaitFor(Function() IxdaNo.My.MyProject.Forms.Images.Visible And Not C.Visible))
        Assert.False(Ui.Run(Function() StartClosed Or IxdaNo.Module1.Transitioning))
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Images = Nothing)
    End Sub

    <Fact>
    Public Sub Media_CopiesTheChosenFileIntoTheCommonLibrary()
        Dim C = Console(False)
        D.Write("in\Song.mp3", "x")
        Ui.Answer("Audio")
        Ui.Run(Sub() C.BeginInvoke(Sub() C.Button_Resources.PerformClick()))
        ChooseFile(Full("in\Song.mp3"))
        Assert.True(Ui.WaitFor(Function() D.Exists(S & "teachers\COMMON_RESOURCES\media_audio\Song.mp3")))
    End Sub

    ' Export lists the common exercises of every subject; each is checked before it goes, and with
    ' the check refusing nothing is left in Documents. The school's address file is written there.
    <Fact>
    Public Sub Export_StopsAtTheAccessCodeAndAddressFileIsWritten()
        Dim C = ConsoleWithDocs()
        Ui.Answer("Export")
        Ui.Run(Sub() C.BeginInvoke(Sub() C.Button_Import_Export.PerformClick()))
        Dim L = Dialog(Of IxdaNo.UserSelectList)()
        Dialog(Of IxdaNo.RequestBox)()
        Ui.Answer("OK")
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft = 0))
        Assert.True(Ui.WaitFor(Function() L.ListBox_UserSelect.Items.Count > 1))
        ' The answers are queued once the list is no longer the open dialog that would take them.
        Ui.Run(Sub()
                   L.ListBox_UserSelect.SelectedIndex = 1
                   Ui.Answer("OK") : Ui.Answer("OK") : Ui.Answer("OK")
                   L.Close()
               End Sub)
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft = 0 And Not Application.OpenForms.OfType(Of IxdaNo.RequestBox).Any))
        Assert.Contains("'Shared1',null,'School'", Scripts(C))
        Assert.Empty(Directory.GetFileSystemEntries(Full("Docs")))
        Ui.Answer("Import") : Ui.Answer("Address (adr)") : Ui.Answer("OK")
        Ui.Run(Sub() C.Button_Import_Export.PerformClick())
        Assert.Equal("School", D.Read("Docs\Branelio-Address_Files\School.adr"))
    End Sub

    ' A zip is unpacked into Documents\Imports-<date>, whose exercises are then offered for import;
    ' the access-code check refuses them here, so none reaches the common exercises.
    <Fact>
    Public Sub ImportZip_UnpacksItThenStopsAtTheAccessCode()
        Dim C = ConsoleWithDocs()
        D.Write("in\English\Shared9\Shared9.jrd", Jrd("Shared9", "Jones"))
        Using Z As New Ionic.Zip.ZipFile
            Z.AddDirectory(Full("in"))
            Z.Save(Full("Ex.zip"))
        End Using
        Ui.Answer("Import") : Ui.Answer("zip")
        Ui.Run(Sub() C.BeginInvoke(Sub() C.Button_Import_Export.PerformClick()))
        ChooseFile(Full("Ex.zip"))
        Ui.Answer("OK") : Ui.Answer("No") : Ui.Answer("All") : Ui.Answer("OK") : Ui.Answer("OK")
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft = 0 And Not C.Busy))
        Assert.True(D.Exists("Docs\Imports-" & Date.Now.ToString("yyyy-MM-dd") & "\English\Shared9\Shared9.jrd"))
        Assert.Contains("'Shared9',null,'School'", Scripts(C))
        Assert.False(D.Exists(S & "teachers\COMMON_RESOURCES\Shared9"))
    End Sub

    ' A folder holding one exercise: its name is asked about, then the check refuses it. One of a
    ' subject not here is first moved to the subject chosen in the list (lines 7 and 8, each keeping
    ' its own path); the list closed with none chosen leaves it as it is.
    <Fact>
    Public Sub ImportFolder_OfOneExerciseStopsAtTheAccessCode()
        Dim C = ConsoleWithDocs()
        D.Write("in\English\Shared9\Shared9.jrd", Jrd("Shared9", "Jones"))
        IxdaNo.Module1.OpenPersoFolder = Full("in\English\Shared9")
        Ui.Answer("Import") : Ui.Answer("Exercises") : Ui.Answer("All") : Ui.Answer("OK") : Ui.Answer("Yes") : Ui.Answer("OK")
        Ui.Run(Sub() C.BeginInvoke(Sub() C.Button_Import_Export.PerformClick()))
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft = 0 And Not Application.OpenForms.OfType(Of IxdaNo.RequestBox).Any))
        Assert.Contains("'Shared9',null,'School'", Scripts(C))
        Assert.False(D.Exists(S & "teachers\COMMON_RESOURCES\Shared9"))

        D.Write("in\German\Shared8\Shared8.jrd", Jrd("Shared8", "Jones").Replace("English,", "German,"))
        IxdaNo.Module1.OpenPersoFolder = Full("in\German\Shared8")
        For Each Chosen In {Nothing, "English"}
            Ui.Run(Sub()
                       IxdaNo.My.MyProject.Forms.UserSelectList = Nothing
                       Dim List = IxdaNo.My.MyProject.Forms.UserSelectList
                       AddHandler List.Shown, Sub()
                                                  List.ListBox_UserSelect.SelectedItem = Chosen
                                                  Raise(List.ListBox_UserSelect, "OnClick", EventArgs.Empty)
                                              End Sub
                   End Sub)
            Ui.Answer("Import") : Ui.Answer("Exercises") : Ui.Answer("All") : Ui.Answer("OK") : Ui.Answer("Yes") : Ui.Answer(IxdaNo.Module1.GetText(46, 1, False))
            If Chosen IsNot Nothing Then Ui.Answer("OK")
            Ui.Run(Sub() C.BeginInvoke(Sub() C.Button_Import_Export.PerformClick()))
            Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft = 0 And Ui.TopDialog() Is Nothing))
        Next
        Assert.Equal({"English,Jones\Shared8\Shared8.mp3", "English,School\Shared8\"}, Lines("in\German\Shared8\Shared8.jrd").Skip(7).Take(2))
    End Sub

    ' Behind the check, the worker copies the exercises to export into a staging folder, the
    ' completion points their files at this school, and a second pass zips them into Documents.
    <Fact>
    Public Sub ExportWorker_CopiesAndZipsTheCheckedExercises()
        Dim C = ConsoleWithDocs()
        Dim Dist As String = Full("Docs") & "\Dist"
        Directory.CreateDirectory(Dist)
        IxdaNo.Module1.NewFileName = Dist & ";Dist.zip"
        Ui.Answer("OK")
        Behind(C, 8, Full(S & "teachers\COMMON_RESOURCES\Shared1") & ";" & Dist & "_Temp" & ChrW(164) & "\English\Shared1;Shared1")
        Assert.True(Ui.WaitFor(Function() Not C.Busy And Ui.AnswersLeft = 0))
        Assert.False(Directory.Exists(Dist & "_Temp" & ChrW(164)))
        Using Z = Ionic.Zip.ZipFile.Read(Full("Docs\Dist\Dist.zip")), Jrd As New MemoryStream
            Z("English/Shared1/Shared1.jrd").Extract(Jrd)
            Assert.Contains("English,School\Shared1\Shared1.mp3", Text.Encoding.UTF8.GetString(Jrd.ToArray))
        End Using
    End Sub

    ' Behind the check, the worker copies the exercises to import into the common exercises; the
    ' completion shows the import report and offers to delete the source folder.
    <Fact>
    Public Sub ImportWorker_BringsTheCheckedExercisesIn()
        Dim C = Console(False)
        D.Write("in\English\Shared9\Shared9.jrd", Jrd("Shared9", "Jones"))
        SetField(C, "CaseNo", CByte(2))
        SetField(C, "FolderToDelete", Full("in\English\Shared9"))
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Exercise_Viewer.ListView_Exercises2.Items.Add(New ListViewItem({"Shared9", "English", "Yes", "School"})))
        Ui.Answer("Close") : Ui.Answer("Yes")
        Behind(C, 7, "English;" & Full("in\English\Shared9") & ";Shared9")
        Assert.True(Ui.WaitFor(Function() Not C.Busy And Ui.AnswersLeft = 0))
        Assert.True(D.Exists(S & "teachers\COMMON_RESOURCES\Shared9\Shared9.jrd"))
        Assert.Contains("Shared9", Items(C.ListBox_Common))
        Assert.False(D.Exists("in\English\Shared9"))
    End Sub

    ' The grading schemes shipped beside the program (Headings, copied to the teacher by Start)
    ' give the grading lines of a task never graded.
    <Fact>
    Public Sub ShippedSchemes_GiveTheGradingLines()
        File.Copy(Path.Combine(Application.StartupPath, "Headings", "rschemeEN.hen"), Full(S & "teachers\Smith\rscheme.hen"))
        Dim C = GradeTask("Ex1", True)
        Assert.Equal({"Pronunciation", "Fluency", "Intonation"}, Ui.Run(Function() {C.Label1.Text, C.Label2.Text, C.Label3.Text}))
    End Sub

    ' The student's exercise screen lists the tasks; a written task opens in Pad to be read and
    ' corrected (kept as .cor), then its grade is typed and saved with Button_Grade.
    <Fact>
    Public Sub StudentWork_CorrectAndGradeAWrittenTask()
        D.Write(Ann & "Ex2\Text 1.rtf", "{\rtf1 x}")
        D.Write(S & "teachers\Smith\sscheme.hen", String.Join(vbCrLf, Enumerable.Repeat("", 10)) & vbCrLf & "Spelling")
        IxdaNo.Module1.SelectedExercise = "Ex2"
        Dim C = Console()
        Ui.Run(Sub() C.Transition(5))
        Assert.Equal({"Text 1"}, Ui.Run(Function() C.ListView_WrittenWork.Items.Cast(Of ListViewItem).Select(Function(i) i.Text).ToArray))
        Dim Pad = Ui.Run(Function() IxdaNo.My.MyProject.Forms.Pad)
        Ui.Answer("OK")
        Ui.Run(Sub() C.BeginInvoke(Sub()
                                       C.ListView_WrittenWork.Items(0).Selected = True
                                       Raise(C.ListView_WrittenWork, "OnClick", EventArgs.Empty)
                                   End Sub))
        Assert.True(Ui.WaitFor(Function() Pad.Modal And Pad.Visible))
        Assert.Equal("Spelling", Ui.Run(Function() C.Label1.Text))
        Ui.Run(Sub()
                   Pad.RichTextBox1.AppendText(" corrected")
                   Pad.RichTextBox1.Modified = True
               End Sub)
        Ui.Answer("Close")
        Assert.True(Ui.WaitFor(Function() Not Pad.Visible))
        Assert.Contains("corrected", D.Read(Ann & "Ex2\Text 1.cor"))
        Ui.Run(Sub()
                   Raise(C, "OnKeyPress", New KeyPressEventArgs("1"c))
                   Raise(C, "OnKeyPress", New KeyPressEventArgs("6"c))
               End Sub)
        Assert.Equal("16", Ui.Run(Function() C.Label_Grade1.Text))
        Ui.Run(Sub() C.Button_Grade.PerformClick())
        Dim SolLines = Lines(Ann & "Ex2\sol.hen")
        Assert.Equal("r,16.0", SolLines(9))
        Assert.Equal("Spelling,16,20", SolLines(10))
        Assert.Contains("Ex2,16.0", D.Read(Ann & "do.hen"))
        Assert.True(Ui.Run(Function() C.Panel_Overlay3.Visible And C.ListView_WrittenWork.Items(0).SubItems(1).Text = "16.0"))
    End Sub

    ' A recording plays as soon as its task is opened; the waiting message goes once it plays, and
    ' going back stops it.
    <Fact>
    Public Sub Listening_PlaysTheRecordingOfTheTask()
        D.Write(S & "teachers\Smith\rscheme.hen", String.Join(vbCrLf, Enumerable.Repeat("", 10)) & vbCrLf & "Accent")
        Dim C = GradeTask("Ex1", True)
        Assert.EndsWith("Ex1\Recording 1.mp3", Ui.Run(Function() C.SoundPlayer.URL))
        Assert.True(Ui.WaitFor(Function() Not C.Label_ShowMessage.Visible))
        Ui.Run(Sub() C.Button_Back4.PerformClick())
        Assert.True(Ui.Run(Function() C.Panel_Overlay3.Visible And C.SoundPlayer.URL = "" And Not C.SoundPlayer.Visible))
    End Sub

    ' The arrows beside a grade step it by one point up to the line's maximum, and back down.
    <Fact>
    Public Sub Counters_StepTheGradeWithinItsMaximum()
        D.Write(S & "teachers\Smith\rscheme.hen", String.Join(vbCrLf, Enumerable.Repeat("", 10)) & vbCrLf & "Accent")
        Dim C = GradeTask("Ex1", True)
        Dim Press = Sub(B As Control) Raise(B, "OnMouseDown", New MouseEventArgs(MouseButtons.Left, 1, 1, 1, 0))
        Ui.Run(Sub()
                   C.Label_Grade1.Text = "19"
                   Press(C.Button_CounterUp1)
                   Press(C.Button_CounterUp1)
               End Sub)
        Assert.Equal("20", Ui.Run(Function() C.Label_Grade1.Text))
        Ui.Run(Sub() Press(C.Button_CounterDown1))
        Assert.Equal("19", Ui.Run(Function() C.Label_Grade1.Text))
    End Sub

    ' A click on a criterion renames it in the teacher's scheme; a click on its maximum changes it
    ' and saves the task's grades on the new scale.
    <Fact>
    Public Sub Scheme_RenameACriterionAndChangeItsMaximum()
        D.Write(S & "teachers\Smith\rscheme.hen", String.Join(vbCrLf, Enumerable.Repeat("", 10)) & vbCrLf & "Accent" & vbCrLf)
        Dim C = GradeTask("Ex1", True)
        Ui.Answer("OK", "Fluency")
        Ui.Run(Sub() Raise(C.Label1, "OnClick", EventArgs.Empty))
        Assert.Equal("Fluency", Lines(S & "teachers\Smith\rscheme.hen")(10))
        Ui.Run(Sub() C.Label_Grade1.Text = "5")
        Ui.Answer("OK", "10")
        Ui.Run(Sub() Raise(C.Label_Total1, "OnClick", EventArgs.Empty))
        Assert.Equal("e,10.0", Lines(Ann & "Ex1\sol.hen")(19))
        Assert.Equal("Fluency,5,10", Lines(Ann & "Ex1\sol.hen")(20))
    End Sub

    <Fact>
    Public Sub Volume_ShowsTheVolumeWindowOverTheConsole()
        Dim C = Console(False)
        Ui.Run(Sub() Raise(C.Button_Volume, "OnClick", EventArgs.Empty))
        Assert.True(Ui.Run(Function() IxdaNo.My.MyProject.Forms.Volume_Controls.Visible And IxdaNo.My.MyProject.Forms.Volume_Controls.Owner Is C))
    End Sub

    ' The help shows the English section of the console's help text; the grading screen's help
    ' shows the number pad.
    <Fact>
    Public Sub Help_ShowsTheSectionOfTheUsersLanguage()
        Dim C = Console()
        Dim Help = Ui.Run(Function() IxdaNo.My.MyProject.Forms.Help)
        Ui.Run(Sub() C.BeginInvoke(Sub() C.Button_Help.PerformClick()))
        Assert.True(Ui.WaitFor(Function() Help.Visible))
        Assert.Equal(Ui.Run(Function() C.TextBox_Help1.Text.Split("§"c)(1)), Ui.Run(Function() Help.Label_Txt.Text))
        Ui.Answer("OK")
        ' Hidden is not yet closed: the dialog's loop ends after it.
        Assert.True(Ui.WaitFor(Function() Not Help.Visible And Not Help.Modal))
        Ui.Run(Sub() C.BeginInvoke(Sub() Raise(C.Button_Help3, "OnClick", EventArgs.Empty)))
        Assert.True(Ui.WaitFor(Function() Help.Visible And Help.Panel_NumberPad.Visible))
        Ui.Answer("OK")
        Assert.True(Ui.WaitFor(Function() Not Help.Visible))
    End Sub

    <Fact>
    Public Sub HoverTips_ShowTheButtonsInstructions()
        Dim C = Console(False)
        Ui.Run(Sub() Raise(C.Button_Access, "OnMouseEnter", EventArgs.Empty))
        Assert.Equal(IxdaNo.Module1.GetText(5, 1, False), Ui.Run(Function() If(C.Instructions.Visible, C.Instructions.Text, "")))
        Ui.Run(Sub() Raise(C.Button_Access, "OnMouseLeave", EventArgs.Empty))
        Assert.False(Ui.Run(Function() C.Instructions.Visible))
    End Sub

    ' No USB drive can be had here: work out, grades in, exercises to the USB drive and the personal
    ' edition download stop at the drive check with their message, and nothing is copied.
    <Fact>
    Public Sub UsbJobs_StopWithoutADrive()
        Dim C = Console(False)
        Dim No As String = IxdaNo.Module1.GetText(180, 0, False)
        Ui.Answer(No) : Ui.Answer("OK")
        Ui.Run(Sub() Raise(C.Button_WorkOut, "OnClick", EventArgs.Empty))
        Ui.Answer("OK")
        Ui.Run(Sub() Raise(C.Button_GradesIn, "OnClick", EventArgs.Empty))
        Ui.Answer("=>USB") : Ui.Answer(No) : Ui.Answer("OK")
        Ui.Run(Sub() Raise(C.Button_Exercises, "OnClick", EventArgs.Empty))
        Ui.Answer("Win 8, Win 10") : Ui.Answer(No) : Ui.Answer("OK")
        Ui.Run(Sub() Raise(C.Button_Edition, "OnClick", EventArgs.Empty))
        Assert.Equal(0, Ui.AnswersLeft)
        ' The drive chosen by the user: a cancelled folder choice starts no work out.
        Ui.Answer(IxdaNo.Module1.GetText(190, 0, False)) : Ui.Answer(IxdaNo.Module1.GetText(7, 1, False)) : Ui.Answer("Cancel")
        Ui.Run(Sub() C.BeginInvoke(Sub() Raise(C.Button_WorkOut, "OnClick", EventArgs.Empty)))
        Assert.True(Ui.WaitFor(Function() Ui.AnswersLeft = 0))
        Threading.Thread.Sleep(1000)
        Assert.Null(Ui.Run(Function() Ui.TopDialog()))
        Assert.False(Ui.Run(Function() C.Busy))
    End Sub

    ' --- Rules the jobs rest on ---

    ' The task grade is the mean of its criteria: points scaled to /20, /10 or /30, letters and
    ' German or US grades averaged through their converter lists.
    <Theory>
    <InlineData(1, "14", "15", "14.5")>
    <InlineData(3, "7", "8", "7.5")>
    <InlineData(5, "20", "25", "22.5")>
    <InlineData(2, "B+", "A-", "B+")>
    <InlineData(4, "2", "1-", "2+")>
    <InlineData(6, "B", "A", "A-")>
    Public Sub GradeConverters_AverageEachGradingSystem(System As Byte, Grade1 As String, Grade2 As String, Mean As String)
        IxdaNo.Module1.GradeSystem = System
        D.Write(S & "teachers\Smith\sscheme.hen", String.Join(vbCrLf, Enumerable.Repeat("", 20)) & vbCrLf & "Spelling" & vbCrLf & "Style")
        D.Write(Ann & "Ex2\Text 1.rtf", "x")
        Dim C = GradeTask("Ex2")
        Ui.Run(Sub()
                   C.Label_Grade1.Text = Grade1
                   C.Label_Grade2.Text = Grade2
                   C.Button_Grade.PerformClick()
               End Sub)
        Assert.Equal("r," & Mean, Lines(Ann & "Ex2\sol.hen")(9))
        Assert.Contains("Ex2," & Mean, D.Read(Ann & "do.hen"))
    End Sub

    ' sol.hen line 0 holds the total of the task grades, do.hen line 0 the total of the exercise
    ' grades; the student's list warns when do.hen's total does not match its lines.
    <Fact>
    Public Sub Totals_OfSolHenAndDoHen()
        Dim C = GradedRecording()
        Dim SolLines = Lines(Ann & "Ex1\sol.hen")
        Assert.Equal("26", IxdaNo.Module1.psDecrypt(SolLines(0), "X1Annie"))
        Assert.Equal("e,12.0", SolLines(19))
        Dim DoLines = Lines(Ann & "do.hen")
        Assert.Equal("23", IxdaNo.Module1.psDecrypt(DoLines(0), "X1Annie"))
        Assert.Contains("Ex1,13.0", DoLines)
        ' A do.hen whose total was changed by hand is reported.
        D.Write(Ann & "do.hen", IxdaNo.Module1.psEncrypt("30.0", "X1Annie") & vbCrLf & "Ex1,14.0" & vbCrLf & "Ex2,10.0")
        Ui.Answer("OK") : Ui.Answer("close")
        Ui.Run(Sub()
                   C.Panel_Overlay3.Hide()
                   Click(C.ListBox_ClassList, 0)
               End Sub)
        Assert.Equal(0, Ui.AnswersLeft)
    End Sub

    ' A name shorter than five letters keys the total of do.hen with the fixed key: once a task is
    ' graded in the console, the student's list opens without the warning of a changed total.
    <Fact>
    Public Sub Totals_OfAShortNameOpenWithoutTheWarning()
        Directory.Move(Full(Ann), Full(S & Year & "\classes\5A\Amy"))
        Dim C = GradedRecording()
        Ui.Answer("close")
        Ui.Run(Sub()
                   C.Panel_Overlay3.Hide()
                   Click(C.ListBox_ClassList, 0)
               End Sub)
        Assert.Equal(0, Ui.AnswersLeft)
        Assert.Equal("Amy - " & IxdaNo.Module1.GetText(425, 0, False), Ui.Run(Function() IxdaNo.My.MyProject.Forms.Exercise_Viewer.Text))
    End Sub

    ' The first class of a new school year makes the teacher's year folder and deletes last year's;
    ' a class name already used this year (by any teacher) is refused.
    <Fact>
    Public Sub ClassFolders_AndTheYearRollOver()
        Directory.Delete(Full(S & "teachers\Smith\" & Year), True)
        D.Write(S & "teachers\Smith\2023_24\classes.rep", "4A")
        Dim C = Console()
        Ui.Answer("OK", "5A") : Ui.Answer("Yes") : Ui.Answer("OK")
        Ui.Run(Sub() C.Button_AddClass.PerformClick())
        Assert.Equal(0, Ui.AnswersLeft)
        Assert.False(D.Exists(S & "teachers\Smith\" & Year & "\classes.rep"))
        Ui.Answer("OK", "6C") : Ui.Answer("Yes")
        Ui.Run(Sub() C.Button_AddClass.PerformClick())
        Assert.Equal("6C", D.Read(S & "teachers\Smith\" & Year & "\classes.rep"))
        Assert.False(D.Exists(S & "teachers\Smith\2023_24"))
        Assert.True(D.Exists(S & Year & "\classes\6C"))
    End Sub

    ' Only personal lessons go to a class; a class lesson goes nowhere but the bin; a personal
    ' lesson another teacher uses this year stays out of the bin.
    <Fact>
    Public Sub DragAndDrop_ProvenanceRules()
        Dim C = Console()
        Ui.Answer("OK")
        Drag(C.ListBox_Common, 0, C.ListBox_Class)
        Assert.Equal(0, Ui.AnswersLeft)
        Drag(C.ListBox_Class, 0, C.ListBox_Class)
        Drag(C.ListBox_Class, 0, C.ListBox_Common)
        Assert.Equal({"Lesson1"}, Items(C.ListBox_Class))
        Assert.Equal({"Shared1"}, Items(C.ListBox_Common))
        Assert.False(D.Exists(S & Year & "\classes\5A\Shared1.mdc"))
        D.Write(S & "teachers\Smith\Lesson1\Lesson1.ctr", Year & vbCrLf & "Smith - 5A" & vbCrLf & "Jones - 6B")
        Ui.Answer("OK")
        Drag(C.ListBox_Perso, 0, C.Bin)
        Assert.Equal(0, Ui.AnswersLeft)
        Assert.True(D.Exists(S & "teachers\Smith\Lesson1\Lesson1.jrd"))
    End Sub

    ' The first recording of Ex1 graded 12 on the grading screen (criterion Accent).
    Private Function GradedRecording() As IxdaNo.Teacher_Console
        D.Write(S & "teachers\Smith\rscheme.hen", String.Join(vbCrLf, Enumerable.Repeat("", 10)) & vbCrLf & "Accent")
        Dim C = GradeTask("Ex1", True)
        Ui.Run(Sub()
                   C.Label_Grade1.Text = "12"
                   C.Button_Grade.PerformClick()
               End Sub)
        Return C
    End Function

    ' Opens the console on the grading screen of the first task of Annie's exercise, once the task
    ' has been read (Pad closed) or listened to.
    Private Function GradeTask(Exercise As String, Optional Recording As Boolean = False) As IxdaNo.Teacher_Console
        IxdaNo.Module1.SelectedExercise = Exercise
        D.Write(S & "teachers\Smith\NoShow.dat", "marker")
        Dim C = Console()
        Ui.Run(Sub() C.Transition(5))
        If Not Recording Then Ui.Answer("Close")
        Ui.Run(Sub() C.BeginInvoke(Sub()
                                       Dim List As ListView = If(Recording, C.ListView_Recordings, C.ListView_WrittenWork)
                                       List.Items(0).Selected = True
                                       Raise(List, "OnClick", EventArgs.Empty)
                                   End Sub))
        Assert.True(Ui.WaitFor(Function() C.Panel_Overlay4.Visible And Not C.Timer_Play_Display.Enabled And Ui.AnswersLeft = 0 And Not IxdaNo.My.MyProject.Forms.Pad.Visible))
        Return C
    End Function

End Class
