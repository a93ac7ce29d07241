' Hosts an embedded Chromium page beside a Windows Media Player control, starts recording and
' timed writing sessions, shows hover hints for on-screen objects and keeps a semicolon-delimited
' list of object links and durations. Whichever player is active is paused before recording or
' writing starts: MyPlayer when IsYT is False, otherwise the page's video through script. The
' page's state is known only from the title it reports, which is cached in MyStatus. Writing runs
' as a countdown in Timer_Writing that closes the modal Pad and restarts playback when it reaches
' zero. Clicks on objects lead to modal windows, and the Get/Set helpers read and rewrite
' ObjectList lines in place.
Imports AxWMPLib
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Security
Imports System.Text
Imports System.Web
Imports CefSharp
Imports CefSharp.WinForms
Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

    Friend WithEvents Label_Seconds As Label
    Friend WithEvents LightOn As Button
    Friend WithEvents Label_WritingTime As Label
    Friend WithEvents Writing_Counter As Label
    Friend WithEvents Label_WritingTimeSeconds As Label
    Friend WithEvents Timer_Writing As Timer
    Friend WithEvents Object_Base As Button
    Friend WithEvents Button_Base As Button
    Private WithEvents Browser As ChromiumWebBrowser

    ''' <summary>
    ''' Holds the last player state the page reported, and starts as Nothing, so checks for
    ''' "playing" fail until the page first reports a state.
    ''' </summary>
    Dim MyStatus As String

    Public Sub New()

        InitializeComponent()
        ' CefInit is shared outside this form, so Cef.Initialize runs once per process even when
        ' the form is built again; CefSharp cannot be initialized a second time.
        If CefInit = False Then
            CefInit = True
            Dim _settings As New CefSettings()

            _settings.CachePath = ProgDataFolder & "\branelio\GPUCache"

            Cef.Initialize(_settings)

        End If
        ' The page is a local file under ProgDataFolder; it is the player used when IsYT is True.
        Browser = New ChromiumWebBrowser(ProgDataFolder & "/branelio/common/set.htm")

        Browser.Dock = DockStyle.Fill

        Panel_Browser.Controls.Add(Browser)
        ' ResetDone clears the flags of triggers 0 to 99.
        ReDim TriggersDone(99)
        ' Waits for the page to say "ready" (PlayerReady).
        Timer_BrowserInit.Start()

    End Sub

    Private Sub Browser_TitleChanged(sender As Object, e As TitleChangedEventArgs) Handles Browser.TitleChanged
        ' The page reports through its title: "ready" once loaded, the state of its player
        ' ("playing", "paused", "stopped") and, while playing, the position in milliseconds.
        MyTitle = e.Title
        ' Only the three state words update MyStatus; "ready" and position values leave the last
        ' known state in place.
        If MyTitle = "playing" Or MyTitle = "paused" Or MyTitle = "stopped" Then MyStatus = MyTitle
    End Sub

    ''' <summary>
    ''' Pauses the active player, shows the recording controls and an instruction prompt, then marks
    ''' the start time and begins recording.
    ''' </summary>
    Private Sub StartUnlimitedRecord()
        If Not IsYT Then
            If MyPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                PausePlayer()
            End If
        Else
            If MyStatus = "playing" Then
                Browser.ExecuteScriptAsync("tbfunction_htmlVideoControl('screen', 'pause')")
            End If
        End If
        LightOff.Show()
        Button_StopRecord.Show()
        Button_PauseRecord.Show()
        ShowLabel_Record(GetText(119, 0, False))
        Dim SubTitle = ""
        ' A positive TimesAllowed adds a line stating the count; the -1 test adds nothing beyond
        ' the >= 1 test.
        If TimesAllowed <> -1 And TimesAllowed >= 1 Then
            SubTitle = GetText(195, 0, False) & " " & GetText(70, 0, False) 'Click Stop or press Enter once finished...
            Dim MyLine = GetText(361, 0, False)
            MyLine = MyLine.Replace("$", TimesAllowed)
            ' "$" is replaced before these fixes, so a count of 1 produces "1 times", which is
            ' then rewritten to "once" (or to the Italian or Spanish singular); other counts keep
            ' the number as inserted.
            If TimesAllowed = 1 Then
                MyLine = MyLine.Replace("1 times", "once")
                MyLine = MyLine.Replace("1 volte", "1 volta")
                MyLine = MyLine.Replace("1 veces", "1 vez")
            ElseIf TimesAllowed = 2 Then
                MyLine = MyLine.Replace("2 times", "twice")
            End If
            SubTitle = SubTitle & " " & MyLine
            ShowRequest(SubTitle, "&OK", "", "", False, 0)
        ElseIf ActionCode <> 4 Then
            SubTitle = GetText(195, 0, False) & " " & GetText(70, 0, False) 'Click Stop or press Enter once finished...
            ShowRequest(SubTitle, "&OK", "", "", False, 0)
        End If
        ' Blocks the UI thread for half a second before the pause button is enabled and the clock
        ' starts, so RecStart is taken after the prompt.
        Sleep(500)
        Button_PauseRecord.Enabled = True
        LightOn.Show()
        RecStart = Environment.TickCount
        ' A new take starts with no time paused.
        PauseLength = 0
        StartRecord()
    End Sub
    ''' <summary>
    ''' Builds the "time left" caption from several texts and places the counter right after it, so
    ''' the counter's position depends on the caption's rendered width.
    ''' </summary>
    Private Sub ShowWritingTime(MyTime As String)
        Dim MyText As String = GetText(98, 0, False)
        Dim WritingTime = ""
        ' Text 98 begins with a prefix that is cut off: 5 characters in French, 3 otherwise. The
        ' text must be at least that long, or Substring throws.
        If DefaultLanguage = "FRANÇAIS" Then
            MyText = MyText.Substring(5, MyText.Length - 5)
            ' ChrW(160) is a non-breaking space, so the colon cannot wrap onto a new line apart
            ' from the word before it.
            WritingTime = GetText(217, 0, False) & ChrW(160) & ": " & GetText(156, 0, False).ToLower & " " & MyText
        Else
            MyText = MyText.Substring(3, MyText.Length - 3)
            WritingTime = GetText(217, 0, False) & ChrW(160) & ": " & GetText(156, 0, False).ToLower & " " & MyText
        End If
        Writing_Counter.Text = MyTime
        Label_WritingTime.Text = WritingTime
        Label_WritingTimeSeconds.Text = "(" & GetText(237, 0, False) & ")"
        ' Each label's Left is set from the previous label's right edge, so they read as one line;
        ' the widths must already reflect the new text.
        Writing_Counter.Left = Label_WritingTime.Left + Label_WritingTime.Width
        Label_Seconds.Left = Writing_Counter.Left + Writing_Counter.Width
        Label_WritingTime.Show()
        Writing_Counter.Show()
        Label_WritingTimeSeconds.Show()
        ' Repaints at once so the labels appear before any blocking call that follows.
        Me.Update()
    End Sub
    ''' <summary>
    ''' Countdown value for Timer_Writing; each tick subtracts one, and the tick at zero or below
    ''' ends the session.
    ''' </summary>
    Dim WritingTime As Single
    ''' <summary>
    ''' Widens the scans in CheckForObjectToRight/Left: 2 adds 5 scaled units, 1 adds 10, any other
    ''' value adds nothing.
    ''' </summary>
    Dim GapType As SByte
    ''' <summary>
    ''' Pause first, then show the pad as a modal dialog; ShowDialog does not return until the pad
    ''' is closed, for example by Timer_Writing_Tick at zero.
    ''' </summary>
    Private Sub StartUnlimitedWrite()
        PausePlayer()
        ShowLabel_Record(GetText(217, 0, False))
        Pad.Button_ClosePad.BackColor = Button_Base.BackColor
        Pad.Top = ScaleUp(250, True)
        Pad.Height = ScaleUp(466, True)
        Pad.Opacity = 1
        Pad.ShowDialog()
    End Sub
    ''' <summary>
    ''' Example: WritingTime 3 shows 2, 1 and 0 on three ticks; the fourth tick finds 0, hides the
    ''' counter, closes the pad and restarts the player.
    ''' </summary>
    Private Sub Timer_Writing_Tick(sender As Object, e As EventArgs) Handles Timer_Writing.Tick
        If WritingTime > 0 Then
            WritingTime = WritingTime - 1
            Dim MyTime As String = WritingTime.ToString
            Writing_Counter.Text = SecondsToMinSec(MyTime)
            Writing_Counter.Update()
        Else
            Timer_Writing.Enabled = False
            Label_WritingTime.Hide()
            Writing_Counter.Hide()
            Label_WritingTimeSeconds.Hide()
            Pad.Close()
            ' FromStart False is set before StartPlayer, which reads it.
            FromStart = False
            StartPlayer()
        End If
    End Sub
    ''' <summary>
    ''' Returns True when the strip right of the object, up to Distance plus the gap, reaches past
    ''' scaled x 727 or hits any control not named "Object_Base". The test runs along one row, 5
    ''' scaled units below the object's top.
    ''' </summary>
    Private Function CheckForObjectToRight(TheObject As Object, Distance As Integer)
        Dim EndX As Integer
        Dim TopPos As Integer = TheObject.Left + TheObject.Width
        If GapType = 2 Then
            Distance = Distance + ScaleUp(5, False)
        ElseIf GapType = 1 Then
            Distance = Distance + ScaleUp(10, False)
        End If
        EndX = TopPos + Distance
        Dim MyBool As Boolean
        ' Both ends are included: Left+Width 100, Distance 20 and GapType 1 at scale 1 test x 100
        ' to 130, 31 points.
        For MyX = TopPos To EndX
            Dim MyY As Integer = TheObject.Top + ScaleUp(5, True)
            ' Past the limit the result becomes True, but the loop keeps running; later points can
            ' only set True again.
            If MyX > ScaleUp(727, False) Then
                MyBool = True
            Else
                Dim MyPoint As New System.Drawing.Point(MyX, MyY)
                Dim AreaSelectedChild As Object = GetChildAtPoint(MyPoint)
                If Not AreaSelectedChild.Name = "Object_Base" Then
                    MyBool = True
                    Exit For
                End If
            End If
        Next
        Return MyBool
    End Function
    ''' <summary>
    ''' Mirror of CheckForObjectToRight for the left side, with an unscaled lower limit of x 70.
    ''' </summary>
    Private Function CheckForObjectToLeft(TheObject As Object, Distance As Integer)
        Dim EndX As Integer
        Dim TopPos As Integer = TheObject.Left
        If GapType = 2 Then
            Distance = Distance + ScaleUp(5, False)
        ElseIf GapType = 1 Then
            Distance = Distance + ScaleUp(10, False)
        End If
        EndX = TopPos - Distance
        Dim MyBool As Boolean
        ' TopPos is decremented before each test, so the left edge itself is skipped. Example:
        ' Left 200, Distance 20, GapType 2 at scale 1 gives EndX 175 and tests x 199 down to 175.
        While Not TopPos = EndX
            TopPos = TopPos - 1
            Dim MyX As Integer = TopPos
            Dim MyY As Integer = TheObject.Top + ScaleUp(5, True)
            If MyX < 70 Then
                MyBool = True
            Else
                Dim MyPoint As New System.Drawing.Point(MyX, MyY)
                Dim AreaSelectedChild As Object = GetChildAtPoint(MyPoint)
                If Not AreaSelectedChild.Name = "Object_Base" Then
                    MyBool = True
                    Exit While
                End If
            End If
        End While
        Return MyBool
    End Function
    ''' <summary>
    ''' Resets playback to the start if the active player is playing, then records the clicked
    ''' object. A left click opens the modal move window and a right click edits its text; other
    ''' buttons only select the object.
    ''' </summary>
    Private Sub ObjectResponse(sender As Object, e As MouseEventArgs)
        If Not IsYT Then
            If MyPlayer.playState = WMPLib.WMPPlayState.wmppsPlaying Then
                GoStart()
            End If
        Else
            If MyStatus = "playing" Then
                GoStart()
            End If
        End If
        If MoveObjects.Visible Then MoveObjects.Close()
        ObjectSelected = sender
        ' e.Button.ToString gives the enum name, so these compare against "Left" and "Right".
        If e.Button.ToString = "Left" Then
            If MoveObjects.Visible Then MoveObjects.Close()
            ShowAdjustmentWindow()
            MoveObjects.Top = ScaleUp(50, True)
            MoveObjects.Owner = Me
            MoveObjects.ShowDialog()
        ElseIf e.Button.ToString = "Right" Then
            ModifyText()
        End If
    End Sub
    Private Sub ObjectMouseEnter(sender As Object, e As EventArgs)
        sender.cursor = Cursors.Hand
        ' The hint is placed 200 scaled units above the object and aligned with its left edge;
        ' ShowInstructions3 only moves it up further if its bottom overflows.
        Dim MyPos As Integer = sender.Top - ScaleUp(200, True)
        Dim MyLeft As Integer = sender.Left
        Dim MyInst As String
        ' Names with "R" choose the hint by "$"; all other objects choose it by back color, and
        ' #40FFFF gets the same hint as "R" names without "$".
        If InStr(sender.Name, "R") > 0 Then
            If InStr(sender.Name, "$") > 0 Then
                MyInst = GetText(54, 0, False) 'Page Delete Box: Left-Click to move; Right-click to delete...
            Else
                MyInst = GetText(52, 0, False) 'Object Duplicate Box: Left-Click to move; Right-click to remove one copy...
            End If
        Else
            Select Case CType(sender.Backcolor, Color)
                Case ColorTranslator.FromHtml("#40FFFF")
                    MyInst = GetText(52, 0, False) 'Object Duplicate Box: Left-Click to move; Right-click to remove one copy...
                Case Else
                    MyInst = GetText(53, 0, False) 'Normal Object: Left-Click to move; Right-click to edit text...
            End Select
        End If
        ShowInstructions3(MyInst, MyPos, MyLeft)
    End Sub
    ''' <summary>
    ''' Caps the hint's width so longer text grows in height instead; 10000 leaves height
    ''' effectively unlimited.
    ''' </summary>
    Private Sub InstMax(MyWidth As Integer)
        Dim MySize As New Point(MyWidth, 10000)
        Instructions.MaximumSize = MySize
    End Sub
    Private Sub ShowInstructions3(txt As String, TopPos As Integer, LeftPos As Integer)
        InstMax(200)
        Instructions.Text = txt
        Instructions.Top = TopPos
        Instructions.Left = LeftPos
        ' Moves the hint up one pixel at a time until its bottom is above the form height minus 35
        ' scaled units. Example: height 600, margin 35, top 500 and hint height 80 stop at top
        ' 484, bottom 564.
        If Instructions.Top + Instructions.Height > Me.Height - ScaleUp(35, True) Then
            Do While Instructions.Top + Instructions.Height >= Me.Height - ScaleUp(35, True) 'Put we loop till it is completly in show
                Instructions.Top = Instructions.Top - 1
            Loop
        End If
        ' The shadow is raised first and the hint second, so the hint ends up directly above the
        ' shadow, offset 3 right and 4 down.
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
    ''' Same hint box as ShowInstructions3, but 300 wide, with a back color chosen by IsVideo, and
    ''' Update paints it now rather than on the next message-loop pass.
    ''' </summary>
    Public Sub ShowPleaseWait(txt As String)
        InstMax(300)
        If IsVideo Then
            Instructions.BackColor = Color.LemonChiffon
        Else
            Instructions.BackColor = Color.White
        End If
        Instructions.Text = txt
        ' A fixed, unscaled position; unlike ShowInstructions3 it is not moved to fit the form.
        Dim MyLocation As New Point(365, 500)
        Instructions.Location = MyLocation
        Instructions_Shadow.BringToFront()
        Instructions.BringToFront()
        Instructions_Shadow.Width = Instructions.Width
        Instructions_Shadow.Height = Instructions.Height
        Instructions_Shadow.Left = Instructions.Left + ScaleUp(3, False)
        Instructions_Shadow.Top = Instructions.Top + ScaleUp(4, True)
        Instructions.Show()
        Instructions_Shadow.Show()
        Me.Update()
    End Sub
    Private Sub ObjectMouseLeave(sender As Object, e As EventArgs)
        sender.cursor = Cursors.Default
        Instructions_Shadow.Hide()
        Instructions.Hide()
    End Sub
    ''' <summary>
    ''' ObjectList lines hold "name;front;behind;duration". These getters return the trimmed field
    ''' of the first line whose trimmed name matches, or "" when none matches.
    ''' </summary>
    Public Function GetObjectInFront(ObjectName As String)
        Dim MyObject As String = ""
        For i = 0 To ObjectList.Items.Count - 1
            Dim MyLine As String = ObjectList.Items.Item(i).Trim.ToString
            Dim Delim() As String = MyLine.Split(";")
            If Delim(0).ToString.Trim = ObjectName Then
                MyObject = Delim(1).ToString.Trim
                Exit For
            End If
        Next
        Return MyObject
    End Function
    Public Function GetObjectBehind(ObjectName As String)
        Dim MyObject As String = ""
        For i = 0 To ObjectList.Items.Count - 1
            Dim MyLine As String = ObjectList.Items.Item(i).Trim.ToString
            Dim Delim() As String = MyLine.Split(";")
            If Delim(0).ToString.Trim = ObjectName Then
                MyObject = Delim(2).ToString.Trim
                Exit For
            End If
        Next
        Return MyObject
    End Function
    Public Function GetDuration(ObjectName As String)
        Dim MyObject As String = ""
        For i = 0 To ObjectList.Items.Count - 1
            Dim MyLine As String = ObjectList.Items.Item(i).Trim.ToString
            Dim Delim() As String = MyLine.Split(";")
            If Delim(0).ToString.Trim = ObjectName Then
                MyObject = Delim(3).ToString.Trim
                Exit For
            End If
        Next
        Return MyObject
    End Function
    ''' <summary>
    ''' Only the first matching line is changed; an unmatched name leaves the list as it was.
    ''' </summary>
    Public Sub SetObjectInFront(ObjectName As String, ObjectName2 As String)
        Dim MyObject As String = ""
        'if there are two object sin the list with the same item to the right of an object that is being deleted, 
        'that item now to the left of the object will be deleted
        For i = 0 To ObjectList.Items.Count - 1
            Dim MyLine As String = ObjectList.Items.Item(i).Trim.ToString
            Dim Delim() As String = MyLine.Split(";")
            If Delim(0).ToString.Trim = ObjectName Then
                Delim(1) = ObjectName2
                Dim sb As StringBuilder = New StringBuilder
                ' The line is rebuilt from exactly four trimmed fields, so the new value is
                ' trimmed too. Any fields after the fourth are dropped, and a line with fewer than
                ' four fields makes Delim(3) throw.
                For j = 0 To 3
                    If j = 3 Then
                        sb.Append(Delim(j).Trim)
                    Else
                        sb.Append(Delim(j).Trim & ";")
                    End If
                Next
                Dim MyUpdate = sb.ToString
                ' RemoveAt followed by Insert at the same index keeps the line's position, so the
                ' order of ObjectList is preserved.
                Me.ObjectList.Items.RemoveAt(i)
                ObjectList.Items.Insert(i, MyUpdate)
                sb.Length = 0
                Exit For
            End If
        Next
    End Sub
    Public Sub SetObjectBehind(ObjectName As String, ObjectName2 As String)
        Dim MyObject As String = ""
        For i = 0 To ObjectList.Items.Count - 1
            Dim MyLine As String = ObjectList.Items.Item(i).Trim.ToString
            Dim Delim() As String = MyLine.Split(";")
            If Delim(0).ToString.Trim = ObjectName Then
                Delim(2) = ObjectName2
                Dim sb As StringBuilder = New StringBuilder
                For j = 0 To 3
                    If j = 3 Then
                        sb.Append(Delim(j).Trim)
                    Else
                        sb.Append(Delim(j).Trim & ";")
                    End If
                Next
                Dim MyUpdate = sb.ToString
                Me.ObjectList.Items.RemoveAt(i)
                ObjectList.Items.Insert(i, MyUpdate)
                sb.Length = 0
                Exit For
            End If
        Next
    End Sub
    ''' <summary>
    ''' Same rewrite as SetObjectInFront, applied to the fourth field; the duration is stored as the
    ''' string given.
    ''' </summary>
    Private Sub SetDuration(ObjectName As String, MyDuration As String)
        Dim MyObject As String = ""
        For i = 0 To ObjectList.Items.Count - 1
            Dim MyLine As String = ObjectList.Items.Item(i).Trim.ToString
            Dim Delim() As String = MyLine.Split(";")
            If Delim(0).ToString.Trim = ObjectName Then
                Delim(3) = MyDuration
                Dim sb As StringBuilder = New StringBuilder
                For j = 0 To 3
                    If j = 3 Then
                        sb.Append(Delim(j).Trim)
                    Else
                        sb.Append(Delim(j).Trim & ";")
                    End If
                Next
                Dim MyUpdate = sb.ToString
                Me.ObjectList.Items.RemoveAt(i)
                ObjectList.Items.Insert(i, MyUpdate)
                sb.Length = 0
                Exit For
            End If
        Next
    End Sub
End Class
