Imports System.IO

Partial Class Start
    Inherits System.Windows.Forms.Form

#Region "Setup"
#Region "Hide Border"

    ''' <summary>
    ''' Both branches ask for the master password kept encrypted in mediac.dat and do nothing unless
    ''' the typed text matches its decrypted form. With Back hidden, one name from ListBox_Names is
    ''' deleted under the current subject's teachers folder. With Back shown, a teacher may be
    ''' deleted from this subject alone or from every subject.
    ''' </summary>
    Private Sub Button_DeleteName_Click(sender As Object, e As EventArgs) Handles Button_DeleteName.Click
        If Button_Back.Visible = False Then
            Dim sPWord As String
            sPWord = ReadThisFile(saverep & "mediac.dat")
            sPWord = psDecrypt(sPWord, "ENCRYPTION_KEY_PLACEHOLDER")
            Dim X As String = ShowAsk(GetText(277, 0, False), GetText(334, 0, False), "", False, True)
            If X = sPWord Then
                UserSelectList.ListBox_UserSelect.Items.Clear()
                For i As Integer = 0 To ListBox_Names.Items.Count - 1
                    UserSelectList.ListBox_UserSelect.Items.Add(ListBox_Names.Items(i))
                Next
                UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.One
                UserSelectList.TextBox_Request.Text = GetText(509, 0, False)
                ' The selection dialog reports its choice through Label_Test.Text, which is
                ' cleared first, so an empty value after ShowDialog means nothing was chosen.
                Label_Test.Text = Nothing
                UserSelectList.ShowDialog()
                If Label_Test.Text <> Nothing Then
                    Dim todelt As String = Label_Test.Text
                    Label_Test.Text = Nothing
                    Button_DeleteName.Cursor = Cursors.WaitCursor
                    Cursor = Cursors.WaitCursor
                    ' The folder is removed permanently, not sent to the recycle bin, and only
                    ' error dialogs are shown.
                    Dim delttodir As String = saverep & language & "\teachers\" & todelt
                    My.Computer.FileSystem.DeleteDirectory(delttodir, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                    ' The dialog's list was copied from ListBox_Names, so the chosen text is
                    ' looked up there exactly.
                    Dim indx As Integer = ListBox_Names.FindStringExact(todelt)
                    ListBox_Names.Items.RemoveAt(indx)
                    ' DeletePassword works on the shared teacher field, so it is set to the
                    ' deleted name for the call and cleared afterwards.
                    teacher = todelt
                    DeletePassword()
                    teacher = Nothing
                    Button_DeleteName.Cursor = Cursors.Hand
                    Cursor = Cursors.Default
                End If
            End If
        Else
            Dim PWResult As String = ShowAsk(GetText(277, 0, False), GetText(334, 0, False), "", False, True)
            Dim tmppword As String = ReadThisFile(saverep & "mediac.dat")
            tmppword = psDecrypt(tmppword, "ENCRYPTION_KEY_PLACEHOLDER")
            If PWResult = tmppword Then
                ' Only a school with a start.dat subject list reaches the deletion below; without
                ' it, this branch does nothing.
                If System.IO.File.Exists(saverep & "start.dat") = True Then
                    Dim TarKepDir As String() = IO.Directory.GetDirectories(saverep)
                    Dim tmpFileName As String
                    Dim tmpList As New System.Text.StringBuilder
                    ' Every folder directly under saverep that has a teachers subfolder counts as
                    ' a subject here, whether or not start.dat lists it.
                    For i As Integer = 0 To TarKepDir.Length - 1
                        If IO.Directory.Exists(TarKepDir(i) & "\teachers") Then
                            tmpFileName = IO.Path.GetFileName(TarKepDir(i).Trim)
                            tmpList.AppendLine(tmpFileName)
                        End If
                    Next
                    Dim tmpListRes As String
                    tmpListRes = tmpList.ToString
                    tmpListRes = tmpListRes.Trim
                    Dim tmpListActive() As String = tmpListRes.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                    ' Setting Length to 0 empties the builder so it can be reused below to track
                    ' the names already added.
                    tmpList.Length = 0
                    Label_Test.Text = Nothing
                    UserSelectList.ListBox_UserSelect.Items.Clear()
                    For j As Integer = 0 To tmpListActive.Length - 1
                        Dim TarKepDir2 As String() = IO.Directory.GetDirectories(saverep & tmpListActive(j).Trim & "\teachers")
                        For k As Integer = 0 To TarKepDir2.Length - 1
                            Dim tmpNam As String = IO.Path.GetFileName(TarKepDir2(k).Trim)
                            ' A teacher found under several subjects appears once, because tmpList
                            ' holds each name already added. The shared resources folder is left
                            ' out.
                            If tmpNam <> "COMMON_RESOURCES" And Not InList(tmpList.ToString, tmpNam) Then
                                UserSelectList.ListBox_UserSelect.Items.Add(tmpNam)
                                tmpList.AppendLine(tmpNam)
                            End If
                        Next
                    Next
                    tmpList.Length = 0
                    UserSelectList.ListType = 2
                    UserSelectList.TextBox_Request.Text = GetText(159, 1, False)
                    UserSelectList.ShowDialog()
                    If Label_Test.Text <> Nothing Then
                        Dim tmpWhereExists As String = GetText(160, 1, False)
                        tmpWhereExists = tmpWhereExists.Replace("$", language)
                        ' The buttons offer this subject, all subjects, or cancel. The caption of
                        ' the pressed button, or "Cancel", comes back and picks the branch below.
                        Dim WhichLA As String = ShowRequest(tmpWhereExists, language, GetText(258, 0, False), GetText(334, 0, False), False, 0)
                        Dim docommon As Boolean
                        If WhichLA = GetText(334, 0, False) Or WhichLA = "Cancel" Then
                            Exit Sub
                        ElseIf WhichLA = language Then
                            docommon = False
                        Else
                            docommon = True
                        End If
                        Button_DeleteName.Cursor = Cursors.WaitCursor
                        Cursor = Cursors.WaitCursor
                        Dim todelttmp As String = Label_Test.Text
                        ' Deleting from every subject also removes the teacher's password entry.
                        ' Deleting from this subject alone keeps it, so the entry remains for the
                        ' same name under other subjects.
                        If docommon Then
                            For i As Integer = 0 To tmpListActive.Length - 1
                                ' A subject without this teacher's folder is skipped.
                                If System.IO.Directory.Exists(saverep & tmpListActive(i).Trim & "\teachers\" & todelttmp) Then My.Computer.FileSystem.DeleteDirectory(saverep & tmpListActive(i).Trim & "\teachers\" & todelttmp, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                            Next
                            teacher = todelttmp
                            DeletePassword()
                            teacher = Nothing
                        Else
                            My.Computer.FileSystem.DeleteDirectory(saverep & language & "\teachers\" & todelttmp, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
                        End If
                        PlayBinned()
                        ' The teacher list is rebuilt from the current subject's folders.
                        GetTeachers(language)
                        Button_DeleteName.Cursor = Cursors.Hand
                        Cursor = Cursors.Default
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' Confirming the prompt only sets IsPassword; nothing else changes here.
    ''' </summary>
    Private Sub Button_Password_Click(sender As Object, e As EventArgs) Handles Button_Password.Click
        Dim Resulty As String = ShowRequest(GetText(498, 0, False), "&OK", GetText(334, 0, False), "", False, 0)
        If Resulty = "&OK" Then IsPassword = True
    End Sub

    ''' <summary>
    ''' Works on the teacher named in the shared teacher field. With no stored password it offers to
    ''' create one; otherwise it offers removal or a change. Removal and change both need the
    ''' current password first, and each completed path ends in Transition.
    ''' </summary>
    Private Sub Create_ChangePassword()
        Dim IsNew As Boolean
        Dim NewPword As String = ""
        Dim IsValid As Boolean
        If CheckPasswordExists() = False Then
            Dim tmpResult1 As String = ShowRequest(GetText(502, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            If tmpResult1 <> GetText(190, 0, False) Then Exit Sub
            IsNew = True
        Else
            IsNew = False
            Dim promptmsg As String = GetText(532, 0, False)
            promptmsg = promptmsg.Replace("$", GetText(179, 0, False))
            Dim taskmsg As String = GetText(533, 0, False)
            Dim changemsg As String = GetText(534, 0, False)
            Dim tmpResult1 As String = ShowRequest(promptmsg, taskmsg, changemsg, "", False, 0)
            If tmpResult1 = "Cancel" Then Exit Sub
            ' Choosing taskmsg leads to removal: after a yes/no confirmation, the stored entry is
            ' deleted only if the current password is typed correctly.
            If tmpResult1 = taskmsg Then
                If DefaultLanguage = "FRANÇAIS" Then
                    ' French puts a no-break space before the question mark, and Spanish opens
                    ' with an inverted one.
                    tmpResult1 = ShowRequest(GetText(338, 0, False) & " " & GetText(179, 0, False).ToLower & Chr(160) & "?", GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                ElseIf DefaultLanguage = "ESPAÑOL" Then
                    tmpResult1 = ShowRequest("¿" & GetText(338, 0, False) & " " & GetText(179, 0, False).ToLower & "?", GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                Else
                    tmpResult1 = ShowRequest(GetText(338, 0, False) & " " & GetText(179, 0, False).ToLower & "?", GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                End If
                If tmpResult1 = GetText(190, 0, False) Then
                    If CheckForPassword(False) = False Then
                        DeletePassword()
                        Cursor = Cursors.WaitCursor
                        Transition()
                    End If
                    Exit Sub
                End If
            End If
        End If
        ' For a new password no entry exists, so CheckForPassword returns False at once. For a
        ' change, the current password must be typed correctly before a new one is asked.
        If CheckForPassword(True) = False Then
            While IsValid = False
                IsValid = False
                NewPword = Nothing
                ' The new password is typed twice. Cancelling the first prompt abandons the
                ' change. Cancelling the confirmation starts the pair again, and a mismatch shows
                ' a message and repeats.
                Dim Answer As String = ShowAsk(GetText(452, 0, False), GetText(334, 0, False), "", False, True)
                If Answer = Nothing Or Answer = "Cancel" Then Exit Sub
                NewPword = Answer
                Answer = ShowAsk(GetText(276, 0, False), GetText(334, 0, False), "", False, True)
                If Answer = Nothing Or Answer = "Cancel" Then Continue While
                If Answer <> NewPword Then
                    ShowRequest(GetText(312, 0, False), "&OK", "", "", False, 0)
                    IsValid = False
                Else
                    NewPword = Answer
                    IsValid = True
                End If
            End While
            If NewPword <> Nothing Then
                ' Names and passwords are stored encrypted with different keys, one
                ' "name;password" pair per line of users.dat.
                NewPword = psEncrypt(NewPword, "ENCRYPTION_KEY_PLACEHOLDER")
                Dim NewUsers As String
                Dim UsersText As String = ReadThisFile(saverep & "users.dat")
                If IsNew = True Then
                    If UsersText = Nothing Then
                        WriteThisFile(saverep & "users.dat", psEncrypt(teacher, "NAME_KEY_PLACEHOLDER") & ";" & NewPword, False)
                    Else
                        WriteThisFile(saverep & "users.dat", UsersText & vbCrLf & psEncrypt(teacher, "NAME_KEY_PLACEHOLDER") & ";" & NewPword, False)
                    End If
                Else
                    ' A change rewrites every line trimmed and drops blank lines. It replaces the
                    ' password on each line whose name field matches.
                    Dim ALLUsers() As String = UsersText.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
                    Dim builder As New System.Text.StringBuilder
                    Dim TmpTch As String = psEncrypt(teacher, "NAME_KEY_PLACEHOLDER")
                    Dim UserFields() As String
                    TmpTch = TmpTch.Trim
                    For Vli As Integer = 0 To ALLUsers.Length - 1
                        UserFields = ALLUsers(Vli).Split(";")
                        If UserFields(0).Trim = TmpTch Then
                            ALLUsers(Vli) = TmpTch & ";" & NewPword
                        End If
                        builder.AppendLine(ALLUsers(Vli).Trim)
                    Next
                    NewUsers = builder.ToString
                    NewUsers = NewUsers.Trim
                    WriteThisFile(saverep & "users.dat", NewUsers, False)
                End If
                Cursor = Cursors.WaitCursor
                Transition()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Returns True only when the teacher has an entry and the typed password, once encrypted,
    ''' differs from the stored one. With no users.dat or no entry for the teacher it returns False
    ''' without asking, so a teacher with no password passes.
    ''' </summary>
    Private Function CheckForPassword(Optional IsChange As Boolean = False)
        Dim IsWrong As Boolean
        If File.Exists(saverep & "users.dat") = False Then
            Return IsWrong
        End If
        Dim tmp As String = ReadThisFile(saverep & "users.dat")
        Dim AllUsers() As String = tmp.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim Ind() As String
        ' Names are matched in encrypted form, so the lookup depends on psEncrypt giving the same
        ' text for the same name every time.
        Dim tmpTeach As String = psEncrypt(teacher, "NAME_KEY_PLACEHOLDER")
        Dim RetPwd As String
        For i As Integer = 0 To AllUsers.Length - 1
            Ind = AllUsers(i).Split(";")
            If Ind(0).Trim = tmpTeach Then
                If Ind.Length <= 0 Then Exit For
                ' A matching line must hold a second ";"-separated field, the encrypted password.
                RetPwd = Ind(1)
                Dim tmpEnter As String
                ' IsChange only selects the prompt text; the check itself is the same.
                If IsChange = False Then
                    tmpEnter = ShowAsk(GetText(278, 0, False), GetText(334, 0, False), "", False, True)
                Else
                    tmpEnter = ShowAsk(GetText(462, 0, False), GetText(334, 0, False), "", False, True)
                End If
                If psEncrypt(tmpEnter, "ENCRYPTION_KEY_PLACEHOLDER") <> RetPwd Then
                    IsWrong = True
                    ' Cancelled or empty answers go through the same comparison; only the error
                    ' message is skipped for them.
                    If tmpEnter <> "Cancel" And tmpEnter <> Nothing Then
                        ShowRequest(GetText(505, 0, False), "", "", "", False, 0)
                    End If
                End If
                Exit For
            End If
        Next
        Return IsWrong
    End Function

    ''' <summary>
    ''' Reports whether users.dat has a line for the current teacher, matched as in
    ''' CheckForPassword, without asking for anything.
    ''' </summary>
    Private Function CheckPasswordExists()
        Dim Exists As Boolean
        If File.Exists(saverep & "users.dat") = False Then
            Return Exists
        End If
        Dim tmp As String = ReadThisFile(saverep & "users.dat")
        Dim AllUsers() As String = tmp.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim Ind() As String
        Dim tmpTeach As String = psEncrypt(teacher, "NAME_KEY_PLACEHOLDER")
        For i As Integer = 0 To AllUsers.Length - 1
            Ind = AllUsers(i).Split(";")
            If Ind(0).Trim = tmpTeach Then
                If Ind.Length <= 0 Then Exit For
                Exists = True
                Exit For
            End If
        Next
        Return Exists
    End Function

    ''' <summary>
    ''' Rewrites users.dat without the current teacher's lines. If no line remains, the file itself
    ''' is deleted rather than left empty.
    ''' </summary>
    Private Sub DeletePassword()
        If File.Exists(saverep & "users.dat") = False Then
            Exit Sub
        End If
        Dim tmpText As String = ReadThisFile(saverep & "users.dat")
        Dim ALLUsers() As String = tmpText.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim Ind() As String
        Dim BuiltOut As New System.Text.StringBuilder
        Dim WriteOut As String = ""
        Dim SubTeach As String = psEncrypt(teacher, "NAME_KEY_PLACEHOLDER")
        For i As Integer = 0 To ALLUsers.Length - 1
            Ind = ALLUsers(i).Split(";")
            ' Every line whose name field matches is dropped, so duplicate entries go too.
            If Ind(0).Trim <> SubTeach Then
                BuiltOut.AppendLine(ALLUsers(i).Trim)
            End If
        Next
        WriteOut = BuiltOut.ToString
        WriteOut = WriteOut.Trim
        If WriteOut = Nothing Then
            File.Delete(saverep & "users.dat")
        Else
            WriteThisFile(saverep & "users.dat", WriteOut, False)
        End If
    End Sub

    Private Sub Timer_Start_Tick(sender As Object, e As EventArgs) Handles Timer_Start.Tick
        ' The timer stops itself first, so the startup steps run once each time it is started.
        Timer_Start.Stop()
        Panel_List.Show()
        EndProgress()
        Label_Click.Show()
        Timer_Label_Click.Start()
        ' Proceed runs only after the list and the flashing label are shown.
        Proceed()
    End Sub

    ''' <summary>
    ''' Compares the name of input device 0 with DeviceMic in MWA_vol.ini. On WinVerNo 6 and later,
    ''' a mismatch opens the recording panel and shows how to choose the device. It then closes the
    ''' window titled VolWindowName, if found, and quits. A match, or WinVerNo 5, sets InputSet,
    ''' which ClickToStart_Click needs before startup can go on.
    ''' </summary>
    Private Sub CheckInput()
        Dim AudioDev As String
        Dim x As New IniFile(Application.StartupPath & "\MWA_vol.ini")
        DeviceRequired = x.GetString("Volume", "DeviceMic", Nothing)
        WaveIn = New NAudio.Wave.WaveIn
        AudioDev = NAudio.Wave.WaveIn.GetCapabilities(0).ProductName
        WaveIn.Dispose()
        If WinVerNo > 5 AndAlso AudioDev <> DeviceRequired Then
            If WinVerNo > 5 Then
                Dim WindowsList() As ManagedWinapi.Windows.SystemWindow
                Dim VolWin As ManagedWinapi.Windows.SystemWindow = Nothing
                Dim VLabel As String = x.GetString("Volume", "VolWindowName", Nothing)
                ' Where there is no Windows sound panel to open, the message below still says what to do.
                Try
                    Process_Win7Record.Start()
                Catch Ex As Exception
                End Try
                Dim tmpMsg As String = GetText(31, 1, False)
                ' In message 31, "$" becomes the required device name and "£" the panel's title.
                tmpMsg = tmpMsg.Replace("$", DeviceRequired & "...")
                tmpMsg = tmpMsg.Replace("£", VLabel)
                ShowRequest(tmpMsg, "", "", "", False, 2)
                WindowsList = ManagedWinapi.Windows.SystemWindow.AllToplevelWindows
                ' Only an exact title match is closed. With no match, VolWin stays Nothing and the
                ' program still quits.
                For j As Integer = 0 To WindowsList.GetUpperBound(0)
                    If WindowsList(j).Title = VLabel Then
                        VolWin = WindowsList(j)
                        Exit For
                    End If
                Next
                Try
                    If VolWin IsNot Nothing Then VolWin.SendClose()
                    Me.Close()
                    Application.Exit()
                Catch Ex As Exception
                End Try
            End If
        Else
            InputSet = True
            ' Volume_Controls is opened unseen for half a second, then closed with its opacity put
            ' back to 1 for later showing.
            Volume_Controls.Opacity = 0
            Volume_Controls.Show()
            Sleep(500)
            Volume_Controls.Close()
            Volume_Controls.Opacity = 1
        End If
    End Sub

    Private Sub Proceed()
        Me.Update()
        ' GetCurrentYear must run before NewYear, which builds folder names from CurrentYear.
        GetCurrentYear()
        NewYear()
        Dim tmpyr As String = CType(GetLastYear(), String)
        ' Last year's folder under the current subject's teachers is deleted permanently if
        ' present.
        If System.IO.Directory.Exists(saverep & language & "\teachers\" & tmpyr) Then
            My.Computer.FileSystem.DeleteDirectory(saverep & language & "\teachers\" & tmpyr, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
        End If
        ' RunWorkerAsync throws while the worker is still busy, so this must not run again before
        ' the worker ends.
        BackgroundWorker_Updates.RunWorkerAsync()

    End Sub

    ''' <summary>
    ''' Reads the trial end from the registry value UINF, decrypted to a Windows file time. A
    ''' decrypted "0", or any exception such as a missing value or text that is not a number, gives
    ''' "invalid". An end date at or after now is returned as text, and a past one gives "Fail;"
    ''' followed by the date. Start_Load tests for these words with InStr and otherwise shows the
    ''' text without its last three characters.
    ''' </summary>
    Private Function CheckExpiryDate()
        Dim ExpiryResult As String
        Try
            Dim TmpValue As String = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\AppID\{F0F96AF9-566E-4F75-963B-F407BD-7B3D33}", "UINF", Nothing)
            TmpValue = psDecrypt(TmpValue, "ENCRYPTION_KEY_PLACEHOLDER")
            If TmpValue <> "0" Then
                Dim TmpDate As Long
                TmpDate = CType(TmpValue, Long)
                Dim CurDate As Date = Now
                ' FromFileTime gives local time, the same clock as Now.
                Dim SetDate As Date = Date.FromFileTime(TmpDate)
                Dim Compared As Integer = Date.Compare(CurDate, SetDate)
                ' Compared is negative while the end lies ahead and zero at the exact end; both
                ' still count as inside the trial.
                If Compared < 0 Then
                    ExpiryResult = SetDate
                ElseIf Compared = 0 Then
                    ExpiryResult = SetDate
                Else
                    ExpiryResult = "Fail" & ";" & SetDate.ToString
                End If
            Else
                ExpiryResult = "invalid"
            End If
        Catch ex As Exception
            ExpiryResult = "invalid"
        End Try
        Return ExpiryResult
    End Function

    ''' <summary>
    ''' Any click on the splash hides it, but startup goes on only when CheckInput has set InputSet;
    ''' otherwise neither timer is started.
    ''' </summary>
    Private Sub ClickToStart_Click(sender As Object, e As EventArgs) Handles Panel_Splash.Click, Panel_Splash_Shadow.Click, Label_ClickToStart.Click, Label_Title.Click, Label_Details.Click, Label_Distribution.Click
        Panel_Splash.Hide()
        Panel_Splash_Shadow.Hide()
        If InputSet = True Then
            Timer_Start.Start()
            Timer_Progress.Start()
        End If
    End Sub

#End Region

#End Region

End Class
