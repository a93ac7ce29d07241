' Handles several actions of the setup form: deleting a teacher account, filling localized help
' and license texts, showing server help, checking for updates and opening help links. Account
' deletion gathers school folders, then teacher folders, shows UserSelectList modally and expects
' the chosen name back in Label_Test. The update check runs in BackgroundWorker_Update's DoWork,
' which sets the shared UpdateAvailable flag. RunWorkerCompleted then reads and clears that flag
' on the UI thread, before any prompt. Localized texts come from single strings split on "§",
' picked by position according to DefaultLanguage.
Imports System.IO
Imports System.Net
Imports System.ComponentModel
Imports System.Diagnostics
Imports System.Text

Partial Public Class SetupMDC
    Inherits System.Windows.Forms.Form

    Private Sub Button_DeleteAccount_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_DeleteAccount.Click
        ' Nothing happens unless start.dat exists. saverep is joined directly to names, so it must
        ' already end with a path separator.
        If File.Exists(saverep & "start.dat") Then
            Dim GetRep As String
            Dim GetAll() As String = Directory.GetDirectories(saverep)
            Dim RepList() As String
            Dim RepStr, RepStr2 As String
            Dim RepBuild As New System.Text.StringBuilder
            'check for school folders
            For i = 0 To GetAll.Length - 1
                ' Only subfolders that contain a "teachers" directory count as school folders.
                If Directory.Exists(GetAll(i) & "\teachers") Then
                    RepStr = Path.GetFileName(GetAll(i).Trim)
                    RepBuild.AppendLine(RepStr)
                End If
            Next i
            RepStr2 = RepBuild.ToString
            RepStr2 = RepStr2.Trim
            ' Split on CR and on LF: AppendLine ends the lines with LF alone under Mono.
            RepList = RepStr2.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            ' The builder is emptied so it can be reused to record the teacher names already added
            ' to the list.
            RepBuild.Length = 0
            'get teacher folders
            Dim GetArr() As String
            ' The label is cleared before the dialog, so if it is still empty afterwards, no
            ' account was chosen.
            Label_Test.Text = Nothing
            UserSelectList.ListBox_UserSelect.Items.Clear()
            For j = 0 To RepList.Length - 1
                GetArr = Directory.GetDirectories(saverep & RepList(j).Trim & "\teachers")
                For i = 0 To GetArr.Length - 1
                    GetRep = Path.GetFileName(GetArr(i).Trim)
                    ' The shared COMMON_RESOURCES folder is never offered. The InList check
                    ' against names appended so far lists a teacher found under several schools
                    ' only once.
                    If GetRep <> "COMMON_RESOURCES" And Not InList(RepBuild.ToString, GetRep) Then
                        UserSelectList.ListBox_UserSelect.Items.Add(GetRep)
                        RepBuild.AppendLine(GetRep)
                    End If
                Next
            Next j
            RepBuild.Length = 0

            UserSelectList.DeleteAccount = True
            UserSelectList.TextBox_Request.Text = GetText(159)
            UserSelectList.ShowDialog()
            ' In Visual Basic, a string compared with Nothing is treated as an empty string, so an
            ' empty label also skips deletion.
            If Label_Test.Text <> Nothing Then
                Button_DeleteAccount.Cursor = Cursors.WaitCursor
                Me.Cursor = Cursors.WaitCursor
                GetRep = Label_Test.Text
                ' The chosen teacher folder is removed under every school that has it. Deletion is
                ' permanent and bypasses the recycle bin, and only error dialogs are shown.
                For k = 0 To RepList.Length - 1
                    If Directory.Exists(saverep & RepList(k).Trim & "\teachers\" & GetRep) Then
                        My.Computer.FileSystem.DeleteDirectory(saverep & RepList(k).Trim & "\teachers\" & GetRep, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                    End If
                Next k
                Button_DeleteAccount.Cursor = Cursors.Hand
                Me.Cursor = Cursors.Default
            End If
        End If
    End Sub

#Region "setup help"
    Private Sub Setup_Text()
        Dim tempstr As String = TextBox_Setup.Text
        ' Sections are picked by index: 0 French, 1 English, 2 Italian, 3 Spanish, 4 German. A
        ' text with fewer sections throws for the later languages.
        Dim arr() As String = tempstr.Split("§")
        RichTextBox_Setup.Text = Nothing
        If DefaultLanguage = "FRANÇAIS" Then
            'french
            RichTextBox_Setup.Text = CStr(arr(0))
        ElseIf DefaultLanguage = "ITALIANO" Then
            'italian
            RichTextBox_Setup.Text = CStr(arr(2))
        ElseIf DefaultLanguage = "ESPAÑOL" Then
            'spanish
            RichTextBox_Setup.Text = CStr(arr(3))
        ElseIf DefaultLanguage = "DEUTSCH" Then
            'german
            RichTextBox_Setup.Text = CStr(arr(4))
        ElseIf DefaultLanguage = "ENGLISH_US" Then
            'us english
            tempstr = arr(1)
            ' "marking" must be replaced before "mark". Done the other way round, "marking" would
            ' become "gradeing".
            tempstr = tempstr.Replace("marking", "grading")
            tempstr = tempstr.Replace("mark", "grade")
            RichTextBox_Setup.Text = tempstr
        Else
            'english
            RichTextBox_Setup.Text = CStr(arr(1))
        End If
    End Sub
#End Region

#Region "program running subs"
    ''' <summary>
    ''' Returns True when at least one process with the given name is running, and False when none
    ''' is. The function has no declared type, so its result is an Object.
    ''' </summary>
    Private Function LookForProg(ByVal ProgName As String)

        Dim ProgSlot As Boolean
        For Each found_process As Process In _
                Process.GetProcessesByName(ProgName)
            ProgSlot = True
        Next found_process

        Return ProgSlot
    End Function
#End Region

#Region "server help"
    ''' <summary>
    ''' Shows a message first, then the panel explaining how to hide the server.
    ''' </summary>
    Private Sub LinkLabel2_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_HideServerHelp.LinkClicked
        ShowRequest(GetText(179))
        HideServerHelp()
    End Sub

    Private Sub HideServerHelp()
        RecordingHelp.AutoScroll = False
        RecordingHelp.Panel_HideServer.Show()
        RecordingHelp.Label_HideServer.Text = GetText(157)
        ' For German and Spanish, the label gets a regular-style font taken from TextBox_Setup's
        ' font family and size.
        If DefaultLanguage = "DEUTSCH" Or DefaultLanguage = "ESPAÑOL" Then
            Dim CurrentFont As Font = TextBox_Setup.Font
            RecordingHelp.Label_HideServer.Font = New Font(CurrentFont.FontFamily, CurrentFont.Size, FontStyle.Regular)
        End If
        ' The close button is placed under the label with a language-dependent gap, passed through
        ' ScaleUp: 4 for French or Italian, 30 for German or Spanish, 14 otherwise.
        If DefaultLanguage = "FRANÇAIS" Or DefaultLanguage = "ITALIANO" Then
            RecordingHelp.Button_HideServerClose.Top = RecordingHelp.Label_HideServer.Bounds.Bottom + ScaleUp(4, True)
        ElseIf DefaultLanguage = "DEUTSCH" Or DefaultLanguage = "ESPAÑOL" Then
            RecordingHelp.Button_HideServerClose.Top = RecordingHelp.Label_HideServer.Bounds.Bottom + ScaleUp(30, True)
        Else
            RecordingHelp.Button_HideServerClose.Top = RecordingHelp.Label_HideServer.Bounds.Bottom + ScaleUp(14, True)
        End If

        RecordingHelp.Button_HideServerClose.Text = CStr(Volume_Setup.GetVolText(94))
        RecordingHelp.Show()
    End Sub

#End Region

    Private Sub KillStarter()
        ' Every running process with this name is killed, not just the first one found.
        For Each P As Process In Process.GetProcessesByName("IxdaNo_Starter1")
            P.Kill()
        Next
    End Sub

#Region "show license"
    Private Sub ShowLicense()
        ' License sections: index 0 is English, index 1 is French. Each button offers the other
        ' language.
        Dim arr() As String = Exercise_Viewer.TextBox_LicenseTexts.Text.Split("§")
        If DefaultLanguage = "FRANÇAIS" Then
            'french
            Exercise_Viewer.TextBox_License.Text = arr(1).Trim
            Exercise_Viewer.Button_EN_FR.Text = "See document in English"
            Exercise_Viewer.Button_Agree.Text = "J'accepte"
            Exercise_Viewer.Button_Refuse.Text = "Je n'accepte pas"
        Else
            'english
            Exercise_Viewer.TextBox_License.Text = arr(0).Trim
            Exercise_Viewer.Button_EN_FR.Text = "Voir document en français"
            Exercise_Viewer.Button_Agree.Text = "I agree"
            Exercise_Viewer.Button_Refuse.Text = "I do not agree"
        End If
        ' The viewer is sized, fixed and stripped of its control box, so the agree or refuse
        ' buttons are the way out of the modal dialog.
        Exercise_Viewer.Width = ScaleUp(596)
        Exercise_Viewer.Height = ScaleUp(600, True)
        Exercise_Viewer.ControlBox = False
        Exercise_Viewer.FormBorderStyle = Windows.Forms.FormBorderStyle.FixedDialog
        Exercise_Viewer.Panel_License.Show()
        Exercise_Viewer.StartPosition = FormStartPosition.CenterScreen
        Exercise_Viewer.Text = "Ixnelin"
        Exercise_Viewer.ShowDialog()
    End Sub
#End Region

    Private Sub BackgroundWorker_Update_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Update.DoWork
        ' Any failure, such as no connection or an unreadable ini, is swallowed and leaves
        ' UpdateAvailable unchanged, so no prompt appears.
        Try
            'check if the release on the server is new
            Dim MyIni As New IniFile(Application.StartupPath & "\update.ini")
            ' The installed release number is read from update.ini in the program folder. It is
            ' Nothing if the key is absent.
            Dim CurrentUpdate As String = MyIni.GetString("Release", "CurrentNo", Nothing)
            'Get string to work with. 
            Dim MyString As String = "http://updates.example/update/teacher/framework4/update.txt"
            'rversion = version on the server
            Dim req As HttpWebRequest = CType(WebRequest.Create(MyString), HttpWebRequest)
            Dim Response As HttpWebResponse = CType(req.GetResponse(), HttpWebResponse)
            Dim rversion As String = ""
            Using sr As New StreamReader(Response.GetResponseStream())
                ' Each line overwrites the last, so rversion ends up as the final line of the
                ' response. An empty body leaves it as "".
                While sr.Peek >= 0
                    rversion = sr.ReadLine
                End While
            End Using
            ' Any difference counts as an update, not only a higher number. For example, a local
            ' "12" against a server "11" still sets the flag.
            If CurrentUpdate <> rversion Then
                UpdateAvailable = True
            End If
        Catch ex As Exception
            'err no connection


        End Try
    End Sub

    Private Sub BackgroundWorker_Update_RunWorkerCompleted(ByVal sender As Object, ByVal e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_Update.RunWorkerCompleted
        If UpdateAvailable Then
            ' The flag is cleared first so that a later check starts from False.
            UpdateAvailable = False
            Dim response As String
            Dim msgtext As String = GetText(133)
            msgtext = msgtext.Replace("Ixnelin", "Ixnelin Teacher")
            ' ShowRequest returns the label of the chosen button. Only "&OK" goes on to launch the
            ' updater.
            response = ShowRequest(msgtext, "&OK", GetText(50))
            If response = "&OK" Then
                UpdateCheck = False
                InstallAborted = True
                Try
                    ' The updater is taken from the program's startup folder. If it fails to
                    ' start, the exception is ignored.
                    Process_Updater.StartInfo.FileName = (Application.StartupPath & "\Branelio_Updater.exe")
                    Process_Updater.Start()
                Catch ex As Exception
                    'no work
                End Try
            End If
        End If
    End Sub

    Private Sub LinkLabel_FTP_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_FTP.LinkClicked
        ' Resizes the shared viewer form and shows its FTP panel as a modal dialog.
        Exercise_Viewer.Width = ScaleUp(740)
        Exercise_Viewer.Height = ScaleUp(400, True)
        Exercise_Viewer.Text = GetText(165)
        Exercise_Viewer.Panel_FTP.Show()
        Exercise_Viewer.ShowDialog()
    End Sub

    Private Sub LinkLabel_Video_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_Video.LinkClicked
        ShowVideo()
    End Sub

    Private Sub ShowVideo()
        ' The help page suffix is the first two characters of the language name, such as "FR" from
        ' "FRANÇAIS" or "EN" from "ENGLISH_US". DefaultLanguage must be at least two characters
        ' long.
        Dim xT As String = DefaultLanguage(0) & DefaultLanguage(1)
        Using New HourGlass()
            Process.Start("http://help.example/Help/MDCT_" & xT & ".html#setup")
        End Using
    End Sub

End Class
