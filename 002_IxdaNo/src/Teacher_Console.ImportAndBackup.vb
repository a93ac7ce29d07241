Imports System.IO
Imports System.Text

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When nonzero, the next Timer_Play_Display tick opens grade entry instead of showing the
    ''' text, then puts this back to 0.
    ''' </summary>
    Public ShowGradeNo As Byte
    ''' <summary>
    ''' Timer_CheckLoading polls this until it reads "ready"; it is set elsewhere.
    ''' </summary>
    Private MyTitle As String
    ''' <summary>
    ''' Set to 1 just before PlayMP3 is started from Timer_Play_Display.
    ''' </summary>
    Private PlayerCheckState As Byte

    ''' <summary>
    ''' Returns a code that Button_Backup_Click acts on: 0 for the drive already chosen or the first
    ''' button, 1 for the named init-file button, 2 for the user-file button, 3 for cancel.
    ''' </summary>
    Private Function PrepareUSB() As Byte
        Dim Response As String
        Dim Outcome As Byte
        ' After UserFindUSB has set USBUsed, no question is asked and 0 is returned at once.
        If USBUsed = False Then
            Response = ShowRequest(GetText(4, 1), GetText(180), GetText(190), GetText(334), False, 0)
            ' Closing the dialog or pressing its cancel counts the same as the cancel button.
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
                ' Only the remaining button, GetText(180), reaches here.
                Outcome = 0 ' USB
            End If
        Else
            Outcome = 0
        End If
        Return Outcome
    End Function

    ''' <summary>
    ''' Accepts only a drive root. A cancelled dialog clears Drive_Name, and a longer path leaves
    ''' everything unchanged. Only a root sets USBUsed and starts ExercisesOut (TransferType 0) or
    ''' WorkOut (TransferType 1).
    ''' </summary>
    Private Sub UserFindUSB(ByVal TransferType As Byte)
        Dim dirStr As String = Environment.GetFolderPath(Environment.SpecialFolder.MyComputer)              'Choose PC only as path
        FolderBrowserDialog1.SelectedPath = dirStr
        FolderBrowserDialog1.Description = "1) " & GetText(3, 1) & vbCrLf & "2) " & GetText(78) '"Choisir le disque du clé USB"
        If FolderBrowserDialog1.ShowDialog() = Windows.Forms.DialogResult.OK Then                           'User to Choose only the drive
            ' A root such as "E:\" is 3 characters and is kept. "E:\Docs" is 7, so the sub returns
            ' silently without setting USBUsed.
            If FolderBrowserDialog1.SelectedPath.Length > 3 Then
                Exit Sub
            Else
                Drive_Name = FolderBrowserDialog1.SelectedPath
            End If
        Else
            Drive_Name = Nothing
            Exit Sub
        End If
        ' From now on PrepareUSB skips its questions and returns 0.
        USBUsed = True
        If TransferType = 0 Then ' Import Export
            ExercisesOut()
        ElseIf TransferType = 1 Then ' Backup
            WorkOut()
        End If
    End Sub



    ''' <summary>
    ''' Returns the last segment of the dialog's selected path. "E:\Work\Class" gives "Class", while
    ''' a root "E:\" splits into "E:" and "", so it gives an empty string.
    ''' </summary>
    Private Function GetLastItem()
        Dim MyList As String
        MyList = FolderBrowserDialog1.SelectedPath
        Dim LineIndex As Byte
        Dim Path() As String = MyList.Split("\"c, IO.Path.DirectorySeparatorChar)
        LineIndex = Path.Length
        LineIndex = LineIndex - 1
        Return Path(LineIndex)
    End Function





    ''' <summary>
    ''' Busy makes a close ask for confirmation, and the progress timer calls Progress on each tick.
    ''' TaskNo is set before StartWorker is called.
    ''' </summary>
    Private Sub StartImport()
        Porting = False
        Button_Import_Export.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor
        Busy = True
        Timer_Progress.Start()
        TaskNo = 7
        StartWorker()
    End Sub

    ''' <summary>
    ''' Empty entries are dropped by the split, so line indexes count only non-blank lines. With
    ''' "images" as the second line the fifth line is read, otherwise the ninth. The second comma
    ''' field is cut at its first backslash, so "Math, School A\x" gives "School A".
    ''' </summary>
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

    ''' <summary>
    ''' Returns "0" when the subject folder exists or has just been created, the picked subject name
    ''' when the user chooses another subject, and "Cancel" otherwise.
    ''' </summary>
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
                ' The new name is appended after a line break. Readers of start.dat drop empty
                ' entries, so a blank line does not become a subject.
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
                ' The selection dialog leaves its choice in this label. Clearing it first means an
                ' empty result after the dialog closes is read as a cancel.
                Start.Label_Test.Text = Nothing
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

    ''' <summary>
    ''' Adds one five-column row to the exercise viewer: name, subject, status text, school and an
    ''' empty fifth column. Status "1" shows GetText(180), and any other value shows GetText(190).
    ''' </summary>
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

    ''' <summary>
    ''' When a folder with this name already exists, a "-n" suffix is tried from 1 upward until a
    ''' free name is found. A name of one character is returned unchanged.
    ''' </summary>
    Private Function NewImportExName(Subject As String, ExerciseName As String) As String
        Dim i As Byte
        Dim j As Integer
        Dim Good As Boolean
        Dim letter As Integer
        Dim Word As Boolean
        If System.IO.Directory.Exists(saverep + Subject + "\teachers\COMMON_RESOURCES\" + ExerciseName) Then ' We already have a copy of Exercise with same name in this subject
            i = 1
            If ExerciseName.Length > 1 Then

                ' Walks back over trailing digits; i counts the digits plus the dash. For
                ' "Quiz-2", j stops on the dash with i = 2, so "Quiz" is the base. For "Unit3" a
                ' letter is met first, Word becomes False, and the name is kept whole.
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
                ' letter starts at 0, so the first pass replaces nothing and tries "Quiz-1". Each
                ' later pass strips the last suffix before adding the next, giving "Quiz-2",
                ' "Quiz-3" and so on.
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

    ''' <summary>
    ''' Reads the same line layout as GetSchoolName, but outside "images" files it uses the eighth
    ''' non-blank line. It returns the first comma field.
    ''' </summary>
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
    ''' <summary>
    ''' Replaces the first comma field with Subject and keeps the second field. Only the fifth line
    ''' changes in "images" files, and both the eighth and ninth lines change otherwise, so
    ''' "History,School A" becomes "Math,School A". Blank lines dropped by the split are not written
    ''' back.
    ''' </summary>
    Private Sub ChangeSubject(Path As String, Subject As String)
        If IO.File.Exists(Path) Then
            ' The read-only flag set at the end of this sub must be cleared first, or rewriting
            ' the file could fail.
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
            subj = myline.Split(",")(1).Trim
            myline = Subject + "," + subj
            linesfile(8) = myline
        End If
        For i = 0 To linesfile.Length - 1
            sb.AppendLine(linesfile(i).Trim)
        Next
        WriteThisFile(Path, sb.ToString, False)
        IO.File.SetAttributes(Path, IO.FileAttributes.ReadOnly)
    End Sub

    ''' <summary>
    ''' Code 3 stops here. Codes 0 and 1 go to GetUSBFolder and code 2 to UserFindUSB, each with 1
    ''' for backup.
    ''' </summary>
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

    ''' <summary>
    ''' Runs while StartImport's work is going, refreshing progress on each tick.
    ''' </summary>
    Private Sub Timer_Progress_Tick(sender As Object, e As EventArgs) Handles Timer_Progress.Tick
        Progress()
    End Sub

    ''' <summary>
    ''' Returns 1 when the archive is saved. On any exception it shows the exception text and
    ''' returns 0.
    ''' </summary>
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

    ''' <summary>
    ''' Existing files in the target folder are overwritten without asking. The return is 1 or 0, as
    ''' in Zip.
    ''' </summary>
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

    ''' <summary>
    ''' Focus is sent straight to a button, so the teacher name shown here cannot be typed over.
    ''' </summary>
    Private Sub TextBox_UserName_GotFocus(sender As Object, e As EventArgs) Handles TextBox_UserName.GotFocus
        Button_Access.Focus()
    End Sub

    Private Sub TextBox_UserName2_GotFocus(sender As Object, e As EventArgs) Handles TextBox_UserName2.GotFocus
        Button_Help.Focus()
    End Sub


    ''' <summary>
    ''' Fires once and stops itself. With the text button hidden it plays audio if the first grade
    ''' is still empty. Otherwise ShowGradeNo picks between showing the text and opening grade
    ''' entry, and grade entry first resets ShowGradeNo to 0.
    ''' </summary>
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

    ''' <summary>
    ''' DefaultLanguage(0) and (1) joined choose the language page, and the visible overlay chooses
    ''' the section. The one-second sleep keeps the hourglass on while the browser starts.
    ''' </summary>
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


    ''' <summary>
    ''' Fires once. FormClosing closes Start only while Transitioning is False.
    ''' </summary>
    Private Sub Timer_Transition_Tick(sender As Object, e As EventArgs) Handles Timer_Transition.Tick
        Timer_Transition.Stop()
        Transitioning = False
    End Sub



    ''' <summary>
    ''' Polls until the page reports "ready", then runs the drop action that a DragDrop handler left
    ''' pending in ListToDo.
    ''' </summary>
    Private Sub Timer_CheckLoading_Tick(sender As Object, e As EventArgs) Handles Timer_CheckLoading.Tick
        If MyTitle = "ready" Then
            Timer_CheckLoading.Stop()
            BrowserReady = True
            ' The responses clear ListToDo once they have run.
            If ListToDo = 1 Then ' Perso
                ListBoxPerso_Response()
            ElseIf ListToDo = 2 Then ' Common
                ListBoxCommon_Response()
            End If
        End If
    End Sub

    Private Sub Panel_Backdrop_Paint(sender As Object, e As PaintEventArgs) Handles Panel_Backdrop.Paint
    End Sub

End Class
