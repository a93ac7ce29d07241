Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

#Region "New project"

    Private Sub Button_NewProject_Click(sender As Object, e As EventArgs) Handles Button_NewProject.Click
        Dim Media_Type As String

        ' While Busy, the screen must not be left, so the click only beeps.
        If Busy Then
            Beep()
            Exit Sub
        End If

        ' The same three kinds as for the common media: audio, video or images (tests).
        Media_Type = ShowRequest(GetText(211, 0, False), "Audio", GetText(212, 0, False), GetText(274, 0, False), False, 0)
        If Media_Type = Nothing Or Media_Type = "Cancel" Then Exit Sub

        If Media_Type = "Audio" Then
            NewExercise(2)
        ElseIf Media_Type = GetText(212, 0, False) Then
            NewExercise(3)
        ElseIf Media_Type = GetText(274, 0, False) Then
            NewExercise(1)
        End If
    End Sub

#End Region

#Region "Student exercise (Panel_Overlay3)"

    Private Sub Button_Back3_Click(sender As Object, e As EventArgs) Handles Button_Back3.Click
        ' Back from the student's exercise to the classes panel.
        Transition(5)
    End Sub

    Private Sub Panel_Overlay3_VisibleChanged(sender As Object, e As EventArgs) Handles Panel_Overlay3.VisibleChanged
        ' Filled each time it is shown, because the marks change on Panel_Overlay4.
        If Panel_Overlay3.Visible Then
            ShowExerciseTasks()
        End If
    End Sub

    ''' <summary>
    ''' Lists the tasks of the student's exercise SelectedExercise with their marks from sol.hen:
    ''' the written work (task.rtf) first, then the recordings (task.mp3), each in task number
    ''' order, and the exercise grade from do.hen.
    ''' </summary>
    Friend Sub ShowExerciseTasks()
        Dim ExFolder As String
        Dim Written(), Recorded(), SolLines(), DoLines() As String
        Dim Content As String
        Dim Item As ListViewItem

        ListView_WrittenWork.Items.Clear()
        ListView_Recordings.Items.Clear()
        Label_Student.Text = Student
        Label_ExerciseName.Text = SelectedExercise
        Label_Grade.Text = Nothing
        ExercisesToGrade = 0

        ExFolder = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\" & SelectedExercise
        If SelectedExercise = Nothing OrElse Not Directory.Exists(ExFolder) Then Exit Sub

        Written = TaskFiles(ExFolder, "*.rtf")
        Recorded = TaskFiles(ExFolder, "*.mp3")

        SolLines = SolHenLines(ExFolder)

        ' Written task k has its summary on line k*10-1; recordings follow the written tasks.
        For k As Integer = 0 To Written.Length - 1
            Item = New ListViewItem(New String() {Written(k), TaskMark(SolLines, TaskNumber(Written(k), k) * 10 - 1)})
            ListView_WrittenWork.Items.Add(Item)
        Next
        For k As Integer = 0 To Recorded.Length - 1
            Item = New ListViewItem(New String() {Recorded(k), TaskMark(SolLines, (TaskNumber(Recorded(k), k) + Written.Length) * 10 - 1)})
            ListView_Recordings.Items.Add(Item)
        Next

        ExercisesToGrade = CByte(Written.Length + Recorded.Length)

        ' do.hen lines are "exercise,grade" after the encrypted total on line 0.
        Content = ReadThisFile(saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\do.hen")
        If Content <> Nothing Then
            DoLines = Content.Split(vbLf)
            For k As Integer = 1 To DoLines.Length - 1
                If DoLines(k).Trim.StartsWith(SelectedExercise & ",") Then
                    Label_Grade.Text = DoLines(k).Trim.Substring(SelectedExercise.Length + 1).Replace(".", TheSeparator)
                    Exit For
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' The task names (file names without extension) of one kind in the exercise folder, in task
    ''' number order.
    ''' </summary>
    Private Function TaskFiles(ByVal ExFolder As String, ByVal Pattern As String) As String()
        Dim Found() As String = Directory.GetFiles(ExFolder, Pattern)
        For k As Integer = 0 To Found.Length - 1
            Found(k) = Path.GetFileNameWithoutExtension(Found(k))
        Next
        Array.Sort(Found, Function(a, b) TaskNumber(a, 0).CompareTo(TaskNumber(b, 0)))
        Return Found
    End Function

    ''' <summary>
    ''' The number a task name ends with ("Recording 3" gives 3), as UpdateGradesFile reads it from
    ''' Label_Task; Index + 1 when the name has none.
    ''' </summary>
    Private Function TaskNumber(ByVal TaskName As String, ByVal Index As Integer) As Integer
        Dim Counter As Integer = TaskName.Length
        While Counter > 0 AndAlso Char.IsDigit(TaskName(Counter - 1))
            Counter -= 1
        End While
        If Counter = TaskName.Length Or Counter = 0 Then Return Index + 1
        Return CInt(TaskName.Substring(Counter))
    End Function

    ''' <summary>
    ''' The mark on the sol.hen summary line ("r,14.5" or "e,B+"), shown with the culture's decimal
    ''' separator; Nothing when the task is not graded.
    ''' </summary>
    Private Function TaskMark(ByVal SolLines() As String, ByVal LineNo As Integer) As String
        Dim Line As String
        If LineNo < 0 Or LineNo > SolLines.Length - 1 Then Return Nothing
        Line = SolLines(LineNo).Trim
        If Line.Length < 3 Or InStr(Line, ",") <> 2 Then Return Nothing
        Return Line.Substring(2).Replace(".", TheSeparator)
    End Function

    Private Sub ListView_WrittenWork_Click(sender As Object, e As EventArgs) Handles ListView_WrittenWork.Click
        If ListView_WrittenWork.SelectedItems.Count = 0 Then Exit Sub
        ShowTask(False, ListView_WrittenWork.SelectedItems(0).Index)
    End Sub

    Private Sub ListView_Recordings_Click(sender As Object, e As EventArgs) Handles ListView_Recordings.Click
        If ListView_Recordings.SelectedItems.Count = 0 Then Exit Sub
        ShowTask(True, ListView_Recordings.SelectedItems(0).Index)
    End Sub

#End Region

#Region "Grading a task (Panel_Overlay4)"

    ''' <summary>
    ''' Sets up Panel_Overlay4 for one task and goes to it. The grading lines come from the task's
    ''' rows in sol.hen ("criterion,grade,max" on the nine lines after its summary) when it was
    ''' graded before; otherwise from the teacher's scheme (sscheme.hen for written work,
    ''' rscheme.hen for recordings), whose page for n lines holds the n criteria on lines n*10 to
    ''' n*10+n-1, as Shared_Label_Click writes them. The line after the last one shows the task
    ''' grade. Going to the panel starts the playing or the reading (Timer_Play_Display).
    ''' </summary>
    Private Sub ShowTask(ByVal IsRecording As Boolean, ByVal Index As Integer)
        Dim ListItem As ListViewItem
        Dim ExFolder, Content, SchemeFile, DefaultMax As String
        Dim SolLines(), SchemeLines(), Fields() As String
        Dim Criteria As New List(Of String())
        Dim Summary As Integer
        Dim PointSystem As Boolean = (GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5)

        If IsRecording Then
            ListItem = ListView_Recordings.Items(Index)
            Summary = (TaskNumber(ListItem.Text, Index) + ListView_WrittenWork.Items.Count) * 10 - 1
            SchemeFile = saverep & language & "\teachers\" & teacher & "\rscheme.hen"
        Else
            ListItem = ListView_WrittenWork.Items(Index)
            Summary = TaskNumber(ListItem.Text, Index) * 10 - 1
            SchemeFile = saverep & language & "\teachers\" & teacher & "\sscheme.hen"
        End If

        ' A task's maximum starts at the scale of the grade system: 20, 10 or 30 points.
        If GradeSystem = 3 Then
            DefaultMax = "10"
        ElseIf GradeSystem = 5 Then
            DefaultMax = "30"
        Else
            DefaultMax = "20"
        End If

        ExFolder = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\" & SelectedExercise
        SolLines = SolHenLines(ExFolder)
        For Line As Integer = Summary + 1 To Summary + 9
            If Line > SolLines.Length - 1 Then Exit For
            If SolLines(Line).Trim <> Nothing Then
                Fields = SolLines(Line).Trim.Split(","c)
                ReDim Preserve Fields(2)
                Criteria.Add(Fields)
            End If
        Next

        If Criteria.Count = 0 Then
            ' The fullest page of the scheme whose criteria are all written.
            Content = ReadThisFile(SchemeFile)
            If Content <> Nothing Then
                SchemeLines = Content.Split(vbLf)
                For Lines As Integer = 9 To 1 Step -1
                    Dim Complete As Boolean = True
                    For k As Integer = 1 To Lines
                        If Lines * 10 - 1 + k > SchemeLines.Length - 1 OrElse SchemeLines(Lines * 10 - 1 + k).Trim = Nothing Then
                            Complete = False
                            Exit For
                        End If
                    Next
                    If Complete Then
                        For k As Integer = 1 To Lines
                            Criteria.Add(New String() {SchemeLines(Lines * 10 - 1 + k).Trim, Nothing, DefaultMax})
                        Next
                        Exit For
                    End If
                Next
            End If
        End If

        CurrentLineTotal = CByte(Criteria.Count)
        CurrentLine = 1

        For Line As Integer = 1 To 10
            Dim Row As Control = Controls.Find("Panel" & Line, True)(0)
            If Line <= CurrentLineTotal Then
                Fields = Criteria(Line - 1)
                GradeLabel("Label", Line).Text = Fields(0)
                GradeLabel("Label_Grade", Line).Text = Fields(1)
                GradeLabel("Label", Line).Cursor = Cursors.Hand
                GradeLabel("Button_CounterUp", Line).Show()
                GradeLabel("Button_CounterDown", Line).Show()
                ' Only the point systems have a maximum to change.
                If PointSystem Then
                    If Fields(2) = Nothing Then Fields(2) = DefaultMax
                    GradeLabel("Label_Total", Line).Text = "/" & Fields(2).Trim
                    GradeLabel("Label_Total", Line).Cursor = Cursors.Hand
                Else
                    GradeLabel("Label_Total", Line).Text = Nothing
                    GradeLabel("Label_Total", Line).Cursor = Cursors.Default
                End If
                Row.Show()
            ElseIf Line = CurrentLineTotal + 1 Then
                ' The task grade, as UpdateGradesFile writes it.
                GradeLabel("Label", Line).Text = GetText(183, 0, False)
                GradeLabel("Label", Line).Cursor = Cursors.Default
                GradeLabel("Label_Grade", Line).Text = TaskMark(SolLines, Summary)
                GradeLabel("Label_Grade", Line).BackColor = Color.FromArgb(128, 191, 255)
                GradeLabel("Label_Total", Line).Cursor = Cursors.Default
                If PointSystem Then
                    GradeLabel("Label_Total", Line).Text = "/" & DefaultMax
                Else
                    GradeLabel("Label_Total", Line).Text = Nothing
                End If
                If Line < 10 Then
                    GradeLabel("Button_CounterUp", Line).Hide()
                    GradeLabel("Button_CounterDown", Line).Hide()
                End If
                Row.Show()
            Else
                Row.Hide()
            End If
        Next
        HighlightLine()

        Label_Task.Text = ListItem.Text
        Label_Name.Text = Student
        ExName.Text = SelectedExercise

        ' The visible button tells UpdateGradesFile and the scheme editing which kind of task this
        ' is.
        If IsRecording Then
            Button_DisplayText.Hide()
            Button_Listen.Show()
            Button_Listen.Enabled = True
        Else
            Button_Listen.Hide()
            Button_DisplayText.Show()
            Button_DisplayText.Enabled = True
        End If

        Transition(2)
    End Sub

    Private Sub Button_Back4_Click(sender As Object, e As EventArgs) Handles Button_Back4.Click
        ' Back to the task list without saving; Panel_Overlay4_VisibleChanged stops the player.
        Transition(2)
    End Sub

    Private Sub Panel_Overlay4_VisibleChanged(sender As Object, e As EventArgs) Handles Panel_Overlay4.VisibleChanged
        If Panel_Overlay4.Visible Then
            ' The grades are typed on the keyboard, which the form takes (KeyPreview).
            HighlightLine()
            Button_Update.Focus()
        Else
            ' Leaving the task: nothing keeps playing or waiting for it.
            Timer_Play_Display.Stop()
            SoundPlayer.Ctlcontrols.stop()
            SoundPlayer.URL = vbNullString
            SoundPlayer.Hide()
            Label_ShowMessage.Hide()
            Label_ShowMessage_Shadow.Hide()
            If Pad.Visible Then Pad.Close()
            TSPlayerRun = False
            PlayerCheckState = 0
            ShowGradeNo = 0
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' The arrows beside each grade step it up or down: points by one between 0 and the line's
    ''' maximum, letter and German grades along their converter list. An empty grade starts at the
    ''' lowest one. Nothing is saved until Enter or Button_Grade.
    ''' </summary>
    Private Sub Shared_Counter_MouseDown(sender As Object, e As MouseEventArgs) Handles _
        Button_CounterUp1.MouseDown, Button_CounterUp2.MouseDown, Button_CounterUp3.MouseDown,
        Button_CounterUp4.MouseDown, Button_CounterUp5.MouseDown, Button_CounterUp6.MouseDown,
        Button_CounterUp7.MouseDown, Button_CounterUp8.MouseDown, Button_CounterUp9.MouseDown,
        Button_CounterDown1.MouseDown, Button_CounterDown2.MouseDown, Button_CounterDown3.MouseDown,
        Button_CounterDown4.MouseDown, Button_CounterDown5.MouseDown, Button_CounterDown6.MouseDown,
        Button_CounterDown7.MouseDown, Button_CounterDown8.MouseDown, Button_CounterDown9.MouseDown
        Dim Name As String = sender.Name
        ' The line number is the last character of the name, as for Label1 to Label9.
        Dim N As Integer = CInt(Name.Substring(Name.Length - 1, 1))
        Dim GoingUp As Boolean = Name.StartsWith("Button_CounterUp")
        Dim Grade As Control
        Dim Converter As ListBox
        Dim Value, Max As Integer

        If N > CurrentLineTotal Then Exit Sub
        Grade = GradeLabel("Label_Grade", N)
        CurrentLine = CByte(N)
        HighlightLine()

        If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
            Dim Total As String = GradeLabel("Label_Total", N).Text
            Max = CInt(Total.Substring(1, Total.Length - 1))
            If Grade.Text = Nothing OrElse Not IsNumeric(Grade.Text) Then
                Grade.Text = "0"
            ElseIf GoingUp And CDbl(Grade.Text) + 1 <= Max Then
                Grade.Text = CStr(CInt(Math.Floor(CDbl(Grade.Text))) + 1)
            ElseIf Not GoingUp And CDbl(Grade.Text) - 1 >= 0 Then
                Grade.Text = CStr(CInt(Math.Ceiling(CDbl(Grade.Text))) - 1)
            Else
                Beep()
            End If
        Else
            If GradeSystem = 2 Then
                Converter = ListBox_ConverterLetters
            ElseIf GradeSystem = 4 Then
                Converter = ListBox_ConverterGerman
            Else
                Converter = ListBox_ConverterUS
            End If
            If Grade.Text = Nothing Then
                Grade.Text = CStr(Converter.Items(0))
            Else
                Value = Converter.FindStringExact(Grade.Text)
                If GoingUp And Value < Converter.Items.Count - 1 Then
                    Grade.Text = CStr(Converter.Items(Value + 1))
                ElseIf Not GoingUp And Value > 0 Then
                    Grade.Text = CStr(Converter.Items(Value - 1))
                Else
                    Beep()
                End If
            End If
        End If

        Button_Update.Focus()
    End Sub

    Private Sub Button_Grade_Click(sender As Object, e As EventArgs) Handles Button_Grade.Click
        If CurrentLineTotal = 0 Then
            ShowRequest(GetText(272, 0, False), "&OK", "", "", False, 0)
            Exit Sub
        End If
        ' A line still without a grade is where the typing starts; with every line graded, the
        ' grades are saved (as with Enter).
        For Line As Integer = 1 To CurrentLineTotal
            If GradeLabel("Label_Grade", Line).Text = Nothing Then
                EnterGrades(Line - 1, False)
                Exit Sub
            End If
        Next
        UpdateGradesFile()
    End Sub

#End Region

    ''' <summary>
    ''' The lines of the sol.hen file in an exercise folder; none when the file is missing or empty.
    ''' </summary>
    Private Function SolHenLines(ByVal ExFolder As String) As String()
        Dim Content As String = ReadThisFile(ExFolder & "\sol.hen")
        If Content = Nothing Then Return New String() {}
        Return Content.Split(vbLf)
    End Function

End Class
