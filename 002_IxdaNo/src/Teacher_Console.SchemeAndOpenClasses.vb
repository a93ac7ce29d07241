' Handles teacher-console actions: editing marking-scheme labels and their totals, opening or
' closing a class on this computer, refreshing the open-class and student lists, and reading
' grades in from a removable drive. Label edits rewrite a line-based scheme file in the teacher's
' folder. A class counts as open while an empty read-only ".ope" marker named language_class
' exists in this computer's machines2 folder, and GetOpenClasses rebuilds ListBox_Open from those
' markers. Timer_ClassList polls getClassList only while Panel_Overlay2 is visible. LookOnUSB sets
' Drive_Name before GradesIn reads from it, and GradesIn leaves the chosen classes in Classes
' before starting the worker with TaskNo 4.
Imports System.ComponentModel
Imports System.IO
Imports System.Text
Imports CefSharp

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Root of the chosen removable drive, such as "E:\", so folder names can be appended directly;
    ''' LookOnUSB sets it and GradesIn builds every path from it.
    ''' </summary>
    Dim Drive_Name As String

    ''' <summary>
    ''' GradesIn sets this to 4 just before StartWorker.
    ''' </summary>
    Dim TaskNo As Byte

    ''' <summary>
    ''' Shared click handler for Label1 to Label9; the digit at the end of the label's name picks
    ''' both its panel and its line in the scheme file.
    ''' </summary>
    Private Sub Shared_Label_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Label1.Click, Label2.Click, Label3.Click, Label4.Click, Label5.Click, Label6.Click,
        Label7.Click, Label8.Click, Label9.Click
        ' The hand cursor marks a label as editable; with any other cursor the click does nothing.
        If sender.Cursor = System.Windows.Forms.Cursors.Hand Then
            Dim OriginalText As String = sender.Text
            Dim Name As String = sender.Name
            ' Only the last character is read, so the scheme uses exactly labels 1 to 9; "Label7"
            ' gives N = 7.
            Dim N As Integer = CInt(Name.Substring(Name.Length - 1, 1))
            Dim response As String = ShowAsk(GetText(471, 0, False), GetText(334, 0, False), OriginalText,
                                             False, False)
            ' A String compared with Nothing is also equal to "", so an empty answer is treated
            ' like Cancel: the old text is restored and no file is written.
            If response = Nothing Or response = "Cancel" Then
                sender.Text = OriginalText
                Exit Sub
            Else
                sender.Text = response
            End If
            Dim TheFile As String = ""
            ' When Button_DisplayText is visible the edit goes to sscheme.hen, otherwise to
            ' rscheme.hen, both in the teacher's folder.
            If Button_DisplayText.Visible Then
                TheFile = saverep & language & "\teachers\" & teacher & "\sscheme.hen"
            Else
                TheFile = saverep & language & "\teachers\" & teacher & "\rscheme.hen"
            End If
            Dim M() As String
            ' TheNewText has 101 slots, 0 to 100; the file's lines are copied into it, and any
            ' lines past index 100 throw inside the Try and are dropped.
            Dim TheNewText(100) As String
            If File.Exists(TheFile) = True Then
                Dim thecontents As String = ReadThisFile(TheFile)
                If Not thecontents = Nothing Then
                    M = thecontents.Split(Chr(10))
                Else
                    ReDim M(100)
                End If
            Else
                ReDim M(100)
            End If
            For x As Integer = 0 To M.Length - 1
                Try
                    TheNewText(x) = M(x)
                Catch ex As Exception

                End Try
            Next
            ' Each scheme page takes ten lines, and label N goes to slot LineNumber + N: with
            ' CurrentLineTotal = 2 and N = 3 the slot is 19 + 3 = 22. The result must stay within
            ' 0 to 100 to fit TheNewText.
            Dim LineNumber As Integer = (CurrentLineTotal * 10) - 1
            ' Controls.Find searches nested controls; PanelN must exist and contain LabelN, whose
            ' text (just set above) is read back from there into the slot.
            Dim Mo() As Control = Controls.Find("Panel" & N, True)
            For Each LabelCtl As Control In Mo(0).Controls
                If LabelCtl.Name = "Label" & N Then
                    TheNewText(LineNumber + N) = LabelCtl.Text
                End If
            Next

            ' The file is rebuilt with all 101 slots, each trimmed, so a carriage return left by
            ' splitting on Chr(10) is removed too.
            Dim MySpace_Builder As New StringBuilder
            ' Slots still Nothing are written as empty lines, so every slot keeps its position.
            For x As Integer = 0 To TheNewText.Length - 1
                Try
                    MySpace_Builder.AppendLine(If(TheNewText(x), "").Trim)
                Catch ex As Exception

                End Try
            Next
            WriteThisFile(TheFile, MySpace_Builder.ToString, False)
        End If
    End Sub
    ''' <summary>
    ''' Shared click handler for Label_Total1 to Label_Total9, whose text is "/" followed by the
    ''' total.
    ''' </summary>
    Private Sub Shared_Label_Total_Click(ByVal sender As Object, ByVal e As EventArgs) _
        Handles Label_Total1.Click, Label_Total2.Click, Label_Total3.Click, Label_Total4.Click, Label_Total5.Click,
                Label_Total6.Click, Label_Total7.Click, Label_Total8.Click, Label_Total9.Click
        If sender.Cursor = System.Windows.Forms.Cursors.Hand Then
            Dim TotalText As String = sender.Text
            ' The first character is skipped, so "/20" gives 20, which becomes the default answer
            ' in the prompt.
            Dim Totalvalue As Integer = CInt(TotalText.Substring(1, TotalText.Length - 1))
            Dim Name As String = sender.Name
            Dim N As Integer = CInt(Name.Substring(Name.Length - 1, 1))
            Dim StringNumber As String = "" : Dim Completed As Boolean = False
            ' The prompt repeats, with a beep, until a valid number is entered or the prompt is
            ' cancelled; both ways out leave the loop.
            While Completed = False
                StringNumber = ShowAsk(GetText(472, 0, False), GetText(334, 0, False),
                                       CStr(Totalvalue), False, False)
                If StringNumber = Nothing Or StringNumber = "Cancel" Then
                    sender.Text = TotalText
                    Exit Sub
                Else
                    If IsNumeric(StringNumber) = False Then
                        Completed = False
                        Beep()
                    Else
                        ' Non-whole values and anything outside 1 to 99, such as 0 or 100, beep
                        ' and ask again.
                        If IsWhole(StringNumber) = False Or CDbl(StringNumber) < 1 Or
                           CDbl(StringNumber) > 99 Then
                            Completed = False
                            Beep()
                        Else
                            sender.Text = "/" & StringNumber
                            Completed = True
                        End If
                    End If
                End If
            End While
            ' Runs only after a valid total has been shown, never on Cancel.
            UpdateGradesFile()
        End If
    End Sub
    ''' <summary>
    ''' Acts as a toggle: a class already listed in ListBox_Open is closed by deleting its marker
    ''' file, otherwise it is opened by creating one.
    ''' </summary>
    Private Sub Button_OpenClass_Click(sender As Object, e As EventArgs) Handles Button_OpenClass.Click
        If Not SelectedClass = Nothing Then
            Dim index As Integer
            ' FindStringExact matches the whole name, ignoring case.
            index = ListBox_Open.FindStringExact(SelectedClass)
            If index <> -1 Then
                Dim Q As String = GetText(192, 1, False)
                Q = Q.Replace("$", SelectedClass)
                Dim response As String = ShowRequest(Q, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                If response = GetText(190, 0, False) Then
                    If File.Exists(saverep & "machines2\" & ComputerName & "\" & language & "_" & SelectedClass &
                                   ".ope") = True Then
                        ' The marker is created read-only, and File.Delete throws on read-only
                        ' files, so the attribute is cleared first.
                        File.SetAttributes(
                            saverep & "machines2\" & ComputerName & "\" & language & "_" & SelectedClass & ".ope",
                            FileAttributes.Normal)
                        File.Delete(saverep & "machines2\" & ComputerName & "\" & language & "_" & SelectedClass &
                                    ".ope")
                        ' The list entry is removed only when the marker existed; if the file was
                        ' already gone, the list is left as it is.
                        ListBox_Open.Items.RemoveAt(index)
                        PlayBinned()
                    End If
                End If
            Else
                ' A class that no lesson was given to (ListBox_Class empty) is never opened.
                If ListBox_Class.Items.Count = 0 Then
                    Dim M As String = GetText(26, 0, False)
                    M = M.Replace("$", SelectedClass)
                    Beep()
                    ShowRequest(M, "&OK", "", "", False, 0)
                Else
                    Dim M As String = GetText(192, 0, False)
                    M = M.Replace("$", SelectedClass)
                    Dim response As String = ShowRequest(M, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                    If response = GetText(190, 0, False) Then
                        ' Disabled while the marker is being written so repeated clicks cannot
                        ' start another attempt; both outcomes below enable it again.
                        Button_OpenClass.Enabled = False
                        Dim Counter As Byte
                        Dim complete As Boolean
                        ' Up to ten attempts: Counter goes 1 to 10, and the loop stops once it
                        ' passes 9 or an attempt completes. Any exception from the delete, the
                        ' write or the attribute change simply moves on to the next attempt at
                        ' once.
                        While Not (complete Or Counter > 9)
                            Counter = Counter + CByte(1)
                            Try
                                If File.Exists(saverep & "machines2\" & ComputerName & "\" & language & "_" &
                                               SelectedClass & ".ope") = True _
                                    Then
                                    File.SetAttributes(
                                        saverep & "machines2\" & ComputerName & "\" & language & "_" & SelectedClass &
                                        ".ope", FileAttributes.Normal)
                                    File.Delete(saverep & "machines2\" & ComputerName & "\" & language & "_" &
                                                SelectedClass &
                                                ".ope")
                                End If
                                ' An old marker is deleted first, then an empty one is written and
                                ' made read-only.
                                WriteThisFile(
                                    saverep & "machines2\" & ComputerName & "\" & language & "_" & SelectedClass &
                                    ".ope", Nothing, False)
                                File.SetAttributes(
                                    saverep & "machines2\" & ComputerName & "\" & language & "_" & SelectedClass &
                                    ".ope", FileAttributes.ReadOnly)
                                complete = True
                            Catch ex As Exception

                            End Try
                        End While
                        ' After ten failed attempts a message is shown; on success ListBox_Open is
                        ' refreshed from the marker files.
                        If Not complete Then
                            ShowRequest(GetText(126, 0, False), "", "", "", False, 0)
                            Button_OpenClass.Enabled = True
                        Else
                            PlayOnList()
                            GetOpenClasses()
                            Button_OpenClass.Enabled = True
                        End If
                    End If
                End If
            End If
        End If
    End Sub
    ''' <summary>
    ''' The list is rebuilt only when at least one marker exists and the marker count differs from
    ''' the list count, so a change that keeps the count equal is not picked up here.
    ''' </summary>
    Private Sub GetOpenClasses()
        Dim f As String() = Directory.GetFiles(saverep & "machines2\" & ComputerName, "*.ope")
        If Not f.Length = 0 And Not f.Length = ListBox_Open.Items.Count Then
            ListBox_Open.SuspendLayout()
            ListBox_Open.Items.Clear()
            Dim g As String()
            Dim bytefile As String = ""
            For count As Integer = 0 To f.Length - 1
                bytefile = Path.GetFileNameWithoutExtension(f(count))
                bytefile = bytefile.Trim
                ' Marker names have the form language_class, and the piece after the first
                ' underscore is listed: "en_7B" gives "7B". Each name must contain an underscore.
                g = bytefile.Split(CChar("_"))
                bytefile = g(1).Trim
                ListBox_Open.Items.Add(bytefile)
            Next
            ListBox_Open.ResumeLayout()
        End If
    End Sub
    ''' <summary>
    ''' Lists the student folders of TheClass for CurrentYear, selects the first and sets Student to
    ''' it.
    ''' </summary>
    Public Sub getClassList(ByVal TheClass As String)
        Try
            Dim g As String() =
                    Directory.GetDirectories(
                        saverep & language & "\" & CurrentYear & "\classes\" & TheClass)
            ' And binds tighter than Or: the list is rebuilt when ClassChanged is set and folders
            ' exist, or whenever the folder count differs from the list count. With ClassChanged
            ' False and five folders against five items, nothing changes.
            If (Not g.Length = 0 And ClassChanged = True) Or Not g.Length = ListBox_ClassList.Items.Count Then
                ClassChanged = False
                ListBox_ClassList.Items.Clear()
                Dim bytefile As String = ""
                For count As Integer = 0 To g.Length - 1
                    bytefile = g(count).Trim
                    ListBox_ClassList.Items.Add(Path.GetFileName(bytefile))
                Next
                If ListBox_ClassList.Items.Count > 0 Then
                    ListBox_ClassList.SelectedIndex = 0
                    Student = CStr(ListBox_ClassList.SelectedItem)
                End If
            End If
        Catch ex As Exception
            ' Any other failure, such as a missing class folder, is ignored and the next timer
            ' tick tries again; only when saverep itself is gone does the timer stop and the
            ' application close.
            If Directory.Exists(saverep) = False Then
                Timer_ClassList.Stop()
                ShowRequest(GetText(447, 0, False), "&OK", "", "", False, 0)
                Try
                    Start.Close()
                    Application.Exit()
                Catch ex1 As Exception

                End Try
            End If
        End Try
    End Sub
    ''' <summary>
    ''' Student-list polling runs only while Panel_Overlay2 is shown.
    ''' </summary>
    Private Sub Panel_Overlay2_VisibleChanged(sender As Object, e As EventArgs) _
        Handles Panel_Overlay2.VisibleChanged
        If Panel_Overlay2.Visible = True Then
            Timer_ClassList.Enabled = True
        Else
            Timer_ClassList.Enabled = False
        End If
    End Sub

    ''' <summary>
    ''' Ticks are skipped while SelectedClass is Nothing or empty.
    ''' </summary>
    Private Sub Timer_ClassList_Tick(sender As Object, e As EventArgs) Handles Timer_ClassList.Tick
        If Not SelectedClass = Nothing Then
            getClassList(SelectedClass)
        End If
    End Sub

    ''' <summary>
    ''' Lists every ready removable drive with more than 1474560 bytes free in UserSelectList, then
    ''' reads grades or exercises from a drive that holds a Branelio folder.
    ''' </summary>
    Private Sub LookOnUSB(ByVal Grades As Boolean)
        Reminder_Shadow.Hide()
        Panel_Reminder.Hide()
        UserSelectList.ListBox_UserSelect.Items.Clear()
        Dim FoundADrive As Boolean
        Dim foundABranelio As Boolean
        Dim BranelioDrive As String = ""
        For Each drive As DriveInfo In DriveInfo.GetDrives
            If drive.DriveType = DriveType.Removable And drive.IsReady = True Then
                If drive.AvailableFreeSpace > 1474560 Then
                    Try
                        FoundADrive = True
                        Drive_Name = drive.Name
                        ' Keeps the root, for example "E:\", so "Branelio" can be appended
                        ' directly.
                        Drive_Name = Drive_Name.Substring(0, 3)
                        UserSelectList.ListBox_UserSelect.Items.Add(Drive_Name)
                        If Directory.Exists(Drive_Name & "Branelio") Then
                            foundABranelio = True
                            BranelioDrive = Drive_Name
                        End If
                    Catch ex As Exception
                    End Try
                End If
            End If
        Next

        If foundABranelio = False Then
            ShowRequest(GetText(287, 0, False), "&OK", "", "", False, 0)
        Else
            ' Drive_Name is set to the last qualifying drive that has the Branelio folder, and the
            ' steps below use that drive.
            Drive_Name = BranelioDrive
            ' The Branelio folder must also contain a folder for this teacher before
            ' CheckUSBDirectories runs and the Grades flag chooses GradesIn or ExercisesIn.
            If Directory.Exists(Drive_Name & "Branelio\" & teacher) Then
                CheckUSBDirectories()
                If Grades Then
                    GradesIn()
                Else
                    ExercisesIn()
                End If
            Else
                ShowRequest(GetText(288, 0, False), "&OK", "", "", False, 0)
            End If
        End If
    End Sub
    ''' <summary>
    ''' Scans Branelio\teacher\language\CurrentYear on the drive, down through class letter, class
    ''' and student folders, for any sol.hen. If one is found the user picks class letters, and
    ''' after confirmation those letters replace Classes and the background worker is started.
    ''' </summary>
    Private Sub GradesIn()
        Me.Cursor = Cursors.WaitCursor
        Button_GradesIn.Cursor = Cursors.WaitCursor
        ' Classes is shared: here it holds full paths of the year's class-letter folders, and
        ' further down it is replaced by the selected names.
        Classes =
            Directory.GetDirectories(
                Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear)
        Dim ClassLetter As String
        Dim ClassName As String
        Dim FoundSolutionFile As Boolean
        Dim Pcode() As String
        For count As Integer = 0 To Classes.Length - 1
            ClassLetter = Path.GetFileName(Classes(count))
            Pcode =
                Directory.GetDirectories(
                    Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & ClassLetter)
            For count2 As Integer = 0 To Pcode.Length - 1
                ClassName = Path.GetFileName(Pcode(count2))
                Dim g As String() =
                        Directory.GetDirectories(
                            Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & ClassLetter &
                            "\" & ClassName)
                ' The scan goes on through every folder even after a sol.hen is found; the flag
                ' only records that at least one exists.
                For count3 As Integer = 0 To g.Length - 1
                    Dim StudentName As String = Path.GetFileName(g(count3))
                    If File.Exists(
                        Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & ClassLetter &
                        "\" & ClassName & "\" & StudentName &
                        "\sol.hen") =
                        True Then
                        FoundSolutionFile = True
                    End If

                Next
            Next
        Next

        ' Normal cursors come back before the selection dialog opens.
        Me.Cursor = Cursors.Default
        Button_GradesIn.Cursor = Cursors.Hand
        If FoundSolutionFile = True Then
            UserSelectList.ListBox_UserSelect.Items.Clear()
            For count As Integer = 0 To Classes.Length - 1
                ClassLetter = Path.GetFileName(Classes(count).Trim)
                UserSelectList.ListBox_UserSelect.Items.Add(ClassLetter)
            Next
            UserSelectList.Text = GetText(474, 0, False)
            UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
            UserSelectList.TextBox_Request.Text = GetText(475, 0, False)
            ' Cleared before the dialog so that only the classes chosen in it are read afterwards.
            ListBox_Spare.Items.Clear()
            UserSelectList.ShowDialog()
            If ListBox_Spare.Items.Count > 0 Then
                Dim response As String = ShowRequest(GetText(4, 0, False), GetText(90, 0, False), GetText(334, 0, False),
                                                     "",
                                                     False, 0)
                ' Any answer other than the confirming button leaves without starting the worker.
                If Not response = GetText(90, 0, False) Then
                    Exit Sub
                End If
                ReDim Classes(0 To ListBox_Spare.Items.Count - 1)

                For N As Integer = 0 To ListBox_Spare.Items.Count - 1
                    Classes(N) = ListBox_Spare.Items(N).Trim
                Next
                ' While Busy is True, Button_WorkOut only beeps.
                Busy = True
                Button_GradesIn.Cursor = Cursors.WaitCursor
                Me.Cursor = Cursors.WaitCursor
                TaskNo = 4
                StartWorker()
            End If
        Else
            ShowRequest(GetText(476, 0, False), "&OK", "", "", False, 0)
        End If
    End Sub
    ''' <summary>
    ''' PrepareUSB's result decides the path: 3 stops here, 0 or 1 goes to GetUSBFolder, and any
    ''' other value goes to UserFindUSB.
    ''' </summary>
    Private Sub Button_WorkOut_Click(sender As Object, e As EventArgs) Handles Button_WorkOut.Click
        If Busy = False Then
            Dim response As Byte = PrepareUSB()
            If response = 3 Then Exit Sub
            If response = 1 Or response = 0 Then
                GetUSBFolder(1)
            Else
                UserFindUSB(1)
            End If
        Else
            Beep()
        End If
    End Sub


End Class
