' Runs the teacher console form: on load it fills the lists of personal folders, common resources,
' classes, class files and students from folders under saverep & language, and it handles keys and
' drops on those lists. While Panel_Overlay4 is shown, the keyboard drives grade entry. Rows are
' found by name (Panel n, Label_Grade n, Label_Total n), CurrentLine picks the active row and
' CurrentLineTotal bounds it, KeyPress filters and builds grades, KeyUp moves between rows, and
' Enter saves. A drop on ListBox_Perso or ListBox_Common records its list in ListToDo, and a
' delayed responder acts only if that value is still there.
Option Explicit On

Imports System.IO

Imports CefSharp
Imports CefSharp.WinForms

Imports ManagedWinapi

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' When True and ShutDown is False, closing the form first asks the user whether to quit.
    ''' </summary>
    Public Busy As Boolean
    Dim Classes() As String
    Dim FileNameToDisplay As String
    Dim NameChange As Boolean
    Dim BrowserReady As Boolean
    ''' <summary>
    ''' 1-based number of the highlighted grade row, used to build control names; it must stay
    ''' within 1..CurrentLineTotal for the name lookups to find a panel.
    ''' </summary>
    Dim CurrentLine As Byte
    Dim CurrentLineTotal As Byte
    Dim Provenance As Byte
    ''' <summary>
    ''' 0 means no pending drop, 1 a drop on ListBox_Perso and 2 a drop on ListBox_Common; each
    ''' responder checks for its own value and resets it to 0.
    ''' </summary>
    Dim ListToDo As Byte

    Private Sub Teacher_Console_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        ' Clearing the URL stops playback before any prompt can appear.
        SoundPlayer.URL = vbNullString

        If Busy And ShutDown = False Then
            ' Only the answer equal to GetText(213) clears Busy and closes Start; any other answer
            ' cancels the close and the form stays open.
            Dim Document As String = ShowRequest(GetText(446, 0, False), "&OK", GetText(213, 0, False), "", False, 0)

            If Document = GetText(213, 0, False) Then
                Busy = False
                Start.Close()
                Exit Sub
            Else
                e.Cancel = True
                Exit Sub
            End If
        End If

        If LangTool.Visible Then LangTool.Close()
        ' While Transitioning is set, Start stays open.
        If Transitioning = False Then Start.Close()
    End Sub

    Private Sub Teacher_Console_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        Instructions.Hide()
        Instructions_Shadow.Hide()

        If Panel_Overlay4.Visible = True Then
            ' In grade entry, Back or Delete empties the current row's grade label and keeps it in
            ' the highlight pink; this needs a panel named "Panel" & CurrentLine to exist.
            If e.KeyCode = Keys.Back Or e.KeyCode = Keys.Delete Then
                Dim Array() As Control = Me.Controls.Find("Panel" & CurrentLine, True)
                Dim Ctl As Control

                For Each Ctl In Array(0).Controls
                    If Ctl.Name = "Label_Grade" & CurrentLine Then
                        Ctl.Text = Nothing
                        Ctl.BackColor = Color.FromArgb(255, 191, 255)
                    End If
                Next
            End If
        Else
            If e.KeyCode = Keys.F1 Then
                ' F1 opens the video only while overlay 1 or 3 is showing.
                If Panel_Overlay1.Visible = True Or Panel_Overlay3.Visible = True Then ShowVideo()
            End If
        End If
    End Sub

    Private Sub Teacher_Console_KeyUp(sender As Object, e As KeyEventArgs) Handles Me.KeyUp
        If NameChange Then NameChange = False

        If Panel_Overlay4.Visible = True Then
            If e.KeyCode = Keys.Enter Then
                ' Enter saves the grades through UpdateGradesFile and skips row navigation.
                UpdateGradesFile()
                Exit Sub
            End If

            ' With no rows there is nothing to move between.
            If CurrentLineTotal = 0 Then Exit Sub

            ' Up and Down move CurrentLine by one and repaint every row: the current grade label
            ' pink (255,191,255), the rest blue (128,191,255). For example, with 3 rows and
            ' CurrentLine 2, Up makes row 1 pink and rows 2 and 3 blue. At either end the key only
            ' beeps.
            If e.KeyCode = Keys.Up Then
                If CurrentLine > 1 Then
                    CurrentLine -= 1

                    For k = 1 To CurrentLineTotal
                        Dim Array() As Control = Me.Controls.Find("Panel" & k, True)
                        Dim Ctl As Control

                        For Each Ctl In Array(0).Controls
                            If Ctl.Name = "Label_Grade" & k Then
                                If k = CurrentLine Then
                                    Ctl.Focus()
                                    Ctl.BackColor = Color.FromArgb(255, 191, 255)
                                Else
                                    Ctl.BackColor = Color.FromArgb(128, 191, 255)
                                End If
                            End If
                        Next
                    Next
                Else
                    Beep()
                End If

                ' Focus ends on Button_Update whether or not the row moved.
                Button_Update.Focus()
            ElseIf e.KeyCode = Keys.Down Then
                If CurrentLine < CurrentLineTotal Then
                    CurrentLine += 1

                    For k = 1 To CurrentLineTotal
                        Dim Array() As Control = Me.Controls.Find("Panel" & k, True)
                        Dim Ctl As Control

                        For Each Ctl In Array(0).Controls
                            If Ctl.Name = "Label_Grade" & k Then
                                If k = CurrentLine Then
                                    Ctl.BackColor = Color.FromArgb(255, 191, 255)
                                    Ctl.Focus()
                                Else
                                    Ctl.BackColor = Color.FromArgb(128, 191, 255)
                                End If
                            End If
                        Next
                    Next
                Else
                    Beep()
                End If

                Button_Update.Focus()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Filters each typed character by GradeSystem: 2 allows A–F, 6 allows A–D and F, 7 allows A–E
    ''' (both cases), 4 allows digits 1–6, and all of these also allow + and -. Any other system
    ''' allows digits only. Backspace passes the filter without setting GradeOK, so it changes
    ''' nothing here; other keys beep.
    ''' </summary>
    Private Sub Teacher_Console_KeyPress(sender As Object, e As KeyPressEventArgs) Handles Me.KeyPress
        Dim GradeOK As Boolean
        Dim TotalMax As Integer

        If Panel_Overlay4.Visible = True Then
            ' Without rows a message is shown and the key is ignored.
            If CurrentLineTotal = 0 Then
                ShowRequest(GetText(272, 0, False), "&OK", "", "", False, 0)
                Exit Sub
            End If

            If GradeSystem = 2 Then
                Dim AllowedEntry As String = "+-AaBbCcDdEeFf"

                If InStr(AllowedEntry, e.KeyChar) > 0 Then
                    GradeOK = True
                Else
                    If e.KeyChar = Chr(8) Then
                    Else
                        Beep()
                        Exit Sub
                    End If
                End If
            ElseIf GradeSystem = 4 Then
                Dim AllowedEntry As String = "123456+-"

                If InStr(AllowedEntry, e.KeyChar) > 0 Then
                    GradeOK = True
                Else
                    If e.KeyChar = Chr(8) Then
                    Else
                        Beep()
                        Exit Sub
                    End If
                End If
            ElseIf GradeSystem = 6 Then
                Dim AllowedEntry As String = "+-AaBbCcDdFf"

                If InStr(AllowedEntry, e.KeyChar) > 0 Then
                    GradeOK = True
                Else
                    If e.KeyChar = Chr(8) Then
                    Else
                        Beep()
                        Exit Sub
                    End If
                End If
            ElseIf GradeSystem = 7 Then
                Dim AllowedEntry As String = "+-AaBbCcDdEe"

                If InStr(AllowedEntry, e.KeyChar) > 0 Then
                    GradeOK = True
                Else
                    If e.KeyChar = Chr(8) Then
                    Else
                        Beep()
                        Exit Sub
                    End If
                End If
            Else
                If IsNumeric(e.KeyChar) Then
                    GradeOK = True
                Else
                    If e.KeyChar = Chr(8) Then
                    Else
                        Beep()
                        Exit Sub
                    End If
                End If
            End If

            If GradeOK Then
                Dim Stre As Label

                ' Label_Grade is the fallback target, so Stre is never Nothing if no row label
                ' matches.
                Stre = Label_Grade

                Dim Value As String = ""

                ' Finds the current row's grade label and, for the numeric systems 1, 3 and 5, its
                ' maximum from the Label_Total text after the first character. A two-character
                ' text yields one digit (for example "x8" gives 8); a longer one yields the next
                ' two characters (for example "x20" gives 20).
                For k = 1 To CurrentLineTotal
                    Dim Array() As Control = Me.Controls.Find("Panel" & k, True)
                    Dim Ctl As Control

                    For Each Ctl In Array(0).Controls
                        If Ctl.Name = "Label_Grade" & CurrentLine Then

                            If k = CurrentLine Then
                                Stre = Ctl

                                If CurrentLineTotal > 1 Then
                                    Ctl.BackColor = Color.FromArgb(255, 191, 255)
                                End If

                                Dim Temp As String = Ctl.Text
                            Else
                                Ctl.BackColor = Color.FromArgb(128, 191, 255)
                            End If
                        ElseIf Ctl.Name = "Label_Total" & CurrentLine Then
                            If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                                Value = Ctl.Text

                                If Value.Length = 2 Then
                                    TotalMax = CInt(Value.Substring(1, 1))
                                Else
                                    TotalMax = CInt(Value.Substring(1, 2))
                                End If
                            End If
                        End If
                    Next
                Next

                If GradeSystem = 1 Or GradeSystem = 3 Or GradeSystem = 5 Then
                    ' A lone "0" is replaced rather than extended, so no leading zero builds up.
                    If Stre.Text <> "0" Then
                        Stre.Text &= e.KeyChar
                    Else
                        Stre.Text = e.KeyChar
                    End If

                    ' A value above the maximum turns red, beeps and is cleared after a 500 ms
                    ' blocking pause. For example, with TotalMax 20, typing 2 then 5 gives "25",
                    ' which is cleared.
                    If CDbl(Stre.Text) > TotalMax Then
                        Stre.ForeColor = Color.Red
                        Stre.Update()
                        Beep()
                        Sleep(500)
                        Stre.Text = Nothing
                        Stre.ForeColor = Color.Black
                    End If
                ElseIf GradeSystem = 4 Then
                    Dim Add As Char = Nothing
                    Dim Grade As Integer

                    If Not IsNumeric(e.KeyChar) Then
                        Add = e.KeyChar
                    Else
                        Grade = CInt(e.KeyChar.ToString)
                    End If

                    ' An empty grade cannot start with a sign.
                    If Stre.Text = Nothing Then
                        If Add <> Nothing Then
                            Beep()
                            Exit Sub
                        End If

                        Stre.Text &= e.KeyChar

                    ElseIf Stre.Text.Length = 1 Then

                        ' On a single digit, a new digit replaces it, and "6+" and "1-" are
                        ' refused with a beep.
                        If Add = Nothing Then
                            Stre.Text = Grade
                            Exit Sub

                        ElseIf Add = "+" And Stre.Text = "6" Then
                            Beep()
                            Exit Sub
                        ElseIf Add = "-" And Stre.Text = "1" Then
                            Beep()
                            Exit Sub
                        End If

                        Stre.Text &= Add

                    ElseIf Stre.Text.Length = 2 Then

                        ' On a two-character grade, a sign replaces the sign and a digit replaces
                        ' the digit while keeping the sign, so "3+" then 5 gives "5+".
                        If Not Add = Nothing Then
                            Stre.Text = Stre.Text(0) & Add
                            Exit Sub
                        Else
                            Stre.Text = e.KeyChar & Stre.Text(1)
                        End If
                    End If
                Else
                    ' Letter systems store letters in upper case: an empty grade takes only a
                    ' letter, a single letter takes a trailing sign or is replaced, and a
                    ' two-character grade swaps its sign or is replaced whole. For example, "B"
                    ' then + gives "B+", and then c gives "C".
                    Dim Add As String = e.KeyChar

                    If Stre.Text = Nothing Then
                        If Add = "+" Or e.KeyChar = "-" Then
                            Beep()
                            Exit Sub
                        Else
                            Stre.Text = Add.ToUpper
                        End If

                    ElseIf Stre.Text.Length = 1 Then
                        If Add = "-" Or Add = "+" Then
                            Stre.Text &= Add
                        Else
                            Stre.Text = Add.ToUpper
                        End If

                    ElseIf Stre.Text.Length = 2 Then

                        If Add = "-" Or Add = "+" Then
                            Stre.Text = Stre.Text(0) & e.KeyChar

                        ElseIf Not (e.KeyChar = Chr(8)) Then
                            Stre.Text = Add.ToUpper
                        End If
                    End If
                End If
            End If
        End If
    End Sub

    Private Sub Teacher_Console_Load(sender As Object, e As EventArgs) Handles MyBase.Load

        ' When Documents lies under OneDrive, the personal folder becomes the Documents library
        ' file under the drive root taken from the first three characters of MyPictures (Personal
        ' if that lookup fails); otherwise it is the Personal folder.
        If InStr(Environment.GetFolderPath(Environment.SpecialFolder.Personal), "OneDrive") > 0 Then
            Dim MyFiles As String

            Try
                MyFiles = Environment.GetFolderPath(Environment.SpecialFolder.MyPictures)
            Catch ex As Exception
                MyFiles = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
            End Try

            Dim Lett As String = MyFiles.Substring(0, 3)
            Dim User As String = Environment.UserName

            OpenPersoFolder = Lett & "Users\" & User & "\AppData\Roaming\Microsoft\Windows\Libraries\Documents.library-ms"
        Else
            OpenPersoFolder = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
        End If

        Dim Posit As New Point(TheLeft, TheTop)

        Me.Location = Posit

        ' Heights are scaled from design sizes, so 384 with ScaleH 1.25 gives 480.
        ListBox_Common.Height = CInt(384 * ScaleH)
        ListBox_Perso.Height = CInt(384 * ScaleH)
        ListBox_ClassList.Height = CInt(384 * ScaleH)
        ListBox_Class.Height = CInt(384 * ScaleH)
        ListBox_Classes.Height = CInt(192 * ScaleH)
        ListBox_Open.Height = CInt(128 * ScaleH)

        ' Screens shorter than 770 pixels get a fixed form height of 735.
        If Screen.PrimaryScreen.Bounds.Height < 770 Then
            Me.Height = 735
        End If

        With SoundPlayer
            .Left = ScaleUp(742, False)
            .Top = ScaleUp(35, True)
            .Width = ScaleUp(229, False)
            .Height = ScaleUp(45, True)
        End With

        ' The rounded panel copies Start's size and position so both forms line up.
        Panel_RoundShape.Width = Start.Panel_RoundShape.Width
        Panel_RoundShape.Height = Start.Panel_RoundShape.Height
        Panel_RoundShape.Left = Start.Panel_RoundShape.Left
        Panel_RoundShape.Top = Start.Panel_RoundShape.Top

        ' Opening a class and the network button are enabled only for the master.
        If IsMaster Then
            Button_OpenClass.Enabled = True
            Button_Network.Enabled = True
        Else
            Button_OpenClass.Enabled = False
            Button_Network.Enabled = False
        End If

        If LastWindowState = 1 Then
            WindowState = FormWindowState.Maximized
        Else
            WindowState = FormWindowState.Normal
        End If

        TextBox_UserName.Text = teacher
        TextBox_UserName2.Text = teacher & " - " & language

        ' The list-filling block runs only while ListBox_Perso is still empty.
        If ListBox_Perso.Items.Count = 0 Then
            ' Without the language folder there is nothing to show, so Start is closed and loading
            ' stops.
            If Directory.Exists(saverep & language) = False Then
                ShowRequest(GetText(447, 0, False), "&OK", "", "", False, 0)
                Start.Close()
                Return
            End If

            Call SetButtons1()
            Call GetProjectFiles()
            Call GetCommonFiles()

            ' classes.rep holds one class per line. The file is split on LF and each entry
            ' trimmed, which also removes CR from CRLF files. An empty or missing file ends
            ' loading before any class is selected.
            Dim Files As String = ReadThisFile(saverep & language & "\teachers\" & teacher & "\" & CurrentYear & "\classes.rep")
            Dim Contents() As String
            Dim Contents2 As String = ""
            Dim Fichier As String

            If Files = Nothing Then Exit Sub

            Contents = Files.Split(vbLf)

            For k = 0 To Contents.Length - 1
                Fichier = Contents(k).Trim
                ListBox_Classes.Items.Add(Fichier)
            Next k

            Contents2 = Contents(0).Trim

            ' The first class becomes SelectedClass, and its student list and files are loaded.
            ListBox_Classes.SelectedIndex = 0
            Contents2 = ListBox_Classes.SelectedItem

            SelectedClass = Contents2
            getClassList(SelectedClass)

            Try
                ' Class files are the .mdc files of the class folder, listed without their
                ' extension. A missing folder makes GetFiles throw, which shows the error message
                ' instead.
                Dim Classe() As String = Directory.GetFiles(saverep & language & "\" & CurrentYear & "\classes\" & Contents2, "*.mdc")
                Dim Temp As String

                If Not Classe.Length = 0 Then
                    For k = 0 To Classe.Length - 1
                        Temp = Classe(k).Trim
                        Dim Temp2 As String = Path.GetFileNameWithoutExtension(Temp)
                        ListBox_Class.Items.Add(Temp2)
                    Next
                End If

            Catch ex As Exception
                ShowRequest("Error: class folders have been deleted.", "&OK", "", "", False, 0)
            End Try

            Label_Class.Text = GetText(388, 0, False) & " " & Contents2
            Label_ClassList.Text = GetText(416, 0, False) & " " & Contents2

            GetOpenClasses()

            ' The first student is preselected and kept in Student.
            If ListBox_ClassList.Items.Count <> 0 Then
                ListBox_ClassList.SelectedIndex = 0
                Student = ListBox_ClassList.Items(0)
            End If
        End If
    End Sub

    ''' <summary>
    ''' Lists the subfolders of the teacher's folder by name, leaving out the one named after
    ''' CurrentYear, which holds the class data read in Load.
    ''' </summary>
    Sub GetProjectFiles()
        ListBox_Perso.SuspendLayout()
        ListBox_Perso.Items.Clear()
        Dim Fich As String = ""

        Dim Dirlist() As String = Directory.GetDirectories(saverep & language & "\teachers\" & teacher)

        If Dirlist.Length > 0 Then
            For k = 0 To Dirlist.Length - 1
                Fich = Dirlist(k)

                Fich = Path.GetFileName(Fich)

                If Fich = CurrentYear Then Continue For
                ListBox_Perso.Items.Add(Fich)
            Next k
        End If

        ListBox_Perso.ResumeLayout()
        ListBox_Perso.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Lists the shared resource folders, leaving out the three media folders.
    ''' </summary>
    Private Sub GetCommonFiles()
        Dim Common() As String = Directory.GetDirectories(saverep & language & "\teachers\COMMON_RESOURCES")
        Dim Fiche As String

        ListBox_Common.SuspendLayout()
        ListBox_Common.Items.Clear()

        If Common.Length = 0 Then
        Else
            For k = 0 To Common.Length - 1
                Fiche = Common(k)
                Fiche = Path.GetFileName(Fiche)

                If Not Fiche = "media_audio" And Not Fiche = "media_images" And Not Fiche = "media_video" Then
                    ListBox_Common.Items.Add(Fiche)
                End If
            Next
        End If

        ListBox_Common.ResumeLayout()
        ListBox_Common.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Waits about half a second (21 × 25 ms), then runs the drop action only if ListToDo is still
    ''' 1. ListToDo is reset so the transition runs once.
    ''' </summary>
    Private Async Sub ListBoxPerso_Response()
        ' 21 delays of 25 ms give about 525 ms; a later drop that changes ListToDo in the meantime
        ' cancels this action.
        For k = 0 To 20
            Await Task.Delay(25)
        Next k

        If ListToDo = 1 Then
            Button_Delete_Ex_Click(Nothing, Nothing)
            ListToDo = 0
        End If
    End Sub

    Private Sub ListBox_Perso_DragDrop(sender As Object, e As DragEventArgs) Handles ListBox_Perso.DragDrop
        ' ListToDo 1 names the drop on this list; while the browser is not ready, the loading
        ' timer runs it later.
        ListToDo = 1
        If BrowserReady = True Then
            ListBoxPerso_Response()
        Else
            ' While the browser is not ready, only the wait display is shown and ListToDo stays
            ' set.
            ShowPleaseWait()
        End If
    End Sub

    ''' <summary>
    ''' Reads Returns as comma-separated numbers, needing at least three fields. Field 1 = 0 shows a
    ''' message, and field 2 = 0 stops silently. In both cases Returns is left as it was.
    ''' </summary>
    Sub OpenExercise3()
        Dim Chk() As String = Returns.Split(",")

        If CDbl(Chk(1)) = 0 Then
            ShowRequest(GetText(535, 0, False), "&OK", "", "", False, 0)
            Exit Sub
        End If

        If CDbl(Chk(2)) = 0 Then Exit Sub

        ' Only field 1 values below 3 change screen: field 0 = 1 goes to transition 4, 2 to
        ' transition 3 without video, and any other value to transition 3 with video. For example,
        ' "2,1,1" sets IsVideo False and calls Transition(3, True).
        If CDbl(Chk(1)) < 3 Then
            If CDbl(Chk(0)) = 1 Then
                Transition(4, True)
            ElseIf CDbl(Chk(0)) = 2 Then
                IsVideo = False
                Transition(3, True)
            Else
                IsVideo = True
                Transition(3, True)
            End If
        End If

        ' Returns is cleared only on the paths that get past both zero checks.
        Returns = Nothing
    End Sub

    Private Sub ListBox_Perso_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox_Perso.MouseMove
        With ListBox_Perso
            ' IndexFromPoint gives -1 off the items, so names are shown only when hovering over a
            ' real entry, at the cursor height.
            Dim index = .IndexFromPoint(New Point(e.X, e.Y))

            If index >= 0 AndAlso Not (.Items(index) = Nothing) Then
                FileNameToDisplay = ListBox_Perso.Items(index).ToString

                DisplayNames(ListBox_Perso, e.Y)
            End If
        End With
    End Sub

    Private Async Sub ListBoxCommon_Response()
        For k = 0 To 20
            Await Task.Delay(25)
        Next

        ' Acts only if the last drop was on the common list; a drop on the personal list meanwhile
        ' leaves it for that responder.
        If ListToDo = 2 Then
            Button_Delete_Resource_Click(Nothing, Nothing)
            ListToDo = 0
        End If
    End Sub

    Private Sub ListBox_Common_DragDrop(sender As Object, e As DragEventArgs) Handles ListBox_Common.DragDrop
        ' 2 marks the common list as the drop target.
        ListToDo = 2
        If BrowserReady = True Then
            ListBoxCommon_Response()
        Else
            ShowPleaseWait()
        End If
    End Sub

    Private Sub ListBox_Common_MouseMove(sender As Object, e As MouseEventArgs) Handles ListBox_Common.MouseMove
        With ListBox_Common
            Dim index = .IndexFromPoint(New Point(e.X, e.Y))

            ' As for the personal list, the hovered item's name is shown next to the cursor.
            If index >= 0 AndAlso Not (.Items(index) = Nothing) Then
                FileNameToDisplay = ListBox_Common.Items(index).ToString

                DisplayNames(ListBox_Common, e.Y)
            End If
        End With
    End Sub
End Class
