Partial Public Class Exercise_Viewer

    ''' <summary>
    ''' True while a student's exercises are shown for deletion: a click on an exercise then
    ''' deletes it instead of opening it. Set by Teacher_Console before ShowExercises and reset
    ''' when the form closes.
    ''' </summary>
    Public Deletion As Boolean

    ''' <summary>
    ''' The same default instance serves three uses: the subject entry of Start (Panel_Languages),
    ''' a student's exercise list (ListView_Exercises with MenuStrip1) and the import report
    ''' (Panel_Imports). Each closing puts the form back to its plain state, so the next caller
    ''' only shows what it needs.
    ''' </summary>
    Private Sub Exercise_Viewer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        Timer_Smiley.Enabled = False
        TextBox_NewSubject.Text = Nothing
        TextBox_Request.Text = Nothing
        Deletion = False
        Panel_Languages.Hide()
        Panel_Imports.Hide()
        MenuStrip1.Hide()
        ' The import report is filled by Teacher_Console before each showing, so the lines of the
        ' previous import must not stay behind.
        ListView_Exercises2.Items.Clear()
        Me.ClientSize = Panel_Languages.Size

    End Sub

    Private Sub Exercise_Viewer_VisibleChanged(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.VisibleChanged

        If Me.Visible = False Then Exit Sub
        ' The subject entry and the import report are not placed by their callers, so they open
        ' in the middle of the screen. The exercise list is placed by Teacher_Console.
        If Panel_Languages.Visible = True Or Panel_Imports.Visible = True Then
            Me.CenterToScreen()
        End If
        ' A pending request is shown once the dialog is on screen.
        If TextBox_Request.Text <> Nothing Then Timer_Smiley.Enabled = True

    End Sub

    Private Sub Timer_Smiley_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Smiley.Tick

        ' Disabled first so the timer acts once per showing.
        Timer_Smiley.Enabled = False
        ' In VB an empty string equals Nothing, so a blank request shows no dialog.
        If TextBox_Request.Text <> Nothing Then
            ShowRequest(TextBox_Request.Text, "&OK", "", "", False, 0)
            TextBox_Request.Text = Nothing
        End If

        If Panel_Languages.Visible = True Then TextBox_NewSubject.Focus()

    End Sub

#Region "Subject entry (Start.AddSubject)"

    ''' <summary>
    ''' The chosen subject goes to Start.ListBox_Sorter, which AddSubject reads after the dialog.
    ''' An empty list there means the dialog was cancelled.
    ''' </summary>
    Private Sub Button_Language_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Deutsch.Click, Button_English.Click, Button_Español.Click, Button_Français.Click, Button_Italiano.Click

        Dim LanguageText As String = CType(sender, Button).Text
        'remove prefix '&'
        LanguageText = LanguageText.Substring(1, LanguageText.Length - 1)
        Start.ListBox_Sorter.Items.Add(LanguageText)
        Close()

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        ' An empty box closes like Cancel and hands back nothing.
        If TextBox_NewSubject.Text.Trim <> Nothing Then
            Start.ListBox_Sorter.Items.Add(TextBox_NewSubject.Text.Trim)
        End If
        Close()

    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click

        Close()

    End Sub

    Private Sub TextBox_NewSubject_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_NewSubject.KeyDown

        If e.KeyCode = Keys.Enter Then Button_OK.PerformClick()

    End Sub

#End Region

#Region "Student exercises (Teacher_Console.ShowExercises)"

    ''' <summary>
    ''' A click on an exercise of the current Student either deletes its folder (Deletion mode) or
    ''' makes it the SelectedExercise and opens the student exercise screen of Teacher_Console.
    ''' </summary>
    Private Sub ListView_Exercises_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListView_Exercises.Click

        If ListView_Exercises.SelectedItems.Count = 0 Then Exit Sub
        Dim Exercise As String = ListView_Exercises.SelectedItems(0).Text
        Dim ExerciseFolder As String = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\" & Exercise

        If Deletion = True Then
            Dim Question As String = GetText(463, 0, False)
            Question = Question.Replace("$", Exercise)
            If ShowRequest(Question, GetText(190, 0, False), GetText(180, 0, False), "", False, 0) <> GetText(190, 0, False) Then Exit Sub
            Try
                ' Corrections (*.cor) are read-only, and a read-only file stops the deletion, so
                ' the attributes are cleared first.
                For Each FoundFile As String In IO.Directory.GetFiles(ExerciseFolder, "*", IO.SearchOption.AllDirectories)
                    IO.File.SetAttributes(FoundFile, IO.FileAttributes.Normal)
                Next
                IO.Directory.Delete(ExerciseFolder, True)
                ListView_Exercises.Items.Remove(ListView_Exercises.SelectedItems(0))
                PlayBinned()
            Catch ex As Exception
                ShowRequest(GetText(126, 0, False), "&OK", "", "", False, 0)
            End Try
        Else
            SelectedExercise = Exercise
            Close()
            ' Transition(5) toggles between the class list and the exercise screen, so when the
            ' exercise screen is already shown (Button_OpenExercises) it is only refilled.
            If Teacher_Console.Panel_Overlay3.Visible = True Then
                Teacher_Console.Panel_Overlay3.Hide()
                Teacher_Console.Panel_Overlay3.Show()
            Else
                Teacher_Console.Transition(5)
            End If
        End If

    End Sub

    Private Sub ToolStripMenuItem_Results_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Results.Click

        ' The report of the student whose exercises are listed.
        Teacher_Console.GetResults(True)

    End Sub

    Private Sub ToolStripMenuItem_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles ToolStripMenuItem_Close.Click

        Close()

    End Sub

#End Region

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click

        Close()

    End Sub

End Class
