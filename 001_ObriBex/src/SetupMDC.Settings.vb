' Handles the settings part of a setup form: a checklist that marks which configuration files
' exist, the school-year rollover, the start-month and default-language choices, the grading
' scale, removal of stored user entries and audio volume setup. Most actions read or write files
' under saverep or INI files beside the executable, show a shared dialog (Exercise_Viewer,
' UserSelectList or ShowRequest) and act on the answer. UserSelectList returns its choice through
' Label_Test.Text, so callers clear that label before ShowDialog and read it afterwards.
' Button_SchoolYear_Click leads to ShowMonths or NewYear, Button_Audio leads to VolSetup, and
' Button_DeleteCode leads to DeletePassword.
Imports System.IO
Imports System.Text

Partial Public Class SetupMDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Gives each checklist label a mark when its setting exists and Nothing otherwise, then shows
    ''' Exercise_Viewer modally with the checklist panel. The INI checks test for one key each, and
    ''' the other checks use File.Exists under saverep.
    ''' </summary>
    Private Sub Button_CheckList_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_CheckList.Click
        Dim IsThereSomethingInTheINI As Boolean
        Dim VolSetupCorrect As Boolean
        Dim strDirList As String = ""
        Dim INIFileName As IniFile
        INIFileName = New IniFile(Application.StartupPath + "\Branelio.ini")

        ' In VB an empty string compares equal to Nothing, so a missing Common key and an empty
        ' one both count as not configured.
        If INIFileName.GetString("Settings", "Common", Nothing) = Nothing Then
            IsThereSomethingInTheINI = False
        Else
            IsThereSomethingInTheINI = True
        End If

        ' The same variable is reused for the volume INI, and only its InputVol key decides the
        ' audio mark.
        INIFileName = New IniFile(Application.StartupPath + "\MWA_vol.ini")
        If INIFileName.GetString("Volume", "InputVol", Nothing) = Nothing Then
            VolSetupCorrect = False
        Else
            VolSetupCorrect = True
        End If

        If IsThereSomethingInTheINI = True Then
            Exercise_Viewer.Label_IniFile.Text = "ü"
        Else
            Exercise_Viewer.Label_IniFile.Text = Nothing
        End If

        If VolSetupCorrect = True Then
            Exercise_Viewer.Label_Audio.Text = "ü"
        Else
            Exercise_Viewer.Label_Audio.Text = Nothing
        End If

        ' Any exception in these file tests is swallowed, so labels not yet reached keep their
        ' previous text and the dialog is still shown.
        Try
            If File.Exists(saverep & "\" & ComputerName & ".cli") Then
                Exercise_Viewer.Label_ComputerList.Text = "ü"
            Else
                Exercise_Viewer.Label_ComputerList.Text = Nothing
            End If

            ' These three .dat names are appended to saverep with no separator, unlike the .cli
            ' path above, so they rely on saverep ending in one.
            If File.Exists(saverep & "mediac.dat") Then
                Exercise_Viewer.Label_Password.Text = "ü"
            Else
                Exercise_Viewer.Label_Password.Text = Nothing
            End If

            If File.Exists(saverep & "grade.dat") Then
                Exercise_Viewer.Label_GradeSystem.Text = "ü"
            Else
                Exercise_Viewer.Label_GradeSystem.Text = Nothing
            End If

            If File.Exists(saverep & "month1.dat") Then
                Exercise_Viewer.Label_SchoolYear.Text = "ü"
            Else
                Exercise_Viewer.Label_SchoolYear.Text = Nothing
            End If
        Catch exc As Exception

        End Try

        ' The width goes through ScaleUp before display, and ShowDialog blocks until the viewer is
        ' closed.
        Exercise_Viewer.Width = ScaleUp(740, False)
        Exercise_Viewer.Text = "Checklist"
        Exercise_Viewer.Panel_Checklist.Show()

        Exercise_Viewer.ShowDialog()

    End Sub

    ''' <summary>
    ''' Runs only when start.dat exists. It reads one class name per line, creates the CurrentYear
    ''' folders at top level and under each class, and permanently deletes the LastYear folders at
    ''' both levels. Because CR and LF are separate split characters with RemoveEmptyEntries, a CRLF
    ''' pair or a blank line yields no empty class name.
    ''' </summary>
    Private Sub NewYear()
        If File.Exists(saverep & "start.dat") Then
            Dim Classeinst As String
            Classeinst = ReadThisFile(saverep & "start.dat", False)
            Dim classes = Classeinst.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            Dim aClass As String
            Dim LastYear As String
            ' LastYear is fetched before any folders change, so the deletions below target the
            ' year this call returns.
            LastYear = GetLastYear()
            ' The notice appears only when the top-level folder for the current year is first
            ' created, and Sleep(500) pauses after creation before continuing.
            If Not Directory.Exists(saverep & CurrentYear) Then
                ShowRequest(GetText(177, 0, False), "", "", "", False, 0)
                Directory.CreateDirectory(saverep & CurrentYear)
                Directory.CreateDirectory(saverep & CurrentYear & "\classes")
                Sleep(500)
            End If
            Cursor = Cursors.WaitCursor
            If Directory.Exists(saverep & LastYear) Then
                ' DeletePermanently skips the Recycle Bin, and OnlyErrorDialogs shows UI only if
                ' the deletion fails.
                My.Computer.FileSystem.DeleteDirectory(saverep & LastYear, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If

            For Each aClass In classes
                ' Trimming strips the spaces left around a name.
                aClass = aClass.Trim
                ' For a class line " 6A " the trimmed name gives saverep & "6A\" & CurrentYear,
                ' plus a classes subfolder inside it.
                If Not Directory.Exists(saverep & aClass & "\" & CurrentYear) Then
                    Directory.CreateDirectory(saverep & aClass & "\" & CurrentYear)
                    Directory.CreateDirectory(saverep & aClass & "\" & CurrentYear & "\classes")
                    Sleep(500)
                End If
                If Directory.Exists(saverep & aClass & "\" & LastYear) Then
                    My.Computer.FileSystem.DeleteDirectory(saverep & aClass & "\" & LastYear, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                End If
            Next aClass

            ' internet.ini is written only when absent, so an existing file keeps its values. The
            ' Site value depends on DefaultLanguage being exactly "FRANÇAIS", and every other
            ' language gets the second page.
            If Not File.Exists(saverep & "\internet.ini") Then
                Dim INIFileLang As IniFile
                INIFileLang = New IniFile(saverep & "\internet.ini")
                If DefaultLanguage = "FRANÇAIS" Then
                    INIFileLang.WriteString("Settings", "Site", "http://www.lexilogos.com/clavier/multilingue.htm")
                Else
                    INIFileLang.WriteString("Settings", "Site", "http://www.lexilogos.com/keyboard/index.htm")
                End If
                INIFileLang.WriteString("Settings", "Key", "Clavier")
            End If

            ' The wait cursor is set and restored only inside the start.dat branch.
            Cursor = Cursors.Default
        End If
    End Sub

    ''' <summary>
    ''' Resets the cursor and all highlights. Passing Button_Subjects leaves every button in the
    ''' base colour because SetButtonColors skips that name.
    ''' </summary>
    Private Sub TextBox_Setup_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)
        Cursor.Current = Cursors.Default
        SetButtonColors(Button_Subjects)
    End Sub

    ''' <summary>
    ''' Paints the seven listed buttons in the base colour, then paints the given button OrangeRed
    ''' unless its name is Button_Subjects.
    ''' </summary>
    Private Sub SetButtonColors(ByVal HighLightedButton As Button)
        Button_Explanations.BackColor = Color.FromArgb(128, 64, 64)
        Button_Password.BackColor = Color.FromArgb(128, 64, 64)
        Button_CreateINI.BackColor = Color.FromArgb(128, 64, 64)
        Button_AddSubject.BackColor = Color.FromArgb(128, 64, 64)
        Button_SchoolYear.BackColor = Color.FromArgb(128, 64, 64)
        Button_Language.BackColor = Color.FromArgb(128, 64, 64)
        Button_Audio.BackColor = Color.FromArgb(128, 64, 64)

        If HighLightedButton.Name <> "Button_Subjects" Then HighLightedButton.BackColor = Color.OrangeRed
    End Sub

    Private Sub Button_SchoolYear_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_SchoolYear.Click
        Dim NewYear As String
        ' If the answer equals text 53, the month picker opens. Otherwise month1.dat is set to
        ' "0", GetCurrentYear(0) recomputes the year and the rollover runs.
        NewYear = ShowRequest(GetText(180, 0, False), GetText(53, 0, False), GetText(52, 0, False), "", False, 0)
        If NewYear = GetText(53, 0, False) Then
            ShowMonths()
        Else
            WriteThisFile(saverep & "month1.dat", "0", False)
            GetCurrentYear(0)
            ' Me is needed because the local variable NewYear hides the method of the same name.
            Me.NewYear()
        End If
    End Sub

    ''' <summary>
    ''' Labels the twelve buttons with the current culture's month names (index 0 is the first
    ''' month), works out which month to preselect and shows the picker modally.
    ''' </summary>
    Private Sub ShowMonths()
        Dim MonthStart As String
        UserSelectList.Text = GetText(10, 0, False)
        UserSelectList.Button1.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(0)
        UserSelectList.Button2.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(1)
        UserSelectList.Button3.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(2)
        UserSelectList.Button4.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(3)
        UserSelectList.Button5.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(4)
        UserSelectList.Button6.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(5)
        UserSelectList.Button7.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(6)
        UserSelectList.Button8.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(7)
        UserSelectList.Button9.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(8)
        UserSelectList.Button10.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(9)
        UserSelectList.Button11.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(10)
        UserSelectList.Button12.Text = Globalization.CultureInfo.CurrentCulture.DateTimeFormat.MonthNames(11)
        ' MonthStart is a String, and VB converts it for the numeric comparisons and the addition
        ' below. Without month1.dat the value 8 is used.
        If File.Exists(saverep & "month1.dat") Then
            MonthStart = ReadThisFile(saverep & "month1.dat", False)
            MonthStart = MonthStart.Trim
        Else
            MonthStart = 8
        End If
        ' A value of 0 stays 0, 12 wraps to 1, and any other n becomes n+1. For example, a file
        ' holding "8" gives 9, and so does a missing file.
        If MonthStart <> 0 Then
            If MonthStart <> 12 Then
                MonthStart = MonthStart + 1
            Else
                MonthStart = 1
            End If
        End If
        UserSelectList.TextBox_Request.Text = GetText(86, 0, False)
        UserSelectList.MonthButtons(MonthStart)
        UserSelectList.Panel_Months.Show()
        UserSelectList.ShowDialog()
        ' The panel is hidden after the dialog closes so that the shared form does not show it the
        ' next time it is used.
        UserSelectList.Panel_Months.Hide()
    End Sub

    Private Sub SetDefaultLanguage()
        Dim NewLang As String
        ' Shows the current language, and only an answer equal to text 130 opens the list of
        ' languages.
        NewLang = ShowRequest(GetText(87, 0, False) & " " & DefaultLanguage, "&OK", GetText(130, 0, False), GetText(50, 0, False), False, 0)
        If NewLang = GetText(130, 0, False) Then
            Label_Test.Text = Nothing
            UserSelectList.ListBox_UserSelect.Items.Clear()
            UserSelectList.ListBox_UserSelect.Items.Add("DEUTSCH")
            UserSelectList.ListBox_UserSelect.Items.Add("ENGLISH")
            UserSelectList.ListBox_UserSelect.Items.Add("ESPAÑOL")
            UserSelectList.ListBox_UserSelect.Items.Add("FRANÇAIS")
            UserSelectList.ListBox_UserSelect.Items.Add("ITALIANO")
            UserSelectList.ListBox_UserSelect.Items.Add("ENGLISH_US")

            ' Removes the current default from the list so the dialog offers only other languages.
            ' The search covers indices 0 to 5.
            For i As Integer = 0 To 5
                ' The loop exits after the first match, so RemoveAt cannot shift the items still
                ' to be checked. If DefaultLanguage is not among the six, all six stay in the
                ' list.
                If UserSelectList.ListBox_UserSelect.Items(i) = DefaultLanguage Then
                    UserSelectList.ListBox_UserSelect.Items.RemoveAt(i)
                    Exit For
                End If
            Next

            Label_Test.Text = Nothing
            UserSelectList.ChooseDefaultLanguage = True
            UserSelectList.ShowDialog()
            ' Choosing a different language deletes rscheme.hen and sscheme.hen. Choosing the same
            ' one keeps them but still rewrites DefaultLanguage in the INI.
            If Label_Test.Text <> Nothing Then
                If Label_Test.Text <> DefaultLanguage Then
                    File.Delete(saverep & "rscheme.hen")
                    File.Delete(saverep & "sscheme.hen")
                End If
                DefaultLanguage = Label_Test.Text
                Dim INIFileLang As IniFile
                INIFileLang = New IniFile(Application.StartupPath + "\Branelio.ini")
                INIFileLang.WriteString("Settings", "DefaultLanguage", DefaultLanguage)
            End If
            ' Resets the shared dialog state so later users of UserSelectList start with an empty
            ' list and not in language mode, then SetButtons and Setup_Text refresh this form.
            UserSelectList.ListBox_UserSelect.Items.Clear()
            Label_Test.Text = Nothing
            UserSelectList.ChooseDefaultLanguage = False

            SetButtons()

            Setup_Text()
        End If
    End Sub

    ''' <summary>
    ''' Maps the clicked radio button to a grade code stored in grade.dat. If grade.dat already
    ''' exists, the user must answer with text 52 to overwrite it, and without the file the code
    ''' proceeds directly.
    ''' </summary>
    Private Sub RadioButtons_MouseDown(ByVal sender As Object, ByVal e As System.EventArgs) Handles _
        RadioButtonM02.MouseDown, RadioButtonM20.MouseDown, RadioButtonM04.MouseDown, _
        RadioButtonM10.MouseDown, RadioButtonM30.MouseDown, RadioButtonM06.MouseDown
        Dim Res20 As String = ""
        If File.Exists(saverep & "grade.dat") Then
            Res20 = ShowRequest(GetText(88, 0, False), GetText(52, 0, False), GetText(53, 0, False), "", False, 0)
        Else
            Res20 = GetText(52, 0, False)
        End If
        If Res20 = GetText(52, 0, False) Then
            Dim Ans21 As String
            Dim ChoiceMade As String
            ' Checked is toggled by hand on MouseDown, and sender is late-bound. The file is
            ' written only when the button ends up checked, so clicking a checked button unchecks
            ' it and leaves grade.dat unchanged.
            If sender.Checked = True Then
                sender.Checked = False
            Else
                sender.Checked = True
            End If
            If sender.Checked = True Then
                ' The codes are M20 → 1, M02 → 2, M10 → 3, M04 → 4 and M30 → 5. Any other sender,
                ' which here means M06, gets 6, or 7 if the follow-up answer is "E".
                If sender.Name = "RadioButtonM20" Then
                    Ans21 = "1"
                ElseIf sender.name = "RadioButtonM02" Then
                    Ans21 = "2"
                ElseIf sender.name = "RadioButtonM10" Then
                    Ans21 = "3"
                ElseIf sender.name = "RadioButtonM04" Then
                    Ans21 = "4"
                ElseIf sender.name = "RadioButtonM30" Then
                    Ans21 = "5"
                Else
                    Ans21 = "6"
                End If
                If Ans21 = "6" Then
                    ChoiceMade = ShowRequest(GetText(182, 0, False), "E", "F", "", False, 0)
                    If ChoiceMade = "E" Then
                        Ans21 = "7"
                    End If
                End If
                ' grade.dat is kept read-only, so that attribute is cleared before writing and set
                ' again afterwards to let the overwrite succeed.
                If File.Exists(saverep & "grade.dat") Then
                    File.SetAttributes(saverep + "grade.dat", FileAttributes.Normal)
                End If
                WriteThisFile(saverep & "grade.dat", Ans21, False)
                File.SetAttributes(saverep + "grade.dat", FileAttributes.ReadOnly)
            End If
        End If
    End Sub

    Private Sub Button_Volume_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Audio.Click
        ' Requires saverep. If the volume window is already visible, this form is minimized and
        ' that window brought forward instead of starting setup again. Otherwise the machines2
        ' folder for this computer is created first.
        If saverep <> Nothing Then
            If Volume_Setup.Visible = False Then
                If Not Directory.Exists(saverep & "machines2\" & ComputerName) Then
                    Directory.CreateDirectory(saverep & "machines2\" & ComputerName)
                    Sleep(500)
                End If
                VolSetup()
            Else
                Me.WindowState = FormWindowState.Minimized
                SetForegroundWindow(Volume_Setup.Handle)
            End If
        Else
            ShowRequest(GetText(62, 0, False), "", "", "", False, 0)
            HideServerHelp()
        End If
    End Sub

    ''' <summary>
    ''' Lists users from users.dat by decrypting the first ;-separated field of each line. After the
    ''' dialog, Label_Test holds the chosen name, which is passed to DeletePassword.
    ''' </summary>
    Private Sub Button_DeleteCode_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DeleteCode.Click
        If File.Exists(saverep & "users.dat") Then
            Dim FilContent As String
            FilContent = ReadThisFile(saverep & "users.dat", False)
            Dim Lignes() = FilContent.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            Dim Ligne As String
            For Each Ligne In Lignes
                Dim li = Ligne.Trim
                Dim a() = li.Split(";")
                Ligne = a(0).Trim
                Ligne = psDecrypt(Ligne, "NAME_KEY_PLACEHOLDER")
                UserSelectList.ListBox_UserSelect.Items.Add(Ligne)
            Next Ligne
            UserSelectList.DeletePassword = True
            UserSelectList.ListBox_UserSelect.Height = ScaleUp(580, True)
            UserSelectList.Height = ScaleUp(605, True)
            UserSelectList.Text = GetText(89, 0, False)
            UserSelectList.TextBox_Request.Text = GetText(90, 0, False)
            Label_Test.Text = Nothing
            UserSelectList.ShowDialog()
            If Label_Test.Text <> Nothing Then
                Ligne = Label_Test.Text
                DeletePassword(Ligne)
            End If
        Else
            ShowRequest(GetText(91, 0, False), "&OK", "", "", False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Rebuilds users.dat without the lines whose first field equals the encrypted name. The match
    ''' compares encrypted text, so it depends on psEncrypt giving the same output as the stored
    ''' field. Every matching line is dropped, including duplicates.
    ''' </summary>
    Private Sub DeletePassword(ByVal teacher As String)
        If File.Exists(saverep & "users.dat") Then
            Dim FilContent As String
            FilContent = ReadThisFile(saverep & "users.dat", False)
            Dim Lignes() = FilContent.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            Dim NewUserDat As String
            Dim Sb As New StringBuilder()
            Dim Saveteacher As String
            Saveteacher = psEncrypt(teacher, "NAME_KEY_PLACEHOLDER")
            For i As Integer = 0 To Lignes.GetUpperBound(0)
                Dim a() = Lignes(i).Split(";")
                If a(0).Trim = Saveteacher Then
                Else
                    Sb.AppendLine(Lignes(i).Trim)
                End If
            Next
            NewUserDat = Sb.ToString
            ' Trim removes the trailing newline left by AppendLine. An empty result then equals
            ' Nothing and the file is deleted.
            NewUserDat = NewUserDat.Trim
            If NewUserDat = Nothing Then
                File.Delete(saverep & "users.dat")
            Else
                WriteThisFile(saverep & "users.dat", NewUserDat, False)
            End If
            ' The confirmation is shown whether or not any line matched.
            ShowRequest(GetText(131, 0, False), "&OK", "", "", False, 0)
        End If
    End Sub

    ''' <summary>
    ''' Looks for a configured volume INI in the main install folder, then in the _8 folder. If the
    ''' local INI is configured, it asks whether to reopen Volume_Setup. Otherwise a found main
    ''' configuration is copied over the local file, and with none found Volume_Setup opens.
    ''' </summary>
    Private Sub VolSetup()
        Dim IsThereSomethingInTheINI As Boolean
        Dim HasTheMainPCAVolSetup As Boolean
        Dim MainPCVolFile As String = StrProgramFilesPath + "\Student-Screen-Monitor\MWA_vol.ini"
        ' Because of the ElseIf, the _8 location is tried only when the first file is absent. A
        ' first file without InputVol stops the search.
        If File.Exists(StrProgramFilesPath + "\Student-Screen-Monitor\MWA_vol.ini") Then
            Dim MainPCIni As IniFile
            MainPCIni = New IniFile(StrProgramFilesPath + "\Student-Screen-Monitor\MWA_vol.ini")
            If MainPCIni.GetString("Volume", "InputVol", Nothing) = Nothing Then
            Else
                HasTheMainPCAVolSetup = True
            End If
        ElseIf File.Exists(StrProgramFilesPath + "\Student-Screen-Monitor_8\MWA_vol.ini") Then
            Dim MainPCIni As IniFile
            MainPCIni = New IniFile(StrProgramFilesPath + "\Student-Screen-Monitor_8\MWA_vol.ini")
            If MainPCIni.GetString("Volume", "InputVol", Nothing) = Nothing Then
            Else
                HasTheMainPCAVolSetup = True
                MainPCVolFile = StrProgramFilesPath + "\Student-Screen-Monitor_8\MWA_vol.ini"
            End If
        End If
        Dim INIFileName As IniFile
        INIFileName = New IniFile(Application.StartupPath + "\MWA_vol.ini")

        If INIFileName.GetString("Volume", "InputVol", Nothing) = Nothing Then
        Else
            IsThereSomethingInTheINI = True
        End If
        If IsThereSomethingInTheINI = True Then
            Dim Res25 As String
            Res25 = ShowRequest(GetText(92, 0, False), GetText(52, 0, False), GetText(53, 0, False), "", False, 0)
            If Res25 = GetText(52, 0, False) Then Volume_Setup.Show()
        ElseIf HasTheMainPCAVolSetup = True Then
            ' The local file has its read-only attribute cleared and is deleted before the copy,
            ' which also overwrites.
            If File.Exists(Application.StartupPath + "\MWA_vol.ini") Then
                File.SetAttributes(Application.StartupPath + "\MWA_vol.ini", FileAttributes.Normal)
                File.Delete(Application.StartupPath + "\MWA_vol.ini")
            End If
            File.Copy(MainPCVolFile, Application.StartupPath + "\MWA_vol.ini", True)
            ShowRequest(GetText(93, 0, False), "&OK", "", "", False, 0)
        Else
            Volume_Setup.Show()
        End If
    End Sub

    Private Sub Button_Branelio_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Branelio.Click
        ' InfoBox opens modeless with this form as its owner.
        InfoBox.Owner = Me
        InfoBox.Show()
    End Sub

End Class
