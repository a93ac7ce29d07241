Imports System.IO
Imports System.Text

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    Public ShowGradeNo As Byte
    Private MyTitle As String
    Private PlayerCheckState As Byte

    Private Function PrepareUSB() As Byte
        Dim Response As String
        Dim Outcome As Byte
        If USBUsed = False Then
            Response = ShowRequest(GetText(4, 1), GetText(180), GetText(190), GetText(334), False, 0)
            If Response = GetText(334) Or Response = "Cancel" Or Response = Nothing Then
                Outcome = 3 ' cancel
            ElseIf Response = GetText(190) Then ' Ordi
                Response = ShowRequest(GetText(6, 1), "Médiacours", GetText(7, 1), GetText(334), False, 0)
                If Response = "Médiacours" Then
                    Outcome = 1 ' init file
                ElseIf Response = GetText(7, 1) Then
                    Outcome = 2 ' user file
                Else
                    Outcome = 3 ' cancel
                End If
            Else
                Outcome = 0 ' USB
            End If
        Else
            Outcome = 0
        End If
        Return Outcome
    End Function

    Private Sub UserFindUSB(ByVal TransferType As Byte)
        Dim dirStr As String = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)              'Choose PC only as path
        FolderBrowserDialog1.SelectedPath = dirStr
        FolderBrowserDialog1.Description = "1) " & GetText(3, 1) & vbCrLf & "2) " & GetText(78) '"Choisir le disque du clé USB"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then                           'User to Choose only the drive
            If FolderBrowserDialog1.SelectedPath.Length > 3 Then
                Exit Sub
            Else
                Drive_Name = FolderBrowserDialog1.SelectedPath
            End If
        End If
        USBUsed = True
        If TransferType = 0 Then ' Import Export
            ExercisesOut()
        ElseIf TransferType = 1 Then ' Backup
            WorkOut()
        End If
    End Sub

    Private Async Sub Button_Import_Export_Click(sender As Object, e As EventArgs) Handles Button_Import_Export.Click
        Dim ex As Task
        Dim CheckText As String
        Dim Decision As String

        If System.IO.Directory.Exists(saverep + CurrentSubject) = False Then
            CheckText = ShowRequest(GetText(26, 1), GetText(27, 1), GetText(28, 1), GetText(334), False, 0) ' add a subject
            If CheckText = GetText(334) Then
                Exit Sub
            ElseIf CheckText = GetText(28, 1) Then
                Decision = IO.File.ReadAllText(CurrentUserFile("Teachers")).Trim
                Dim mylist As New List(Of String)
                For Each line As String In Decision.Split(vbCrLf)
                    If line.StartsWith("Subjects") Then
                        mylist.Add(line)
                        Exit For
                    End If
                Next
                IxdaNo.GetSubjects(mylist)
                Await SubjectLoad()
            End If
        End If
        ex = ExerciseBackup() ' in case we need to protect the existing directory
        ImportExercises()
    End Sub

    Private Async Sub ImportExercises(Optional FolderToOpen As String = Nothing)
        Dim FullPath As String
        Dim ExerciseName As String
        Dim myDir As DirectoryInfo
        Dim FileExistsCount As Byte
        Dim UserChoice As String
        Dim CheckText As String
        Dim Check As String
        Dim mycommand As Task(Of String)
        Dim myall As Task(Of String)
        Dim mysubject As Task(Of String)
        Dim mychooseFromSubject As Task(Of String)

        If FolderToOpen Is Nothing Then ' from Ex_Browser (single selection) or open Ex_Browser
            Exercise_Browser.ShowDialog()
            If UserChoice = GetText(240) Then
                mysubject = ImportFromSubject(Exercise_Browser.WebBrowser_ExBrowser.Document.GetElementById("1").InnerText.TrimEnd)
                Check = Await mysubject
            ElseIf UserChoice = GetText(241) Then
                myall = ImportFromSubject("All")
                Check = Await myall ' Grab the result when ready.
                Exit Sub
            ElseIf UserChoice = GetText(334) Or UserChoice = "Cancel" Then
                Module1.Printing = False
                Module1.Scanning = False
                Porting = False
                Exit Sub
            Else
                mycommand = ImportSingle(UserChoice)
                Check = Await mycommand ' Grab the result when ready.
            End If
            If Check = "0" Then
                Exercise_Browser.WebBrowser_ExBrowser.Url = New Uri(ExportPath + "ExBrowser.htm")
                Exit Sub
            End If

        Else ' multiple ExerciseName, one emplacementt
            Module1.Wait(1)
            FolderBrowserDialog1.Description = GetText(214) + GetLastItem() + "\?"
            CheckText = ShowRequest(FolderBrowserDialog1.Description, GetText(60) + ".", GetText(215), GetText(334), False, 0)
            If CheckText = GetText(334) Then ' cancel
                Exercise_Browser.WebBrowser_ExBrowser.Url = New Uri(ExportPath + "ExBrowser.htm")
                Exit Sub
            ElseIf CheckText = GetText(215) Then ' start again choose ExerciseName
                Exercise_Browser.WebBrowser_ExBrowser.Url = New Uri(ExportPath + "ExBrowser.htm")
                Exit Sub
            End If
        End If
        StartImport()
    End Sub

    Private Function GetLastItem()
        Dim MyList As String
        MyList = FolderBrowserDialog1.SelectedPath
        Dim LineIndex As Byte
        Dim Path() As String = MyList.Split("\")
        LineIndex = Path.Length
        LineIndex = LineIndex - 1
        Return Path(LineIndex)
    End Function

    Private Async Function ImportSingle(ExerciseName As String) As Task(Of String)

        Dim FullPath As String
        Dim dl As String
        Dim dir As Task(Of String)
        Dim codeAsync As Task(Of String)
        Dim CheckText As String
        Dim Check As String
        Dim mycode As String
        FullPath = ExportPath + ExerciseName

        dl = GetSubject(FullPath)
        CheckText = CheckForSubject(dl)
        If CheckText = GetText(334) Then ' cancel
            Return "0" ' User_Msg will be deleted by CopyExportedExerciseIn if no files were transferred
        ElseIf CheckText = "0" Then ' add subject
            dir = CopyExportedExerciseIn(ExerciseName, False) ' as far as we know from now on we have a decent copy of the ExerciseName in Ex_Names path
        ElseIf CheckText = dl Then ' subjects do not match - correct
            dir = CopyExportedExerciseIn(ExerciseName, False, dl + "\teachers\COMMON_RESOURCES\")
        End If
        Check = Await dir ' Grab the result when ready.
        Return Check
    End Function

    Private Async Function ImportAll() As Task(Of String)

        Dim ExerciseName As String
        Dim FullPath As String
        Dim dir As Task(Of String)
        Dim Check As String
        For Each ExerciseName In System.IO.Directory.GetDirectories(ExportPath)
            FullPath = ExportPath + ExerciseName
            Module1.Wait(1)
            dir = ImportSingle(ExerciseName) ' ***as far as we know from now on we have a decent copy in Ex_Names path********
            Check = Await dir ' Grab the result when ready.
            If Module1.Porting = False Then ' cancel
                Exit Function
            End If
        Next

    End Function

    Private Async Function ImportFromSubject(Subject As String) As Task(Of String)

        Dim ExerciseName As String
        Dim FullPath As String
        Dim dl As String
        Dim mycode As String
        Dim dir As Task(Of String)
        Dim Check As String
        For Each ExerciseName In System.IO.Directory.GetDirectories(ExportPath)
            If GetSubject(ExportPath + ExerciseName) = Subject Then
                FullPath = ExportPath + ExerciseName
                dl = GetSubject(FullPath)
                Module1.Wait(1)
                dir = CopyExportedExerciseIn(ExerciseName, False) ' as far as we know from now on we have a decent copy of the ExerciseName in Ex_Names path
                Check = Await dir ' Grab the result when ready.
                If Module1.Porting = False Then ' cancel
                    Exit Function
                End If
            End If
        Next

    End Function

    Private Async Function ChooseFromSubject(Subject As String) As Task(Of String)

        Dim ExerciseName As String
        Dim dl As String
        Dim dir As Task(Of String)
        Dim Check As String
        For Each ExerciseName In System.IO.Directory.GetDirectories(ExportPath)
            Module1.Wait(1)
            dl = GetSubject(ExportPath + ExerciseName) 'GetExportSubject
            Module1.Wait(1)
            If dl = Subject Then
                MsgBox(ExerciseName)
                dir = CopyExportedExerciseIn(ExerciseName, False) ' as far as we know from now on we have a decent copy of the ExerciseName in Ex_Names path
                Check = Await dir ' Grab the result when ready.
                If Module1.Porting = False Then ' cancel
                    Exit Function
                End If
            End If
        Next
    End Function

    Private Sub StartImport()
        Porting = False
        Button_Import_Export.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        Busy = True
        Timer_Progress.Start()
        TaskNo = 7
        StartWorker()
    End Sub

    Private Function GetSchoolName(Path As String)
        Dim myText As String
        Dim linesfile() As String
        Dim myline As String
        Dim newline() As String
        Dim subj As String
        Dim mypath() As String
        myText = ReadThisFile(Path)
        linesfile = myText.Split(vbCrLf.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
        subj = linesfile(1)
        If subj = "images" Then
            myline = linesfile(4)
        Else
            myline = linesfile(8)
        End If
        newline = myline.Split(",")
        myline = newline(1)
        mypath = myline.Split("\")
        Return mypath(0).Trim
    End Function

    Private Function CheckForSubject(Subject As String) As String
        Dim oldSubjects As String
        Dim myText As String
        Dim prompt As String
        Dim response As String
        Dim answer As String
        Dim subjects() As String
        Dim i As Integer
        If System.IO.Directory.Exists(saverep + Subject + "\teachers\COMMON_RESOURCES\") = False Then
            prompt = Subject + " " & GetText(44, 1)
            response = ShowRequest(prompt, GetText(45, 1), GetText(46, 1), GetText(334), False, 0)
            If response = GetText(45, 1) Then
                System.IO.Directory.CreateDirectory(saverep + Subject + "\teachers\COMMON_RESOURCES\")
                System.IO.Directory.CreateDirectory(saverep + Subject + "\" + CurrentYear + "\classes")
                oldSubjects = ReadThisFile(saverep + "start.dat")
                oldSubjects = oldSubjects + vbCrLf + Subject
                WriteThisFile(saverep + "start.dat", oldSubjects, False)
                Return "0"
            ElseIf response = GetText(46, 1) Then
                UserSelectList.ListBox_UserSelect.Items.Clear()
                UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.One
                myText = ReadThisFile(saverep + "start.dat")
                subjects = myText.Split(vbCrLf.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
                For i = 0 To subjects.Length - 1
                    UserSelectList.ListBox_UserSelect.Items.Add(subjects(i))
                Next
                UserSelectList.Text = GetText(50, 1)
                UserSelectList.ShowDialog()
                answer = Start.Label_Test.Text
                If answer = Nothing Then Return "Cancel"
                Return answer
            Else
                Return "Cancel"
            End If
        Else
            Return "0"
        End If
    End Function

    Private Sub PrepareList(ByVal ExerciseName As String, ByVal Subject As String, ByVal SchoolName As String, ByVal Status As String)
        Dim itm As ListViewItem
        Dim vals() As String = {ExerciseName, Subject, Nothing, Nothing, Nothing}
        If Status = "1" Then
            vals(2) = Module1.GetText(180)
        Else
            vals(2) = Module1.GetText(190)
        End If
        vals(3) = SchoolName
        itm = New ListViewItem(vals)
        Exercise_Viewer.ListView_Exercises2.Items.Add(itm)
    End Sub

    Private Function NewImportExName(Subject As String, ExerciseName As String) As String
        Dim i As Byte
        Dim j As Integer
        Dim Good As Boolean
        Dim letter As Integer
        Dim Word As Boolean
        If System.IO.Directory.Exists(saverep + Subject + "\teachers\COMMON_RESOURCES\" + ExerciseName) Then ' We already have a copy of Exercise with same name in this subject
            i = 1
            If ExerciseName.Length > 1 Then

                j = ExerciseName.Length - 1
                If IsNumeric(ExerciseName(j)) Then
                    Word = True
                    Do Until ExerciseName(j) = "-" Or j = 1
                        j = j - 1
                        i = i + 1
                        If IsNumeric(ExerciseName(j)) Then
                            ' still in the number, keep going back
                        Else
                            If ExerciseName(j) = "-" Then
                                Continue Do
                            End If
                            Word = False
                            Exit Do
                        End If
                    Loop
                End If
                If Word Then ' Exercise name probably already has base version so remove number from short term memory
                    ExerciseName = ExerciseName.Substring(0, ExerciseName.Length - i)
                End If
                Do Until Good
                    Good = False
                    If System.IO.Directory.Exists(saverep + Subject + "\teachers\COMMON_RESOURCES\\" + ExerciseName) Then
                        Good = False
                        ExerciseName = ExerciseName.Replace("-" & letter, "") ' remove old number
                        letter = letter + 1
                        ExerciseName = ExerciseName + "-" & letter ' Append new number
                    Else
                        Good = True
                    End If
                Loop
            End If
        End If
        Return ExerciseName
    End Function

    Private Function GetSubject(PathAndFile As String)
        Dim myText As String
        Dim linesfile() As String
        Dim myline As String
        Dim newline() As String
        Dim subj As String

        myText = ReadThisFile(PathAndFile)
        linesfile = myText.Split(vbCrLf.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
        subj = linesfile(1).Trim
        If subj = "images" Then
            myline = linesfile(4).Trim
        Else
            myline = linesfile(7).Trim
        End If
        newline = myline.Split(",")
        subj = newline(0).Trim
        Return subj
    End Function
    Private Sub ChangeSubject(Path As String, Subject As String)
        If IO.File.Exists(Path) Then
            IO.File.SetAttributes(Path, IO.FileAttributes.Normal)
        End If
        Dim myText As String
        Dim linesfile() As String
        Dim myline As String
        Dim newline() As String
        Dim subj As String
        Dim iss1 As Boolean
        Dim sb As New Text.StringBuilder
        myText = ReadThisFile(Path)
        linesfile = myText.Split(vbCrLf.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
        subj = linesfile(1).Trim
        If subj = "images" Then
            iss1 = True
            myline = linesfile(4).Trim
        Else
            myline = linesfile(7).Trim
        End If
        newline = myline.Split(",")
        subj = newline(1).Trim
        myline = Subject + "," + subj
        If iss1 Then
            linesfile(4) = myline
        Else
            linesfile(7) = myline
            myline = linesfile(8).Trim
            subj = newline(1).Trim
            myline = Subject + "," + subj
            linesfile(8) = myline
        End If
        For i = 0 To linesfile.Length - 1
            sb.AppendLine(linesfile(i).Trim)
        Next
        WriteThisFile(Path, sb.ToString, False)
        IO.File.SetAttributes(Path, IO.FileAttributes.ReadOnly)
    End Sub

    Private Sub Button_Backup_Click(sender As Object, e As EventArgs) Handles Button_Backup.Click
        Dim DirectionCheck As Byte
        DirectionCheck = PrepareUSB()
        If DirectionCheck = 3 Then Exit Sub
        If DirectionCheck = 1 Or DirectionCheck = 0 Then
            GetUSBFolder(1)
        Else
            UserFindUSB(1)

        End If

    End Sub

    Private Sub Timer_Progress_Tick(sender As Object, e As EventArgs) Handles Timer_Progress.Tick
        Progress()
    End Sub

    Private Function Zip(ByVal myFolder As String, ByVal MyZip As String)
        Try
            Dim zip1 As New Ionic.Zip.ZipFile
            zip1.AddDirectory(myFolder)
            zip1.Save(MyZip)
            Return 1
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try
    End Function

    Private Function UnZip(ByVal myZip, ByVal myTargetDir)

        Try
            Dim zip1 As Ionic.Zip.ZipFile = Ionic.Zip.ZipFile.Read(myZip)
            zip1.ExtractAll(myTargetDir, Ionic.Zip.ExtractExistingFileAction.OverwriteSilently)
            Return 1
        Catch ex As Exception
            MsgBox(ex.ToString)
            Return 0
        End Try

    End Function

    Private Sub Teacher_Console_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        Refresh()
    End Sub

    Private Sub TextBox_UserName_GotFocus(sender As Object, e As EventArgs) Handles TextBox_UserName.GotFocus
        Button_Access.Focus()
    End Sub

    Private Sub TextBox_UserName2_GotFocus(sender As Object, e As EventArgs) Handles TextBox_UserName2.GotFocus
        Button_Help.Focus()
    End Sub

    Private Async Sub ChangeExerciseName(FileName As String)
        Dim subject As String = GetSubject(FileName)
        Dim audio As Task(Of Boolean)
        Dim FolderName As Task(Of Boolean)
        Dim LoadOk As Boolean
        ChangeSubject(FileName, subject)
        If AutoMode = False Then Progress()
        audio = SubjectLoad()
        LoadOk = Await audio
        FolderName = SetSampleName()
    End Sub

    Private Sub Timer_Play_Display_Tick(sender As Object, e As EventArgs) Handles Timer_Play_Display.Tick
        Timer_Play_Display.Stop()
        If Button_DisplayText.Visible = False Then
            If Button_Listen.Enabled Then
                If Label_Grade1.Text = Nothing Then
                    PlayerCheckState = 1
                    PlayMP3()
                End If
            End If
        ElseIf ShowGradeNo = 0 Then
            If Button_DisplayText.Enabled Then
                If Label_Grade1.Text = Nothing Then
                    Pad.EnterGrades = True
                    DisplayText(False, False)
                End If
            End If
        Else
            ShowGradeNo = 0
            EnterGrades(0, False)
        End If
    End Sub

    Private Sub LinkLabel_Video_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles LinkLabel_Video.LinkClicked
        ShowVideo()
    End Sub

    Private Sub ShowVideo()
        Dim MyString As String
        MyString = DefaultLanguage(0) & DefaultLanguage(1)
        Using New HourGlass()
            If Panel_Overlay1.Visible Then ' Assemblez
                Process.Start("https://www.teacher-help.example/Help/MDCT_" + MyString + ".html#teacher1")
            Else ' Travaillez
                Process.Start("https://www.teacher-help.example/Help/MDCT_" + MyString + ".html#teacher3")
            End If
            Sleep(1000)
        End Using
    End Sub

    Private Async Function RewriteFile(FileName As String, ListNo As Byte, Optional Purchaser As String = Nothing) As Task(Of String)

        Dim i As Integer
        Dim ExistingContent As String
        Dim NewContent As String
        Dim myfile() As String
        Dim myline() As String
        Dim ExistingList As String
        Dim NewList As String = Nothing
        ExistingContent = ReadThisFile(FileName) ' memory variable
        ExistingContent = ExistingContent.TrimEnd
        NewContent = Nothing
        myfile = ExistingContent.Split(vbCrLf)
        For i = 0 To myfile.Length - 1
            myline = myfile(i).Split(",")
            ExistingList = myline(ListNo).Trim
            If ListNo = 8 And Not myline(ListNo) = " " Then
                Dim codeAsync As Task(Of String) = CheckCode(myline(ListNo), myline(9).Trim)
                Dim Check As String = Await codeAsync ' Grab the result when ready.
                NewList = Check
            ElseIf ListNo = 12 And Not myline(ListNo) = " " Then
                Dim codeAsync As Task(Of String) = CreateCode(myline(0).Trim, Purchaser)
                Dim Check As String = Await codeAsync ' Grab the result when ready.
                NewList = Check
            Else
                NewList = myline(ListNo).Trim
            End If
            NewContent = NewContent + myline(0).Trim + "," + myline(1).Trim + "," + myline(2).Trim + "," + myline(3).Trim + "," + myline(4).Trim + "," + myline(5).Trim + "," + myline(6).Trim + "," + myline(7).Trim + "," + myline(8).Trim + "," + myline(9).Trim + "," + myline(10).Trim + "," + myline(11).Trim + "," + NewList + vbCrLf
        Next
        Return NewContent
    End Function

    Private Sub Timer_Transition_Tick(sender As Object, e As EventArgs) Handles Timer_Transition.Tick
        Timer_Transition.Stop()
        Transitioning = False
    End Sub

    Public Async Function CheckCode(MyCode As String, MyName As String) As Task(Of String)

        Dim bn As String
        Dim ch As String
        Dim sec As Task(Of Object)
        Dim len As Byte

        ch = LCase(MyName + MyCode)
        len = ch.Length
        Seed = 0
        For i = 0 To CipherPath1.Length - 1
            If ch.Length <= i Then
                If 59 >= i Then ' SPECIAL CASE - Concerning codes of less than 9 characters
                    bn = bn + tohex(CipherPath1(59 - i))
                Else
                    bn = bn + "F"
                End If
            ElseIf 59 >= i Then
                bn = bn + tohex(AscW(ch.Chars(i)) - 96) ' define a number from the A-Z 1-26 values of the first 60 characters
            Else
                sec = GetMyCharacters(ch) ' rest of code = Windows32 codepage 1252 character values
                bn = bn + sec.ToString
            End If
        Next
        While len > 9
            bn = LeftByteShift(bn, 8) ' HEX shift
            len = len - 6
        End While
        If len < 9 Then
            bn = LeftByteShift(bn, 2)
        End If
        Return bn
    End Function

    Private Async Function CreateCode(MyName As String, Optional Purchaser As String = Nothing) As Task(Of String)

        Dim bn As String
        Dim ch As String
        Dim sec As Task(Of Object)
        Dim len As Byte

        ch = If(Purchaser = "1", LCase(MyName + "Branelioultimatestore"), LCase(MyName + "Branelio"))
        len = ch.Length
        For i = 0 To CipherPath1.Length - 1
            If ch.Length <= i Then
                If 59 >= i Then ' SPECIAL CASE - Concerning codes of less than 3 characters
                    bn = bn + tohex(CipherPath1(59 - i))
                Else
                    bn = bn + "F"
                End If
            ElseIf 59 >= i Then
                bn = bn + tohex(AscW(ch.Chars(i)) - 96) ' define a number from the A-Z 1-26 values of the first 60 characters
            Else
                sec = GetMyCharacters(ch) ' rest of code = Windows32 codepage 1252 character values
                bn = bn + sec.ToString
            End If
        Next
        While len > 9
            bn = LeftByteShift(bn, 8) ' HEX shift
            len = len - 9
        End While
        If len < 9 Then
            bn = LeftByteShift(bn, 2)
        End If
        Return bn
    End Function

    Private Sub Timer_CheckLoading_Tick(sender As Object, e As EventArgs) Handles Timer_CheckLoading.Tick
        If MyTitle = "ready" Then
            Timer_CheckLoading.Stop()
            BrowserReady = True
            If ListToDo = 1 Then ' Common
                ListBoxCommon_Response()
            ElseIf ListToDo = 2 Then ' Perso
                ListBoxPerso_Response()
            End If
            ListToDo = 0
        End If
    End Sub

    Private Sub Panel_Backdrop_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Backdrop.Paint
    End Sub

End Class
