' Runs the start-up of the front-desk form and the steps that follow it. The Load handler scales
' the layout and reads the settings and volume INI files. It checks that the data directory, the
' key or trial, and the needed folders exist, removes stale per-machine files, writes default
' files, and then lists the subjects. The other methods compute the school-year label, roll the
' folders over to a new year, run the speech-bubble and flashing-label timers, hand over to the
' teacher console, and open a subject's folders when one is clicked. They share form-level state.
' saverep is the data directory and is joined directly to file names, so it must end with a
' separator. ComputerName names the per-machine folder, and CurrentYear must be set by
' GetCurrentYear before NewYear or ObjectResponse use it.
Imports System.Runtime.InteropServices
Imports System.IO
Imports System.Threading
Imports AxWMPLib
Imports System.Drawing
Imports System.Globalization
Imports System.Web
Imports System.Drawing.Text

Partial Public Class Start
    Inherits System.Windows.Forms.Form

    Private Sub Start_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim WinVerFromString As String
        Dim ValidDate As Boolean

        ' The busy cursor stays until the default cursor is restored at the end of a Load that
        ' runs to completion.
        Cursor = Cursors.AppStarting

        ' Load the settings data into the labels file.
        Call LoadXML()

        ' Sets scaling for the width and height of the display, scaling to 1024 x 768 sub window
        ScaleW = Me.Width / 1024
        ' The ratios compare the form to the 1024 x 768 design size. A 1280-wide form gives ScaleW
        ' = 1.25. Calls to ScaleUp pass True when a height or top is computed and False for a
        ' left.
        ScaleH = Me.Height / 768

        ' useful for testing different sized screens.
        If Screen.PrimaryScreen.Bounds.Height < 770 Then
            ' The ratios were already taken from the original size above, so this height change
            ' does not alter ScaleH.
            Me.Height = 745 - 10
        End If

        ' establish round panel width
        Panel_RoundShape.Height = ScaleUp(324, True)
        ' Setting the width from the height keeps the panel square, so the round shape has equal
        ' sides.
        Panel_RoundShape.Width = Panel_RoundShape.Height

        ' This places the panel 2 scaled units below the "click" label.
        Panel_RoundShape.Top = Label_Click.Bottom + ScaleUp(2, True)

        ' establish label Branelio position.
        Label_Branelio.Left = Panel_RoundShape.Width / 5.81818181818182

        ' establish labels System position.
        Label_System.Left = Panel_RoundShape.Width / 8.42105263157895

        ' The OS version string holds a version number, for example "Microsoft Windows NT 6.1.7601
        ' Service Pack 1".
        WinVerFromString = Environment.OSVersion.ToString

        ' The tests run in order and the first substring found wins. "6.1" gives 7, and any
        ' version not listed, such as 10.0, falls to 8. The value 5 later narrows the speech-line
        ' pick in Timer_Animation_Tick.
        If InStr(WinVerFromString, "6.0") > 0 Then
            WinVerNo = 6
        ElseIf InStr(WinVerFromString, "6.1") > 0 Then
            WinVerNo = 7
        ElseIf InStr(WinVerFromString, "6.2") > 0 Then
            WinVerNo = 8
        ElseIf InStr(WinVerFromString, "5.1") > 0 Or InStr(WinVerFromString, "5.2") > 0 Or InStr(WinVerFromString, "5.0") > 0 Then
            WinVerNo = 5
        Else
            WinVerNo = 8
        End If

        ' Find the default language of the computer.
        Dim settingsFile As New IniFile(Application.StartupPath & "\Branelio.ini")
        Dim miniFile As IniFile
        Dim DetailInfo As String

        ' In VB, comparing a String with "= Nothing" is also true for an empty string, so an empty
        ' INI value is handled as missing.
        DetailInfo = settingsFile.GetString("Settings", "DefaultLanguage", Nothing)
        If DetailInfo = Nothing Then

            ' The culture name has the form "ll-RR". Characters 3 and 4 are the region and
            ' characters 0 and 1 are the language. "en-GB" gives ENGLISH, "fr-CA" gives FRANÇAIS,
            ' and "en-US" falls to ENGLISH_US.
            DefaultLanguage = System.Globalization.CultureInfo.CurrentCulture.ToString

            If DefaultLanguage(3) & DefaultLanguage(4) = "GB" Then
                DefaultLanguage = "ENGLISH"
            ElseIf DefaultLanguage(0) & DefaultLanguage(1) = "fr" Then
                DefaultLanguage = "FRANÇAIS"
            ElseIf DefaultLanguage(0) & DefaultLanguage(1) = "it" Then
                DefaultLanguage = "ITALIANO"
            ElseIf DefaultLanguage(0) & DefaultLanguage(1) = "es" Then
                DefaultLanguage = "ESPAÑOL"
            ElseIf DefaultLanguage(0) & DefaultLanguage(1) = "de" Then
                DefaultLanguage = "DEUTSCH"
            Else
                DefaultLanguage = "ENGLISH_US"
            End If
        Else
            DefaultLanguage = DetailInfo
        End If

        ' Find the Branelio directory from the initialisation file.
        ' If not found in the initialisation file, then display a message.
        saverep = settingsFile.GetString("Settings", "Common", Nothing)
        ' Without the data directory setting, nothing later can run. The form is made invisible
        ' and then closed.
        If saverep = Nothing Then
            Call KillStarter()
            ShowRequest(GetText(100, 1, False), "&OK", "", "", False, 0)
            Me.Opacity = 0
            Me.Close()
            Exit Sub
        End If

        'If Branelio location is not found
        If Not Directory.Exists(saverep) Then
            ShowRequest(GetText(447, 0, False), "&OK", "", "", False, 0)
            Me.Close()
            Exit Sub
        End If

        ' Check the Branelio files are there
        If Not File.Exists(saverep & "grade.dat") Then
            ShowRequest(GetText(29, 1, False), "&OK", "", "", False, 0)
            Me.Close()
            Exit Sub
        End If

        Label_ClickToStart.Text = GetText(524, 0, False)

        ' If key is absent, but is present for the installation
        ' copy it to the branelio directory
        If Not File.Exists(saverep & "branelio.cle") And File.Exists(Application.StartupPath & "\branelio.cle") Then
            File.Copy(Application.StartupPath & "\branelio.cle", saverep & "branelio.cle")
            File.SetAttributes(saverep & "branelio.cle", FileAttributes.ReadOnly)
        End If

        ' Check key is present
        Dim ThisTrial As String
        ' A key file selects the licence path. Otherwise the trial result decides whether start-up
        ' goes on.
        If File.Exists(saverep & "branelio.cle") Then
            Call ReadLicense()
        Else
            ' If Branelio key is absent then check if there is a trial period active.
            Label_Details.Top = ScaleUp(160, True)

            ThisTrial = CheckExpiryDate()
            KillStarter()

            ' A result containing "Fail" or "invalid" ends start-up. Any other result is shown as
            ' the trial detail after its last three characters are cut off.
            If InStr(ThisTrial, "Fail") > 0 Then
                ShowRequest(GetText(523, 0, False), "&OK", "", "", False, 0)
                Me.Close()
                Exit Sub
            ElseIf InStr(ThisTrial, "invalid") > 0 Then
                ShowRequest(":-(", "&OK", "", "", False, 0)
                Me.Close()
                Exit Sub
            End If

            Label_Title.Text = "Médiacours - " & GetText(521, 0, False)
            ThisTrial = ThisTrial.Substring(0, ThisTrial.Length - 3)
            Label_Details.Font = Label_Title.Font
            Label_Details.TextAlign = ContentAlignment.MiddleCenter
            Label_Details.Text = GetText(522, 0, False) & " " & ThisTrial

        End If

        ' The volume INI file must have an InputVol value, or start-up stops here.
        miniFile = New IniFile(Application.StartupPath & "\MWA_vol.ini")

        DetailInfo = miniFile.GetString("Volume", "InputVol", Nothing)

        If DetailInfo = Nothing Then
            ShowRequest(GetText(525, 0, False), "&OK", "", "", False, 0)
            Me.Close()
            Exit Sub
        End If

        ' Despite its name, ValidDate marks a missing or unreadable data directory. The jump and
        ' the catch both lead to the same statement, so the computer name is read before the flag
        ' is acted on.
        Try
            If Directory.Exists(saverep) = False Then
                ValidDate = True
                GoTo InvalidDir
            End If
        Catch ex As Exception
            ValidDate = True
        End Try
InvalidDir:
        ComputerName = My.Computer.Registry.GetValue("HKEY_LOCAL_MACHINE\system\currentcontrolset\control\computername\computername", "computername", Nothing)
        ' A registry without this Windows key (Mono) still has the computer's name.
        If ComputerName = Nothing Then ComputerName = Environment.MachineName

        If ValidDate = True Then
            ShowRequest(GetText(447, 0, False), "&OK", "", "", False, 0)
            Me.Opacity = 0
            Me.Close()
            Exit Sub
        End If

        ' CreateDirectory is only called when the folder is absent, so the folders made here are
        ' kept across starts.
        If Not Directory.Exists(ProgDataFolder & "\branelio\GPUCache") Then
            Directory.CreateDirectory(ProgDataFolder & "\branelio\GPUCache")
        End If

        ' Make sure this folder exists.
        If Not Directory.Exists(saverep & "machines2") Then
            Directory.CreateDirectory(saverep & "machines2")
        End If
        ' The per-machine folder must exist before CheckOpenClassDates and the sound-file cleanup
        ' call Directory.GetFiles on it, which throws if the folder is missing.
        If Not Directory.Exists(saverep & "machines2\" & ComputerName) Then
            Directory.CreateDirectory(saverep & "machines2\" & ComputerName)
        End If

        If Not Directory.Exists(saverep & "machines") Then
            Directory.CreateDirectory(saverep & "machines")
        End If

        If Not Directory.Exists(saverep & "users") Then
            Directory.CreateDirectory(saverep & "users")
        End If

        Call CheckOpenClassDates()

        Call SetButtons()

        Timer_LoadBrowser.Start()

        Dim gradenew As String

        ' The trimmed contents of grade.dat become GradeSystem. An empty file leaves GradeSystem
        ' unchanged.
        gradenew = ReadThisFile(saverep & "grade.dat")

        If Not gradenew = Nothing Then
            gradenew = gradenew.Trim
            GradeSystem = gradenew
        End If

        ' On startup delete all WAV and MP3 files in the machines2\ComputerName files.

        Try
            ' Errors are swallowed so that a locked file cannot stop start-up. The first failing
            ' delete, however, skips the rest of the files left in that pass.
            Dim theFiles() As String
            Dim I As Integer

            theFiles = Directory.GetFiles(saverep & "machines2\" & ComputerName, "*.wav")
            For I = 0 To theFiles.Length - 1
                File.Delete(theFiles(I).Trim)
            Next

            theFiles = Directory.GetFiles(saverep & "machines2\" & ComputerName, "*.mp3")
            For I = 0 To theFiles.Length - 1
                File.Delete(theFiles(I).Trim)
            Next
        Catch ex As Exception

        End Try

        'Write the default internet and keyboard file if it is not present
        If Not File.Exists(saverep & "\internet.ini") Then
            ' The default keyboard site depends on the language found above. These values are only
            ' written when the file is absent, so an edited file is kept.
            Dim sfile As New IniFile(saverep & "\internet.ini")
            If DefaultLanguage = "FRANÇAIS" Then
                sfile.WriteString("Settings", "Site", "https://www.lexilogos.com/clavier/multilingue.htm")
            Else
                sfile.WriteString("Settings", "Site", "https://www.lexilogos.com/keyboard/index.htm")
            End If
            sfile.WriteString("Settings", "Key", "Clavier")
        End If

        ' On 32-bit Windows this folder call returns the ordinary Program Files path.
        StrProgramFilesPath = Environment.GetFolderPath(Environment.SpecialFolder.ProgramFilesX86)

        ' Create the 'common' folder if not exists

        Directory.CreateDirectory(ProgDataFolder & "/branelio/common")

        'Write the set.htm file if it is not present
        If Not File.Exists(ProgDataFolder & "/branelio/common/set.htm") Then
            ' Each embedded text resource is written only when its file is missing, so a copy
            ' edited on disk is not overwritten.
            WriteThisFile(ProgDataFolder & "/branelio/common/set.htm", My.Resources.TextFile1, False)
        End If

        'Write the 001.dat file if it is not present
        If Not File.Exists(ProgDataFolder & "/branelio/common/001.dat") Then
            WriteThisFile(ProgDataFolder & "/branelio/common/001.dat", My.Resources.TextFile2, False)
        End If

        'Write the 002.dat file if it is not present
        If Not File.Exists(ProgDataFolder & "/branelio/common/002.dat") Then
            WriteThisFile(ProgDataFolder & "/branelio/common/002.dat", My.Resources.TextFile3, False)
        End If

        ' Passing False fills the subject list without showing its panel. The splash panels are
        ' then brought in front of everything else.
        Call GetSubjects(False)

        Panel_Splash_Shadow.BringToFront()
        Panel_Splash.BringToFront()

        Cursor = Cursors.Default

        Call CheckInput()

    End Sub

    ''' <summary>
    ''' Builds a school-year label from the start month in month1.dat, or month 8 if that file is
    ''' missing. The file must hold a number. With a start month of 8, March 2024 gives 3 &lt;= 8,
    ''' so the year becomes 2023 and the label is "2023_24". September 2024 gives "2024_25". August
    ''' itself still counts as the earlier year, so the year begins in the month after startMonth. A
    ''' start month of 0 or less gives just "2024".
    ''' </summary>
    Private Sub GetCurrentYear()
        Dim thedate As Date = Date.Now
        Dim thisYear As String
        Dim startMonth As String

        thisYear = thedate.Year
        If File.Exists(saverep & "month1.dat") Then
            startMonth = ReadThisFile(saverep & "month1.dat")
            startMonth = startMonth.Trim
        Else
            startMonth = 8
        End If

        If startMonth > 0 Then
            Dim subAdd As String
            Dim thetime As Integer

            subAdd = thisYear.Substring(2, 2)

            thetime = thedate.Month

            If thetime <= startMonth Then
                thisYear = thisYear - 1
            End If

            subAdd = thisYear.Substring(2, 2)

            ' The two-digit string plus 1 is added as a number and then stored back as text. "09"
            ' gives "10", "00" gives "1", which is padded to "01", and "99" gives "100", which is
            ' cut to "00".
            subAdd = subAdd + 1

            If subAdd.Length = 1 Then
                subAdd = "0" & subAdd
            ElseIf subAdd.Length = 3 Then

                subAdd = subAdd.Substring(1, 2)

            End If
            CurrentYear = thisYear & "_" & subAdd
        Else
            CurrentYear = thisYear
        End If

    End Sub

    ''' <summary>
    ''' Rolls the data over to CurrentYear. It creates the year's folders and permanently deletes
    ''' the folders of the year given by GetLastYear, both at the top level and in each subject
    ''' listed in start.dat.
    ''' </summary>
    Private Sub NewYear()

        Dim s1 As String
        Dim ASubjects() As String
        Dim LastYear As String

        s1 = ReadThisFile(saverep & "start.dat")
        If s1 = Nothing Then
            SubjectTotal = 0
        Else
            s1 = s1.Trim
            ' start.dat is split on both CR and LF with empty entries removed, so each non-blank
            ' line counts as one subject.
            ASubjects = s1.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            SubjectTotal = ASubjects.Length
        End If

        LastYear = GetLastYear()

        ' With fewer than 7 subjects the speech-bubble animation runs. With 7 or more it is
        ' hidden.
        If SubjectTotal < 7 Then
            Timer_Animation.Start()
        Else
            Button_Animation.Hide()
            Speech.Hide()
        End If

        If Not Directory.Exists(saverep & CurrentYear) Then
            ShowRequest(GetText(30, 1, False) & " " & GetText(279, 0, False), "", "", "", False, 0)
            Directory.CreateDirectory(saverep & CurrentYear)
            Directory.CreateDirectory(saverep & CurrentYear & "\classes")
        End If

        Cursor = Cursors.WaitCursor

        ' Delete last year's folder.

        If Directory.Exists(saverep & LastYear) Then
            My.Computer.FileSystem.DeleteDirectory(saverep & LastYear, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
        End If

        ' Only for multiple subject teachers
        If SubjectTotal > 0 Then
            Dim I As Integer
            Dim subject As String

            For I = 0 To ASubjects.Length - 1
                subject = ASubjects(I).Trim
                If Not Directory.Exists(saverep & subject & "\" & CurrentYear) Then
                    Directory.CreateDirectory(saverep & subject & "\" & CurrentYear)
                    Directory.CreateDirectory(saverep & subject & "\" & CurrentYear & "\classes")
                End If
                If Directory.Exists(saverep & subject & "\" & LastYear) Then
                    My.Computer.FileSystem.DeleteDirectory(saverep & subject & "\" & LastYear, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
                End If
            Next
        End If

        Cursor = Cursors.Default

    End Sub

    ''' <summary>
    ''' Removes .ope and .opc files in this machine's folder whose last write is 50 minutes old or
    ''' older, together with the .ftp file that has the same base name. A file written at 10:00 is
    ''' deleted from 10:50 on, because Compare returns 0 at exactly 10:50.
    ''' </summary>
    Private Sub CheckOpenClassDates()

        Dim s1, s2 As String
        Dim dtFileLastModified As Date
        Dim dtCurrentDate As Date

        Dim theFiles() As String
        ' Delete any *.ope files older than 50 minutes.
        theFiles = Directory.GetFiles(saverep & "machines2\" & ComputerName & "\", "*.ope")
        For I As Integer = 0 To theFiles.Length - 1
            s1 = theFiles(I).Trim
            s2 = s1
            s2 = Path.GetFileNameWithoutExtension(s2)
            s2 = s2 & ".ftp"
            s2 = saverep & "machines2\" & ComputerName & "\" & s2

            dtFileLastModified = File.GetLastWriteTime(s1)
            dtCurrentDate = Date.Now
            dtFileLastModified = dtFileLastModified.AddMinutes(50)
            Select Case DateTime.Compare(dtFileLastModified, dtCurrentDate)
                Case Is < 0, 0
                    ' The attributes are reset first because File.Delete throws on a read-only
                    ' file.
                    File.SetAttributes(s1, FileAttributes.Normal)
                    File.Delete(s1)
                    If File.Exists(s2) Then
                        File.SetAttributes(s2, FileAttributes.Normal)
                        File.Delete(s2)
                    End If
            End Select
        Next

        ' Delete any *.opc files older than 50 minutes.
        theFiles = Directory.GetFiles(saverep & "machines2\" & ComputerName & "\", "*.opc")
        For I As Integer = 0 To theFiles.Length - 1
            s1 = theFiles(I).Trim
            s2 = s1
            s2 = Path.GetFileNameWithoutExtension(s2)
            s2 = s2 & ".ftp"
            s2 = saverep & "machines2\" & ComputerName & "\" & s2

            dtFileLastModified = File.GetLastWriteTime(s1)
            dtCurrentDate = Date.Now
            dtFileLastModified = dtFileLastModified.AddMinutes(50)
            Select Case DateTime.Compare(dtFileLastModified, dtCurrentDate)
                Case Is < 0, 0
                    File.SetAttributes(s1, FileAttributes.Normal)
                    File.Delete(s1)
                    If File.Exists(s2) Then
                        File.SetAttributes(s2, FileAttributes.Normal)
                        File.Delete(s2)
                    End If
            End Select

        Next

    End Sub

    ''' <summary>
    ''' Each tick either hides a visible bubble and stops there, or shows a new one. A bubble
    ''' therefore appears on every other tick.
    ''' </summary>
    Private Sub Timer_Animation_Tick(sender As Object, e As EventArgs) Handles Timer_Animation.Tick

        Dim SchoolGender As Integer = RandomNumber(2, 0)
        Dim SpeechLine As Integer

        If WinVerNo = 5 Then
            SpeechLine = RandomNumber(5, 0)
        Else
            SpeechLine = RandomNumber(6, 0)
        End If

        If Speech.Visible = True Then
            Speech.Hide()
            Exit Sub
        End If
        Speech.Hide()

        ' set the gender of the cartoon - right or left.
        If SchoolGender = 1 Then
            Speech.Left = ScaleUp(645, False)
        Else
            Speech.Left = ScaleUp(777, False)
        End If

        ' do the text.
        Acounter = Acounter + 1
        ' Acounter cycles 1, 2, 3, 1. When it reaches 4 it is set back to 1. It chooses both the
        ' bubble's height and which part of the line is shown.
        If Acounter = 4 Then Acounter = 1

        If Acounter = 1 Then
            Speech.Top = ScaleUp(345, True)
        ElseIf Acounter = 2 Then
            Speech.Top = ScaleUp(434, True)
        ElseIf Acounter = 3 Then
            Speech.Top = ScaleUp(530, True)
        End If

        Dim S1 As String
        Dim AList() As String

        S1 = SpeechLines.Items(SpeechLine)
        ' Each SpeechLines item must hold at least three ';'-separated parts. Part Acounter - 1 is
        ' the one displayed.
        AList = S1.Split(";")
        S1 = AList(Acounter - 1)
        Speech.Text = S1
        Speech.Show()

    End Sub

    ''' <summary>
    ''' Hands over to the teacher console. It saves the form's position and maximised state in
    ''' TheLeft, TheTop and LastWindowState, covers the form with FrontDoor, and hides the form.
    ''' </summary>
    Private Sub Transition()

        ' Hide the front desk - an exit.

        ListBox_Names.Cursor = Cursors.WaitCursor
        TheLeft = Me.Left
        TheTop = Me.Top

        If Me.WindowState = FormWindowState.Maximized Then
            LastWindowState = 1
        Else
            LastWindowState = 0
        End If

        FrontDoor.BringToFront()
        FrontDoor.Width = Me.Width
        FrontDoor.Height = Me.Height
        FrontDoor.Show()
        Me.Update()

        Teacher_Console.Show()
        Teacher_Console.Update()
        ' Switching TopMost on and then off brings the console to the front without leaving it
        ' always on top.
        Teacher_Console.TopMost = True
        Teacher_Console.TopMost = False
        Teacher_Console.Refresh()

        Timer_Animation.Stop()
        Timer_Label_Click.Stop()

        Me.Opacity = 0
        ' Set while the form is still shown: Mono maps a hidden form again when this changes.
        Me.ShowInTaskbar = False
        Me.Hide()
        Call Reset()
        Timer_HideDoor.Start()

    End Sub

    ''' <summary>
    ''' Refills ListBox_Names with a heading line and the subjects from start.dat, and updates
    ''' SubjectTotal. When start.dat is absent the list is left empty.
    ''' </summary>
    Sub GetSubjects(Optional ShowList As Boolean = False)
        Sleep(500)
        ListBox_Names.SelectedIndex = -1

        Button_Back.Hide()
        ListBox_Names.Items.Clear()
        ListBox_Names.Height = ScaleUp(460, True)
        Button_AddName.Image = My.Resources.subjects
        Button_DeleteName.Image = My.Resources.subjectsD
        Button_AddName.Top = ScaleUp(504, True)
        Button_AddName.Text = GetText(16, 0, False)
        Button_DeleteName.Text = GetText(38, 1, False)

        If File.Exists(saverep & "start.dat") Then
            Dim S1 As String

            S1 = GetText(561, 0, False)
            ListBox_Names.Items.Add(" " & S1)

            Dim s As String
            Dim ASubjects() As String

            s = ReadThisFile(saverep & "start.dat")
            s = s.Trim
            ASubjects = s.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
            SubjectTotal = ASubjects.Length
            S1 = ""
            For I As Integer = 0 To ASubjects.Length - 1
                ' Subject entries start with a non-breaking space (ChrW 160), while the heading
                ' starts with an ordinary space, so the two kinds of entry stay distinguishable.
                ListBox_Names.Items.Add(ChrW(160) & ASubjects(I).Trim)
            Next

        End If

        If ShowList = True Then
            Panel_List.Show()
        End If

    End Sub

    Private Sub Button_Branelio_Click(sender As Object, e As EventArgs) Handles Button_Branelio.Click

        If Panel_Splash.Visible = True Then Exit Sub
        InfoBox.Owner = Me
        InfoBox.Show()
    End Sub

    ''' <summary>
    ''' Each tick swaps white and black. After 20 ticks, which is ten full flashes, the label is
    ''' left black and the count is reset so the next start flashes again.
    ''' </summary>
    Private Sub Timer_Label_Click_Tick(sender As Object, e As EventArgs) Handles Timer_Label_Click.Tick

        ' Flash the "Click Here to Start" sign.

        If Label_Click.ForeColor = Color.White Then
            Label_Click.ForeColor = Color.Black
        Else
            Label_Click.ForeColor = Color.White
        End If

        Bcounter = Bcounter + 1
        If Bcounter = 20 Then
            Label_Click.ForeColor = Color.Black
            Bcounter = Nothing
            Timer_Label_Click.Stop()
        End If

    End Sub

    ''' <summary>
    ''' Handles a click on a subject control. It maps the control to its label, creates that
    ''' subject's folder structure, copies the recording code, and lists the subject's teacher
    ''' folders.
    ''' </summary>
    Private Sub ObjectResponse(ByVal sender As Object, ByVal e As MouseEventArgs)

        'If the Click Here to Start is being displayed you cannot click on the folders.

        If Panel_Splash.Visible = True Then Exit Sub

        Dim SenderName, LastYear As String
        Dim thenumber As Integer
        Dim findname As String
        Dim foundname() As Object
        Dim TeachFolders() As String

        ' The name is read by late binding. All characters after the first must form a number,
        ' because the number is converted to Integer. A sender named "P12" leads to the control
        ' "F12", whose Text becomes the subject folder name held in language.
        SenderName = sender.name
        thenumber = SenderName.Substring(1, SenderName.Length - 1)
        findname = "F" & thenumber

        foundname = Panel_SubjectList.Controls.Find(findname, False)

        LastYear = GetLastYear()

        language = foundname(0).Text
        ' Any failure ends the folder setup, and the steps after it still run unless the teachers
        ' folder is missing, in which case the error is shown and nothing more is done.
        Try
            ' CreateDirectory does nothing for a folder that already exists, so repeated clicks
            ' only add what is missing.
            Directory.CreateDirectory(saverep & "machines2\" & ComputerName)
            Directory.CreateDirectory(saverep & language)
            Directory.CreateDirectory(saverep & language & "\" & CurrentYear)
            Directory.CreateDirectory(saverep & language & "\teachers")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES\media_audio")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES\media_video")
            Directory.CreateDirectory(saverep & language & "\teachers\COMMON_RESOURCES\media_images")
            If Directory.Exists(saverep & language & "\teachers\" & LastYear) Then
                My.Computer.FileSystem.DeleteDirectory(saverep & language & "\teachers\" & LastYear, FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            End If
        Catch ex As Exception
            If Not Directory.Exists(saverep & language & "\teachers") Then
                ShowRequest(ex.Message, "&OK", "", "", False, 0)
                Exit Sub
            End If
            Exit Try
        End Try

        ' Copy only the recording code to the machines2 directory.

        Call CopyRecordingOnly(language)

        TeachFolders = Directory.GetDirectories(saverep & language & "\teachers")

        ListBox_Names.Items.Clear()
        Dim I As Integer
        Dim NewTeach As String

        For I = 0 To TeachFolders.Length - 1
            NewTeach = TeachFolders(I).Trim
            NewTeach = Path.GetFileName(NewTeach)
            ' COMMON_RESOURCES and the folder named after CurrentYear are left out, so only
            ' teacher folders are listed.
            If Not NewTeach = "COMMON_RESOURCES" And Not NewTeach = CurrentYear Then
                ListBox_Names.Items.Add(NewTeach)
            End If
        Next

        Me.Label_Click.Text = GetText(498, 0, False) & "..."
        Panel_List.Show()

    End Sub

End Class
