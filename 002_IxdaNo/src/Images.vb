' Hosts a Chromium browser panel beside ten rows of fields (nom, obs, rec and wri). Each row
' stands for one numbered item whose details sit in the matching row of Pdetails. Pressing any
' field starts a drag that carries the row number in Nombre and DragNo. Dropping on a field of the
' same row opens the item in the Exploitation form through DisplayPicture, while dropping on
' another row sets DropNo and calls MovePicture. DisplayPicture reads the row's time limits and
' kind, then shows a web page or a picture before showing Exploitation.
Imports CefSharp
Imports CefSharp.WinForms
Partial Public Class Images
    Inherits System.Windows.Forms.Form

    Friend WithEvents Buttons2 As Panel
    Friend WithEvents Instructions_Shadow As Button
    Friend WithEvents Buttons1 As Panel
    Friend WithEvents Button_DisplayPage As Button
    Friend WithEvents Panel_OnWebPage As Panel
    Friend WithEvents Instructions As Label
    Friend WithEvents Button_CounterUp As Button
    Friend WithEvents Button_CounterDown As Button
    Friend WithEvents Details_Button As Button
    Friend WithEvents Button_FrameLeft As Button
    Friend WithEvents Button_FrameRight As Button

    Friend WithEvents Panel_Backdrop As Panel
    Friend WithEvents TextBox_Help2 As TextBox
    Friend WithEvents Timer_ShowAV As Timer
    Friend WithEvents Timer_LoadExercise As Timer

    Friend WithEvents Timer_HideDoor As Timer
    Friend WithEvents Label_Reload As Label
    Friend WithEvents Panel_TextDisplay As Panel
    Friend WithEvents Mask As Button
    Friend WithEvents LeftBorder As TextBox
    Friend WithEvents RichTextBox1 As RichTextBox
    Friend WithEvents Label1 As Label
    Friend WithEvents Button_Base As Button
    Friend WithEvents Panel_Browser As Panel
    Friend WithEvents Timer_CheckLoading As Timer

    ''' <summary>
    ''' Details of up to ten items, one row per item (row = item number - 1) and nine columns;
    ''' DisplayPicture reads column 0 as a path, column 1 as the kind and columns 3 to 5 as time
    ''' limits.
    ''' </summary>
    Public Pdetails(9, 8) As String
    ''' <summary>
    ''' Number of the item being dragged or displayed, 1 to 10; it is compared with the drop
    ''' target's row to choose between displaying and moving.
    ''' </summary>
    Public Nombre As Byte
    ''' <summary>
    ''' Number of items; DisplayPicture disables the next arrow when Nombre equals it.
    ''' </summary>
    Public Total As Byte
    Private MyTitle As String
    Private Counter As Integer = -1
    ''' <summary>
    ''' Row numbers of the drag source and drop target, parsed from the control names.
    ''' </summary>
    Private DragNo As Byte
    Private DropNo As Byte
    ''' <summary>
    ''' Icon and cursor for the move feedback, built on the first drag and then reused.
    ''' </summary>
    Private MoveResource As Icon
    Private MoveCursor As Cursor


    Private WithEvents Browser As ChromiumWebBrowser

    Public Sub New()

        InitializeComponent()
        ' Cef.Initialize may run only once per process, so the CefInit flag makes later instances
        ' of this form skip it and reuse the CEF already started.
        If CefInit = False Then
            CefInit = True
            Dim _settings As New CefSettings()

            _settings.CachePath = ProgDataFolder & "\branelio\GPUCache"

            Cef.Initialize(_settings)

        End If
        ' The browser is created after InitializeComponent so that Panel_Browser exists to host
        ' it; it opens the local set.htm page under the program data folder.
        Browser = New ChromiumWebBrowser(ProgDataFolder & "/branelio/common/set.htm")

        Browser.Dock = DockStyle.Fill

        Panel_Browser.Controls.Add(Browser)
        Timer_CheckLoading.Start()

    End Sub

    Private Sub Browser_TitleChanged(sender As Object, e As TitleChangedEventArgs) Handles Browser.TitleChanged
        MyTitle = e.Title
    End Sub

    ''' <summary>
    ''' Any focus these fields receive is passed straight to Details_Button, so keyboard focus never
    ''' stays on them.
    ''' </summary>
    Private Sub Shared_GotFocus(sender As Object, e As EventArgs) Handles nom1.GotFocus, obs1.GotFocus, rec1.GotFocus, wri1.GotFocus, nom2.GotFocus, obs2.GotFocus, rec2.GotFocus, wri2.GotFocus,
                    nom3.GotFocus, obs3.GotFocus, rec3.GotFocus, wri3.GotFocus, nom4.GotFocus, obs4.GotFocus, rec4.GotFocus, wri4.GotFocus,
                    nom5.GotFocus, obs5.GotFocus, rec5.GotFocus, wri5.GotFocus, nom6.GotFocus, obs6.GotFocus, rec6.GotFocus, wri6.GotFocus,
                    nom7.GotFocus, obs7.GotFocus, rec7.GotFocus, wri7.GotFocus, nom8.GotFocus, obs8.GotFocus, rec8.GotFocus, wri8.GotFocus,
                    nom9.GotFocus, obs9.GotFocus, rec9.GotFocus, wri9.GotFocus, nom10.GotFocus, obs10.GotFocus, rec10.GotFocus, wri10.GotFocus
        Details_Button.Focus() 'or any other Togglable Control
    End Sub

    Private Sub Shared_MouseDown1(sender As Object, e As MouseEventArgs) Handles nom1.MouseDown, obs1.MouseDown, rec1.MouseDown, wri1.MouseDown, nom2.MouseDown, obs2.MouseDown, rec2.MouseDown, wri2.MouseDown,
                    nom3.MouseDown, obs3.MouseDown, rec3.MouseDown, wri3.MouseDown, nom4.MouseDown, obs4.MouseDown, rec4.MouseDown, wri4.MouseDown,
                    nom5.MouseDown, obs5.MouseDown, rec5.MouseDown, wri5.MouseDown, nom6.MouseDown, obs6.MouseDown, rec6.MouseDown, wri6.MouseDown,
                    nom7.MouseDown, obs7.MouseDown, rec7.MouseDown, wri7.MouseDown, nom8.MouseDown, obs8.MouseDown, rec8.MouseDown, wri8.MouseDown,
                    nom9.MouseDown, obs9.MouseDown, rec9.MouseDown, wri9.MouseDown, nom10.MouseDown, obs10.MouseDown, rec10.MouseDown, wri10.MouseDown
        Dim grabber As Object = sender
        Dim PName As String = sender.name
        ' The row comes from the last character of the control name, with a trailing 0 read as 10:
        ' obs4 gives 4 and wri10 gives 10.
        Dim rest As String = PName.Substring(PName.Length - 1)
        If rest = "0" Then rest = "10"
        Nombre = rest

        DragNo = Val(rest)

        ' DoDragDrop uses the pressed control itself as the data and returns only when the drag
        ' ends, after DragDrop has run on the target.
        grabber.DoDragDrop(grabber, DragDropEffects.Move)

    End Sub
    Private Sub Shared_DragEnter(sender As Object, e As DragEventArgs) Handles nom1.DragEnter, obs1.DragEnter, rec1.DragEnter, wri1.DragEnter, nom2.DragEnter, obs2.DragEnter, rec2.DragEnter, wri2.DragEnter,
                    nom3.DragEnter, obs3.DragEnter, rec3.DragEnter, wri3.DragEnter, nom4.DragEnter, obs4.DragEnter, rec4.DragEnter, wri4.DragEnter,
                    nom5.DragEnter, obs5.DragEnter, rec5.DragEnter, wri5.DragEnter, nom6.DragEnter, obs6.DragEnter, rec6.DragEnter, wri6.DragEnter,
                    nom7.DragEnter, obs7.DragEnter, rec7.DragEnter, wri7.DragEnter, nom8.DragEnter, obs8.DragEnter, rec8.DragEnter, wri8.DragEnter,
                    nom9.DragEnter, obs9.DragEnter, rec9.DragEnter, wri9.DragEnter, nom10.DragEnter, obs10.DragEnter, rec10.DragEnter, wri10.DragEnter
        ' Entering any field during a drag hides the instructions and their shadow; setting Move
        ' here allows the drop and its DragDrop event.
        If Instructions.Visible = True Then
            Instructions_Shadow.Hide()
            Instructions.Hide()
        End If
        e.Effect = DragDropEffects.Move
    End Sub


    Private Sub Shared_GiveFeedback(ByVal sender As Object, ByVal e As System.Windows.Forms.GiveFeedbackEventArgs) Handles nom1.GiveFeedback, obs1.GiveFeedback, rec1.GiveFeedback, wri1.GiveFeedback, nom2.GiveFeedback, obs2.GiveFeedback, rec2.GiveFeedback, wri2.GiveFeedback,
                    nom3.GiveFeedback, obs3.GiveFeedback, rec3.GiveFeedback, wri3.GiveFeedback, nom4.GiveFeedback, obs4.GiveFeedback, rec4.GiveFeedback, wri4.GiveFeedback,
                    nom5.GiveFeedback, obs5.GiveFeedback, rec5.GiveFeedback, wri5.GiveFeedback, nom6.GiveFeedback, obs6.GiveFeedback, rec6.GiveFeedback, wri6.GiveFeedback,
                    nom7.GiveFeedback, obs7.GiveFeedback, rec7.GiveFeedback, wri7.GiveFeedback, nom8.GiveFeedback, obs8.GiveFeedback, rec8.GiveFeedback, wri8.GiveFeedback,
                    nom9.GiveFeedback, obs9.GiveFeedback, rec9.GiveFeedback, wri9.GiveFeedback, nom10.GiveFeedback, obs10.GiveFeedback, rec10.GiveFeedback, wri10.GiveFeedback

        ' Default cursors are turned off so this handler can choose its own: the move icon while a
        ' move is allowed, the default arrow otherwise.
        e.UseDefaultCursors = False
        If (e.Effect And DragDropEffects.Move) = DragDropEffects.Move Then
            ' The cursor is made from the resource icon only once and cached in MoveCursor.
            If MoveCursor Is Nothing Then
                MoveResource = My.Resources.move
                MoveCursor = New Cursor(MoveResource.Handle)
            End If
            Cursor.Current = MoveCursor
        Else
            Cursor.Current = Cursors.Default
        End If

    End Sub
    Private Sub Shared_DragDrop(sender As Object, e As DragEventArgs) Handles nom1.DragDrop, obs1.DragDrop, rec1.DragDrop, wri1.DragDrop, nom2.DragDrop, obs2.DragDrop, rec2.DragDrop, wri2.DragDrop,
                    nom3.DragDrop, obs3.DragDrop, rec3.DragDrop, wri3.DragDrop, nom4.DragDrop, obs4.DragDrop, rec4.DragDrop, wri4.DragDrop,
                    nom5.DragDrop, obs5.DragDrop, rec5.DragDrop, wri5.DragDrop, nom6.DragDrop, obs6.DragDrop, rec6.DragDrop, wri6.DragDrop,
                    nom7.DragDrop, obs7.DragDrop, rec7.DragDrop, wri7.DragDrop, nom8.DragDrop, obs8.DragDrop, rec8.DragDrop, wri8.DragDrop,
                    nom9.DragDrop, obs9.DragDrop, rec9.DragDrop, wri9.DragDrop, nom10.DragDrop, obs10.DragDrop, rec10.DragDrop, wri10.DragDrop
        Dim PName As String = sender.name
        Dim length As Integer = PName.Length
        Dim rest As String = PName.Substring(length - 1)
        If rest = "0" Then rest = "10"
        DropNo = Val(rest)

        ' Nombre still holds the row where the drag began, so a drop on any field of that row
        ' opens the item. For example, pressing rec3 and releasing on wri3 displays item 3, while
        ' releasing on nom5 sets DropNo to 5 and calls MovePicture.
        If Nombre = rest Then
            DisplayPicture()
        Else
            MovePicture()


        End If
    End Sub


    ''' <summary>
    ''' Sets the text of the control named IDnom plus ending inside the container named Group plus
    ''' ending; ending 3 with IDnom "nom" targets nom3 inside Group3.
    ''' </summary>
    Public Sub Change_Field_Text(ending As Integer, IDnom As String, nomText As String)
        Dim groupNew As String = "Group" & ending.ToString
        Dim idNew As String = IDnom & ending.ToString
        ' Text is trimmed and, if it starts with P- or $-, passed to RemovePrefix. The length
        ' check keeps the two-character test in range for one-character text, and empty text
        ' equals vbNullString, so it skips this step.
        If nomText <> vbNullString Then
            nomText = nomText.Trim
            If nomText.Length > 1 AndAlso (nomText(0) = "P" And nomText(1) = "-" Or nomText(0) = "$" And nomText(1) = "-") Then nomText = RemovePrefix(nomText)
        End If
        ' Find searches only the form's direct children, so the group must sit directly on the
        ' form. The loop then checks only the first five controls inside it and sets the first one
        ' whose name matches.
        Dim GroupControls = Me.Controls.Find(groupNew, False)
        Dim test As Integer = 0
        Do
            If GroupControls(0).Controls(test).Name = idNew Then
                GroupControls(0).Controls(test).Text = nomText

                Exit Do
            End If
            test += 1
        Loop While test < 5

    End Sub

    ''' <summary>
    ''' Fills in and shows the Exploitation form for item Nombre from row Nombre - 1 of Pdetails, so
    ''' Nombre must be between 1 and 10.
    ''' </summary>
    Public Sub DisplayPicture()


        ReSetExploitation()

        Exploitation.Owner = Me
        Exploitation.PictureNumber.Text = Nombre

        ' The previous arrow is greyed and disabled on item 1, and the next arrow on item Total,
        ' which keeps navigation between 1 and Total.
        If Nombre = 1 Then
            Exploitation.PictureDown.BackgroundImage = My.Resources.PictureDown2
            Exploitation.PictureDown.Enabled = False
        Else
            Exploitation.PictureDown.BackgroundImage = My.Resources.PictureDown1
            Exploitation.PictureDown.Enabled = True
        End If

        If Nombre = Total Then
            Exploitation.PictureUp.BackgroundImage = My.Resources.PictureUp2
            Exploitation.PictureUp.Enabled = False
        Else
            Exploitation.PictureUp.BackgroundImage = My.Resources.PictureUp1
            Exploitation.PictureUp.Enabled = True
        End If

        Cursor.Current = Cursors.WaitCursor
        DisplayText(1)

        Dim v As Integer
        ' Column 3 holds a limit in seconds or xxxx for none, so it must be one of these two. A
        ' value such as 90 is converted to v, shown through SecondsToMinSec, and ticks the limited
        ' box; xxxx is shown as it is and ticks the unlimited box.
        If Pdetails(Nombre - 1, 3) <> "xxxx" Then
            v = Pdetails(Nombre - 1, 3)
            Exploitation.Counter_1.Text = SecondsToMinSec(v)
            Exploitation.CheckBox_Limited_1.Checked = True
            Exploitation.CheckBox_Unlimited_1.Checked = False
            Exploitation.ShowEnabled(1)
        Else
            Exploitation.Counter_1.Text = Pdetails(Nombre - 1, 3)
            Exploitation.CheckBox_Limited_1.Checked = False
            Exploitation.CheckBox_Unlimited_1.Checked = True
            Exploitation.ShowDisabled(1)
        End If

        ' Column 4 follows the same rule for the record part, with a third state: an empty value
        ' turns recording off, disables the counter and clears it.
        If IsNumeric(Pdetails(Nombre - 1, 4)) Then
            Exploitation.EnableRecord()
            v = Pdetails(Nombre - 1, 4)
            Exploitation.Counter_2.Text = SecondsToMinSec(v)
            Exploitation.CheckBox_Limited_2.Checked = True
            Exploitation.CheckBox_Unlimited_2.Checked = False
            Exploitation.ShowEnabled(2)
        ElseIf Pdetails(Nombre - 1, 4) = vbNullString Then
            Exploitation.DisableRecord()

            Exploitation.Counter_2.Enabled = False
            Exploitation.Counter_2.Text = vbNullString
            Exploitation.ShowDisabled(2)
        ElseIf Pdetails(Nombre - 1, 4) = "xxxx" Then
            Exploitation.EnableRecord()
            Exploitation.CheckBox_Limited_2.Checked = False
            Exploitation.CheckBox_Unlimited_2.Checked = True
            Exploitation.Counter_2.Text = Pdetails(Nombre - 1, 4)
            Exploitation.ShowDisabled(2)
        End If

        ' Column 5 follows the same three-way rule as column 4, applied to the write part.
        If IsNumeric(Pdetails(Nombre - 1, 5)) Then
            Exploitation.EnableWrite()
            v = Pdetails(Nombre - 1, 5)
            Exploitation.Counter_3.Text = SecondsToMinSec(v)
            Exploitation.CheckBox_Limited_3.Checked = True
            Exploitation.CheckBox_Unlimited_3.Checked = False
            Exploitation.ShowEnabled(3)
        ElseIf Pdetails(Nombre - 1, 5) = vbNullString Then
            Exploitation.DisableWrite()
            Exploitation.Counter_3.Enabled = False
            Exploitation.Counter_3.Text = vbNullString
            Exploitation.ShowDisabled(3)
        ElseIf Pdetails(Nombre - 1, 5) = "xxxx" Then
            Exploitation.EnableWrite()
            Exploitation.CheckBox_Limited_3.Checked = False
            Exploitation.CheckBox_Unlimited_3.Checked = True
            Exploitation.Counter_3.Text = Pdetails(Nombre - 1, 5)
            Exploitation.ShowDisabled(3)
        End If
        ' Column 0 holds the path and column 1 the kind. A web item has its path passed through
        ' RemovePrefix and is opened by ShowWebPage, with resizing, Button_DisplayPage and the
        ' whole Exploitation form disabled.
        Dim FilePath As String = Pdetails(Nombre - 1, 0)
        If Pdetails(Nombre - 1, 1) = "web" Then
            Exploitation.Button_Resize.Enabled = False
            FilePath = RemovePrefix(FilePath)
            Me.Button_DisplayPage.Enabled = False
            Exploitation.Enabled = False
            ShowWebPage(FilePath, True)
            Me.Button_DisplayPage.Show()
        Else

            ShowPicture()
        End If

        ' For either kind, the button panels give way to Panel_OnWebPage.
        Buttons1.Hide()
        Panel_OnWebPage.Show()
        Buttons2.Hide()

        ' Opacity is set back to fully visible if an earlier step left it at zero.
        If Exploitation.Opacity = 0 Then Exploitation.Opacity = 1

        ' Update repaints this form at once so its new layout is drawn before Exploitation appears
        ' over it.
        Me.Update()

        Exploitation.Show()
    End Sub

End Class
