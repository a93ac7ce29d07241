' Handles the form's licensing and its list of licensed computers. NewRegistryKey stamps a trial
' expiry date into the registry, and CheckExpiryDate reads it back as a file time. ReadLicense
' parses the key file in saverep into a licensee name, a computer limit (MaxNo) and an optional
' distribution date. It uses four hidden list boxes as code tables, picked by a box number from 1
' to 4. RemoveDirectories and Button_RemoveComputer_Click manage the folders under saverep's
' "machines" directory, and read the names chosen in UserSelectList from ListBox_Sorter after
' ShowDialog returns.
Imports System.IO
Imports System.Runtime.InteropServices
Imports System.Security.Principal
Imports Microsoft.Win32
Imports System



Partial Public Class SetupMDC
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes the trial stamp only when reading the UINF value raises an exception. A read that
    ''' just returns Nothing leaves HasKey False and writes nothing. The expiry is now plus 42 days,
    ''' stored twice: as an encrypted file time under HKEY_CLASSES_ROOT and as a plain Date under
    ''' HKEY_LOCAL_MACHINE.
    ''' </summary>
    Private Sub NewRegistryKey()

        Dim HasKey As Boolean
        Dim TryString As String
        Try
            TryString = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\AppID\{F0F96AF9-566E-4F75-963B-F407BD-7B3D33}", "UINF", Nothing)
        Catch ex As Exception
            HasKey = True
        End Try

        If HasKey Then
            Dim ExpiryDate As DateTime
            Dim ExpiryFTime As String
            ExpiryDate = Date.Now

            ExpiryDate = ExpiryDate.AddDays(42)
            Dim ExpiryString As String
            ExpiryString = ExpiryDate.ToString
            Dim ExpiryReturnDate As Date
            ' Round-trips the date through current-culture text, so the value stored under HKLM
            ' loses the fractions of a second.
            ExpiryReturnDate = (CDate(ExpiryString))

            ' ToFileTime returns a Long count of 100-nanosecond ticks, which is stored as decimal
            ' text here; CheckExpiryDate turns it back into a number with CLng.
            ExpiryFTime = ExpiryDate.ToFileTime
            ExpiryFTime = psEncrypt(ExpiryFTime, "ENCRYPTION_KEY_PLACEHOLDER")

            ' CreateSubKey makes sure the key exists before SetValue writes to it; both calls need
            ' write access to these hives.
            My.Computer.Registry.ClassesRoot.CreateSubKey("AppID\{F0F96AF9-566E-4F75-963B-F407BD-7B3D33}")
            My.Computer.Registry.SetValue("HKEY_CLASSES_ROOT\AppID\{F0F96AF9-566E-4F75-963B-F407BD-7B3D33}", "UINF", ExpiryFTime)

            'Create a registry key for the trial version.
            My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\Branelio")
            My.Computer.Registry.LocalMachine.CreateSubKey("SOFTWARE\Branelio\IxdaNo_1.0")
            My.Computer.Registry.SetValue("HKEY_LOCAL_MACHINE\SOFTWARE\Branelio\IxdaNo_1.0", "ExpiryDate", ExpiryReturnDate)
        End If
    End Sub
    ''' <summary>
    ''' Returns a string in one of three forms: the expiry date text while now is at or before the
    ''' stamp, "Fail;" plus the date once it has passed, or "invalid". For example, a stamp made 42
    ''' days ago plus one day gives a positive CompResult and so "Fail;…". "invalid" is returned
    ''' when decryption yields "0" or any step throws, such as CLng on non-numeric text.
    ''' </summary>
    Private Function CheckExpiryDate()
        Try
            Dim RegString As String = My.Computer.Registry.GetValue("HKEY_CLASSES_ROOT\AppID\{F0F96AF9-566E-4F75-963B-F407BD-7B3D33}", "UINF", Nothing)
            RegString = psDecrypt(RegString, "ENCRYPTION_KEY_PLACEHOLDER")
            If RegString <> "0" Then
                Dim ExpiryDate As Date
                Dim SetExpiryDate As Date
                Dim ExpiryFTime As Long
                Dim CompResult As Integer
                ExpiryFTime = CLng(RegString)
                ExpiryDate = Now()
                ' FromFileTime converts the stored ticks back to local time, so the comparison
                ' with Now() uses the same clock.
                SetExpiryDate = CDate(Date.FromFileTime(ExpiryFTime))
                CompResult = DateTime.Compare(ExpiryDate, SetExpiryDate)
                If CompResult < 0 Then '--->The date is earlier
                    Return CStr(SetExpiryDate)
                ElseIf CompResult = 0 Then
                    Return CStr(SetExpiryDate)
                Else
                    Return "Fail;" & SetExpiryDate.ToString
                End If
            Else
                Return "invalid"
            End If
        Catch ex As Exception
            Return "invalid"
        End Try
    End Function

    Private Sub ReadLicense(Optional ByVal DisplayResult As Boolean = True)
        Dim TheBox As String
        Dim CharBox As Char
        Dim BoxKey As Byte
        Dim ThePoint As Single
        Dim TheFont As Font
        Dim TheBlank As Byte
        Dim TheLine As String
        Dim KeyLine As String
        Dim TheCodeArray() As String
        Dim TheCharNumber As Byte
        Dim ThePassword As String
        Dim TheCodeLine As String
        Dim TheCodeLine2 As String
        Dim TheKey As String
        Dim TheCode As String
        Dim TheNumber As Byte

        If DefaultLanguage = "ITALIANO" Then
            Label_Title.Left = Label_Title.Left - ScaleUp(50, False)
        End If

        Label_Title.Text = "Médiacours - " & GetText(5, 0, False)
        ThePoint = 20.25
        TheFont = Label_Title.Font
        Label_Details.Font = New Font(TheFont.FontFamily, ThePoint, System.Drawing.FontStyle.Italic)
        Label_Details.TextAlign = ContentAlignment.MiddleLeft

        KeyLine = ReadThisFile(saverep & "branelio.cle", False)
        If KeyLine = Nothing Then
            Call ShowRequest(GetText(94, 0, False), "&OK", "", "", False, 0)
            InstallAborted = True
            Try
                Me.Close()
                Application.Exit()
            Catch ex As Exception ' in case it was closed already...
            End Try
            Exit Sub
        End If

        ' Splits on CR only, so each later element starts with the LF of a CRLF pair; this is why
        ' every element is trimmed.
        TheCodeArray = KeyLine.Split(Chr(13))
        TheCodeLine = TheCodeArray(2).Trim 'El numero de licencia
        TheBox = TheCodeArray(1).Trim 'La primera clave
        ' The first key line must have at least four characters, or Chars(3) throws; nothing in
        ' this method catches it.
        CharBox = TheBox.Chars(3) ' La primer clave
        BoxKey = BoxKeyFromBoxChar(CharBox)

        ' Both values come from the 1–12 character table. Character 7 picks which line holds the
        ' code, and character 5 picks where the code starts in that line.
        TheCharNumber = GetValueFromCharInLine(TheCodeLine, 7)
        TheBlank = GetValueFromCharInLine(TheCodeLine, 5)

        ThePassword = TheCodeArray(20).Trim  'la encriptacion

        ' The licensee name is always decrypted with entry 6 of the table that the box character
        ' selected.
        TheKey = CodeFromNumber(6, BoxKey) 'tiene que ser una de las claves conocidas, y debe ser el #6
        ThePassword = psDecrypt(ThePassword, TheKey)

        If ThePassword = "0" Then
            Call ShowRequest(GetText(94, 0, False), "&OK", "", "", False, 0)
            InstallAborted = True
            Try
                Me.Close()
                Application.Exit()
            Catch ex As Exception ' in case it was closed already...
            End Try
            Exit Sub
        End If

        ' Example: if character 7 maps to 3, TheCharNumber becomes 8 and element 7 is read. If
        ' character 5 maps to 2, Substring(1, 5) takes five characters from the second one on. A
        ' value of 0 makes Substring throw.
        TheCharNumber = TheCharNumber + 5
        TheCodeLine2 = TheCodeArray(TheCharNumber - 1).Trim
        TheLine = TheCodeLine2.Substring(TheBlank - 1, 5)

        'Now, to find the specific key within the password found above.

        If ThePassword.Length < 5 Then
            ' A name shorter than five characters makes the table key also the key for the
            ' distribution date.
            TheCode = TheKey
            GoTo SkipCode
        End If

        ' Reorders the first five characters of the name; "ABCDE" gives "CBDAE".
        TheCode = ThePassword.Chars(2) & ThePassword.Chars(1) & ThePassword.Chars(3) & ThePassword.Chars(0) & ThePassword.Chars(4)
SkipCode:
        'Now, to see if this line is within the values array...

        TheNumber = NumberFromCode(TheLine, BoxKey) + 1

        ' FindStringExact gives -1 when the code is missing, which becomes 0 after adding one. The
        ' check below treats 0 (Nothing for a Byte) as failure, but MaxNo is set first and so is
        ' left at 0 when aborting. A match at index 0 means one licence.
        MaxNo = CInt(TheNumber)
        If TheNumber = Nothing Then
            Call ShowRequest(GetText(94, 0, False), "&OK", "", "", False, 0)
            InstallAborted = True
            Try
                Me.Close()
                Application.Exit()
            Catch ex As Exception ' in case it was closed already...
            End Try
            Exit Sub
        End If

        School = ThePassword
        ' Message 3 takes the licensee name in place of "$" and the computer count in place of
        ' "£".
        KeyLine = GetText(3, 0, False) 'License to be used by $
        KeyLine = KeyLine.Replace("$", School)
        KeyLine = KeyLine.Replace("£", TheNumber)
        Label_Details.Text = KeyLine


        ' Twenty-two elements means an element at index 21 holds the encrypted distribution date.
        ' That date is decrypted with TheCode from above.
        If TheCodeArray.Length = 22 Then 'there is a distribution date
            DistributionLicense = True
            Dim DistributionStub As String
            Dim DistributionPassword As String
            Dim DistributionLong As Long
            Dim DistributionDate As Date
            DistributionPassword = TheCodeArray(21).Trim

            DistributionPassword = psDecrypt(DistributionPassword, TheCode)
            DistributionLong = CLng(DistributionPassword)
            DistributionDate = Date.FromFileTime(DistributionLong)
            DistributionStub = DistributionDate.ToString
            ' Drops the last three characters of the culture-formatted date text before showing
            ' it.
            DistributionStub = DistributionStub.Substring(0, DistributionStub.Length - 3)

            Dim CurrentDate As Date = Date.Now
            Dim CompResult As Integer
            CompResult = DateTime.Compare(CurrentDate, DistributionDate)

            ' Label_Distribution is only filled when today is earlier than the distribution date
            ' and DisplayResult is True; otherwise it is left unchanged.
            If CompResult < 0 Then
                'Version update is available for download
                If DisplayResult Then
                    Label_Distribution.Text = GetText(4, 0, False) & " " & DistributionStub
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' Two characters select each of tables 1 to 3, and any other character selects table 4. The
    ''' return type is Object, and callers convert it to Byte.
    ''' </summary>
    Private Function BoxKeyFromBoxChar(ByVal BoxChar As Char)

        Dim BoxNumber As Byte

        If BoxChar = "8" Or BoxChar = "H" Then
            BoxNumber = 1
        ElseIf BoxChar = "6" Or BoxChar = "L" Then
            BoxNumber = 2
        ElseIf BoxChar = "2" Or BoxChar = "P" Then
            BoxNumber = 3
        Else
            BoxNumber = 4
        End If

        Return BoxNumber

    End Function

    ''' <summary>
    ''' Maps every upper-case letter and digit to a value from 1 to 12, three characters per value.
    ''' Any other character, including lower-case letters, leaves 0. An index past the end of the
    ''' line throws.
    ''' </summary>
    Public Function GetValueFromCharInLine(ByVal TheLine As String, ByVal TheKeyChar As Byte)


        Dim TheChar As Char
        TheChar = TheLine.Chars(TheKeyChar)

        Dim CharValue As Byte

        If TheChar = "C" Or TheChar = "L" Or TheChar = "O" Then
            CharValue = 1
        ElseIf TheChar = "F" Or TheChar = "H" Or TheChar = "E" Then
            CharValue = 2
        ElseIf TheChar = "M" Or TheChar = "0" Or TheChar = "4" Then
            CharValue = 3
        ElseIf TheChar = "S" Or TheChar = "7" Or TheChar = "X" Then
            CharValue = 4
        ElseIf TheChar = "N" Or TheChar = "B" Or TheChar = "3" Then
            CharValue = 5
        ElseIf TheChar = "5" Or TheChar = "Q" Or TheChar = "9" Then
            CharValue = 6
        ElseIf TheChar = "D" Or TheChar = "U" Or TheChar = "8" Then
            CharValue = 7
        ElseIf TheChar = "1" Or TheChar = "Y" Or TheChar = "6" Then
            CharValue = 8
        ElseIf TheChar = "2" Or TheChar = "Z" Or TheChar = "G" Then
            CharValue = 9
        ElseIf TheChar = "A" Or TheChar = "I" Or TheChar = "W" Then
            CharValue = 10
        ElseIf TheChar = "J" Or TheChar = "V" Or TheChar = "T" Then
            CharValue = 11
        ElseIf TheChar = "P" Or TheChar = "K" Or TheChar = "R" Then
            CharValue = 12
        End If

        Return CharValue

    End Function

    ''' <summary>
    ''' Box 1 uses ListBox4, 2 uses ListBox3, 3 uses ListBox1 and any other value uses ListBox2.
    ''' CodeFromNumber uses the same mapping, so the two are inverse lookups. FindStringExact
    ''' ignores case and returns -1 when nothing matches.
    ''' </summary>
    Private Function NumberFromCode(ByVal TheCode As String, ByVal BoxKey As Byte)

        Dim TheNumber As Integer

        If BoxKey = 1 Then
            TheNumber = ListBox4.FindStringExact(TheCode)
        ElseIf BoxKey = 2 Then
            TheNumber = ListBox3.FindStringExact(TheCode)
        ElseIf BoxKey = 3 Then
            TheNumber = ListBox1.FindStringExact(TheCode)
        Else
            TheNumber = ListBox2.FindStringExact(TheCode)
        End If

        Return TheNumber

    End Function

    ''' <summary>
    ''' Items(TheNumber) throws when the index is outside the chosen table.
    ''' </summary>
    Private Function CodeFromNumber(ByVal TheNumber As Integer, ByVal BoxKey As Byte)

        Dim TheCode As String

        If BoxKey = 1 Then
            TheCode = CStr(ListBox4.Items(TheNumber))
        ElseIf BoxKey = 2 Then
            TheCode = CStr(ListBox3.Items(TheNumber))
        ElseIf BoxKey = 3 Then
            TheCode = CStr(ListBox1.Items(TheNumber))
        Else
            TheCode = CStr(ListBox2.Items(TheNumber))
        End If

        Return TheCode

    End Function


    ''' <summary>
    ''' Every part of the splash screen shares this handler. It disposes the splash panels, and it
    ''' starts the update worker only when saverep has been set. NewYear runs in either case.
    ''' </summary>
    Private Sub ClickToStart_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Panel_Splash_Shadow.Click, Panel_Splash.Click, Label_ClickToStart.Click, Label_Title.Click, Label_Details.Click, Label_Distribution.Click

        Panel_Splash_Shadow.Dispose()
        Panel_Splash.Dispose()
        Me.Cursor = Cursors.Default
        Me.Update()

        If saverep = Nothing Then
        Else
            BackgroundWorker_Update.RunWorkerAsync()
        End If

        NewYear()

    End Sub

    ''' <summary>
    ''' Walks back from the end of the startup path to the last backslash and returns the text after
    ''' it; "C:\Apps\Tool" gives "Tool". A path with no backslash would run the index below zero and
    ''' throw.
    ''' </summary>
    Private Function GetFolderName()

        Dim MyText As String
        MyText = Application.StartupPath

        Dim MyCounter As Integer
        MyCounter = MyText.Length - 1

        Dim LetterCount As Integer
        While MyText.Chars(MyCounter) <> "\"
            LetterCount = LetterCount + 1
            MyCounter = MyCounter - 1
        End While

        MyText = MyText.Substring(MyCounter + 1, LetterCount)

        Return MyText

    End Function

    ''' <summary>
    ''' Rebuilds the computer list within the licence limit. Every listed computer folder is deleted
    ''' permanently before the dialog opens. The names come up all preselected, and only the names
    ''' the user keeps are created again afterwards. Old *cli files in saverep are also removed.
    ''' </summary>
    Private Sub RemoveDirectories()
        Dim UserProfile As String
        Dim MyUser As String
        Dim SearchSaverep() As String
        SearchSaverep = Directory.GetDirectories(saverep & "machines")

        If System.IO.File.Exists(saverep & "computers.dat") Then
            MyUser = ReadThisFile(saverep & "computers.dat", False)
            MyUser = MyUser.Trim
            ' Passing vbCrLf where a Char is expected uses only its first character (CR), so later
            ' entries keep a leading LF; the Trim calls below remove it.
            SearchSaverep = MyUser.Split(vbCrLf)
            Dim PreviousDirectory() As String
            PreviousDirectory = Directory.GetDirectories(saverep & "machines")
            ' When more folders exist on disk than computers.dat lists, the disk listing is used
            ' and written back. Otherwise the file's list is kept, even if it names folders that
            ' are gone; the Exists check below skips those.
            If PreviousDirectory.Length > SearchSaverep.Length Then
                Dim NewBuilder As New System.Text.StringBuilder
                SearchSaverep = Directory.GetDirectories(saverep & "machines")
                Call MakeComputerListFile(SearchSaverep)
            End If
        Else
            Call MakeComputerListFile(SearchSaverep)
        End If

        Dim SearchClifile() As String
        ' Matches files in the top level of saverep whose names end in "cli".
        SearchClifile = Directory.GetFiles(saverep, "*cli") 'remove old files.

        Dim ClifileCounter As Integer
        For ClifileCounter = 0 To SearchClifile.Length - 1
            IO.File.Delete(SearchClifile(ClifileCounter).Trim)
        Next
        Dim Counter As Integer

        For Counter = 0 To SearchSaverep.Length - 1
            UserProfile = SearchSaverep(Counter).Trim
            If System.IO.Directory.Exists(UserProfile) Then
                My.Computer.FileSystem.DeleteDirectory(UserProfile, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
        Next

        UserSelectList.ListBox_UserSelect.Items.Clear() 'This is the listbox that gets displayed
        ListBox_Sorter.Items.Clear() 'This is the listbox that gets added items in the loop...

        For Counter = 0 To SearchSaverep.Length - 1
            UserProfile = SearchSaverep(Counter).Trim
            MyUser = System.IO.Path.GetFileName(UserProfile)
            ListBox_Sorter.Items.Add(MyUser)

        Next

        Dim AdderCount As Integer

        For AdderCount = 0 To ListBox_Sorter.Items.Count - 1
            UserSelectList.ListBox_UserSelect.Items.Add(ListBox_Sorter.Items(AdderCount))
            ' Every name starts selected, so closing the dialog without changes keeps all
            ' computers.
            UserSelectList.ListBox_UserSelect.SetSelected(AdderCount, True)
        Next

        ListBox_Sorter.Items.Clear()

        UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
        UserSelectList.ListBox_UserSelect.Height = ScaleUp(580, True)
        UserSelectList.Height = ScaleUp(605, True)
        UserSelectList.Text = GetText(132, 0, False)
        UserSelectList.DeleteComputer = True
        Dim MessageString As String
        MessageString = GetText(95, 0, False)
        MessageString = MessageString.Replace("$", CStr(MaxNo))
        UserSelectList.TextBox_Request.Text = MessageString
        UserSelectList.ShowDialog()

        If ListBox_Sorter.Items.Count > 0 Then
            Dim SortCounter As Integer
            Dim ComputerID As String
            For SortCounter = 0 To ListBox_Sorter.Items.Count - 1
                ComputerID = CStr(ListBox_Sorter.Items(SortCounter))
                ' Each folder is followed by a half-second pause, so recreating 10 computers takes
                ' about five seconds.
                Directory.CreateDirectory(saverep & "machines\" & ComputerID)
                Sleep(500)
            Next

            'Also, we should change the <Status> entry in Branelio.ini to "NewList"
            Dim MFCini As IniFile
            ' Setting Status to "NewList" in the ini file beside the executable marks that the
            ' computer list has changed.
            MFCini = New IniFile(Application.StartupPath & "\Branelio.ini")
            MFCini.WriteString("Settings", "Status", "NewList")
            ' Example: with MaxNo 10 and 7 computers kept, message 97 reports 3 places left.
            If ListBox_Sorter.Items.Count = MaxNo Then
                MessageString = GetText(96, 0, False)
                Call ShowRequest(MessageString, "&OK", "", "", False, 0)
            Else
                MessageString = GetText(97, 0, False)
                MessageString = MessageString.Replace("$", CStr(MaxNo - ListBox_Sorter.Items.Count))
                Call ShowRequest(MessageString, "&OK", "", "", False, 0)
            End If
            ' computers.dat is removed only when at least one computer was kept; if none were
            ' kept, the old list stays.
            IO.File.Delete(saverep & "computers.dat")
            ListBox_Sorter.Items.Clear()
        Else
            Call ShowRequest(GetText(98, 0, False), "&OK", "", "", False, 0)
        End If

    End Sub

    ''' <summary>
    ''' Writes one full folder path per line to computers.dat. The text is trimmed, so an empty
    ''' array gives an empty file. RemoveDirectories reads this file back on its next run.
    ''' </summary>
    Private Sub MakeComputerListFile(ByVal TheDirectories() As String)

        Dim ComputerID As String

        Dim Builder As New System.Text.StringBuilder

        For Counter = 0 To TheDirectories.Length - 1
            ComputerID = TheDirectories(Counter)
            Builder.AppendLine(ComputerID)
        Next
        Dim ListString As String
        ListString = Builder.ToString
        Call WriteThisFile(saverep & "computers.dat", ListString.Trim, False)
    End Sub
    Private Sub Button_NewKey_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_NewKey.Click
        Call InstallKey(False)
        End Sub

    Private Sub LinkLabel1_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles LinkLabel_MasterSetup.LinkClicked
        '*********************************************
        'STEP #3: Playing the BRANELIO tutorial
        '*********************************************
        Exercise_Viewer.Width = ScaleUp(740, False)
        Exercise_Viewer.Text = GetText(134, 0, False)
        Exercise_Viewer.Panel_Computers.Show()
        Exercise_Viewer.ShowDialog()
    End Sub

    ''' <summary>
    ''' Lists the existing computer folders by name. Here the names the user picks are deleted
    ''' permanently, which is the opposite of RemoveDirectories, where picked names are kept.
    ''' </summary>
    Private Sub Button_RemoveComputer_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_RemoveComputer.Click
        Dim SearchSaverep() As String
        SearchSaverep = Directory.GetDirectories(saverep & "machines")
        Dim UserProfile As String
        ListBox_Sorter.Items.Clear()
        UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
        For Counter = 0 To SearchSaverep.Length - 1 'This is merely to reload the listbox_sorter
            UserProfile = SearchSaverep(Counter)
            UserProfile = System.IO.Path.GetFileName(UserProfile) 'this is the last name used for identity.
            UserSelectList.ListBox_UserSelect.Items.Add(UserProfile)
        Next
        UserSelectList.Text = Nothing
        UserSelectList.DeleteComputer = True
        UserSelectList.TextBox_Request.Text = GetText(129, 0, False)
        UserSelectList.ShowDialog()

        If ListBox_Sorter.Items.Count > 0 Then
            Dim SortCounter As Integer
            Dim ComputerID As String
            Dim Directory2Delete As String
            For SortCounter = 0 To ListBox_Sorter.Items.Count - 1
                ComputerID = CStr(ListBox_Sorter.Items(SortCounter))
                Directory2Delete = saverep & "machines\" & ComputerID
                My.Computer.FileSystem.DeleteDirectory(Directory2Delete, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            Next
            ListBox_Sorter.Items.Clear()
        End If
    End Sub
End Class
