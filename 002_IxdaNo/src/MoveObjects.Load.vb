' Positions the form and sets its checkboxes from shared settings when it loads, and switches a
' limit on attempts for the selected object on or off. The form is placed relative to Audio_Video,
' the language checkboxes show whether the current language matches the default, and the task and
' player-button checkboxes follow Dtype. The attempts button passes a trimmed object name to
' Audio_Video.SetTrigger and shows or hides the counter controls to match.
Imports System.Xml.XPath
Imports NAudio.Wave
Imports System.Windows.Forms
Imports System.Web

Partial Public Class MoveObjects
    Inherits System.Windows.Forms.Form

    Private Sub MoveObjects_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Me.Left = Audio_Video.Left + ScaleUp(590, False)
        Me.Top = Audio_Video.Top + ScaleUp(50, Me.Top <> 0)
        SetButtons()

        If DefaultLanguage = "ENGLISH_US" Then
            Dim T = CheckBox_DefaultLanguage.Text
            T = T.Replace("ENGLISH_US", "ENGLISH")
            CheckBox_DefaultLanguage.Text = T
        End If

        ' ENGLISH counts as matching an ENGLISH_US default, so the default box stays checked and
        ' locked and the language box is hidden.
        If DefaultLanguage = language Or (language = "ENGLISH" And DefaultLanguage = "ENGLISH_US") Then
            CheckBox_DefaultLanguage.Checked = True
            CheckBox_Language.Hide()
            CheckBox_DefaultLanguage.Enabled = False
        Else
            CheckBox_DefaultLanguage.Enabled = True
            CheckBox_Language.Show()
            If UseLanguage Then CheckBox_Language.Checked = True Else CheckBox_Language.Checked = False
        End If

        ' Dtype above 2 means tasks are not shown, and Dtype 2 or 4 means player buttons; Dtype 3,
        ' for example, gives hidden tasks, no player buttons and an enabled preview counter.
        If Dtype > 2 Then
            CheckBox_TasksNotShown.Checked = True
            CheckBox_TasksShown.Checked = False
        Else
            CheckBox_TasksNotShown.Checked = False
            CheckBox_TasksShown.Checked = True
        End If

        If Dtype = 2 Or Dtype = 4 Then
            CheckBox_PlayerButtons.Checked = True
            CheckBox_NoPlayerButtons.Checked = False
            Dcounter.Enabled = False
            Label_PreviewsNo.Enabled = False
            Button_CounterUp3.Enabled = False
            Button_CounterUp3.BackgroundImage = My.Resources.counterUpD
            Button_CounterDown3.Enabled = False
            Button_CounterDown3.BackgroundImage = My.Resources.counterdownD
        Else
            CheckBox_PlayerButtons.Checked = False
            CheckBox_NoPlayerButtons.Checked = True
            Dcounter.Enabled = True
            Label_PreviewsNo.Enabled = True
            Button_CounterUp3.Enabled = True
            Button_CounterUp3.BackgroundImage = My.Resources.counterUp
            Button_CounterDown3.Enabled = True
            Button_CounterDown3.BackgroundImage = My.Resources.counterdown
        End If
    End Sub

    Private Sub Button_AttemptsLimit_Click(sender As Object, e As EventArgs) Handles Button_AttemptsLimit.Click
        Dim t As String = Audio_Video.ObjectSelected.Name
        ' Drops the first two characters, so "ab7" becomes "7"; a name shorter than two characters
        ' makes Substring throw.
        t = t.Substring(2, t.Length - 2)
        ' Whether the down button is visible is the only record of whether a limit is active.
        If Button_CounterDown.Visible = False Then
            Attempts_Display.Left = ScaleUp(100, False)
            Audio_Video.SetTrigger(t, 5, 2)
            Button_CounterDown.Show()
            Button_CounterUp.Show()
            Attempts_Display.Text = "2"
            Button_AttemptsLimit.Text = GetText(234, 0, False)
        Else
            Attempts_Display.Left = ScaleUp(23, False)
            Audio_Video.SetTrigger(t, 5, Nothing)
            Button_CounterDown.Hide()
            Button_CounterUp.Hide()
            ' French typography puts a non-breaking space before the colon.
            If DefaultLanguage = "FRANÇAIS" Then
                Attempts_Display.Text = GetText(347, 0, False) & ChrW(160) & ": " & GetText(234, 0, False)
            Else
                Attempts_Display.Text = GetText(347, 0, False) & ": " & GetText(234, 0, False)
            End If

            Button_AttemptsLimit.Text = GetText(234, 1, False)
        End If
    End Sub

End Class
