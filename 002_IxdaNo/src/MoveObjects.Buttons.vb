' Handles a settings window that edits timing triggers and playback options for the object
' selected in Audio_Video. The selected object's name supplies two things: its trigger key
' (everything after the first two characters) and its trigger type (second character 'p' or 'r'
' gives 3, 'e' gives 4; type 5 is the attempts count). Each change is written back through
' Audio_Video.SetTrigger. Press-and-hold buttons start a timer on MouseDown whose ticks repeat one
' step; MouseUp stops it and, if the shown value still equals the CounterValue recorded at the
' press, applies one step so a quick click still counts. Timer_Counter serves both the attempts
' count and the duration, chosen by ChangePause, while Timer_Counters drives the Previews and
' Attempts pair; closing the form stops all timers and saves through Audio_Video.SaveFile.
Partial Public Class MoveObjects
    Inherits Form

    ''' <summary>
    ''' After confirmation this gives the selected object a duration limit of "10000" and shows it
    ''' as 10, the separator, 00; PauseChange divides the stored value by 1000 for display, so 10000
    ''' matches the 10 shown here. It then enables the step buttons and swaps the Limit button for
    ''' NoLimit.
    ''' </summary>
    Private Sub Button_Limit_Click(sender As Object, e As EventArgs) Handles Button_Limit.Click
        Dim Answer As String
        Answer = ShowRequest(GetText(164, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
        ' The answer is compared with the same GetText(190) text passed as the first choice, so
        ' only that choice proceeds.
        If Answer = GetText(190, 0, False) Then
            Dim ActionObjectName As String
            ActionObjectName = Audio_Video.ObjectSelected.Name
            Dim ObjectNumberString As String
            ' The trigger key is the name without its first two characters, e.g. "xp12" gives
            ' "12"; a name shorter than two characters makes Substring throw.
            ObjectNumberString = ActionObjectName.Substring(2, ActionObjectName.Length - 2)
            ObjectNumberString = ActionObjectName.Substring(2, ActionObjectName.Length - 2)
            Dim CurrentType As Byte
            ' The second character picks the trigger type: 'p' and 'r' share type 3, 'e' gives 4,
            ' and any other character leaves the Byte at its default 0.
            If ActionObjectName(1) = "p" Then
                CurrentType = 3
            ElseIf ActionObjectName(1) = "r" Then
                CurrentType = 3
            ElseIf ActionObjectName(1) = "e" Then
                CurrentType = 4
            End If
            Audio_Video.SetTrigger(ObjectNumberString, CurrentType, "10000")
            Duration_Display.Text = "10" & TheSeparator & "00"
            Button_More1PA.Enabled = True
            Button_More0_5PA.Enabled = True
            Button_Less1PA.Enabled = True
            Button_Less0_5PA.Enabled = True
            ' Only one of Limit and NoLimit is visible at a time, matching whether the object
            ' currently has a limit.
            Button_NoLimit.Show()
            Button_Limit.Hide()
        End If

    End Sub

    ''' <summary>
    ''' Reverse of Button_Limit_Click: after confirmation the duration trigger is set to Nothing,
    ''' the display shows the no-limit text and the step buttons are disabled.
    ''' </summary>
    Private Sub Button_NoLimit_Click(sender As Object, e As EventArgs) Handles Button_NoLimit.Click
        Dim Answer As String
        Answer = ShowRequest(GetText(139, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
        If Answer = GetText(190, 0, False) Then
            Dim ActionObjectName As String
            ActionObjectName = Audio_Video.ObjectSelected.Name
            Dim ObjectNumberString As String
            ObjectNumberString = ActionObjectName.Substring(2, ActionObjectName.Length - 2)
            ObjectNumberString = ActionObjectName.Substring(2, ActionObjectName.Length - 2)
            Dim CurrentType As Byte
            If ActionObjectName(1) = "p" Then
                CurrentType = 3
            ElseIf ActionObjectName(1) = "r" Then
                CurrentType = 3
            ElseIf ActionObjectName(1) = "e" Then
                CurrentType = 4
            End If
            Audio_Video.SetTrigger(ObjectNumberString, CurrentType, Nothing)
            Duration_Display.Text = GetText(234, 0, False)
            Button_More1PA.Enabled = False
            Button_More0_5PA.Enabled = False
            Button_Less1PA.Enabled = False
            Button_Less0_5PA.Enabled = False
            Button_NoLimit.Hide()
            Button_Limit.Show()
        End If

    End Sub



    ''' <summary>
    ''' Records the attempts text before the press so EndChangeCounter can tell whether any tick
    ''' changed it, then starts the repeat timer.
    ''' </summary>
    Private Sub StartTimer_Counter()

        CounterValue = Attempts_Display.Text
        Timer_Counter.Enabled = True

    End Sub

    ''' <summary>
    ''' Applies one step, in the direction given by IsMore, to the selected object's attempts count
    ''' (trigger type 5), keeping it within 1 to 10.
    ''' </summary>
    Private Sub ChangeCounter()

        Dim ActionObjectName As String
        ActionObjectName = Audio_Video.ObjectSelected.Name
        Dim ObjectNumberString As String
        ObjectNumberString = ActionObjectName.Substring(2, ActionObjectName.Length - 2)

        Dim ActualValue As Byte
        ' A non-numeric display, such as an empty box, is treated as 10, the upper limit.
        If IsNumeric(Attempts_Display.Text) Then
            ActualValue = Attempts_Display.Text
        Else

            ActualValue = 10
        End If
        ' Any up step re-enables the down button, since the value is above 1 afterwards.
        If IsMore Then
            Button_CounterDown.Enabled = True


            Button_CounterDown.BackgroundImage = My.Resources.counterdown
            ' Example: 9 becomes 10 and is stored; at 10 the next tick beeps, stops the timer and
            ' disables the up button, so holding it cannot pass the limit.
            If ActualValue < 10 Then

                ActualValue = ActualValue + 1
                Audio_Video.SetTrigger(ObjectNumberString, 5, ActualValue)
                Attempts_Display.Text = ActualValue
            Else
                Beep()
                Timer_Counter.Stop()
                Button_CounterUp.Enabled = False

                Button_CounterUp.BackgroundImage = My.Resources.counterUpD

            End If
        Else
            Button_CounterUp.Enabled = True


            Button_CounterUp.BackgroundImage = My.Resources.counterUp
            ' At 1 the step beeps, stops the timer and shows the disabled down image instead of
            ' going to 0.
            If ActualValue > 1 Then

                ActualValue = ActualValue - 1
                Audio_Video.SetTrigger(ObjectNumberString, 5, ActualValue)
                Attempts_Display.Text = ActualValue
            Else
                Beep()
                Timer_Counter.Stop()
                Button_CounterDown.BackgroundImage = My.Resources.counterdownD

            End If
        End If

    End Sub

    ''' <summary>
    ''' One timer serves two values: ChangePause chooses between the attempts count and the
    ''' duration.
    ''' </summary>
    Private Sub TimerCounter_Tick(sender As Object, e As EventArgs) Handles Timer_Counter.Tick
        If ChangePause = False Then

            ChangeCounter()
        Else
            PauseChange()
        End If
    End Sub

    ''' <summary>
    ''' Steps the selected object's duration trigger by Unit, reading the current value back from
    ''' Audio_Video.GetTrigger on each call so that repeated ticks accumulate.
    ''' </summary>
    Private Sub PauseChange()

        Dim ActionObjectName As String
        ActionObjectName = Audio_Video.ObjectSelected.Name
        Dim ObjectNumberString As String
        Dim ActualDuration As Integer
        Dim CurrentType As Byte
        ObjectNumberString = ActionObjectName.Substring(2, ActionObjectName.Length - 2)
        ObjectNumberString = ActionObjectName.Substring(2, ActionObjectName.Length - 2)

        If ActionObjectName(1) = "p" Then
            CurrentType = 3
        ElseIf ActionObjectName(1) = "r" Then
            CurrentType = 3
        ElseIf ActionObjectName(1) = "e" Then
            CurrentType = 4
        End If
        ActualDuration = Audio_Video.GetTrigger(ObjectNumberString, CurrentType)

        If IsMore Then


            ' Increases have no upper bound here.
            ActualDuration = ActualDuration + Unit
        Else

            ActualDuration = ActualDuration - Unit
            ' A decrease below 100 beeps, stops the timer and returns before anything is written,
            ' so this path never stores a value under 100; e.g. a stored 150 with Unit 100 gives
            ' 50, which is discarded.
            If ActualDuration < 100 Then
                Beep()
                Timer_Counter.Enabled = False
                Exit Sub

            End If

        End If
        Audio_Video.SetTrigger(ObjectNumberString, CurrentType, ActualDuration)
        Dim ActualDurationSeconds As Double
        ' The stored value is divided by 1000 and formatted with one decimal in the current
        ' culture, e.g. 2500 gives 2.5 (with the culture's decimal separator) followed by the
        ' GetText(237) unit text.
        ActualDurationSeconds = ActualDuration / 1000
        Dim ConvertTextSeconds As String
        ConvertTextSeconds = ActualDurationSeconds.ToString("N1") & " " & GetText(237, 0, False)
        Duration_Display.Text = ConvertTextSeconds


    End Sub
    ''' <summary>
    ''' Ends a held duration press: it stops the timer and, if Duration_Display still equals
    ''' CounterValue, applies one step so a click shorter than a tick still changes the value.
    ''' </summary>
    Private Sub EndPauseChange()

        Timer_Counter.Enabled = False
        If CounterValue = Duration_Display.Text Then PauseChange()

    End Sub
    ''' <summary>
    ''' Same release logic as EndPauseChange, but compared against the attempts display and stepping
    ''' through ChangeCounter.
    ''' </summary>
    Private Sub EndChangeCounter()
        Timer_Counter.Enabled = False

        If CounterValue = Attempts_Display.Text Then ChangeCounter()

    End Sub


    ''' <summary>
    ''' Presses only set the direction and start the timer; the value changes on ticks and, for a
    ''' short click, in EndChangeCounter on release.
    ''' </summary>
    Private Sub Button_CounterDown_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterDown.MouseDown
        IsMore = False

        StartTimer_Counter()

    End Sub

    Private Sub Button_CounterDown_MouseUp(sender As Object, e As MouseEventArgs) Handles Button_CounterDown.MouseUp
        EndChangeCounter()

    End Sub

    Private Sub Button_CounterUp_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterUp.MouseDown
        IsMore = True

        StartTimer_Counter()

    End Sub

    Private Sub Button_CounterUp_MouseUp(sender As Object, e As MouseEventArgs) Handles Button_CounterUp.MouseUp
        EndChangeCounter()

    End Sub

    ''' <summary>
    ''' Asks for confirmation before Audio_Video.DeleteLastAction; any other answer does nothing.
    ''' </summary>
    Private Sub Button_DeleteLastAction_Click(sender As Object, e As EventArgs) Handles Button_DeleteLastAction.Click
        Dim Answer As String
        Answer = ShowRequest(GetText(135, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
        If Answer = GetText(190, 0, False) Then
            Audio_Video.DeleteLastAction()
        End If

    End Sub

    ''' <summary>
    ''' Same confirmation pattern, calling Audio_Video.DeleteAll.
    ''' </summary>
    Private Sub Button_DeleteAll_Click(sender As Object, e As EventArgs) Handles Button_DeleteAll.Click
        Dim Answer As String
        Answer = ShowRequest(GetText(136, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
        If Answer = GetText(190, 0, False) Then
            Audio_Video.DeleteAll()
        End If

    End Sub

    ''' <summary>
    ''' Sets Top to the negated result of ScaleUp(1000, True); for a positive result this places the
    ''' window above the top of the screen before Audio_Video.SetMediaLength runs with its label set
    ''' to GetText(206).
    ''' </summary>
    Private Sub Button_NewLength_Click(sender As Object, e As EventArgs) Handles Button_NewLength.Click
        Dim m As Integer
        m = ScaleUp(1000, True)
        m = m * -1
        Top = m
        Audio_Video.Label_SetLength.Text = GetText(206, 0, False)

        Audio_Video.SetMediaLength()

    End Sub

    ''' <summary>
    ''' The two player-button boxes act as a radio pair: clicking either one checks it and clears
    ''' the other, so clicking the checked one leaves it checked.
    ''' </summary>
    Private Sub CheckBox1_Click(sender As Object, e As EventArgs) Handles CheckBox_NoPlayerButtons.Click
        CheckBox_NoPlayerButtons.Checked = True
        CheckBox_PlayerButtons.Checked = False

    End Sub

    Private Sub CheckBox2_Click(sender As Object, e As EventArgs) Handles CheckBox_PlayerButtons.Click
        CheckBox_NoPlayerButtons.Checked = False
        CheckBox_PlayerButtons.Checked = True
    End Sub

    ''' <summary>
    ''' When CheckBox_Language is disabled, only the default box is checked and the other box is
    ''' left as it is.
    ''' </summary>
    Private Sub CheckBox4_Click(sender As Object, e As EventArgs) Handles CheckBox_DefaultLanguage.Click
        If CheckBox_Language.Enabled Then

            CheckBox_DefaultLanguage.Checked = True
            CheckBox_Language.Checked = False
        Else
            CheckBox_DefaultLanguage.Checked = True

        End If
    End Sub

    Private Sub CheckBox5_Click(sender As Object, e As EventArgs) Handles CheckBox_Language.Click
        CheckBox_DefaultLanguage.Checked = False
        CheckBox_Language.Checked = True

    End Sub
    ''' <summary>
    ''' Steps Previews (shown in Dcounter) or Attempts (shown in Tcounter), chosen by ToRight,
    ''' within 1 to 10; at a limit the value simply stays, with no beep and Timer_Counters keeps
    ''' running.
    ''' </summary>
    Private Sub ChangeCounters()

        If ToRight = False Then
            If IsMore Then


                If Previews < 10 Then Previews = Previews + 1

            Else
                If Previews > 1 Then Previews = Previews - 1

            End If

            Dcounter.Text = Previews

        Else
            If IsMore Then


                If Attempts < 10 Then Attempts = Attempts + 1

            Else
                If Attempts > 1 Then Attempts = Attempts - 1

            End If

            Tcounter.Text = Attempts

        End If

    End Sub

    ''' <summary>
    ''' Ends a press on the pair: it stops Timer_Counters and, if the target counter still shows
    ''' CounterValue, steps once so a short click still counts.
    ''' </summary>
    Private Sub EndChangeCounters()
        Timer_Counters.Enabled = False

        If ToRight Then

            If CounterValue = Tcounter.Text Then ChangeCounters()
        Else
            If CounterValue = Dcounter.Text Then ChangeCounters()
        End If
    End Sub

    Private Sub Dcounter_GotFocus(sender As Object, e As EventArgs)
        Button_CounterUp3.Focus()
    End Sub

    Private Sub Tcounter_GotFocus(sender As Object, e As EventArgs)
        Button_CounterUp2.Focus()
    End Sub

    ''' <summary>
    ''' Each of the four MouseDown handlers records its counter's current text, picks the counter
    ''' (ToRight True for Tcounter) and the direction, then starts Timer_Counters.
    ''' </summary>
    Private Sub Button_CounterUp2_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterUp2.MouseDown
        CounterValue = Tcounter.Text
        ToRight = True
        IsMore = True
        Timer_Counters.Enabled = True

    End Sub

    Private Sub Button_CounterDown2_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterDown2.MouseDown
        CounterValue = Tcounter.Text
        ToRight = True
        IsMore = False
        Timer_Counters.Enabled = True
    End Sub


    Private Sub Button_CounterUp3_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterUp3.MouseDown
        CounterValue = Dcounter.Text
        ToRight = False
        IsMore = True
        Timer_Counters.Enabled = True
    End Sub

    Private Sub Button_CounterDown3_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterDown3.MouseDown
        CounterValue = Dcounter.Text
        ToRight = False
        IsMore = False
        Timer_Counters.Enabled = True
    End Sub

    ''' <summary>
    ''' One MouseUp handler serves all four buttons because the target and direction are already
    ''' stored in ToRight and IsMore.
    ''' </summary>
    Private Sub Shared_MouseUp3(sender As Object, e As MouseEventArgs) Handles Button_CounterUp3.MouseUp, Button_CounterDown2.MouseUp, Button_CounterUp2.MouseUp, Button_CounterDown3.MouseUp
        EndChangeCounters()
    End Sub

    Private Sub Timer_Counters_Tick(sender As Object, e As EventArgs) Handles Timer_Counters.Tick
        ChangeCounters()
    End Sub

    ''' <summary>
    ''' Encodes the two choices into Dtype: 1 no player buttons with tasks shown, 2 player buttons
    ''' with tasks shown, 3 no player buttons with tasks not shown, 4 player buttons with tasks not
    ''' shown. Only CheckBox_NoPlayerButtons and CheckBox_TasksShown are read, which relies on each
    ''' pair staying mutually exclusive.
    ''' </summary>
    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        If CheckBox_NoPlayerButtons.Checked = True And CheckBox_TasksShown.Checked = True Then
            Dtype = 1
        ElseIf CheckBox_NoPlayerButtons.Checked = False And CheckBox_TasksShown.Checked = True Then
            Dtype = 2
        ElseIf CheckBox_NoPlayerButtons.Checked = True And CheckBox_TasksShown.Checked = False Then
            Dtype = 3
        ElseIf CheckBox_NoPlayerButtons.Checked = False And CheckBox_TasksShown.Checked = False Then
            Dtype = 4
        End If
        ' UseLanguage is True whenever the default-language box is not checked.
        If CheckBox_DefaultLanguage.Checked = True Then
            UseLanguage = False
        Else
            UseLanguage = True
        End If
        Audio_Video.SetButtons()
        Close()
    End Sub

    Private Sub CheckBox3_Click(sender As Object, e As EventArgs) Handles CheckBox_TasksShown.Click
        CheckBox_TasksNotShown.Checked = False
        CheckBox_TasksShown.Checked = True
    End Sub

    Private Sub CheckBox6_Click(sender As Object, e As EventArgs) Handles CheckBox_TasksNotShown.Click
        CheckBox_TasksNotShown.Checked = True
        CheckBox_TasksShown.Checked = False
    End Sub

    ''' <summary>
    ''' Flips each box's back colour on every change, White to LemonChiffon and back, without
    ''' reading Checked, so colour and state stay matched only if they start matched. When
    ''' CheckBox_PlayerButtons turns LemonChiffon the previews counter and its buttons are disabled;
    ''' when it turns White again they are re-enabled.
    ''' </summary>
    Private Sub CheckBoxes_CheckedChanged(sender As Object, e As EventArgs) Handles CheckBox_NoPlayerButtons.CheckedChanged, CheckBox_TasksShown.CheckedChanged, CheckBox_PlayerButtons.CheckedChanged, CheckBox_DefaultLanguage.CheckedChanged, CheckBox_Language.CheckedChanged, CheckBox_TasksNotShown.CheckedChanged
        ' sender is typed Object, so these member accesses are late-bound and resolved at run
        ' time.
        If CType(sender.backcolor, Color) = Color.White Then
            sender.Backcolor = Color.LemonChiffon
            If sender.name = "CheckBox_PlayerButtons" Then

                Dcounter.Enabled = False
                Label_PreviewsNo.Enabled = False

                Button_CounterUp3.Enabled = False

                Button_CounterUp3.BackgroundImage = My.Resources.counterUpD

                Button_CounterDown3.Enabled = False
                Button_CounterDown3.BackgroundImage = My.Resources.counterdownD
            End If
        Else
            sender.Backcolor = Color.White
            If sender.name = "CheckBox_PlayerButtons" Then
                Dcounter.Enabled = True
                Label_PreviewsNo.Enabled = True

                Button_CounterUp3.Enabled = True
                Button_CounterUp3.BackgroundImage = My.Resources.counterUp

                Button_CounterDown3.Enabled = True
                Button_CounterDown3.BackgroundImage = My.Resources.counterdown

            End If

        End If

    End Sub

    Private Sub Button_Cancel_Click(sender As Object, e As EventArgs) Handles Button_Cancel.Click
        Close()
    End Sub

    ''' <summary>
    ''' Moves focus from a counter box to its up button so the boxes do not keep keyboard focus.
    ''' </summary>
    Private Sub Shared_GotFocus(sender As Object, e As EventArgs) Handles Tcounter.GotFocus, Dcounter.GotFocus
        If sender Is Tcounter Then
            Button_CounterUp2.Focus()
        Else
            Button_CounterUp3.Focus()
        End If
    End Sub

    ''' <summary>
    ''' Fills every caption from GetText; the same first number appears with second argument 0 and 1
    ''' for different captions, as with 237 and 234 below.
    ''' </summary>
    Private Sub SetButtons()

        Dim Drestore As String
        Drestore = ""

        Button_CloseWindow.Text = GetText(148, 0, False)

        'explanations
        Label_Explanations.Text = GetText(356, 0, False)

        'no of previews
        Label_PreviewsNo.Text = GetText(346, 0, False)
        'no of attempts
        Label_AttemptsNo.Text = GetText(347, 0, False)

        'no player buttons for user
        CheckBox_NoPlayerButtons.Text = GetText(357, 0, False)

        CheckBox_PlayerButtons.Text = GetText(358, 0, False)

        CheckBox_TasksShown.Text = GetText(359, 0, False)

        CheckBox_TasksNotShown.Text = GetText(360, 0, False)

        CheckBox_DefaultLanguage.Text = GetText(168, 0, False) & " " & DefaultLanguage
        ' When the language is not on the list, the caption is text 196 with each "$" replaced by
        ' the language name.
        If LanguageIsOnList() = True Then
            CheckBox_Language.Text = GetText(168, 0, False) & " " & language
        Else

            Drestore = GetText(196, 0, False)
            Drestore = Drestore.Replace("$", language)

            CheckBox_Language.Text = Drestore
        End If

        Button_Cancel.Text = GetText(334, 0, False)

        Button_NewLength.Text = GetText(364, 0, False)
        Button_DeleteAll.Text = GetText(363, 0, False)
        Button_DeleteLastAction.Text = GetText(362, 0, False)

        'Move
        Button_Earlier10MR.Text = "- - " & GetText(365, 0, False)

        Button_Earlier1MR.Text = " -  " & GetText(365, 0, False)

        Button_Later10MR.Text = "+ + " & GetText(366, 0, False)

        Button_Later1MR.Text = " +  " & GetText(366, 0, False)

        Label_TitleMR.Text = GetText(367, 0, False)

        'fade in
        Button_Earlier10ZF.Text = "- - " & GetText(365, 0, False)

        Button_Earlier1ZF.Text = " -  " & GetText(365, 0, False)

        Button_Later10ZF.Text = "+ + " & GetText(366, 0, False)

        Button_Later1ZF.Text = " +  " & GetText(366, 0, False)

        'fade back
        Button_Earlier10ZB.Text = "- - " & GetText(365, 0, False)

        Button_Earlier1ZB.Text = " -  " & GetText(365, 0, False)

        Button_Later10ZB.Text = "+ + " & GetText(366, 0, False)

        Button_Later1ZB.Text = " +  " & GetText(366, 0, False)
        Label_TitleZF.Text = GetText(368, 0, False)
        Label_TitleZB.Text = GetText(369, 0, False)


        Dim TextSeconds As String
        Dim MidSeconds As String
        MidSeconds = GetText(237, 0, False)

        ' Builds "0", the separator, "5" so the half-step captions use the same separator as
        ' Duration_Display.
        TextSeconds = "0" & TheSeparator & "5"

        Button_More1PA.Text = ("+1 ") & GetText(237, 1, False)

        Button_More0_5PA.Text = ("+" & TextSeconds) & " " & GetText(237, 0, False)


        Button_Less1PA.Text = ("-1 ") & GetText(237, 1, False)

        Button_Less0_5PA.Text = ("-" & TextSeconds) & " " & GetText(237, 0, False)

        'duration
        Button_Earlier10FO.Text = "- - " & GetText(365, 0, False)

        Button_Earlier1FO.Text = " -  " & GetText(365, 0, False)

        Button_Later10FO.Text = "+ + " & GetText(366, 0, False)

        Button_Later1FO.Text = " +  " & GetText(366, 0, False)

        Label_TitleFO.Text = GetText(370, 0, False)

        Label_Attempts.Text = GetText(347, 0, False)
        Button_NoLimit.Text = GetText(234, 0, False) ' = no limit for duration

        Button_Limit.Text = GetText(234, 1, False)

        Label_Title_Duration.Text = GetText(371, 0, False)


    End Sub


    ''' <summary>
    ''' In test mode the replay button on Audio_Video is shown only when more than one attempt is
    ''' allowed.
    ''' </summary>
    Private Sub MoveObjects_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If Audio_Video.Test Then
            If Attempts > 1 Then
                Audio_Video.Button_Replay.Show()
            Else
                Audio_Video.Button_Replay.Hide()

            End If
        End If
        ' All three timers are stopped so no tick runs against the closing form.
        Timer_Counter.Stop()
        Timer_Counters.Stop()
        Timer_MoveObjects.Stop()
        ' IsDeleting skips RestoreColor once and is then cleared so the next close behaves
        ' normally; otherwise the colour is restored only when Details is hidden.
        If IsDeleting = False Then
            If Details.Visible = False Then Audio_Video.RestoreColor()
        Else
            IsDeleting = False
        End If
        ' An open Details panel is hidden and Button_CloseWindow is shown again.
        If Details.Visible = True Then
            Button_CloseWindow.Show()
            Details.Hide()
        End If

        ' Saves through Audio_Video on every close, since both OK and Cancel end by calling Close.
        Audio_Video.SaveFile(0)
        Audio_Video.Cursor = Cursors.Default
    End Sub

End Class
