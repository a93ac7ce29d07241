''' <summary>
''' The writing pad, a rich-text editor that Audio_Video, Images and Teacher_Console open. What it
''' does with the text depends on what the caller set before showing it:
''' - ModifyingText2: the teacher writes the text of a new action in Audio_Video. On closing it is
'''   stored in field TextItem of Audio_Video.TriggerNo and the action goes on through
'''   Audio_Video.Timer_Action.
''' - ModifyingText: the teacher changes the text of an existing action (Audio_Video.ModifyText
'''   loads it). On closing it is stored the same way, the object gets its colour back and the
'''   exercise is saved.
''' - Correction: the teacher corrects a student's written work (Teacher_Console.DisplayText loads
'''   it). On closing a changed text is saved as RTF to FileToSave (the .cor file), and with
'''   EnterGrades set the grading of the task starts.
''' - none of these: a student writes an answer (Audio_Video test, Images exercise). The pad is
'''   closed by the student (Button_ClosePad) or by the caller's countdown.
''' Every close clears these settings and the text, since the pad shown with ShowDialog stays the
''' same instance for the next caller.
''' </summary>
Partial Public Class Pad

    ''' <summary>
    ''' The field of the trigger that receives the text: 3 (text of a zone or recording) or 5 (text
    ''' of a pause, photo or recording instruction).
    ''' </summary>
    Public TextItem As Byte
    Public ModifyingText As Boolean
    Public ModifyingText2 As Boolean
    ''' <summary>
    ''' Button_ClosePad closes without asking "Finish?".
    ''' </summary>
    Public NoConfirmation As Boolean
    Public Correction As Boolean
    Public EnterGrades As Boolean
    ''' <summary>
    ''' The correction file (.cor) a correction is saved to.
    ''' </summary>
    Public FileToSave As String

    Private Sub Pad_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' The callers place the pad vertically in the scaled layout; across, it keeps its place.
        Width = ScaleUp(480)
        Left = ScaleUp(272)
        Button_ClosePad.Text = GetText(58)
    End Sub

    Private Sub Pad_VisibleChanged(sender As Object, e As EventArgs) Handles Me.VisibleChanged
        If Visible Then
            ' The text the caller loaded does not count as a change.
            RichTextBox1.Modified = False
            RichTextBox1.Focus()
        End If
    End Sub

    ''' <summary>
    ''' The colour buttons colour the selected text, and what is typed next, for a correction.
    ''' </summary>
    Private Sub ColourText_Click(sender As Object, e As EventArgs) Handles BlackText.Click, BlueText.Click, RedText.Click
        RichTextBox1.SelectionColor = sender.BackColor
        RichTextBox1.Focus()
    End Sub

    Private Sub Button_ClosePad_Click(sender As Object, e As EventArgs) Handles Button_ClosePad.Click
        If Not NoConfirmation Then
            If ShowRequest(GetText(243, 0, False) & "?", GetText(190, 0, False), GetText(180, 0, False)) <> GetText(190, 0, False) Then
                RichTextBox1.Focus()
                Exit Sub
            End If
        End If
        ' A student who ends the writing in an Audio_Video test (StartUnlimitedWrite, the only
        ' student pad shown with ShowDialog) goes on with the media from where it stopped.
        Dim ResumePlayer As Boolean = Modal And Not (ModifyingText Or ModifyingText2 Or Correction)
        Close()
        If ResumePlayer Then
            Audio_Video.FromStart = False
            Audio_Video.StartPlayer()
        End If
    End Sub

    Private Sub Pad_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If ModifyingText Or ModifyingText2 Then
            ' Trigger fields are stored on one line of the exercise file, so line breaks and
            ' commas are coded.
            Audio_Video.SetTrigger(Audio_Video.TriggerNo, TextItem, removeCRLF(RichTextBox1.Text.Trim))
            ' The rich text is kept beside the exercise as #<trigger>.rtf (Action2B deletes it when
            ' the photo is cancelled).
            If FilesHome <> Nothing AndAlso IO.Directory.Exists(FilesHome) Then
                SaveText(FilesHome & "#" & Audio_Video.TriggerNo & ".rtf", False)
            End If
        ElseIf Correction And FileToSave <> Nothing And RichTextBox1.Modified Then
            ' Corrections are kept read-only.
            SaveText(FileToSave, True)
        End If
    End Sub

    Private Sub Pad_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If ModifyingText2 Then
            ' Timer_Action goes on with the action (Action1B, Action2B, the recording or Action7B).
            Audio_Video.Timer_Action.Enabled = True
        ElseIf ModifyingText Then
            Audio_Video.RestoreColor()
            Audio_Video.SaveFile(0)
        ElseIf Correction And EnterGrades Then
            ' The text has been read: the grades of the task can be typed, as after listening.
            Teacher_Console.EnterGrades(0, False)
        End If

        TextItem = 0
        ModifyingText = False
        ModifyingText2 = False
        NoConfirmation = False
        Correction = False
        EnterGrades = False
        FileToSave = Nothing
        TextBox_Request.Text = Nothing
        RichTextBox1.Clear()
        BlackText.Enabled = False
        BlueText.Enabled = False
        RedText.Enabled = False
        Button_ClosePad.Show()
        ControlBox = False
        Owner = Nothing
    End Sub

    ''' <summary>
    ''' Writes the text as RTF, over a read-only file too; ReadOnly leaves it read-only.
    ''' </summary>
    Private Sub SaveText(ByVal FileName As String, ByVal ReadOnlyFile As Boolean)
        If IO.File.Exists(FileName) Then IO.File.SetAttributes(FileName, IO.FileAttributes.Normal)
        RichTextBox1.SaveFile(FileName, RichTextBoxStreamType.RichText)
        If ReadOnlyFile Then IO.File.SetAttributes(FileName, IO.FileAttributes.ReadOnly)
    End Sub

End Class
