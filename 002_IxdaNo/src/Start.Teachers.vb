' Builds and keeps the folder tree under saverep for each subject and teacher, and drives the
' teacher list on the start form that leads into the programme. Choosing a subject runs
' GetTeachers or OpenSubject. Both create the subject's teachers, COMMON_RESOURCES and
' current-year folders, and GetTeachers also fills ListBox_Names with a header line plus one line
' per teacher folder. A left press on a teacher prepares that teacher's folders, checks the master
' list and the passwords, and then calls Transition; any other button removes a password once the
' master password is given. AddSubject registers a new subject in start.dat and rebuilds the
' subject controls. The shared fields language and teacher carry the choice between steps, so
' GetTeachers must set language before the list is clicked.
Imports System.IO

Partial Public Class Start
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Subject is trimmed and stored in the shared language field, which the mouse handler later
    ''' uses to build every teacher path.
    ''' </summary>
    Private Sub GetTeachers(ByVal Subject As Object)
        Sleep(500)
        ListBox_Names.SelectedIndex = -1
        Button_Back.Show()
        Subject = Subject.trim
        language = Subject
        Dim tch As String
        Try
            ' CreateDirectory only creates the folders that are missing, so calling this again for
            ' a subject that already has its folders changes nothing.
            Directory.CreateDirectory(saverep & "machines2\" & ComputerName)
            Directory.CreateDirectory(saverep & language)
            Directory.CreateDirectory(saverep & language & "\" & CurrentYear)
            Directory.CreateDirectory(saverep & language & "\teachers")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES" & "\media_audio")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES" & "\media_video")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES" & "\media_images")
        Catch ex As Exception
            ' A failure while creating folders only stops the method if the teachers folder is
            ' still absent; otherwise the listing goes ahead.
            If Not Directory.Exists(saverep & language & "\teachers") Then
                ShowRequest(ex.Message, "&OK", "", "", False, 0)
                Exit Sub
            End If
        End Try
        CopyRecordingOnly(language)
        ListBox_Names.Items.Clear()
        ListBox_Names.Height = ScaleUp(412, True)
        Button_AddName.Image = My.Resources.addName
        Button_DeleteName.Image = My.Resources.addNameD
        Button_AddName.Top = ScaleUp(448, True)
        Button_AddName.Text = GetText(17, 0, False)
        Button_DeleteName.Text = GetText(227, 0, False)
        Dim t As String = GetText(42, 1, False)
        ' Needs the teachers folder; without it the error above was shown and nothing more done.
        Dim subs() As String = Directory.GetDirectories(saverep & Subject & "\teachers")
        ' Item 0 is the header " " plus text 42; the mouse handler compares item 0 against this
        ' exact string to tell whether the list is showing teachers.
        ListBox_Names.Items.Add(" " & t)
        For a As Integer = 0 To subs.Length - 1
            tch = subs(a).Trim()
            tch = Path.GetFileName(tch) 'get only folder name
            ' Each teacher entry gets a leading Chr(160) no-break space, which String.Trim later
            ' removes, so the trimmed entry is the folder name again. For example, folders A, B
            ' and COMMON_RESOURCES give the header plus two entries.
            If tch <> "COMMON_RESOURCES" And tch <> CurrentYear Then
                ListBox_Names.Items.Add(Chr(160) & tch)
            End If
        Next
        Label_Click.Text = GetText(498, 0) & "..."
        ' The count in subs includes COMMON_RESOURCES, so the timer starts whenever that folder
        ' exists, even if no teacher is listed.
        If subs.Length > 0 Then Timer_Label_Click.Start()
    End Sub

    ''' <summary>
    ''' Runs the same folder setup as GetTeachers without touching the list, and also removes the
    ''' subject-level teachers folder for last year. It ignores all errors and calls
    ''' CopyRecordingOnly either way.
    ''' </summary>
    Private Sub OpenSubject(ByVal Subject As Object)

        Dim lastyear As String = GetLastYear()
        Try
            Directory.CreateDirectory(saverep & "machines2\" & ComputerName)
            Directory.CreateDirectory(saverep & Subject)
            Directory.CreateDirectory(saverep & Subject & "\" & CurrentYear)
            'This is the first time the teacher opens the programme for this subject
            Directory.CreateDirectory(saverep & Subject & "\teachers")
            Directory.CreateDirectory(saverep & Subject & "\teachers\COMMON_RESOURCES")
            Directory.CreateDirectory(saverep & Subject & "\teachers\COMMON_RESOURCES")
            Directory.CreateDirectory(saverep & Subject & "\teachers\COMMON_RESOURCES" & "\media_audio")
            Directory.CreateDirectory(saverep & Subject & "\teachers\COMMON_RESOURCES" & "\media_video")
            Directory.CreateDirectory(saverep & Subject & "\teachers\COMMON_RESOURCES" & "\media_images")
            'Delete last years' data
            If Directory.Exists(saverep & Subject & "\teachers\" & lastyear) Then
                ' DeletePermanently skips the Recycle Bin, and OnlyErrorDialogs shows a dialog
                ' only if the deletion fails.
                My.Computer.FileSystem.DeleteDirectory(saverep & Subject & "\teachers\" & lastyear, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
        Catch ex As Exception

        End Try
        CopyRecordingOnly(Subject)
    End Sub

    Private Sub ListBox_Names_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox_Names.MouseDown
        Dim clickedItem As String
        'Selects item when user clicks 
        Dim p As Point = New Point()
        p.X = e.X
        p.Y = e.Y
        ' IndexFromPoint turns the press position in client coordinates into an item index, or -1
        ' when no item is under it.
        Dim idx As Integer = ListBox_Names.IndexFromPoint(p)
        ' Item 0 is the header line added in GetTeachers, not a teacher, and a click below the last
        ' item hits none (-1), so either click only clears the selection.
        If idx <= 0 Then
            ListBox_Names.SelectedIndex = -1
            Exit Sub
        End If
        ' This is read before the index is set below, so it holds what the list reports as
        ' selected at the moment of the press.
        clickedItem = ListBox_Names.SelectedItem
        ListBox_Names.SelectedIndex = idx
        ' When item 0 is not the teacher header, the list holds other content, so control jumps to
        ' TeachersList and GetTeachers runs with clickedItem.
        If ListBox_Names.Items(0) <> " " & GetText(42, 1) Then GoTo TeachersList
        Sleep(500)
        Dim lastyear As String = GetLastYear()
        ' The folders below and the password removal (right click) are for the name clicked.
        teacher = CStr(ListBox_Names.SelectedItem).Trim
        ' Each teacher keeps a folder for CurrentYear, and last year's folder is removed
        ' permanently below.
        If Directory.Exists(saverep & language & "\teachers\" & teacher & "\" & CurrentYear) = False Then
            Directory.CreateDirectory(saverep & language & "\teachers\" & teacher & "\" & CurrentYear)
        End If
        'Delete last years' data
        If Directory.Exists(saverep & language & "\teachers\" & teacher & "\" & lastyear) Then
            My.Computer.FileSystem.DeleteDirectory(saverep & language & "\teachers\" & teacher & "\" & lastyear, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        End If
        'Copy the heading schemes if they are not there yet
        If File.Exists(saverep & language & "\teachers\" & teacher & "\rscheme.hen") = False Then
            Try
                ' Both scheme files are copied, and overwritten, only when rscheme.hen is missing.
                ' DefaultLanguage picks the FR, EN, IT, ES or DE source file; any other value
                ' copies nothing, and copy errors are ignored.
                If DefaultLanguage = "FRANÇAIS" Then
                    File.Copy(Application.StartupPath & "\Headings\" & "rschemeFR.hen", saverep & language & "\teachers\" & teacher & "\rscheme.hen", True)
                    File.Copy(Application.StartupPath & "\Headings\" & "sschemeFR.hen", saverep & language & "\teachers\" & teacher & "\sscheme.hen", True)
                ElseIf DefaultLanguage = "ENGLISH" Or DefaultLanguage = "ENGLISH_US" Then
                    File.Copy(Application.StartupPath & "\Headings\" & "rschemeEN.hen", saverep & language & "\teachers\" & teacher & "\rscheme.hen", True)
                    File.Copy(Application.StartupPath & "\Headings\" & "sschemeEN.hen", saverep & language & "\teachers\" & teacher & "\sscheme.hen", True)
                ElseIf DefaultLanguage = "ITALIANO" Then
                    File.Copy(Application.StartupPath & "\Headings\" & "rschemeIT.hen", saverep & language & "\teachers\" & teacher & "\rscheme.hen", True)
                    File.Copy(Application.StartupPath & "\Headings\" & "sschemeIT.hen", saverep & language & "\teachers\" & teacher & "\sscheme.hen", True)
                ElseIf DefaultLanguage = "ESPAÑOL" Then
                    File.Copy(Application.StartupPath & "\Headings\" & "rschemeES.hen", saverep & language & "\teachers\" & teacher & "\rscheme.hen", True)
                    File.Copy(Application.StartupPath & "\Headings\" & "sschemeES.hen", saverep & language & "\teachers\" & teacher & "\sscheme.hen", True)
                ElseIf DefaultLanguage = "DEUTSCH" Then
                    File.Copy(Application.StartupPath & "\Headings\" & "rschemeDE.hen", saverep & language & "\teachers\" & teacher & "\rscheme.hen", True)
                    File.Copy(Application.StartupPath & "\Headings\" & "sschemeDE.hen", saverep & language & "\teachers\" & teacher & "\sscheme.hen", True)
                End If
            Catch ex As Exception
            End Try
        End If
        'Open the subject
        If e.Button = MouseButtons.Left Then
            'select teacher
            teacher = ListBox_Names.SelectedItem
            teacher = teacher.trim
            ' In VB a string compared with Nothing is treated as empty, so an empty trimmed name
            ' takes the Else branch and only clears IsPassword.
            If teacher <> Nothing Then
                ' When IsPassword is already True, this press opens Create_ChangePassword instead
                ' of the subject and resets the flag.
                If IsPassword = False Then
                    'read master.dat
                    Dim Suggestions As String = ReadThisFile(saverep & "master.dat")
                    ' Splitting on the CR and LF characters with empty entries removed gives one
                    ' entry per line of master.dat. IsMaster is set when a trimmed line equals
                    ' ComputerName and is not cleared here.
                    Dim ContentM() As String = Suggestions.Split(vbCrLf.ToCharArray, System.StringSplitOptions.RemoveEmptyEntries)
                    For i As Integer = 0 To ContentM.Length - 1
                        If ContentM(i).Trim = ComputerName Then
                            IsMaster = True
                            Exit For
                        End If
                    Next
                    If IsMaster = True Then 'I am a master, check if a master file is present
                        Dim a() As String
                        ' The "*.op?" pattern matches files in this machine's machines2 folder
                        ' whose extension is "op" plus one more character.
                        a = Directory.GetFiles(saverep & "machines2\" & ComputerName, "*.op?")
                        If a.Length > 0 Then
                            ListBox_Spare.Items.Clear()
                            ' Answer 20 deletes every matched file, first setting its attributes
                            ' to Normal so read-only files can be removed. Answer 21 lists the
                            ' file names for multiple selection in UserSelectList with ListType 2.
                            ' Any other answer only sets the wait cursor.
                            Dim reply As String = ShowRequest(GetText(12, 1, False), GetText(20, 1, False), GetText(21, 1, False), GetText(22, 1, False), False, 0)
                            If reply = GetText(20, 1, False) Then
                                For i As Integer = 0 To a.Length - 1
                                    File.SetAttributes(a(i), FileAttributes.Normal)
                                    File.Delete(a(i))
                                    Me.Cursor = Cursors.WaitCursor
                                Next
                            ElseIf reply = GetText(21, 1, False) Then
                                'SHOW USER THE PASSWORD USERS
                                UserSelectList.ListBox_UserSelect.Items.Clear()
                                UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
                                For i As Integer = 0 To a.Length - 1
                                    Dim t As String = Path.GetFileNameWithoutExtension(a(i))
                                    UserSelectList.ListBox_UserSelect.Items.Add(t)
                                Next
                                UserSelectList.TextBox_Request.Text = GetText(19, 1, False)
                                UserSelectList.ListType = 2
                                UserSelectList.ShowDialog()
                            Else
                                Me.Cursor = Cursors.WaitCursor
                            End If
                        End If
                    End If
                    ' Transition runs only when CheckForPassword(False) returns False.
                    If CheckForPassword(False) = False Then
                        Me.Cursor = Cursors.WaitCursor
                        Transition()
                    End If
                Else
                    IsPassword = False
                    Create_ChangePassword()
                End If
            Else
                IsPassword = False
            End If

        Else 'Delete the password by right-clicking
            'Master password
            Dim password As String = ReadThisFile(saverep & "mediac.dat")
            password = psDecrypt(password, "ENCRYPTION_KEY_PLACEHOLDER")
            Dim inputpassword As String = ShowAsk(GetText(277, 0, False), GetText(334, 0, False), "", False, True)
            If inputpassword = password Then
                Dim Confirmation As String = ShowRequest(GetText(581, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                If Confirmation = GetText(190, 0) Then
                    'Delete me from files
                    If CheckPasswordExists() = True Then
                        DeletePassword()
                        ShowRequest(GetText(511, 0, False), "&OK", "", "", False, 0)
                    End If
                End If
            End If
        End If
        ' Return keeps the normal path from falling through into the TeachersList label.
        Return
TeachersList:
        GetTeachers(clickedItem)
    End Sub


    Private Sub Start_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        ' Shown is raised the first time the form is displayed, so KillStarter runs once the start
        ' form is visible.
        KillStarter()
    End Sub

    ''' <summary>
    ''' Returns the start form to its idle look: panel hidden, names list empty, label text 497 and
    ''' the default cursor.
    ''' </summary>
    Private Sub Reset()
        Panel_List.Hide()
        ListBox_Names.Items.Clear()
        Label_Click.Text = GetText(497, 0) & "..."
        Cursor = Cursors.Default
    End Sub

    ''' <summary>
    ''' Repeats the Exercise_Viewer dialog until it yields a name that CheckForbidden returns 1 for.
    ''' An empty ListBox_Sorter after the dialog means no name was given, and the method leaves.
    ''' Loop1 makes the prompt text be set only on the first pass.
    ''' </summary>
    Private Sub AddSubject()
        Dim Loop1 As Boolean
        Dim subject As String = ""
        Dim Loop2 As Boolean
        While Loop2 = False
            ListBox_Sorter.Items.Clear()
            Exercise_Viewer.Timer_Smiley.Enabled = True
            Exercise_Viewer.Text = GetText(16, 0, False)
            If Loop1 = False Then
                Loop1 = True
                Exercise_Viewer.TextBox_Request.Text = GetText(504, 0, False)
            End If
            Exercise_Viewer.Panel_Languages.Show()
            Exercise_Viewer.ShowDialog()
            If ListBox_Sorter.Items.Count = 0 Then
                Exit Sub
            Else
                subject = ListBox_Sorter.Items(0).Trim
                ' The name is trimmed and upper-cased, so " latin " becomes "LATIN" for both the
                ' folder and start.dat.
                subject = subject.ToUpper
                ListBox_Sorter.Items.Clear()
                'Check for legal characters in subject name

                If CheckForbidden(subject) <> 1 Then
                    Loop2 = False
                Else
                    Loop2 = True
                End If
            End If
        End While
        ' An existing folder with that name shows message 42 and creates nothing.
        If Directory.Exists(saverep & subject) = True Then
            ShowRequest(GetText(42, 0, False), "&OK", "", "", False, 0)
            Exit Sub
        Else ' all clear
            Directory.CreateDirectory(saverep & subject)
            Directory.CreateDirectory(saverep & subject & "\teachers")
            'Create COMMON_RESOURCES in the subject
            Directory.CreateDirectory(saverep & subject & "\teachers\COMMON_RESOURCES")
            Make_YearSubjectFolders(subject)
            'Register subjects in start.dat
            Dim fn As String = saverep & "\start.dat"
            Dim startpage As String = ReadThisFile(fn)
            Dim ContentM() As String
            Dim str4 As New System.Text.StringBuilder
            If startpage <> Nothing Then
                ContentM = startpage.Split(vbCrLf.ToCharArray, System.StringSplitOptions.RemoveEmptyEntries)
                For i As Integer = 0 To ContentM.Length - 1
                    ListBox_Sorter.Items.Add(ContentM(i).Trim)
                Next
            End If
            ListBox_Sorter.Items.Add(subject)
            For i2 As Integer = 0 To ListBox_Sorter.Items.Count - 1
                str4.AppendLine(CStr(ListBox_Sorter.Items(i2)))
            Next
            ListBox_Sorter.Items.Clear()
            WriteThisFile(fn, str4.ToString().Trim, False)
            ' Disposes the paired controls F1 and R1, then F2 and R2, and so on, stopping at the
            ' first missing F number; each Fn needs a matching Rn. GetSubjects(False) then builds
            ' them again with the new subject.
            Dim t As Integer = 1
            Dim Ctrl() As Control = Controls.Find("F" & CStr(t), False)
            Do While Ctrl.Length <> 0
                Ctrl(0).dispose()
                Ctrl = Controls.Find("R" & CStr(t), False)
                Ctrl(0).dispose()
                t = t + 1
                Ctrl = Controls.Find("F" & CStr(t), False)
            Loop
            GetSubjects(False)
        End If
    End Sub


    Private Sub Button_Help_Click(sender As Object, e As EventArgs) Handles Button_Help.Click
        ' Clicks are ignored while the splash panel is visible.
        If Panel_Splash.Visible = True Then Return
        Dim t As String = TextBox_Help.Text
        ' TextBox_Help holds sections split on "§": 0 French, 1 English and the default, 2
        ' Italian, 3 Spanish, 4 German. German therefore needs at least five sections.
        Dim ts() As String = t.Split("§")
        If DefaultLanguage = "FRANÇAIS" Then
            t = ts(0)
        ElseIf DefaultLanguage = "ITALIANO" Then
            t = ts(2)
        ElseIf DefaultLanguage = "ESPAÑOL" Then
            t = ts(3)
        ElseIf DefaultLanguage = "DEUTSCH" Then
            t = ts(4)
        Else
            t = ts(1)
        End If
        Help.Label_Txt.Text = t
        ' The dialog is sized from the label's height: the button sits 30 scaled units below the
        ' label, and the form is 130 units taller than it.
        Help.Button_OK.Top = Help.Label_Txt.Height + ScaleUp(30, True)
        Help.Height = Help.Label_Txt.Height + ScaleUp(130, True)
        Help.ShowDialog()
    End Sub


    ''' <summary>
    ''' Creating the classes path would also create the year folder, so both calls together need
    ''' only the subject folder to be reachable.
    ''' </summary>
    Private Sub Make_YearSubjectFolders(ByVal Subject As String) 'this makes the folders of the subject for that school year
        Directory.CreateDirectory(saverep & Subject & "\" & CurrentYear)
        Directory.CreateDirectory(saverep & Subject & "\" & CurrentYear & "\classes")
    End Sub

End Class
