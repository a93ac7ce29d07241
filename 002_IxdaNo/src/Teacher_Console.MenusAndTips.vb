' Runs the teacher console form's menu buttons, its hover tips, its sound-player events and the
' setting of its captions. SetButtons1 and SetButtons2 fill captions from numbered GetText
' entries, with changes that depend on DefaultLanguage. The three shared mouse handlers show or
' hide the Instructions tip label and the shadow behind it. Placement is worked out by
' ShowInstructions, which also reads the ToLeft flag set by the enter handler. The Exercises and
' Edition buttons both follow the same order when they need a USB drive: first ShowRequest, then
' PrepareUSB, then GetUSBFolder or UserFindUSB with a mode number.
Imports System.Threading, CefSharp.WinForms, CefSharp, ManagedWinapi, System.Text, Ini, System.Xml, NAudio, NAudio.Wave, AxWMPLib, Ionic.Zip, System.Net, System.IO, System.ComponentModel, System.Globalization, Microsoft.Win32

Partial Public Class Teacher_Console
    Inherits Form

    '--------=========MENUS==========--------

#Region "French Menus"

    ''' <summary>
    ''' Asks which way to transfer, then either reads from the USB side through LookOnUSB or
    ''' prepares a drive and locates its folder. Nothing happens while Busy is set except a beep.
    ''' </summary>
    Private Sub Button_Exercises_Click(sender As Object, e As EventArgs) Handles Button_Exercises.Click

        If Not Busy Then
            Dim Choice As String = ""
            ' ShowRequest returns a string that is compared with the button captions passed here,
            ' so the captions tested below must match these arguments exactly.
            Choice = ShowRequest("Ixnelin => USB " & GetText(593, 0, False) & " USB => Ixnelin?",
                              "=>USB",
                              "=>Ixnelin",
                              GetText(334, 0, False),
                              False,
                              0)

            ' For a String, "= Nothing" in VB is also true for an empty string, so an empty answer
            ' is treated as cancel, just like the GetText(334) caption or "Cancel".
            If Choice = Nothing Or Choice = GetText(334, 0, False) Or Choice = "Cancel" Then

                Exit Sub
                '-----> Ixnelin
            ElseIf Choice = "=>Ixnelin" Then

                ' LookOnUSB is called with False here and with True from Button_GradesIn_Click;
                ' the two buttons share it and differ only in this flag.
                LookOnUSB(False)

                '-----> Ixnelin-USB
            ElseIf Choice = "=>USB" Then

                ' PrepareUSB's result chooses the next step: 3 aborts, 0 or 1 lead to
                ' GetUSBFolder, and any other value leads to UserFindUSB. The Edition handler
                ' reads it the same way but passes mode 2.
                Dim show_dialogs_answer As Byte = PrepareUSB() '========================================================>Prepare USB

                If show_dialogs_answer = 3 Then Exit Sub

                If show_dialogs_answer = 1 Or
                   show_dialogs_answer = 0 Then

                    GetUSBFolder(0)
                Else
                    UserFindUSB(0)
                End If
            End If

        Else
            ' Gives audible feedback when a click arrives while Busy is set, instead of starting a
            ' second operation.
            Beep()
        End If

    End Sub

    ''' <summary>
    ''' A single handler closes the form for all four Quit buttons, one for each panel.
    ''' </summary>
    Private Sub Button_Quit_Click(sender As Object, e As EventArgs) Handles Button_Quit.Click, Button_Quit2.Click, Button_Quit4.Click, Button_Quit3.Click

        Close()

    End Sub

    ''' <summary>
    ''' Opens the volume window without blocking, coloured to match this console.
    ''' </summary>
    Private Sub Button_Volume_Click(sender As Object, e As EventArgs) Handles Button_Volume.Click

        ' The wait cursor is not reset here. While it stays, Shared_MouseEnter1 shows no tip for
        ' this button, because that handler skips any sender whose cursor is WaitCursor.
        Button_Volume.Cursor = Cursors.WaitCursor

        ' Making this form the owner keeps the volume window above it and ties the window's
        ' lifetime to this form.
        Volume_Controls.Owner = Me
        Volume_Controls.BackColor = Color.FromArgb(191, 191, 255)
        Volume_Controls.VolPic.BackgroundImage = My.Resources.Volume_Mauve
        Volume_Controls.Show()

    End Sub

    ''' <summary>
    ''' Sets up the Help form to show only its number-pad page before opening it modally. The page
    ''' size and OK button position are scaled the same way as elsewhere in this form.
    ''' </summary>
    Private Sub Button_Help3_Click(sender As Object, e As EventArgs) Handles Button_Help3.Click

        Help.Buttons_AV2.Hide()
        Help.Buttons_AV5.Hide()
        Help.NumberPadTexts()
        Help.Height = ScaleUp(640, True)
        Help.Button_OK.Top = ScaleUp(550, True)
        Help.Panel_NumberPad.Show()
        ' ShowDialog blocks until Help closes. A form closed after ShowDialog is hidden, not
        ' disposed, so the hidden buttons and sizes stay on the default instance for later
        ' openings.
        Help.ShowDialog()

    End Sub

    ''' <summary>
    ''' Calls Transition with screen index 0; NewExercise uses the same routine with indexes 3 and
    ''' 4.
    ''' </summary>
    Private Sub Button_Reception_Click(sender As Object, e As EventArgs) Handles Button_Reception.Click

        Transition(0, False)

    End Sub

#End Region

#Region "English Menus"

    ''' <summary>
    ''' Once the form is first shown, gives Start's name list a hand cursor and starts the user-name
    ''' and transition timers.
    ''' </summary>
    Private Sub Teacher_Console_Shown(sender As Object, e As EventArgs) Handles Me.Shown

        Start.ListBox_Names.Cursor = Cursors.Hand
        Timer_UserName.Start()

        Timer_Transition.Start()

    End Sub

    ''' <summary>
    ''' Opens the exercise list on the results panel.
    ''' </summary>
    Private Sub Button_OpenExercises_Click(sender As Object, e As EventArgs) Handles Button_OpenExercises.Click

        ShowExercises()

    End Sub

#End Region

    '-------------------------===================================-----------------------------
    '---------------------------------=====STYLES-BUTTONS======----------------------------
    '-------------------------===================================-----------------------------

#Region "SetButtons"

    'Setup everything BEFORE "UserInPut"
    Private Sub SetButtons1()

        ' Sets the window title and the captions of the main and class panels. The title takes the
        ' last words of GetText(229), then adds " - " and the current language.
        Dim LangArr() As String
        Dim ArrLast As Integer

        Dim temp As String

        temp = GetText(229, 0, False)
        ' Splitting on a single space means a text with double spaces produces empty elements, and
        ' these count toward the last positions used below.
        LangArr = temp.Split(" ")
        ArrLast = LangArr.Length - 1
        ' Other languages keep the last two words and German keeps only the last. For "a b c" the
        ' title part is "b c", or "c" for DEUTSCH. Outside German the text needs at least two
        ' words, or LangArr(ArrLast - 1) is out of range.
        If DefaultLanguage <> "DEUTSCH" Then
            temp = LangArr(ArrLast - 1) & " " & LangArr(ArrLast)
        Else
            temp = LangArr(ArrLast)
        End If
        Text = "Ixnelin - " & temp & " - " & language

        'Set ToolTip
        '-----------------------------------

        Dim ToolTipText2 As String = LinkLabel_Video.Text
        ' Adds text 10 and a line break in front of the link label's current text, so each call to
        ' this method adds another copy at the front.
        ToolTipText2 = GetText(10, 0, False) & vbCrLf & ToolTipText2
        LinkLabel_Video.Text = ToolTipText2

        'Set Menus
        '-----------------------------------

        Label_System.Text = GetText(244, 0, False)

        Button_Access.Text = GetText(5, 0, False)

        Button_Import_Export.Text = GetText(566, 0, False)

        Button_Reception.Text = GetText(228, 0, False)

        Button_Quit.Text = GetText(213, 0, False)
        'End Of Menus
        '-----------------------------------------

        Button_WorkOut.Text = GetText(94, 0, False)

        Dim temp_name As String

        temp_name = GetText(216, 0, False)
        ' Removes every "/Web" substring from text 216 before using it as the GradesIn caption.
        temp_name = temp_name.Replace("/Web", "")
        Button_GradesIn.Text = temp_name
        ' Clearing the background images leaves these two buttons showing only their text.
        Button_GradesIn.BackgroundImage = Nothing

        Button_Exercises.Text = GetText(145, 0, False)
        Button_Exercises.BackgroundImage = Nothing

        'Reminder
        Panel_Reminder.Height = ScaleUp(115, True)
        ' Keeps the reminder shadow the same height as the reminder panel, which is set just
        ' above.
        Reminder_Shadow.Height = ScaleUp(115, True)

        Button_Resources.Text = GetText(14, 0, False)

        Label_Reminder.Text = GetText(201, 0, False)

        'Classes
        '--------

        Label_Class.Text = GetText(388, 0, False)
        ' German uses a fixed word. Other languages keep only the first word of text 431: for "ab
        ' cd" the caption is "ab".
        If DefaultLanguage = "DEUTSCH" Then
            temp_name = "Sicherung"
        Else
            temp_name = GetText(431, 0, False)
            Dim Pos As Integer = 0
            ' The scan stops at the first space. If text 431 has no space, Pos runs past the end
            ' and indexing throws, so the text must contain one.
            While temp_name(Pos) <> " "
                Pos += 1
            End While
            temp_name = temp_name.Substring(0, Pos)
        End If
        Button_Backup.Text = temp_name

        Label_ClassList.Text = GetText(416, 0, False)

        Label_Common.Text = GetText(417, 0, False)
        Label_Perso.Text = GetText(418, 0, False)

        Button_Back.Text = GetText(231, 0, False)

        Button_Help.Text = GetText(10, 0, False)

        Button_AddClass.Text = GetText(13, 0, False)

        Button_NewProject.Text = GetText(97, 0, False)

        Button_OpenClass.Text = GetText(191, 0, False)

        Button_Quit2.Text = GetText(213, 0, False)

        Button_Network.Text = GetText(225, 0, False)

        Button_Results.Text = GetText(226, 0, False)

        Label_Classes.Text = GetText(419, 0, False)

        Label_Open.Text = GetText(420, 0, False)

        Button_Edition.Text = GetText(430, 0, False)

        ' In Italian the AddClass caption is shrunk by one point. The new font is always italic,
        ' whatever style the button had before.
        If DefaultLanguage = "ITALIANO" Then

            Dim fontsize As Single = Button_AddClass.Font.Size
            fontsize -= 1

            Dim ScreenFonts2 As Font = Button_AddClass.Font
            Button_AddClass.Font = New Font(ScreenFonts2.FontFamily, fontsize, FontStyle.Italic)

        End If

    End Sub

    ''' <summary>
    ''' Sets the captions of the results panel and of the common button row. Like SetButtons1 it
    ''' reads GetText entries, and several captions share an entry.
    ''' </summary>
    Private Sub SetButtons2()

        'Results
        '--------

        Label_Recordings.Text = GetText(421, 0, False)

        Label_WrittenWork.Text = GetText(422, 0, False)

        ' One entry (183) serves as the title for both grade labels and for the grade header, so
        ' all three always show the same text.
        Dim temp_text As String = GetText(183, 0, False)
        Label_RecordingGrade.Text = temp_text
        Label_WrittenWorkGrade.Text = temp_text

        ' Label_GradeTitle shares the grade text read once into temp_text above.
        Label_GradeTitle.Text = temp_text

        Button_Back3.Text = GetText(231, 0, False)

        Button_OpenExercises.Text = GetText(423, 0, False)

        Button_Quit3.Text = GetText(213, 0, False)

        Button_Back4.Text = GetText(231, 0, False)
        Button_Quit4.Text = GetText(213, 0, False)
        Button_Grade.Text = GetText(424, 0, False)

        'Common
        '------

        Button_DisplayText.Text = GetText(8, 0, False)

        Button_Listen.Text = GetText(105, 0, False)

        Button_Volume.Text = GetText(286, 0, False)

        Button_Help3.Text = GetText(10, 0, False)

        ' German captions are given a font one point smaller, in italic.
        If DefaultLanguage = "DEUTSCH" Then
            Dim my_font_size As Single = Button_Grade.Font.Size
            my_font_size -= 1
            Dim ScreenFonts As Font = Button_Grade.Font
            Button_Grade.Font = New Font(ScreenFonts.FontFamily, my_font_size, FontStyle.Italic)
            ' Button_Volume gets Button_Grade's family and reduced size, not a size derived from
            ' its own font.
            Button_Volume.Font = New Font(ScreenFonts.FontFamily, my_font_size, FontStyle.Italic)
        End If

    End Sub

#End Region

    ''' <summary>
    ''' Shares the USB lookup with Button_Exercises_Click but passes True.
    ''' </summary>
    Private Sub Button_GradesIn_Click(sender As Object, e As EventArgs) Handles Button_GradesIn.Click
        LookOnUSB(True)
    End Sub

#Region "Instructions"

    ''' <summary>
    ''' Hides the tip as soon as any listed control is pressed. Button_Grade is in the leave and
    ''' enter lists but not in this one, so pressing it leaves its tip visible until the mouse
    ''' leaves.
    ''' </summary>
    Private Sub Shared_MouseDown1(sender As Object, e As EventArgs) Handles Button_Access.MouseDown, _
                                                                        Button_Reception.MouseDown, _
                                                                        Button_Quit.MouseDown, _
                                                                        Button_WorkOut.MouseDown, _
                                                                        Button_Exercises.MouseDown, _
                                                                        Button_GradesIn.MouseDown, _
                                                                        Button_Edition.MouseDown, _
                                                                        Button_Resources.MouseDown, _
                                                                        Bin.MouseDown, _
                                                                        Label_Common.MouseDown, _
                                                                        Label_Perso.MouseDown, _
                                                                        Label_Class.MouseDown, _
                                                                        Label_Open.MouseDown, _
                                                                        Label_Classes.MouseDown, _
                                                                        Button_Back.MouseDown, _
                                                                        Button_NewProject.MouseDown, _
                                                                        Button_Help.MouseDown, _
                                                                        Button_AddClass.MouseDown, _
                                                                        Button_OpenClass.MouseDown, _
                                                                        Button_Quit2.MouseDown, _
                                                                        Button_Network.MouseDown, _
                                                                        Button_Results.MouseDown, _
                                                                        Button_Quit4.MouseDown, _
                                                                        Button_Back4.MouseDown, _
                                                                        Button_Listen.MouseDown, _
                                                                        Button_Help3.MouseDown, _
                                                                        Label_Total1.MouseDown, _
                                                                        Label1.MouseDown, _
                                                                        Label_Total2.MouseDown, _
                                                                        Label2.MouseDown, _
                                                                        Label_Total3.MouseDown, _
                                                                        Label3.MouseDown, _
                                                                        Label_Total4.MouseDown, _
                                                                        Label4.MouseDown, _
                                                                        Label_Total5.MouseDown, _
                                                                        Label5.MouseDown, _
                                                                        Label_Total6.MouseDown, _
                                                                        Label6.MouseDown, _
                                                                        Label_Total7.MouseDown, _
                                                                        Label7.MouseDown, _
                                                                        Label_Total8.MouseDown, _
                                                                        Label8.MouseDown, _
                                                                        Label_Total9.MouseDown, _
                                                                        Label9.MouseDown, _
                                                                        Button_DisplayText.MouseDown, _
                                                                        Button_Volume.MouseDown, _
                                                                        Button_Import_Export.MouseDown, _
                                                                        Button_Back3.MouseDown, _
                                                                        Button_Quit3.MouseDown, _
                                                                        Button_OpenExercises.MouseDown, _
                                                                        Button_Backup.MouseDown, _
                                                                        Label_ClassList.MouseDown

        ' The shadow is hidden first, then the tip label; ShowInstructions and ShowPleaseWait show
        ' them in the opposite order.
        Instructions_Shadow.Hide()
        Instructions.Hide()

    End Sub

    ''' <summary>
    ''' Hides the tip when the pointer leaves any listed control, so at most one control's tip is
    ''' visible at a time.
    ''' </summary>
    Private Sub Shared_MouseLeave1(sender As Object, e As EventArgs) Handles Button_Access.MouseLeave, _
                                                                        Button_Reception.MouseLeave, _
                                                                        Button_Quit.MouseLeave, _
                                                                        Button_WorkOut.MouseLeave, _
                                                                        Button_Exercises.MouseLeave, _
                                                                        Button_GradesIn.MouseLeave, _
                                                                        Button_Edition.MouseLeave, _
                                                                        Button_Resources.MouseLeave, _
                                                                        Bin.MouseLeave, _
                                                                        Label_Common.MouseLeave, _
                                                                        Label_Perso.MouseLeave, _
                                                                        Label_Class.MouseLeave, _
                                                                        Label_Open.MouseLeave, _
                                                                        Label_Classes.MouseLeave, _
                                                                        Button_Back.MouseLeave, _
                                                                        Button_NewProject.MouseLeave, _
                                                                        Button_Help.MouseLeave, _
                                                                        Button_AddClass.MouseLeave, _
                                                                        Button_OpenClass.MouseLeave, _
                                                                        Button_Quit2.MouseLeave, _
                                                                        Button_Network.MouseLeave, _
                                                                        Button_Results.MouseLeave, _
                                                                        Button_Quit4.MouseLeave, _
                                                                        Button_Back4.MouseLeave, _
                                                                        Button_Grade.MouseLeave, _
                                                                        Button_Listen.MouseLeave, _
                                                                        Button_Help3.MouseLeave, _
                                                                        Label_Total1.MouseLeave, _
                                                                        Label1.MouseLeave, _
                                                                        Label_Total2.MouseLeave, _
                                                                        Label2.MouseLeave, _
                                                                        Label_Total3.MouseLeave, _
                                                                        Label3.MouseLeave, _
                                                                        Label_Total4.MouseLeave, _
                                                                        Label4.MouseLeave, _
                                                                        Label_Total5.MouseLeave, _
                                                                        Label5.MouseLeave, _
                                                                        Label_Total6.MouseLeave, _
                                                                        Label6.MouseLeave, _
                                                                        Label_Total7.MouseLeave, _
                                                                        Label7.MouseLeave, _
                                                                        Label_Total8.MouseLeave, _
                                                                        Label8.MouseLeave, _
                                                                        Label_Total9.MouseLeave, _
                                                                        Label9.MouseLeave, _
                                                                        Button_DisplayText.MouseLeave, _
                                                                        Button_Volume.MouseLeave, _
                                                                        Button_Import_Export.MouseLeave, _
                                                                        Button_Back3.MouseLeave, _
                                                                        Button_Quit3.MouseLeave, _
                                                                        Button_OpenExercises.MouseLeave, _
                                                                        Button_Backup.MouseLeave, _
                                                                        Label_ClassList.MouseLeave

        Instructions_Shadow.Hide()
        Instructions.Hide()

    End Sub

    ''' <summary>
    ''' Shows a tip next to the control under the pointer. The side the tip opens on and its
    ''' position depend on which control it is, and ShowInstructions uses the ToLeft flag set here.
    ''' </summary>
    Private Sub Shared_MouseEnter1(sender As Object, e As EventArgs) Handles Button_Access.MouseEnter, _
                                                                        Button_Reception.MouseEnter, _
                                                                        Button_Quit.MouseEnter, _
                                                                        Button_WorkOut.MouseEnter, _
                                                                        Button_Exercises.MouseEnter, _
                                                                        Button_GradesIn.MouseEnter, _
                                                                        Button_Edition.MouseEnter, _
                                                                        Button_Resources.MouseEnter, _
                                                                        Bin.MouseEnter, _
                                                                        Label_Common.MouseEnter, _
                                                                        Label_Perso.MouseEnter, _
                                                                        Label_Class.MouseEnter, _
                                                                        Label_Open.MouseEnter, _
                                                                        Label_Classes.MouseEnter, _
                                                                        Button_Back.MouseEnter, _
                                                                        Button_NewProject.MouseEnter, _
                                                                        Button_Help.MouseEnter, _
                                                                        Button_AddClass.MouseEnter, _
                                                                        Button_OpenClass.MouseEnter, _
                                                                        Button_Quit2.MouseEnter, _
                                                                        Button_Network.MouseEnter, _
                                                                        Button_Results.MouseEnter, _
                                                                        Button_Quit4.MouseEnter, _
                                                                        Button_Back4.MouseEnter, _
                                                                        Button_Grade.MouseEnter, _
                                                                        Button_Listen.MouseEnter, _
                                                                        Button_Help3.MouseEnter, _
                                                                        Label_Total1.MouseEnter, _
                                                                        Label1.MouseEnter, _
                                                                        Label_Total2.MouseEnter, _
                                                                        Label2.MouseEnter, _
                                                                        Label_Total3.MouseEnter, _
                                                                        Label3.MouseEnter, _
                                                                        Label_Total4.MouseEnter, _
                                                                        Label4.MouseEnter, _
                                                                        Label_Total5.MouseEnter, _
                                                                        Label5.MouseEnter, _
                                                                        Label_Total6.MouseEnter, _
                                                                        Label6.MouseEnter, _
                                                                        Label_Total7.MouseEnter, _
                                                                        Label7.MouseEnter, _
                                                                        Label_Total8.MouseEnter, _
                                                                        Label8.MouseEnter, _
                                                                        Label_Total9.MouseEnter, _
                                                                        Label9.MouseEnter, _
                                                                        Button_DisplayText.MouseEnter, _
                                                                        Button_Volume.MouseEnter, _
                                                                        Button_Import_Export.MouseEnter, _
                                                                        Button_Back3.MouseEnter, _
                                                                        Button_Quit3.MouseEnter, _
                                                                        Button_OpenExercises.MouseEnter, _
                                                                        Button_Backup.MouseEnter, _
                                                                        Label_ClassList.MouseEnter

        Dim Left_Instructions As Integer
        Dim Top_Instructions As Integer

        ' sender is used late-bound (sender.cursor, sender.Name, sender.Parent), so every listed
        ' control must expose these members. A tip that is already visible is not moved, and a
        ' control with a wait cursor gets none.
        If Not Instructions.Visible And Not sender.cursor = Cursors.WaitCursor Then

            ' These named controls, and any control whose name contains "Total", get tips that
            ' open toward the left. Every other control gets a tip to its right.
            If sender.Name = "Label_Classes" Or sender.Name = "Label_Open" Or
            sender.Name = "Button_Resources" Or sender.Name = "Button_Volume" Or sender.Name = "Button_Help3" Or sender.Name = "Button_Import_Export" Or sender.Name = "Bin" Or
            InStr(sender.Name, "Total") > 0 Then

                ToLeft = True
                If InStr(sender.Name, "Total") > 0 Then
                    ' Tips for the Total labels appear only for GradeSystem values 1, 3 and 5; for
                    ' any other value the handler leaves before showing anything.
                    If Not GradeSystem = 1 And
                   Not GradeSystem = 3 And
                   Not GradeSystem = 5 Then Exit Sub
                    ' The position is computed only when the label's text differs from the plain
                    ' scale for its system ("/20" for 1, "/10" for 3, "/30" for 5).
                    If ((GradeSystem = 1) And Not sender.Text = "/20") Or
                   ((GradeSystem = 3) And Not sender.text = "/10") Or
                   ((GradeSystem = 5) And Not sender.text = "/30") Then
                        ' Adding the parent's Left and Top turns the label's position, which is
                        ' relative to its container, into the form's coordinates.
                        Left_Instructions = sender.left + sender.Parent.Left
                        Top_Instructions = sender.Top + sender.parent.Top
                    End If
                Else
                    Left_Instructions = sender.left + sender.Parent.Left
                    ' For the other left-opening controls, the tip sits 50 scaled units below the
                    ' control's top edge.
                    Top_Instructions = sender.Top + ScaleUp(50, True)
                End If
            Else
                ' Right-side tips begin 70 scaled units past the control's right edge and 20 below
                ' its top plus the parent's top. In this file ScaleUp is given False for
                ' horizontal values and True for vertical ones.
                ToLeft = False
                Left_Instructions = sender.left + sender.width + ScaleUp(70, False)
                Top_Instructions = sender.Top + sender.Parent.Top + ScaleUp(20, True)
            End If

            ' The control's name is the key that ShowInstructions looks up in InstructionsList1.
            ShowInstructions(sender.name, Top_Instructions, Left_Instructions)

        End If

    End Sub

    ''' <summary>
    ''' Reuses the tip label and its shadow to show text 279, at a fixed spot, with the shadow
    ''' offset as in ShowInstructions.
    ''' </summary>
    Private Sub ShowPleaseWait()

        Instructions.Text = GetText(279, 0, False)

        ' This point is not passed through ScaleUp, unlike the shadow offsets below.
        Dim pos As New Point(451, 389)
        Instructions.Location = pos
        Instructions_Shadow.Location = pos

        ' The shadow is brought forward first, then the label, so the label ends up above its
        ' shadow.
        Instructions_Shadow.BringToFront()
        Instructions.BringToFront()

        Instructions_Shadow.Width = Instructions.Width
        Instructions_Shadow.Height = Instructions.Height

        Instructions_Shadow.Left = Instructions.Left + ScaleUp(3, False)
        Instructions_Shadow.Top = Instructions.Top + ScaleUp(4, True)

        Instructions.Show()
        Instructions_Shadow.Show()

    End Sub

    ''' <summary>
    ''' Looks up the tip for a control, sets its text, moves it so it stays inside the form, then
    ''' places the shadow behind it. ToLeft must already be set by the caller.
    ''' </summary>
    Private Sub ShowInstructions(ObjectName As String, TopPos As Integer, LeftPos As Integer)

        Dim temp_text As String

        Dim pos As Integer
        ' FindString returns the first item that begins with the given text. A prefix search for
        ' "Button_Grade" could match an entry for Button_GradesIn, so that name uses index 25
        ' directly. Any other name without an entry gives -1, and Items(-1) throws.
        If ObjectName = "Button_Grade" Then pos = 25 Else pos = InstructionsList1.FindString(ObjectName)
        temp_text = InstructionsList1.Items(pos)
        ' Each list item has the form "name;number". The part after the first ";" must convert
        ' with CInt, or the conversion throws.
        Dim array() As String = temp_text.Split(";")

        temp_text = array(1)

        ' The number from the list selects the text; the second argument here is 1, while the
        ' captions in this file use 0.
        temp_text = GetText(CInt(temp_text), 1, False)

        Instructions.Text = temp_text

        Instructions.Top = TopPos

        If Not ToLeft Then

            Instructions.Left = LeftPos

        Else
            ' A left-opening tip is moved so its right edge ends just before LeftPos minus 10.
            ' Example, if ScaleUp(10, False) gives 10: LeftPos 500 and Width 200 give Left 490.
            ' The loop then steps Left down to 289, so the right edge is at 489.
            Instructions.Left = LeftPos - ScaleUp(10, False)
            If Instructions.Left + Instructions.Width > LeftPos Then
                While Instructions.Left + Instructions.Width >= LeftPos - ScaleUp(10, False)
                    Instructions.Left -= 1
                End While
            End If
        End If

        ' Keeps the tip's bottom above the form's height minus 80 scaled units. Example: Height
        ' 768 gives a limit of 688 (at a scale of 1). With Top 600 and a height of 120 the bottom
        ' is 720, so Top steps down to 567 and the bottom ends at 687.
        If Instructions.Top + Instructions.Height > Height - ScaleUp(80, True) Then
            While Instructions.Top + Instructions.Height >= Height - ScaleUp(80, True)
                Instructions.Top -= 1
            End While
        End If

        Instructions_Shadow.BringToFront()
        Instructions.BringToFront()

        ' The shadow is sized and offset only after the label's final position is known, so it
        ' always sits 3 right and 4 down from the label.
        Instructions_Shadow.Width = Instructions.Width
        Instructions_Shadow.Height = Instructions.Height

        Instructions_Shadow.Left = Instructions.Left + ScaleUp(3, False)
        Instructions_Shadow.Top = Instructions.Top + ScaleUp(4, True)

        Instructions.Show()
        Instructions_Shadow.Show()

    End Sub

#End Region

    'Player Events
    Private Sub SoundPlayer_PlayStateChange(sender As Object, e As AxWMPLib._WMPOCXEvents_PlayStateChangeEvent) Handles SoundPlayer.PlayStateChange

        ' The first time playback reaches Playing while TSPlayerRun is False, the loading message
        ' is hidden and the cursor restored. Setting TSPlayerRun makes this branch run once; it is
        ' skipped while the flag stays True.
        If Not TSPlayerRun And SoundPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then
            Label_ShowMessage_Shadow.Hide()
            Label_ShowMessage.Hide()
            Cursor = Cursors.Default
            TSPlayerRun = True

        ElseIf PlayerCheckState = 1 And SoundPlayer.playState = WMPLib.WMPPlayState.wmppsMediaEnded Then
            ' PlayerCheckState is cleared before EnterGrades runs, so a later MediaEnded event
            ' does not start grade entry a second time.
            PlayerCheckState = 0
            EnterGrades(0, False)
        End If

    End Sub

    ''' <summary>
    ''' Chooses the editor screen from ExType: 3 opens the audio/video screen in video mode, 2 opens
    ''' it in audio mode, and any other value, 0 and 1 included, goes to screen 4.
    ''' </summary>
    Public Sub NewExercise(ExType As Byte)

        If ExType = 3 Then  'Video
            ' IsVideo is set before SetToAudioOrVideo is called and before the transition to
            ' screen 3.
            IsVideo = True
            Audio_Video.SetToAudioOrVideo()
            Transition(3, False)
        ElseIf ExType = 2 Then  'Audio
            IsVideo = False
            Audio_Video.SetToAudioOrVideo()
            Transition(3, False)
        Else    'Tests
            Transition(4, False)
        End If

    End Sub

    '=================================================================

    '-----------------------------------------------------------
    '--------------------------PERSO----------------------------
    '-----------------------------------------------------------

#Region "PersoEdition"

    ''' <summary>
    ''' Asks which Windows family the target runs, prepares a USB drive, and downloads the matching
    ''' installer into a folder on it. Nothing happens while Busy is set except a beep.
    ''' </summary>
    Private Sub Button_Perso_Click(sender As Object, e As EventArgs) Handles Button_Edition.Click

        If Busy = False Then

            Dim temp_text As String
            ' GetText(593) is the same connecting word used in the Exercises question, placed
            ' between the two groups of Windows versions.
            temp_text = "Windows XP, Vista, Windows 7 " & GetText(593, 0, False) & " Windows 8, Windows 10"
            Dim show_dialogs_answer As String
            ' Only the punctuation changes with the language: French puts a space before "?" and
            ' Spanish adds an opening "¿".
            If DefaultLanguage = "FRANÇAIS" Then
                show_dialogs_answer = ShowRequest(temp_text & " ?", "XP, Vista, Win 7", "Win 8, Win 10", "", False, 0)
            ElseIf DefaultLanguage = "ESPAÑOL" Then
                show_dialogs_answer = ShowRequest("¿" & temp_text & "?", "XP, Vista, Win 7", "Win 8, Win 10", "", False, 0)
            Else
                show_dialogs_answer = ShowRequest(temp_text & "?", "XP, Vista, Win 7", "Win 8, Win 10", "", False, 0)
            End If


            ' Only "Cancel" stops here. Any other answer that is not the Win 8 caption, an empty
            ' one included, leaves Win8 False and so selects the first installer.
            If show_dialogs_answer = "Cancel" Then Exit Sub

            Dim Win8 As Boolean

            If show_dialogs_answer = "Win 8, Win 10" Then Win8 = True

            'Start Transfer Action
            '---------------------

            Dim show_dialogs_result As Byte = PrepareUSB() '========================================================>Prepare USB

            ' Same PrepareUSB codes as in Button_Exercises_Click, with mode 2 passed to the folder
            ' lookup.
            If show_dialogs_result = 3 Then Exit Sub

            If show_dialogs_result = 1 Or
            show_dialogs_result = 0 Then

                GetUSBFolder(2)
            Else
                UserFindUSB(2)
            End If

            ' Drive_Name must have been set by the lookup above. Comparing a String with Nothing
            ' is also true for "", so an empty drive name stops here too.
            If Drive_Name = Nothing Then Exit Sub

            ' Drive_Name is joined without a separator, so it must end in "\": "E:\" gives
            ' "E:\BRANELIO_INSTALL". CreateDirectory does nothing if the folder exists. It must
            ' exist before the download writes into it.
            Directory.CreateDirectory(Drive_Name & "BRANELIO_INSTALL")

            Dim Download_File As Boolean

            ' Each branch downloads a different installer to a file of the same name under the new
            ' folder. On success it calls PlayOnList, discarding its result, then shows text 466
            ' together with the saved path.
            If Not Win8 Then
                Download_File = DownloadFile("https://www.vendor.example/downloads/Branelio_Personal_Edition.msi", Drive_Name & "BRANELIO_INSTALL\Branelio_Personal_Edition.msi")
                If Download_File Then
                    ' The Boolean from PlayOnList is stored only so the call can be written as an
                    ' expression; the value is never read.
                    Dim Never_Mind As Boolean = PlayOnList()
                    ShowRequest(GetText(466, 0, False) & vbCrLf & "(" & Drive_Name & "BRANELIO_INSTALL\Branelio_Personal_Edition.msi)", "", "", "", False, 0)
                End If
            Else
                Download_File = DownloadFile("https://www.vendor.example/downloads/Branelio_Personal_Edition_8.msi", Drive_Name & "BRANELIO_INSTALL\Branelio_Personal_Edition_8.msi")
                If Download_File Then
                    Dim Never_Mind As Boolean = PlayOnList()
                    ShowRequest(GetText(466, 0, False) & vbCrLf & "(" & Drive_Name & "BRANELIO_INSTALL\Branelio_Personal_Edition_8.msi)", "", "", "", False, 0)
                End If
            End If

        Else
            Beep()
        End If

    End Sub

#End Region

End Class
