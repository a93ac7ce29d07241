' Copies a teacher's material and class work to a removable drive and imports media files into
' shared resource folders. GetUSBFolder scans the drives and decides whether a Branelio\<teacher>
' tree already exists. If not, it asks the user to confirm and pick a drive through
' Choose_USBDrive. It then calls ExercisesOut or WorkOut. Drive_Name is the shared state: it is
' set by the scan or by the drive choice, and every later path on the drive is built from it, so
' it must be settled before any copying starts. WorkOut records which files to send in CurrentDate
' and AllFiles, collects the chosen classes into Classes, sets TaskNo to 3 and calls StartWorker,
' while Progress and EndProgress drive a ten-block busy indicator.
Imports System.Text
Imports System.IO
Imports Microsoft.VisualBasic.FileIO

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set by WorkOut to a zero-padded "year-MM-dd" string when only the current date's files are
    ''' wanted, and to Nothing for the other two choices.
    ''' </summary>
    Private CurrentDate As String
    ''' <summary>
    ''' True only for the "all files" choice; together with CurrentDate it separates the three
    ''' choices: all (Nothing, True), current date (date, False) and pending (Nothing, False).
    ''' </summary>
    Private AllFiles As Boolean

#Region "Copy files to the USB drive"
    ''' <summary>
    ''' TransferType 0 leads to ExercisesOut and 1 to WorkOut; any other value runs the drive and
    ''' folder checks and sets USBUsed but transfers nothing.
    ''' </summary>
    Private Sub GetUSBFolder(ByVal TransferType As Byte) ' TransferType = 0=Exercises out, 1=Work out
        Dim Answer As String, PersoFolder As Boolean, DriveLabel As String, TeacherFolder As Boolean
        Dim AllReady As Boolean

        Reminder_Shadow.Hide()
        Panel_Reminder.Hide()
        DriveLabel = Nothing ' reset
        UserSelectList.ListBox_UserSelect.Items.Clear() ' empty the box
        ListBox_Spare.Items.Clear() 'empty the box
        For Each Drive As DriveInfo In DriveInfo.GetDrives()
            ' And binds tighter than AndAlso, so free space is read only for drives that are both
            ' removable and ready, and only drives with more than 1474560 bytes free are listed.
            If Drive.DriveType = DriveType.Removable And Drive.IsReady AndAlso Drive.AvailableFreeSpace > 1474560 Then ' only 3½ FD, CDs & DVDs will return ready = false
                Try
                    ' AllReady becomes True once any qualifying drive is reached; if none
                    ' qualifies, the user gets message 473 and nothing else happens.
                    AllReady = True
                    DriveLabel = Nothing
                    If Drive.VolumeLabel <> Nothing Then DriveLabel = Drive.VolumeLabel
                    Drive_Name = Drive.Name
                    ' Keeps the root, e.g. "E:\", so later paths are built as root & "Branelio".
                    Drive_Name = Drive_Name.Substring(0, 3)
                    If DriveLabel <> Nothing Then
                        UserSelectList.ListBox_UserSelect.Items.Add(Drive_Name & " (" & DriveLabel & ")")
                    Else
                        UserSelectList.ListBox_UserSelect.Items.Add(Drive_Name)
                    End If
                    ' The scan stops at the first drive holding Branelio\<teacher>, leaving
                    ' Drive_Name on that drive; otherwise Drive_Name ends on the last drive
                    ' scanned and is reset later by Choose_USBDrive. PersoFolder stays True once
                    ' any drive had a Branelio folder.
                    If Directory.Exists(Drive_Name & "Branelio") Then
                        PersoFolder = True
                        If Directory.Exists(Drive_Name & "Branelio" & "\" & teacher) Then
                            TeacherFolder = True
                            Exit For
                        End If
                    End If
                Catch ex As Exception
                End Try
            End If
        Next

        If Not AllReady Then
            ShowRequest(GetText(473, 0, False), "&OK", "", "", False, 0)
            Exit Sub
        End If

        Dim i As Byte
        ' No drive has Branelio: the user must answer with text 190 to go on. With several drives
        ' listed they pick one; with a single drive, that entry is used directly. A return of 0
        ' means the choice was cancelled.
        If Not PersoFolder Then
            Answer = ShowRequest(GetText(477, 0, False), GetText(190, 0, False), GetText(180, 0, False), GetText(334, 0, False), False, 0)
            If Answer <> GetText(190, 0, False) Then Exit Sub
            If UserSelectList.ListBox_UserSelect.Items.Count > 1 Then
                i = Choose_USBDrive(False)
            Else
                i = Choose_USBDrive(True)
            End If
            If i = 0 Then Exit Sub
        ElseIf Not TeacherFolder Then
            Answer = ShowRequest(GetText(478, 0, False), GetText(190, 0, False), GetText(180, 0, False), GetText(334, 0, False), False, 0)
            If Answer <> GetText(190, 0, False) Then Exit Sub
            If UserSelectList.ListBox_UserSelect.Items.Count > 1 Then
                i = Choose_USBDrive(False)
            Else
                i = Choose_USBDrive(True)
            End If
            If i = 0 Then Exit Sub
        Else
            ' Drive_Name already points at the drive that has the teacher's folder, so only the
            ' missing lower levels are created.
            CheckUSBDirectories() ' Checks sub directories existence
        End If

        USBUsed = True

        If TransferType = 0 Then
            ExercisesOut()
        ElseIf TransferType = 1 Then
            WorkOut()
        End If

    End Sub

    Private Sub WorkOut()
        Dim Answer As String, CurrentD As Date, MonthNo As String, DayNo As String
        ' Nothing or "Cancel" means the dialog was dismissed, so the drive list is cleared and the
        ' transfer stops.
        Answer = ShowRequest(GetText(304, 0, False), GetText(258, 0, False), GetText(181, 0, False), GetText(297, 0, False), False, 0)
        If Answer = Nothing Or Answer = "Cancel" Then
            UserSelectList.ListBox_UserSelect.Items.Clear()
            Exit Sub
        End If

        If Answer = GetText(258, 0, False) Then ' All files
            CurrentDate = Nothing
            AllFiles = True
        ElseIf Answer = GetText(297, 0, False) Then ' Current date files
            ' Month and day are padded to two digits, so month 3 becomes "03" and day 12 stays
            ' "12", giving a fixed-width string that can be compared with dated file names.
            CurrentD = Date.Now
            MonthNo = CurrentD.Month
            If MonthNo.Length = 1 Then MonthNo = "0" & MonthNo
            DayNo = CurrentD.Day
            If DayNo.Length = 1 Then DayNo = "0" & DayNo
            CurrentDate = CurrentD.Year & "-" & MonthNo & "-" & DayNo
            AllFiles = False
        Else ' Pending files
            CurrentDate = Nothing
            AllFiles = False
        End If

        ' The teacher's class list for CurrentYear is required; a missing or empty file shows
        ' message 479 and ends the transfer.
        Dim Txt As String = ReadThisFile(saverep & language & "\teachers\" & teacher & "\" & CurrentYear & "\classes.rep")
        If Txt = Nothing Then
            ShowRequest(GetText(479, 0, False), "&OK", "", "", False, 0)
            Exit Sub
        End If

        Answer = ShowRequest(GetText(4, 0, False), GetText(90, 0, False), GetText(334, 0, False), "", False, 0) ' All classes
        If Not Answer = GetText(90, 0, False) Then Exit Sub
        ' The split is on both CR and LF characters, and RemoveEmptyEntries stops each CRLF pair
        ' from producing a blank entry between class names.
        Classes = Txt.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries) 'array Classes contient les classes du prof array1 avec retour chariot
        UserSelectList.ListBox_UserSelect.Items.Clear() ' empty the box
        Dim loopv As Integer
        For loopv = 0 To Classes.Length - 1
            Txt = Classes(loopv).Trim
            UserSelectList.ListBox_UserSelect.Items.Add(Txt)
        Next
        ' Classes is emptied here and refilled below with only the classes the user selects.
        Classes = Nothing

        UserSelectList.Text = GetText(474, 0, False) ' select class
        UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple
        UserSelectList.TextBox_Request.Text = GetText(480, 0, False)
        ListBox_Spare.Items.Clear() ' empty the box before selecting
        ' The selection is read back from ListBox_Spare after the dialog closes, which is why
        ' ListBox_Spare is cleared just before; if nothing was chosen, the method exits.
        UserSelectList.ShowDialog()

        If ListBox_Spare.Items.Count = 0 Then Exit Sub

        Busy = True

        Button_WorkOut.Cursor = Cursors.WaitCursor
        Me.Cursor = Cursors.WaitCursor

        ' Both data files are overwritten on each transfer, and their attributes are then set to
        ' Normal so a read-only flag cannot block the next overwrite.
        If Not Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language) Then Directory.CreateDirectory(Drive_Name & "Branelio\" & teacher & "\" & language)
        File.Copy(saverep & "grade.dat", Drive_Name & "Branelio\" & teacher & "\" & language & "\grade.dat", True)
        File.SetAttributes(Drive_Name & "Branelio\" & teacher & "\" & language & "\grade.dat", IO.FileAttributes.Normal)
        File.Copy(saverep & "month1.dat", Drive_Name & "Branelio\" & teacher & "\" & language & "\month1.dat", True)
        File.SetAttributes(Drive_Name & "Branelio\" & teacher & "\" & language & "\month1.dat", IO.FileAttributes.Normal)
        If Not Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps") Then Directory.CreateDirectory(Drive_Name & "Branelio\" & teacher & "\" & language & "\preps")
        If Not Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear) Then Directory.CreateDirectory(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear)

        ' Classes now holds the trimmed names of the selected classes, and TaskNo is 3 when
        ' StartWorker is called, so both must be set before that call.
        ReDim Classes(ListBox_Spare.Items.Count - 1)
        Dim loop1 As Integer
        For loop1 = 0 To ListBox_Spare.Items.Count - 1
            Classes(loop1) = ListBox_Spare.Items.Item(loop1).Trim
        Next
        ListBox_Spare.Items.Clear() ' empty the box before selecting

        Busy = True
        TaskNo = 3
        StartWorker()
    End Sub

#Region "Choose USB drive"
    ''' <summary>
    ''' Returns 1 once Drive_Name is set and the folder tree exists, or 0 when the user picks no
    ''' drive. The function declares no return type, so callers receive an Object and store it in a
    ''' Byte.
    ''' </summary>
    Private Function Choose_USBDrive(ByVal OneDriveOnly As Boolean)
        If OneDriveOnly = False Then
            UserSelectList.Text = GetText(482, 0, False) ' select the USB drive
            UserSelectList.ListBox_UserSelect.SelectionMode = SelectionMode.One
            UserSelectList.ListType = 1
            UserSelectList.TextBox_Request.Text = GetText(481, 0, False)
            ListBox_Spare.Items.Clear()
            UserSelectList.ShowDialog()
            If ListBox_Spare.Items.Count > 0 Then
                ' List entries look like "F:\ (LABEL)", and Substring(0, 3) keeps only "F:\", so
                ' the label suffix never reaches a path.
                Drive_Name = ListBox_Spare.Items(0)
                Drive_Name = Drive_Name.Substring(0, 3)
                ListBox_Spare.Items.Clear()
            Else
                Return 0
            End If

        Else
            ' With one drive the only listed entry is taken without asking, and the list is
            ' cleared afterwards.
            Drive_Name = UserSelectList.ListBox_UserSelect.Items(0)
            Drive_Name = Drive_Name.Substring(0, 3)
            UserSelectList.ListBox_UserSelect.Items.Clear()
        End If

        CheckUSBDirectories()

        Return 1
    End Function
#End Region

    Private Sub CheckUSBDirectories() ' Checks sub directories existence
        ' Each level is checked and created in turn, from Branelio down to the SelectedClass folder
        ' under the current year.
        If Not Directory.Exists(Drive_Name & "Branelio") Then Directory.CreateDirectory(Drive_Name & "Branelio")
        If Not Directory.Exists(Drive_Name & "Branelio" & "\" & teacher) Then Directory.CreateDirectory(Drive_Name & "Branelio" & "\" & teacher)
        If Not Directory.Exists(Drive_Name & "Branelio" & "\" & teacher & "\" & language) Then Directory.CreateDirectory(Drive_Name & "Branelio" & "\" & teacher & "\" & language)
        If Not Directory.Exists(Drive_Name & "Branelio" & "\" & teacher & "\" & language & "\preps") Then Directory.CreateDirectory(Drive_Name & "Branelio" & "\" & teacher & "\" & language & "\preps")
        If Not Directory.Exists(Drive_Name & "Branelio" & "\" & teacher & "\" & language & "\" & CurrentYear) Then Directory.CreateDirectory(Drive_Name & "Branelio" & "\" & teacher & "\" & language & "\" & CurrentYear)
        If Not Directory.Exists(Drive_Name & "Branelio" & "\" & teacher & "\" & language & "\" & CurrentYear & "\" & SelectedClass) Then Directory.CreateDirectory(Drive_Name & "Branelio" & "\" & teacher & "\" & language & "\" & CurrentYear & "\" & SelectedClass)
    End Sub

    ''' <summary>
    ''' Rewrites the media paths inside an exercise file so they point at language,School\Author\,
    ''' where Author is the file name without its extension. The file is made writable first and is
    ''' left read-only again at the end.
    ''' </summary>
    Private Sub ChangeName(ByVal Path As String)
        File.SetAttributes(Path, IO.FileAttributes.Normal) ' reset the read only attribute
        Dim Author, Txt As String
        Author = IO.Path.GetFileNameWithoutExtension(Path)
        Txt = ReadThisFile(Path)
        Txt = Txt.Trim
        ' Blank lines are dropped, so the indexes below count non-empty lines only and blank lines
        ' are not written back. The image case needs at least 5 lines; the other case needs at
        ' least 9.
        Dim Multi() As String = Txt.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)

        ' When the second line mentions images, line index 4 holds the image folder; otherwise
        ' index 7 is an audio path and index 8 a video or simulation folder.
        If InStr(Multi(1), "images") > 0 Then
            Multi(4) = language & "," & School & "\" & Author & "\" ' replace the path of images
        Else
            ' Paths containing "//" are left unchanged. Otherwise the third backslash-separated
            ' part is kept, so "a\b\clip.mp3" becomes language,School\Author\clip.mp3; the path
            ' must have at least two backslashes.
            If InStr(Multi(7), "//") = 0 Then ' replace the path of the audio file
                Txt = Multi(7)
                Dim Parts() As String = Txt.Split("\"c)
                Txt = Parts(2).Trim
                Multi(7) = language & "," & School & "\" & Author & "\" & Txt
            End If
            ' replace the path of the video file or simulation
            Multi(8) = language & "," & School & "\" & Author & "\"
        End If

        Dim sb As New StringBuilder
        For loopv As Integer = 0 To Multi.Length - 1
            sb.AppendLine(Multi(loopv))
        Next
        WriteThisFile(Path, sb.ToString, False)
        File.SetAttributes(Path, IO.FileAttributes.ReadOnly)
    End Sub
#End Region

#Region "Progress"
    ''' <summary>
    ''' Each call shows the next hidden block in order. When all ten are visible, the next call
    ''' hides them all, so repeated calls fill the bar and restart it on every eleventh call. Update
    ''' forces an immediate repaint so each step shows during long work.
    ''' </summary>
    Private Sub Progress()
        If block1.Visible = False Then
            block1.Show()
            Update()
        ElseIf block2.Visible = False Then
            block2.Show()
            Update()
        ElseIf block3.Visible = False Then
            block3.Show()
            Update()
        ElseIf block4.Visible = False Then
            block4.Show()
            Update()
        ElseIf block5.Visible = False Then
            block5.Show()
            Update()
        ElseIf block6.Visible = False Then
            block6.Show()
            Update()
        ElseIf block7.Visible = False Then
            block7.Show()
            Update()
        ElseIf block8.Visible = False Then
            block8.Show()
            Update()
        ElseIf block9.Visible = False Then
            block9.Show()
            Update()
        ElseIf block10.Visible = False Then
            block10.Show()
            Update()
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
            Update()
        End If
    End Sub

    ''' <summary>
    ''' The timer is stopped before the blocks are hidden, so a pending tick cannot show a block
    ''' again.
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
#End Region

    ''' <summary>
    ''' Copies user-chosen audio, image or video files into the matching COMMON_RESOURCES folder for
    ''' the current language.
    ''' </summary>
    Private Sub Button_Resources_Click(sender As System.Object, e As System.EventArgs) Handles Button_Resources.Click
        Dim Answer, Copy, Media, FolderPath, Media_Type As String
        Dim Search As FileIO.UIOption = FileIO.UIOption.AllDialogs ' FileIO.UIOption.OnlyErrorDialogs or FileIO.UIOption.AllDialogs
        Media_Type = ShowRequest(GetText(211, 0, False), "Audio", GetText(212, 0, False), GetText(274, 0, False), False, 0)
        FolderPath = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)

        ' A dismissed dialog returns Nothing or "Cancel", and no copy is attempted.
        If Media_Type = Nothing Or Media_Type = "Cancel" Then Exit Sub
        If Media_Type = "Audio" Then
            Copy = saverep & language & "\teachers\COMMON_RESOURCES\media_audio"
            Answer = GetText(483, 0, False)
            Media = "audio"
            Answer = Answer.Replace("$", Media)
            OpenFileDialog1.Title = Answer
            OpenFileDialog1.InitialDirectory = OpenPersoFolder
            OpenFileDialog1.FileName = "*.mp3;*.wma;*.wav;*.aif"
            OpenFileDialog1.Filter = GetText(409, 0, False) & " " & Media & " (*.mp3;*.wma;*.wav;*.aif)|*.mp3;*.wma;*.wav;*.aif" & "|" & GetText(484, 0, False) & " (*.*)|*.*"
        ElseIf Media_Type = GetText(274, 0, False) Then
            Copy = saverep & language & "\teachers\COMMON_RESOURCES\media_images"
            Answer = GetText(483, 0, False)
            Media = GetText(274, 0, False).ToLower
            Answer = Answer.Replace("$", Media)
            OpenFileDialog1.Title = Answer
            OpenFileDialog1.InitialDirectory = FolderPath
            OpenFileDialog1.FileName = "*.jpg;*.gif;*.bmp;*.png;*.tif"
            OpenFileDialog1.Filter = GetText(409, 0, False) & " " & Media & " (*.jpg;*.gif;*.bmp;*.png;*.tif)|*.jpg;*.gif;*.bmp;*.png;*.tif" & "|" & GetText(484, 0, False) & " (*.*)|*.*"
        ElseIf Media_Type = GetText(212, 0, False) Then
            Copy = saverep & language & "\teachers\COMMON_RESOURCES\media_video"
            Answer = GetText(483, 0, False)
            Media = GetText(212, 0, False).ToLower
            Answer = Answer.Replace("$", Media)
            OpenFileDialog1.Title = Answer
            Dim FolderPath1, Letter1, UserName As String
            Try
                FolderPath1 = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
            Catch No_CDRom_disk As Exception
                FolderPath1 = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            End Try
            ' The first three characters give the root of the pictures folder, for example "C:\",
            ' which is used to build that user's Videos path when WinVerNo is 6 or more.
            Letter1 = FolderPath1.Substring(0, 3)
            UserName = Environment.UserName
            If WinVerNo < 6 Then
                OpenFileDialog1.InitialDirectory = PersoFolder
            Else
                OpenFileDialog1.InitialDirectory = Letter1 & "Users\" & UserName & "\Videos"
            End If
            OpenFileDialog1.FileName = "*.mpg;*.mp4;*.wmv;*.flv;*.avi"
            OpenFileDialog1.Filter = GetText(409, 0, False) & " " & Media & " (*.mpg;*.mp4;*.wmv;*.flv;*.avi)|*.mpg;*.mp4;*.wmv;*.flv;*.avi" & "|" & GetText(484, 0, False) & " (*.*)|*.*"
        End If

        If OpenFileDialog1.ShowDialog = Windows.Forms.DialogResult.OK Then
            Button_Resources.Cursor = Cursors.WaitCursor
            Me.Cursor = Cursors.WaitCursor
            If OpenFileDialog1.FileNames.Length > 0 Then
                Dim loop1 As Integer
                For loop1 = 0 To OpenFileDialog1.FileNames.Length - 1
                    Answer = Path.GetFileName(OpenFileDialog1.FileNames(loop1))
                    ' With UIOption.AllDialogs, Windows shows its own progress and overwrite
                    ' prompts, and UICancelOption.DoNothing makes a cancelled copy return quietly
                    ' instead of throwing.
                    FileIO.FileSystem.CopyFile(OpenFileDialog1.FileNames(loop1), Copy & "\" & Answer, Search, UICancelOption.DoNothing) ' Originalfilename, Newfilename
                Next
            End If
            ' The button cursor goes back to Hand rather than Default, which keeps its normal
            ' look.
            Button_Resources.Cursor = Cursors.Hand
            Me.Cursor = Cursors.Default
        End If
    End Sub

#Region "Home Results"
    Private Sub Button_Results_Click(sender As System.Object, e As System.EventArgs) Handles Button_Results.Click
        GetResults(False, False, False) ' False : checklanguagefile, False : getavailableclasslist, False : ListResults
    End Sub
#End Region

End Class
