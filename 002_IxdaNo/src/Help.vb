''' <summary>
''' The help box of Start, Teacher_Console, Audio_Video and Images. The caller puts the help text
''' in Label_Txt (it grows downwards with the text), places Button_OK under it, sizes the box and
''' shows what else it needs: the Ctrl or drag-and-drop note beside the OK button, the pictures of
''' the test start buttons (Buttons_AV2, Buttons_AV5) or the keys of grade entry (Panel_NumberPad).
''' The text and those extras are cleared when the box closes.
''' </summary>
Partial Public Class Help

    ''' <summary>
    ''' Label_Txt keeps its width and takes the height of its wrapped text, so that the callers can
    ''' place the OK button and size the box from it.
    ''' </summary>
    Private Sub Label_Txt_TextChanged(sender As Object, e As EventArgs) Handles Label_Txt.TextChanged
        Label_Txt.Height = Label_Txt.GetPreferredSize(New Size(Label_Txt.Width, 0)).Height
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Close()
    End Sub

    ''' <summary>
    ''' The pictures of the test start buttons stay on the row of the OK button.
    ''' </summary>
    Private Sub Button_OK_Move(sender As Object, e As EventArgs) Handles Button_OK.Move
        Buttons_AV2.Top = Button_OK.Top
        Buttons_AV5.Top = Button_OK.Top
    End Sub

    ''' <summary>
    ''' Fills in the keys that type a grade on Teacher_Console's grading panel: they depend on the
    ''' grade system (Teacher_Console_KeyPress lets only these through).
    ''' </summary>
    Public Sub NumberPadTexts()
        Select Case GradeSystem
            Case 2
                Label_KeyGrades.Text = "A - F   + -"
            Case 4
                Label_KeyGrades.Text = "1 - 6   + -"
            Case 6
                Label_KeyGrades.Text = "A B C D F   + -"
            Case 7
                Label_KeyGrades.Text = "A - E   + -"
            Case Else
                Label_KeyGrades.Text = "0 - 9"
        End Select
    End Sub

    Private Sub Help_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        Label_Txt.Text = Nothing
        Label_Ctrl.Hide()
        Label_DragAndDrop.Hide()
        Buttons_AV2.Hide()
        Buttons_AV5.Hide()
        Panel_NumberPad.Hide()
    End Sub

End Class
