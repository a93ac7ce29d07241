' Runs the start-up and shutdown checks of the setup form. On load it scales the layout against a
' 1024×768 design and picks a display language from Branelio.ini or the current culture. It
' records the Windows version and refuses to run outside a fixed Program Files folder. It then
' reads the shared data folder ("Common") into saverep and checks the license file and the month
' and grade files kept there. On closing, it asks again about any of those settings that are still
' missing. Setting InstallAborted before an early close keeps the close handler from prompting a
' second time.
Imports Microsoft.VisualBasic.DateAndTime
Imports System.Security.Cryptography
Imports System.IO
Imports System.Text
Imports System.Globalization


Partial Public Class SetupMDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The checks run in a fixed order: the Common setting, InputVol in MWA_vol.ini, then
    ''' month1.dat and grade.dat under saverep. Answering with text 52 (the first button) lets the
    ''' program exit. Any other answer sets e.Cancel, which keeps the form open.
    ''' </summary>
    Private Sub SetupMDC_FormClosing(sender As Object, e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        If ShutDown = False AndAlso InstallAborted = False Then
            Dim objIniFile As New IniFile(Application.StartupPath & "\Branelio.ini")
            Dim objIniFile1 As IniFile
            Dim Rtn As String
            If objIniFile.GetString("Settings", "Common", Nothing) = Nothing Then
                Rtn = ShowRequest(GetText(75, 0, False), GetText(52, 0, False), GetText(53, 0, False), "", False, 0)  'Windows Media player not installed -- Do you want to continue
                If Rtn <> GetText(52, 0, False) Then 'Yes 1
                    e.Cancel = True
                Else
                    ' Set before Me.Close because Close raises this handler again, and the flag
                    ' makes that second pass skip every check.
                    InstallAborted = True
                    Try
                        Me.Close()
                        Application.Exit()
                    Catch ex As Exception
                    End Try
                    Exit Sub
                End If
            End If
            ' A cancelling answer above does not leave the handler, so the later checks still run
            ' and can show further prompts in the same close.
            objIniFile1 = New IniFile(Application.StartupPath & "\MWA_vol.ini")
            If objIniFile1.GetString("Volume", "InputVol", Nothing) = Nothing Then
                Rtn = ShowRequest(GetText(76, 0, False), GetText(52, 0, False), GetText(53, 0, False), "", False, 0)  'Sound card input not set -- Do you want to continue
                If Rtn <> GetText(52, 0, False) Then 'Yes 1
                    e.Cancel = True
                Else
                    InstallAborted = True
                    Try
                        Me.Close()
                        Application.Exit()
                    Catch ex As Exception
                    End Try
                    Exit Sub
                End If
            End If
            ' saverep is joined to file names directly, so it must end with a path separator. If
            ' it is Nothing, the bare name "month1.dat" is tested against the current directory.
            If File.Exists(saverep & "month1.dat") = False Then
                Rtn = ShowRequest(GetText(154, 0, False), GetText(52, 0, False), GetText(53, 0, False), "", False, 0)  'Month selection has not been done -- Do you want to continue
                If Rtn <> GetText(52, 0, False) Then 'Yes  /No
                    e.Cancel = True
                Else
                    InstallAborted = True
                    Try
                        Me.Close()
                        Application.Exit()
                    Catch ex As Exception
                    End Try
                    Exit Sub
                End If
            End If
            If File.Exists(saverep & "grade.dat") = False Then
                Rtn = ShowRequest(GetText(178, 0, False), GetText(52, 0, False), GetText(53, 0, False), "", False, 0)  'Grade selection has not been done -- Do you want to continue
                If Rtn <> GetText(52, 0, False) Then 'Yes  /No
                    e.Cancel = True
                Else
                    InstallAborted = True
                    Try
                        Me.Close()
                        Application.Exit()
                    Catch ex As Exception
                    End Try
                End If
            End If

        End If
    End Sub

    Private Sub SetupMDC_KeyDown(sender As Object, e As System.Windows.Forms.KeyEventArgs) Handles Me.KeyDown
        If e.KeyCode = Keys.F1 Then
            ShowVideo()
        End If
    End Sub


    Private Sub SetupMDC_Load(sender As System.Object, e As System.EventArgs) Handles MyBase.Load
        Dim OsVersion As String
        Dim objIniFile As IniFile
        Dim DefaultLang As String
        ' Ratios of the actual form size to the 1024×768 design; a width of 1280 gives ScaleW =
        ' 1.25. They are taken before the height change below, so ScaleH reflects the designed
        ' height.
        ScaleW = Me.Width / 1024
        ScaleH = Me.Height / 768
        ' Screens under 770 pixels tall cannot show the full form, so it is cut to 735.
        If Screen.PrimaryScreen.Bounds.Height < 770 Then
            Me.Height = 735
        End If

        LoadXML()
        Volume_Setup.LoadXML()
        ' Width is copied from the scaled height to keep the panel square.
        Panel_RoundShape.Height = ScaleUp(324, True)
        Panel_RoundShape.Width = Panel_RoundShape.Height
        Panel_RoundShape.Top = ScaleUp(72, True)
        ' Label offsets are fixed fractions of the panel width. A panel 324 wide gives Left
        ' 324/5.818… ≈ 55.7, stored as 56, and 38.47, stored as 38.
        Label_Branelio.Left = Panel_RoundShape.Width / 5.81818181818182
        Label_System.Left = Panel_RoundShape.Width / 8.42105263157895
        objIniFile = New IniFile(Application.StartupPath & "\Branelio.ini")

        DefaultLang = objIniFile.GetString("Settings", "DefaultLanguage", Nothing)
        ' Without a saved language, the culture name decides. "en-GB" matches on characters 3–4
        ' ("GB") and gives ENGLISH, and "fr-CA" gives FRANÇAIS. Anything unmatched, such as
        ' "en-US" or "pt-BR", gives ENGLISH_US. Chars(4) is read first, so a culture name shorter
        ' than five characters raises an exception.
        If DefaultLang = Nothing Then
            DefaultLanguage = CultureInfo.CurrentCulture.ToString
            If DefaultLanguage.Chars(3) & DefaultLanguage.Chars(4) = "GB" Then
                DefaultLanguage = "ENGLISH"
            ElseIf DefaultLanguage.Chars(0) & DefaultLanguage.Chars(1) = "fr" Then
                DefaultLanguage = "FRANÇAIS"
            ElseIf DefaultLanguage.Chars(0) & DefaultLanguage.Chars(1) = "it" Then
                DefaultLanguage = "ITALIANO"
            ElseIf DefaultLanguage.Chars(0) & DefaultLanguage.Chars(1) = "es" Then
                DefaultLanguage = "ESPAÑOL"
            ElseIf DefaultLanguage.Chars(0) & DefaultLanguage.Chars(1) = "de" Then
                DefaultLanguage = "DEUTSCH"
            Else
                DefaultLanguage = "ENGLISH_US"
            End If
        Else
            DefaultLanguage = DefaultLang
        End If
        Setup_Text()
        Panel_Splash.Top = ScaleUp(149, True)
        Panel_Splash_Shadow.Top = ScaleUp(159, True)
        OsVersion = Environment.OSVersion.ToString
        ' Matches a substring of the OS version text, so "Microsoft Windows NT 6.1.7601 …" yields
        ' 7. Any version not listed, such as 6.3 or 10.0, falls through to 8. InstallKey reads
        ' that 8 to choose its starting folder.
        If InStr(OsVersion, "6.0") > 0 Then
            WinVerNo = 6 'Vista
        ElseIf InStr(OsVersion, "6.1") > 0 Then
            WinVerNo = 7 'Win7
        ElseIf InStr(OsVersion, "6.2") > 0 Then
            WinVerNo = 8 'Win8
        ElseIf InStr(OsVersion, "5.1") > 0 Or InStr(OsVersion, "5.2") > 0 Or InStr(OsVersion, "5.0") > 0 Then
            WinVerNo = 5
        Else

            WinVerNo = 8 'win 8.1
        End If

        Dim Rtn As String
        Dim StrPath As String
        Dim strCSDVersion As String
        Dim Month1 As String
        StrProgramFilesPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)
        ' The program must run from exactly ProgramFilesX86\IxdaNo. Otherwise text 37 is shown
        ' with "$" replaced by the actual start-up path, and the form closes.
        If Application.StartupPath <> StrProgramFilesPath & "\IxdaNo" Then
            StrPath = Application.StartupPath
            Rtn = GetText(37, 0, False)
            Rtn = Rtn.Replace("$", StrPath)
            ShowRequest(Rtn, "&OK", "", "", False, 0)  'Application Path must be: $
            InstallAborted = True
            Try
                Me.Close()
                Application.Exit()
            Catch ex As Exception
            End Try
        Else
            ComputerName = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\system\currentcontrolset\control\computername\computername", "computername", Nothing)
            If InStr(OsVersion, "5.1") > 0 Or InStr(OsVersion, "5.2") > 0 Or InStr(OsVersion, "5.0") > 0 Then
                IsXP = True
            Else
                IsXP = False
            End If
            ' Done only once per installation: writing SP=Done afterwards makes later starts skip
            ' this block.
            If IsXP = True And objIniFile.GetString("Settings", "SP", Nothing) = Nothing Then
                'Test Service Pack version
                strCSDVersion = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Microsoft\Windows NT\CurrentVersion", "CSDVersion", Nothing)
                If strCSDVersion <> Nothing Then
                    ' Only the last character of CSDVersion is kept. "Service Pack 2" gives "2"
                    ' and message 77, while "Service Pack 3" gives "3", which matches no branch,
                    ' so no message appears. A missing value becomes "0" and gives message 79.
                    strCSDVersion = strCSDVersion.Substring(strCSDVersion.Length - 1, 1)
                Else
                    strCSDVersion = "0"
                End If
                If strCSDVersion = 2 Then
                    ShowRequest(GetText(77, 0, False), "&OK", "", "", False, 0)  ' Service pack 2 needs to be installed
                ElseIf strCSDVersion = 1 Then
                    ShowRequest(GetText(78, 0, False), "&OK", "", "", False, 0)  ' Service pack 1 or better needs to be installed
                ElseIf strCSDVersion = 0 Or strCSDVersion = Nothing Then
                    ShowRequest(GetText(79, 0, False), "&OK", "", "", False, 0)  ' Windows XP update is required
                End If
                objIniFile.WriteString("Settings", "SP", "Done")
            End If
            ' DefaultLang is reused here to hold the Registered setting; an empty value opens the
            ' license screen.
            DefaultLang = objIniFile.GetString("Settings", "Registered", Nothing)
            If DefaultLang = Nothing Then ShowLicense()   'Show License 
            SetButtons()

            saverep = objIniFile.GetString("Settings", "Common", Nothing)
            If saverep <> Nothing Then
                If Directory.Exists(saverep) = False Then
                    ' For a Common folder that no longer exists, OK stops the starter and exits.
                    ' The other answer clears the setting and saverep, so the checks below then
                    ' work on bare file names.
                    Rtn = ShowRequest(GetText(74, 0, False), "&OK", GetText(25, 0, False), "", False, 0)   'common path of installation is invalid or doesnot exist
                    If Rtn = "&OK" Then
                        KillStarter()
                        InstallAborted = True
                        Try
                            Me.Close() : Application.Exit()
                        Catch ex As Exception
                        End Try
                        Exit Sub
                    Else
                        objIniFile.WriteString("Settings", "Common", Nothing)
                        saverep = Nothing
                    End If
                End If
                ' A license file present only beside the program is copied into the common folder
                ' and marked read-only.
                If File.Exists(saverep & "branelio.cle") = False And File.Exists(Application.StartupPath & "\branelio.cle") = True Then
                    File.Copy(Application.StartupPath & "\branelio.cle", saverep & "branelio.cle")
                    File.SetAttributes(saverep & "branelio.cle", IO.FileAttributes.ReadOnly)
                End If
                If File.Exists(saverep & "branelio.cle") Then
                    If saverep <> Nothing Then ReadLicense(True)
                Else
                    KillStarter()
                    Dim DateExp() As String

                    ' CheckExpiryDate returns a string whose content chooses the path. Text
                    ' containing "Fail" offers to install a new key. Text containing "invalid"
                    ' exits. Any other non-empty text is shown as the expiry. An empty result
                    ' reports a missing serial number and aborts.
                    DefaultLang = CheckExpiryDate()
                    If InStr(DefaultLang, "Fail") > 0 Then
                        ' The field after the first ";" is the date put in place of "$" in text
                        ' 80.
                        DateExp = DefaultLang.Split(";")   ' GetText(80) = License will expire the 
                        DefaultLang = DefaultLang.Substring(0, DefaultLang.Length - 3)
                        Rtn = GetText(80, 0, False)
                        Rtn = Rtn.Replace("$", DateExp(1) & vbCrLf)
                        Dim result As String = ShowRequest(Rtn, GetText(52, 0, False), GetText(53, 0, False), "", False, 0)
                        If result = GetText(52, 0, False) Then   'Yes
                            InstallKey(False)
                        Else
                            Try
                                Me.Close() : Application.Exit()
                            Catch ex As Exception
                            End Try
                            Exit Sub
                        End If
                    ElseIf InStr(DefaultLang, "invalid") > 0 Then
                        ShowRequest(" :-(", "&OK", "", "", False, 0)
                        Try
                            Me.Close() : Application.Exit()
                        Catch ex As Exception
                        End Try
                        Exit Sub

                    ElseIf DefaultLang <> Nothing Then
                        ' The last three characters are dropped before display; a ten-character
                        ' result keeps its first seven.
                        DefaultLang = DefaultLang.Substring(0, DefaultLang.Length - 3)
                        Rtn = GetText(83, 0, False)  ' License will expire $
                        Rtn = Rtn.Replace("$", DefaultLang)
                        Label_Details.Text = Rtn
                    Else
                        ShowRequest(GetText(124, 0, False), "&OK", "", "", False, 0)  ' No serial number detected
                        InstallAborted = True
                        Try
                            Me.Close() : Application.Exit()
                        Catch ex As Exception
                        End Try
                        Exit Sub
                    End If
                End If
                ' Without month1.dat the month defaults to 8. The file's text must convert with
                ' CInt, or GetCurrentYear is never reached.
                If File.Exists(saverep & "month1.dat") Then
                    Month1 = ReadThisFile(saverep & "month1.dat", False)
                    Month1 = Month1.Trim()
                Else
                    Month1 = 8
                End If
                GetCurrentYear(CInt(Month1))
                If saverep <> Nothing Then
                    Dim Grade As String
                    ' An empty grade.dat leaves every radio button as it was. Any value other than
                    ' 1–5 selects RadioButtonM06.
                    Grade = ReadThisFile(saverep & "grade.dat", False)
                    If Grade <> Nothing Then
                        Grade = Grade.Trim()
                        If Grade = "2" Then
                            RadioButtonM02.Checked = True
                        ElseIf Grade = "1" Then
                            RadioButtonM20.Checked = True
                        ElseIf Grade = "3" Then
                            RadioButtonM10.Checked = True  'college
                        ElseIf Grade = "4" Then
                            RadioButtonM04.Checked = True  'music
                        ElseIf Grade = "5" Then
                            RadioButtonM30.Checked = True  'elementary
                        Else ' default is maternelle grade=0 (not specified)
                            RadioButtonM06.Checked = True
                        End If
                    End If
                End If
            Else
                ' Reached only when no Common path is set.
                Panel_Splash.Hide()   'App must be reinstalled
                Panel_Splash_Shadow.Hide()
            End If

        End If

    End Sub

    Private Sub SetupMDC_Shown(sender As Object, e As System.EventArgs) Handles Me.Shown
        ' Started here rather than in Load so the timer runs only once the form is visible.
        Timer_StartUp.Enabled = True 'Close the splash screen

    End Sub
    ''' <summary>
    ''' Lets the user pick a license file, copies it into the common folder and then exits, so the
    ''' next start reads the new file. With Isloading True, cancelling the dialog also exits.
    ''' </summary>
    Private Sub InstallKey(Optional ByVal Isloading As Boolean = False)
        Dim WinDoc As String
        Dim FileIsRead As String
        Dim ff As New IniFile(Application.StartupPath & "\Branelio.ini")

        ' With WinVerNo 8, the dialog starts at the Documents library file in the roaming profile
        ' rather than the plain Documents folder.
        If WinVerNo = 8 Then
            WinDoc = Environment.GetFolderPath(Environment.SpecialFolder.UserProfile)
            OpenPersoFolder = WinDoc & "\AppData\Roaming\Microsoft\Windows\Libraries\Documents.library-ms"
        Else
            OpenPersoFolder = Environment.GetFolderPath(Environment.SpecialFolder.MyDocuments)
        End If
        KillStarter()
        OpenFileDialog1.Title = GetText(81, 0, False) & " ..."   ' Find your branelio.cle file
        OpenFileDialog1.InitialDirectory = OpenPersoFolder
        FileIsRead = OpenFileDialog1.ShowDialog
        ' The DialogResult is held as a String; 2 is DialogResult.Cancel.
        If FileIsRead = 2 Or OpenFileDialog1.FileName = Nothing Then
            If Isloading = True Then
                Try
                    Me.Close() : Application.Exit()
                Catch ex As Exception
                End Try
            End If
        Else
            Dim Fileok As String = OpenFileDialog1.FileName
            If File.Exists(saverep & "branelio.cle") Then
                ' The read-only attribute is cleared first because File.Delete refuses read-only
                ' files.
                File.SetAttributes(saverep & "branelio.cle", IO.FileAttributes.Normal)
                File.Delete(saverep & "branelio.cle")
            End If
            ' The copy beside the program is removed so the start-up copy step cannot bring the
            ' old license back. File.Delete does not fail when the file is absent.
            File.Delete(Application.StartupPath & "\branelio.cle")
            File.Copy(Fileok, saverep & "branelio.cle", True)
            File.SetAttributes(saverep & "branelio.cle", IO.FileAttributes.ReadOnly)
            ShowRequest(GetText(82, 0, False), "&OK", "", "", False, 0)  ' Thanks for buying the licence for your $ computers
            Try
                Me.Close() : Application.Exit()
            Catch ex As Exception
            End Try
        End If
    End Sub

    Private Sub Button_Explanations1_Click(sender As System.Object, e As System.EventArgs) Handles Button_Explanations.Click
        ShowRequest(GetText(84, 0, False), "&OK", "", "", False, 0)  '  Double click button to select

    End Sub
    Private Sub Button_Explanations2_Click(sender As System.Object, e As System.EventArgs)
        ShowRequest(GetText(84, 0, False), "&OK", "", "", False, 0)  '  Double click button to select
    End Sub



    Private Sub Button_Language_Click(sender As System.Object, e As System.EventArgs) Handles Button_Language.Click
        SetDefaultLanguage()
    End Sub
    Private Sub Button_DeleteSubject_Click(sender As System.Object, e As System.EventArgs) Handles Button_DeleteSubject.Click
        Dim strPath As String
        ' start.dat holds one subject name per line; without it there is nothing to delete.
        If File.Exists(saverep & "start.dat") = False Then Exit Sub
        strPath = ReadThisFile(saverep & "start.dat", False)

        ' Split on CR and on LF (a file written under Mono ends its lines with LF alone), blank lines dropped.
        Dim st() As String = strPath.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim i As Integer
        For i = 0 To st.GetUpperBound(0)
            UserSelectList.ListBox_UserSelect.Items.Add(st(i).Trim())
        Next


        ' The chosen subject comes back through ListBox_Sorter. Clearing it first makes an empty
        ' list after the dialog mean nothing was chosen.
        ListBox_Sorter.Items.Clear()
        UserSelectList.DeleteSubject = True
        UserSelectList.Text = GetText(38, 0, False)  '   select only one topic to delete 
        UserSelectList.TextBox_Request.Text = GetText(85, 0, False)  '   Delete the selected topic
        UserSelectList.ShowDialog()
        If ListBox_Sorter.Items.Count <= 0 Then Exit Sub

        Dim subject As String
        Dim stsave As String
        Dim stdir As String
        Dim star() As String = (ReadThisFile(saverep & "start.dat", False)).Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        subject = ListBox_Sorter.Items.Item(0)
        Dim builder As New StringBuilder
        stdir = saverep & subject

        Button_DeleteSubject.Cursor = Cursors.WaitCursor
        Cursor = Cursors.WaitCursor
        Try
            ' The subject folder is deleted permanently, not sent to the Recycle Bin. If that
            ' fails, the cursors are restored and start.dat is left unchanged, so the list still
            ' matches the folders.
            If Directory.Exists(stdir) Then My.Computer.FileSystem.DeleteDirectory(stdir, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        Catch ex As Exception
            Button_DeleteSubject.Cursor = Cursors.Hand
            Cursor = Cursors.Default
            Exit Sub
        End Try
        ' Rebuilds the list without every line that equals the subject, duplicates included. The
        ' trailing line break from AppendLine is then trimmed away.
        For i = 0 To star.GetUpperBound(0)
            If star(i).Trim <> subject Then builder.AppendLine(star(i).Trim)
        Next
        stsave = builder.ToString
        stsave = stsave.Trim
        Call WriteThisFile(saverep & "start.dat", stsave, False)
        ListBox_Sorter.Items.Clear()
        Button_DeleteSubject.Cursor = Cursors.Hand
        Cursor = Cursors.Default

    End Sub
    Private Sub Make_YearSubjectFolders(ByVal Subject As String)
        ' Builds saverep\Subject\CurrentYear and its "classes" subfolder; CreateDirectory makes
        ' any missing parent folders as well.
        Directory.CreateDirectory(saverep & Subject & "\" & CurrentYear)
        Directory.CreateDirectory(saverep & Subject & "\" & CurrentYear & "\classes")
        Sleep(500)
    End Sub
End Class
