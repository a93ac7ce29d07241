''' <summary>
''' The list of actions Audio_Video offers at the marker: button N answers N through
''' Audio_Video.ReplyNo (0 when the box is closed without a choice). Label N+1 is the text of
''' button N; ChooseNextAction1 and ChooseNextAction2 show fewer choices with texts of their own.
''' </summary>
Partial Class ShowActions
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Back to the full list of six actions (the follow-up lists hide some rows and change texts).
    ''' </summary>
    Public Sub PrepareText()
        Dim Rows()() As Control = {New Control() {Button1, Label2}, New Control() {Button2, Label3}, New Control() {Button3, Label4},
                                   New Control() {Button4, Label5}, New Control() {Button5, Label6}, New Control() {Button6, Label7}}
        Label1.Text = GetText(394)
        For n As Integer = 0 To Rows.Length - 1
            Rows(n)(1).Text = GetText(402 + n)
            Rows(n)(0).Show()
            Rows(n)(1).Show()
        Next
        Height = ScaleUp(293, True)
    End Sub

    Private Sub ShowActions_Shown(ByVal sender As Object, ByVal e As EventArgs) Handles Me.Shown
        Audio_Video.ReplyNo = 0
    End Sub

    Private Sub Buttons_Click(ByVal sender As Object, ByVal e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click, Button4.Click,
            Button5.Click, Button6.Click
        ' The caption of each button is its number.
        Audio_Video.ReplyNo = CByte(CType(sender, Button).Text)
        Close()
    End Sub

End Class
