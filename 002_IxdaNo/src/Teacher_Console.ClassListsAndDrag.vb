' Manages the class roster and the resource lists on the teacher console. A left click on a
' student opens the exercise viewer, and any other click offers three choices: delete the
' student's folder, view exercises for deletion, or remove the student's user.dat. ShowExercises
' builds the viewer rows from the student's exercise subfolders and the do.hen file, then checks a
' recomputed total against the stored first line. Hovering over a list shows a floating name label
' with a shadow, and dragging records the source list in Provenance and the hovered name in
' FileOut. A drop from ListBox_Perso onto ListBox_Class writes a .ctr record and a read-only .mdc
' marker.
Imports System.IO

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set from FileNameToDisplay when a drag enters a list or the bin, so the drop handler builds
    ''' its paths from the last hovered item, not from the drag data.
    ''' </summary>
    Dim FileOut As String

    ''' <summary>
    ''' The dialog returns the caption of the chosen button, so each branch matches the reply
    ''' against the same GetText strings used as the labels.
    ''' </summary>
    Private Sub ListBox_ClassList_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox_ClassList.MouseDown

        ' Compares the button's name as text, so both the right and the middle button fall into
        ' the menu branch.
        If CStr(e.Button.ToString) = "Left" Then
            ShowExercises()
        Else
            Dim Index As Integer
            With ListBox_ClassList
                Dim pnt As New Point(e.X, e.Y)
                Index = .IndexFromPoint(pnt)
                ' A click below the last item gives NoMatches (-1), and then nothing happens.
                If Index <> ListBox.NoMatches Then
                    ListBox_ClassList.SelectedItem = ListBox_ClassList.Items(Index)
                    ' Student is shared state that DeleteStudentPassword and ShowExercises read,
                    ' so it must be set before either is called.
                    Student = CStr(ListBox_ClassList.SelectedItem)
                    Dim Content As String = GetText(289, 0, False)
                    Content = Content.Replace("#", vbNewLine)
                    Dim reponse As String = ShowRequest(Content, GetText(450, 0, False), GetText(451, 0, False), GetText(179, 0, False), False, 0)
                    ' A reply of Nothing means the dialog closed without a choice.
                    If reponse = Nothing Then Exit Sub
                    If reponse = GetText(450, 0, False) Then
                        'Delete SU
                        Content = GetText(260, 0, False)
                        Content = Content.Replace("$", Student)
                        reponse = ShowRequest(Content, GetText(90, 0, False), GetText(334, 0, False), "", False, 0)
                        If reponse = GetText(90, 0, False) Then
                            ListBox_ClassList.Cursor = Cursors.WaitCursor
                            Me.Cursor = Cursors.WaitCursor
                            ' The student folder is
                            ' saverep\language\CurrentYear\classes\SelectedClass\Student. The
                            ' other paths in this class use the same layout.
                            Dim SUdata As String = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student
                            Dim Dirs As String() = Directory.GetDirectories(SUdata)
                            ' Each exercise subfolder is passed to DeleteExercise before the
                            ' student folder itself.
                            If Dirs.Length <> 0 Then
                                For u As Integer = 0 To Dirs.Length - 1
                                    DeleteExercise(Dirs(u).Trim)
                                Next
                            End If
                            DeleteExercise(SUdata)
                            DeleteStudentPassword()
                            ListBox_ClassList.SuspendLayout()
                            ' Removes the item at the Index taken when the click happened, so the
                            ' list matches what was deleted on disk.
                            ListBox_ClassList.Items.RemoveAt(Index)
                            ListBox_ClassList.ResumeLayout()
                            ListBox_ClassList.Update()
                            PlayBinned()
                            ' Cleared so that later actions do not target the removed student.
                            Student = Nothing
                            ListBox_ClassList.Cursor = Cursors.Hand
                            Me.Cursor = Cursors.Default
                        End If
                    ElseIf reponse = GetText(451, 0, False) Then
                        'View SU
                        Exercise_Viewer.TextBox_Request.Text = GetText(453, 0, False)
                        ' The viewer's Deletion flag must be set before ShowExercises opens it
                        ' modally.
                        Exercise_Viewer.Deletion = True
                        ShowExercises()
                    ElseIf reponse = GetText(179, 0, False) Then
                        DeleteStudentPassword()
                        ShowRequest(GetText(172, 0, False), "&OK", "", "", False, 0)
                    End If
                End If
            End With
        End If
    End Sub

    Private Sub DeleteStudentPassword()
        ' Removes only user.dat, leaving the exercise folders untouched. The path depends on
        ' Student and SelectedClass being current.
        File.Delete(saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\user.dat")
    End Sub

    ''' <summary>
    ''' Fills the viewer with one row per exercise folder, taking the grade from do.hen, then shows
    ''' it modally. It does nothing when no roster item is selected.
    ''' </summary>
    Private Sub ShowExercises()

        Dim SLine() As String
        Student = CStr(ListBox_ClassList.SelectedItem)
        If Student <> Nothing Then
            Exercise_Viewer.ListView_Exercises.Items.Clear()
            Dim Suivi() As String
            Dim Columns(2) As String
            Dim Ligne As String = ""
            Dim WantedExercise As String
            Dim AddIt As ListViewItem
            Dim NewGrade As String
            Dim Difference As String
            Dim LastGrade As String
            Dim HasNonZeroGrade As Boolean

            ' do.hen is optional. Without it Ligne stays empty, every grade cell is blank and no
            ' grade check runs.
            If File.Exists(saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\do.hen") Then
                Ligne = ReadThisFile(saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\do.hen")
            End If
            'Read SU

            Dim ExerciseFolders As String() = Directory.GetDirectories(saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student)

            ' With no exercise folders a message is shown, and the viewer is never opened.
            If ExerciseFolders.Length = 0 Then
                ShowRequest(GetText(36, 0, False), "&OK", "", "", False, 0)
                Exit Sub
            End If
            If Ligne <> Nothing Then
                Suivi = Ligne.Split(CType(vbLf, Char))
            End If

            For a As Integer = 0 To ExerciseFolders.Length - 1
                Difference = Nothing
                WantedExercise = Path.GetFileName(ExerciseFolders(a).Trim)
                If Ligne <> Nothing Then
                    ' Starts at 1 to skip the grade line. The first line that contains the folder
                    ' name followed by a comma supplies the grade.
                    For i As Integer = 1 To Suivi.Length - 1
                        If InStr(Suivi(i).Trim, WantedExercise & ",") > 0 Then
                            ListBox_Spare.Items.Add(Suivi(i).Trim)
                            SLine = Suivi(i).Trim.Split(CType(",", Char))
                            Difference = SLine(1).Trim
                            ' A real grade such as "12.5" sets the flag, while "0.0", "00" and
                            ' markers like "(G)" do not.
                            If Difference <> "0.0" And Difference <> "00" And InStr(Difference, "(") <= 0 Then
                                HasNonZeroGrade = True
                            End If
                            Exit For
                        End If
                    Next
                End If
                If Difference <> Nothing Then
                    Columns(0) = WantedExercise
                    ' Swaps the stored point for the display separator, so "12.5" becomes "12,5"
                    ' when TheSeparator is a comma.
                    Columns(1) = Difference.Replace(".", CStr(TheSeparator))
                Else
                    Columns(0) = WantedExercise
                    Columns(1) = Nothing
                End If
                AddIt = New ListViewItem(Columns)
                Exercise_Viewer.ListView_Exercises.Items.Add(AddIt)
            Next
            If Ligne <> Nothing Then
                ' Normalises the recomputed total to dot form. For example "14,5" becomes "14.5"
                ' and "14" becomes "14.0", so it can be compared with the decrypted stored value.
                NewGrade = CStr(GetDoHenTotal(Suivi))
                If InStr(NewGrade, CStr(TheSeparator)) > 0 Then
                    NewGrade = NewGrade.Replace(CStr(TheSeparator), ".")
                Else
                    NewGrade = NewGrade & ".0"
                End If
                LastGrade = Suivi(0).Trim
                If LastGrade <> Nothing Then
                    ' The key is "X1" plus the first five characters of the name, so "Student1"
                    ' gives "X1Stude". Names of four characters or fewer use the fixed key.
                    If Student.Length > 4 Then
                        LastGrade = psDecrypt(LastGrade, "X1" & Student.Substring(0, 5))
                    Else
                        LastGrade = psDecrypt(LastGrade, "ENCRYPTION_KEY")
                    End If

                    ' Whole numbers gain ".0", so "15" becomes "15.0". "00" is left as it is and
                    ' is handled below.
                    If LastGrade <> "00" And InStr(LastGrade, ".") <= 0 Then
                        LastGrade = LastGrade & ".0"
                    End If

                    ' A stored zero while do.hen holds a real grade triggers the warning, and no
                    ' comparison is made.
                    If LastGrade = "0.0" And HasNonZeroGrade = True Then
                        ShowRequest(GetText(538, 0, False), "&OK", "", "", False, 0)
                    ElseIf LastGrade <> Nothing Then
                        ' These markers all count as zero before the comparison with the
                        ' recomputed total.
                        If LastGrade = "00" Or LastGrade = "(F-)" Or LastGrade = "(G)" Or LastGrade = "(6)" Then
                            LastGrade = "0.0"
                        End If
                        ' When they differ, the message includes the do.hen path so the file can
                        ' be found.
                        If NewGrade <> LastGrade Then
                            ShowRequest(CStr( _
                                        saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & Student & "\do.hen" _
                                        & vbNewLine & GetText(538, 0, False)), "&OK", "", "", False, 0)
                        End If
                    End If
                Else
                    ' An empty first line in do.hen also triggers the warning.
                    ShowRequest(GetText(538, 0, False), "&OK", "", "", False, 0)
                End If
            End If
            Exercise_Viewer.Text = Student & " - " & GetText(425, 0, False)
            ' Position and size are scaled for the display before the modal show.
            Exercise_Viewer.Left = ScaleUp(400, False)
            Exercise_Viewer.Top = ScaleUp(40, True)
            Exercise_Viewer.Width = ScaleUp(510, False)
            Exercise_Viewer.Height = ScaleUp(630, True)
            Exercise_Viewer.ListView_Exercises.Height = ScaleUp(628, True)
            Exercise_Viewer.MenuStrip1.Show()
            ' A top of 21 pixels leaves room for the menu strip shown above the list.
            Exercise_Viewer.ListView_Exercises.Top = 21
            Exercise_Viewer.ShowDialog()

        End If
    End Sub


    ''' <summary>
    ''' The index is held as text. VB converts it back to a number for the comparison, so -1 (no
    ''' item under the pointer) fails the &gt;= 0 test.
    ''' </summary>
    Private Sub ListBox_ClassList_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox_ClassList.MouseMove
        Dim index As String
        With ListBox_ClassList
            Dim pnt As New Point(e.X, e.Y)
            index = CStr(.IndexFromPoint(pnt))
        End With
        If index >= 0 Then
            If Not (ListBox_ClassList.Items(CInt(index)) = Nothing) Then
                FileNameToDisplay = ListBox_ClassList.Items(CInt(index)).ToString
                ' Passes the pointer's Y so the label follows the mouse vertically.
                DisplayNames(ListBox_ClassList, e.Y)
            End If
        End If
    End Sub

    Private Sub ListBox_Class_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox_Class.MouseMove
        Dim index As String
        With ListBox_Class
            Dim pnt As New Point(e.X, e.Y)
            index = CStr(.IndexFromPoint(pnt))
        End With
        If index >= 0 Then
            If Not (ListBox_Class.Items(CInt(index)) = Nothing) Then
                FileNameToDisplay = ListBox_Class.Items(CInt(index)).ToString
                DisplayNames(ListBox_Class, e.Y)
            End If
        End If
    End Sub

    Private Sub DisplayNames(TheListBox As ListBox, TopPos As Integer)
        ' Redraws only when the hovered name changes, which avoids flicker on every mouse move.
        If DisplayName.Text <> FileNameToDisplay Then
            DisplayName_Shadow.Hide()
            DisplayName.Hide()
            DisplayName.Text = FileNameToDisplay
            ' The label sits to the right of the list. The shadow is offset 4 scaled units right
            ' and 5 down, with the same size as the label.
            DisplayName.Top = TopPos + ScaleUp(235, True)
            DisplayName.Left = TheListBox.Left + TheListBox.Width + ScaleUp(10, False)
            DisplayName_Shadow.Left = DisplayName.Left + ScaleUp(4, False)
            DisplayName_Shadow.Top = DisplayName.Top + ScaleUp(5, True)
            DisplayName_Shadow.Width = DisplayName.Width
            DisplayName_Shadow.Height = DisplayName.Height
            DisplayName.Show()
            DisplayName_Shadow.Show()
            Me.Update()
        End If
    End Sub

    Private Sub Shared_MouseLeave(sender As Object, e As EventArgs) Handles _
            ListBox_Class.MouseLeave, _
            ListBox_Perso.MouseLeave, _
            ListBox_Common.MouseLeave, _
            ListBox_ClassList.MouseLeave
        DisplayName_Shadow.Hide()
        DisplayName.Hide()
        ' Clearing the text makes DisplayNames redraw when the pointer comes back to the same
        ' item.
        DisplayName.Text = vbNullString
        Cursor.Current = Cursors.Default
    End Sub


    ''' <summary>
    ''' Identifies the source list by control name. Provenance is 1 for Common, 2 for Perso and 3
    ''' for Class, and a right press on Perso also sets NameChange. DoDragDrop does not return until
    ''' the drag ends.
    ''' </summary>
    Private Sub Shared_MouseDown2(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles _
            ListBox_Class.MouseDown, _
            ListBox_Perso.MouseDown, _
            ListBox_Common.MouseDown

        Dim o As Object = sender
        Dim Source As String = sender.name

        If Source = "ListBox_Perso" Then
            If e.Button = Windows.Forms.MouseButtons.Right Then
                NameChange = True
            End If
            Provenance = 2
        ElseIf Source = "ListBox_Common" Then
            Provenance = 1
        ElseIf Source = "ListBox_Class" Then
            Provenance = 3
        End If
        o.DoDragDrop(o, DragDropEffects.Move)
    End Sub

    Private Sub Shared_DragEnter(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles _
            ListBox_Class.DragEnter, _
            ListBox_Perso.DragEnter, _
            ListBox_Common.DragEnter, _
            Bin.DragEnter
        ' Captures the hovered name at drag entry, and ListBox_Class_DragDrop later reads it.
        FileOut = FileNameToDisplay
        e.Effect = DragDropEffects.Move
    End Sub

    Private MoveResource As Icon
    Private MoveCursor As Cursor

    Private Sub Shared_GiveFeedback(sender As Object, e As System.Windows.Forms.GiveFeedbackEventArgs) Handles _
            ListBox_Class.GiveFeedback, _
            ListBox_Perso.GiveFeedback, _
            ListBox_Common.GiveFeedback, _
            Bin.GiveFeedback
        ' The custom cursor is used only for a move effect, and the other effects keep the default
        ' cursors.
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            e.UseDefaultCursors = False
            ' The cursor is built once from the icon resource and reused for every later drag.
            If MoveCursor Is Nothing Then
                MoveResource = My.Resources.MDC
                MoveCursor = New Cursor(MoveResource.Handle)
            End If
            Cursor.Current = MoveCursor

        End If
    End Sub

    Private Sub Button_Back_Click(sender As Object, e As EventArgs) Handles Button_Back.Click
        Transition(1, False)
    End Sub

    Private Sub Button_Help_Click(sender As Object, e As EventArgs) Handles Button_Help.Click

        Help.Buttons_AV2.Hide()
        Help.Buttons_AV5.Hide()
        Dim Temp As String = TextBox_Help1.Text
        ' The help text holds five sections separated by "§", in the order French, English,
        ' Italian, Spanish, German.
        Dim Phrases() As String = Temp.Split(CType("§", Char))
        Help.Label_DragAndDrop.Text = "* " & GetText(584, 0, False)

        If DefaultLanguage = "FRANÇAIS" Then
            Temp = Phrases(0)
        ElseIf DefaultLanguage = "ENGLISH" Then
            Temp = Phrases(1)
        ElseIf DefaultLanguage = "ITALIANO" Then
            Temp = Phrases(2)
        ElseIf DefaultLanguage = "ESPAÑOL" Then
            Temp = Phrases(3)
        ElseIf DefaultLanguage = "DEUTSCH" Then
            Temp = Phrases(4)
        Else
            'Get English
            Temp = Phrases(1)
            ' Any other language gets the English section with wording changed, for example
            ' "marks" becomes "grades".
            Temp = Temp.Replace("marks", "grades")
            Temp = Temp.Replace("enrol", "enroll")
        End If
        Help.Label_Txt.Text = Temp
        ' The OK button and the drag-and-drop note sit below the label, and the form height grows
        ' with the label.
        Help.Button_OK.Top = Help.Label_Txt.Height + ScaleUp(30, True)
        Help.Height = Help.Label_Txt.Height + ScaleUp(130, True)
        Help.Label_DragAndDrop.Top = Help.Button_OK.Top
        Help.Label_DragAndDrop.Show()
        Help.ShowDialog()
    End Sub

    Private Sub ListBox_Class_DragDrop(sender As Object, e As System.Windows.Forms.DragEventArgs) Handles ListBox_Class.DragDrop
        ' Busy prevents a second drop from starting while one is being handled.
        If Busy = True Then Exit Sub

        ' A drop from ListBox_Class onto itself is refused.
        If Provenance = 3 Then
            Beep()
            Exit Sub
        End If

        ' The .mdc marker path in the class folder. Its existence decides whether the drop is
        ' accepted.
        Dim CheckFileClass = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & FileOut & ".mdc"
        Dim CheckFilePerso As String = ""
        Dim FileOutPerso As String = ""
        Dim TeachCes() As String
        Dim Ligne As String = ""
        Dim strContent As String = ""
        Dim MDCenc As String
        Dim Fins = ""
        ' Only items from ListBox_Perso are accepted; a drop from the common list gets a message
        ' instead.
        If Provenance = 2 Then
            Busy = True
            Dim PersoName = Path.GetFileName(FileOut)
            CheckFilePerso = saverep & language & "\teachers\" & teacher & "\" & PersoName & "\" & PersoName & ".ctr"
            If File.Exists(CheckFilePerso) Then
                Ligne = ReadThisFile(CheckFilePerso)
                TeachCes = Ligne.Split(CType(vbLf, Char))
                ' The first line of the .ctr file is the year. If it differs, the old content is
                ' discarded, so the file becomes the current year followed by "teacher - class".
                If TeachCes(0).Trim <> CurrentYear Then
                    Ligne = CurrentYear
                End If
                Fins = Ligne.Trim & vbNewLine & teacher & " - " & SelectedClass
            Else
                Dim ws As New System.Text.StringBuilder
                ws.AppendLine(CurrentYear)
                ws.AppendLine(teacher & " - " & SelectedClass)
                Fins = ws.ToString

            End If
            WriteThisFile(CheckFilePerso, Fins, False)

            FileOutPerso = saverep & language & "\teachers\" & teacher & "\" & FileOut
        Else
            Beep()
            ShowRequest(GetText(458, 0, False), "&OK", "", "", False, 0)
            Busy = False
            Exit Sub
        End If
        'Write the file crypted
        If File.Exists(CheckFileClass) Then
            ' An existing marker is left as it is, and the drop is rejected with a beep.
            Beep()
            Busy = False
        Else
            ' The marker's content is the teacher name, encrypted.
            MDCenc = psEncrypt(teacher, "TEACHER_KEY_PLACEHOLDER")
            ' A return of 1 is treated as success. Only then is the marker made read-only and the
            ' item added to the list.
            Dim isGood As Byte = CByte(WriteThisFile(CheckFileClass, MDCenc, False))
            If isGood = 1 Then
                File.SetAttributes(CheckFileClass, FileAttributes.ReadOnly)
                PlayOnList()
                ListBox_Class.Items.Add(FileOut)
                ListBox_Class.Update()
            Else
                ShowRequest(GetText(129, 0, False), "&OK", "", "", False, 0)
            End If
        End If
        ' Reached on every path that gets past the early exits, so the next drop can proceed.
        Busy = False
    End Sub
End Class
