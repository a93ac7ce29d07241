Imports System.IO
Imports System.Net
Imports System.Text
Imports System.Threading
Imports ManagedWinapi
Imports NAudio.Wave

Partial Public Class Start
    Inherits System.Windows.Forms.Form


#Region "Licence"
    ''' <summary>
    ''' Reads the licence file and checks it before the program goes on. Any failure shows text 527
    ''' and closes the form. On success it fills School, MaxNo and the details label, and sets
    ''' DistributionOK only while a dated licence has not run out. Lines are read by index and
    ''' decoded with the helpers below.
    ''' </summary>
    Private Sub ReadLicense()
        Label_Title.Text = GetText(526, 0, False)
        'Lecture du fichier de licence
        Dim TheLicence As String = ReadThisFile(saverep & "branelio.cle")
        ' ReadThisFile's result is compared with Nothing, and in VB an empty string also equals
        ' Nothing, so an empty licence file stops here too.
        If TheLicence = Nothing Then
            ShowRequest(GetText(527, 0, False), "&OK", "", "", False, 0)
            Me.Close()
            Exit Sub
        End If

        ' Splitting on CR and LF separately while dropping empty entries means indexes count only
        ' non-blank lines. A blank line anywhere in the file therefore shifts every later index.
        Dim LicenceLines() As String = TheLicence.Split(vbCrLf.ToCharArray(), _
                               StringSplitOptions.RemoveEmptyEntries)       'please note that this keeps everything but the CRLF
        Dim ValueLine As String = LicenceLines(2).Trim
        Dim KeysLine As String = LicenceLines(1).Trim

        ' The fourth character of the key line picks which of the four list boxes serves as the
        ' code table for the whole file.
        Dim BoxChar As Char = KeysLine.Chars(3)
        Dim BoxKey As Byte = BoxKeyFromBoxChar(BoxChar)

        Dim LicensedSchool As String
        Dim Cipher As String
        Dim DistributorLine As String

        ' Both values come from fixed positions in the value line (zero-based 7 and 5). Each is 1
        ' to 12, or 0 for a character outside GetValueFromCharInLine's groups.
        Dim ValueCharForCipher As Byte = GetValueFromCharInLine(ValueLine, 7)
        Dim ValueCharForDistributor As Byte = GetValueFromCharInLine(ValueLine, 5)

        ' The twenty-first non-blank line holds the encrypted school name. Its key is entry 6 of
        ' the chosen list box.
        LicensedSchool = LicenceLines(20).Trim
        Cipher = CodeFromNumber(6, BoxKey)
        LicensedSchool = psDecrypt(LicensedSchool, Cipher)
        If LicensedSchool = "0" Then
            ShowRequest(GetText(527, 0, False), "&OK", "", "", False, 0)
            Me.Close()
            Exit Sub
        End If

        ValueCharForCipher = ValueCharForCipher + 5

        DistributorLine = LicenceLines(ValueCharForCipher - 1).Trim
        Dim DistributorCode As String
        ' The five-character distributor code starts at position value − 1 of that line. The value
        ' must be at least 1, and the line must have room for five characters after it.
        DistributorCode = DistributorLine.Substring(ValueCharForDistributor - 1, 5)

        Dim vCipher As String
        ' For names of five or more characters, the key for the date is the first five characters
        ' reordered as 2, 1, 3, 0, 4. For example, "ABCDE" gives "CBDAE". Shorter names reuse the
        ' school cipher.
        If LicensedSchool.Length < 5 Then
            vCipher = Cipher
        Else
            vCipher = LicensedSchool.Chars(2) & LicensedSchool.Chars(1) & LicensedSchool.Chars(3) & LicensedSchool.Chars(0) & LicensedSchool.Chars(4)
        End If

        ' FindStringExact returns −1 when the code is not in the table, so MaxNumber becomes 0 and
        ' the else branch rejects the licence. A code found at index n allows n + 1.
        Dim MaxNumber As Byte = NumberFromCode(DistributorCode, BoxKey) + 1
        MaxNo = MaxNumber
        If MaxNumber <> 0 Then
            School = LicensedSchool

            Label_Details.Text = GetText(528, 0, False) & " " & LicensedSchool & " " & GetText(529, 0, False) & " " & MaxNumber & " " & GetText(530, 0, False) & "."

            Dim vDate As DateTime
            ' Only a file with exactly 22 non-blank lines carries a due date. With any other
            ' count, no date is checked and DistributionOK is left as it was.
            If LicenceLines.Length = 22 Then
                ' en cours de validité
                Dim DueDate As String
                Dim vNow As DateTime
                DueDate = LicenceLines(21).Trim
                DueDate = psDecrypt(DueDate, vCipher)
                Dim DueDateInTicks As Long = CLng(DueDate)
                ' The decrypted number is read as a Windows file time (100-nanosecond ticks since
                ' 1601 UTC) and converted to local time.
                vDate = DateTime.FromFileTime(DueDateInTicks)
                DueDate = vDate.ToString
                ' Dropping the last three characters removes ":ss" under culture formats that end
                ' in seconds. For example, "…12:30:45" becomes "…12:30".
                DueDate = DueDate.Substring(0, DueDate.Length - 3)
                vNow = DateTime.Now
                Dim vReturnValue As Integer
                ' A negative result means now is before the due date. Only then is distribution
                ' enabled and the date shown.
                vReturnValue = DateTime.Compare(vNow, vDate)
                If vReturnValue < 0 Then
                    DistributionOK = True
                    ' pas dépassée
                    Label_Distribution.Text = GetText(531, 0, False) & " " & DueDate
                ElseIf vReturnValue = 0 Then
                    ' égale à la date
                Else
                    ' dépassée
                    ' licence périmée
                End If
            End If

        Else
            ShowRequest(GetText(527, 0, False), "&OK", "", "", False, 0)
            Me.Close()
        End If
    End Sub

    ''' <summary>
    ''' Maps the key character to 1, 2 or 3 through three pairs of characters. Any other character
    ''' gives 4, so the result is always 1 to 4. The comparison is case-sensitive.
    ''' </summary>
    Private Function BoxKeyFromBoxChar(BoxChar As Char)
        Dim BoxKey As Byte
        If BoxChar = "8" Or BoxChar = "H" Then
            BoxKey = 1
        ElseIf BoxChar = "6" Or BoxChar = "L" Then
            BoxKey = 2
        ElseIf BoxChar = "2" Or BoxChar = "P" Then
            BoxKey = 3
        Else
            BoxKey = 4
        End If

        Return BoxKey

    End Function

    ''' <summary>
    ''' Reads the character at zero-based index TheKeyChar and returns the group (1 to 12) it
    ''' belongs to. It returns 0 when the character is in no group, and throws when the line is too
    ''' short.
    ''' </summary>
    Public Function GetValueFromCharInLine(TheLine As String, TheKeyChar As Byte)
        Dim KeyChar As Char = TheLine.Chars(TheKeyChar)
        Dim KeyValue As Byte
        If KeyChar = "C" Or KeyChar = "L" Or KeyChar = "O" Then
            KeyValue = 1
        ElseIf KeyChar = "F" Or KeyChar = "H" Or KeyChar = "E" Then
            KeyValue = 2
        ElseIf KeyChar = "M" Or KeyChar = "0" Or KeyChar = "4" Then
            KeyValue = 3
        ElseIf KeyChar = "S" Or KeyChar = "7" Or KeyChar = "X" Then
            KeyValue = 4
        ElseIf KeyChar = "N" Or KeyChar = "B" Or KeyChar = "3" Then
            KeyValue = 5
        ElseIf KeyChar = "5" Or KeyChar = "Q" Or KeyChar = "9" Then
            KeyValue = 6
        ElseIf KeyChar = "D" Or KeyChar = "U" Or KeyChar = "8" Then
            KeyValue = 7
        ElseIf KeyChar = "1" Or KeyChar = "Y" Or KeyChar = "6" Then
            KeyValue = 8
        ElseIf KeyChar = "2" Or KeyChar = "Z" Or KeyChar = "G" Then
            KeyValue = 9
        ElseIf KeyChar = "A" Or KeyChar = "I" Or KeyChar = "W" Then
            KeyValue = 10
        ElseIf KeyChar = "J" Or KeyChar = "V" Or KeyChar = "T" Then
            KeyValue = 11
        ElseIf KeyChar = "P" Or KeyChar = "K" Or KeyChar = "R" Then
            KeyValue = 12
        End If

        Return KeyValue

    End Function

    ''' <summary>
    ''' Uses the same key-to-list-box mapping as CodeFromNumber, so the two are inverses.
    ''' CodeFromNumber(NumberFromCode(c, k), k) returns c whenever c is found.
    ''' </summary>
    Private Function NumberFromCode(TheCode As String, BoxKey As Byte)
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

    Private Function CodeFromNumber(TheNumber As Integer, BoxKey As Byte)
        Dim TheCode As String
        If BoxKey = 1 Then
            ' Items(TheNumber) throws when the index is past the end of the chosen list.
            TheCode = ListBox4.Items(TheNumber)
        ElseIf BoxKey = 2 Then
            TheCode = ListBox3.Items(TheNumber)
        ElseIf BoxKey = 3 Then
            TheCode = ListBox1.Items(TheNumber)
        Else
            TheCode = ListBox2.Items(TheNumber)
        End If

        Return TheCode

    End Function

    ''' <summary>
    ''' Installs the "recording only" exercise for one language. Its folder name is chosen by
    ''' language, with any unlisted language getting the English name.
    ''' </summary>
    Private Sub CopyRecordingOnly(Language As String)
        Dim RecordedOnlyName As String
        Dim RecordOnlyFileName As String
        Dim RecordOnlyDestinationFileName As String
        Dim theline As String
        Dim Destination As String

        If Language = "FRANÇAIS" Then
            RecordedOnlyName = "Enregistrement seul"
        ElseIf Language = "ITALIANO" Then
            RecordedOnlyName = "Registrazione sola"
        ElseIf Language = "ESPAÑOL" Then
            RecordedOnlyName = "Grabación sola"
        ElseIf Language = "DEUTSCH" Then
            RecordedOnlyName = "Nur Aufnahme"
        Else
            RecordedOnlyName = "Recording only"
        End If

        RecordOnlyFileName = Application.StartupPath & "\Recording_only\" & RecordedOnlyName & ".jrd"
        RecordOnlyDestinationFileName = saverep & Language & "\teachers\COMMON_RESOURCES\" & RecordedOnlyName & "\" & RecordedOnlyName & ".jrd"

        ' An existing folder is taken to mean the exercise is already installed, so this runs once
        ' per language. A folder left incomplete is not refilled.
        If System.IO.Directory.Exists(saverep & Language & "\teachers\COMMON_RESOURCES\" & RecordedOnlyName) Then
            Exit Sub
        Else
            System.IO.Directory.CreateDirectory(saverep & Language & "\teachers\COMMON_RESOURCES\" & RecordedOnlyName)
            System.IO.File.Copy(RecordOnlyFileName, RecordOnlyDestinationFileName, True)
            ' copie de l'image
            Destination = Application.StartupPath & "\Recording_only\Micro.jpg"
            System.IO.File.Copy(Destination, saverep & Language & "\teachers\COMMON_RESOURCES\" & RecordedOnlyName & "\Micro.jpg", True)
            System.IO.File.SetAttributes(saverep & Language & "\teachers\COMMON_RESOURCES\" & RecordedOnlyName & "\Micro.jpg", System.IO.FileAttributes.ReadOnly)
            ' on rédige le fichier mdc et on le met en lecture seule
            theline = "COMMON_RESOURCES\" & RecordedOnlyName & "\" & RecordedOnlyName & ".jrd" & vbCrLf & "COMMON_RESOURCES\" & RecordedOnlyName & "\"
            WriteThisFile(saverep & Language & "\" & RecordedOnlyName & ".mdc", theline, False)
            System.IO.File.SetAttributes(saverep & Language & "\" & RecordedOnlyName & ".mdc", System.IO.FileAttributes.ReadOnly)
            WriteThisFile(saverep & Language & "\teachers\COMMON_RESOURCES\" & RecordedOnlyName & "\" & RecordedOnlyName & ".mdc", theline, False)
        End If

    End Sub
#End Region

#Region "Micro Functions"
    ''' <summary>
    ''' Returns the index of the first recording device whose product name matches exactly, or −1
    ''' when none does. Windows caps these names at 31 characters, so a longer name never matches.
    ''' </summary>
    Private Function InputIDFromName(Name As String)
        Dim NameIsOK As Boolean
        Dim InputID As Integer
        InputID = -1
        For i As Integer = 0 To WaveIn.DeviceCount - 1
            If Name = WaveIn.GetCapabilities(i).ProductName Then
                NameIsOK = True
                InputID = i
                Exit For
            End If
        Next
        If Not NameIsOK Then
            InputID = -1
        End If
        WaveIn.Dispose()
        Return InputID
    End Function
#End Region

#Region "General Functions"
    Private Sub Start_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' Refresh repaints the form and its children at once, instead of waiting for the next
        ' paint message.
        Me.Refresh()
    End Sub

    Private Sub Button_Quit_Click(sender As Object, e As EventArgs) Handles Button_Quit.Click
        Me.Close()
    End Sub

    Private Sub Button_Back_Click(sender As Object, e As EventArgs) Handles Button_Back.Click
        GetSubjects(False)
        Timer_Label_Click.Start()
    End Sub

    ''' <summary>
    ''' Kills every running process with the starter's name. An exception from Kill, such as for a
    ''' process that has already exited, is not caught here.
    ''' </summary>
    Private Sub KillStarter()
        Dim procByName As System.Diagnostics.Process() = System.Diagnostics.Process.GetProcessesByName("IxdaNo_Starter2")
        Dim p As System.Diagnostics.Process

        For Each p In procByName
            p.Kill()
        Next
    End Sub

#End Region

#Region "Update Functions"

    ''' <summary>
    ''' Runs on the worker thread and only sets the two update flags, which RunWorkerCompleted reads
    ''' on the UI thread. Any exception, including network failure or an empty reply, is swallowed.
    ''' In that case the temporary file may be left behind.
    ''' </summary>
    Private Sub BackgroundWorker_Updates_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker_Updates.DoWork
        Dim NewVersion As String
        Dim OldVersion As String

        Try
            ' Read OldVersion Number
            Dim theini As IxdaNo.Module1.IniFile = New IniFile(Application.StartupPath & "\update.ini")

            ' Read New Version
            Dim HTML As String
            HTML = ""
            Dim rq As HttpWebRequest = DirectCast(WebRequest.Create("https://updates.example/update/teacher/framework452/update.txt"), HttpWebRequest)
            ' GET THE RESPONSE.
            Dim rp As HttpWebResponse = DirectCast(rq.GetResponse(), HttpWebResponse)
            ' READ HTML.
            Using reader As New StreamReader(rp.GetResponseStream())
                ' Each line read replaces HTML, so only the last line of the reply is kept as the
                ' published version.
                Do While Not reader.Peek() < 0
                    HTML = reader.ReadLine()
                Loop
            End Using

            OldVersion = theini.GetString("Release", "CurrentNo", Nothing)

            ' -------------------------------------------------------------
            NewVersion = HTML.Chars(0)
            If OldVersion = Nothing Then
                OldVersion = NewVersion & ".0.1.0"
            Else
                OldVersion = NewVersion & OldVersion.Substring(1, OldVersion.Length - 1)
            End If

            If OldVersion <> HTML Then
                TeacherUpdateAvailable = True
            End If
            ' -------------------------------------------------------------
            ' Idem check mdcs
            My.Computer.Network.DownloadFile("https://updates.example/update/student/framework452/update.txt", saverep & "TempText.txt")

            Dim SourceStreamReader As StreamReader = New StreamReader(saverep & "TempText.txt")
            HTML = SourceStreamReader.ReadToEnd.TrimEnd()
            SourceStreamReader.Close()

            NewVersion = HTML.Chars(0)

            ' compare
            Dim FileExists As Boolean
            Dim VersionsFile As IxdaNo.Module1.IniFile = New Module1.IniFile(saverep & "Versions.ini")
            If System.IO.File.Exists(saverep & "Versions.ini") Then
                OldVersion = VersionsFile.GetString("Versions", "MDCS", Nothing)
                If OldVersion = Nothing Then
                    OldVersion = NewVersion & ".0.1.0"
                Else
                    OldVersion = NewVersion & OldVersion.Substring(1, OldVersion.Length - 1)
                End If
            Else
                ' This flag is set only when Versions.ini is absent, and in that case no student
                ' update is reported.
                FileExists = True
            End If
            If Not FileExists And OldVersion <> HTML Then
                StudentUpdateAvailable = True
            End If

            System.IO.File.Delete(saverep & "TempText.txt")
        Catch ex As Exception
        End Try

    End Sub

    ''' <summary>
    ''' Each flag is cleared as it is shown, so each message appears once per check. Text 571 is
    ''' reworded to name the teacher or student edition. With no button captions given, the request
    ''' box shows a single OK button.
    ''' </summary>
    Private Sub BackgroundWorker_Updates_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorker_Updates.RunWorkerCompleted
        ' inform user of available update
        Dim message As String

        If TeacherUpdateAvailable Then
            TeacherUpdateAvailable = False
            message = GetText(571, 0, False)
            message = message.Replace("Médiacours", "Médiacours Teacher")
            message = message.Replace("branelio", "ixdano")
            ShowRequest(message, "", "", "", False, 0)
        End If

        If StudentUpdateAvailable Then
            StudentUpdateAvailable = False
            message = GetText(571, 0, False)
            message = message.Replace("Médiacours", "Médiacours Student")
            message = message.Replace("branelio", "branelio_student")
            ShowRequest(message & vbCrLf & "(" & GetText(571, 1, False) & ")", "", "", "", False, 0)
        End If

    End Sub

#End Region

#Region "Progress Bar"

    ''' <summary>
    ''' Each tick shows the first hidden block, in order from 1 to 10. The tick after all ten are
    ''' visible hides them all, so the cycle is eleven ticks long. Update paints at once, because
    ''' the UI thread may be busy between ticks.
    ''' </summary>
    Private Sub Progress()
        If block1.Visible = False Then
            block1.Show()
            Me.Update()
        ElseIf block2.Visible = False Then
            block2.Show()
            Me.Update()
        ElseIf block3.Visible = False Then
            block3.Show()
            Me.Update()
        ElseIf block4.Visible = False Then
            block4.Show()
            Me.Update()
        ElseIf block5.Visible = False Then
            block5.Show()
            Me.Update()
        ElseIf block6.Visible = False Then
            block6.Show()
            Me.Update()
        ElseIf block7.Visible = False Then
            block7.Show()
            Me.Update()
        ElseIf block8.Visible = False Then
            block8.Show()
            Me.Update()
        ElseIf block9.Visible = False Then
            block9.Show()
            Me.Update()
        ElseIf block10.Visible = False Then
            block10.Show()
            Me.Update()
        Else
            block1.Hide()
            block2.Hide()
            block3.Hide()
            block4.Hide()
            block5.Hide()
            block6.Hide()
            block7.Hide()
            block8.Hide()
            block9.Hide()
            block10.Hide()
            Me.Update()
        End If
    End Sub

    ''' <summary>
    ''' Stops the timer before hiding the blocks so that a pending tick cannot show one again.
    ''' </summary>
    Private Sub EndProgress()
        Timer_Progress.Stop()
        block1.Hide()
        block2.Hide()
        block3.Hide()
        block4.Hide()
        block5.Hide()
        block6.Hide()
        block7.Hide()
        block8.Hide()
        block9.Hide()
        block10.Hide()
    End Sub

    Private Sub Timer_Progress_Tick(sender As Object, e As EventArgs) Handles Timer_Progress.Tick
        Progress()
    End Sub
#End Region

#Region "Timers"
    Private Sub Timer_HideDoor_Tick(sender As Object, e As EventArgs) Handles Timer_HideDoor.Tick
        ' Stopping on the first tick makes the timer a one-shot delay before the front image is
        ' hidden.
        Timer_HideDoor.Stop()
        FrontDoor.Hide()
    End Sub

#End Region


End Class
