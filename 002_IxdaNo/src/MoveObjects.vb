' Handles the form's buttons that shift a selected object earlier or later and that change a pause
' value. A mouse press on a shift button reads the name of Audio_Video.ObjectSelected to choose a
' move type and trigger number, and reads its own name for step size and direction. It stores
' these in the shared fields Unit, MoveType, ToRight and IsFront, then starts Timer_MoveObjects,
' whose ticks each pass those fields to Audio_Video.MoveObjectsLeftOrRight. Releasing the button
' stops the timer with one final step. Pause buttons instead set IsMore and Unit, copy
' Duration_Display into CounterValue and enable Timer_Counter, with EndPauseChange on release.
Partial Public Class MoveObjects
    Inherits System.Windows.Forms.Form

    Friend WithEvents Button_CounterDown As System.Windows.Forms.Button
    Friend WithEvents Button_CounterUp As System.Windows.Forms.Button
    Friend WithEvents Button_NoLimit As System.Windows.Forms.Button
    Friend WithEvents Timer_Counter As System.Windows.Forms.Timer
    Friend WithEvents Deleting As System.Windows.Forms.Panel
    Friend WithEvents Button_NewLength As System.Windows.Forms.Button
    Friend WithEvents Button_DeleteAll As System.Windows.Forms.Button
    Friend WithEvents Button_DeleteLastAction As System.Windows.Forms.Button
    Friend WithEvents Details As System.Windows.Forms.Panel
    Friend WithEvents Label_Explanations As System.Windows.Forms.Label
    Friend WithEvents Button_CounterUp3 As System.Windows.Forms.Button
    Friend WithEvents Button_CounterDown2 As System.Windows.Forms.Button
    Friend WithEvents Button_CounterUp2 As System.Windows.Forms.Button
    Friend WithEvents Button_CounterDown3 As System.Windows.Forms.Button
    Friend WithEvents CheckBox_NoPlayerButtons As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_TasksShown As System.Windows.Forms.CheckBox
    Friend WithEvents CheckBox_PlayerButtons As CheckBox
    Friend WithEvents CheckBox_DefaultLanguage As CheckBox
    Friend WithEvents CheckBox_Language As CheckBox
    Friend WithEvents Button_OK As Button
    Friend WithEvents Timer_Counters As Timer
    Friend WithEvents Tcounter As TextBox
    Friend WithEvents Dcounter As TextBox
    Friend WithEvents Button_Cancel As Button
    Friend WithEvents CheckBox_TasksNotShown As CheckBox
    Friend WithEvents Label_AttemptsNo As Label
    Friend WithEvents Label_PreviewsNo As Label
    Friend WithEvents Button_Limit As Button
    Friend WithEvents Button_FrameLeft As Button
    Friend WithEvents Button_FrameRight As Button
    Friend WithEvents Button_AttemptsLimit As Button


#Region "                        Objects Moving"


#Region "Move Objects"
    ''' <summary>
    ''' Each step reads the four fields as the last press left them, so the press handler must set
    ''' them all before the timer is enabled.
    ''' </summary>
    Private Sub MoveObjectsStep()
        Audio_Video.MoveObjectsLeftOrRight(Unit, MoveType, ToRight, IsFront)
    End Sub

    Private Sub Timer_MoveObjects_Tick(sender As Object, e As EventArgs) Handles Timer_MoveObjects.Tick
        MoveObjectsStep()
    End Sub

    ''' <summary>
    ''' The timer is disabled before the step, so a release always adds exactly one more move. A
    ''' click too short for any tick still moves the object once.
    ''' </summary>
    Private Sub MoveOnce()
        Timer_MoveObjects.Enabled = False
        MoveObjectsStep()
    End Sub

    Private Sub StartTimer()
        Timer_MoveObjects.Enabled = True
    End Sub

    Private Sub Button_CloseWindow_Click(sender As Object, e As EventArgs) Handles Button_CloseWindow.Click
        Close()
    End Sub

    Private Sub Shared_MouseEnter(sender As Object, e As EventArgs) Handles Button_CloseWindow.MouseEnter, Button_Later10MR.MouseEnter, Button_Later10FO.MouseEnter, Button_Later10ZF.MouseEnter, Button_Later10ZB.MouseEnter, Button_Later1MR.MouseEnter, Button_Later1FO.MouseEnter, Button_Later1ZF.MouseEnter, Button_Later1ZB.MouseEnter, Button_Earlier10MR.MouseEnter, Button_Earlier10FO.MouseEnter, Button_Earlier10ZF.MouseEnter, Button_Earlier10ZB.MouseEnter, Button_Earlier1MR.MouseEnter, Button_Earlier1FO.MouseEnter, Button_Earlier1ZF.MouseEnter, Button_Earlier1ZB.MouseEnter, Button_More0_5PA.MouseEnter, Button_More1PA.MouseEnter, Button_Less0_5PA.MouseEnter, Button_Less1PA.MouseEnter, Button_CounterDown.MouseEnter, Button_CounterUp.MouseEnter, Button_NoLimit.MouseEnter, Button_Limit.MouseEnter
        sender.Cursor = Cursors.Hand
    End Sub

    Private Sub Shared_MouseLeave(sender As Object, e As EventArgs) Handles Button_CloseWindow.MouseLeave, Button_Later10MR.MouseLeave, Button_Later10FO.MouseLeave, Button_Later10ZF.MouseLeave, Button_Later10ZB.MouseLeave, Button_Later1MR.MouseLeave, Button_Later1FO.MouseLeave, Button_Later1ZF.MouseLeave, Button_Later1ZB.MouseLeave, Button_Earlier10MR.MouseLeave, Button_Earlier10FO.MouseLeave, Button_Earlier10ZF.MouseLeave, Button_Earlier10ZB.MouseLeave, Button_Earlier1MR.MouseLeave, Button_Earlier1FO.MouseLeave, Button_Earlier1ZF.MouseLeave, Button_Earlier1ZB.MouseLeave, Button_More0_5PA.MouseLeave, Button_More1PA.MouseLeave, Button_Less0_5PA.MouseLeave, Button_Less1PA.MouseLeave, Button_CounterDown.MouseLeave, Button_CounterUp.MouseLeave, Button_NoLimit.MouseLeave, Button_Limit.MouseLeave
        sender.Cursor = Cursors.Hand
    End Sub

    ''' <summary>
    ''' Picks the move from the sender's name, checking "MR", then "FO", then "Z". Both the ZF and
    ''' ZB buttons fall into the last branch.
    ''' </summary>
    Private Sub Shared_MouseDown1(sender As Object, e As MouseEventArgs) Handles Button_Later10MR.MouseDown, Button_Later10FO.MouseDown, Button_Later10ZF.MouseDown, Button_Later10ZB.MouseDown, Button_Later1MR.MouseDown, Button_Later1FO.MouseDown, Button_Later1ZF.MouseDown, Button_Later1ZB.MouseDown, Button_Earlier10MR.MouseDown, Button_Earlier10FO.MouseDown, Button_Earlier10ZF.MouseDown, Button_Earlier10ZB.MouseDown, Button_Earlier1MR.MouseDown, Button_Earlier1FO.MouseDown, Button_Earlier1ZF.MouseDown, Button_Earlier1ZB.MouseDown
        ChangePause = False
        Dim ObjectType As String
        Dim SplitSent As String()
        Dim x As String

        ' The selected object's name carries the trigger number after one or two leading
        ' characters, or around a "$" separator.
        x = Audio_Video.ObjectSelected.Name

        If InStr(sender.Name, "MR") > 0 Then
            ' A name starting with "F" drops two characters, and any other name drops one. For
            ' example, "A7" gives MoveType 3 and TriggerNo "7".
            If x(0) = "F" Then
                MoveType = 6
                ObjectType = x.Substring(2, x.Length - 2)
                Audio_Video.TriggerNo = ObjectType
            Else
                MoveType = 3
                ObjectType = x.Substring(1, x.Length - 1)
                Audio_Video.TriggerNo = ObjectType
            End If
        ElseIf InStr(sender.Name, "FO") > 0 Then
            ' Only a second character of p, r or e is handled. Any other value leaves MoveType and
            ' TriggerNo as an earlier press set them.
            If x(1) = "p" Then
                MoveType = 2
                Audio_Video.TriggerNo = x.Substring(2, x.Length - 2)
            ElseIf x(1) = "r" Then
                MoveType = 4
                Audio_Video.TriggerNo = x.Substring(2, x.Length - 2)
            ElseIf x(1) = "e" Then
                MoveType = 5
                Audio_Video.TriggerNo = x.Substring(2, x.Length - 2)
            End If
        ElseIf InStr(sender.Name, "Z") > 0 Then
            ' A HotPink back colour is the only thing that separates type 7 from type 1.
            If CType(Audio_Video.ObjectSelected.BackColor, Color) = Color.HotPink Then
                MoveType = 7
            Else
                MoveType = 1
            End If
            SplitSent = x.Split("$"c)
            ' None of the ZB button names contains "F", so this test separates front from back.
            ' For "Q12 $ 40", front gives "12" after dropping the first character, and back gives
            ' "40".
            If InStr(sender.Name, "F") > 0 Then
                IsFront = True
                ObjectType = SplitSent(0).Trim
                Audio_Video.TriggerNo = ObjectType.Substring(1, ObjectType.Length - 1)
            Else
                IsFront = False
                ' Back buttons need a "$" in the object's name, since they read the second part of
                ' the split.
                Audio_Video.TriggerNo = SplitSent(1).Trim
            End If
        End If

        ' "Earlier1MR" and similar names hold no "10", so they get Unit 10, while the "10" buttons
        ' get 100.
        If InStr(sender.Name, "10") > 0 Then
            Unit = 100
        Else
            Unit = 10
        End If
        If InStr(sender.Name, "Earlier") > 0 Then
            ToRight = False
        Else
            ToRight = True
        End If
        ' Starts repeated moves only after every field above is set.
        StartTimer()
    End Sub

    Private Sub Shared_MouseUp1(sender As Object, e As MouseEventArgs) Handles Button_Later10MR.MouseUp, Button_Later10FO.MouseUp, Button_Later10ZF.MouseUp, Button_Later10ZB.MouseUp, Button_Later1MR.MouseUp, Button_Later1FO.MouseUp, Button_Later1ZF.MouseUp, Button_Later1ZB.MouseUp, Button_Earlier10MR.MouseUp, Button_Earlier10FO.MouseUp, Button_Earlier10ZF.MouseUp, Button_Earlier10ZB.MouseUp, Button_Earlier1MR.MouseUp, Button_Earlier1FO.MouseUp, Button_Earlier1ZF.MouseUp, Button_Earlier1ZB.MouseUp
        ' Ends the move with one last step, then clears Beeped for the next press.
        MoveOnce()
        Beeped = False
    End Sub

    Private Sub Shared_MouseUp2(sender As Object, e As MouseEventArgs) Handles Button_Less1PA.MouseUp, Button_Less0_5PA.MouseUp, Button_More1PA.MouseUp, Button_More0_5PA.MouseUp
        EndPauseChange()
    End Sub

    ''' <summary>
    ''' Unit is shared with the move buttons, so a pause press overwrites the last move step size.
    ''' For example, "Less0_5" gives IsMore False and Unit 500.
    ''' </summary>
    Private Sub Shared_MouseDown2(sender As Object, e As MouseEventArgs) Handles Button_Less1PA.MouseDown, Button_Less0_5PA.MouseDown, Button_More1PA.MouseDown, Button_More0_5PA.MouseDown
        ChangePause = True
        ' The displayed text is converted on assignment, so Duration_Display must hold a value
        ' that CounterValue can accept.
        CounterValue = Duration_Display.Text
        If InStr(sender.Name, "More") > 0 Then
            IsMore = True
        Else
            IsMore = False
        End If
        If InStr(sender.Name, "0_5") > 0 Then
            Unit = 500
        Else
            Unit = 1000
        End If
        Timer_Counter.Enabled = True
    End Sub

#End Region




#End Region

End Class
