Partial Public Class Start
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Puts the captions of the start screen in the user's language (the designer holds the French
    ''' ones). The subject and teacher buttons are captioned by GetSubjects and GetTeachers.
    ''' </summary>
    Private Sub SetButtons()
        Me.Text = "Médiacours - " & GetText(603, 0, False)
        Label_Click.Text = GetText(497, 0, False) & "..."
        Label_System.Text = GetText(244, 0, False)
        ' The leading spaces keep the caption clear of the button's image.
        Button_Help.Text = "            " & GetText(10, 0, False)
        Button_Back.Text = GetText(231, 0, False)
        Button_Quit.Text = GetText(213, 0, False)
        Button_Password.Text = GetText(179, 0, False)
    End Sub

    ''' <summary>
    ''' On the subject list, adds a subject (AddSubject). On a subject's teacher list (Back shown),
    ''' adds a teacher: the name is asked until it is allowed, and the teacher's folder is made
    ''' under the subject.
    ''' </summary>
    Private Sub Button_AddName_Click(sender As Object, e As EventArgs) Handles Button_AddName.Click
        Dim NewTeacher As String
        Dim Allowed As Integer

        If Panel_Splash.Visible = True Then Exit Sub

        If Button_Back.Visible = False Then
            AddSubject()
            Exit Sub
        End If

        Do
            NewTeacher = ShowAsk(GetText(17, 0, False).Replace("&", ""), GetText(334, 0, False), "", False, False)
            If NewTeacher = Nothing Or NewTeacher = "Cancel" Then Exit Sub
            NewTeacher = NewTeacher.Trim
            Allowed = CheckForbidden(NewTeacher)
            If Allowed = -1 Then Exit Sub
        Loop Until Allowed = 1

        ' The shared folder and the year folder are not teachers, and an existing teacher stays as
        ' it is.
        If Directory.Exists(saverep & language & "\teachers\" & NewTeacher) Or NewTeacher = "COMMON_RESOURCES" Or NewTeacher = CurrentYear Then
            ShowRequest(GetText(603, 1, False), "&OK", "", "", False, 0)
            Exit Sub
        End If

        Directory.CreateDirectory(saverep & language & "\teachers\" & NewTeacher)
        GetTeachers(language)
    End Sub

    ''' <summary>
    ''' The administration corner opens the setup program (ObriBex.exe, installed beside this
    ''' program), where the school's settings, subjects and master password are kept.
    ''' </summary>
    Private Sub Panel_Admin_MouseDown(sender As Object, e As MouseEventArgs) Handles Panel_Admin.MouseDown
        Dim Setup As String = Path.Combine(Application.StartupPath, "ObriBex.exe")

        If Panel_Splash.Visible = True Then Exit Sub

        If Not File.Exists(Setup) Then
            Beep()
            Exit Sub
        End If

        Dim SetupProcess As New ProcessStartInfo(Setup)
        SetupProcess.WorkingDirectory = Application.StartupPath
        Process.Start(SetupProcess)
    End Sub

End Class
