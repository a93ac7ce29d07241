' Switches an embedded web page between a full-screen view and the normal form layout, and returns
' the form to its starting state between exercises. FullScreenWebPage saves the form's bounds and
' window state in TheLeft, TheTop, TheWidth, TheHeight and LastWindowState, and ResetImagesForm
' reads them back, so the first must run before the second. One background worker either plays a
' recording or converts a WAV file to MP3, depending on TaskNo. After a conversion, a timer
' animates ten blocks until PercentDone reaches 100 and then plays the MP3, either in this form or
' in Images2 when the web tool is open.
Imports System.ComponentModel
Imports CefSharp
Imports CefSharp.WinForms

Partial Public Class Images
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Page reloaded by Label_Reload_Click.
    ''' </summary>
    Private WebAddress As String
    ''' <summary>
    ''' Set only once Timer_CheckLoading sees MyTitle equal to "ready".
    ''' </summary>
    Private BrowserReady As Boolean
    ''' <summary>
    ''' Marks an OpenFile call deferred until the browser is ready; Timer_CheckLoading clears it and
    ''' performs the call.
    ''' </summary>
    Private FileToOpen As Boolean
    ''' <summary>
    ''' Selects the background worker's job: 1 plays the recording, and any other value converts
    ''' Temp's WAV file to MP3.
    ''' </summary>
    Private TaskNo As Byte

    Friend WithEvents FrontDoor As System.Windows.Forms.Button
    Friend WithEvents UserControls_Shadow As System.Windows.Forms.Button
    Friend WithEvents Button_Volume3 As System.Windows.Forms.Button
    Friend WithEvents Button_PlayerShadow As System.Windows.Forms.Button
    Friend WithEvents Panel_Player As System.Windows.Forms.Panel
    Friend WithEvents Timer_Loading As System.Windows.Forms.Timer
    ''' <summary>
    ''' block1 to block10 form a ten-step progress display that GetProgress fills in order and
    ''' EndProgress clears.
    ''' </summary>
    Friend WithEvents block10 As System.Windows.Forms.Button
    Friend WithEvents block9 As System.Windows.Forms.Button
    Friend WithEvents block8 As System.Windows.Forms.Button
    Friend WithEvents block7 As System.Windows.Forms.Button
    Friend WithEvents block6 As System.Windows.Forms.Button
    Friend WithEvents block5 As System.Windows.Forms.Button
    Friend WithEvents block4 As System.Windows.Forms.Button
    Friend WithEvents block3 As System.Windows.Forms.Button
    Friend WithEvents block2 As System.Windows.Forms.Button
    Friend WithEvents block1 As System.Windows.Forms.Button
    Friend WithEvents Group1 As System.Windows.Forms.Panel

    Private Sub FullScreenWebPage()
        'Part 1
        TheLeft = Left
        TheTop = Top
        TheWidth = Width
        TheHeight = Height
        ResizingWebDoc = True
        WebTool.TopMost = False
        ControlBox = False
        ' LastWindowState 1 means the form was maximized; switching to Normal lets the small
        ' Width, Height, Left and Top set in Part 2 apply to an ordinary window.
        If WindowState = FormWindowState.Maximized Then
            LastWindowState = 1
            WindowState = FormWindowState.Normal
        Else : LastWindowState = 0
        End If
        FrontDoor.Width = ScaleUp(200)
        FrontDoor.Height = ScaleUp(100, True)
        FrontDoor.Show()
        Button_DisplayPage.Text = GetText(230)
        Button_DisplayPage.Image = My.Resources.Reduced
        Button_DisplayPage.Left = ScaleUp(10)
        Button_DisplayPage.Top = ScaleUp(10, True)

        'Part 2
        'maximize web page
        TopMost = True
        'must be after TopMost
        Width = ScaleUp(175)
        Height = ScaleUp(95, True)
        Left = ScaleUp(100)
        Top = ScaleUp(600, True)
        WebTool.Width = Screen.PrimaryScreen.Bounds.Width
        ' Both branches give WebTool the full screen width and make the browser panel narrower and
        ' shorter than WebTool; the WinVerNo > 5 branch only uses larger vertical margins (70 and
        ' 60 instead of 60 and 50).
        If WinVerNo > 5 Then
            WebTool.Panel_Browser.Width = Screen.PrimaryScreen.Bounds.Width - ScaleUp(20)
            WebTool.Panel_Browser.Height = Screen.PrimaryScreen.Bounds.Height - ScaleUp(70, True)
            WebTool.Height = Screen.PrimaryScreen.Bounds.Height - ScaleUp(60, True)
        Else
            WebTool.Panel_Browser.Width = Screen.PrimaryScreen.Bounds.Width - ScaleUp(20)
            WebTool.Panel_Browser.Height = Screen.PrimaryScreen.Bounds.Height - ScaleUp(60, True)
            WebTool.Height = Screen.PrimaryScreen.Bounds.Height - ScaleUp(50, True)
        End If
        WebTool.Left = 0
        WebTool.Top = 0


        If Exploitation.Visible Then Exploitation.Opacity = 0
    End Sub
    Public Sub ResetImagesForm()
        ' Restores the window state saved by FullScreenWebPage, then the saved bounds, and finally
        ' returns WebTool to a panel of 416 by 220 scaled units.
        If LastWindowState = 1 Then WindowState = FormWindowState.Maximized Else WindowState = FormWindowState.Normal
        ControlBox = True
        TopMost = False
        Left = TheLeft
        Top = TheTop
        ' These are recomputed from Left and Top after the form is resized; since Left and Top
        ' equal TheLeft and TheTop, both give the same position.
        WebTool.Left = TheLeft + ScaleUp(20)
        WebTool.Top = TheTop + ScaleUp(20, True)
        Width = TheWidth
        Height = TheHeight
        Button_Volume3.Hide()
        FrontDoor.Hide()
        Button_DisplayPage.Text = GetText(1)
        Button_DisplayPage.Image = My.Resources.FullScreen
        Button_DisplayPage.Left = ScaleUp(200)
        Button_DisplayPage.Top = ScaleUp(478, True)
        WebTool.Panel_Browser.Width = ScaleUp(416)
        WebTool.Panel_Browser.Height = ScaleUp(220, True)
        ' Worked sizes: WebTool is ScaleUp(20) wider and ScaleUp(40, True) taller than the browser
        ' panel it contains.
        WebTool.Width = WebTool.Panel_Browser.Width + ScaleUp(20)
        WebTool.Height = WebTool.Panel_Browser.Height + ScaleUp(40, True)
        WebTool.Left = Left + ScaleUp(20)
        WebTool.Top = Top + ScaleUp(20, True)
        WebTool.TopMost = True
        If Exploitation.Visible Then Exploitation.Opacity = 1
        ' Cleared only after the full layout is restored, so it stays True for the whole time the
        ' page is enlarged.
        ResizingWebDoc = False
        Update()
    End Sub
    Private Sub Button_Volume3_Click(sender As Object, e As EventArgs) Handles Button_Volume3.Click
        Button_Volume3.Cursor = Cursors.WaitCursor
        ' Owner is set to this form, so the volume window is tied to this form.
        Volume_Controls.Owner = Me
        Volume_Controls.TopMost = True
        Volume_Controls.BackColor = BackColor
        Volume_Controls.VolPic.BackgroundImage = My.Resources.Volume_Green
        Volume_Controls.Show()
    End Sub

    Private Sub Images_SizeChanged(sender As Object, e As EventArgs) Handles Me.SizeChanged
        ' When minimized, opacity on this form and Exploitation goes back to 1, whatever
        ' FullScreenWebPage had set.
        If WindowState = FormWindowState.Minimized Then
            Opacity = 1
            Exploitation.Opacity = 1 ' gives a better transiiton effect
        Else
            Refresh()
        End If
    End Sub
    ''' <summary>
    ''' Stops timers and playback, ends any recording, closes the web tool if open, and puts every
    ''' panel and button back in its starting place and visibility.
    ''' </summary>
    Public Sub ResetToStart()
        Timer_Counter.Stop()
        Label_Reload.Hide()
        Exercise = False
        SoundPlayer.Ctlcontrols.stop()
        SoundPlayer2.Ctlcontrols.stop()
        Timer_Restart.Stop()
        ResetTextDisplay()
        UserControls.Hide()
        Button_Next.Enabled = False
        Button_Next.Image = My.Resources.start2
        ' EndRecord runs before the record button is reset, and the button's look is then changed
        ' only if its back colour shows the active recording state.
        EndRecord()

        If Button_Record.BackColor = Color.FromArgb(255, 191, 255) Then
            Button_Record.Text = GetText(119)
            Button_Record.Image = My.Resources.MIC_on
            Button_Record.BackColor = Color.DarkGray
            LightOn.Hide()
        End If
        Button_Record.Enabled = False
        Button_Pause.Enabled = False
        Nombre = 0

        ' Panel_OnWebPage is positioned here and again below, so it ends at the same place whether
        ' or not the web tool was open.
        If WebTool.Visible Then
            WebTool.AllowClose = True
            WebTool.Close()

            Button_DisplayPage.Hide()

            Panel_OnWebPage.Left = ScaleUp(41)
            Panel_OnWebPage.Top = ScaleUp(550, True)

            If Images2.Visible Then Images2.Close()

            ResetImagesForm()
        End If
        IsExercise = False
        Buttons1.Show()
        UserControls_Shadow.Hide()
        UserControls_Instructions.Hide()
        Panel_OnWebPage.Hide()
        Panel_OnWebPage.Left = ScaleUp(41)
        Panel_OnWebPage.Top = ScaleUp(550, True)
        TimeDisplay.Top = ScaleUp(29, True)
        TimeDisplay.Left = ScaleUp(587)
        TimeDisplay_Shadow.Top = ScaleUp(34, True)
        TimeDisplay_Shadow.Left = ScaleUp(592)
        ' Late-bound loop: every child of Buttons2 is made visible, whatever its control type.
        For Each t In Buttons2.Controls
            t.visible = True
        Next
        TimeLeft.Hide()
        PictureBox1.Hide()
        Shadow.Hide()
        Panel_TextDisplay.Hide()
        DoorsAndTextDisplay.Hide()
        Cursor = Cursors.Default

    End Sub
    Private Sub BackgroundWorker_PlayRecord_DoWork(sender As Object, e As DoWorkEventArgs) Handles BackgroundWorker_PlayRecord.DoWork

        ' The WAV and MP3 paths share saverep, ComputerName and Temp; Timer_Loading_Tick rebuilds
        ' the MP3 path from the same values, so Temp must not change until playback starts.
        If TaskNo = 1 Then PlayRecord() Else ConvertToMP3(saverep & "machines2\" & ComputerName & "\" & Temp & ".wav", saverep & "machines2\" & ComputerName & "\" & Temp & ".mp3")


    End Sub


    Private Sub BackgroundWorker_PlayRecord_RunWorkerCompleted(sender As Object, e As RunWorkerCompletedEventArgs) Handles BackgroundWorker_PlayRecord.RunWorkerCompleted
        ' After playback, the user is asked only if the record button is visible; the last
        ' ShowRequest argument is 0 or 2 depending on whether the web tool is open.
        If TaskNo = 1 Then
            If Button_Record.Visible Then
                Application.UseWaitCursor = False
                Dim Reply As String
                If Not WebTool.Visible Then
                    Reply = ShowRequest(GetText(132), GetText(190), GetText(180), "", False, 0)
                Else
                    Reply = ShowRequest(GetText(132), GetText(190), GetText(180), "", False, 2)
                End If
                ' The reply is compared with the button texts passed in: GetText(190) restarts the
                ' counter, and GetText(180) shows a message, waits 500 ms, then starts recording.
                If Reply = GetText(190) Then
                    Button_Next.Image = My.Resources.start1
                    Timer_Counter.Start()
                ElseIf Reply = GetText(180) Then
                    If Not WebTool.Visible Then
                        ShowRequest(GetText(72), "&OK", "", "", False, 0)
                    Else
                        ShowRequest(GetText(72), "&OK", "", "", False, 2)
                    End If
                    Sleep(500)
                    BeginRecording()
                End If
            End If
        Else
            ' A finished conversion does not play right away; the loading timer shows progress and
            ' plays the MP3 only when PercentDone reaches 100.
            Timer_Loading.Start()
        End If
    End Sub

    Private Sub Timer_Loading_Tick(sender As Object, e As EventArgs) Handles Timer_Loading.Tick
        ' Each tick below 100 percent advances the block display by one step; at 100 the timer
        ' stops and playback begins.
        If PercentDone < 100 Then
            GetProgress()
        Else
            Timer_Loading.Stop()
            EndProgress()
            Label_ShowMessage.Hide()
            Label_ShowMessage_Shadow.Hide()
            SoundPlayer.URL = saverep & "machines2\" & ComputerName & "\" & Temp & ".mp3"
            If Not WebTool.Visible Then
                Panel_Player.Show()
                Button_PlayerShadow.Show()
                Sleep(100)
                SoundPlayer.Ctlcontrols.play()
            Else
                Images2.Owner = Me
                Images2.SoundPlayer.URL = saverep & "machines2\" & ComputerName & "\" & Temp & ".mp3"
                Images2.Panel_ShowPlayer.Show()
                Images2.Height = Images2.Panel_ShowPlayer.Height
                Images2.Update()
                Images2.Update()
                Images2.Show()
                Sleep(100)
                Images2.SoundPlayer.Ctlcontrols.play()
            End If

            Application.UseWaitCursor = False
        End If
    End Sub
    ''' <summary>
    ''' Shows the first hidden block in order and returns, so each call adds one block; when all ten
    ''' are visible it hides them all. For example, the 11th call clears the display and the 12th
    ''' shows block1 again.
    ''' </summary>
    Private Sub GetProgress()
        If Not block1.Visible Then
            block1.Show()
            Update()
            Return
        End If
        If Not block2.Visible Then
            block2.Show()
            Update()
            Return
        End If
        If Not block3.Visible Then
            block3.Show()
            Update()
            Return
        End If
        If Not block4.Visible Then
            block4.Show()
            Update()
            Return
        End If
        If Not block5.Visible Then
            block5.Show()
            Update()
            Return
        End If
        If Not block6.Visible Then
            block6.Show()
            Update()
            Return
        End If
        If Not block7.Visible Then
            block7.Show()
            Update()
            Return
        End If
        If Not block8.Visible Then
            block8.Show()
            Update()
            Return
        End If
        If Not block9.Visible Then
            block9.Show()
            Update()
            Return
        End If
        If Not block10.Visible Then
            block10.Show()
            Update()
            Return
        End If
        block1.Hide()
        block2.Hide()
        block3.Hide()
        block4.Hide()
        block5.Hide()
        block6.Hide()
        block7.Hide()
        block8.Hide()
        block9.Hide()
        block10.Hide()
        Update()
    End Sub
    Private Sub EndProgress()
        block1.Visible = False
        block2.Visible = False
        block3.Visible = False
        block4.Visible = False
        block5.Visible = False
        block6.Visible = False
        block7.Visible = False
        block8.Visible = False
        block9.Visible = False
        block10.Visible = False
    End Sub
    Private Sub Textboxes_MouseEnter(sender As Object, e As EventArgs) Handles nom1.MouseEnter, obs1.MouseEnter, rec1.MouseEnter, wri1.MouseEnter, nom2.MouseEnter, obs2.MouseEnter, rec2.MouseEnter, wri2.MouseEnter,
                    nom3.MouseEnter, obs3.MouseEnter, rec3.MouseEnter, wri3.MouseEnter, nom4.MouseEnter, obs4.MouseEnter, rec4.MouseEnter, wri4.MouseEnter,
                    nom5.MouseEnter, obs5.MouseEnter, rec5.MouseEnter, wri5.MouseEnter, nom6.MouseEnter, obs6.MouseEnter, rec6.MouseEnter, wri6.MouseEnter,
                    nom7.MouseEnter, obs7.MouseEnter, rec7.MouseEnter, wri7.MouseEnter, nom8.MouseEnter, obs8.MouseEnter, rec8.MouseEnter, wri8.MouseEnter,
                    nom9.MouseEnter, obs9.MouseEnter, rec9.MouseEnter, wri9.MouseEnter, nom10.MouseEnter, obs10.MouseEnter, rec10.MouseEnter, wri10.MouseEnter
        ' The instructions are placed relative to the hovered box's parent container: ScaleUp(450)
        ' to the right of its left edge and ScaleUp(102, True) below its top.
        Dim HL As Integer = sender.Parent.Left + ScaleUp(450)
        Dim VL As Integer = sender.Parent.Top + ScaleUp(102, True)
        ToLeft = True
        ShowInstructions2("Group1", VL, HL)
    End Sub
    Private Sub Textboxes_MouseLeave(sender As Object, e As EventArgs) Handles nom1.MouseLeave, obs1.MouseLeave, rec1.MouseLeave, wri1.MouseLeave, nom2.MouseLeave, obs2.MouseLeave, rec2.MouseLeave, wri2.MouseLeave,
                    nom3.MouseLeave, obs3.MouseLeave, rec3.MouseLeave, wri3.MouseLeave, nom4.MouseLeave, obs4.MouseLeave, rec4.MouseLeave, wri4.MouseLeave,
                    nom5.MouseLeave, obs5.MouseLeave, rec5.MouseLeave, wri5.MouseLeave, nom6.MouseLeave, obs6.MouseLeave, rec6.MouseLeave, wri6.MouseLeave,
                    nom7.MouseLeave, obs7.MouseLeave, rec7.MouseLeave, wri7.MouseLeave, nom8.MouseLeave, obs8.MouseLeave, rec8.MouseLeave, wri8.MouseLeave,
                    nom9.MouseLeave, obs9.MouseLeave, rec9.MouseLeave, wri9.MouseLeave, nom10.MouseLeave, obs10.MouseLeave, rec10.MouseLeave, wri10.MouseLeave
        Instructions_Shadow.Hide()
        Instructions.Hide()
    End Sub
    Private Sub RichTextBox1_GotFocus(sender As Object, e As EventArgs) Handles RichTextBox1.GotFocus
        ' Focus is passed straight to Button_Base, so RichTextBox1 never keeps the input focus.
        Button_Base.Focus()
    End Sub
    Private Sub Timer_LoadExercise_Tick(sender As Object, e As EventArgs) Handles Timer_LoadExercise.Tick
        ' One-shot timer: it stops on its first tick, and NewExercise is cleared before
        ' NewImageOrFolder runs.
        Timer_LoadExercise.Stop()
        If NewExercise Then
            NewExercise = False
            NewImageOrFolder(True)
        Else
            OpenFile()
        End If
    End Sub

    Private Sub Timer_HideDoor_Tick(sender As Object, e As EventArgs) Handles Timer_HideDoor.Tick
        Timer_HideDoor.Stop()
        FrontDoor.Hide()
    End Sub

    Private Sub Label_Reload_Click(sender As Object, e As EventArgs) Handles Label_Reload.Click
        WebTool.Browser.Load(WebAddress)
    End Sub

    Private Sub Timer_CheckLoading_Tick(sender As Object, e As EventArgs) Handles Timer_CheckLoading.Tick
        ' Polls until MyTitle becomes "ready", then stops polling; FileToOpen is cleared before
        ' OpenFile so the deferred open happens only once.
        If MyTitle = "ready" Then
            Timer_CheckLoading.Stop()
            BrowserReady = True
            If FileToOpen Then
                FileToOpen = False
                OpenFile()
            End If
        End If
    End Sub
End Class
