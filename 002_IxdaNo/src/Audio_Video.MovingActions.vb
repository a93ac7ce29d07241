' Moves or resizes the selected timeline control by a time step, keeps the trigger table in line
' with the new pixel positions, and shows the resulting times in the MoveObjects window.
' MoveObjectsLeftOrRight turns the step into pixels and picks one neighbouring control as Object2.
' It checks for blocking, shifts or resizes the selected control and possibly the neighbour, then
' calls UpdateTriggers to write times for the current TriggerNo through SetTrigger. The
' Update_*Display methods turn an edge position into seconds for one label each.
' ShowAdjustmentWindow chooses the panel to show from the selected control's name and in several
' cases sets TriggerNo from that name.
Partial Public Class Audio_Video
    Inherits Form

    ''' <summary>
    ''' Control being moved or resized; every method here reads its Name, Left, Width or BackColor,
    ''' so it must be set before any of them is called.
    ''' </summary>
    Public ObjectSelected As Object
    ''' <summary>
    ''' Neighbour control moved along with ObjectSelected; it is set only by MoveObjectsLeftOrRight
    ''' and read by UpdateTriggers when one of its neighbour flags is True.
    ''' </summary>
    Private Object2 As Object

    ''' <summary>
    ''' Unit is a time step, MoveType picks shift or edge resize (types 1 and 7 change Width, and
    ''' IsFront selects the front or back edge), and ToRight gives the direction; a blocked move
    ''' changes nothing and only beeps.
    ''' </summary>
    Public Sub MoveObjectsLeftOrRight(Unit As Integer, MoveType As Integer, ToRight As Boolean, Optional IsFront As Boolean = False)
        Dim TempLeft, OldLeft, NewUnit, NewLeft, NewWidth As Integer
        Dim ObjectRight As String = GetObjectInFront(ObjectSelected.Name)
        Dim IsToRight As Boolean
        Dim ObjectLeft As String = GetObjectBehind(ObjectSelected.Name)
        Dim IsBlocked, IsToLeft As Boolean
        ' Only one neighbour is used: a control behind takes precedence, and the one in front is
        ' used only when there is none behind.
        If ObjectLeft <> Nothing Then
            ' Find with False searches only the form's direct children, and element 0 is taken
            ' without checking that a match was found.
            Dim array12() As Object = Controls.Find(ObjectLeft, False)
            Object2 = array12(0)
            IsToLeft = True
        ElseIf ObjectRight <> Nothing Then
            Dim array11() As Object = Controls.Find(ObjectRight, False)
            Object2 = array11(0)
            IsToRight = True
        End If
        TempLeft = ObjectSelected.Left
        ' The pixel size of the step is found by going to time, subtracting Unit, and converting
        ' back; NewWidth is then the pixel distance between the old and new left edges.
        OldLeft = TimeFromPosition(ScaleUp(ObjectSelected.Left))
        NewUnit = OldLeft - Unit
        NewLeft = PositionFromTime(NewUnit)
        NewWidth = TempLeft - NewLeft
        ' Clamping to 1 makes every allowed move shift by at least one pixel, even when rounding
        ' in the conversions gives zero or a negative distance.
        If NewWidth < 1 Then
            NewWidth = 1
        End If
        If ToRight = True Then
            If IsToLeft = True Then
                ' For edge resizes, blocking is checked only for the edge that grows outward: the
                ' back edge when moving right, and the front edge when moving left (see the left
                ' branch below).
                If MoveType = 1 Or MoveType = 7 Then
                    If IsFront = False Then
                        IsBlocked = CheckForObjectToRight(Object2, NewWidth)
                    End If
                Else
                    IsBlocked = CheckForObjectToRight(Object2, NewWidth)
                End If
            Else
                If MoveType = 1 Or MoveType = 7 Then
                    If IsFront = False Then
                        IsBlocked = CheckForObjectToRight(ObjectSelected, NewWidth)
                        Update_Time_Display()
                    End If
                Else
                    IsBlocked = CheckForObjectToRight(ObjectSelected, NewWidth)
                End If
            End If
        Else
            If IsToRight = True Then
                IsBlocked = CheckForObjectToLeft(Object2, NewWidth)
            Else
                If MoveType = 1 Or MoveType = 7 Then
                    If IsFront = True Then
                        IsBlocked = CheckForObjectToLeft(ObjectSelected, NewWidth)
                        Update_Time_Display()
                    End If
                Else
                    IsBlocked = CheckForObjectToLeft(ObjectSelected, NewWidth)
                    Update_Time_Display()
                End If
            End If
        End If

        ' Each move below is mirrored for the other direction: shifts add or subtract NewWidth
        ' from Left, and edge resizes trade Left against Width so the opposite edge stays put.
        If IsBlocked = False Then
            If ToRight = True Then
                If MoveType = 3 Or MoveType = 6 Then
                    ObjectSelected.Left = TempLeft + NewWidth
                    If IsToLeft = True Then
                        Object2.Left = Object2.Left + NewWidth
                        UpdateTriggers(True)
                    Else
                        UpdateTriggers()
                    End If
                    Update_Time_Display()
                ElseIf MoveType = 1 Or MoveType = 7 Then
                    If IsFront = True Then
                        Dim rep_time_1 As Integer
                        ' Shrinking from the front is allowed only while more than ScaleUp(10)
                        ' pixels of width would remain; otherwise the call does nothing and does
                        ' not beep.
                        If ObjectSelected.width - NewWidth > ScaleUp(10) Then
                            ObjectSelected.Left = TempLeft + NewWidth
                            ObjectSelected.Width = ObjectSelected.Width - NewWidth
                            If IsToLeft = True Then
                                UpdateTriggers(True)
                            Else
                                UpdateTriggers()
                            End If

                            ' Slot 4 of this trigger becomes the gap to the next trigger's slot 1
                            ' time, e.g. times 5000 and 8000 give 3000.
                            rep_time_1 = GetTrigger(TriggerNo + 1, 1) - GetTrigger(TriggerNo, 1)
                            SetTrigger(TriggerNo, 4, rep_time_1)
                            Update_Front_Time_Display()
                        End If
                    Else
                        ObjectSelected.Width = ObjectSelected.Width + NewWidth
                        If IsToLeft = True Then
                            Object2.Left = Object2.Left + NewWidth
                            ' Both branches pass IsBack, so slot 1 of TriggerNo takes the time of
                            ' the right edge instead of the left.
                            UpdateTriggers(False, False, True)
                        Else
                            UpdateTriggers(False, False, True)
                        End If

                        ' After a back-edge change, the previous trigger's slot 4 is refreshed to
                        ' the gap from its slot 1 time to this trigger's new end time.
                        Dim rep_time_2 As Integer = GetTrigger(TriggerNo, 1) - GetTrigger(TriggerNo - 1, 1)
                        SetTrigger(TriggerNo - 1, 4, rep_time_2)
                        Update_Back_Time_Display()
                    End If

                ElseIf MoveType = 2 Or MoveType = 4 Or MoveType = 5 Then
                    ObjectSelected.Left = TempLeft + NewWidth
                    If IsToLeft = True Then
                        Object2.Left = Object2.Left + NewWidth
                        UpdateTriggers(True)
                    ElseIf IsToRight = True Then
                        ' A neighbour found in front is moved here too, and its time goes to
                        ' TriggerNo - 1 through the ObjectToLeft flag.
                        Object2.Left = Object2.Left + NewWidth
                        UpdateTriggers(False, True)
                    Else
                        UpdateTriggers()
                    End If
                    Update_Time_DisplayFO()
                End If
            Else
                If MoveType = 3 Or MoveType = 6 Then
                    ObjectSelected.Left = TempLeft - NewWidth
                    If IsToLeft = True Then
                        Object2.Left = Object2.Left - NewWidth
                        UpdateTriggers(True)
                    Else
                        UpdateTriggers()
                    End If
                    Update_Time_Display()
                ElseIf MoveType = 1 Or MoveType = 7 Then
                    If IsFront = True Then
                        Dim rep_time_1 As Integer
                        ObjectSelected.Left = TempLeft - NewWidth
                        ObjectSelected.Width = ObjectSelected.Width + NewWidth

                        If IsToLeft = True Then
                            UpdateTriggers(True)
                        Else
                            UpdateTriggers()
                        End If

                        rep_time_1 = GetTrigger(TriggerNo + 1, 1) - GetTrigger(TriggerNo, 1)
                        SetTrigger(TriggerNo, 4, rep_time_1)
                        Update_Front_Time_Display()
                    Else
                        Dim rep_time_2 As Integer
                        ' Same minimum-width guard as the front edge: shrinking the back edge is
                        ' refused unless more than ScaleUp(10) pixels would remain.
                        If ObjectSelected.Width - NewWidth > ScaleUp(10) Then
                            ObjectSelected.Width = ObjectSelected.Width - NewWidth
                            If IsToLeft = True Then
                                Object2.Left = Object2.Left - NewWidth
                                UpdateTriggers(True, , True)
                            Else
                                UpdateTriggers(, , True)
                            End If

                            rep_time_2 = GetTrigger(TriggerNo, 1) - GetTrigger(TriggerNo - 1, 1)
                            SetTrigger(TriggerNo - 1, 4, rep_time_2)

                            Update_Back_Time_Display()
                        End If
                    End If
                ElseIf MoveType = 2 Or MoveType = 4 Or MoveType = 5 Then
                    ObjectSelected.Left = TempLeft - NewWidth
                    If IsToLeft = True Then
                        Object2.Left = Object2.Left - NewWidth
                        UpdateTriggers(True)
                    ElseIf IsToRight = True Then
                        Object2.Left = Object2.Left - NewWidth
                        UpdateTriggers(, True)
                    Else
                        UpdateTriggers()
                    End If

                    Update_Time_DisplayFO()
                End If
            End If
        Else
            ' Beeped makes repeated blocked calls beep only once until something else sets it back
            ' to False.
            If Beeped = False Then
                Beeped = True
                Beep()
            End If
        End If
    End Sub

    ''' <summary>
    ''' Writes slot 1 of TriggerNo from the selected control's left edge, or from its right edge
    ''' when IsBack is set. When a neighbour flag is set, Object2's left time is written to
    ''' TriggerNo + 1, to TriggerNo - 1, or with IsBack over TriggerNo itself.
    ''' </summary>
    Private Sub UpdateTriggers(Optional ObjectToRight As Boolean = False, Optional ObjectToLeft As Boolean = False, Optional IsBack As Boolean = False)
        If IsBack = False Then
            SetTrigger(TriggerNo, 1, TimeFromPosition(ScaleUp((ObjectSelected.Left))))
        Else
            SetTrigger(TriggerNo, 1, TimeFromPosition(ScaleUp((ObjectSelected.Left)) + ScaleUp(ObjectSelected.Width)))
        End If

        If ObjectToRight = True Then
            If IsBack = True Then
                SetTrigger(TriggerNo, 1, TimeFromPosition(ScaleUp(Object2.left)))
            Else
                SetTrigger(TriggerNo + 1, 1, TimeFromPosition(ScaleUp(Object2.left)))
            End If
        ElseIf ObjectToLeft = True Then
            SetTrigger(TriggerNo - 1, 1, TimeFromPosition(ScaleUp(Object2.left)))
        End If
    End Sub

    Private Sub Update_Time_Display()
        Dim NewLeft As Integer, mem As Double, ms As String
        ' Each display method pauses briefly before reading the position. It then converts the
        ' pixel edge to a time, divides it by 1000 and formats it with one decimal, so 12345 shows
        ' as 12.3, followed by the unit text GetText(237).
        Sleep(10)
        NewLeft = ScaleUp(ObjectSelected.left)
        mem = TimeFromPosition(NewLeft) / 1000
        ms = mem.ToString(format:="N1")
        MoveObjects.Time_DisplayMR.Text = ms & " " & GetText(237)
        MoveObjects.Time_DisplayMR.Update()
    End Sub

    Private Sub Update_Time_DisplayFO()
        Dim NewLeft As Integer, mem As Double, ms As String
        Sleep(10)
        NewLeft = ScaleUp(ObjectSelected.left)
        mem = TimeFromPosition(NewLeft) / 1000
        ms = mem.ToString(format:="N1")
        MoveObjects.Time_DisplayFO.Text = ms & " " & GetText(237)
        MoveObjects.Time_DisplayFO.Update()
    End Sub

    Private Sub Update_Front_Time_Display()
        Dim NewLeft As Integer, mem As Double, ms As String
        Sleep(10)
        NewLeft = ScaleUp(ObjectSelected.left)
        mem = TimeFromPosition(NewLeft) / 1000
        ms = mem.ToString(format:="N1")
        MoveObjects.Time_DisplayZF.Text = ms & " " & GetText(237)
        MoveObjects.Time_DisplayZF.Update()
    End Sub
    Private Sub Update_Back_Time_Display()
        Dim NewLeft, NewWidth As Integer, mem As Double, ms As String
        Sleep(10)
        NewLeft = ScaleUp(ObjectSelected.left)
        NewWidth = ScaleUp(ObjectSelected.Width)
        ' This label shows the right edge, so the width is added before converting to time.
        mem = TimeFromPosition(NewLeft + NewWidth) / 1000
        ms = mem.ToString(format:="N1")
        MoveObjects.Time_DisplayZB.Text = ms & " " & GetText(237)
        MoveObjects.Time_DisplayZB.Update()
    End Sub


    Private Sub ShowAdjustmentWindow()
        MoveObjects.Details.Hide()
        MoveObjects.Deleting.Hide()
        ' The second argument to ScaleUp differs between height and width, so the two are scaled
        ' separately.
        MoveObjects.Width = ScaleUp(394)
        MoveObjects.Height = ScaleUp(520, True)
        ColorChange()
        Dim ObjectSelectedName As String = ObjectSelected.Name
        Dim LevelReached As Boolean
        ' The panel and title are chosen from the name: a first letter R marks recordings, and $
        ' in such a name marks a zone. Otherwise the second letter r, p or e selects which trigger
        ' slot decides LevelReached.
        If ObjectSelectedName.Chars(0) = "R" Then
            If InStr(ObjectSelectedName, "$") > 0 Then
                MoveObjects.Zones.Show()
                MoveObjects.Fixed_Size_Objects.Hide()
                MoveObjects.MoveRecording.Hide()
                Update_Front_Time_Display()
                Update_Back_Time_Display()
                Select Case CType(ObjectSelected.Backcolor, Color)
                    Case Is = Color.HotPink
                        MoveObjects.Text = GetText(380)
                    Case Else
                        MoveObjects.Text = GetText(381)
                End Select
            Else
                MoveObjects.MoveRecording.Show()
                MoveObjects.Fixed_Size_Objects.Hide()
                MoveObjects.Zones.Hide()
                Update_Time_Display()
            End If

        ElseIf ObjectSelectedName.Chars(1) = "r" Then

            ' The characters after the first two are converted to the trigger number, so a name
            ' such as xr12 gives TriggerNo 12.
            TriggerNo = ObjectSelectedName.Substring(2, ObjectSelectedName.Length - 2)
            ' Not applies to the whole comparison; for a numeric slot value, Nothing compares as
            ' zero, so LevelReached means slot 3 is set to a nonzero value.
            If Not GetTrigger(TriggerNo, 3) = Nothing Then
                LevelReached = True
            Else
                LevelReached = False
            End If
            Update_Time_DisplayFO()
            Show_DisplayFO(GetText(383), LevelReached, 3, True)
        ElseIf ObjectSelectedName.Chars(1) = "p" Then
            Select Case CType(ObjectSelected.Backcolor, Color)
                Case Is = Color.Blue
                    MoveObjects.Text = GetText(382)
                    MoveObjects.MoveRecording.Show()
                    MoveObjects.Fixed_Size_Objects.Hide()
                    MoveObjects.Zones.Hide()
                    Update_Time_Display()
                Case Else
                    ' Controls that are not blue always open with LevelReached True, and the
                    ' no-limit button is hidden for them.
                    TriggerNo = ObjectSelectedName.Substring(2, ObjectSelectedName.Length - 2)
                    LevelReached = True
                    Update_Time_DisplayFO()
                    Show_DisplayFO(GetText(384), LevelReached, 3)
                    MoveObjects.Button_NoLimit.Hide()
            End Select
        ElseIf ObjectSelectedName.Chars(1) = "e" Then
            TriggerNo = ObjectSelectedName.Substring(2, ObjectSelectedName.Length - 2)
            ' Same test as the r case, but on slot 4, which MoveObjectsLeftOrRight fills with the
            ' gap between consecutive trigger times.
            If Not GetTrigger(TriggerNo, 4) = Nothing Then
                LevelReached = True
            Else
                LevelReached = False
            End If
            Update_Time_DisplayFO()
            Show_DisplayFO(GetText(385), LevelReached, 4)

        End If
    End Sub


End Class
