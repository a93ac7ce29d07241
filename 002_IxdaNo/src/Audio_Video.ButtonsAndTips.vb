' Handles the editor form's buttons, hover tips, help and reset. Media plays either through
' MyPlayer or, when IsYT is True, through the CefSharp Browser driven by a JavaScript call, and
' each path has its own timer. Hover handlers work out a screen position and pass it to
' ShowInstructions2, which looks its text up in InstructionsList, or to ShowInstructions3;
' MouseDown and MouseLeave hide the tip again. ResetToStart returns the players, timers, test mode
' and buttons to the start position. Load restores the window and calls SetButtons for captions,
' and FormClosing stops every timer and player.
Imports CefSharp

Partial Public Class Audio_Video
	Inherits Form

	''' <summary>
	''' Does nothing while GetMediaLength is True. The Test check that restores the hidden objects
	''' must run before Test is cleared, so the order of the first steps matters.
	''' </summary>
	Private Sub ResetToStart()
		If GetMediaLength Then Exit Sub
		' Only the timer and player of the path in use are stopped; the browser path has no
		' rewind, so MSecs is set back to StartPos by hand.
		If IsYT = False Then
			Timer_Media.Stop()
			MyPlayer.Ctlcontrols.stop()
		Else
			Timer_Media2.Stop()
			Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'stop');")
			MSecs = StartPos
		End If
		Timer_PlayerLoading.Stop()
		Timer_EndLoad.Stop()
		' Leaving the test gives back what ShowTest hid: the action objects, player buttons and handle.
		If Test Then ShowAll() : Button_Play.Show() : Button_Pause.Show() : Button_GoStart.Show() : Button_GoEnd.Show() : Button_ChangePos.Enabled = True
		Test = False
		Started = False
		EndProgress2()
		EndRecord()
		ClearAll()
		Timer_TaskPreview.Stop()
		Timer_RedLight.Stop()
		Label_ActionsShadow.Hide()
		Label_Actions.Hide()
		ShowButtonHide(True)
		If Attempts > 1 Then Button_Replay.Show()
		' A volume of 0 comes back as 50, so the reset player is heard again.
		If CurrentVolume = 0 Then CurrentVolume = 50 : MyPlayer.settings.volume = CurrentVolume
		Button_Start1.Enabled = True
		Button_Start1.Cursor = Cursors.Hand
		Button_Start1.Image = My.Resources.start1
		' Both start buttons are made clickable again with the start1 image, then hidden, ready
		' for the next time they are shown.
		Button_Start2.Enabled = True
		Button_Start2.Cursor = Cursors.Hand
		Button_Start2.Image = My.Resources.start1
		Button_Start1.Hide()
		Button_Start2.Hide()
		Button_Replay.Hide()
		EnableButtons()
		' At the start position only Play can be used, and GoEnd only when AllowGoEnd allows it.
		Button_Play.Enabled = True
		Button_Pause.Enabled = False
		Button_GoStart.Enabled = False
		If AllowGoEnd Then Button_GoEnd.Enabled = True
		Panel_ShowTask.Hide()
		Button_CoverLeft.Hide()
		Button_CoverRight.Hide()
		Button_Bit.Hide()
		Button_SmallBit.Show()
		Label_ShowMessage_Shadow.Hide()
		Label_ShowMessage.Hide()
		FromStart = True
		SkipTrigger = False
		Counter = 0
		ResetDone(0)
		StartActivityTime = 0
		StopActivityTime = 0
		MyStartTime = 0
		MSecs = StartPos
		If CurrentVolume = 0 Then CurrentVolume = 50 : MyPlayer.settings.volume = CurrentVolume
		' For FLV media on the player path, clearing the URL and setting it back makes the player
		' load the file again.
		If Not IsYT And FLV = True Then
			If FLV = True Then
				Dim PlayerURL As String = MyPlayer.URL
				MyPlayer.URL = vbNullString
				MyPlayer.URL = PlayerURL
			End If
		Else
			ResetDone(0)
		End If

		Button_Mask.Hide()
		Marker.Show()
		Button_ChangePos.Show()
		' Throughout this file the second ScaleUp argument is False for horizontal measures and
		' True for vertical ones.
		Marker.Left = ScaleUp(70, False)
		Button_ChangePos.Left = ScaleUp(40, False)
		Cursor = Cursors.Default
	End Sub

	''' <summary>
	''' Outside a test the general help opens; during a test the test help opens. Button_Help does
	''' the same.
	''' </summary>
	Private Sub Button_Help2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Help2.Click
		If Not Test Then
			ShowHelp()
		Else : ShowHelp2()
		End If
	End Sub

	Private Sub Button_Help_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Help.Click
		If Not Test Then
			ShowHelp()
		Else : ShowHelp2()
		End If
	End Sub

	Private Sub Shared_MouseEnter2(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button_New.MouseEnter, Button_Open.MouseEnter, Button_Help.MouseEnter, Button_Back.MouseEnter, _
			Button_New2.MouseEnter, Button_Open2.MouseEnter, Button_Details.MouseEnter, Button_Delete.MouseEnter, _
			Button_Test.MouseEnter, Button_Help2.MouseEnter, Button_Volume.MouseEnter, Button_Documents.MouseEnter, _
			Button_Reception.MouseEnter, Button_Back2.MouseEnter, Button_Quit.MouseEnter, Button_Replay.MouseEnter
		' While a tip is already shown, no new one is placed; sender is an Object, so its members
		' are late-bound at run time.
		If Instructions.Visible = True Then Exit Sub
		Dim LeftPos As Integer
		Dim TopPos As Integer
		' Buttons in the two button panels get a tip placed to their left (ToLeft) at a fixed
		' scaled height of 247 or 461; other buttons get it 20 to their right, level with the
		' panel top plus 20.
		If sender.Parent.Name = "Panel_Buttons_Top" Then
			ToLeft = True
			LeftPos = sender.left + sender.Parent.Left
			TopPos = sender.Top + ScaleUp(247, True)
		ElseIf sender.Parent.Name = "Panel_Buttons_Bottom" Then
			ToLeft = True
			LeftPos = sender.left + sender.Parent.Left
			TopPos = sender.Top + ScaleUp(461, True)
		Else
			ToLeft = False
			LeftPos = sender.left + sender.width + ScaleUp(20, False)
			TopPos = sender.Top + (sender.Parent.Top + ScaleUp(20, True))
		End If
		If Not sender.Name = "Button_Replay" Then
			ShowInstructions2(sender.Name, TopPos, LeftPos)
		Else
			ShowInstructions2(sender.Name, sender.Top - ScaleUp(20, True), sender.Left + ScaleUp(70, False))
		End If
	End Sub

	''' <summary>
	''' Every button routed here needs an InstructionsList entry that begins with its name.
	''' FindString with -1 searches from the first item, and the entry's second ";" field is the
	''' text number passed to GetText.
	''' </summary>
	Private Sub ShowInstructions2(ObjectName As String, TopPos As Integer, LeftPos As Integer)
		InstMax(200)
		Dim Instruction As String
		Dim ItemImg As Integer = InstructionsList.FindString(ObjectName, -1)
		Instruction = CStr(InstructionsList.Items(ItemImg))
		Dim Mysplit() As String = Instruction.Split(";"c)
		Dim V0 As String = Mysplit(1)
		V0 = GetText(CInt(V0), 1, False)
		Instructions.Text = V0
		Instructions.Top = TopPos
		' With ToLeft, the tip is moved one pixel at a time until its right edge is clear of
		' LeftPos by the scaled margin. Example: LeftPos 510, width 200 and margin 10 start it at
		' Left 500 and stop at 299, so the right edge is 499.
		If Not ToLeft Then
			Instructions.Left = LeftPos
		Else
			Instructions.Left = LeftPos - 10
			If Instructions.Left + Instructions.Width > LeftPos Then
				While Instructions.Left + Instructions.Width >= LeftPos - ScaleUp(10, False)
					Instructions.Left -= 1
				End While
			End If
		End If
		' A tip that would run past the form's bottom is moved up until it ends above Height minus
		' the scaled 40.
		If Instructions.Top + Instructions.Height > Me.Height - ScaleUp(35, True) Then
			While Instructions.Top + Instructions.Height >= Me.Height - ScaleUp(40, True)
				Instructions.Top -= 1
			End While
		End If
		' The shadow is given the tip's size and sits 3 right and 4 down, behind the tip.
		Instructions_Shadow.BringToFront()
		Instructions.BringToFront()
		Instructions_Shadow.Width = Instructions.Width
		Instructions_Shadow.Height = Instructions.Height
		Instructions_Shadow.Left = Instructions.Left + ScaleUp(3, False)
		Instructions_Shadow.Top = Instructions.Top + ScaleUp(4, True)
		Instructions.Show()
		Instructions_Shadow.Show()
	End Sub

	Private Sub Button_Back_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Back.Click
		' The exercise name is cleared before Transition(3) leaves the editor.
		ExName = Nothing
		Transition(3)
	End Sub

	Private Sub Shared_MouseDown(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button_Play.MouseDown, Button_Pause.MouseDown, Button_GoStart.MouseDown, Button_GoEnd.MouseDown, _
			Button_Start1.MouseDown, Button_Start2.MouseDown, Button_New.MouseDown, Button_Open.MouseDown, _
			Button_Help.MouseDown, Button_Back.MouseDown, Button_New2.MouseDown, Button_Open2.MouseDown, _
			Button_Details.MouseDown, Button_Delete.MouseDown, Button_Test.MouseDown, Button_Help2.MouseDown, _
			Button_Volume.MouseDown, Button_Documents.MouseDown, Button_Reception.MouseDown, Button_Back2.MouseDown, _
			Button_Quit.MouseDown, Button_Replay.MouseDown
		' Pressing any of these buttons hides the tip and closes MoveObjects if it is open.
		Instructions_Shadow.Hide()
		Instructions.Hide()
		If MoveObjects.Visible Then MoveObjects.Close()
	End Sub

	Private Sub Shared_MouseLeave(ByVal sender As System.Object, ByVal e As EventArgs) Handles Button_Play.MouseLeave, Button_Pause.MouseLeave, Button_GoStart.MouseLeave, Button_GoEnd.MouseLeave, _
			Button_Start1.MouseLeave, Button_Start2.MouseLeave, Button_New.MouseLeave, Button_Open.MouseLeave, _
			Button_Help.MouseLeave, Button_Back.MouseLeave, Button_New2.MouseLeave, Button_Open2.MouseLeave, _
			Button_Details.MouseLeave, Button_Delete.MouseLeave, Button_Test.MouseLeave, Button_Help2.MouseLeave, _
			Button_Volume.MouseLeave, Button_Documents.MouseLeave, Button_Reception.MouseLeave, Button_Back2.MouseLeave, _
			Button_Quit.MouseLeave, Button_Replay.MouseLeave
		Instructions_Shadow.Hide()
		Instructions.Hide()
	End Sub

	Public Sub SetButtons()
		' The title is set only while it still reads "XXXX", using text 144 for video and 143
		' otherwise, so later calls keep the title.
		If Text = "XXXX" Then
			If IsVideo Then
				Text = "Médiacours - " & GetText(144, 0, False)
			Else : Text = "Médiacours - " & GetText(143, 0, False)
			End If
		End If
		Label_Actions.Text = GetText(12, 0, False)
		Label_SetLength.Text = GetText(100, 0, False)
		Label_Seconds.Text = GetText(413, 0, False)
		Label_System.Text = GetText(244, 0, False)
		Button_ConfirmLength.Text = GetText(23, 0, False)
		Button_Last3Seconds.Text = GetText(20, 0, False)
		Button_Help.Text = GetText(10, 0, False)
		Button_Help2.Text = GetText(10, 0, False)
		Button_Reception.Text = GetText(286, 0, False)
		Button_Quit.Text = GetText(213, 0, False)
		Pad.Button_ClosePad.Text = GetText(58, 0, False)
		Button_Documents.Text = GetText(236, 0, False)
		Button_New2.Text = GetText(186, 0, False)
		Button_New.Text = GetText(185, 0, False)
		Button_Open.Text = GetText(193, 0, False)
		Button_Open2.Text = GetText(194, 0, False)
		Button_Back2.Text = GetText(230, 0, False)
		Button_Back3.Text = GetText(230, 0, False)
		Button_Reception.Text = GetText(228, 0, False)
		Button_PauseRecord.Text = GetText(200, 0, False)
		Button_Delete.Text = GetText(210, 1, False)
		Button_Details.Text = GetText(103, 0, False)
		Button_StopRecord.Text = GetText(19, 0, False)
		Button_Back.Text = GetText(229, 0, False)
		Button_Volume.Text = GetText(286, 0, False)
		Button_Test.Text = GetText(257, 0, False)
		Recording_Instructions.Text = GetText(323, 0, False)
		' The shadow label copies Label_Actions' size, offset 4 right and 4 down.
		Label_ActionsShadow.Left = Label_Actions.Left + ScaleUp(4, False)
		Label_ActionsShadow.Top = Label_Actions.Top + ScaleUp(4, True)
		Label_ActionsShadow.Width = Label_Actions.Width
		Label_ActionsShadow.Height = Label_Actions.Height
	End Sub

	Private Sub Button_Volume_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Volume.Click
		' Toggles Volume_Controls: it opens owned by this form, in Button_New's colour, with the
		' blue icon for video and the yellow one otherwise, or closes if it is already visible.
		If Volume_Controls.Visible = False Then
			Button_Reception.Cursor = Cursors.WaitCursor
			Volume_Controls.Owner = Me
			Volume_Controls.BackColor = Button_New.BackColor
			If IsVideo Then
				Volume_Controls.VolPic.BackgroundImage = My.Resources.Volume_Blue
			Else : Volume_Controls.VolPic.BackgroundImage = My.Resources.Volume_Yellow
			End If
			Volume_Controls.Show()
		Else : Volume_Controls.Close()
		End If
	End Sub


	Private Sub Button_Next_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Next.Click
		Button_PlayerShadow.Hide()
		Panel_Player.Hide()
		' The player is hidden and the form repainted before the modal request opens over it.
		Me.Update()

		Dim Reponse As String
		' When TimesAllowed is above 0, the question adds that count. Only the answer equal to
		' text 180 starts a recording; any other answer restarts the player with FromStart False.
		If TimesAllowed > 0 Then
			Reponse = ShowRequest(GetText(132, 0, False) & " " & GetText(156, 0, False) & " " & TimesAllowed & " " & GetText(256, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
		Else : Reponse = ShowRequest(GetText(132, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
		End If

		If Reponse = GetText(180, 0, False) Then
			Button_StopRecord.Show()
			Button_PauseRecord.Show()
			Me.Update()
			' The recording waits for this message to be closed, then a further 500 ms.
			ShowRequest(GetText(72, 0, False), "&OK", "", "", False, 0)
			Sleep(500)
			Button_PauseRecord.Enabled = True
			LightOn.Show()
			' RecStart is in Environment.TickCount milliseconds.
			RecStart = Environment.TickCount
			' A new take starts with no time paused.
			PauseLength = 0
			StartRecord()
		Else
			SoundPlayer.URL = vbNullString
			FromStart = False
			StartPlayer()
		End If

		Panel_Buttons_Top.Show()
		Panel_Buttons_Bottom.Show()
	End Sub

	Private Sub Button_Back2_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Back2.Click
		' Leaving during a test resets everything first, then SaveFile(4) runs.
		If Test Then ResetToStart()
		SaveFile(4)
	End Sub

	Private Sub Button_Back3_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Back3.Click
		Transition(3)
	End Sub

	Private Sub Button_Pause_MouseEnter1(sender As Object, e As EventArgs) Handles Button_Play.MouseEnter, Button_Pause.MouseEnter, Button_GoStart.MouseEnter, Button_GoEnd.MouseEnter
		Dim LeftPos As Integer
		Dim TopPos As Integer
		Dim Instruction As String
		' The text is chosen by a substring of the button's name, and GoEnd falls to the last
		' branch. The tip goes 40 scaled above the button; ToLeft is left as the previous hover
		' set it.
		If InStr(sender.name, "Pause") > 0 Then
			Instruction = GetText(200, 0, False)
		ElseIf InStr(sender.name, "Play") > 0 Then
			Instruction = GetText(108, 0, False)
		ElseIf InStr(sender.name, "GoStart") > 0 Then
			Instruction = GetText(100, 0, False)
		Else
			Instruction = GetText(149, 0, False)
		End If
		TopPos = sender.Top - ScaleUp(40, True)
		LeftPos = sender.left
		ShowInstructions3(Instruction, TopPos, LeftPos)
	End Sub

	Private Sub ShowHelp()
		Help.Buttons_AV2.Hide()
		Help.Buttons_AV5.Hide()
		Dim Instruction As String = TextBox_Help.Text
		' TextBox_Help holds one version per language separated by "§", in the order French,
		' English, Italian, Spanish, German. Any other language gets the English part with "mark"
		' changed to "grade".
		Dim Mysplit() As String = Instruction.Split("§"c)
		If DefaultLanguage = "FRANÇAIS" Then
			Instruction = Mysplit(0)
		ElseIf DefaultLanguage = "ENGLISH" Then
			Instruction = Mysplit(1)
		ElseIf DefaultLanguage = "ITALIANO" Then
			Instruction = Mysplit(2)
		ElseIf DefaultLanguage = "ESPAÑOL" Then
			Instruction = Mysplit(3)
		ElseIf DefaultLanguage = "DEUTSCH" Then
			Instruction = Mysplit(4)
		Else
			Instruction = Mysplit(1)
			Instruction = Instruction.Replace("mark", "grade")
		End If
		If DefaultLanguage <> "DEUTSCH" Then
			Help.Label_Ctrl.Text = "* Ctrl"
		Else
			Help.Label_Ctrl.Text = "* Strg-Taste"
		End If
		Help.Label_Txt.Text = Instruction
		' The dialog height and the OK button follow the text's height: the button sits 30 below
		' it and the dialog is 130 taller.
		Help.Height = Help.Label_Txt.Height + ScaleUp(130, True)
		Help.Label_Ctrl.Show()
		Help.Button_OK.Top = Help.Label_Txt.Height + ScaleUp(30, True)
		Help.Label_Ctrl.Top = Help.Button_OK.Top
		Help.ShowDialog()
	End Sub

	Private Sub ShowHelp2()
		' Test help shows the two button sets that ShowHelp hides and takes its text from
		' HelpSection.
		Help.Buttons_AV2.Show()
		Help.Buttons_AV5.Show()
		Help.Label_Txt.Text = HelpSection(TextBox_Help2.Text)
		Help.Button_OK.Top = Help.Label_Txt.Height + ScaleUp(30, True)
		Help.Height = Help.Label_Txt.Height + ScaleUp(130, True)
		Help.ShowDialog()
	End Sub


	Private Sub Button_Start_MouseEnter1(sender As Object, e As EventArgs) Handles Button_Start1.MouseEnter, Button_Start2.MouseEnter
		Dim Instruction As String
		Dim lang As String
		' The language for the wording comes from language when UseLanguage is True, otherwise
		' from DefaultLanguage.
		If UseLanguage = True Then
			lang = language
		Else : lang = DefaultLanguage
		End If
		' A name containing "1" is the preview button, whose text 51 gets Previews in place of
		' "$"; the other gets text 50 with Attempts.
		If InStr(sender.name, "1") > 0 Then
			Instruction = GetText(51, 0, False)
			Instruction = Instruction.Replace("$", CStr(Previews))
		Else
			Instruction = GetText(50, 0, False)
			Instruction = Instruction.Replace("$", CStr(Attempts))
		End If
		' The singular is applied when the count that appears in the text is 1.
		If (InStr(sender.name, "1") > 0 And Previews = 1) Or (InStr(sender.name, "1") = 0 And Attempts = 1) Then
			If InStr(lang, "ENGLISH") > 0 Then
				Instruction = Instruction.Replace("1 times", "once")
			ElseIf lang = "ITALIANO" Then
				Instruction = Instruction.Replace("volte", "volta")
			ElseIf lang = "ESPAÑOL" Then
				Instruction = Instruction.Replace("veces", "vez")
			End If
		End If
		' And binds tighter than Or in Visual Basic, so this reads Attempts = 2 Or (Previews = 2
		' And English).
		If Attempts = 2 Or Previews = 2 And InStr(lang, "ENGLISH") > 0 Then Instruction = Instruction.Replace("2 times", "twice")

		ToLeft = False
		ShowInstructions3(Instruction, sender.Top - ScaleUp(20, True), sender.Left + ScaleUp(70, False))
	End Sub


	Private Sub Button_Replay_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button_Replay.Click
		' Message 537 is shown before the button is hidden.
		ShowRequest(GetText(537, 0, False), "&OK", "", "", False, 0)
		Button_Replay.Hide()
	End Sub

	Private Sub Audio_Video_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
		Refresh()
	End Sub

	Private Sub Audio_Video_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
		' The form opens where the previous one was, in the same window state.
		Location = New Point(TheLeft, TheTop)
		If LastWindowState = 1 Then WindowState = FormWindowState.Maximized Else WindowState = FormWindowState.Normal
		' The doors are closed when the form opens; OpenDoors and CloseDoors compare with this width.
		ClosedDoorSize = LeftDoor.Width
		' No countdown is running (the value StartPlayer and Transition(1) also set).
		MyCountDown = -5000
		' Captions are filled once the position, state and door width are set.
		SetButtons()
	End Sub

	Private Sub Audio_Video_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
		' Nothing goes on playing or recording once the editor is gone.
		Timer_Media.Stop()
		Timer_Media2.Stop()
		EndRecord()
		MyPlayer.URL = Nothing
		SoundPlayer.URL = Nothing
		' Outside a transition, closing the editor also closes the Start form.
		If Not Transitioning Then Start.Close()
	End Sub

	Private Sub Audio_Video_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
		If e.KeyCode = Keys.ControlKey Then
			' While the media plays in edit mode, Ctrl marks the place of a new action, or the end of
			' the zone being set (ActionCode 1 or 7): the media timer stops the player there.
			If Not Test And Not SettingMediaStart And Not SettingMediaEnd And (Timer_Media.Enabled Or Timer_Media2.Enabled) And
				(ActionCode = 0 Or ActionCode = 1 Or ActionCode = 7) Then
				' StopPlayer is only a flag here; the media timer acts on it.
				StopPlayer = True
			End If
		ElseIf e.KeyCode = Keys.Enter Then
			' "Click Stop or press Enter once finished" (texts 195 and 70).
			If Button_StopRecord.Visible And Button_StopRecord.Enabled Then
				' SuppressKeyPress keeps the Enter from going any further once it has stopped the
				' recording.
				e.SuppressKeyPress = True
				Button_StopRecord.PerformClick()
			End If
		End If
	End Sub

End Class
