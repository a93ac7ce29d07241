' Builds the setup form's behaviour around one shared folder whose path is kept in the field
' saverep and stored under Settings/Common in Branelio.ini beside the executable. At start the
' timer reads that path. It sends the user to the first-time prompt when the path is empty and
' closes the application when the folder is gone. The create-folder button asks for a path, proves
' it writable with a test file, then creates machine folders, restores the year choice from
' grade.dat and updates the master.dat list of computer names. Subject names are appended to
' start.dat, which the subjects button lists, and the password handler keeps an encrypted value in
' mediac.dat.
Imports System.IO

Partial Public Class SetupMDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills every caption from numbered entries returned by GetText; three captions are composed
    ''' rather than copied whole.
    ''' </summary>
    Private Sub SetButtons()
        Label_ClickToStart.Text = GetText(2, 0, False)
        Label_System.Text = GetText(6, 0, False)

        GroupBox_Setup.Text = GetText(7, 0, False)
        Button_CreateINI.Text = GetText(8, 0, False)
        Button_Password.Text = GetText(9, 0, False)
        Button_SchoolYear.Text = GetText(10, 0, False)
        Button_AddSubject.Text = GetText(11, 0, False)
        Button_Audio.Text = GetText(12, 0, False)

        Button_Explanations.Text = GetText(13, 0, False)

        GroupBox3.Text = GetText(16, 0, False)
        GroupBox1.Text = GetText(17, 0, False)
        RadioButtonM20.Text = GetText(18, 0, False)
        RadioButtonM02.Text = GetText(19, 0, False)
        RadioButtonM10.Text = GetText(20, 0, False)
        Dim KeepThis As String = GetText(21, 0, False)
        ' The M04 caption is entry 21 followed by " (+/-)".
        RadioButtonM04.Text = KeepThis & " " & "(" & "+" & "/" & "-" & ")"
        RadioButtonM06.Text = GetText(181, 0, False)

        GroupBox4.Text = GetText(22, 0, False)
        Label_PasswordForgotten.Text = GetText(23, 0, False)
        Button_DeleteCode.Text = GetText(24, 0, False)

        Label_NewKey.Text = GetText(14, 0, False)
        Button_NewKey.Text = GetText(15, 0, False)
        Label_DeleteAccount.Text = GetText(26, 0, False)
        Button_DeleteAccount.Text = GetText(27, 0, False)
        Label_DeleteSubject.Text = GetText(28, 0, False)
        Button_DeleteSubject.Text = GetText(29, 0, False)
        Label_Subjects.Text = GetText(30, 0, False)
        Button_Subjects.Text = GetText(31, 0, False)
        Label_Language.Text = GetText(32, 0, False)
        Button_Language.Text = GetText(33, 0, False)
        Label_RemoveComputer.Text = GetText(34, 0, False)
        Button_RemoveComputer.Text = GetText(35, 0, False)
        Label_ToDo.Text = GetText(36, 0, False)

        LinkLabel_MasterSetup.Text = GetText(141, 0, False)
        LinkLabel_HideServerHelp.Text = GetText(158, 0, False)
        LinkLabel_FTP.Text = GetText(165, 0, False)
        KeepThis = "Internet VIDEO F1"
        ' French typography puts a space before a colon, so only that language gets " : " and
        ' every other value gets ": ", giving entry 175 then ": Internet VIDEO F1".
        If DefaultLanguage = "FRANÇAIS" Then
            KeepThis = GetText(175, 0, False) & " : " & KeepThis
        Else
            KeepThis = GetText(175, 0, False) & ": " & KeepThis
        End If

        LinkLabel_Video.Text = KeepThis

        ' RadioButtonM30 has no entry of its own: it reuses the M10 caption with every "10"
        ' replaced by "30", and a caption without "10" comes through unchanged.
        KeepThis = GetText(20, 0, False)
        KeepThis = KeepThis.Replace("10", "30")
        RadioButtonM30.Text = KeepThis

    End Sub

    Private Sub Button_CreateIni_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_CreateINI.Click
        Dim MasterStation As Boolean
        Dim KeepResult As Object
        Dim F As IniFile
        F = New IniFile(Application.StartupPath & "\Branelio.ini")

        Dim KeepThis As String
        Dim TheAlert As String = GetText(54, 0, False) 'Remember..
        Dim Title = GetText(52, 0, False)
        Dim Txt = GetText(53, 0, False)
        Dim Txtb = GetText(50, 0, False)

        ' The answer is compared with the same texts passed as button captions: entry 52 marks
        ' this computer as a master station, while no answer, "Cancel" or entry 50 leave with
        ' nothing changed; any other answer continues with MasterStation False.
        KeepThis = ShowRequest(TheAlert, Title, Txt, Txtb, False, 0)
        If KeepThis = GetText(52, 0, False) Then
            MasterStation = True
        ElseIf KeepThis = Nothing Or KeepThis = "Cancel" Or KeepThis = GetText(50, 0, False) Then
            Exit Sub
        End If

        ' VB string comparison treats Nothing and "" as equal, so an empty path counts as no
        ' folder yet. When a folder is already set, only an answer of entry 52 goes on, and
        ' KeepResult True later skips NewRegistryKey.
        If saverep <> Nothing Then
            KeepResult = True
            TheAlert = GetText(55, 0, False)  'Force dez values locales?
            Title = GetText(52, 0, False)
            Txt = GetText(53, 0, False)
            Txtb = ""
            KeepThis = ShowRequest(TheAlert, Title, Txt, Txtb, False, 0)
            If KeepThis <> GetText(52, 0, False) Then
                Exit Sub
            End If
        Else
            ' On first setup the answer picks LocalDisk: the entry 53 button writes "No", any
            ' other answer writes "Yes".
            TheAlert = GetText(176, 0, False) 'Tu veux sauvegarder 'Branelio' sur ton serveur?
            Title = GetText(52, 0, False)
            Txt = GetText(53, 0, False)
            Txtb = ""

            KeepThis = ShowRequest(TheAlert, Title, Txt, Txtb, False, 0)
            If KeepThis = GetText(53, 0, False) Then
                F.WriteString("Settings", "LocalDisk", "No")
            Else
                F.WriteString("Settings", "LocalDisk", "Yes")
            End If
            KeepResult = False
        End If

        TheAlert = GetText(56, 0, False)  'Où ?

        Txtb = GetText(50, 0, False)
        KeepThis = ShowAsk(TheAlert, Txtb, "", False, False)

        Dim Res As Boolean
        If KeepThis <> Nothing And KeepThis <> "Cancel" Then
            ' An empty answer equals Nothing and skips this block, so the last character is never
            ' read from an empty string. The trailing backslash lets file names be appended
            ' directly, e.g. "D:\Share" becomes "D:\Share\" and the probe file
            ' "D:\Share\test.txt".
            If KeepThis(KeepThis.Length - 1) <> "\" Then KeepThis = KeepThis & "\"

            ' Writability probe: Res stays False only if the write does not return 0, the
            ' read-back equals the written text exactly, and the delete throws nothing; each
            ' failing check sets Res True.
            Dim Ret As Byte
            Ret = WriteThisFile(KeepThis & "test.txt", "This is a test", False)
            Dim testy As String = ""

            If Ret = 0 Then
                Res = True
            End If

            testy = ReadThisFile(KeepThis & "test.txt", False)
            If testy <> "This is a test" Then
                Res = True
            End If

            Try
                File.Delete(KeepThis & "test.txt")
            Catch ex As Exception
                Res = True
            End Try

            If Res = False Then


                ' The path is adopted only after the probe passes, and before the folders below
                ' are created inside it.
                saverep = KeepThis

                Directory.CreateDirectory(saverep & "\machines")

                Directory.CreateDirectory(saverep & "\machines2") : Directory.CreateDirectory(saverep & "\machines2\" & ComputerName)

                Sleep(500)
                Dim Year As String = ReadThisFile(saverep & "grade.dat", False)

                ' grade.dat is trimmed first, so "3" followed by a line break still selects M10.
                ' "1" selects M20, "2" M02, "4" M04, "5" M30, and any other non-empty text M06. An
                ' empty result leaves the buttons as they are.
                If Year <> Nothing Then
                    Year = Year.Trim
                    If Year = "2" Then
                        RadioButtonM02.Checked = True
                    ElseIf Year = "1" Then
                        RadioButtonM20.Checked = True
                    ElseIf Year = "3" Then
                        RadioButtonM10.Checked = True
                    ElseIf Year = "4" Then
                        RadioButtonM04.Checked = True
                    ElseIf Year = "5" Then
                        RadioButtonM30.Checked = True
                    Else
                        RadioButtonM06.Checked = True
                    End If
                End If

                TheAlert = GetText(57, 0, False)  'Le dossier ...
                Title = "&OK"
                Txt = ""
                Txtb = ""
                KeepThis = ShowRequest(TheAlert, Title, Txt, Txtb, False, 0)

                ' Timer_StartUp_Tick reads this key on the next start.
                F.WriteString("Settings", "Common", saverep)


                Dim Found As Boolean
                ' master.dat holds one computer name per line. A missing name on a master station
                ' is appended with Master=Yes. A present name on a non-master is removed with
                ' Master=No. A missing name on a non-master, or a present name on a master, leaves
                ' both the file and the Master key untouched.
                If File.Exists(saverep & "master.dat") Then
                    testy = ReadThisFile(saverep & "master.dat", False)

                    testy = testy.Trim
                    Dim re2() As String
                    ' Split on CR and on LF (a file written under Mono ends its lines with LF
                    ' alone), blank lines dropped.
                    re2 = testy.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                    Dim b As String
                    For a As Integer = 0 To re2.GetUpperBound(0)
                        b = re2(a)
                        b = b.Trim
                        If b = ComputerName Then
                            Found = True
                            Exit For
                        End If
                    Next

                    If Found = False Then
                        If MasterStation = True Then
                            F.WriteString("Settings", "Master", "Yes")
                            WriteThisFile(saverep & "master.dat", testy & vbCrLf & ComputerName, False)
                        End If
                    Else
                        'Si c'est déjà écrit mais que tu choisis non, on efface ton nom
                        If MasterStation = False Then
                            ' Rebuilds the list from the trimmed names other than this computer;
                            ' the final Trim drops the line break AppendLine leaves at the end, so
                            ' removing the only name writes an empty file.
                            Dim sbx As New System.Text.StringBuilder
                            For a As Integer = 0 To re2.GetUpperBound(0)
                                b = re2(a)
                                b = b.Trim
                                If b <> ComputerName Then
                                    sbx.AppendLine(b)
                                End If
                            Next
                            F.WriteString("Settings", "Master", "No")

                            testy = sbx.ToString
                            testy = testy.Trim
                            WriteThisFile(saverep & "master.dat", testy, False)

                        End If
                    End If

                Else
                    ' Without master.dat, a master station creates it holding only its own name; a
                    ' non-master just records Master=No.
                    If MasterStation = True Then
                        F.WriteString("Settings", "Master", "Yes")
                        WriteThisFile(saverep & "master.dat", ComputerName, False)
                    Else
                        F.WriteString("Settings", "Master", "No")
                    End If
                End If

                ' KeepResult is False only on the first-setup branch, so NewRegistryKey runs only
                ' when no folder was configured before this click.
                If KeepResult = False Then

                    NewRegistryKey()

                End If
            Else
                ' The test failed on a folder that does not exist, so the name is rejected. Otherwise the
                ' folder cannot be written to.
                If Not Directory.Exists(KeepThis) Then
                    TheAlert = GetText(58, 0, False) '''Le ' & KeepThis & '' n'est pas acceptable comme nom de dossier.'
                Else
                    TheAlert = GetText(125, 0, False)  'On ne peut pas ecrire dans ce dossier.'

                End If
                Title = "&OK"
                Txt = ""
                Txtb = ""
                KeepThis = ShowRequest(TheAlert, Title, Txt, Txtb, False, 0)
            End If
        End If


    End Sub

    ''' <summary>
    ''' Lists start.dat in UserSelectList, one trimmed line per item, then shows it modally; with no
    ''' start.dat the dialog opens without added items.
    ''' </summary>
    Private Sub Button_Subjects_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Subjects.Click
        If System.IO.File.Exists(saverep & "start.dat") = True Then
            Dim KeepThis As String
            KeepThis = ReadThisFile(saverep & "start.dat", False)
            Dim re1() As String
            ' Split on CR and on LF (a file written under Mono ends its lines with LF alone), blank lines dropped.
            re1 = KeepThis.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)

            For a As Integer = 0 To re1.GetUpperBound(0)
                UserSelectList.ListBox_UserSelect.Items.Add(re1(a).Trim)
            Next
        End If

        UserSelectList.Text = GetText(38, 0, False)


        UserSelectList.ShowDialog()

    End Sub

    ''' <summary>
    ''' Called from Timer_StartUp_Tick when no shared folder is configured. Entry 60 sets FirstTime
    ''' True, shows a notice and calls HideServerHelp; any other answer sets FirstTime False and
    ''' shows a no-change notice.
    ''' </summary>
    Private Sub msgMakeMDCFolder()
        Dim TheAlert As String = GetText(59, 0, False) 'Il n'y a pas encore de dossier Branelio'
        Dim Title As String = GetText(60, 0, False)
        Dim Txt As String = GetText(61, 0, False)
        Dim Kb As String
        Kb = ShowRequest(TheAlert, Title, Txt, "", False, 0)
        If Kb = GetText(60, 0, False) Then
            FirstTime = True
            TheAlert = GetText(62, 0, False)
            Title = "&OK"
            Txt = ""
            Kb = ShowRequest(TheAlert, Title, Txt, "", False, 0)
            HideServerHelp()
        Else
            FirstTime = False
            TheAlert = GetText(63, 0, False)  '''Ok - Aucun changement'
            Title = "&OK"
            Txt = ""
            Kb = ShowRequest(TheAlert, Title, Txt, "", False, 0)

        End If

    End Sub

    ''' <summary>
    ''' After each Exercise_Viewer dialog the entered name is read from item 0 of ListBox_Sorter.
    ''' The list is cleared before every showing, so only that dialog's entry is seen, and an item
    ''' of "Cancel" leaves at once.
    ''' </summary>
    Private Sub Button_AddSubject_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_AddSubject.Click
        Dim complet = False
        Dim started As Boolean
        While complet = False

            Exercise_Viewer.Text = GetText(11, 0, False) & " ..."
            ' The prompt is set only on the first pass, so later passes keep whatever text the
            ' dialog left.
            If started = False Then
                started = True
                Exercise_Viewer.TextBox_Request.Text = (GetText(64, 0, False))   'Entre le nom de la matière à ajouter :'
            End If
            ListBox_Sorter.Items.Clear()

            Exercise_Viewer.Width = ScaleUp(510, False)

            Exercise_Viewer.ShowDialog()


            ' An empty list, or a name for which CheckForbidden does not return 1, leaves complet
            ' False and the dialog opens again.
            If ListBox_Sorter.Items.Count > 0 Then
                If ListBox_Sorter.Items(0) = "Cancel" Then
                    ListBox_Sorter.Items.Clear()
                    Exit Sub
                End If
                Dim TheNewSubject As String = ListBox_Sorter.Items(0)
                ListBox_Sorter.Items.Clear()
                Dim OkForbidden As Integer = CheckForbidden(TheNewSubject)
                If OkForbidden = 1 Then

                    ' The subject folder and its teachers subfolder are created before
                    ' Make_YearSubjectFolders runs for the new name.
                    Directory.CreateDirectory(saverep & TheNewSubject)
                    Directory.CreateDirectory(saverep & TheNewSubject & "\teachers")
                    Sleep(500)
                    Make_YearSubjectFolders(TheNewSubject)


                    Dim Filename As String
                    Dim Res As String
                    Dim Str As String

                    Filename = saverep & "\start.dat"

                    Res = ReadThisFile(Filename, False)
                    Str = ""

                    ' start.dat is rewritten as its existing trimmed lines with the new name at
                    ' the end: "Math" and "Art" plus "Music" give three lines, with the last line
                    ' break removed by Trim.
                    Dim sby As New System.Text.StringBuilder
                    If Res <> Nothing Then


                        Dim re() As String
                        ' Split on CR and on LF (a file written under Mono ends its lines with
                        ' LF alone), blank lines dropped.
                        re = Res.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                        For a As Integer = 0 To re.GetUpperBound(0)

                            ListBox_Sorter.Items.Add(re(a).Trim)
                        Next
                    End If


                    ListBox_Sorter.Items.Add(TheNewSubject)

                    For b = 0 To ListBox_Sorter.Items.Count - 1
                        sby.AppendLine(ListBox_Sorter.Items(b))
                    Next
                    ListBox_Sorter.Items.Clear()


                    WriteThisFile(Filename, sby.ToString.Trim, False)
                    Str = ShowRequest(GetText(126, 0, False), GetText(52, 0, False), GetText(53, 0, False), "", False, 0) 'Do not forget to make Exercises for your subject.'

                    ' An answer of entry 53 ends the loop; anything else starts another round to
                    ' add one more subject.
                    If Str = GetText(53, 0, False) Then
                        complet = True
                    Else
                        complet = False
                    End If
                End If


            End If
        End While

    End Sub

    ''' <summary>
    ''' Without mediac.dat a new password is set. Otherwise the old one must be confirmed before a
    ''' change. The file always holds psEncrypt output, not the typed text.
    ''' </summary>
    Private Sub Button_Password_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Password.Click
        Dim TheAlert As String
        Dim Kb As String
        If Not File.Exists(saverep & "mediac.dat") Then
            TheAlert = GetText(65, 0, False) 'Enter your Branelio password
            Kb = ShowAsk(TheAlert, GetText(50, 0, False), "", False, True)
            If Kb <> Nothing And Kb <> "Cancel" Then
                Dim tm As String = Kb
                TheAlert = GetText(66, 0, False) '(Once again)
                Kb = ShowAsk(TheAlert, GetText(50, 0, False), "", False, True)
                ' The password is saved only when both entries match; WriteThisFile returning 1 is
                ' reported as saved, any other value as a failure.
                If Kb = tm Then
                    Kb = psEncrypt(Kb, "ENCRYPTION_KEY_PLACEHOLDER")
                    Dim RE As Byte
                    RE = WriteThisFile(saverep & "mediac.dat", Kb, False)
                    If RE = 1 Then
                        TheAlert = GetText(67, 0, False) '(Branelio password was set.)
                    Else
                        TheAlert = GetText(68, 0, False)  '(Unable to save your password!?!)
                    End If
                Else
                    TheAlert = GetText(69, 0, False) 'The new password is not the same as the previous entry.
                End If
                ShowRequest(TheAlert, "&OK", "", "", False, 0)
            End If


        Else
            Kb = ShowRequest(GetText(70, 0, False), GetText(52, 0, False), GetText(53, 0, False), GetText(50, 0, False), False, 0)
            If Kb = GetText(52, 0, False) Then
                Dim Old As String = ReadThisFile(saverep & "mediac.dat", False)
                Kb = ShowAsk(GetText(71, 0, False), GetText(50, 0, False), "", False, True)  'Enter OLD password
                ' The old password is checked by encrypting the entry and comparing it with the
                ' stored text, so the stored value is never decrypted here.
                If psEncrypt(Kb, "ENCRYPTION_KEY_PLACEHOLDER") = Old Then

                    TheAlert = GetText(72, 0, False) 'Enter New password
                    Kb = ShowAsk(TheAlert, GetText(50, 0, False), "", False, True)

                    If Kb <> Nothing And Kb <> "Cancel" Then
                        Dim tm As String = Kb
                        TheAlert = GetText(66, 0, False) '(Once again)
                        Kb = ShowAsk(TheAlert, GetText(50, 0, False), "", False, True)
                        If Kb = tm Then
                            Kb = psEncrypt(Kb, "ENCRYPTION_KEY_PLACEHOLDER")
                            Dim RE As Byte
                            RE = WriteThisFile(saverep & "mediac.dat", Kb, False)

                            If RE = 1 Then
                                TheAlert = GetText(67, 0, False)
                            Else
                                TheAlert = GetText(68, 0, False)
                            End If
                        Else
                            TheAlert = GetText(69, 0, False) 'The new password is not the same as the previous entry.
                        End If
                        ShowRequest(TheAlert, "&OK", "", "", False, 0)
                    End If

                ElseIf Kb <> Nothing And Kb <> "Cancel" Then
                    ShowRequest(GetText(73, 0, False), "&OK", "", "", False, 0)
                End If

            End If
        End If
    End Sub


    Private Sub Timer_StartUp_Tick(ByVal sender As Object, ByVal e As EventArgs) Handles Timer_StartUp.Tick
        ' Disabling the timer first makes its body run only once.
        Timer_StartUp.Enabled = False


        KillStarter()
        Dim F As IniFile
        F = New IniFile(Application.StartupPath & "\Branelio.ini")

        ' saverep is loaded here before any handler on the form uses it; an empty value leads to
        ' the first-time prompt instead of any folder check.
        saverep = F.GetString("Settings", "Common", Nothing)
        If saverep = Nothing Then
            msgMakeMDCFolder()
            Exit Sub
        End If

        ' A configured folder that no longer exists ends the application after the alert; any
        ' exception raised while closing is ignored.
        If Directory.Exists(saverep) = False Then
            Dim TheAlert = GetText(74, 0, False)
            'Le dossier Branelio n'est plus au bon endroit. La procédure va se terminer. Relancez la procédure quand le disque sera de nouveau monté.
            ShowRequest(TheAlert, "&OK", "", "", False, 0)
            Try
                Me.Close() : Application.Exit()
            Catch ex As Exception

            End Try
        End If

    End Sub


End Class
