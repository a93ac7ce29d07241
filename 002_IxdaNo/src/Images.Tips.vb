' Shows hover tips for the form's buttons and labels and fills in their localized captions. Each
' mouse-enter handler works out an anchor point and the tip text, sets the shared ToLeft flag, and
' then calls ShowInstructions2 or ShowInstructions3. Those two methods place the Instructions
' label, pull it back inside the form, and show Instructions_Shadow as an offset copy behind it.
' Tip text comes either from InstructionsList entries keyed by control name or directly from
' GetText ids. Pressing a Start button stores the form's position and size in shared fields and
' sets ResizingWebDoc.
Partial Public Class Images
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_Bigger As Button
    Friend WithEvents Button_Smaller As Button
    Friend WithEvents Limits_Caption As Button
    Friend WithEvents Button_Start1 As Button
    Friend WithEvents InstructionsList As ListBox
    Friend WithEvents Button_Teacher As Button
    Friend WithEvents Button_Reception As Button
    Friend WithEvents Button_Quit As Button
    Friend WithEvents Button_Open As Button
    Friend WithEvents Button_New As Button
    Friend WithEvents Button_Volume As Button
    Friend WithEvents Button_Documents As Button
    Friend WithEvents Button_Help As Button
    Friend WithEvents Label_Image As Label
    Friend WithEvents Label_Observation As Label
    Friend WithEvents Label_Recording As Label
    Friend WithEvents Label_Writing As Label
    Friend WithEvents UserControls_Instructions As Label
    Friend WithEvents UserControls As Panel
    Friend WithEvents Button_Pause As Button
    Friend WithEvents Recording_Instructions As Label
    Friend WithEvents Label_System As Label
    Friend WithEvents Button_Volume2 As Button
    Friend WithEvents Label_AttemptsNo As Label
    Friend WithEvents Label_PreviewsNo As Label

    ''' <summary>
    ''' Set to True when either Start button is pressed, together with the form size saved in
    ''' TheWidth and TheHeight.
    ''' </summary>
    Dim ResizingWebDoc As Boolean
    Dim TheWidth As Integer
    Dim TheHeight As Integer

    ''' <summary>
    ''' A tip that is already visible blocks this handler, so moving onto another control does not
    ''' move the current tip.
    ''' </summary>
    Private Sub Shared_MouseEnter2(sender As Object, e As EventArgs) Handles Label_Reload.MouseEnter, Button_Next.MouseEnter, Button_Record.MouseEnter, Button_Pause.MouseEnter, Button_Open.MouseEnter, Button_New.MouseEnter, Button_Documents.MouseEnter, Button_Help.MouseEnter, Button_Volume.MouseEnter,
                    Button_Volume2.MouseEnter, Button_Teacher.MouseEnter, Button_Reception.MouseEnter, Button_Quit.MouseEnter
        ' Hovering Record hides both time display labels, even when no tip is shown afterwards.
        If sender.Name = "Button_Record" Then
            TimeDisplay_Shadow.Hide()
            TimeDisplay.Hide()
        End If

        If Instructions.Visible = False Then
            Dim LeftPos, TopPos As Integer

            ' Names starting with "B" are buttons, and their tips open to the right of the anchor.
            ' Any other name (Label_Reload here) sets ToLeft, so the anchor marks where the tip's
            ' right edge ends. For example, a non-Record button at left 100 and width 80 anchors
            ' at 180 + ScaleUp(115).
            If sender.Name.chars(0) = "B" Then
                ToLeft = False
                If InStr(sender.Name, "Record") > 0 _
                    Or InStr(sender.Name, "Pause") > 0 _
                    Or InStr(sender.Name, "Next") > 0 Then
                    LeftPos = sender.left + sender.width + ScaleUp(20)
                    TopPos = sender.Top + ScaleUp(540, True)

                Else
                    LeftPos = sender.left + sender.width + ScaleUp(115)
                    TopPos = sender.Top + ScaleUp(451, True)

                End If

            Else
                ToLeft = True
                LeftPos = sender.left + ScaleUp(450)
                TopPos = sender.Top + ScaleUp(102, True)

            End If

            ' When the web tool and user controls are both showing, the vertical position is
            ' overridden. Reload gets its tip just below its own top and left edge. Every other
            ' control's tip is pinned near the top of Panel_OnWebPage.
            If WebTool.Visible = True And UserControls.Visible = True Then
                If InStr(sender.Name, "Reload") > 0 Then
                    TopPos = sender.Top + ScaleUp(20, True)
                    LeftPos = sender.left

                Else
                    TopPos = Panel_OnWebPage.Top + ScaleUp(50, True)

                End If
            End If

            ShowInstructions2(sender.Name, TopPos, LeftPos)
        End If
    End Sub

    ''' <summary>
    ''' Looks up the InstructionsList entry that starts with the control name and takes its second
    ''' ";" field as the GetText key. Matching is by prefix, so list order decides between names
    ''' such as Button_Volume and Button_Volume2. If nothing matches, FindString returns -1 and the
    ''' Items lookup throws.
    ''' </summary>
    Private Sub ShowInstructions2(ObjectName As String, TopPos As Integer, LeftPos As Integer)
        Dim ListIndex As Integer
        Dim Instructions_Selection As String
        Dim words() As String

        ListIndex = InstructionsList.FindString(ObjectName)

        Instructions_Selection = InstructionsList.Items(ListIndex)
        words = Instructions_Selection.Split(";")
        Instructions_Selection = words(1)

        Instructions_Selection = GetText(Instructions_Selection, 1)
        Instructions.Text = Instructions_Selection

        Instructions.Top = TopPos

        If ToLeft = False Then
            Instructions.Left = LeftPos

        Else
            ' With ToLeft set, the tip is stepped left one pixel at a time until its right edge
            ' sits more than ScaleUp(10) left of the anchor. With anchor 500, a scale of 1 and
            ' width 200, the loop stops at Left 289, which puts the right edge at 489.
            Dim NewLeft As Integer = LeftPos - ScaleUp(10, False)
            Instructions.Left = NewLeft
            If Instructions.Left + Instructions.Width > LeftPos Then
                While Instructions.Left + Instructions.Width >= LeftPos - ScaleUp(10, False)
                    Instructions.Left = Instructions.Left - 1
                End While
            End If
        End If

        ' Raises the tip one pixel at a time until its bottom is above the form height minus
        ' ScaleUp(35, True). This keeps tips on low controls inside the window.
        If Instructions.Top + Instructions.Height > Height - ScaleUp(35, True) Then
            While Instructions.Top + Instructions.Height >= Height - ScaleUp(35, True)
                Instructions.Top = Instructions.Top - 1
            End While
        End If

        ' The shadow is brought forward first so that Instructions ends up on top of it. The
        ' shadow is then sized to match and offset 3 units right and 4 down.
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
    ''' Builds the Details tip from GetText(49), which is split at a non-breaking space. The first
    ''' part may hold "YYYY" for a language name and the second part "XXXX" for the default
    ''' language. The handler either rebuilds both parts or cuts the first part at YYYY and ends the
    ''' sentence with a language name or a localized "unmodifiable" word.
    ''' </summary>
    Private Sub Details_Button_MouseEnter(sender As Object, e As EventArgs) Handles Details_Button.MouseEnter
        Dim NameLanguage, ChangeWording, ForLang As Boolean
        Dim TextItem, ShortLang, CutLength, CodeText As String
        Dim words() As String
        Dim Start As Byte

        ForLang = LanguageIsOnList()

        ToLeft = True
        Dim NewLeft As Integer = sender.left + ScaleUp(504, False)

        Dim NewTop As Integer = sender.Top + ScaleUp(102, True)
        ' NameLanguage becomes True only when the language is on the list and differs from the
        ' default. The one exception is language ENGLISH with default ENGLISH_US.
        If ForLang = True Then

            If language <> DefaultLanguage Then

                If language <> "ENGLISH" Then
                    NameLanguage = True

                ElseIf DefaultLanguage <> "ENGLISH_US" Then
                    NameLanguage = True
                End If
            End If

        End If

        ' Any default language not listed here falls through to the English word.
        If DefaultLanguage = "ITALIANO" Then
            CodeText = "immodificabile"

        ElseIf DefaultLanguage = "ESPAÑOL" Then
            CodeText = "inmodificable"

        ElseIf DefaultLanguage = "DEUTSCH" Then
            CodeText = "unveränderbar"

        ElseIf DefaultLanguage = "FRANÇAIS" Then
            CodeText = "non modifiable"

        Else
            'DefaultLanguage = English
            CodeText = "unmodifiable"

        End If

        If UseLanguage = True Then
            ShortLang = language

        Else
            ShortLang = DefaultLanguage
        End If

        If ShortLang = "ENGLISH_US" Then ShortLang = "ENGLISH"

        Dim myText As String
        myText = GetText(49)
        Dim subtexts() As String
        subtexts = myText.Split(ChrW(160))
        TextItem = subtexts(0)

        'TextItem is the first part of the message relating to Instructions_Info

        If DefaultLanguage = language Then
            ChangeWording = False
            'no changes if the language used is the same as the default (if the one used in the Reception Area is the same as the one used in the MelteMex environment

        ElseIf DefaultLanguage = ShortLang Then
            ChangeWording = False
            'this applies where MelteMex and Reception Area languages are different

        ElseIf DefaultLanguage = "ENGLISH_US" And ShortLang = "ENGLISH" Then
            'in this case, change wording is not necessary
            'Wording is not changed in this event

            ChangeWording = False

        ElseIf DefaultLanguage = "ENGLISH_US" And language = "ENGLISH" Then
            'in this case, change wording is not necessary
            'Wording is not changed in this event
            ChangeWording = False
        ElseIf ForLang = False Then
            ChangeWording = False

        Else
            ChangeWording = True

            ' Without a YYYY placeholder, the code instead replaces whichever language name
            ' already appears in the text. It checks the current language first.
            If InStr(TextItem, "YYYY") > 0 Then
                TextItem = TextItem.Replace("YYYY", ShortLang)
            Else
                If InStr(TextItem, language) > 0 Then
                    TextItem = TextItem.Replace(language, ShortLang)
                ElseIf InStr(TextItem, DefaultLanguage) > 0 Then
                    TextItem = TextItem.Replace(DefaultLanguage, ShortLang)

                End If
            End If
        End If


        If ChangeWording = True Then

            CutLength = subtexts(1)

            ' XXXX always shows the default language, with ENGLISH_US written as ENGLISH.
            If InStr(CutLength, "XXXX") > 0 Then
                If DefaultLanguage = "ENGLISH_US" Then
                    CutLength = CutLength.Replace("XXXX", "ENGLISH")
                Else
                    CutLength = CutLength.Replace("XXXX", DefaultLanguage)
                End If
            End If
            myText = TextItem & ChrW(160) & CutLength

            ShowInstructions3(myText, NewTop, NewLeft)

        Else
            ' InStr is 1-based, so Substring(0, Start - 1) keeps the text before YYYY. For
            ' "Language: YYYY", InStr gives 11, which keeps "Language: ". This branch needs YYYY
            ' in the first part, within the 255 positions a Byte can hold.
            Start = InStr(TextItem, "YYYY")
            TextItem = TextItem.Substring(0, Start - 1)
            If NameLanguage = True Then
                TextItem = TextItem & ShortLang & "."

            Else
                TextItem = TextItem & CodeText & "."

            End If

            ShowInstructions3(TextItem, NewTop, NewLeft)

        End If

    End Sub

    ''' <summary>
    ''' A wait cursor doubles as a busy flag, so repeated clicks are ignored while it is set. The
    ''' method then hides both button sets, shows the doors display and calls startPhase.
    ''' </summary>
    Private Sub Button_Start1_Click(sender As Object, e As EventArgs) Handles Button_Start1.Click
        If Cursor = Cursors.WaitCursor Then Exit Sub

        Exercise = False
        Cursor = Cursors.WaitCursor

        For Each Item In Buttons2.Controls
            Item.visible = False
        Next

        Buttons1.Hide()

        DoorsAndTextDisplay.Show()

        startPhase()

    End Sub
    ''' <summary>
    ''' Stores the form's position and size at the moment of pressing, before the web panel is shown
    ''' and Images2 is moved.
    ''' </summary>
    Private Sub Button_Start1_2_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_Start1.MouseDown, Button_Start2.MouseDown
        TheLeft = Left
        TheTop = Top
        TheWidth = Width
        TheHeight = Height

        Panel_OnWebPage.Show()
        Images2.Top = ScaleUp(15, True)
        ResizingWebDoc = True

    End Sub

    ''' <summary>
    ''' A name containing "1" (Button_Start1) shows the previews text. Otherwise the attempts text
    ''' is used. Either way, "$" is replaced by the count.
    ''' </summary>
    Private Sub Button_Start_MouseEnter1(sender As Object, e As EventArgs) Handles Button_Start1.MouseEnter, Button_Start2.MouseEnter
        Dim LangString As String


        If UseLanguage = True Then
            LangString = language
        Else
            LangString = DefaultLanguage
        End If

        Dim Topx As Integer
        Dim Txt As String

        If InStr(sender.name, "1") > 0 Then
            Txt = GetText(51)
            Txt = Txt.Replace("$", Previews)
        Else
            Txt = GetText(50)
            Txt = Txt.Replace("$", Attempts)
        End If

        ' For a count of 1, the plural wording is changed to the singular for English, Italian and
        ' Spanish only.
        If (InStr(sender.name, "1") > 0 And Previews = 1) Or (InStr(sender.name, "1") = 0 And Attempts = 1) Then

            If InStr(LangString, "ENGLISH") > 0 Then

                Txt = Txt.Replace("1 times", "once")

            ElseIf LangString = "ITALIANO" Then

                Txt = Txt.Replace("volte", "volta")
            ElseIf LangString = "ESPAÑOL" Then
                Txt = Txt.Replace("veces", "vez")
            End If
        End If

        ' And binds tighter than Or, so this reads Attempts = 2 Or (Previews = 2 And English). It
        ' runs for both buttons.
        If Attempts = 2 Or Previews = 2 And InStr(LangString, "ENGLISH") > 0 Then
            Txt = Txt.Replace("2 times", "twice")
        End If

        If sender.name = "Button_Start1" Then
            Topx = ScaleUp(5, True)
        Else
            Topx = ScaleUp(35, True)
        End If

        ToLeft = False
        ShowInstructions3(Txt, Topx, sender.Left + ScaleUp(100))

    End Sub

    ''' <summary>
    ''' Uses the same placement rules as ShowInstructions2 but takes ready-made text. Callers must
    ''' set ToLeft before calling.
    ''' </summary>
    Private Sub ShowInstructions3(ByVal txt As String, TopPos As Integer, LeftPos As Integer)
        Instructions.Text = txt
        Instructions.Top = TopPos

        If ToLeft = False Then
            Instructions.Left = LeftPos
        Else
            Dim NewLeft As Integer = LeftPos - ScaleUp(10, False)
            Instructions.Left = NewLeft
            If Instructions.Left + Instructions.Width > LeftPos Then
                While Instructions.Left + Instructions.Width >= LeftPos - ScaleUp(10, False)
                    Instructions.Left = Instructions.Left - 1
                End While
            End If
        End If

        If Instructions.Top + Instructions.Height > Height - ScaleUp(35, True) Then
            While Instructions.Top + Instructions.Height >= Height - ScaleUp(35, True)
                Instructions.Top = Instructions.Top - 1
            End While
        End If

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
    ''' Fills every caption from GetText ids. The window title needs text 176 to have at least 10
    ''' characters, or Substring throws.
    ''' </summary>
    Private Sub SetButtons()
        Label_Reload.Text = GetText(235, 1)

        Label_Image.Text = GetText(209)
        Label_Observation.Text = GetText(188)
        Label_Recording.Text = GetText(119)
        Label_Writing.Text = GetText(106)
        Dim buf As String = GetText(176)
        buf = buf.Substring(0, 10) & " - " & GetText(375) & "/" & GetText(517)
        Me.Text = buf

        UserControls_Instructions.Text = GetText(112)
        Label_System.Text = GetText(244)
        Button_DisplayPage.Text = GetText(1)
        Button_Help.Text = GetText(10)
        Button_Volume.Text = GetText(286)
        Button_Volume2.Text = GetText(286)
        Button_Open.Text = GetText(194)
        Button_New.Text = GetText(186)
        Button_Documents.Text = GetText(236)
        Button_Quit.Text = GetText(213)
        Button_Record.Text = GetText(119)
        Button_Pause.Text = GetText(200)
        Button_Teacher.Text = GetText(231)
        Button_Reception.Text = GetText(228)
        TimeLeft_Seconds.Text = "(" & GetText(237) & ")"
        Pad.Button_ClosePad.Text = GetText(58)

        Details_Button.Text = GetText(103)
        Label_PreviewsNo.Text = GetText(346)
        Label_AttemptsNo.Text = GetText(347)
        ' Centres Details_Button in the space left of Button_FrameLeft. With the frame at 300 and
        ' a width of 100, Left becomes 100.
        Details_Button.Left = (Button_FrameLeft.Left - Details_Button.Width) / 2
        Button_Bigger.Text = GetText(373)
        Button_Smaller.Text = GetText(374)
        Limits_Caption.Text = GetText(376)
        Recording_Instructions.Text = GetText(323)

    End Sub
End Class
