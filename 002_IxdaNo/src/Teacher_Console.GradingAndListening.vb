' Grades a student's exercise from the per-line grade labels on the console. It stores the result
' in the student's sol.hen file. Once every exercise is graded, it folds the exercise mean into
' the student's do.hen file. UpdateGradesFile reads Panel1..PanelN, averages the grades under the
' selected GradeSystem, and shows the mean in the panel after the last line and in the
' written-work or recordings list. It then rewrites both files, each with an encrypted running
' total as its first element. Separate handlers play the exercise's MP3, open its RTF text in Pad
' for correction into a .cor file, and show the network viewer; all paths are built from saverep,
' language, CurrentYear, SelectedClass and Student.
Imports System.IO
Imports System.Text

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Number of exercises to grade for the current student. It sizes a fresh sol.hen buffer as
    ''' ExercisesToGrade * 10 + 10 lines and is the count of graded blocks at which the exercise
    ''' mean is written to do.hen.
    ''' </summary>
    Public ExercisesToGrade As Byte

    ''' <summary>
    ''' Collects the grades, writes them to sol.hen and, when the last exercise block is graded,
    ''' updates do.hen. It ends by calling LeaveGrading, which runs only on the full path; the early
    ''' exits for a missing grade skip it and leave both files untouched.
    ''' </summary>
    Private Sub UpdateGradesFile()

        Dim ViewLine1 As String
        Dim ViewLine2 As String
        Dim LineArray() As String
        Dim Counter As Integer
        Dim YesExercise As Boolean

        Dim GradeSum() As String
        Dim Controls() As Control
        Dim GradeNumber As Integer
        Dim Line As Integer
        Dim Text As String
        Dim GradeTotal As Double
        Dim MarkTotal As Double
        Dim ProgressNumber As Integer
        Dim TotalLength As Integer

        Dim GradeMean As String
        Dim GradeMeanStr As String
        Dim GradeMeanInt As Integer
        Dim GradeMeanSng As Single
        Dim SolTotal As Single
        Dim DoTotal As Single

        Dim YesItsNumber As Integer
        Dim ClassTotalInt As Integer
        Dim Counter3 As Integer
        Dim CorrectionText As StringBuilder
        Dim mp As Integer
        Dim Gradesencrypt As String
        Dim SolFileName As String
        Dim DoFileName As String
        Dim AllInfoCalculate As String
        Dim checkvalue As Boolean
        Dim AddNew As Boolean
        Dim ClassGradeDouble As Double


        If Label_Grade1.Text = Nothing Then
            Exit Sub
        End If

        Cursor = Cursors.WaitCursor

        Text = ""
        ' LineArray is indexed from 1 like the panels, so slot 0 stays unused.
        ReDim LineArray(CurrentLineTotal)
        ReDim GradeSum(3)
        ViewLine2 = ""
        For Line = 1 To CurrentLineTotal
            Controls = Me.Controls.Find("Panel" & Line, True)
            ' Each Panel<n> holds Label<n> (the line name), Label_Grade<n> and Label_Total<n>;
            ' Controls(0) requires the panel to exist.
            For Each actKontrol As Control In Controls(0).Controls
                If actKontrol.Name = "Label" & Line Then
                    GradeSum(0) = actKontrol.Text
                ElseIf actKontrol.Name = "Label_Grade" & Line Then
                    If actKontrol.Text = Nothing Then ' Means that upper level will take care of grading
                        Cursor = Cursors.Default
                        Exit Sub
                    End If
                    GradeSum(1) = actKontrol.Text
                    ' Systems 1, 3 and 5 are point scores summed as numbers; 2, 4 and every other
                    ' value are converted from letter, German or US grades to numbers before
                    ' summing.
                    If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                        GradeTotal += CDbl(actKontrol.Text)
                    ElseIf GradeSystem = 2 Then
                        GradeNumber = CInt(LetterToNumber(actKontrol.Text))
                        GradeTotal += GradeNumber
                    ElseIf GradeSystem = 4 Then
                        GradeNumber = CInt(GermanToNumber(actKontrol.Text))
                        GradeTotal += GradeNumber
                    Else
                        GradeNumber = CInt(USToNumber(actKontrol.Text))
                        GradeTotal += GradeNumber
                    End If
                ElseIf actKontrol.Name = "Label_Total" & Line Then
                    Text = actKontrol.Text ' :14
                    If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                        ' The total label has a one-character prefix, as in ':14', so Substring(1)
                        ' yields 14, which is added to TotalLength as the line's maximum points.
                        YesItsNumber = CInt(Text.Substring(1, Text.Length - 1))
                        GradeSum(2) = CStr(YesItsNumber)
                        TotalLength += YesItsNumber
                    Else
                        ' Other systems count each line once, so TotalLength becomes the line
                        ' count and the mean is a plain average.
                        TotalLength += 1
                        GradeSum(2) = " "
                    End If
                End If
            Next

            ' Each line is stored as name,grade,total; the parts are then reset so the next panel
            ' cannot inherit them.
            LineArray(Line) = GradeSum(0).Trim & "," & GradeSum(1).Trim & "," & GradeSum(2).Trim
            GradeSum(0) = Nothing
            GradeSum(1) = Nothing
            GradeSum(2) = Nothing
        Next


        ' System 1 scales the point ratio to 20: grades 7/14 and 10/10 give 17 / 24 * 20 = 14.2
        ' with N1 formatting. Systems 3 and 5 scale to 10 and 30.
        If GradeSystem = 1 Then
            GradeMeanSng = GradeTotal / TotalLength * 20
            GradeMeanStr = GradeMeanSng.ToString("N1")
        ElseIf GradeSystem = 2 Then
            ' Letter-style systems average the numeric equivalents; CInt rounds to the nearest
            ' integer, halves to even, so 2.5 becomes 2 before mapping back.
            GradeMeanInt = CInt(GradeTotal / TotalLength)
            GradeMeanInt = Convert.ToInt32(Math.Round(GradeMeanInt))
            GradeMeanStr = NumberToLetter(GradeMeanInt)
        ElseIf GradeSystem = 3 Then
            GradeMeanSng = GradeTotal / TotalLength * 10
            GradeMeanStr = GradeMeanSng.ToString("N1")
        ElseIf GradeSystem = 4 Then
            GradeMeanInt = CInt(GradeTotal / TotalLength)
            GradeMeanInt = Convert.ToInt32(Math.Round(GradeMeanInt))
            GradeMeanStr = NumberToGerman(GradeMeanInt)
        ElseIf GradeSystem = 5 Then
            GradeMeanSng = GradeTotal / TotalLength * 30
            GradeMeanStr = GradeMeanSng.ToString("N1")
        Else
            GradeMeanInt = CInt(GradeTotal / TotalLength)
            GradeMeanInt = Convert.ToInt32(Math.Round(GradeMeanInt))
            GradeMeanStr = NumberToUS(GradeMeanInt)

        End If

        ' The panel after the last grade line holds the mean.
        Controls = Me.Controls.Find("Panel" & CurrentLineTotal + 1, True)
        For Each actKontrol As Control In Controls(0).Controls
            If actKontrol.Name = "Label_Grade" & CurrentLineTotal + 1 Then
                ' For non-numeric systems the label is blanked, repainted and held for half a
                ' second so the new value visibly appears.
                If GradeSystem = 2 Or GradeSystem = 4 Or GradeSystem > 5 Then
                    actKontrol.Text = Nothing 'Give impression of blinking
                    Update()
                    Sleep(500)
                End If
                actKontrol.Text = GradeMeanStr
            End If
        Next


        Text = Label_Task.Text

        ' Scans Label_Task backwards over trailing digits to get the exercise number. For
        ' 'Task12', Counter stops at 4 with ProgressNumber 2, so Substring(4, 2) gives 12.
        Counter = Text.Length
        Do While YesExercise = False
            ProgressNumber += 1
            Counter -= 1
            If Not IsNumeric(Text(Counter)) Then
                YesExercise = True
                Counter += 1
                ProgressNumber -= 1
            End If
        Loop
        ClassTotalInt = CInt(Text.Substring(Counter, ProgressNumber))
        Dim IsWritten As Boolean
        ' A visible DisplayText button selects the written-work list; otherwise the recordings
        ' list is updated, and its numbering continues after the written items.
        If Button_DisplayText.Visible Then
            IsWritten = False
            ListView_WrittenWork.Items(ClassTotalInt - 1).SubItems(1).Text = GradeMeanStr
            'This writes to sol.hen
            ClassTotalInt = (ClassTotalInt * 10) - 1
        Else
            IsWritten = True
            ListView_Recordings.Items(ClassTotalInt - 1).SubItems(1).Text = GradeMeanStr
            ' Recording 2 with 4 written items gives (2 + 4) * 10 - 1 = 59, the header of that
            ' block.
            ClassTotalInt = ClassTotalInt + ListView_WrittenWork.Items.Count
            ClassTotalInt = (ClassTotalInt * 10) - 1
        End If


        SolFileName = "\" & SelectedExercise & "\sol.hen"

        SolFileName = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & SolFileName
        ' Fresh buffer with one ten-line block per exercise plus element 0. It is replaced by the
        ' existing file's lines when sol.hen exists, so its size then follows the file.
        Dim ChunkNum As Integer = (ExercisesToGrade * 10) + 10
        Dim LineArray2(ChunkNum) As String
        If File.Exists(SolFileName) Then
            ViewLine1 = ReadThisFile(SolFileName)
            LineArray2 = ViewLine1.Split(vbLf)
        End If

        ' The header is 'r,' or 'e,' plus the mean, with commas turned into dots so the stored
        ' value does not depend on the locale separator.
        If Not IsWritten Then
            LineArray2(ClassTotalInt) = "r," & GradeMeanStr.Replace(",", ".")
        Else
            LineArray2(ClassTotalInt) = "e," & GradeMeanStr.Replace(",", ".")
        End If


        ' Writes up to nine detail lines after the header and clears the unused ones. An index
        ' past the end of a shorter array raises an exception that silently stops the copy.
        Try
            For Counter = 1 To 9
                If Counter < CurrentLineTotal + 1 Then
                    LineArray2(ClassTotalInt + Counter) = LineArray(Counter)
                Else
                    LineArray2(ClassTotalInt + Counter) = Nothing
                End If
            Next
        Catch ex As Exception
        End Try

        ' Element 0 holds the encrypted sol.hen total, dot-separated. The key is 'X1' plus the
        ' first five characters of Student, or a fixed key for names of four characters or fewer.
        SolTotal = GetSolHenTotal(LineArray2)
        AllInfoCalculate = SolTotal.ToString
        AllInfoCalculate = AllInfoCalculate.Replace(TheSeparator, ".")
        If Student.Length > 4 Then
            LineArray2(0) = psEncrypt(AllInfoCalculate, "X1" + Student.Substring(0, 5))
        Else
            LineArray2(0) = psEncrypt(AllInfoCalculate, "ENCRYPTION_KEY")
        End If

        CorrectionText = New StringBuilder
        ' Stops one short of the end because the last element of a split follows the final
        ' newline. Nothing entries throw on Trim and are written as blank lines.
        For Counter = 0 To LineArray2.Length - 1 - 1 'Not last line after split char
            Try
                CorrectionText.AppendLine(LineArray2(Counter).Trim)
            Catch ex As Exception
                CorrectionText.AppendLine(Nothing)
            End Try
        Next

        WriteThisFile(SolFileName, CorrectionText.ToString, False)
        DoFileName = "\do.hen"

        DoFileName = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & DoFileName

        GradeMean = ""
        YesItsNumber = 0

        ' Sums the mean in every block header (elements 9, 19, 29, ...) after dropping the
        ' two-character prefix and converting it to a number; YesItsNumber counts the headers
        ' summed.
        For Counter = 9 To LineArray2.Length - 1 Step 10
            Try
                ViewLine2 = LineArray2(Counter).Trim
            Catch ex As Exception

            End Try

            If ViewLine2 <> Nothing Then
                GradeMean = ViewLine2.Substring(2, ViewLine2.Length - 2)
                If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                    GradeMean = ViewLine2.Substring(2, ViewLine2.Length - 2)
                    Try
                        GradeMean = GradeMean.Replace("‚", TheSeparator).Trim
                        GradeMean = GradeMean.Replace(".", TheSeparator).Trim
                        ClassGradeDouble = Convert.ToDouble(GradeMean)
                        MarkTotal += ClassGradeDouble
                        YesItsNumber += 1
                    Catch ex As Exception

                    End Try

                ElseIf GradeSystem = 2 Then
                    GradeMean = ViewLine2.Substring(2, ViewLine2.Length - 2)
                    GradeMean = LetterToNumber(GradeMean)
                    MarkTotal += CDbl(GradeMean)
                    YesItsNumber += 1
                ElseIf GradeSystem = 4 Then
                    GradeMean = ViewLine2.Substring(2, ViewLine2.Length - 2)
                    GradeMean = GermanToNumber(GradeMean)
                    MarkTotal += CDbl(GradeMean)
                    YesItsNumber += 1
                Else
                    GradeMean = ViewLine2.Substring(2, ViewLine2.Length - 2)
                    GradeMean = USToNumber(GradeMean)
                    MarkTotal += CDbl(GradeMean)
                    YesItsNumber += 1
                End If
            End If
        Next

        ' Counts block headers marked 'e' or 'r'; InStr returns 0 for empty entries, so ungraded
        ' blocks are not counted.
        For Counter = 9 To ChunkNum Step 10
            If InStr(LineArray2(Counter), "e") > 0 Or InStr(LineArray2(Counter), "r") > 0 Then
                Counter3 = Counter3 + 1
            End If
        Next

        ' Every block is graded. The exercise mean is the average of the header means,
        ' N1-formatted for numeric systems, or rounded by CInt and mapped back for the others.
        If Counter3 = ExercisesToGrade Then ' Exercise complete
            Gradesencrypt = ""

            If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                ClassGradeDouble = MarkTotal / YesItsNumber
                Gradesencrypt = ClassGradeDouble.ToString("N1")
            ElseIf GradeSystem = 2 Then
                mp = CInt(MarkTotal / YesItsNumber)
                Gradesencrypt = NumberToLetter(mp)
            ElseIf GradeSystem = 4 Then
                mp = CInt(MarkTotal / YesItsNumber)
                Gradesencrypt = NumberToGerman(mp)
            Else
                mp = CInt(MarkTotal / YesItsNumber)
                Gradesencrypt = NumberToUS(mp)
            End If

            ' GradeMeanStr now holds the exercise name that keys the do.hen entry.
            GradeMeanStr = ExName.Text
            Label_Grade.Text = Gradesencrypt

            Gradesencrypt = Gradesencrypt.Replace(TheSeparator, ".")

            ViewLine1 = ReadThisFile(DoFileName)

            ' Clearing keeps the sol.hen lines from being treated as do.hen entries when do.hen is
            ' missing or empty, since LineArray2 is then not refilled.
            For Counter = 0 To LineArray2.Length - 1
                LineArray2(Counter) = Nothing
            Next

            checkvalue = False
            If ViewLine1 <> Nothing Then
                ListBox_Spare.Items.Clear()
                LineArray2 = ViewLine1.Split(vbLf)
                ' Element 0 is the encrypted total and is skipped. An entry containing '<name>,'
                ' is rewritten with the new grade, and every entry is copied into ListBox_Spare,
                ' which serves as the rebuild buffer.
                For Counter = 1 To LineArray2.Length - 1
                    If InStr(LineArray2(Counter).Trim, GradeMeanStr & ",") > 0 Then
                        checkvalue = True
                        LineArray2(Counter) = GradeMeanStr & "," & Gradesencrypt ' Update do.hen with new grade.
                    End If
                    ListBox_Spare.Items.Add(LineArray2(Counter).Trim)
                Next
            End If

            GradeSum(1) = ""
            ' Non-numeric grades become numbers so they can be added to the do.hen total; numeric
            ' ones get the locale separator back for the same reason.
            If GradeSystem = 2 Or GradeSystem = 4 Or GradeSystem > 5 Then
                AddNew = True ' Must always make a new addition
                If GradeSystem = 2 Then
                    Gradesencrypt = LetterToNumber(Gradesencrypt)
                ElseIf GradeSystem = 4 Then
                    Gradesencrypt = GermanToNumber(Gradesencrypt)
                Else
                    Gradesencrypt = USToNumber(Gradesencrypt)
                End If
            Else
                AddNew = False
                Gradesencrypt = Gradesencrypt.Replace(".", TheSeparator)
            End If

            If Not checkvalue Then 'Add grade
                If File.Exists(DoFileName) Then
                    ' For a new entry, the total is GetDoHenTotal of the stored entries plus this
                    ' grade, rounded to one decimal, then dot-separated and encrypted with the
                    ' same key rule as sol.hen.
                    DoTotal = GetDoHenTotal(LineArray2) + Gradesencrypt
                    DoTotal = CSng(DoTotal.ToString("N1"))
                    GradeSum(1) = DoTotal.ToString
                    GradeSum(1) = GradeSum(1).Replace(TheSeparator, ".")
                    If Student.Length > 4 Then
                        GradeSum(1) = psEncrypt(GradeSum(1), "X1" + Student.Substring(0, 5))
                    Else
                        GradeSum(1) = psEncrypt(GradeSum(1), "ENCRYPTION_KEY")
                    End If

                Else 'First entry
                    ' Without a do.hen file, the grade itself becomes the total.
                    Gradesencrypt = Gradesencrypt.Replace(TheSeparator, ".")
                    If Student.Length > 4 Then
                        GradeSum(1) = psEncrypt(Gradesencrypt, "X1" + Student.Substring(0, 5))
                    Else
                        GradeSum(1) = psEncrypt(Gradesencrypt, "ENCRYPTION_KEY")
                    End If
                End If

                ' Converts the grade back to its displayed form before 'name,grade' is appended to
                ' the buffer.
                If GradeSystem = 2 Then
                    Gradesencrypt = NumberToLetter(CInt(Gradesencrypt))
                ElseIf GradeSystem = 4 Then
                    Gradesencrypt = NumberToGerman(CInt(Gradesencrypt))
                ElseIf GradeSystem > 5 Then
                    Gradesencrypt = NumberToUS(CInt(Gradesencrypt))
                Else
                    Gradesencrypt = Gradesencrypt.Replace(TheSeparator, ".")
                End If
                ListBox_Spare.Items.Add(GradeMeanStr & "," & Gradesencrypt) 'Exercise name, Grade
            Else
                ' For an existing entry, the total is recomputed by GetDoHenTotal from the updated
                ' lines.
                GradeSum(1) = GetDoHenTotal(LineArray2)
                GradeSum(1) = GradeSum(1).Replace(TheSeparator, ".")
                If Student.Length > 4 Then
                    GradeSum(1) = psEncrypt(GradeSum(1), "X1" + Student.Substring(0, 5))
                Else
                    GradeSum(1) = psEncrypt(GradeSum(1), "ENCRYPTION_KEY")
                End If

            End If

            ' do.hen is rebuilt as the encrypted total followed by every non-empty buffered entry.
            CorrectionText.Length = 0
            CorrectionText.AppendLine(GradeSum(1))

            For Counter = 0 To ListBox_Spare.Items.Count - 1
                If Not ListBox_Spare.Items(Counter) = Nothing Then
                    CorrectionText.AppendLine(ListBox_Spare.Items(Counter).Trim)
                End If
            Next

            Gradesencrypt = CorrectionText.ToString
            WriteThisFile(DoFileName, Gradesencrypt.Trim, False)
            ListBox_Spare.Items.Clear()
            CorrectionText.Length = 0
        End If

        Cursor = Cursors.Default
        LeaveGrading()

    End Sub
    Private Sub Button_Listen_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Listen.Click
        PlayMP3()
    End Sub
    ''' <summary>
    ''' Plays '&lt;Label_Task&gt;.mp3' from the student's exercise folder in SoundPlayer, or shows
    ''' message 126 when the file is absent.
    ''' </summary>
    Private Sub PlayMP3()
        Dim FileName As String
        Dim MyOs As String
        Dim Reqstring As String
        FileName = Label_Task.Text
        FileName = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\" &
            SelectedExercise & "\" & FileName & ".mp3"
        If File.Exists(FileName) Then
            SoundPlayer.Show()
            ' When TSPlayerRun is False, a notice is shown and the wait cursor is set. The notice
            ' is text 275, plus a second part when the OS version string contains '6.0', with its
            ' shadow label sized to match.
            If TSPlayerRun = True Then
            Else
                MyOs = Environment.OSVersion.ToString
                If InStr(MyOs, "6.0", CompareMethod.Binary) > 0 Then ' Vista. -:)
                    Label_ShowMessage.Text = GetText(275, 0, False) & " " & GetText(275, 1, False)
                Else
                    Label_ShowMessage.Text = GetText(275, 0, False)
                End If
                Label_ShowMessage_Shadow.Width = Label_ShowMessage.Width
                Label_ShowMessage_Shadow.Height = Label_ShowMessage.Height
                Label_ShowMessage.Show()
                Label_ShowMessage_Shadow.Show()
                Cursor = Cursors.WaitCursor
            End If
            ' The form repaints before the URL is set, and the half-second pause comes before play
            ' is called.
            Update()
            SoundPlayer.URL = FileName
            Sleep(500)
            SoundPlayer.Ctlcontrols.play()
        Else
            Reqstring = GetText(126, 0, False)
            ShowRequest(Reqstring, "&OK", "", "", False, 0)
        End If

    End Sub

    ''' <summary>
    ''' Opens the text with the reload question when Pad is hidden; otherwise it just focuses the
    ''' open Pad.
    ''' </summary>
    Private Sub Button_DisplayText_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DisplayText.Click
        If Pad.Visible = False Then
            DisplayText(True, False)
        Else
            Pad.Focus()
        End If

    End Sub

    ''' <summary>
    ''' Loads the student's '&lt;Label_Task&gt;.rtf' into Pad for correction, and Pad saves to a
    ''' .cor file of the same name. Message 126 is shown when the .rtf is absent.
    ''' </summary>
    Private Sub DisplayText(Optional ByVal AskUser As Boolean = False, Optional ByVal ShownAgain As Boolean = False)
        Dim FileName As String
        Dim correctionFile As String
        Dim StartText As String
        Dim TeachText As Boolean
        Dim X, Y As Integer

        Dim Exercise As String
        Exercise = Label_Task.Text

        FileName = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\" & SelectedExercise & "\" & Exercise & ".rtf"
        correctionFile = FileName.Replace(".rtf", ".cor")

        If File.Exists(FileName) Then
            Pad.NoConfirmation = True
            Pad.FileToSave = correctionFile
            Pad.BlackText.Enabled = True
            Pad.BlueText.Enabled = True
            Pad.RedText.Enabled = True

            ' When a correction exists and AskUser is set, the teacher chooses. Cancel leaves
            ' without opening Pad, answer 469 loads the original text, and any other answer loads
            ' the correction. Without asking, the correction is loaded.
            If File.Exists(correctionFile) Then
                If AskUser Then
                    StartText = ShowRequest(GetText(468, 0, False), GetText(469, 0, False), GetText(470, 0, False), "", False, 0)
                    If StartText = "Cancel" Then
                        Exit Sub
                    ElseIf StartText = GetText(469, 0, False) Then ' Same text
                        Pad.RichTextBox1.LoadFile(FileName)
                    Else
                        Pad.RichTextBox1.LoadFile(correctionFile)
                        TeachText = True
                    End If
                Else
                    Pad.RichTextBox1.LoadFile(correctionFile)
                    TeachText = True
                End If
            Else
                Pad.RichTextBox1.LoadFile(FileName)
            End If

            Pad.Correction = True
            Pad.RichTextBox1.Height = ScaleUp(610, True) ' Yes, this is hardcoded to screen layout of corrigeren.rtf.

            Pad.ControlBox = True
            ' ScaleUp is applied twice to the maximum width and height, while Top and Height are
            ' scaled once.
            X = ScaleUp(485, False)
            X = ScaleUp(X, False)
            Y = ScaleUp(676, True)
            Y = ScaleUp(Y, True)

            Pad.Owner = Me
            Pad.MaximumSize = New Size(X, Y)
            Pad.Top = ScaleUp(40, True)
            Pad.Height = ScaleUp(750, True)
            Pad.Opacity = 1
            Pad.Visible = False
            If Not ShownAgain Then
                ' Pad is not shown before the hint: under Mono a form shown, hidden and then shown
                ' modally stays disabled and cannot be closed.

                FileName = saverep & language & "\teachers\" & teacher & "\NoShow.dat"

                ' The hint is shown until NoShow.dat exists; a reply containing ';' writes the
                ' marker so the hint is not shown again.
                If Not File.Exists(FileName) Then
                    Exercise = ShowRequest(GetText(348, 1, False), "", "", "", True, 0)
                    If InStr(Exercise, ";") > 0 Then
                        WriteThisFile(FileName, "marker", False)
                    End If
                End If

                Pad.Visible = False
                ' The first opening is modal; with ShownAgain, Pad opens modeless.
                Pad.ShowDialog()
            Else
                Pad.Show()
            End If
        Else
            StartText = GetText(126, 0, False)
            ShowRequest(StartText, "&OK", "", "", False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Lists the computers and shows the network viewer modally, with a title built from a fixed
    ''' prefix and text 225.
    ''' </summary>
    Private Sub Button_NetWork_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Network.Click
        Button_Network.Cursor = Cursors.WaitCursor

        Network_Viewer.Text = "Médiacours - " & GetText(225, 0, False)
        Network_Viewer.ShowComputers()
        Network_Viewer.ShowDialog()


    End Sub

End Class
