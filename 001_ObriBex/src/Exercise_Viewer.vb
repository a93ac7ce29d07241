' Acts as a modal prompt within a setup flow and reports the user's choice back to SetupMDC by
' adding one string to SetupMDC.ListBox_Sorter before closing. A language button adds its own
' caption minus the first character. OK adds the upper-cased new subject once the user confirms
' it. Cancel, an empty subject, or closing while the list is still empty adds "Cancel". After the
' form is shown, a one-shot timer displays any pending request text, and the license panel either
' registers the installation or aborts setup and exits.
Imports System.Web
Imports System.Windows.Forms.Form
Imports System.Media

Public Class Exercise_Viewer

    Private Sub Exercise_Viewer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' Clears the subject, hides the optional panels and restores the base scaled size and
        ' control box, so the next showing starts from the default layout rather than the last
        ' panel used.
        TextBox_NewSubject.Text = Nothing
        Panel_Checklist.Hide()
        Panel_Computers.Hide()
        Panel_FTP.Hide()
        Panel_License.Hide()
        Me.Width = ScaleUp(509, False)
        Me.Height = ScaleUp(360, True)
        Me.ControlBox = True

    End Sub

    Private Sub Timer_Request_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Request.Tick

        ' Disabled first so the tick runs once per showing; only the Shown handler turns it back
        ' on.
        Timer_Request.Enabled = False
        If TextBox_Request.Text <> Nothing Then
            ShowRequest(TextBox_Request.Text, "&OK", "", "", False, 0)
            ' Cleared after display so the same request is not shown again the next time the form
            ' opens.
            TextBox_Request.Text = Nothing
        End If

        If TextBox_NewSubject.Visible = True Then TextBox_NewSubject.Focus()
    End Sub

    Private Sub Exercise_Viewer_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing

        ' Adds a fallback answer only when nothing has been added yet, so the caller never finds
        ' an empty list after this form closes.
        If SetupMDC.ListBox_Sorter.Items.Count = 0 Then
            SetupMDC.ListBox_Sorter.Items.Add("Cancel")

        End If
    End Sub

    Private Sub Exercise_Viewer_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        ' Places the form at a fixed scaled offset from SetupMDC's top-left corner, 280 across and
        ' 40 down before scaling.
        Me.Left = SetupMDC.Left + ScaleUp(280, False)
        Me.Top = SetupMDC.Top + ScaleUp(40, True)
        SetText()

    End Sub

    Private Sub SetText()

        ' Each caption comes from GetText by numeric id, and several labels deliberately share the
        ' same id.
        Label_Master2.Text = GetText(135, 0, False)
        Label_Others.Text = GetText(136, 0, False)
        Label_NonMaster2.Text = GetText(137, 0, False)

        Label_Instructions.Text = GetText(49, 0, False)
        Label_ThisComputer.Text = GetText(40, 0, False)
        Label_IniFile2.Text = GetText(41, 0, False)
        Label_Audio2.Text = GetText(42, 0, False)
        Label_System.Text = GetText(43, 0, False)
        Label_ComputerList2.Text = GetText(44, 0, False)
        Label_Computerlist2Explanation.Text = GetText(45, 0, False)
        Label_Password2.Text = GetText(46, 0, False)
        Label_GradeSystem2.Text = GetText(17, 0, False)
        Label_FTP2.Text = GetText(138, 0, False)
        Label_SchoolYear2.Text = GetText(47, 0, False)
        Label_Icons.Text = GetText(48, 0, False)

        Label_Apps.Text = GetText(139, 0, False)
        Label_Volume_Controls.Text = GetText(140, 0, False)

        ' FTP
        Label_Deleting.Text = GetText(160, 0, False)
        Label_Network.Text = GetText(161, 0, False) '"Local network version"
        Label_Temporary.Text = GetText(163, 0, False)
        Label_Never.Text = GetText(164, 0, False)
        Label_Class1.Text = GetText(166, 0, False)
        Label_Class2.Text = GetText(166, 0, False)
        Label_Exercise1.Text = GetText(169, 0, False)
        Label_Exercise2.Text = GetText(169, 0, False)
        Label_ExerciseC.Text = GetText(169, 0, False)
        Label_ExerciseT.Text = GetText(169, 0, False)
        Label_Student1.Text = GetText(167, 0, False)
        Label_Student2.Text = GetText(167, 0, False)
        Label_Subject1.Text = GetText(168, 0, False)
        Label_Subject2.Text = GetText(168, 0, False)
        Label_SubjectC.Text = GetText(168, 0, False)
        Label_SubjectT.Text = GetText(168, 0, False)

        Label_Project.Text = GetText(170, 0, False)
        Label_Teacher1.Text = GetText(171, 0, False)
        Label_Teacher2.Text = GetText(171, 0, False)
        Label_local.Text = GetText(172, 0, False)
        Label_Grading.Text = GetText(173, 0, False)
        Label_Exercises.Text = GetText(174, 0, False)

    End Sub

    Private Sub Exercise_Viewer_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Shown

        Timer_Request.Enabled = True

    End Sub

    Public Shared Sub Button_Language_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles Button_Deutsch.Click, Button_English.Click, Button_Español.Click, Button_Français.Click, Button_Italiano.Click

        ' sender is Object, so Text is read late-bound from whichever language button raised the
        ' event.
        Dim LanguageText As String = sender.Text
        'remove prefix '&'
        LanguageText = LanguageText.Substring(1, LanguageText.Length - 1)
        SetupMDC.ListBox_Sorter.Items.Add(LanguageText)
        ' The method is Shared, so it closes the form through its default instance rather than Me.
        Exercise_Viewer.Close()

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Dim Response As String

        If TextBox_NewSubject.Text <> Nothing Then
            Dim Subject_Request As String = TextBox_NewSubject.Text
            ' For example "math" becomes "MATH"; writing it back keeps the textbox equal to the
            ' value later added to the list.
            Subject_Request = Subject_Request.ToUpper
            TextBox_NewSubject.Text = Subject_Request
            Response = ShowRequest(Subject_Request & " " & GetText(51, 0, False), GetText(52, 0, False), GetText(53, 0, False), "", False, 0)
            ' ShowRequest's answer is compared with the same text passed as its first button
            ' caption; any other answer leaves the form open so the subject can be edited.
            If Not Response = GetText(52, 0, False) Then Exit Sub
            SetupMDC.ListBox_Sorter.Items.Add(TextBox_NewSubject.Text)
        Else
            SetupMDC.ListBox_Sorter.Items.Add("Cancel")
        End If
        Close()

    End Sub

    Private Sub Button_Cancel_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Cancel.Click

        SetupMDC.ListBox_Sorter.Items.Add("Cancel")
        Close()

    End Sub

    Private Sub CheckBoxes_MouseEnter(ByVal sender As Object, ByVal e As System.EventArgs)

        ' Disabling the control while the pointer is over it keeps it from being clicked;
        ' MouseLeave re-enables it.
        sender.Enabled = False

    End Sub

    Private Sub CheckBoxes_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs)

        sender.enabled = True

    End Sub

    Private Sub TextBox_License_GotFocus(ByVal sender As Object, ByVal e As System.EventArgs) Handles TextBox_License.GotFocus

        ' Moves focus straight to Agree, so the license text never keeps the caret and the
        ' keyboard lands on the accept button.
        Button_Agree.Focus()

    End Sub

    Private Sub Button_Agree_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Agree.Click

        Register()
        Me.Close()
    End Sub

    Private Sub Register()

        'Register installation - requires administrator permission

        Try

            Dim INIFile As New IniFile(Application.StartupPath & "\Branelio.ini")
            ' The INI flag is written before the process starts, so it stays set even if starting
            ' the process then throws.
            INIFile.WriteString("Settings", "Registered", "Yes")

            ' The DLL path is quoted to survive spaces in the startup folder, and /s is passed
            ' after it.
            Process_RegisterDLL.StartInfo.Arguments = """" & Application.StartupPath & "\XZip.dll"" /s"

            Process_RegisterDLL.Start()
        Catch ex As Exception
            ' Any failure in either step is shown as the full exception text and does not stop the
            ' form from closing.
            MsgBox(ex.ToString)
        End Try

    End Sub

    Private Sub Button_Refuse_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Refuse.Click

        ' The flag is set before SetupMDC is closed, and Application.Exit then ends the
        ' application.
        SetupMDC.InstallAborted = True
        Me.Close()
        SetupMDC.Close()
        Application.Exit()

    End Sub

    Private Sub Button_EN_FR_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_EN_FR.Click

        ' 0 = English
        ' 1 = French

        Dim Strings() As String = TextBox_LicenseTexts.Text.Split("§"c)
        ' The button caption doubles as the current state: when it offers English, English is
        ' shown and the caption switches to offer French. TextBox_LicenseTexts must contain at
        ' least one '§' for Strings(1) to exist.
        If Button_EN_FR.Text = "See document in English" Then
            TextBox_License.Text = Strings(0).Trim
            Button_EN_FR.Text = "Voir document en français"
            Button_Agree.Text = "I agree"
            Button_Refuse.Text = "I do not agree."

        Else
            TextBox_License.Text = Strings(1).Trim
            Button_EN_FR.Text = "See document in English"
            Button_Agree.Text = "J'accepte"
            Button_Refuse.Text = "Je n'accepte pas."
        End If

    End Sub

    Private Sub TextBox_NewSubject_KeyDown(ByVal sender As System.Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles TextBox_NewSubject.KeyDown

        ' Enter follows exactly the same path as clicking OK, confirmation prompt included.
        If e.KeyCode = Keys.Enter Then Button_OK.PerformClick()

    End Sub
End Class
