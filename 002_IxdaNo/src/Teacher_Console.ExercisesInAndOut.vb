' Moves exercise folders between four places: a teacher's own area under saverep, the shared
' COMMON_RESOURCES area, a preps folder under Drive_Name, and zip packages for export or import.
' Click handlers, ExercisesIn and ExercisesOut gather choices into form-level fields such as
' FileOut, Name2, Classes and TaskNo, then call StartWorker; BackgroundWorker1_RunWorkerCompleted
' reads TaskNo to finish the job. RewriteFile renames a .jrd descriptor using CheckCode and
' CreateCode, which run JavaScript in the embedded CefSharp Browser. The import functions fill
' Classes with "language;source path;target name" entries before StartImport, the same layout the
' TaskNo 7 branch parses. These shared fields must be set before StartWorker is called.
Imports CefSharp
Imports System.IO
Imports System.Text
Imports System.Web

Partial Public Class Teacher_Console
    Inherits Form

    ''' <summary>
    ''' Handles the personal-exercise button according to Provenance. With 2, the selected exercise
    ''' in the teacher's folder is opened, or renamed when NameChange is set. With 1, the exercise
    ''' named by FileOut is handed to the worker with TaskNo 1, once any clash with an existing
    ''' personal folder of that name has been resolved. Any other Provenance value only beeps. The
    ''' clash answer decides Name2, which the TaskNo 1 completion branch reads: a non-empty Name2
    ''' makes it rewrite the descriptor under that new folder name.
    ''' </summary>
    Private Async Sub Button_Delete_Ex_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Invite, Answer As String
        Dim SelectedFile, Existing, ExToDelete, FileToDelete, FoundName As String
        Dim ExDirectory As String
        Dim FoundCode As Object
        ' Result is a Byte while CheckCode returns a String, so the awaited text is converted
        ' implicitly; text that is not a whole number from 0 to 255 makes that conversion throw.
        Dim Result As Byte

        If Provenance = 2 Then
            SelectedFile = FileInDirectory(saverep & language & "\teachers\" & teacher & "\" & FileOut)
            ' The flag is cleared before the rename so it acts only once: the next click on the
            ' same button opens the exercise instead of renaming it again.
            If NameChange Then
                NameChange = False
                ChangeExerciseName(SelectedFile)
                Exit Sub
            End If
            OpenExercise(SelectedFile)
        ElseIf Provenance = 1 Then
            ' FileOut may carry an extension, so only its base name is used, both as the folder to
            ' look for in the teacher's area and as the name shown in the prompt.
            ExToDelete = Path.GetFileNameWithoutExtension(FileOut)
            ExDirectory = saverep & language & "\teachers\" & teacher & "\" & ExToDelete
            Existing = ""
            If Directory.Exists(ExDirectory) Then
                Invite = GetText(163, 0, False)
                Invite = Invite.Replace("$", ExToDelete)
                Answer = ShowRequest(Invite, GetText(220, 0, False), GetText(221, 0, False), GetText(334, 0, False), False, 0)
                ' The prompt offers three captions. A closed dialog (Nothing), the third caption
                ' or the literal "Cancel" all leave without touching anything, so only the first
                ' and second captions reach the branches below.
                If Answer = Nothing Or Answer = GetText(334, 0, False) Or Answer = "Cancel" Then
                    Exit Sub
                End If
                If Answer = GetText(220, 0, False) Then
                    ' First caption: the existing personal copy is discarded, its descriptor first
                    ' and then its whole folder through DeleteExercise, so the incoming exercise
                    ' can use the same name.
                    Existing = saverep & language & "\teachers\" & teacher & "\" & ExToDelete & "\" & ExToDelete & ".jrd"
                    If File.Exists(Existing) Then
                        ' File.Delete throws on a read-only file, and RewriteFile writes
                        ' descriptors read-only, so the attribute is reset to Normal before each
                        ' delete here and in the rest of the form.
                        File.SetAttributes(Existing, FileAttributes.Normal)
                        File.Delete(Existing)
                    End If
                    DeleteExercise(saverep & language & "\teachers\" & teacher & "\" & ExToDelete)
                ElseIf Answer = GetText(221, 0, False) Then
                    ' Second caption: the code of the shared copy is checked before a new name is
                    ' asked for. A result above 1 shows a message and stops; 0 or 1 go on to
                    ' NewName, whose answer, kept in Name2, tells the completion handler to
                    ' rename.
                    Existing = saverep & language & "\teachers\COMMON_RESOURCES\" & ExToDelete & "\" & ExToDelete & ".jrd"
                    FoundCode = GetCode(Existing)
                    FileToDelete = Path.GetFileNameWithoutExtension(Existing)
                    Result = Await CheckCode(CStr(FoundCode), FileToDelete)
                    If Result > 1 Then
                        ShowRequest(GetText(24, 1, False), "", "", "", False, 0)
                        Exit Sub
                    End If
                    Name2 = NewName(saverep & language & "\teachers\" & teacher, ExToDelete, False)
                    If Name2 = "Cancel" Or Name2 = Nothing Then
                        Exit Sub
                    End If
                End If
            Else
                ' No clash: Name2 is cleared so the TaskNo 1 completion branch only refreshes the
                ' personal list instead of rewriting a descriptor.
                Name2 = Nothing
            End If
            FoundName = saverep & language & "\teachers\COMMON_RESOURCES\" & ExToDelete
            ' Thumbs.db is the Windows thumbnail cache and may carry hidden or read-only
            ' attributes. It is removed from the shared source folder before the worker runs, with
            ' its attributes reset first so the delete does not throw.
            If File.Exists(FoundName & "\Thumbs.db") Then
                File.SetAttributes(FoundName & "\Thumbs.db", FileAttributes.Normal)
                File.Delete((FoundName & "\Thumbs.db"))
            End If
            ' Busy and the wait cursors stay on until BackgroundWorker1_RunWorkerCompleted clears
            ' them; TaskNo 1 selects the branch that handler runs.
            Busy = True
            Cursor = Cursors.WaitCursor
            ListBox_Perso.Cursor = Cursors.WaitCursor
            TaskNo = 1
            StartWorker()
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Publishes an exercise from the teacher's folder into COMMON_RESOURCES through the worker
    ''' with TaskNo 2. It does nothing while Busy and only beeps unless Provenance is 2. The
    ''' exercise's code must pass CheckCode; a result of 0 refuses. A shared folder with the same
    ''' name brings up the three-way prompt. Otherwise Name2 is set to FileOut, so the completion
    ''' branch rewrites the published descriptor under the same name.
    ''' </summary>
    Private Async Sub Button_Delete_Resource_Click(ByVal sender As Object, ByVal e As EventArgs)
        Dim Invite, StrFound, Answer As String
        Dim ExDirectory, ImportsFolder, FileToDelete, Existing, ExToDelete As String
        ' Result is a String here, so the comparison with 0 below works by numeric conversion of
        ' the returned text.
        Dim FoundCode, Result As String

        If Busy Then
            Exit Sub
        End If

        If Provenance = 2 Then
            ExDirectory = saverep & language & "\teachers\" & teacher & "\" & FileOut
            If File.Exists(ExDirectory & "\Thumbs.db") Then
                File.SetAttributes(ExDirectory & "\Thumbs.db", FileAttributes.Normal)
                File.Delete(ExDirectory & "\Thumbs.db")
            End If
            ' FileInDirectory gives the descriptor inside the exercise folder, and its code is
            ' checked under the folder name FileOut.
            FoundCode = GetCode(FileInDirectory(ExDirectory))
            Result = Await CheckCode(FoundCode, FileOut)
            If Result = 0 Then
                ShowRequest(GetText(535, 0, False), "&OK", "", "", False, 0)
                Exit Sub
            End If
            ImportsFolder = saverep & language & "\teachers\COMMON_RESOURCES\" & FileOut
            If Directory.Exists(ImportsFolder) Then
                Invite = GetText(163, 0, False)
                Invite = Invite.Replace("$", ExDirectory)
                Answer = ShowRequest(Invite, GetText(220, 0, False), GetText(221, 0, False), GetText(334, 0, False), False, 0)
                If Answer = Nothing Or Answer = GetText(334, 0, False) Or Answer = "Cancel" Then
                    Exit Sub
                ElseIf Answer = GetText(220, 0, False) Then
                    FileToDelete = saverep & language & "\teachers\COMMON_RESOURCES\" & FileOut & "\" & FileOut & ".jrd"
                    StrFound = ReadThisFile(FileToDelete)
                    ' RewriteFile in mode 1 with a code state below 2 writes path lines of the
                    ' form language,teacher\name\, so teacher & "\" appearing in the shared
                    ' descriptor marks a copy this teacher published. When it is missing, the copy
                    ' is not deleted: the user may only pick a new shared name, and any other
                    ' answer ends the handler.
                    If InStr(StrFound, teacher & "\") = 0 Then
                        Answer = ShowRequest(GetText(449, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                        If Answer = GetText(190, 0, False) Then
                            Name2 = NewName(saverep & language & "\teachers\COMMON_RESOURCES", FileOut, False)
                            If Name2 = "Cancel" Or Name2 = Nothing Then
                                Exit Sub
                            End If
                        Else
                            Exit Sub
                        End If
                    Else
                        If File.Exists(FileToDelete) Then
                            File.SetAttributes(FileToDelete, FileAttributes.Normal)
                            File.Delete(FileToDelete)
                        End If
                        ' The teacher owns the shared copy, so its read-only descriptor and then
                        ' its folder are removed before the new publication takes their place.
                        DeleteExercise(saverep & language & "\teachers\COMMON_RESOURCES\" & FileOut)
                    End If
                ElseIf Answer = GetText(221, 0, False) Then
                    Existing = FileInDirectory(saverep & language & "\teachers\" & teacher & "\" & FileOut)
                    ExToDelete = Path.GetFileNameWithoutExtension(Existing)
                    ' Second caption: a fresh name inside COMMON_RESOURCES is requested and left
                    ' in Name2 for the TaskNo 2 completion branch; cancelling abandons the
                    ' publication.
                    Name2 = NewName(saverep & language & "\teachers\COMMON_RESOURCES", FileOut, False)
                    If Name2 = "Cancel" Or Name2 = Nothing Then
                        Exit Sub
                    End If
                End If
            Else
                Name2 = FileOut
            End If
            ' TaskNo 2 routes the completion to the COMMON_RESOURCES branch, which removes the
            ' .ctr file and rewrites the descriptor in mode 1.
            Busy = True
            TaskNo = 2
            Cursor = Cursors.WaitCursor
            ListBox_Common.Cursor = Cursors.WaitCursor
            StartWorker()
        Else
            Beep()
        End If
    End Sub

    ''' <summary>
    ''' Runs when the background worker finishes and completes the job named by TaskNo, using the
    ''' fields the starting method left behind. Branches 1 and 2 rename a copied exercise. Branch 3
    ''' reports ExFound and branch 4 offers to delete the CurrentYear folder. Branches 5 and 6
    ''' finish ExercisesIn and ExercisesOut, 7 finishes an import, 8 renames export copies and
    ''' chains into 9, and 10 follows a zip extraction. Every branch except 8 and a successful 10
    ''' falls through to the shared tail, which clears Busy and restores the cursors.
    ''' </summary>
    Private Async Sub BackgroundWorker1_RunWorkerCompleted(ByVal sender As Object, ByVal e As EventArgs) Handles BackgroundWorker1.RunWorkerCompleted
        Dim SubJ, FoundName, Prep, StrAccess, ExPath, YearFolder, StrFound As String
        Dim Invite, Reply, Choice, Answer, Decision, Response As String
        Dim TempArray(), Parts(), FileParts(), PathParts(), FoundList() As String
        Dim SearchResult As StringBuilder
        Dim CountChar, ExNo As Integer
        Dim PartNo, CountDown As Byte
        Dim MistakeMade, ChangeMade As Boolean
        Dim ImportLang, NewLang, PreviousName, PreviousSchool, SearchString As String
        Dim Description, FolderName, Existing, AddedFolder, ImportFile, ExToDelete As String

        SubJ = ""
        If FileOut <> Nothing Then
            SubJ = FileOut
        End If
        FoundName = ""
        CountChar = -1
        Prep = ""
        StrAccess = ""
        SearchResult = New StringBuilder
        If TaskNo = 1 Then
            If Name2 <> Nothing Then
                ' The descriptor is expected at Name2\FileOut.jrd in the teacher's folder, still
                ' named after FileOut; RewriteFile mode 2 renames it to Name2.jrd and refreshes
                ' the personal list. Any exception is shown in full instead of ending the handler.
                ExPath = saverep & language & "\teachers\" & teacher & "\" & Name2 & "\" & FileOut & ".jrd"
                Try
                    Await RewriteFile(ExPath, 2)
                Catch ex As Exception
                    MsgBox(ex.ToString)
                End Try
            Else
                ' No rename was requested, so only the sound and the personal list refresh run.
                PlayOnList()
                GetProjectFiles()
            End If
        ElseIf TaskNo = 2 Then
            If Name2 <> Nothing Then
                ExPath = saverep & language & "\teachers\COMMON_RESOURCES\" & Name2 & "\" & FileOut & ".jrd"
                ' A .ctr file named after FileOut in the new shared folder is removed before the
                ' mode 1 rewrite of the descriptor.
                If File.Exists(saverep & language & "\teachers\COMMON_RESOURCES\" & Name2 & "\" & FileOut & ".ctr") Then
                    File.SetAttributes(saverep & language & "\teachers\COMMON_RESOURCES\" & Name2 & "\" & FileOut & ".ctr", FileAttributes.Normal)
                    File.Delete(saverep & language & "\teachers\COMMON_RESOURCES\" & Name2 & "\" & FileOut & ".ctr")
                End If
                Await RewriteFile(ExPath, 1)
            Else
                ' Published under the same name: the .ctr file is removed from the shared copy and
                ' the common list is refreshed.
                If File.Exists(saverep & language & "\teachers\COMMON_RESOURCES\" & FileOut & "\" & FileOut & ".ctr") Then
                    File.SetAttributes(saverep & language & "\teachers\COMMON_RESOURCES\" & FileOut & "\" & FileOut & ".ctr", FileAttributes.Normal)
                    File.Delete(saverep & language & "\teachers\COMMON_RESOURCES\" & FileOut & "\" & FileOut & ".ctr")
                End If
                PlayOnList()
                GetCommonFiles()
            End If
        ElseIf TaskNo = 3 Or TaskNo = 4 Then
            ' Both branches first clear Classes and the progress display. Branch 3 then reports
            ' whether ExFound was set, and branch 4 offers to delete the year folder.
            Classes = Nothing
            EndProgress()
            Button_WorkOut.Cursor = Cursors.Hand
            CurrentDate = Nothing
            Cursor = Cursors.Default

            If TaskNo = 3 Then
                If Not ExFound Then
                    Invite = GetText(154, 0, False)
                    Invite = Invite.Replace("$", language)
                    ShowRequest(Invite, "", "", "", False, 0)
                Else
                    PlayOnList()
                    ShowRequest(GetText(466, 0, False), "&OK", "", "", False, 0)
                End If
            Else
                Reply = ShowRequest(GetText(261, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                If Reply = GetText(190, 0, False) Then
                    ' YearFolder is the CurrentYear folder for this teacher and language on
                    ' Drive_Name. On the first caption it is deleted permanently, bypassing the
                    ' Recycle Bin, with only error dialogs shown.
                    YearFolder = Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear
                    My.Computer.FileSystem.DeleteDirectory(YearFolder, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    PlayBinned()
                End If
            End If

            ' The current class, student and exercise selections are reset so no later action
            ' works on them.
            CurrentClass = Nothing
            CurrentStudent = Nothing
            CurrentExercise = Nothing

        ElseIf TaskNo = 5 Then
            For i As Integer = 0 To Classes.Length - 1
                FoundName = Classes(i).Trim
                TempArray = FoundName.Split(";"c)
                If TempArray.Length - 1 > 0 Then
                    SubJ = TempArray(0).Trim
                    Name2 = TempArray(1).Trim
                Else
                    SubJ = FoundName
                    Name2 = ""
                End If
                If Name2 <> "" Then
                    ExPath = saverep & language & "\teachers\" & teacher & "\" & Name2 & "\" & SubJ & ".jrd"
                    Await RewriteFile(ExPath, 4)
                End If
            Next
            EndProgress()
            Button_Exercises.Cursor = Cursors.Hand
            PlayOnList()
            GetProjectFiles()

            ' After the import the user may remove the source folders from preps; each entry is
            ' trimmed and deleted only if a folder of exactly that text exists.
            Choice = ShowRequest(GetText(261, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            If Choice = GetText(190, 0, False) Then
                ' The Using block disposes the HourGlass object when the deletions end, including
                ' when one of them throws.
                Using myHourGlass As New HourGlass
                    For i As Integer = 0 To Classes.Length - 1
                        SubJ = Classes(i).Trim
                        If Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps\" & SubJ) Then
                            DeleteExercise(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps\" & SubJ)
                        End If
                    Next
                    PlayBinned()
                End Using
            End If
            ' Classes is cleared so the next task starts from its own list.
            Classes = Nothing

        ElseIf TaskNo = 6 Then
            ' Finishes ExercisesOut, whose entries are "name;count" or "name;newname;count", where
            ' count is the number of files in the source folder. A copy counts as complete only
            ' when preps holds a folder under the target name with exactly count files. Every
            ' other entry sets ChangeMade, and any partial folder it left is deleted. Example:
            ' "Verbs;Verbs2;5" checks preps\Verbs2 for five files.
            USBDirectory = Drive_Name & "Branelio\" & teacher & "\" & language & "\preps"
            For i As Integer = 0 To Classes.Length - 1
                FoundName = Classes(i).Trim
                TempArray = FoundName.Split(";"c)
                ' Three parts mean the entry was renamed, so the target folder is the second part
                ' and the count the third; two parts give the name and then the count.
                If TempArray.Length - 1 > 1 Then
                    SubJ = TempArray(1).Trim
                    ExNo = CInt(TempArray(2).Trim)
                Else
                    SubJ = TempArray(0).Trim
                    ExNo = CInt(TempArray(1).Trim)
                End If
                If Directory.Exists(USBDirectory & "\" & SubJ) Then
                    FoundList = Directory.GetFiles(USBDirectory & "\" & SubJ)
                    If FoundList.Length <> 0 Then
                        If FoundList.Length <> ExNo Then
                            MistakeMade = False
                        Else
                            MistakeMade = True
                        End If
                    Else
                        MistakeMade = False
                    End If
                Else
                    MistakeMade = False
                End If
                If Not MistakeMade Then
                    ChangeMade = True
                    If Directory.Exists(USBDirectory & "\" & SubJ) Then
                        DeleteExercise(USBDirectory & "\" & SubJ)
                    End If
                End If
            Next
            ' The renames are applied only when every copy was complete; otherwise a single
            ' failure message is shown and nothing is renamed.
            If Not ChangeMade Then
                For i As Integer = 0 To Classes.Length - 1
                    FoundName = Classes(i)
                    TempArray = FoundName.Split(";"c)
                    ' Here the original name is the first part and the new name the second.
                    ' FileOut is set to the original because RewriteFile uses it to check the old
                    ' code and to rename media files, and mode 3 targets USBDirectory\Name2.
                    If TempArray.Length = 3 Then
                        SubJ = TempArray(0).Trim
                        Name2 = TempArray(1).Trim
                    Else
                        SubJ = TempArray(0).Trim
                        Name2 = ""
                    End If
                    If Name2 <> "" Then
                        FileOut = SubJ
                        ExPath = USBDirectory & "\" & Name2 & "\" & SubJ & ".jrd"
                        Await RewriteFile(ExPath, 3)
                    Else
                        ' Entries kept under their own name only lose the copied .ctr file.
                        If File.Exists(USBDirectory & "\" & SubJ & "\" & SubJ & ".ctr") Then
                            File.SetAttributes(USBDirectory & "\" & SubJ & "\" & SubJ & ".ctr", FileAttributes.Normal)
                            File.Delete(USBDirectory & "\" & SubJ & "\" & SubJ & ".ctr")
                        End If
                    End If
                Next
                EndProgress()
                PlayOnList()
                ShowRequest(GetText(466, 0, False), "&OK", "", "", False, 0)
            Else
                EndProgress()
                ShowRequest(GetText(122, 0, False), "&OK", "", "", False, 0)
            End If
            Classes = Nothing

        ElseIf TaskNo = 7 Then
            ' Finishes an import. Each entry is "language;source path;target name" or begins with
            ' "Cancel". The language field is switched for each entry because RewriteFile builds
            ' its mode 1 folder from it, and it is restored after the loop. A rewrite happens only
            ' when the target name differs from the source folder name, which is the case when an
            ' import clash produced a new name.
            PreviousName = ""
            PreviousSchool = ""
            ImportLang = language
            For i As Integer = 0 To Classes.Length - 1
                FoundName = Classes(i).Trim
                TempArray = FoundName.Split(";"c)
                NewLang = TempArray(0).Trim
                If NewLang <> "Cancel" Then
                    language = NewLang
                    SearchString = TempArray(1).Trim
                    SubJ = Path.GetFileName(SearchString)
                    PreviousSchool = TempArray(2).Trim
                    If PreviousSchool <> SubJ Then
                        Name2 = PreviousSchool
                        FileOut = SubJ
                        ' TaskNo is still 7, so RewriteFile skips its own list refresh;
                        ' GetCommonFiles runs once after the loop instead.
                        Await RewriteFile(saverep & NewLang & "\teachers\COMMON_RESOURCES\" & PreviousSchool & "\" & SubJ & ".jrd", 1)
                    Else
                        Name2 = ""
                    End If
                End If
            Next
            language = ImportLang

            ' The viewer is shown only when it holds imported items; its captions come from
            ' GetText and its size from ScaleUp before the modal display.
            If Exercise_Viewer.ListView_Exercises2.Items.Count > 0 Then
                GetCommonFiles()
                EndProgress()
                PlayOnList()
                Exercise_Viewer.Text = GetText(569, 0, False)
                Exercise_Viewer.Panel_Imports.Show()
                Exercise_Viewer.Label_Imports.Text = GetText(576, 1, False)
                Exercise_Viewer.ColumnHeader_Exercise.Text = GetText(577, 1, False)
                Exercise_Viewer.ColumnHeader_Subject.Text = GetText(578, 1, False)
                Exercise_Viewer.ColumnHeader_Type.Text = GetText(579, 1, False)
                Exercise_Viewer.ColumnHeader_Publisher.Text = GetText(580, 1, False)
                Exercise_Viewer.Button_Close.Text = GetText(148, 0, False)
                Exercise_Viewer.Panel_Imports.Left = 0
                Exercise_Viewer.Panel_Imports.Top = 0
                Exercise_Viewer.Panel_Imports.Show()
                Exercise_Viewer.ListView_Exercises2.Show()
                Exercise_Viewer.Width = ScaleUp(1022, False)
                Exercise_Viewer.Height = ScaleUp(490, True)
                Exercise_Viewer.ShowDialog()
                EndProgress()
                ' After the viewer closes, the user may delete the imported folder FolderToDelete.
                ' CaseNo 1 names it by its last path segment, the other cases by its last two.
                If CaseNo = 1 Then
                    StrFound = Path.GetFileName(FolderToDelete)
                    Answer = GetText(47, 1, False)
                    Answer = Answer.Replace("$", StrFound)
                    Decision = ShowRequest(Answer, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                    If Decision = GetText(190, 0, False) Then
                        PlayBinned()
                        My.Computer.FileSystem.DeleteDirectory(FolderToDelete, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    End If
                Else
                    ' Example: "D:\Pack\Spanish\Verbs" splits into four parts, PartNo becomes 3
                    ' and StrFound becomes "Spanish\Verbs". On Windows both separators passed to
                    ' Split are the backslash.
                    PathParts = FolderToDelete.Split("\"c, Path.DirectorySeparatorChar)
                    PartNo = PathParts.Length
                    PartNo -= 1
                    StrFound = PathParts(PartNo - 1) & "\" & PathParts(PartNo)
                    Answer = GetText(48, 1, False)
                    Answer = Answer.Replace("$", StrFound)
                    Decision = ShowRequest(Answer, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                    If Decision = GetText(190, 0, False) Then
                        PlayBinned()
                        My.Computer.FileSystem.DeleteDirectory(FolderToDelete, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    End If
                End If
            End If
        ElseIf TaskNo = 8 Then
            ' Renames the copied descriptor of each export entry
            ' ("source;destination;name[;share]") through ChangeName, skipping "Cancel" entries.
            ' It then clears Classes and restarts the worker as TaskNo 9. Exit Sub skips the
            ' shared tail, so Busy and the wait cursors stay set across the chained run.
            Description = ""
            For i As Integer = 0 To Classes.Length - 1
                FoundName = Classes(i).Trim
                If FoundName <> "Cancel" Then
                    Parts = FoundName.Split(";"c)
                    FolderName = Parts(1).Trim
                    Existing = Parts(2).Trim
                    ChangeName(FolderName & "\" & Existing & ".jrd")
                    If Parts.Length = 4 Then
                        Description = Parts(3).Trim
                    End If
                End If
            Next
            Classes = Nothing
            TaskNo = 9
            StartWorker()
            Exit Sub
        ElseIf TaskNo = 9 Then
            ' Finishes the export: NewFileName is cleared, and ZipError picks the success or
            ' failure message and is reset for the next run.
            NewFileName = Nothing
            EndProgress()
            If Not ZipError Then
                PlayOnList()
                ShowRequest(GetText(466, 0, False), "&OK", "", "", False, 0)
            Else
                ZipError = False
                ShowRequest(GetText(126, 0, False), "&OK", "", "", False, 0)
            End If
        ElseIf TaskNo = 10 Then
            EndProgress()
            ' NewFileName was built as "zip path;extraction folder" by Button_Import_Export_Click.
            FileParts = NewFileName.Split(";"c)
            AddedFolder = FileParts(0).Trim
            ImportFile = FileParts(1).Trim
            ExToDelete = FolderToDelete
            FolderToDelete = Nothing
            NewFileName = Nothing
            If Not ZipError Then
                PlayOnList()
                ' The loop counts the characters after the last separator to cut the file name off
                ' the zip path. Example: "C:\Down\pack.zip" is 16 characters long. "pack.zip"
                ' gives CountDown 8, so CountChar is 16 - 8 - 1 = 7 and AddedFolder becomes
                ' "C:\Down". CountDown is a Byte.
                CountChar = AddedFolder.Length - 1
                While AddedFolder(CountChar) <> Path.DirectorySeparatorChar
                    CountDown += 1
                    CountChar -= 1
                End While
                CountChar = AddedFolder.Length - CountDown
                CountChar -= 1
                AddedFolder = AddedFolder.Substring(0, CountChar)
                EndProgress()
                ' AddedFolder, the folder that held the zip file, is deleted permanently on the
                ' first caption. The import then starts from the extraction folder, and Busy is
                ' cleared here because Exit Sub skips the shared tail.
                Response = ShowRequest(GetText(570, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                If Response = GetText(190, 0, False) Then
                    My.Computer.FileSystem.DeleteDirectory(AddedFolder, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    PlayBinned()
                End If
                Button_Import_Export.Cursor = Cursors.Hand
                Cursor = Cursors.Default
                ImportExercises(ImportFile)
                Busy = False
                Exit Sub
            End If
            ' On a zip error only the flags are reset and the failure message is shown before the
            ' shared tail runs.
            Busy = False
            ZipError = False
            ShowRequest(GetText(126, 0, False), "&OK", "", "", False, 0)
        End If

        ' Shared tail: the animation resumes if the overlay is still visible, then the progress
        ' display, Busy and every button cursor are reset.
        If Panel_Overlay1.Visible Then
            Timer_Animation.Start()
        End If
        EndProgress()
        Busy = False

        Button_WorkOut.Cursor = Cursors.Hand
        Button_GradesIn.Cursor = Cursors.Hand
        Button_Exercises.Cursor = Cursors.Hand
        Button_Import_Export.Cursor = Cursors.Hand
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Brings exercises from the preps folder on Drive_Name back into the teacher's folder. The
    ''' user picks folders in UserSelectList, and the picks are read back from ListBox_Spare. Each
    ''' pick that clashes with a personal folder gets the three-way prompt and becomes "name",
    ''' "name;newname" or "Cancel". The surviving entries fill Classes and start the worker as
    ''' TaskNo 5.
    ''' </summary>
    Private Async Sub ExercisesIn()
        Dim FoundName, SearchName, Information, Invite, Answer, Notice As String
        Dim FoundCode, Result As String
        Dim ClassList() As String
        Dim SelectItemNo As Integer
        Dim MistakeMade As Boolean

        FoundName = ""
        UserSelectList.ListBox_UserSelect.Items.Clear()
        UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
        ListBox_Spare.Items.Clear()
        ' Directory.GetDirectories throws when the preps folder does not exist; an empty one shows
        ' a message naming the language and ends the method.
        ClassList = Directory.GetDirectories(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps")
        If ClassList.Length = 0 Then
            Notice = GetText(154, 0, False)
            Notice = Notice.Replace("$", language)
            ShowRequest(Notice, "&OK", "", "", False, 0)
            Exit Sub
        End If
        For n As Integer = 0 To ClassList.Length - 1
            FoundName = ClassList(n).Trim
            FoundName = Path.GetFileName(FoundName)
            UserSelectList.ListBox_UserSelect.Items.Add(FoundName)
        Next
        UserSelectList.Text = GetText(493, 0, False)
        UserSelectList.TextBox_Request.Text = GetText(82, 0, False)
        ' ListBox_Spare is cleared just before the dialog so only this dialog's picks are read
        ' afterwards.
        ListBox_Spare.Items.Clear()
        UserSelectList.ShowDialog()

        If ListBox_Spare.Items.Count <= 0 Then
            Exit Sub
        End If
        SearchName = ""
        Information = ""
        For i As Integer = 0 To ListBox_Spare.Items.Count - 1
            FoundName = CStr(ListBox_Spare.Items(i))
            If Directory.Exists(saverep & language & "\teachers\" & teacher & "\" & FoundName) Then
                Invite = GetText(163, 0, False)
                Invite = Invite.Replace("$", FoundName)
                Answer = ShowRequest(Invite, GetText(220, 0, False), GetText(221, 0, False), GetText(334, 0, False), False, 0)
                If Answer = Nothing Or Answer = GetText(334, 0, False) Or Answer = "Cancel" Then
                    ' Cancelled items stay in the list as "Cancel" so the indexes keep matching
                    ' while the loop runs; they are dropped when Classes is built.
                    ListBox_Spare.Items(i) = "Cancel"
                ElseIf Answer = GetText(220, 0, False) Then
                    Button_Exercises.Cursor = Cursors.WaitCursor
                    Cursor = Cursors.WaitCursor
                    ' First caption removes the personal folder at once so the incoming copy can
                    ' reuse its name.
                    DeleteExercise(saverep & language & "\teachers\" & teacher & "\" & FoundName)
                    Button_Exercises.Cursor = Cursors.Hand
                    Cursor = Cursors.Default
                ElseIf Answer = GetText(221, 0, False) Then
                    ' Second caption: the preps copy's code is checked, and a result of 0 ends the
                    ' whole method, leaving the remaining picks unprocessed and no worker started.
                    FoundCode = GetCode(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps\" & FoundName & "\" & FoundName & ".jrd")
                    Result = Await CheckCode(FoundCode, FoundName)
                    If Result = 0 Then
                        Exit Sub
                    End If
                    Name2 = NewName(saverep & language & "\teachers\" & teacher, FoundName, False)
                    If Name2 = "Cancel" Or Name2 = Nothing Then
                        ListBox_Spare.Items(i) = "Cancel"
                    Else
                        ListBox_Spare.Items(i) = FoundName & ";" & Name2
                    End If
                    ' Name2 is cleared after use because it is shared with the completion handler
                    ' and RewriteFile.
                    Name2 = Nothing
                End If
            End If
        Next
        Classes = Nothing

        If ListBox_Spare.Items.Count > 0 Then
            ' SelectItemNo starts at -1, so after counting it holds the highest index needed.
            ' Example: three picks with one "Cancel" give 1, so Classes gets two slots; when all
            ' are cancelled it stays -1 and ReDim gives an empty array.
            SelectItemNo = -1
            For i As Integer = 0 To ListBox_Spare.Items.Count - 1
                If Not ListBox_Spare.Items(i) = "Cancel" Then
                    SelectItemNo += 1
                End If
            Next
            ReDim Classes(SelectItemNo)
            SelectItemNo = -1
            For i As Integer = 0 To ListBox_Spare.Items.Count - 1
                ' MistakeMade here only records that at least one entry was kept; without one the
                ' worker is not started.
                If Not ListBox_Spare.Items(i) = "Cancel" And Not ListBox_Spare.Items(i) = Nothing Then
                    MistakeMade = True
                    SelectItemNo += 1
                    FoundName = ListBox_Spare.Items(i).ToString
                    Classes(SelectItemNo) = FoundName
                End If
            Next

            ListBox_Spare.Items.Clear()
            If MistakeMade Then
                Busy = True
                Timer_Progress.Start()
                TaskNo = 5
                Button_Exercises.Cursor = Cursors.WaitCursor
                Cursor = Cursors.WaitCursor
                StartWorker()
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Sends exercises from the teacher's folder to the preps folder on Drive_Name. Each pick must
    ''' pass CheckCode: 0 and values above 1 each show a message and mark the item "Cancel", while 1
    ''' goes on to the clash check against preps. Kept items get their current file count appended,
    ''' so the TaskNo 6 completion branch can tell whether each copy arrived whole.
    ''' </summary>
    Private Async Sub ExercisesOut()
        Dim FoundName, ProjectFolder, ExName, FileToCheck, Information, Invite, Answer, Entry As String
        Dim FoundCode As Object
        Dim Result As Byte
        Dim Parts(), FileList() As String
        Dim ItemNo, CancelNo, FileCount As Integer
        Dim MistakeMade As Boolean

        FoundName = ""
        ProjectFolder = saverep & language & "\teachers\" & teacher
        ' Classes is borrowed to hold the folder list and is cleared again before the selection
        ' dialog.
        Classes = Directory.GetDirectories(ProjectFolder)
        If Classes.Length = 0 Then
            Exit Sub
        End If
        UserSelectList.ListBox_UserSelect.Items.Clear()
        For i As Integer = 0 To Classes.Length - 1
            FoundName = Classes(i).Trim
            FoundName = Path.GetFileName(FoundName)
            ' The folder named CurrentYear is not offered for export.
            If FoundName <> CurrentYear Then
                UserSelectList.ListBox_UserSelect.Items.Add(FoundName)
            End If
        Next
        Classes = Nothing
        UserSelectList.Text = GetText(493, 0, False)
        UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
        UserSelectList.TextBox_Request.Text = GetText(494, 0, False)
        ListBox_Spare.Items.Clear()
        UserSelectList.ShowDialog()

        If ListBox_Spare.Items.Count <= 0 Then
            Exit Sub
        End If
        ExName = ""
        FileToCheck = ""
        Information = ""
        For i As Integer = 0 To ListBox_Spare.Items.Count - 1
            FoundName = CStr(ListBox_Spare.Items(i))
            FileToCheck = saverep & language & "\teachers\" & teacher & "\" & FoundName & "\" & FoundName & ".jrd"
            ExName = Path.GetFileNameWithoutExtension(FileToCheck)
            FoundCode = GetCode(FileToCheck)
            ' FoundCode is an Object from GetCode and is converted to String for CheckCode; the
            ' returned text is then converted to a Byte.
            Result = Await CheckCode(CStr(FoundCode), ExName)
            If Result = 0 Then
                ShowRequest(GetText(26, 1, False), "", "", "", False, 0)
                FileToCheck = ""
                ListBox_Spare.Items(i) = "Cancel"
            ElseIf Result > 1 Then
                ShowRequest(GetText(535, 0, False), "", "", "", False, 0)
                FileToCheck = ""
                ListBox_Spare.Items(i) = "Cancel"
            Else
                If Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps\" & FoundName) Then
                    Invite = GetText(163, 0, False)
                    Invite = Invite.Replace("$", FoundName)
                    Answer = ShowRequest(Invite, GetText(220, 0, False), GetText(221, 0, False), GetText(334, 0, False), False, 0)
                    If Answer = Nothing Or Answer = GetText(334, 0, False) Or Answer = "Cancel" Then
                        ListBox_Spare.Items(i) = "Cancel"
                    ElseIf Answer = GetText(220, 0, False) Then
                        Button_Exercises.Cursor = Cursors.WaitCursor
                        Cursor = Cursors.WaitCursor
                        DeleteExercise(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps\" & FoundName)
                        Button_Exercises.Cursor = Cursors.Hand
                        Cursor = Cursors.Default
                    ElseIf Answer = GetText(221, 0, False) Then
                        ' Second caption: a free name is requested inside preps and stored in the
                        ' item as "name;newname".
                        Name2 = NewName(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps", FoundName, False)
                        If Name2 = "Cancel" Or Name2 = Nothing Then
                            ListBox_Spare.Items(i) = "Cancel"
                        Else
                            ListBox_Spare.Items(i) = FoundName & ";" & Name2
                            Name2 = Nothing
                        End If
                    End If
                End If
            End If
        Next
        Classes = Nothing
        ItemNo = -1
        CancelNo = 0
        For i As Integer = 0 To ListBox_Spare.Items.Count - 1
            ' Name2 is reset on each pass so an entry that was not renamed does not inherit the
            ' previous entry's new name.
            Name2 = Nothing
            If Not ListBox_Spare.Items(i) = "Cancel" Then
                ItemNo += 1
                Entry = CStr(ListBox_Spare.Items(i))
                Parts = Entry.Split(";"c)
                If Parts.Length = 1 Then
                    FoundName = Entry
                Else
                    FoundName = Parts(0)
                    Name2 = Parts(1)
                End If
                ' GetFiles counts only the files directly inside the source folder, not those in
                ' subfolders; TaskNo 6 compares against this number.
                FileList = Directory.GetFiles(ProjectFolder & "\" & FoundName)
                If FileList.Length <> 0 Then
                    FileCount = FileList.Length
                Else
                    FileCount = 0
                End If
                If Name2 = Nothing Then
                    ListBox_Spare.Items(i) = FoundName & ";" & FileCount
                Else
                    ListBox_Spare.Items(i) = FoundName & ";" & Name2 & ";" & FileCount
                End If
            Else
                CancelNo += 1
            End If
        Next
        ' When every item was cancelled, nothing is started.
        If CancelNo = ListBox_Spare.Items.Count Then
            ListBox_Spare.Items.Clear()
            Exit Sub
        End If
        If ListBox_Spare.Items.Count > 0 Then
            ' ItemNo was counted from -1, so Classes gets exactly one slot per kept entry.
            ReDim Classes(ItemNo)
            ItemNo = -1
            For i As Integer = 0 To ListBox_Spare.Items.Count - 1
                If Not ListBox_Spare.Items(i) = "Cancel" And Not ListBox_Spare.Items(i) = Nothing Then
                    MistakeMade = True
                    ItemNo += 1
                    FoundName = ListBox_Spare.Items(i).ToString
                    Classes(ItemNo) = FoundName
                End If
            Next
            ListBox_Spare.Items.Clear()
            If MistakeMade Then
                Busy = True
                Timer_Progress.Start()
                TaskNo = 6
                Button_Exercises.Cursor = Cursors.WaitCursor
                Cursor = Cursors.WaitCursor
                StartWorker()
            Else
                Exit Sub
            End If
        End If
    End Sub

    ''' <summary>
    ''' Drives the export and import dialogs. The first prompt offers export, import and help. Help
    ''' shows a localized text. Export builds a dated package folder and queues TaskNo 8. Import
    ''' queues a zip extraction as TaskNo 10, writes an address file, or goes straight to
    ''' ImportExercises. Each branch exits before the next one is considered.
    ''' </summary>
    Private Async Sub Button_Import_Export_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Import_Export.Click
        Dim Invite, Connect, Existing, Padding, SearchString, StrFound, Share, AddressFolder As String
        Dim TempArray(), Lines(), ClassList(), ItemParts() As String
        Dim StartDate As Date
        Dim YearEL, FoundName, OriginalFolder, StrAccess, ExFile, FoundCode, Result, NewFolder As String
        Dim PicturesPath, Root, UserName, ImportName As String
        Dim TodayMonth, TodayDay As String
        Dim Count, ExNo As Byte
        Dim FoundFile, NextDir, YesNext As Boolean
        Dim DialogAnswer, DialogChoice As DialogResult

        StartDate = Date.Now
        ' Month and day are zero-padded to two digits for the folder names, so a month of 3
        ' becomes "03".
        TodayMonth = StartDate.Month
        If TodayMonth.Length = 1 Then
            TodayMonth = "0" & TodayMonth
        End If
        TodayDay = StartDate.Day
        If TodayDay.Length = 1 Then
            TodayDay = "0" & TodayDay
        End If

        Invite = ShowRequest(GetText(567, 1, False), GetText(577, 0, False), GetText(566, 1, False), GetText(10, 0, False), False, 0)
        UserSelectList.ListBox_UserSelect.Items.Clear()

        If Invite = "Cancel" Then
            Exit Sub
        End If

        If Invite = GetText(10, 0, False) Then
            SearchString = TextBox_ExportHelp.Text
            ' The help box text holds one translation per interface language, separated by "§", in
            ' the order French, English, Italian, Spanish, German; any other language gets the
            ' English text with one spelling replaced.
            TempArray = SearchString.Split("§"c)
            If DefaultLanguage = "FRANÇAIS" Then
                Help.Label_Txt.Text = TempArray(0).Trim
            ElseIf DefaultLanguage = "ENGLISH" Then
                Help.Label_Txt.Text = TempArray(1).Trim
            ElseIf DefaultLanguage = "ITALIANO" Then
                Help.Label_Txt.Text = TempArray(2).Trim
            ElseIf DefaultLanguage = "ESPAÑOL" Then
                Help.Label_Txt.Text = TempArray(3).Trim
            ElseIf DefaultLanguage = "DEUTSCH" Then
                Help.Label_Txt.Text = TempArray(4).Trim
            Else
                SearchString = TempArray(1).Trim
                SearchString = SearchString.Replace("licence", "license")
                Help.Label_Txt.Text = SearchString
            End If
            Help.Button_OK.Top = Help.Label_Txt.Height + ScaleUp(30, True)
            Help.Height = Help.Label_Txt.Height + ScaleUp(130, True)
            Help.ShowDialog()
            Exit Sub
        End If

        If Invite = GetText(566, 1, False) Then
            ' start.dat lists one language folder per line. Each language is added as a header
            ' line, followed by its shared exercises.
            Connect = ReadThisFile(saverep & "start.dat")
            Lines = Connect.Split(ControlChars.NewLine.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            Existing = ""
            Padding = "                                                                                                                           "
            UserSelectList.TextBox_Request.Text = GetText(567, 0, False)
            UserSelectList.ListBox_UserSelect.Sorted = False
            UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
            For i As Integer = 0 To Lines.Length - 1
                Existing = Lines(i).Trim
                UserSelectList.ListBox_UserSelect.Items.Add(Existing)
                Count = 0
                ClassList = Directory.GetDirectories(saverep & Existing & "\teachers\COMMON_RESOURCES")
                If ClassList.Length = 0 Then
                    UserSelectList.ListBox_UserSelect.Items.Add(GetText(540, 0, False))
                Else
                    FoundFile = False
                    For j As Integer = 0 To ClassList.Length - 1
                        FoundFile = False
                        StrFound = ClassList(j).Trim
                        StrFound = Path.GetFileName(StrFound)
                        ' Media folders, and folders whose names contain any of the listed
                        ' recording-only labels, are not offered for export.
                        If InStr(StrFound, "media_audio") > 0 Or InStr(StrFound, "media_images") > 0 Or
                            InStr(StrFound, "media_video") > 0 Then
                            FoundFile = True
                        ElseIf InStr(StrFound, "Recording only") > 0 Then
                            FoundFile = True
                        ElseIf InStr(StrFound, "Grabación sola") > 0 Then
                            FoundFile = True
                        ElseIf InStr(StrFound, "Registrazione sola") > 0 Then
                            FoundFile = True
                        ElseIf InStr(StrFound, "Nur Aufnahme") > 0 Then
                            FoundFile = True
                        ElseIf InStr(StrFound, "Enregistrement seul") > 0 Then
                            FoundFile = True
                        End If
                        If Not FoundFile Then
                            Count += 1
                            ' Selectable lines are the folder name, a long run of spaces, ";" and
                            ' the language; the split and Trim below recover both parts. Header
                            ' and placeholder lines have no ";" and are cancelled later.
                            UserSelectList.ListBox_UserSelect.Items.Add(StrFound & Padding & ";" & Existing)
                        End If
                    Next
                    If Count = 0 Then
                        UserSelectList.ListBox_UserSelect.Items.Add(GetText(540, 0, False))
                    Else
                        NextDir = True
                    End If
                End If
            Next
            ' NextDir is set only when at least one language had an exportable folder.
            If Not NextDir Then
                ShowRequest(GetText(541, 0, False), "&OK", "", "", False, 0)
                Exit Sub
            End If
            ListBox_Spare.Items.Clear()
            UserSelectList.ListBox_UserSelect.Height = ScaleUp(703, True)
            UserSelectList.Height = ScaleUp(720, True)
            UserSelectList.ShowDialog()
            If ListBox_Spare.Items.Count = 0 Then
                Exit Sub
            End If
            Porting = True

            Share = ""
            ' With DistributionOK the user may attach an address file. Its text becomes Share, is
            ' shown for confirmation and is appended to every export entry; declining to attach a
            ' file sets NoSale.
            If DistributionOK Then
                NoSale = False
                Invite = ShowRequest(GetText(542, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                If Invite = GetText(190, 0, False) Then
                    OpenFileDialog4.Title = GetText(546, 0, False)
                    AddressFolder = GetText(555, 1, False)
                    OpenFileDialog4.InitialDirectory = PersoFolder & "\" & AddressFolder
                    DialogAnswer = OpenFileDialog4.ShowDialog()
                    If DialogAnswer = Windows.Forms.DialogResult.OK Then
                        Share = ReadThisFile(OpenFileDialog4.FileName)
                        If DefaultLanguage = "FRANÇAIS" Then
                            Invite = ShowRequest(Share & " :" & GetText(130, 0, False) & " ?", GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                        ElseIf DefaultLanguage = "ESPAÑOL" Then
                            Invite = ShowRequest("¿" & Share & ":" & GetText(130, 0, False) & "?", GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                        Else
                            Invite = ShowRequest(Share & ":" & GetText(130, 0, False) & "?", GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                        End If
                        If Not Invite = GetText(190, 0, False) Then
                            Exit Sub
                        End If
                    End If
                Else
                    NoSale = True
                End If
            End If
            ' The package folder is named from a fixed prefix and the padded date. If that folder
            ' exists, a space is appended before NewName lets the user confirm or change the name.
            YearEL = "Branelio-Distribution-" & StartDate.Year & "-" & TodayMonth & "-" & TodayDay
            If Directory.Exists(PersoFolder & "\" & YearEL) Then
                YearEL &= " "
            End If
            FoundName = NewName(PersoFolder, YearEL, False)
            If FoundName = "Cancel" Then
                Exit Sub
            End If
            SearchString = GetText(549, 0, False)
            SearchString = SearchString.Replace("$", FoundName)
            Invite = ShowRequest(SearchString & " " & PersoFolder & "\" & FoundName & ".", "&OK", GetText(334, 0, False), "", False, 0)
            If Invite = GetText(334, 0, False) Or Invite = "Cancel" Or Invite = Nothing Then
                Exit Sub
            End If
            ' NewFileName holds "package folder;zip name" for the worker, and the package folder
            ' itself is created now.
            NewFileName = PersoFolder & "\" & FoundName & ";" & FoundName & ".zip"
            OriginalFolder = ""
            StrAccess = ""
            Directory.CreateDirectory(PersoFolder & "\" & FoundName)
            ReDim Classes(ListBox_Spare.Items.Count - 1)
            ' "_Temp" plus ChrW(164) is six characters, which is why the cleanup below strips
            ' exactly six to get back to the package folder name. The copies go into this
            ' temporary folder, one subfolder per language and exercise.
            FoundName &= "_Temp" & ChrW(164)
            For i As Integer = 0 To ListBox_Spare.Items.Count - 1
                StrFound = CStr(ListBox_Spare.Items(i))
                ItemParts = StrFound.Split(";"c)
                ' Lines without ";" (language headers and placeholders) become "Cancel". Exercise
                ' lines must pass CheckCode: results 2 and 0 show their own messages, and every
                ' other result is exported.
                If ItemParts.Length > 1 Then
                    Existing = ItemParts(1).Trim
                    OriginalFolder = ItemParts(0).Trim
                    StrAccess = saverep & Existing & "\teachers\COMMON_RESOURCES\" & OriginalFolder
                    ExFile = FileInDirectory(saverep & Existing & "\teachers\COMMON_RESOURCES\" & OriginalFolder)
                    FoundCode = GetCode(ExFile)
                    Result = Await CheckCode(FoundCode, OriginalFolder)
                    If Result = 2 Then
                        SearchString = GetText(550, 0, False)
                        SearchString = SearchString.Replace("$", OriginalFolder)
                        ShowRequest(SearchString, "&OK", "", "", False, 0)
                        YesNext = False
                    ElseIf Result = 0 Then
                        ShowRequest(OriginalFolder & ": " & GetText(535, 0, False), "&OK", "", "", False, 0)
                        YesNext = False
                    Else
                        YesNext = True
                    End If
                Else
                    YesNext = False
                End If
                If YesNext Then
                    ExNo += 1
                    NewFolder = PersoFolder & "\" & FoundName & "\" & Existing & "\" & OriginalFolder
                    Directory.CreateDirectory(NewFolder)
                    If Share = "" Then
                        ' Entries for TaskNo 8 are "source folder;destination folder;name", plus
                        ' ";share" when an address file was chosen.
                        Classes(i) = StrAccess & ";" & NewFolder & ";" & OriginalFolder
                    Else
                        Classes(i) = StrAccess & ";" & NewFolder & ";" & OriginalFolder & ";" & Share
                    End If
                Else
                    Classes(i) = "Cancel"
                End If
            Next
            ' ExNo counts the exported entries; with none, both the temporary and the package
            ' folders are deleted and a message is shown.
            If ExNo > 0 Then
                Button_Import_Export.Cursor = Cursors.WaitCursor
                Cursor = Cursors.WaitCursor
                ZipError = False
                Porting = False
                TaskNo = 8
                Busy = True
                Timer_Progress.Start()
                StartWorker()
            Else
                If Directory.Exists(PersoFolder & "\" & FoundName) Then
                    My.Computer.FileSystem.DeleteDirectory(PersoFolder & "\" & FoundName,
                                                           FileIO.UIOption.OnlyErrorDialogs,
                                                           FileIO.RecycleOption.DeletePermanently)
                End If
                FoundName = FoundName.Substring(0, FoundName.Length - 6)
                If Directory.Exists(PersoFolder & "\" & FoundName) Then
                    My.Computer.FileSystem.DeleteDirectory(PersoFolder & "\" & FoundName,
                                                           FileIO.UIOption.OnlyErrorDialogs,
                                                           FileIO.RecycleOption.DeletePermanently)
                End If
                ShowRequest(GetText(541, 0, False), "&OK", "", "", False, 0)
            End If
            Exit Sub
        End If
        ' Import: when a School is set, a third choice writes an address file; otherwise zip or
        ' folder import are offered.
        OpenFileDialog3.Title = GetText(552, 0, False)
        If School <> Nothing Then
            Invite = ShowRequest(GetText(551, 0, False), "zip", GetText(423, 0, False), GetText(545, 0, False) & " (adr)", False, 0)
        Else
            Invite = ShowRequest(GetText(551, 0, False), "zip", GetText(423, 0, False), "", False, 0)
        End If
        If Invite = "Cancel" Then
            Exit Sub
        End If

        If Invite = GetText(545, 0, False) & " (adr)" Then
            ' The message template receives the school in place of "$" and PersoFolder in place of
            ' "£". The file written is named after the school with the .adr extension and contains
            ' just the school name.
            SearchString = GetText(555, 0, False)
            SearchString = SearchString.Replace("$", School)
            SearchString = SearchString.Replace("£", PersoFolder)
            SearchString = SearchString.Replace("Branelio-Address_Files", GetText(555, 1, False))

            ShowRequest(SearchString, "&OK", "", "", False, 0)
            Directory.CreateDirectory(PersoFolder & "\" & GetText(555, 1, False))
            WriteThisFile(PersoFolder & "\" & GetText(555, 1, False) & "\" & School & ".adr", School, False)
            Exit Sub
        End If

        If Invite = "zip" Then
            If Not DialogUsed(0) Then
                If WinVerNo < 6 Then
                    OpenFileDialog3.InitialDirectory = OpenPersoFolder
                Else
                    Try
                        PicturesPath = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
                    Catch ex As Exception
                        PicturesPath = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
                    End Try
                    Root = PicturesPath.Substring(0, 3)
                    UserName = Environment.UserName
                    OpenFileDialog3.InitialDirectory = Root & "Users\" & UserName & "\Downloads"
                End If
            Else
                OpenFileDialog3.InitialDirectory = Environment.CurrentDirectory
            End If
            DialogChoice = OpenFileDialog3.ShowDialog()
            If DialogChoice = Windows.Forms.DialogResult.Cancel Then
                Exit Sub
            End If
            DialogUsed(0) = True
            Environment.CurrentDirectory = OpenFileDialog3.FileName.Substring(0, OpenFileDialog3.FileName.LastIndexOf(Path.DirectorySeparatorChar))
            ' As with the export name, a clash first gets a trailing space, and NewName is asked
            ' only if that name also exists.
            ImportName = GetText(556, 1, False) & "-" & StartDate.Year & "-" & TodayMonth & "-" & TodayDay
            If Directory.Exists(PersoFolder & "\" & ImportName) Then
                ImportName &= " "
            End If
            If Directory.Exists(PersoFolder & "\" & ImportName) Then
                ImportName = NewName(PersoFolder, ImportName, False)
            End If
            If ImportName = "Cancel" Then
                Exit Sub
            End If

            SearchString = GetText(556, 0, False)
            SearchString = SearchString.Replace("$", PersoFolder & "\" & ImportName)
            Invite = ShowRequest(SearchString, "&OK", GetText(334, 0, False), "", False, 0)
            If Invite = GetText(334, 0, False) Or Invite = "Cancel" Or Invite = Nothing Then
                Exit Sub
            End If
            Directory.CreateDirectory(PersoFolder & "\" & ImportName)
            ' "zip path;extraction folder" is split apart again in the TaskNo 10 completion
            ' branch.
            NewFileName = OpenFileDialog3.FileName & ";" & PersoFolder & "\" & ImportName
            Busy = True
            Button_Import_Export.Cursor = Cursors.WaitCursor
            Cursor = Cursors.WaitCursor
            TaskNo = 10
            Timer_Progress.Start()
            StartWorker()
        Else
            ' Folder import skips the worker and goes straight to the folder browser.
            ImportExercises()
        End If
    End Sub

    ''' <summary>
    ''' Imports exercises from a folder chosen in FolderBrowserDialog1, starting at StartFolder
    ''' after a zip extraction. The three captions set CaseNo: 1 and 2 import everything found, and
    ''' 3 lets the user choose. Folder depth decides the route: a descriptor in the folder itself
    ''' means one exercise, one in its first subfolder means one language folder, and one two levels
    ''' down means a tree of languages. Declining a confirmation restarts the method from scratch,
    ''' and any outcome other than "done" is shown as an error.
    ''' </summary>
    Friend Async Sub ImportExercises(Optional ByVal StartFolder As String = Nothing)
        Dim ClassList(), AllLists(), SubLists() As String
        Dim Outcome, Invite, LastItem, Prompt, SearchString, Subject As String

        ClassList = Nothing
        AllLists = Nothing
        SubLists = Nothing
        Outcome = ""
        If StartFolder = Nothing Then
            If DialogUsed(1) Then
                FolderBrowserDialog1.SelectedPath = Environment.CurrentDirectory
            Else
                FolderBrowserDialog1.SelectedPath = OpenPersoFolder
            End If
        Else
            FolderBrowserDialog1.SelectedPath = StartFolder
        End If
        Invite = ShowRequest(GetText(27, 1, False), GetText(258, 0, False), GetText(24, 0, False), GetText(28, 1, False), False, 0)
        If Invite = GetText(258, 0, False) Then
            CaseNo = 1
            FolderBrowserDialog1.Description = GetText(32, 1, False)
        ElseIf Invite = GetText(24, 0, False) Then
            CaseNo = 2
            FolderBrowserDialog1.Description = GetText(33, 1, False)
        ElseIf Invite = GetText(28, 1, False) Then
            CaseNo = 3
            FolderBrowserDialog1.Description = GetText(33, 1, False)
        Else
            Exit Sub
        End If
        If FolderBrowserDialog1.ShowDialog() <> Windows.Forms.DialogResult.OK Then
            Exit Sub
        End If
        ' FolderToDelete keeps the chosen folder so the TaskNo 7 completion branch can offer to
        ' delete it.
        FolderToDelete = FolderBrowserDialog1.SelectedPath
        If File.Exists(FileInDirectory(FolderBrowserDialog1.SelectedPath)) Then
            LastItem = GetLastItem()
            Prompt = GetText(34, 1, False)
            Prompt = Prompt.Replace("$", LastItem)
            Invite = ShowRequest(Prompt, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            If Invite = GetText(190, 0, False) Then
                Outcome = Await ImportSingle(LastItem)
            Else
                ImportExercises()
                Exit Sub
            End If
        Else
            ClassList = Directory.GetDirectories(FolderBrowserDialog1.SelectedPath)
            If ClassList.Length > 0 Then
                ' Only the first subfolder is probed, so the layout of the whole folder is judged
                ' by its first entry.
                SearchString = FileInDirectory(ClassList(0))
                If File.Exists(SearchString) Then
                    Subject = GetLastItem()
                    If CaseNo = 1 Then
                        Prompt = GetText(40, 1, False)
                        Prompt = Prompt.Replace("$", Subject)
                        Invite = ShowRequest(Prompt, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                        If Invite = GetText(190, 0, False) Then
                            Outcome = Await ImportFromSubject(Subject)
                        Else
                            ImportExercises()
                            Exit Sub
                        End If
                    ElseIf CaseNo = 2 Then
                        Outcome = Await ImportFromSubject(Subject)
                    Else
                        Outcome = Await ChooseFromSubject(Subject)
                    End If
                Else
                    AllLists = Directory.GetDirectories(FolderBrowserDialog1.SelectedPath)
                    If AllLists.Length > 0 Then
                        SubLists = Directory.GetDirectories(AllLists(0))
                        If SubLists.Length > 0 Then
                            SearchString = FileInDirectory(SubLists(0))
                            If File.Exists(SearchString) Then
                                ' CaseNo 1 imports the whole tree without another question; the
                                ' other cases ask first.
                                If CaseNo = 1 Then
                                    Outcome = Await ImportAll()
                                Else
                                    Invite = ShowRequest(GetText(37, 1, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                                    If Invite = GetText(190, 0, False) Then
                                        Outcome = Await ImportAll()
                                    Else
                                        ImportExercises()
                                        Exit Sub
                                    End If
                                End If
                            Else
                                ShowRequest(GetText(540, 0, False), "OK", "", "", False, 0)
                                Exit Sub
                            End If
                        Else
                            ShowRequest(GetText(540, 0, False), "OK", "", "", False, 0)
                            Exit Sub
                        End If
                    Else
                        ShowRequest(GetText(540, 0, False), "OK", "", "", False, 0)
                        Exit Sub
                    End If
                End If
            Else
                ShowRequest(GetText(540, 0, False), "OK", "", "", False, 0)
                Exit Sub
            End If
        End If
        If Outcome <> "done" Then
            ShowRequest(GetText(129, 0, False) & ControlChars.NewLine & ControlChars.NewLine & Outcome, "", "", "", False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Imports the single exercise folder selected in FolderBrowserDialog1. The parent folder's
    ''' name is taken as the language and may be replaced through CheckForSubject: "Cancel" stops
    ''' and "0" keeps it. A clash in that language's COMMON_RESOURCES gets a new name from
    ''' NewImportExName. The descriptor's code must not check as 0. Classes then gets one
    ''' "language;source path;target name" entry before StartImport, and exceptions are returned as
    ''' text instead of "done".
    ''' </summary>
    Friend Async Function ImportSingle(ByVal ExName As String) As Task(Of String)
        Dim SearchString, AddedFolder, SubJ, FoundName, CurrentName, SearchName, FoundCode, Result As String
        Dim Prompt, SchoolName, StrFound As String
        Dim CountChar As Byte

        Try
            SearchString = FolderBrowserDialog1.SelectedPath
            ' Example: "D:\Pack\Spanish\Verbs" with ExName "Verbs" becomes "D:\Pack\Spanish\";
            ' cutting the last character gives "D:\Pack\Spanish" and the language "Spanish".
            ' CountChar is a Byte, so a parent path over 256 characters overflows and the Catch
            ' returns the error text.
            SearchString = SearchString.Replace(ExName, "")
            CountChar = SearchString.Length
            CountChar -= 1
            SearchString = SearchString.Substring(0, CountChar)
            AddedFolder = Path.GetFileName(SearchString)
            SubJ = AddedFolder
            FoundName = CheckForSubject(AddedFolder)
            If FoundName = "Cancel" Then
                Return "done"
            End If
            If FoundName <> "0" Then
                AddedFolder = FoundName
            End If
            If Directory.Exists(saverep & AddedFolder & "\teachers\COMMON_RESOURCES\" & ExName) Then
                CurrentName = NewImportExName(AddedFolder, ExName)
            Else
                CurrentName = ExName
            End If
            If SubJ <> AddedFolder Then
                ' When the language was replaced, the descriptor is updated to it before its code
                ' and school are read.
                ChangeSubject(FileInDirectory(SearchString & "\" & ExName), AddedFolder)
            End If
            SearchName = FileInDirectory(SearchString & "\" & ExName)
            FoundCode = GetCode(SearchName)
            Result = Await CheckCode(FoundCode, ExName)
            If Result = 0 Then
                Prompt = GetText(535, 0, False)
                Prompt = ExName & " " & Prompt
                ShowRequest(Prompt, "", "", "", False, 0)
                Return "done"
            End If
            SchoolName = GetSchoolName(FileInDirectory(SearchString & "\" & ExName))
            PrepareList(CurrentName, AddedFolder, SchoolName, Result)
            StrFound = AddedFolder & ";" & SearchString & "\" & ExName & ";" & CurrentName
            ReDim Classes(0)
            Classes(0) = StrFound
            StartImport()
            Return "done"
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Imports a tree in which each subfolder of the chosen folder is a language and each folder
    ''' below it is an exercise. Every exercise adds one entry to ListBox_Spare: "language;source
    ''' path;target name", or the same with "Cancel" as the first part when CheckCode returns 0,
    ''' which the TaskNo 7 branch skips. ExNo, a Byte, counts the entries so Classes gets one slot
    ''' per entry before StartImport.
    ''' </summary>
    Friend Async Function ImportAll() As Task(Of String)
        Dim SubjectList(), ExList() As String
        Dim OldSubject, ExName, ExFolder, ExFile, Subject, FoundName, CurrentName, FoundCode, Result As String
        Dim Prompt, SchoolName, StrFound As String
        Dim DontDoIt As Boolean
        Dim ExNo As Byte

        Try
            SubjectList = Nothing
            ExList = Nothing
            OldSubject = ""
            ExName = ""
            ListBox_Spare.Items.Clear()
            SubjectList = Directory.GetDirectories(FolderBrowserDialog1.SelectedPath)
            If SubjectList.Length = 0 Then
                DontDoIt = True
            Else
                For i As Integer = 0 To SubjectList.Length - 1
                    Subject = Path.GetFileName(SubjectList(i))
                    OldSubject = Subject
                    ' Each language may be mapped to another name or cancelled; a "Cancel" ends
                    ' the whole import without starting anything.
                    FoundName = CheckForSubject(Subject)
                    If FoundName = "Cancel" Then
                        Return "done"
                    End If
                    If FoundName <> "0" Then
                        Subject = FoundName
                    End If
                    If OldSubject <> Subject Then
                        ChangeSubject(FileInDirectory(FolderBrowserDialog1.SelectedPath & "\" & OldSubject & "\" & ExName), Subject)
                    End If
                    ExList = Directory.GetDirectories(FolderBrowserDialog1.SelectedPath & "\" & Subject)
                    For j As Integer = 0 To ExList.Length - 1
                        ExFolder = ExList(j)
                        ExName = Path.GetFileName(ExFolder)
                        ' A clash with an existing shared exercise in the target language gets a
                        ' new name from NewImportExName; otherwise the folder name is kept.
                        If Directory.Exists(saverep & Subject & "\teachers\COMMON_RESOURCES\" & ExName) Then
                            CurrentName = NewImportExName(Subject, ExName)
                        Else
                            CurrentName = ExName
                        End If
                        ExFile = FileInDirectory(ExFolder)
                        FoundCode = GetCode(ExFile)
                        Result = Await CheckCode(FoundCode, ExName)
                        If Result = 0 Then
                            Prompt = GetText(535, 0, False)
                            Prompt = ExName & " " & Prompt
                            ShowRequest(Prompt, "", "", "", False, 0)
                            StrFound = "Cancel;" & FolderBrowserDialog1.SelectedPath & "\" & Subject & "\" & ExName & ";" & CurrentName
                        Else
                            SchoolName = GetSchoolName(FileInDirectory(FolderBrowserDialog1.SelectedPath & "\" & OldSubject & "\" & ExName))
                            PrepareList(CurrentName, Subject, SchoolName, Result)
                            StrFound = Subject & ";" & FolderBrowserDialog1.SelectedPath & "\" & Subject & "\" & ExName & ";" & CurrentName
                        End If
                        ListBox_Spare.Items.Add(StrFound)
                        ExNo += 1
                    Next
                Next
            End If
            ReDim Classes(ExNo - 1)
            For n As Integer = 0 To ListBox_Spare.Items.Count - 1
                Classes(n) = CStr(ListBox_Spare.Items(n))
            Next
            StartImport()
            Return "done"
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Works like ImportAll for a single language folder: Subject is the chosen folder's name,
    ''' optionally remapped by CheckForSubject, and each subfolder becomes one exercise entry in
    ''' Classes.
    ''' </summary>
    Friend Async Function ImportFromSubject(ByVal Subject As String) As Task(Of String)
        Dim ClassList(), SubList() As String
        Dim OldSubject, ExName, ExFolder, ExFile, FoundName, CurrentName, FoundCode, Result As String
        Dim Prompt, SchoolName, StrFound As String
        Dim DontDoIt As Boolean
        Dim ExNo As Byte

        Try
            ClassList = Nothing
            SubList = Nothing
            OldSubject = ""
            ExName = ""
            ListBox_Spare.Items.Clear()
            OldSubject = Subject
            FoundName = CheckForSubject(Subject)
            If FoundName = "Cancel" Then
                Return "done"
            End If
            If FoundName <> "0" Then
                Subject = FoundName
            End If
            ClassList = Directory.GetDirectories(FolderBrowserDialog1.SelectedPath)
            If ClassList.Length = 0 Then
                DontDoIt = True
            Else
                For u As Integer = 0 To ClassList.Length - 1
                    ExFolder = ClassList(u)
                    ExName = Path.GetFileName(ExFolder)
                    If Directory.Exists(saverep & Subject & "\teachers\COMMON_RESOURCES\" & ExName) Then
                        CurrentName = NewImportExName(Subject, ExName)
                    Else
                        CurrentName = ExName
                    End If
                    ExFile = FileInDirectory(ExFolder)
                    FoundCode = GetCode(ExFile)
                    Result = Await CheckCode(FoundCode, ExName)
                    If Result = 0 Then
                        Prompt = GetText(535, 0, False)
                        Prompt = ExName & " " & Prompt
                        ShowRequest(Prompt, "", "", "", False, 0)
                        StrFound = "Cancel;" & FolderBrowserDialog1.SelectedPath & "\" & Subject & "\" & ExName & ";" & CurrentName
                    Else
                        SchoolName = GetSchoolName(FileInDirectory(FolderBrowserDialog1.SelectedPath & "\" & ExName))
                        PrepareList(CurrentName, Subject, SchoolName, Result)
                        StrFound = Subject & ";" & FolderBrowserDialog1.SelectedPath & "\" & ExName & ";" & CurrentName
                    End If
                    ListBox_Spare.Items.Add(StrFound)
                    ExNo += 1
                Next
            End If
            ReDim Classes(ExNo - 1)
            For n As Integer = 0 To ListBox_Spare.Items.Count - 1
                Classes(n) = CStr(ListBox_Spare.Items(n))
            Next
            StartImport()
            Return "done"
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Lets the user pick exercises from one language folder through UserSelectList with ListType
    ''' 6. The picks returned in ListBox_Spare become the Classes entries, and a code of 0 turns an
    ''' entry into a "Cancel" one. An empty pick list leaves Classes empty, and StartImport is still
    ''' called.
    ''' </summary>
    Friend Async Function ChooseFromSubject(ByVal Subject As String) As Task(Of String)
        Dim ClassList() As String
        Dim OldSubject, CurrentName, FoundName, NewExName, SearchName, FoundCode, Result As String
        Dim Prompt, SchoolName, StrFound As String

        Try
            ClassList = Directory.GetDirectories(FolderBrowserDialog1.SelectedPath)
            OldSubject = ""
            CurrentName = ""
            ListBox_Spare.Items.Clear()
            OldSubject = Subject
            FoundName = CheckForSubject(Subject)
            If FoundName = "Cancel" Then
                Return "done"
            End If
            If FoundName <> "0" Then
                Subject = FoundName
            End If

            UserSelectList.ListBox_UserSelect.Items.Clear()
            UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
            UserSelectList.ListType = 6
            For i As Integer = 0 To ClassList.Length - 1
                CurrentName = Path.GetFileName(ClassList(i))
                UserSelectList.ListBox_UserSelect.Items.Add(CurrentName)
            Next
            UserSelectList.ShowDialog()

            ReDim Classes(ListBox_Spare.Items.Count - 1)
            For n As Integer = 0 To ListBox_Spare.Items.Count - 1
                CurrentName = CStr(ListBox_Spare.Items(n))
                If Directory.Exists(saverep & Subject & "\teachers\COMMON_RESOURCES\" & CurrentName) Then
                    NewExName = NewImportExName(Subject, CurrentName)
                Else
                    NewExName = CurrentName
                End If
                ' The language change is written into each picked descriptor before its code is
                ' read.
                If OldSubject <> Subject Then
                    ChangeSubject(FileInDirectory(FolderBrowserDialog1.SelectedPath & "\" & CurrentName), Subject)
                End If
                SearchName = FolderBrowserDialog1.SelectedPath & "\" & CurrentName
                SearchName = FileInDirectory(SearchName)
                FoundCode = GetCode(SearchName)
                Result = Await CheckCode(FoundCode, CurrentName)
                If Result <> 0 Then
                    SchoolName = GetSchoolName(FileInDirectory(FolderBrowserDialog1.SelectedPath & "\" & CurrentName))
                    PrepareList(NewExName, Subject, SchoolName, Result)
                    StrFound = Subject & ";" & FolderBrowserDialog1.SelectedPath & "\" & CurrentName & ";" & NewExName
                Else
                    Prompt = GetText(535, 0, False)
                    Prompt = CurrentName & " " & Prompt
                    ShowRequest(Prompt, "", "", "", False, 0)
                    StrFound = "Cancel;" & FolderBrowserDialog1.SelectedPath & "\" & CurrentName & ";" & NewExName
                End If
                Classes(n) = StrFound
            Next

            StartImport()
            Return "done"
        Catch ex As Exception
            Return ex.ToString
        End Try
    End Function

    ''' <summary>
    ''' Renames an exercise in the teacher's folder. The code read from the descriptor is passed
    ''' with the name to checkEx in the browser, and only a result of 1 allows the rename. NewName
    ''' is asked repeatedly until CheckForbidden accepts the name by returning 1. The folder is then
    ''' renamed, and RewriteFile mode 2 renames the descriptor inside it to match.
    ''' </summary>
    Friend Async Sub ChangeExerciseName(ByVal FilePath As String)
        Dim ExName, FoundCode As String
        Dim CodeParts() As String
        Dim Part1, Part2, Part3 As String
        Dim Response As JavascriptResponse
        Dim Forbidden As Integer

        ExName = Path.GetFileNameWithoutExtension(FilePath)
        FoundCode = GetCode(FilePath)
        ' The code is split on "§" and parts 1 to 3 are passed on; part 0 is not used, and a code
        ' with fewer than four parts throws.
        CodeParts = FoundCode.Split("§"c)
        Part1 = CodeParts(1).Trim
        Part2 = CodeParts(2).Trim
        Part3 = CodeParts(3).Trim
        Response = Await Browser.EvaluateScriptAsync("checkEx('" & HttpUtility.JavaScriptStringEncode(Part1) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(Part2) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(Part3) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(ExName) & "');")
        If Response.Result = 0 Or Response.Result > 1 Then
            ShowRequest(GetText(24, 1, False), "", "", "", False, 0)
            Exit Sub
        End If
        If Response.Result > 1 Then
            ShowRequest(GetText(24, 1, False), "", "", "", False, 0)
            Exit Sub
        End If
        ' Forbidden starts at 0, so the prompt runs at least once; cancelling leaves the folder
        ' untouched.
        Do While Forbidden <> 1
            Name2 = NewName(saverep & language & "\teachers\" & teacher, ExName, True)
            If Name2 = "Cancel" Or Name2 = Nothing Then
                Exit Sub
            End If
            Forbidden = CInt(CheckForbidden(Name2))
        Loop
        ' RenameDirectory takes only the new name, not a path; the descriptor inside still carries
        ' ExName until RewriteFile runs.
        My.Computer.FileSystem.RenameDirectory(saverep & language & "\teachers\" & teacher & "\" & ExName, Name2)
        Await RewriteFile(saverep & language & "\teachers\" & teacher & "\" & Name2 & "\" & ExName & ".jrd", 2)
    End Sub

    ''' <summary>
    ''' Rewrites a .jrd descriptor so its name, folder paths and code match Name2, then saves it as
    ''' Name2.jrd in the folder chosen by Mode: 1 the shared area, 2 and 4 the teacher's folder, any
    ''' other value USBDirectory. It relies on FileOut holding the old exercise name. The layout
    ''' depends on entry 1: "images" descriptors keep name, path and code at entries 3, 4 and 8;
    ''' others keep them at 2, 8 and 16, with a media path at 7.
    ''' </summary>
    Friend Async Function RewriteFile(ByVal ExFile As String, ByVal Mode As Integer, Optional ByVal Details As String = Nothing) As Task(Of String)
        Dim FileText As StringBuilder
        Dim TargetFolder, FoundCode, Content, NewPath, NewFile, OldFile, AllText As String
        Dim Lines(), PathParts(), CodeParts() As String
        Dim CodeState As Integer

        FileText = New StringBuilder
        If Mode = 1 Then
            TargetFolder = saverep & language & "\teachers\COMMON_RESOURCES\" & Name2
        ElseIf Mode = 2 Or Mode = 4 Then
            TargetFolder = saverep & language & "\teachers\" & teacher & "\" & Name2
        Else
            TargetFolder = USBDirectory & "\" & Name2
        End If
        ' The read-only attribute is cleared first so the old descriptor can be deleted once the
        ' new one has been built.
        File.SetAttributes(ExFile, FileAttributes.Normal)
        FoundCode = GetCode(ExFile)
        Content = ReadThisFile(ExFile)
        ' Empty lines are dropped by the split, so the indexes below count only the non-empty
        ' lines of the descriptor.
        Lines = Content.Split(ControlChars.NewLine.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        ' The old code is checked against FileOut before a new one is made for Name2. In mode 1, a
        ' state below 2 makes the paths point at the current language and teacher.
        CodeState = CInt(Await CheckCode(FoundCode, FileOut))
        FoundCode = Await CreateCode(Name2)
        If Lines(1).Trim = "images" Then
            Lines(3) = Name2
            PathParts = Lines(4).Split("\"c)
            ' Example: with Name2 "Verbs2", the path "Spanish,T1\Verbs\" becomes
            ' "Spanish,T1\Verbs2\"; in mode 1 with a state below 2, language "French" and teacher
            ' "T2", it becomes "French,T2\Verbs2\".
            If Mode = 1 And CodeState < 2 Then
                NewPath = language & "," & teacher & "\" & Name2 & "\"
            Else
                NewPath = PathParts(0) & "\" & Name2 & "\"
            End If
            Lines(4) = NewPath
            CodeParts = Lines(8).Split(","c)
            ' The text before the first comma is kept, and everything after it is replaced by the
            ' new code.
            Lines(8) = CodeParts(0).Trim & "," & FoundCode
        Else
            Lines(2) = Name2
            ' A media path containing "//" is left alone. Otherwise FileOut in its file name is
            ' replaced by Name2, and when that changes the name, the media file itself is renamed
            ' inside TargetFolder and set read-only again.
            If InStr(Lines(7), "//") = 0 Then
                PathParts = Lines(7).Trim.Split("\"c)
                OldFile = PathParts(2).Trim
                NewFile = OldFile.Replace(FileOut, Name2)
                If Mode = 1 And CodeState < 2 Then
                    NewPath = language & "," & teacher & "\" & Name2 & "\" & NewFile
                Else
                    NewPath = PathParts(0) & "\" & Name2 & "\" & NewFile
                End If
                Lines(7) = NewPath
                If NewFile <> OldFile Then
                    File.SetAttributes(TargetFolder & "\" & OldFile, FileAttributes.Normal)
                    My.Computer.FileSystem.RenameFile(TargetFolder & "\" & OldFile, NewFile)
                    File.SetAttributes(TargetFolder & "\" & NewFile, FileAttributes.ReadOnly)
                End If
            End If
            PathParts = Lines(8).Split("\"c)
            If Mode = 1 And CodeState < 2 Then
                NewPath = language & "," & teacher & "\" & Name2 & "\"
            Else
                NewPath = PathParts(0) & "\" & Name2 & "\"
            End If
            Lines(8) = NewPath
            ' Descriptors other than "images" keep the code on a line of its own, which is
            ' replaced whole.
            Lines(16) = FoundCode
        End If
        For i As Integer = 0 To Lines.Length - 1
            FileText.AppendLine(Lines(i).Trim)
        Next
        ' The lines are trimmed and joined with line breaks, and the whole text is trimmed. The
        ' old file is deleted before the new one is written under Name2 and made read-only.
        File.Delete(ExFile)
        ExFile = TargetFolder & "\" & Name2 & ".jrd"
        AllText = FileText.ToString
        AllText = AllText.Trim
        WriteThisFile(ExFile, AllText, False)
        File.SetAttributes(ExFile, FileAttributes.ReadOnly)
        ' Modes 1 and 3 also remove a .ctr file still named after FileOut from the target folder.
        If (Mode = 1 Or Mode = 3) AndAlso File.Exists(TargetFolder & "\" & FileOut & ".ctr") Then
            File.SetAttributes(TargetFolder & "\" & FileOut & ".ctr", FileAttributes.Normal)
            File.Delete(TargetFolder & "\" & FileOut & ".ctr")
        End If
        ' TaskNo 7 refreshes once after all its rewrites, so the per-file refresh is skipped
        ' there; modes 3 and 4 never refresh here.
        If Mode < 3 And Not TaskNo = 7 Then
            PlayOnList()
            If Mode = 1 Then
                GetCommonFiles()
            ElseIf Mode = 2 Then
                GetProjectFiles()
            End If
        End If
        Return "done"
    End Function

    ''' <summary>
    ''' Checks an exercise code by calling checkEx in the embedded browser with parts 1 to 3 of the
    ''' "§"-separated code, the exercise name, null and School. JavaScriptStringEncode escapes
    ''' quotes and backslashes so each value stays inside its single-quoted literal. The result is
    ''' returned as text, and callers treat 0, 1 and values above 1 differently.
    ''' </summary>
    Friend Async Function CheckCode(ByVal Code As String, ByVal ExName As String) As Task(Of String)
        Dim CodeParts() As String
        Dim Part1, Part2, Part3 As String
        Dim Response As JavascriptResponse

        CodeParts = Code.Split("§"c)
        Part1 = CodeParts(1).Trim
        Part2 = CodeParts(2).Trim
        Part3 = CodeParts(3).Trim
        Response = Await Browser.EvaluateScriptAsync("checkEx('" & HttpUtility.JavaScriptStringEncode(Part1) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(Part2) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(Part3) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(ExName) & "',null,'" &
                                                     HttpUtility.JavaScriptStringEncode(School) & "');")
        Return CStr(Response.Result)
    End Function

    ''' <summary>
    ''' Asks createCode in the browser for a new code for the name and School, then strips spaces,
    ''' carriage returns and line feeds so the code fits on one descriptor line.
    ''' </summary>
    Friend Async Function CreateCode(ByVal ExName As String, Optional ByVal Details As String = Nothing) As Task(Of String)
        Dim Response As JavascriptResponse
        Dim NewCode As String

        Response = Await Browser.EvaluateScriptAsync("createCode('" & HttpUtility.JavaScriptStringEncode(ExName) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(School) & "', null, null);")
        NewCode = CStr(Response.Result)
        NewCode = NewCode.Replace(" ", "")
        NewCode = NewCode.Replace(ControlChars.Cr, "")
        NewCode = NewCode.Replace(ControlChars.Lf, "")
        Return NewCode
    End Function

End Class
