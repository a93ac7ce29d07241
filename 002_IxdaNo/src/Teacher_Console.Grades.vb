Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

#Region "Grade converters"

    ' The letter, German and US grades are counted by their place in the hidden converter lists,
    ' from the lowest grade (0) to the highest: F=0 ... A+=15, 6=0 ... 1+=15, F=0 ... A+=12. A
    ' grade that is not on the list (a zero marker such as "(F-)") counts as the lowest.

    Private Function LetterToNumber(ByVal Grade As String) As Integer
        Return GradeToNumber(ListBox_ConverterLetters, Grade)
    End Function

    Private Function GermanToNumber(ByVal Grade As String) As Integer
        Return GradeToNumber(ListBox_ConverterGerman, Grade)
    End Function

    Private Function USToNumber(ByVal Grade As String) As Integer
        Return GradeToNumber(ListBox_ConverterUS, Grade)
    End Function

    Private Function NumberToLetter(ByVal Number As Integer) As String
        Return NumberToGrade(ListBox_ConverterLetters, Number)
    End Function

    Private Function NumberToGerman(ByVal Number As Integer) As String
        Return NumberToGrade(ListBox_ConverterGerman, Number)
    End Function

    Private Function NumberToUS(ByVal Number As Integer) As String
        Return NumberToGrade(ListBox_ConverterUS, Number)
    End Function

    Private Function GradeToNumber(ByVal Converter As ListBox, ByVal Grade As String) As Integer
        Dim Index As Integer
        If Grade = Nothing Then Return 0
        Index = Converter.FindStringExact(Grade.Trim)
        If Index = ListBox.NoMatches Then Return 0
        Return Index
    End Function

    Private Function NumberToGrade(ByVal Converter As ListBox, ByVal Number As Integer) As String
        ' Averages stay within the list, but a value outside it is held at its ends.
        If Number < 0 Then Number = 0
        If Number > Converter.Items.Count - 1 Then Number = Converter.Items.Count - 1
        Return CStr(Converter.Items(Number))
    End Function

    ''' <summary>
    ''' One stored grade as a number to add up: the grade itself for the point systems (1, 3, 5),
    ''' its converter place for the others. Zero markers ("00", or a grade in brackets) add 0.
    ''' </summary>
    Private Function GradeValue(ByVal Grade As String) As Single
        Grade = Grade.Trim
        If Grade = Nothing Or Grade = "00" Or InStr(Grade, "(") > 0 Then Return 0
        If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
            ' Grades are stored with a dot; the conversion follows the current culture.
            Grade = Grade.Replace("‚", TheSeparator).Replace(".", TheSeparator)
            If IsNumeric(Grade) Then Return CSng(Grade)
            Return 0
        ElseIf GradeSystem = 2 Then
            Return LetterToNumber(Grade)
        ElseIf GradeSystem = 4 Then
            Return GermanToNumber(Grade)
        Else
            Return USToNumber(Grade)
        End If
    End Function

#End Region

#Region "Grade files"

    ''' <summary>
    ''' Total of a student's do.hen: the sum of the grades on the "exercise,grade" lines. Line 0
    ''' (the encrypted total itself) is skipped, and so are empty lines.
    ''' </summary>
    Private Function GetDoHenTotal(ByVal Lines() As String) As Single
        Dim Total As Single
        Dim Line As String

        For Counter As Integer = 1 To Lines.Length - 1
            Line = Lines(Counter)
            If Line = Nothing Then Continue For
            Line = Line.Trim
            If InStr(Line, ",") = 0 Then Continue For
            Total += GradeValue(Line.Substring(Line.LastIndexOf(",") + 1))
        Next
        ' Grades carry one decimal, so the total does too.
        Return CSng(Math.Round(Total, 1))
    End Function

    ''' <summary>
    ''' Total of an exercise's sol.hen: the sum of the task summary grades, which sit on lines 9,
    ''' 19, 29... as "r,grade" (written work) or "e,grade" (recording).
    ''' </summary>
    Private Function GetSolHenTotal(ByVal Lines() As String) As Single
        Dim Total As Single
        Dim Line As String

        For Counter As Integer = 9 To Lines.Length - 1 Step 10
            Line = Lines(Counter)
            If Line = Nothing Then Continue For
            Line = Line.Trim
            If Line.Length < 3 Or InStr(Line, ",") <> 2 Then Continue For
            Total += GradeValue(Line.Substring(2))
        Next
        Return CSng(Math.Round(Total, 1))
    End Function

#End Region

#Region "Grade entry"

    ''' <summary>
    ''' Starts typing the grades of the task shown on Panel_Overlay4, once it has been listened to
    ''' or read: the waiting message goes, line Index + 1 becomes the current (pink) line and the
    ''' keyboard goes to the form. With Clear set, the grades already typed are emptied first.
    ''' </summary>
    Sub EnterGrades(ByVal Index As Integer, ByVal Clear As Boolean)
        Label_ShowMessage.Hide()
        Label_ShowMessage_Shadow.Hide()
        Cursor = Cursors.Default

        If CurrentLineTotal = 0 Then Exit Sub

        If Clear Then
            For Line As Integer = 1 To CurrentLineTotal
                GradeLabel("Label_Grade", Line).Text = Nothing
            Next
        End If

        CurrentLine = CByte(Math.Min(Math.Max(Index + 1, 1), CurrentLineTotal))
        HighlightLine()
        Activate()
        Button_Update.Focus()
    End Sub

    ''' <summary>
    ''' Called once the grades of a task are saved: back from Panel_Overlay4 to the task list of
    ''' Panel_Overlay3, which shows the new marks.
    ''' </summary>
    Private Sub LeaveGrading()
        If Panel_Overlay4.Visible Then
            Transition(2)
        End If
    End Sub

    ''' <summary>
    ''' The control named Name & Line (Label, Label_Grade, Label_Total, Button_CounterUp...) on the
    ''' grading row Panel & Line.
    ''' </summary>
    Private Function GradeLabel(ByVal Name As String, ByVal Line As Integer) As Control
        Return Controls.Find(Name & Line, True)(0)
    End Function

    ''' <summary>
    ''' Colours the grade of the current line pink and the other lines blue.
    ''' </summary>
    Private Sub HighlightLine()
        For Line As Integer = 1 To CurrentLineTotal
            If Line = CurrentLine Then
                GradeLabel("Label_Grade", Line).BackColor = Color.FromArgb(255, 191, 255)
            Else
                GradeLabel("Label_Grade", Line).BackColor = Color.FromArgb(128, 191, 255)
            End If
        Next
    End Sub

#End Region

End Class
