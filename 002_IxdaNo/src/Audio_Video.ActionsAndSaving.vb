' Supports editing an exercise's action buttons on the form: it prepares the MoveObjects dialog
' for a fixed-size zone, highlights a selected button and later restores it, opens the Pad dialog
' on a trigger's stored text, and shows the ShowActions dialog with different wording.
' Timer_Action runs a chosen action once, after the button press has returned. ExplainAndRestart
' seeks back to a trigger and saves through SaveFile, SaveWork and Create_JRD. The methods share
' form-level state such as ObjectSelected, TriggerNo, ActionCode and ObjectLeft. ColorChange must
' run before RestoreColor, because it stores the colour that RestoreColor puts back.
Imports System.IO
Imports System.Runtime.InteropServices
Imports NAudio.Mixer
Imports NAudio.CoreAudioApi
Imports NAudio.Wave
Imports System.Math
Imports CefSharp
Imports CefSharp.WinForms
Imports System.Threading
Imports System.Web
Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

    Friend WithEvents ColorBox2 As ListBox
    Friend WithEvents Timer_Action As System.Windows.Forms.Timer
    Friend WithEvents Label_Actions As Label
    Friend WithEvents Label_ActionsShadow As Button
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Label2 As Label
    Friend WithEvents Label3 As Label

    ''' <summary>
    ''' Background of ObjectSelected as it was before ColorChange highlighted it; RestoreColor
    ''' writes it back.
    ''' </summary>
    Public OriginalColor As Color

    Private Sub Show_DisplayFO(WindowTitle As String, ShowDuration As Boolean, TimeItem As Byte, Optional ShowTimes As Boolean = False)
        MoveObjects.Text = WindowTitle
        'Sub displays the capture zone for the buttons marking the end of the alternative question

        If ShowDuration Then
            MoveObjects.Button_Less1PA.Enabled = True
            MoveObjects.Button_Less0_5PA.Enabled = True
            MoveObjects.Button_More1PA.Enabled = True
            MoveObjects.Button_More0_5PA.Enabled = True
            ' The trigger item is divided by 1000 and shown with one decimal, so a stored 2500 is
            ' displayed as 2.5 followed by text 237.
            Dim ShowText As String = CDbl(GetTrigger(TriggerNo, TimeItem) / 1000).ToString("N1") & " " & GetText(237)
            MoveObjects.Duration_Display.Text = ShowText
            MoveObjects.Button_Limit.Hide()
            MoveObjects.Button_NoLimit.Show()
        Else
            MoveObjects.Button_Less1PA.Enabled = False
            MoveObjects.Button_Less0_5PA.Enabled = False
            MoveObjects.Button_More1PA.Enabled = False
            MoveObjects.Button_More0_5PA.Enabled = False
            MoveObjects.Duration_Display.Text = GetText(234)
            MoveObjects.Button_Limit.Show()
            MoveObjects.Button_NoLimit.Hide()
        End If

        ' With attempts shown, the time display sits higher (272 scaled units) to make room for
        ' the attempts controls; without them it moves down to 315.
        If ShowTimes Then
            MoveObjects.Button_AttemptsLimit.Show()
            MoveObjects.Button_CounterUp.Show()
            MoveObjects.Time_DisplayFO.Top = ScaleUp(272, True)
            MoveObjects.Label_Attempts.Show()
            MoveObjects.Attempts_Display.Show()
            MoveObjects.Button_CounterDown.Show()
            MoveObjects.Button_CounterUp.Show()
            ' When item 5 of the trigger holds a value, that count is displayed with its up/down
            ' counters; otherwise the counters are hidden and the display is moved left to fit the
            ' longer text.
            If GetTrigger(TriggerNo, 5) <> Nothing Then
                MoveObjects.Attempts_Display.Left = ScaleUp(100, False)
                MoveObjects.Attempts_Display.Text = GetTrigger(TriggerNo, 5)
                MoveObjects.Button_AttemptsLimit.Text = GetText(234)
                MoveObjects.Button_CounterUp.Show()
                MoveObjects.Button_CounterDown.Show()
            Else
                MoveObjects.Attempts_Display.Left = ScaleUp(23, False)
                ' French typography puts a non-breaking space (character 160) before a colon, so
                ' the label does not wrap between the word and its colon.
                If DefaultLanguage = "FRANÇAIS" Then
                    MoveObjects.Attempts_Display.Text = GetText(347) & (ChrW(160) & ": ") & GetText(234)
                Else
                    MoveObjects.Attempts_Display.Text = GetText(347) & ": " & GetText(234)
                End If
                MoveObjects.Button_AttemptsLimit.Text = GetText(234, 1)
                MoveObjects.Button_CounterUp.Hide()
                MoveObjects.Button_CounterDown.Hide()
            End If
        Else
            MoveObjects.Button_AttemptsLimit.Hide()
            MoveObjects.Time_DisplayFO.Top = ScaleUp(315, True)
            MoveObjects.Label_Attempts.Hide()
            MoveObjects.Attempts_Display.Hide()
            MoveObjects.Button_CounterDown.Hide()
            MoveObjects.Button_CounterUp.Hide()
        End If
        ' Called after the time display has been moved, so it refreshes the display in its final
        ' position.
        Update_Time_DisplayFO()

        MoveObjects.MoveRecording.Hide()
        MoveObjects.Zones.Hide()
        MoveObjects.Fixed_Size_Objects.Show()
    End Sub

    Public Sub RestoreColor()
        'Sub restores original color of a button that has changed color
        If ObjectSelected IsNot Nothing Then
            ObjectSelected.Backcolor = OriginalColor
            ' Buttons whose name starts with "F" get black text back; all others get the saved
            ' colour as their text colour too.
            If ObjectSelected.Name.Chars(0) = "F" Then
                ObjectSelected.Forecolor = Color.Black
            Else
                ObjectSelected.Forecolor = OriginalColor
            End If
            ' Moving focus to the Play button takes the focus rectangle off the restored button.
            Button_Play.Focus()
        End If

    End Sub

    Private Sub ModifyText()
        'Sub offers to modify the text of a button
        Dim Work As String
        Dim TextItem As Byte
        ' Highlights the button first and saves its colour, so every early exit below can undo the
        ' highlight with RestoreColor.
        ColorChange()
        Dim TheName As String = ObjectSelected.Name
        Work = ""
        ' Names are decoded by their prefix. "R7" gives trigger 7 with text item 5. "R12$..."
        ' keeps only the part before "$", so it gives trigger 12 with text item 3, whether or not
        ' the button was highlighted HotPink.
        If TheName(0) = "R" Then 'Trigger
            If InStr(TheName, "$") > 0 Then 'This is a trigger that we split one part in the trigger description and the other part in the reply description
                Dim myStringArray() As String
                If ObjectSelected.Backcolor = Color.HotPink Then
                    myStringArray = TheName.Split("$")
                    Work = myStringArray(0).Trim
                    Work = Work.Substring(1, Work.Length - 1) 'Remove letter R
                    TextItem = 3
                Else
                    myStringArray = TheName.Split("$") 'In fact it is a reply description
                    Work = myStringArray(0).Trim
                    Work = Work.Substring(1, Work.Length - 1) 'Remove letter R
                    TextItem = 3
                End If
            Else
                Work = TheName.Substring(1, TheName.Length - 1) 'Remove R prefix
                TextItem = 5
            End If
        Else
            ' Buttons whose second letter is "r" or "e" cannot be edited: message 395 is shown and
            ' the highlight is removed.
            If TheName(1) = "r" Then 'Reply to a triger or reply button
                ShowRequest(GetText(395))
                RestoreColor()
                Exit Sub
            ElseIf TheName(1) = "p" Then
                ' Color.Blue, which ColorChange sets for a (64,255,255) button, converts to a
                ' string containing "Blue", so a highlighted button of that kind edits item 5
                ' without further checks.
                If InStr(ObjectSelected.backcolor.ToString, "Blue") > 0 Then 'Follows an action
                    Work = TheName.Substring(2, TheName.Length - 2) 'Remove letters AP
                    TextItem = 5
                Else
                    Work = TheName.Substring(2, TheName.Length - 2) 'Remove letters AP
                    ' "AP1" is always editable. For "AP3", item 2 of trigger 2 is checked; a value
                    ' of 1 there refuses the edit.
                    If Work = 1 Then
                        TextItem = 5
                    ElseIf GetTrigger(Work - 1, 2) <> 1 Then 'Not a conditioned action
                        TextItem = 5
                    Else
                        ShowRequest(GetText(395))
                        RestoreColor()
                        Exit Sub
                    End If
                End If
            ElseIf TheName(1) = "e" Then 'Final reply
                ShowRequest(GetText(395))
                RestoreColor()
                Exit Sub
            End If
        End If

        ' CByte limits the trigger number to 0–255; the whole Pad edit below works on this
        ' TriggerNo.
        TriggerNo = CByte(Work)
        Dim TheText As String = GetTrigger(TriggerNo, TextItem)
        If TheText <> Nothing Then
            ' Stored text is passed through restoreCRLF before editing so the box shows its line
            ' breaks.
            TheText = restoreCRLF(TheText)
            Pad.RichTextBox1.Text = TheText
        End If
        ' Puts the caret after the existing text, so typing appends to it.
        Pad.RichTextBox1.SelectionStart = Pad.RichTextBox1.TextLength
        Pad.ModifyingText = True
        ' ModifyingText and TextItem tell Pad which trigger item to rewrite when the modal dialog
        ' closes.
        Pad.TextItem = TextItem
        Pad.TextBox_Request.Text = GetText(396)
        Pad.Top = ScaleUp(250, True)
        Pad.Height = ScaleUp(466, True)
        Pad.Opacity = 1
        Pad.ShowDialog()
    End Sub

    Private Sub ColorChange()
        ' Saved before any change, even when the colour matches none of the cases below and the
        ' button keeps its colour.
        OriginalColor = ObjectSelected.BackColor
        ' Each of the six preset backgrounds maps to its own highlight colour and text colour;
        ' several highlights are built from HLS strings through HLSTOHEX.
        If ObjectSelected.BackColor = Color.FromArgb(240, 240, 240) Then
            ObjectSelected.BackColor = Color.Red
            ObjectSelected.ForeColor = Color.White
        ElseIf ObjectSelected.BackColor = Color.FromArgb(64, 255, 255) Then
            ObjectSelected.BackColor = Color.Blue
            ObjectSelected.ForeColor = Color.White
        ElseIf ObjectSelected.BackColor = Color.FromArgb(255, 191, 255) Then
            ObjectSelected.Backcolor = ColorTranslator.FromHtml(HLSTOHEX("320,62.5625,100"))
            ObjectSelected.ForeColor = Color.Black
        ElseIf ObjectSelected.BackColor = Color.FromArgb(255, 255, 64) Then
            ObjectSelected.Backcolor = ColorTranslator.FromHtml(HLSTOHEX("30,50,49.8125")) 'Action button in point position
            ObjectSelected.ForeColor = Color.Black
        ElseIf ObjectSelected.BackColor = Color.FromArgb(64, 255, 64) Then
            ObjectSelected.Backcolor = ColorTranslator.FromHtml(HLSTOHEX("30,50,49.8125")) 'Following Action button
            ObjectSelected.ForeColor = Color.Black
        ElseIf ObjectSelected.BackColor = Color.FromArgb(191, 191, 255) Then
            ObjectSelected.Backcolor = Color.HotPink
            ObjectSelected.ForeColor = Color.Black
        End If
    End Sub

    Public Sub SaveFile(ByVal NextAction As Byte)
        ' A NextAction of 9 closes without writing the file; every other value is passed to
        ' Create_JRD.
        If NextAction <> 9 Then
            SaveWork(NextAction)
        End If
    End Sub

    ''' <summary>
    ''' Writes the exercise file; NextAction then says where to go (see Create_JRD).
    ''' </summary>
    Private Sub SaveWork(ByVal NextAction As Byte)
        Create_JRD(NextAction)
    End Sub

    ''' <summary>
    ''' Returns the part before the first ";" of the first ColorBox2 item containing TheColor; an
    ''' item "X;Y" gives "X". Returns an empty string when no item matches.
    ''' </summary>
    Private Function HEXToHLS(TheColor As String)
        HEXToHLS = ""
        For Slots = 0 To ColorBox2.Items.Count - 1
            If InStr(ColorBox2.Items(Slots), TheColor) > 0 Then
                Dim myStringArray() As String
                myStringArray = ColorBox2.Items(Slots).ToString.Split(";")
                HEXToHLS = myStringArray(0)
                Exit For
            End If
        Next
    End Function

    ''' <summary>
    ''' Counts the characters after the last backslash of MediaHome and returns them. For
    ''' "C:\M\clip.mp4" the loop counts 8, CharC becomes 7, and Substring(5, 8) gives "clip.mp4".
    ''' </summary>
    Private Function MediaFileFromMediaHome()
        Dim CharC As Byte
        Dim Slots As Integer = MediaHome.Length - 1
        Do Until MediaHome.Chars(Slots) = "\"
            CharC += 1
            Slots -= 1
        Loop
        CharC -= 1
        MediaFileFromMediaHome = MediaHome.Substring(MediaHome.Length - (1 + CharC), CharC + 1)
    End Function

    Private Sub ChooseAction()
        Label_ActionsShadow.Hide()
        Label_Actions.Hide()
        ' Repaints now so the hidden labels disappear before the modal dialog blocks the form.
        Update()
        ShowActions.PrepareText()
        ShowActions.ShowDialog()
    End Sub

    Private Sub ChooseNextAction1()
        'Text The word NEXT used the first time
        ShowActions.Label2.Text = GetText(397)
        ShowActions.Label3.Text = GetText(398)
        ShowActions.Label4.Text = GetText(399)
        ShowActions.Label5.Text = GetText(400)
        ShowActions.Label6.Text = GetText(401) & Space(1) & GetText(411)
        ShowActions.Button5.Hide()
        ShowActions.Button6.Hide()
        ShowActions.Label7.Hide()
        ShowActions.Height = ScaleUp(264, True)
        ' ShowDialog cannot open a form that is already visible, so the reused dialog is hidden
        ' first.
        ShowActions.Visible = False
        ShowActions.ShowDialog()
    End Sub

    ''' <summary>
    ''' Reuses ShowActions with one option fewer: each text has its number lowered by replacing the
    ''' digit (text 408's "6" becomes "1", and so on), the extra buttons are hidden, and the dialog
    ''' is shortened.
    ''' </summary>
    Private Sub ChooseNextAction2()
        'Text The word NEXT not used a second time
        Dim Answer As String
        Answer = GetText(408)
        Answer = Answer.Replace("6", "1")
        ShowActions.Label2.Text = Answer
        Answer = GetText(399)
        Answer = Answer.Replace("3", "2")
        ShowActions.Label3.Text = Answer
        Answer = GetText(400)
        Answer = Answer.Replace("4", "3")
        ShowActions.Label4.Text = Answer
        ShowActions.Label5.Text = GetText(401) & Space(1) & GetText(411)
        ShowActions.Button4.Hide()
        ShowActions.Button5.Hide()
        ShowActions.Button6.Hide()
        ShowActions.Label6.Hide()
        ShowActions.Label7.Hide()
        ShowActions.Height = ScaleUp(235, True)
        ShowActions.Visible = False
        ShowActions.ShowDialog()
    End Sub

    Private Sub ShowButtonHide(ShowText As Boolean)
        ' The button is offered only for a video whose length is not being read.
        If IsVideo And Not GetMediaLength Then
            If ShowText Then
                Button_Hide.Text = GetText(121, 1) 'Begin zone
            Else
                Button_Hide.Text = ""
            End If
            Button_Hide.Show()
        End If
    End Sub

    Private Sub Timer_Action_Tick(sender As Object, e As EventArgs) Handles Timer_Action.Tick
        'sub launches a follow-up sub that runs an action from the time the button is pressed.
        'The sub is useful for two reasons: flows are executed without pressing a button and an action
        'that requires control to be returned to the application is allowed only if it is executed by
        'a button action
        Timer_Action.Enabled = False
        ' Aligns the marker with the saved object position and keeps Button_ChangePos 30 scaled
        ' units to its left.
        Marker.Left = ObjectLeft
        Button_ChangePos.Left = Marker.Left - ScaleUp(30, False)
        ' Codes without a branch here only move the marker; 3 and 6 both start an unlimited
        ' recording after TimesAllowed is set to -1.
        If ActionCode = 1 Then 'Recapture
            Action1B()
        ElseIf ActionCode = 2 Then 'Replay
            Action2B()
        ElseIf ActionCode = 3 Or ActionCode = 6 Then 'Recording
            TimesAllowed = -1
            StartUnlimitedRecord()
        ElseIf ActionCode = 7 Then
            Action7B()
        End If
    End Sub

    Private Sub ExplainAndRestart(Optional txt As String = Nothing)
        'Sub arises when the action following the trigger must be executed a second time. It shows the action but not the reply.
        ReplyNo = 0
        ' Rewinds so the current trigger becomes the last one counted, then seeks the media to
        ' that trigger's time: seconds for MyPlayer, the stored value unchanged for the browser
        ' player.
        TriggerTotal = Counter
        If ActionCode <> 3 Then 'Not recording
            If Not IsYT Then
                MyPlayer.Ctlcontrols.currentPosition = GetTrigger(Counter, 1) / 1000
            Else
                CefSharp.WebBrowserExtensions.ExecuteScriptAsync(Browser, "tbfunction_htmlVideoControl('screen', 'currentTime', " & GetTrigger(Counter, 1) & ");")
            End If

        Else
            ' A recording is not replayed. ActionCode is cleared so the media buttons are
            ' re-enabled below.
            ActionCode = 0
        End If

        If txt = Nothing Then
            ShowRequest(GetText(410) & " " & GetText(411) & " " & GetText(412))
        Else
            ShowRequest(GetText(410) & " " & txt)
        End If
        ' Codes 2, 6 and 4 are also cleared, with the object position and text panel, so playback
        ' resumes without an action pending.
        If ActionCode = 2 Or ActionCode = 6 Or ActionCode = 4 Then
            ActionCode = 0
            ObjectLeft = 0
            Panel_TextDisplay.Hide()
        End If
        If ActionCode = 0 Then EnableMediaButtons()

        FromStart = False
        ' Saves with NextAction 6, which Create_JRD uses to decide where to go next.
        SaveFile(6)
    End Sub
End Class
