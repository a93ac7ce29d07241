' Hosts a Chromium browser that shows a local page from the program data folder and copies the
' page title into the shared MyTitle. It also animates a speech bubble and blinks the user name
' box. Transition covers the window with the FrontDoor form and then either swaps overlay panels
' inside this form or hands control to the Start, Audio_Video or Images form and closes this one.
' Window position, window state and the Transitioning flag pass between forms through shared
' variables such as TheLeft, TheTop, LastWindowState and HoldEx.
Imports System.Security.Cryptography
Imports CefSharp
Imports CefSharp.WinForms

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    Friend WithEvents OpenFileDialog3 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents TextBox_ExportHelp As System.Windows.Forms.TextBox
    Friend WithEvents OpenFileDialog4 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Panel_RoundShape As Panel
    Friend WithEvents Label_Branelio As Label
    Friend WithEvents Label_System As Label
    Friend WithEvents Button_Animation As Button
    Friend WithEvents Speech As Button
    Friend WithEvents Button_Reminder1 As System.Windows.Forms.Button
    Friend WithEvents Button_Reminder2 As System.Windows.Forms.Button
    Friend WithEvents Label_GradeTitle As System.Windows.Forms.Label
    Friend WithEvents Label_Grade As System.Windows.Forms.Label
    Friend WithEvents Button_StudentBackground As System.Windows.Forms.Button
    Friend WithEvents Label_Student As System.Windows.Forms.Label
    Friend WithEvents Button_ExerciseNameBackground As System.Windows.Forms.Button
    Friend WithEvents Label_ExerciseName As System.Windows.Forms.Label
    Friend WithEvents Button_Back3 As System.Windows.Forms.Button
    Friend WithEvents Button_Quit3 As System.Windows.Forms.Button
    Friend WithEvents ListView_Recordings As System.Windows.Forms.ListView
    Friend WithEvents Exercises As System.Windows.Forms.ColumnHeader
    Friend WithEvents Marks As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label_Recordings As System.Windows.Forms.Label
    Friend WithEvents Label_RecordingGrade As System.Windows.Forms.Label
    Friend WithEvents ListView_WrittenWork As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Label_WrittenWork As System.Windows.Forms.Label
    Friend WithEvents Label_WrittenWorkGrade As System.Windows.Forms.Label
    Friend WithEvents Cache1 As System.Windows.Forms.Button
    Friend WithEvents Cache2 As System.Windows.Forms.Button
    Friend WithEvents Button_OpenExercises As System.Windows.Forms.Button
    Friend WithEvents Button_Backup As System.Windows.Forms.Button
    Friend WithEvents Panel_Overlay3 As System.Windows.Forms.Panel
    Friend WithEvents FolderBrowserDialog1 As System.Windows.Forms.FolderBrowserDialog
    Friend WithEvents Panel_Backdrop As System.Windows.Forms.Panel
    Friend WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Button_Update As System.Windows.Forms.Button
    Friend WithEvents Timer_Play_Display As System.Windows.Forms.Timer
    Friend WithEvents LinkLabel_Video As System.Windows.Forms.LinkLabel
    Friend WithEvents ListBox_ClassList As System.Windows.Forms.ListBox
    Friend WithEvents Label_ClassList As System.Windows.Forms.Label
    Friend WithEvents ListBox_ConverterUS As System.Windows.Forms.ListBox
    Friend WithEvents Panel_Browser As System.Windows.Forms.Panel
    Friend WithEvents Timer_CheckLoading As System.Windows.Forms.Timer
    Friend WithEvents Timer_Transition As System.Windows.Forms.Timer

    Dim WithEvents Browser As ChromiumWebBrowser

    Dim DialogUsed(2) As Boolean

    Sub New()

        Dim Settings As CefSharp.CefSettings
        ' Cette procédure appelle InitializeComponent
        InitializeComponent()
        ' CefSharp allows Cef.Initialize only once per process, so the shared CefInit flag makes
        ' later instances of this form skip it and reuse the first settings, including the GPU
        ' cache path under ProgDataFolder.
        If CefInit = False Then
            CefInit = True
            Settings = New CefSharp.CefSettings
            Settings.CachePath = ProgDataFolder + "\branelio\GPUCache"
            Cef.Initialize(Settings)
        End If

        ' The browser is created after InitializeComponent so that Panel_Browser exists to host
        ' it. Timer_CheckLoading starts only once the control is docked in the panel.
        Browser = New ChromiumWebBrowser((ProgDataFolder + "/branelio/common/set.htm"))
        Browser.Dock = DockStyle.Fill
        Panel_Browser.Controls.Add(Browser)
        Timer_CheckLoading.Start()

    End Sub
    Private Sub Browser_TitleChanged(sender As Object, e As TitleChangedEventArgs) Handles Browser.TitleChanged
        ' Each title reported by the page overwrites the shared MyTitle, so other code reads
        ' whatever title the page set last.
        MyTitle = e.Title
    End Sub
    Private Sub Timer_Animation_Tick(sender As Object, e As EventArgs) Handles Timer_Animation.Tick
        Dim ResponseLines, SpeechNo As Integer
        Dim Lines As String()

        ' Only the value 1 selects the left position, ScaleUp(645); any other result selects
        ' ScaleUp(777).
        ResponseLines = RandomNumber(2, 0)

        ' The first argument given to RandomNumber, and so the range of line sets that can be
        ' picked, depends on WinVerNo: 5 when it equals 5, otherwise 6.
        If WinVerNo = 5 Then
            SpeechNo = RandomNumber(5, 0)
        Else
            SpeechNo = RandomNumber(6, 0)
        End If

        ' The bubble alternates between ticks. A tick that finds it visible only hides it, and the
        ' next tick shows new text, so the text changes every second tick.
        If Speech.Visible = True Then
            Speech.Hide()
        Else
            Speech.Hide()

            If ResponseLines = 1 Then
                Speech.Left = ScaleUp(645)
            Else
                Speech.Left = ScaleUp(777)
            End If

            ' Acounter cycles 1, 2, 3, 1, and it picks both the height and the segment. For
            ' example, 3 becomes 4 and is reset to 1, which gives Top ScaleUp(345, True) and text
            ' Lines(0).
            Acounter += 1
            If Acounter = 4 Then
                Acounter = 1
            End If

            If Acounter = 1 Then
                Speech.Top = ScaleUp(345, True)
            ElseIf Acounter = 2 Then
                Speech.Top = ScaleUp(434, True)
            ElseIf Acounter = 3 Then
                Speech.Top = ScaleUp(530, True)
            End If

            ' Every entry in Start.SpeechLines must hold at least three ';'-separated segments, or
            ' Lines(Acounter - 1) throws. SpeechNo must also be a valid index into Items.
            Dim s1 = CStr(Start.SpeechLines.Items(SpeechNo))
            Lines = s1.Split(New Char() {";"c})

            Speech.Text = Lines(Acounter - 1)
            Speech.Show()
        End If
    End Sub
    ''' <summary>
    ''' By the code, codes 0, 3 and 4 open Start, Audio_Video or Images and close this form. Code 1
    ''' toggles between overlays 1 and 2, code 2 toggles between overlays 3 and 4, and code 5
    ''' toggles between overlays 2 and 3.
    ''' </summary>
    Sub Transition(DestinationCode As Byte, Optional LoadEx As Boolean = False) '0 to Start Screen / 1 to enter password / 2 to file list
        Transitioning = True
        ' The position and maximized state are saved to shared variables so that the next form can
        ' open in the same place and state.
        TheLeft = Me.Left
        TheTop = Me.Top

        If Me.WindowState = FormWindowState.Maximized Then
            LastWindowState = 1
        Else
            LastWindowState = 0
        End If

        FrontDoor.BringToFront()
        FrontDoor.Width = Me.Width
        FrontDoor.Height = Me.Height
        FrontDoor.Show()

        ' The cover is repainted now, because the Sleep calls below block the UI thread and it
        ' would not paint until they finish.
        Me.Update()

        If DestinationCode = 0 Then 'Go to start screen 
            Me.Cursor = Cursors.WaitCursor

            Sleep(750)
            Start.Location = New Point(TheLeft, TheTop)

            Start.ShowInTaskbar = True
            Start.Opacity = 1
            ' Start's animation runs only when SubjectTotal is below 7.
            If SubjectTotal < 7 Then
                Start.Timer_Animation.Start()
            End If

            Start.Show()

            If LastWindowState = 1 Then
                Start.WindowState = FormWindowState.Maximized
            Else
                Start.WindowState = FormWindowState.Normal
            End If

            Start.Update()
            ' This form closes before the TopMost toggle. Setting TopMost to True and then False
            ' raises Start to the front without leaving it always on top.
            Me.close()
            Start.TopMost = True
            Start.TopMost = False
            ' GetSubjects runs only after Start is visible and repainted.
            Start.GetSubjects(True)

        ElseIf DestinationCode = 1 Then 'Go to file panel
            ' The branches that stay in this form clear Transitioning themselves. The branches
            ' that open another form leave it True.
            Transitioning = False

            ' Whichever of the two overlays is visible decides the direction. Leaving overlay 1
            ' also stops both the animation timer and the user name blink timer.
            If Panel_Overlay1.Visible = True Then
                Panel_RoundShape.Hide()
                Panel_Overlay1.Hide()

                Button_Animation.Hide()
                Speech.Hide()
                LinkLabel_Video.Hide()

                Panel_Overlay2.Show()
                Timer_Animation.Enabled = False
                Timer_UserName.Enabled = False
            Else
                ' White is the color Timer_UserName leaves the box in when it stops, so returning
                ' here shows the same resting state.
                TextBox_UserName.ForeColor = Color.White
                Panel_Overlay2.Hide()
                LinkLabel_Video.Show()
                Panel_Overlay1.Show()
                Button_Animation.Show()
                Speech.Show()
                Panel_RoundShape.Show()
                Timer_Animation.Enabled = True
            End If

            Sleep(300)
            FrontDoor.Hide()
        ElseIf DestinationCode = 2 Then 'Go to recording file panel
            Transitioning = False

            If Panel_Overlay3.Visible = True Then
                LinkLabel_Video.Hide()
                Panel_Overlay3.Hide()
                Panel_Overlay4.Show()
                Timer_Play_Display.Start()
            Else
                LinkLabel_Video.Show()
                Panel_Overlay4.Hide()
                Panel_Overlay3.Show()
            End If
            Sleep(300)
            FrontDoor.Hide()
        ElseIf DestinationCode = 3 Then 'Go to exercices
            Me.Cursor = Cursors.WaitCursor


            Audio_Video.VideoBase.Hide()
            Audio_Video.MyPlayer.Hide()

            ' With LoadEx, HoldEx must already hold the exercise to load. Without it, the player
            ' stays hidden and only the round panel is shown.
            If LoadEx = True Then
                Audio_Video.LoadFile(HoldEx)
            Else
                Audio_Video.Panel_RoundShape.Show()
                Audio_Video.VideoBase.Hide()
                Audio_Video.MyPlayer.Hide()
                Audio_Video.Button_Shadow.Hide()
            End If

            Audio_Video.Show()
            Audio_Video.Update()
            Me.close()
            Audio_Video.TopMost = True
            Audio_Video.TopMost = False

        ElseIf DestinationCode = 4 Then 'Go to written work

            Me.Cursor = Cursors.WaitCursor

            If LoadEx = True Then
                Images.LoadFile(HoldEx)
            End If

            Images.Show()
            Images.Update()
            Me.close()

            Images.TopMost = True
            Images.TopMost = False
        ElseIf DestinationCode = 5 Then 'Go to recording file panel
            Transitioning = False

            If Panel_Overlay2.Visible Then
                ' SetButtons2 runs before overlay 3 appears, so its buttons are set up before they
                ' are visible.
                SetButtons2()
                Panel_Overlay2.Hide()
                LinkLabel_Video.Show()
                Panel_Overlay3.Show()
            Else
                LinkLabel_Video.Hide()
                Panel_Overlay3.Hide()
                Panel_Overlay2.Show()
            End If

            Sleep(300)
            FrontDoor.Hide()
        End If
    End Sub

    Private Sub Button_Access_Click(sender As Object, e As EventArgs) Handles Button_Access.Click
        Reminder_Shadow.Hide()
        Panel_Reminder.Hide()
        ' Code 1 toggles between overlays 1 and 2, so the visible overlay decides which way this
        ' button moves.
        Transition(1)

    End Sub
    ''' <summary>
    ''' The color alternates between white and dark blue on each tick. Bcounter is not reset here,
    ''' so it must be below 20 when the timer starts: the stop happens only when it equals 20
    ''' exactly. Starting from 0, the twentieth tick forces white and stops the timer.
    ''' </summary>
    Private Sub Timer_UserName_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_UserName.Tick

        If TextBox_UserName.ForeColor = Color.White Then
            TextBox_UserName.ForeColor = Color.FromArgb(0, 0, 191)
        Else
            TextBox_UserName.ForeColor = Color.White
        End If

        Bcounter += 1
        If Bcounter = 20 Then
            TextBox_UserName.ForeColor = Color.White
            Timer_UserName.Stop()
        End If
    End Sub

End Class
