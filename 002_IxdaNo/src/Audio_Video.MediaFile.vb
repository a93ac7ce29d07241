' Creates a new media exercise from a web link or from a local audio or video file, and then
' starts the player on it. OpenMediaFile runs the whole chain of prompts. For a link it checks the
' text, asks for an exercise name, creates the exercise folder and calls PrepNewEx with the link.
' For a file it picks a start folder, opens a file dialog, takes the exercise name from the file
' name, creates the folder, asks for confirmation and starts BackgroundWorkerCopyFile, whose
' completion handler calls LoadPlayer. FilesHome, NewFileName, IsYT and MediaHome are set here and
' read by PrepNewEx and the player code. Button_Open_Click holds back OpenFile until PlayerReady
' is set.
Imports System.IO

Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' OpenFileDialog2 serves the video branch and OpenFileDialog3 the audio branch; each keeps its
    ''' designer filter in Tag so it can be rebuilt on every call.
    ''' </summary>
    Friend WithEvents OpenFileDialog2 As OpenFileDialog
    Friend WithEvents BackgroundWorkerCopyFile As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog3 As OpenFileDialog
    Friend WithEvents Instructions As Label
    Friend WithEvents Instructions_Shadow As Button
    Friend WithEvents Button_Animation As Button
    Friend WithEvents Panel_YouTube As Panel
    Friend WithEvents Button_Mask As Button
    Friend WithEvents Label_Example As Label
    Friend WithEvents ExShadow As Button

    ''' <summary>
    ''' Holds the link typed in the link branch, which is then passed to PrepNewEx as the exercise's
    ''' source.
    ''' </summary>
    Dim MediaHome As String
    ''' <summary>
    ''' Set to False by LoadPlayer just before playback starts.
    ''' </summary>
    Dim GetMediaLength As Boolean
    ''' <summary>
    ''' Set when Open is clicked before the player is ready; this file only sets it.
    ''' </summary>
    Dim FileToOpen As Boolean

    ''' <summary>
    ''' Each prompt compares the returned button text with GetText labels, "Cancel" and Nothing.
    ''' Cancelling ends the method without a folder, and a refused link restarts it by calling
    ''' OpenMediaFile again, not by looping.
    ''' </summary>
    Public Sub OpenMediaFile()
        Dim ItemName As String
        Dim AddAs As Byte
        Dim Replace As String
        Dim NameOK As Boolean

        ' The answer is the text of the chosen button: text 221 picks the link branch, text 334,
        ' "Cancel" or Nothing stop, and anything else picks the file branch.
        ItemName = ShowRequest(GetText(219, 1, False), GetText(220, 1, False), GetText(221, 1, False), GetText(334, 0, False), False, 0)
        If ItemName = GetText(334, 0, False) Or ItemName = "Cancel" Or ItemName = Nothing Then
            Panel_YouTube.Hide()
            Label_Example.Hide()
            ExShadow.Hide()
            ' PutBack runs only while Button_Animation is hidden.
            If Button_Animation.Visible = False Then PutBack()
            Exit Sub
        Else
            If ItemName = GetText(221, 1, False) Then
                ' Video links show the YouTube panel; audio links show the example label and its
                ' shadow instead.
                If IsVideo = True Then
                    Panel_YouTube.Show()
                    Replace = GetText(222, 1, False)
                Else
                    Label_Example.Show()
                    ExShadow.Show()
                    Replace = GetText(224, 1, False)
                End If
                ItemName = ShowAsk(Replace, GetText(334, 0, False), "", False, False)
                If ItemName <> "Cancel" And ItemName <> GetText(334, 0, False) And ItemName <> Nothing Then
                    If ItemName <> "Cancel" And ItemName <> GetText(334, 0, False) And ItemName <> Nothing Then
                        If InStr(ItemName, "http") > 0 And InStr(ItemName, "://") > 0 Then
                            ' Any link containing "//yout" sets IsYT. If it is longer than 30
                            ' characters, an extra prompt is shown, and cancelling that prompt
                            ' restarts from the first question.
                            If InStr(ItemName, "//yout") > 0 Then
                                IsYT = True
                                If ItemName.Length > 30 Then
                                    Replace = GetText(474, 1, False)
                                    Replace = Replace.Replace("$", GetText(334, 0, False))
                                    Replace = ShowRequest(Replace, GetText(90, 0, False), GetText(334, 0, False), "", False, 0)
                                    If Replace = "Cancel" Or Replace = GetText(334, 0, False) Or Replace = Nothing Then
                                        OpenMediaFile()
                                        Exit Sub
                                    End If
                                End If
                            End If
                            MediaHome = ItemName
                            Dim MediaNameDest As String = ""
                            ' Loops until NameOK is True. That happens only when CheckForbidden
                            ' returns 1 and either the folder already exists and NewName gives a
                            ' new name, or the user confirms with button 190. Any other
                            ' confirmation answer asks for the name again.
                            Do While NameOK = False
                                NameOK = False
                                MediaNameDest = ShowAsk(GetText(378, 0, False), GetText(334, 0, False), "", False, False)
                                If MediaNameDest = "Cancel" Or MediaNameDest = Nothing Or MediaNameDest = GetText(334, 0, False) Then
                                    Panel_YouTube.Hide()
                                    Label_Example.Hide()
                                    ExShadow.Hide()
                                    Exit Sub
                                Else
                                    AddAs = CheckForbidden(MediaNameDest)
                                    If AddAs = -1 Then
                                        Exit Sub
                                    Else
                                        If AddAs = 1 Then
                                            NameOK = True
                                        End If
                                    End If
                                    If NameOK = True Then
                                        ' An existing exercise folder is not reused: NewName
                                        ' supplies another name and no confirmation is asked.
                                        If Directory.Exists(saverep & language & "\teachers\" & teacher & "\" & MediaNameDest) = True Then
                                            MediaNameDest = NewName(saverep & language & "\teachers\" & teacher & "\", MediaNameDest, False)
                                            If MediaNameDest = "Cancel" Then
                                                Panel_YouTube.Hide()
                                                Label_Example.Hide()
                                                ExShadow.Hide()
                                                Exit Sub
                                            End If
                                        Else
                                            ' Spanish questions need the opening "¿" before the
                                            ' name.
                                            If DefaultLanguage = "ESPAÑOL" Then
                                                ItemName = ShowRequest("¿" & MediaNameDest & " " & GetText(130, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                                            Else
                                                ItemName = ShowRequest(MediaNameDest & " " & GetText(130, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                                            End If
                                            If ItemName <> GetText(190, 0, False) Then
                                                NameOK = False
                                            End If
                                        End If
                                    End If
                                End If
                            Loop
                            ' FilesHome ends with a backslash, so later code can append file names
                            ' to it directly.
                            FilesHome = saverep & language & "\teachers\" & teacher & "\" & MediaNameDest & "\"
                            Try
                                ' CreateDirectory also succeeds when the folder exists. Any
                                ' failure shows message 124 and stops before PrepNewEx.
                                Directory.CreateDirectory(FilesHome)
                            Catch ex As Exception
                                ShowRequest(GetText(124, 0, False), "&OK", "", "", False, 0)
                                Exit Sub
                            End Try
                            Cursor = Cursors.WaitCursor
                            DisableButtons()
                            PrepNewEx(MediaNameDest, MediaHome)
                            ' Links that set IsYT leave the loading to Timer_PlayerLoading after
                            ' Loaded, MediaLoaded and EndPos are reset. Other links call
                            ' LoadPlayer at once.
                            If IsYT = True Then
                                Loaded = False
                                MediaLoaded = False
                                EndPos = 0
                                Timer_PlayerLoading.Start()
                            Else
                                LoadPlayer(True)
                            End If
                        Else
                            ShowRequest(GetText(116, 1, False), "&OK", "", "", False, 0)
                            OpenMediaFile()
                            Exit Sub
                        End If
                    Else
                        Panel_YouTube.Hide()
                    End If
                Else
                    Panel_YouTube.Hide()
                    Label_Example.Hide()
                    ExShadow.Hide()
                End If
            Else
                Dim Newfile As String = ""
                Dim Part As String
                Dim MediaType As String
                Dim Filter As String
                Dim MyOpenFileDialog As OpenFileDialog
                Dim Files As String() = Nothing
                Part = GetText(409, 0, False)
                If IsVideo = True Then
                    OpenFileDialog2.Title = GetText(553, 0, False)
                    ' The designer filter is kept in Tag and put back, as the rebuilt one is set below.
                    If OpenFileDialog2.Tag Is Nothing Then OpenFileDialog2.Tag = OpenFileDialog2.Filter Else OpenFileDialog2.Filter = OpenFileDialog2.Tag
                    Filter = OpenFileDialog2.Filter
                    ' Drops the first 15 characters of the designer filter and rebuilds its
                    ' description from the media type and the localised word.
                    Filter = Filter.Substring(15, Filter.Length - 15)
                    ' The list is only used to decide whether the common-resources folder is
                    ' offered as a start folder.
                    Files = Directory.GetFiles(saverep & language & "\teachers\COMMON_RESOURCES\media_video", "*.*")
                    MediaType = GetText(212, 0, False)
                    MyOpenFileDialog = OpenFileDialog2
                Else
                    OpenFileDialog3.Title = GetText(554, 0, False)
                    If OpenFileDialog3.Tag Is Nothing Then OpenFileDialog3.Tag = OpenFileDialog3.Filter Else OpenFileDialog3.Filter = OpenFileDialog3.Tag
                    Filter = OpenFileDialog3.Filter
                    Filter = Filter.Substring(15, Filter.Length - 15)
                    Files = Directory.GetFiles(saverep & language & "\teachers\COMMON_RESOURCES\media_audio", "*.*")
                    MediaType = "Audio"
                    MyOpenFileDialog = OpenFileDialog3
                End If
                ' The word order of the filter description depends on the language. With MediaType
                ' "Audio" and the word P, English or German gives "Audio P …", while other
                ' languages give "P audio …".
                If InStr(DefaultLanguage, "ENGLISH") > 0 Or DefaultLanguage = "DEUTSCH" Then
                    Filter = MediaType & " " & Part & " " & Filter
                Else
                    MediaType = MediaType.ToLower()
                    Filter = Part & " " & MediaType & " " & Filter
                End If
                MyOpenFileDialog.Filter = Filter
                ' With common files present, four buttons are shown (388 common, 389 own folder,
                ' 390 personal). Otherwise text 417 followed by ", " is removed from the question
                ' and only 389 and 390 remain.
                If Files.Length > 0 Then
                    ItemName = ShowRequest(GetText(387, 0, False), GetText(388, 0, False), GetText(389, 0, False), GetText(390, 0, False), False, 0)
                Else
                    Replace = GetText(387, 0, False)
                    Replace = Replace.Replace(GetText(417, 0, False) & ", ", Nothing)
                    ItemName = ShowRequest(Replace, GetText(389, 0, False), GetText(390, 0, False), "", False, 0)
                End If
                If ItemName = "Cancel" Or ItemName = Nothing Then
                    If Button_Animation.Visible = False Then
                        PutBack()
                    End If
                    Exit Sub
                Else
                    ' Each button chooses the dialog's start folder; any answer other than 388 and
                    ' 389 opens at OpenPersoFolder.
                    If ItemName = GetText(388, 0, False) Then
                        If IsVideo = True Then
                            MyOpenFileDialog.InitialDirectory = saverep & language & "\teachers\COMMON_RESOURCES\media_video"
                        Else
                            MyOpenFileDialog.InitialDirectory = saverep & language & "\teachers\COMMON_RESOURCES\media_audio"
                        End If
                    Else
                        If ItemName = GetText(389, 0, False) Then
                            MyOpenFileDialog.InitialDirectory = saverep & language & "\teachers\" & teacher
                        Else
                            MyOpenFileDialog.InitialDirectory = OpenPersoFolder
                        End If
                    End If
                    If MyOpenFileDialog.ShowDialog() = Windows.Forms.DialogResult.OK Then
                        Newfile = MyOpenFileDialog.FileName
                        ' NewFileName keeps the full source path until LoadPlayer clears it.
                        NewFileName = Newfile
                        Dim SourceFileNameShort = Newfile
                        ' The extension is taken from the last dot, dot included, so
                        ' "C:\m\song.mp3" gives ".mp3" and "C:\m\song".
                        Dim SourceExtension = Path.GetExtension(SourceFileNameShort)
                        Dim SourceFilePath = SourceFileNameShort.Substring(0, SourceFileNameShort.Length - SourceExtension.Length)
                        ' Walks back from the last character to the last separator while x counts
                        ' the characters passed. For "C:\m\song", n starts at 8 and stops at 4
                        ' with x = 4, so Substring(5, 4) gives "song".
                        Dim n As Integer = SourceFilePath.Length - 1
                        Dim x As Byte
                        Do While SourceFilePath(n) <> Path.DirectorySeparatorChar
                            n = n - 1
                            x = x + 1
                        Loop
                        SourceFileNameShort = SourceFilePath.Substring(n + 1, x)
                        Dim SourceOldName = SourceFileNameShort
                        ' Forbidden characters are replaced first, then NewName checks the result
                        ' against the existing folders under the teacher folder.
                        SourceFileNameShort = ReplaceForbidden(SourceFileNameShort)
                        Dim DestinationCourse = saverep & language & "\teachers\" & teacher
                        SourceFileNameShort = NewName(DestinationCourse, SourceFileNameShort, True)
                        If SourceFileNameShort = "Cancel" Or SourceFileNameShort = Nothing Then
                            If Button_Animation.Visible = False Then
                                PutBack()
                            End If
                            Exit Sub
                        End If
                        ' The exercise folder is named after the cleaned file name, without
                        ' extension.
                        FilesHome = saverep & language & "\teachers\" & teacher & "\" & SourceFileNameShort & "\"

                        Try
                            Directory.CreateDirectory(FilesHome)
                            Sleep(500)
                        Catch ex As Exception
                            ShowRequest(GetText(124, 0, False), "&OK", "", "", False, 0)
                            PutBack()
                            Exit Sub
                        End Try
                        ' If cleaning or NewName changed the name, the message also tells the user
                        ' the new file name. Otherwise it only names the destination folder.
                        If SourceOldName + SourceExtension <> SourceFileNameShort + SourceExtension Then
                            Replace = ShowRequest(GetText(391, 0, False) & " " & SourceOldName & SourceExtension & " " & GetText(392, 0, False) & " " & language & "\teachers\" & teacher & "\" & SourceFileNameShort & " " & GetText(393, 0, False) & " " & SourceFileNameShort & SourceExtension, "&OK", GetText(334, 0, False), "", False, 0)
                        Else
                            Replace = ShowRequest(GetText(391, 0, False) & " " & SourceOldName & SourceExtension & " " & GetText(392, 0, False) & " " & language & "\teachers\" & teacher & "\" & SourceFileNameShort, "&OK", GetText(334, 0, False), "", False, 0)
                        End If
                        If Replace = GetText(334, 0, False) Or Replace = Nothing Or Replace = "Cancel" Then
                            ' Cancelling removes the folder just created, which is still empty at
                            ' this point.
                            Directory.Delete(FilesHome)
                            If Button_Animation.Visible = False Then
                                PutBack()
                            End If
                            Exit Sub
                        Else
                            ' Here the second argument is the extension; the link branch passes
                            ' the link instead. A file plays in the player, not in the page.
                            IsYT = False
                            PrepNewEx(SourceFileNameShort, SourceExtension)
                            DisableButtons()
                            ShowPleaseWait(GetText(279, 0, False))
                            ' Playback setup and the copy run together: Timer_PlayerLoading
                            ' starts, and the copy's completion event calls LoadPlayer(False).
                            Timer_PlayerLoading.Start()
                            BackgroundWorkerCopyFile.RunWorkerAsync()
                        End If
                    Else
                        If Button_Animation.Visible = False Then
                            PutBack()
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    ''' <summary>
    ''' The name of a media file becomes the name of the exercise and of its folder: the characters
    ''' that CheckForbidden refuses are replaced with "_".
    ''' </summary>
    Private Function ReplaceForbidden(ByVal FileName As String) As String
        ' Each character in this list becomes "_", so "a:b?c" turns into "a_b_c".
        For Each Character As Char In "\/:*?""<>|;§"
            FileName = FileName.Replace(Character, "_"c)
        Next
        ' Spaces are trimmed from both ends and dots from the end, so "a_b. " ends as "a_b".
        Return FileName.Trim.TrimEnd("."c)
    End Function

    ''' <summary>
    ''' Runs on the form's thread when the copy worker finishes, and hands over to LoadPlayer with
    ''' NoReply False.
    ''' </summary>
    Private Sub BackgroundWorkerCopyFile_RunWorkerCompleted(sender As Object, e As System.ComponentModel.RunWorkerCompletedEventArgs) Handles BackgroundWorkerCopyFile.RunWorkerCompleted
        LoadPlayer(False)
    End Sub

    Private Sub LoadPlayer(Optional ByVal NoReply As Boolean = False)
        ' NewFileName is cleared first, so the path chosen in the file dialog no longer applies
        ' once loading begins.
        NewFileName = Nothing
        Instructions_Shadow.Hide()
        Instructions.Hide()
        ' Two informational messages are shown before the player is touched, each closed with OK.
        EndProgress2()
        ShowRequest(GetText(500, 0, False), "&OK", "", "", False, 0)
        ShowRequest(GetText(169, 0, False), "&OK", "", "", False, 0)
        ' The mask button is brought to the front and shown while Marker and Button_ChangePos are
        ' hidden. Me.Update repaints before playback starts.
        Button_Mask.BringToFront()
        Button_Mask.Show()
        Marker.Hide()
        Button_ChangePos.Hide()
        Me.Update()
        ' Only when AMPlayerRun is False: the loading timer starts, a notice is shown, and Started
        ' is set.
        If AMPlayerRun = False Then
            Timer_PlayerLoading.Start()
            Dim WinVers = Environment.OSVersion.ToString
            ' When the OS version string contains "6.0", the second part of text 275 is appended
            ' to the notice.
            If InStr(WinVers, "6.0") > 0 Then
                Label_ShowMessage.Text = GetText(275, 0, False) & " " & GetText(275, 1, False)
            Else
                Label_ShowMessage.Text = GetText(275, 0, False)
            End If
            ' The shadow label is sized to the message label so the two overlap exactly.
            Label_ShowMessage_Shadow.Width = Label_ShowMessage.Width
            Label_ShowMessage_Shadow.Height = Label_ShowMessage.Height
            Label_ShowMessage.Show()
            Label_ShowMessage_Shadow.Show()
            Me.Update()
            Started = True
        End If
        GetMediaLength = False
        DisableButtons()
        ShowPleaseWait(GetText(279, 0, False))
        ' Playback is started on the player control, then Timer_Media starts.
        MyPlayer.Ctlcontrols.play()
        Timer_Media.Start()
    End Sub

    Private Sub Button_Open_Click(sender As Object, e As EventArgs) Handles Button_Open.Click
        Dim Message As String
        ' When the player is not ready yet, only the wait message is shown and FileToOpen records
        ' the click instead of opening.
        If PlayerReady = True Then
            OpenFile()
        Else
            Message = GetText(279, 0, False)
            ShowPleaseWait(Message)
            FileToOpen = True
            Exit Sub
        End If
    End Sub
End Class
