' Builds a grade report for the selected class, either for one student or for the whole class, and
' shows it in the Teacher_Viewer window. GetResults first decides which report to build, asking
' the user only in one case. It then reads each student's do.hen file under saverep, language,
' CurrentYear and the class folder, and averages the scores according to GradeSystem. It writes
' two versions side by side: a semicolon-separated text in TextBox1 and a dot-aligned text in
' RichTextBox1. SelectedClass, Student and the selections in ListBox_ClassList and ListBox_Classes
' must be set before the call.
Imports System.IO
Imports CefSharp.WinForms

Partial Public Class Teacher_Console
    Inherits Form

    ''' <summary>
    ''' IsStudent, IsClass and NoAsk only steer which report is built. NoAsk forces the student
    ''' report, and IsClass forces the class report when NoAsk is False. The user is asked only when
    ''' neither applies and IsStudent is False with a Student set. Nothing at all happens unless
    ''' SelectedClass is set.
    ''' </summary>
    Public Sub GetResults(ByVal IsStudent As Boolean, Optional ByVal IsClass As Boolean = False, Optional ByVal NoAsk As Boolean = False)
        Dim X, Y, Z As String
        Dim D As Date
        Dim Answer, request As String
        If SelectedClass <> Nothing Then
            Dim NrExercices As Integer
            Dim TotalResult As Single
            Answer = ""
            D = Date.Now
            ' The date and time parts are zero-padded to two digits by hand so the header columns
            ' stay fixed; for example day 5 gives "5", which has length 1 and becomes "05".
            X = D.Day
            If X.Length = 1 Then
                X = "0" + X
            End If
            Y = D.Month
            If Y.Length = 1 Then
                Y = "0" + Y
            End If
            ' The year needs no padding; Z is later reused as scratch space in the student loop,
            ' after both header lines have already taken the year.
            Z = D.Year
            Dim T, U As String
            T = D.Hour
            If T.Length = 1 Then
                T = "0" + T
            End If
            U = D.Minute
            If U.Length = 1 Then
                U = "0" + U
            End If
            T = T + ":" + U
            If NoAsk = False Then
                If IsClass = False Then
                    ' ShowRequest returns the text of the chosen button, which is why later
                    ' branches compare Answer with GetText(486) and GetText(440); in the prompt
                    ' text "$" is replaced by the class and "£" by the student.
                    If IsStudent = False And Student <> Nothing Then
                        request = GetText(485)
                        request = request.Replace("$", SelectedClass)
                        request = request.Replace("£", Student)
                        Answer = ShowRequest(request, GetText(486), GetText(440))
                    Else
                        Answer = GetText(440)
                    End If
                Else
                    Answer = GetText(486)
                End If
            Else
                Answer = GetText(440)
            End If
            ' The name labels are switched before the cancel check, so they change even when the
            ' user backs out of the prompt.
            If IsClass = False Then
                Teacher_Viewer.ClassName.Visible = False
                Teacher_Viewer.StudentName.Visible = True
            Else
                Teacher_Viewer.ClassName.Visible = True
                Teacher_Viewer.StudentName.Visible = False
            End If
            ' A dismissed prompt (Nothing) or "Cancel" leaves without touching the viewer's report
            ' text.
            If Answer = Nothing Or Answer = "Cancel" Then
                Exit Sub
            End If
            If Answer = GetText(440) Then
                ' The Previous and Next student buttons are disabled at the first and last entries
                ' of ListBox_ClassList, so navigation cannot step outside the list; a list with
                ' one item disables both.
                If ListBox_ClassList.SelectedIndex = 0 Then
                    Teacher_Viewer.PreviousStudent.Enabled = False
                Else
                    Teacher_Viewer.PreviousStudent.Enabled = True
                End If
                If Me.ListBox_ClassList.SelectedIndex = Me.ListBox_ClassList.Items.Count - 1 Then
                    Teacher_Viewer.NextStudent.Enabled = False
                Else
                    Teacher_Viewer.NextStudent.Enabled = True
                End If
                Teacher_Viewer.StudentName.Visible = False
                Teacher_Viewer.StudentName.Visible = True
                ' Each student's results live in a do.hen file inside the folder named after the
                ' student; when the file is missing the user only sees the GetText(197) message.
                Dim filename = saverep + language + "\" + CurrentYear + "\classes\" + SelectedClass + "\" + Student + "\do.hen"
                If File.Exists(filename) Then
                    Dim file As String = ReadThisFile(filename)
                    If file <> Nothing Then
                        file = file.Trim
                        ' Lines are split on LF only; Trim on each line removes a leftover CR. The
                        ' loop below starts at index 1, so the first line of the file is never
                        ' read as a result.
                        Dim lines = file.Split(Chr(10))
                        Dim sbViewer As New System.Text.StringBuilder
                        Dim sbPrint As New System.Text.StringBuilder
                        Dim Txt As String = ""
                        Dim Score As String
                        Dim Total As String = GetText(226)
                        Total = Total.ToUpper
                        ' Two builders are filled in parallel: sbPrint separates label and value
                        ' with ";" for TextBox1, while sbViewer pads labels with dots for
                        ' RichTextBox1, where the first line is later underlined.
                        sbViewer.AppendLine("Médiacours - " + GetText(487) + " " + Student)
                        sbPrint.AppendLine("Médiacours - " + GetText(487) + " ;" + Student)
                        sbViewer.AppendLine(language + " - " + GetText(488) + " " + X + "/" + Y + "/" + Z + " " + T)
                        sbPrint.AppendLine(language + " " + GetText(488) + " " + X + "/" + Y + "/" + Z + " " + T + ";" + Total)
                        sbViewer.AppendLine(" ")
                        Dim NoRep As Boolean
                        Dim Top As String
                        ' Each non-blank line must hold at least two comma-separated fields,
                        ' because field 1 is read without a check. Field 0 is the exercise label
                        ' and field 1 its score, which may be blank. A blank score is not counted
                        ' in NrExercices, but the line still appears in both reports.
                        For i = 1 To lines.Length - 1
                            NoRep = False
                            Dim line = lines(i).Trim
                            If line = Nothing Then Continue For
                            Dim finallines = line.Split(Chr(44))
                            Top = finallines(0).Trim
                            Score = finallines(1).Trim
                            If Score <> Nothing Then
                                NrExercices = NrExercices + 1
                                ' NoRep marks numeric scores below 10 so the viewer can prefix a
                                ' "0" and keep columns aligned. The dot is swapped for
                                ' TheSeparator before the IsNumeric and CDbl check.
                                Z = Score.Replace(".", TheSeparator)
                                If IsNumeric(Z) = True AndAlso CDbl(Z) < 10 Then
                                    NoRep = True
                                End If
                            End If
                            ' For systems 1, 3 and 5 the score string is converted implicitly when
                            ' added to the Single total, and blank scores are skipped. Systems 2
                            ' and 4 and any other value go through a converter function, which
                            ' also receives blank scores.
                            If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                                Score = Score.Replace(".", TheSeparator)
                                If Score <> Nothing Then TotalResult = TotalResult + Score
                            ElseIf GradeSystem = 2 Then
                                TotalResult = TotalResult + LetterToNumber(Score)
                            ElseIf GradeSystem = 4 Then
                                TotalResult = TotalResult + GermanToNumber(Score)
                            Else
                                TotalResult = TotalResult + USToNumber(Score)
                            End If
                            ' sbPrint receives the score before the zero prefix is added below, so
                            ' "7.5" stays "7.5" there while the viewer shows "07.5".
                            sbPrint.AppendLine(Top + ";" + Score)
                            ' Labels longer than 56 characters are cut to 54 and then refilled
                            ' with dots to 56, so a 60-character label keeps 54 characters plus
                            ' two dots. Shorter labels are dotted out to exactly 56, which lines
                            ' the scores up in one column.
                            If Top.Length > 56 Then
                                Top = Top.Substring(0, 54)
                            End If
                            Do Until Top.Length = 56
                                Top = Top + "."
                            Loop
                            If NoRep = True Then
                                Score = "0" + Score
                            End If
                            sbViewer.AppendLine(Top + Score)
                        Next
                        sbViewer.AppendLine(" ")
                        ' With no scored exercise the average would divide by zero, so the method
                        ' stops with the GetText(197) message and the viewer is not shown.
                        If NrExercices = 0 Then
                            ShowRequest(GetText(197), "&OK")
                            Exit Sub
                        End If
                        ' The average is the plain mean of the counted scores: "12.5" and "7" give
                        ' 19.5 / 2 = 9.75. Assigning it to an Integer uses VB's banker's rounding,
                        ' so 2.5 becomes 2 and 3.5 becomes 4, before the letter, German or US
                        ' converters receive it.
                        Dim FinalResult As Double = TotalResult / NrExercices
                        Dim IntScore As Integer = FinalResult
                        Top = GetText(489)
                        If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                            ' Averages below 10 get a leading "0", so 9.75 becomes "09.8" with
                            ' N1's single decimal, matching the padded individual scores.
                            If FinalResult < 10 Then
                                Txt = "0" + FinalResult.ToString("N1")
                            Else
                                Txt = FinalResult.ToString("N1")
                            End If
                            sbPrint.AppendLine(Top + ";" + Txt)
                        ElseIf GradeSystem = 2 Then
                            IntScore = FinalResult
                            sbPrint.AppendLine(Top + ";" + NumberToLetter(IntScore))
                        ElseIf GradeSystem = 4 Then
                            IntScore = FinalResult
                            sbPrint.AppendLine(Top + ";" + NumberToGerman(IntScore))
                        Else
                            IntScore = FinalResult
                            sbPrint.AppendLine(Top + ";" + NumberToUS(IntScore))
                        End If
                        ' The total label is padded only after its sbPrint line is written, so the
                        ' print version keeps the label without dots.
                        Do Until Top.Length = 56
                            Top = Top + "."
                        Loop
                        If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                            If FinalResult < 10 Then
                                sbViewer.AppendLine(Top + "0" + FinalResult.ToString("N1"))
                            Else
                                sbViewer.AppendLine(Top + FinalResult.ToString("N1"))
                            End If
                        ElseIf GradeSystem = 2 Then
                            sbViewer.AppendLine(Top + NumberToLetter(IntScore))
                        ElseIf GradeSystem = 4 Then
                            sbViewer.AppendLine(Top + NumberToGerman(IntScore))
                        Else
                            sbViewer.AppendLine(Top + NumberToUS(IntScore))
                        End If
                        ' TextBox1 gets the semicolon version and RichTextBox1 the aligned
                        ' version. The window title uses GetText(226) as it is, while the print
                        ' header used the upper-cased form.
                        Teacher_Viewer.TextBox1.Text = sbPrint.ToString
                        Teacher_Viewer.Text = "Médiacours - " + GetText(226)

                        Teacher_Viewer.RichTextBox1.Text = sbViewer.ToString
                        ' The first line, the report title, is underlined and everything after it
                        ' is set back to regular. The second selection starts at Lines(0).Length +
                        ' 1 to skip the single newline character the RichTextBox keeps between
                        ' lines.
                        Teacher_Viewer.RichTextBox1.SelectionStart = 0
                        Teacher_Viewer.RichTextBox1.SelectionLength = Teacher_Viewer.RichTextBox1.Lines(0).Length
                        Teacher_Viewer.RichTextBox1.SelectionFont = New Font(Teacher_Viewer.RichTextBox1.SelectionFont, FontStyle.Underline)
                        If Teacher_Viewer.RichTextBox1.Lines.Length > 1 Then
                            Dim NrChars As Integer
                            NrChars = Teacher_Viewer.RichTextBox1.Text.Length - Teacher_Viewer.RichTextBox1.Lines(0).Length
                            Teacher_Viewer.RichTextBox1.SelectionStart = Teacher_Viewer.RichTextBox1.Lines(0).Length + 1
                            Teacher_Viewer.RichTextBox1.SelectionLength = NrChars
                            Teacher_Viewer.RichTextBox1.SelectionFont = New Font(Teacher_Viewer.RichTextBox1.SelectionFont, FontStyle.Regular)
                        End If
                        ' Setting the selection length to zero leaves no text highlighted after
                        ' the font changes.
                        Teacher_Viewer.RichTextBox1.SelectionLength = 0
                        ' The viewer's size and its offset from this form pass through ScaleUp,
                        ' with False for horizontal values and True for vertical ones.
                        Teacher_Viewer.Width = ScaleUp(660, False)
                        Teacher_Viewer.Height = ScaleUp(668, True)
                        Teacher_Viewer.Left = Me.Left + ScaleUp(400, False)
                        Teacher_Viewer.Top = Me.Top + ScaleUp(40, True)
                        ' ShowDialog is called only while the viewer is hidden; when it is already
                        ' open, the new report simply replaces the old one in place.
                        If Teacher_Viewer.Visible = False Then
                            Teacher_Viewer.ShowDialog()
                        End If
                    End If
                Else
                    ShowRequest(GetText(197), "&OK")
                End If
            ElseIf Answer = GetText(486) Then
                ' Class navigation works like the student buttons, using the position in
                ' ListBox_Classes instead.
                If ListBox_Classes.SelectedIndex = 0 Then
                    Teacher_Viewer.PreviousClass.Enabled = False
                Else
                    Teacher_Viewer.PreviousClass.Enabled = True
                End If
                If Me.ListBox_Classes.SelectedIndex = Me.ListBox_Classes.Items.Count - 1 Then
                    Teacher_Viewer.NextClass.Enabled = False
                Else
                    Teacher_Viewer.NextClass.Enabled = True
                End If
                Teacher_Viewer.ClassName.Visible = True
                Teacher_Viewer.StudentName.Visible = False
                ' Every subfolder of the class folder counts as one student, and its folder name
                ' is the displayed name. An empty class leaves silently, without the message shown
                ' in the other empty cases.
                Dim ListofStudents() As String = Directory.GetDirectories(saverep + language + "\" + CurrentYear + "\classes\" + SelectedClass)
                If ListofStudents.Length = 0 Then Exit Sub
                Dim Total As String = GetText(226)
                Total = Total.ToUpper
                Dim sbViewer As New System.Text.StringBuilder
                Dim sbPrint As New System.Text.StringBuilder
                Dim Txt As String = ""
                sbViewer.AppendLine("Médiacours - " + GetText(490) + " " + SelectedClass)
                sbPrint.AppendLine("Médiacours " + GetText(490) + ";" + SelectedClass)
                sbViewer.AppendLine(language + " - " + GetText(488) + " " + X + "/" + Y + "/" + Z + " " + T)
                sbPrint.AppendLine(language + " " + GetText(488) + " " + X + "/" + Y + "/" + Z + " " + T + ";" + Total)
                sbViewer.AppendLine(" ")
                Dim NonEvaluatedStudent As Boolean
                Dim StudentFolder As String = ""
                Dim Nr As Integer = ListofStudents.Length - 1 + 1
                Dim RealNames As String = ""
                Dim StudentResult As Double
                Dim IntScore As Integer
                Dim NrStudents As Integer
                Dim FinalStudents As Double
                Teacher_Viewer.TextBox1.Text = Nothing
                For i = 0 To ListofStudents.Length - 1
                    StudentFolder = ListofStudents(i).Trim
                    StudentFolder = System.IO.Path.GetFileName(StudentFolder)
                    ' Long names are cut to 54 characters and dotted out to 56 further down, as
                    ' for exercise labels; sbPrint gets the cut name without dots.
                    If StudentFolder.Length > 56 Then
                        StudentFolder = StudentFolder.Substring(0, 54)
                    End If
                    NonEvaluatedStudent = False
                    Dim filename = saverep + language + "\" + CurrentYear + "\classes\" + SelectedClass + "\" + System.IO.Path.GetFileName(ListofStudents(i).Trim) + "\do.hen"
                    ' Unlike the single-student path, there is no File.Exists check; a student
                    ' whose file reads back as Nothing is listed without a score.
                    Dim file As String = ReadThisFile(filename)
                    If file <> Nothing Then
                        Dim lines = file.Split(Chr(10))
                        Dim FinalResult As Double = 0
                        Dim Score As String
                        Dim NrStudentExercices As Integer = 0
                        For j = 1 To lines.Length - 1
                            RealNames = lines(j).Trim
                            If RealNames <> Nothing Then
                                Dim finallines = RealNames.Split(Chr(44))
                                Score = finallines(1)
                                Score = Score.Replace(".", TheSeparator)
                                If Score <> Nothing Then NrStudentExercices = NrStudentExercices + 1
                                ' Any text that passes IsNumeric is added as a number whatever the
                                ' system; only other non-blank text goes through the converter of
                                ' the letter, German or US system.
                                If IsNumeric(Score) = True Then
                                    FinalResult = FinalResult + Score
                                ElseIf Score <> Nothing Then
                                    If GradeSystem = 2 Then
                                        FinalResult = FinalResult + LetterToNumber(Score)
                                    ElseIf GradeSystem = 4 Then
                                        FinalResult = FinalResult + GermanToNumber(Score)
                                    ElseIf Not (GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5) Then
                                        FinalResult = FinalResult + USToNumber(Score)
                                    End If
                                End If
                            End If
                        Next
                        ' The division happens before the zero check. With Double arithmetic 0 / 0
                        ' gives NaN rather than an exception, and that value is never used because
                        ' the student is then marked as not evaluated.
                        StudentResult = FinalResult / NrStudentExercices
                        If NrStudentExercices = 0 Then
                            NonEvaluatedStudent = True
                        ElseIf GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                            If StudentResult < 10 Then
                                Txt = "0" + StudentResult.ToString("N1")
                            Else
                                Txt = StudentResult.ToString("N1")
                            End If
                        ElseIf GradeSystem = 2 Then
                            ' IntScore keeps the rounded value so the viewer lines further down
                            ' can reuse it. It is left over from an earlier student only when this
                            ' branch is skipped, and those students are not evaluated and do not
                            ' read it.
                            IntScore = StudentResult
                            Txt = NumberToLetter(IntScore)
                        ElseIf GradeSystem = 4 Then
                            IntScore = StudentResult
                            Txt = NumberToGerman(IntScore)
                        Else
                            IntScore = StudentResult
                            Txt = NumberToUS(IntScore)
                        End If
                    Else
                        NonEvaluatedStudent = True
                    End If
                    ' Only evaluated students count towards NrStudents and the class average; the
                    ' others still appear by name, with nothing after the name in either report.
                    If NonEvaluatedStudent = False Then
                        NrStudents = NrStudents + 1
                        sbPrint.AppendLine(StudentFolder + ";" + Txt)
                    Else
                        sbPrint.AppendLine(StudentFolder)
                    End If
                    Do Until StudentFolder.Length = 56
                        StudentFolder = StudentFolder + "."
                    Loop
                    If NonEvaluatedStudent = False Then
                        ' The class total adds each student's unrounded average, so every student
                        ' weighs the same whatever the number of exercises. A student averaging 12
                        ' over four exercises and one averaging 8 over one give (12 + 8) / 2 = 10.
                        FinalStudents = FinalStudents + StudentResult
                        If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                            If StudentResult < 10 Then
                                sbViewer.AppendLine(StudentFolder + "0" + StudentResult.ToString("N1"))
                            Else
                                sbViewer.AppendLine(StudentFolder + StudentResult.ToString("N1"))
                            End If
                        ElseIf GradeSystem = 2 Then
                            sbViewer.AppendLine(StudentFolder + NumberToLetter(IntScore))
                        ElseIf GradeSystem = 4 Then
                            sbViewer.AppendLine(StudentFolder + NumberToGerman(IntScore))
                        Else
                            sbViewer.AppendLine(StudentFolder + NumberToUS(IntScore))
                        End If
                    Else
                        sbViewer.AppendLine(StudentFolder)
                    End If
                Next
                sbViewer.AppendLine(" ")
                ' If no student has a scored exercise, the class average is not computed and the
                ' viewer stays closed.
                If NrStudents = 0 Then
                    ShowRequest(GetText(197), "&OK")
                    Exit Sub
                End If
                Dim Top As String = GetText(489)
                ' The class average follows the same formatting rules as the student average:
                ' below 10 it gets a leading "0", and for the text systems it is rounded to an
                ' Integer first.
                Dim FinalResulty As Double = FinalStudents / NrStudents
                If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                    If FinalResulty < 10 Then
                        Txt = "0" + FinalResulty.ToString("N1")
                    Else
                        Txt = FinalResulty.ToString("N1")
                    End If
                    sbPrint.AppendLine(Top + ";" + Txt)
                ElseIf GradeSystem = 2 Then
                    IntScore = FinalResulty
                    sbPrint.AppendLine(Top + ";" + NumberToLetter(IntScore))
                ElseIf GradeSystem = 4 Then
                    IntScore = FinalResulty
                    sbPrint.AppendLine(Top + ";" + NumberToGerman(IntScore))
                Else
                    IntScore = FinalResulty
                    sbPrint.AppendLine(Top + ";" + NumberToUS(IntScore))
                End If
                Teacher_Viewer.TextBox1.Text = sbPrint.ToString
                ' As in the student path, the total label gets its dots only after the print line
                ' is written.
                Do Until Top.Length = 56
                    Top = Top + "."
                Loop
                If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                    If FinalResulty < 10 Then
                        sbViewer.AppendLine(Top + "0" + FinalResulty.ToString("N1"))
                    Else
                        sbViewer.AppendLine(Top + FinalResulty.ToString("N1"))
                    End If
                ElseIf GradeSystem = 2 Then
                    sbViewer.AppendLine(Top + NumberToLetter(IntScore))
                ElseIf GradeSystem = 4 Then
                    sbViewer.AppendLine(Top + NumberToGerman(IntScore))
                Else
                    sbViewer.AppendLine(Top + NumberToUS(IntScore))
                End If
                Teacher_Viewer.Text = "Médiacours - " + GetText(226)

                ' The class report gets the same title underlining, sizing and conditional modal
                ' display as the student report.
                Teacher_Viewer.RichTextBox1.Text = sbViewer.ToString
                Teacher_Viewer.RichTextBox1.SelectionStart = 0
                Teacher_Viewer.RichTextBox1.SelectionLength = Teacher_Viewer.RichTextBox1.Lines(0).Length
                Teacher_Viewer.RichTextBox1.SelectionFont = New Font(Teacher_Viewer.RichTextBox1.SelectionFont, FontStyle.Underline)
                If Teacher_Viewer.RichTextBox1.Lines.Length > 1 Then
                    Dim NrChars As Integer
                    NrChars = Teacher_Viewer.RichTextBox1.Text.Length - Teacher_Viewer.RichTextBox1.Lines(0).Length
                    Teacher_Viewer.RichTextBox1.SelectionStart = Teacher_Viewer.RichTextBox1.Lines(0).Length + 1
                    Teacher_Viewer.RichTextBox1.SelectionLength = NrChars
                    Teacher_Viewer.RichTextBox1.SelectionFont = New Font(Teacher_Viewer.RichTextBox1.SelectionFont, FontStyle.Regular)
                End If
                Teacher_Viewer.RichTextBox1.SelectionLength = 0
                Teacher_Viewer.Width = ScaleUp(660, False)
                Teacher_Viewer.Height = ScaleUp(668, True)
                Teacher_Viewer.Left = Me.Left + ScaleUp(400, False)
                Teacher_Viewer.Top = Me.Top + ScaleUp(40, True)
                If Teacher_Viewer.Visible = False Then
                    Teacher_Viewer.ShowDialog()
                End If
            End If
        End If

    End Sub

End Class
