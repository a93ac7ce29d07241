''' <summary>
''' The message box behind Module1.ShowRequest: a text, up to three buttons and, on request, a
''' "Don't show this again" tick. Reply holds the caption of the button clicked ("Cancel" when the
''' box is closed otherwise), followed by ";" when the tick is set.
''' </summary>
Partial Class RequestBox
    Inherits System.Windows.Forms.Form

    Public Reply As String = "Cancel"

    ''' <summary>
    ''' Fills the box and lays it out around the text: the buttons with a caption are shown, in
    ''' order, under the text (one "&amp;OK" button when none has a caption).
    ''' </summary>
    Public Sub SetUp(ByVal Msg As String, ByVal B1 As String, ByVal B2 As String, ByVal B3 As String, ByVal Check As Boolean)
        Label_Request.Text = Msg
        ' Under Mono an AutoSize label keeps one line, so it takes the size of the wrapped text.
        Label_Request.AutoSize = False
        Label_Request.Size = TextRenderer.MeasureText(Msg, Label_Request.Font, Label_Request.MaximumSize, TextFormatFlags.WordBreak)
        If B1 = "" And B2 = "" And B3 = "" Then B1 = "&OK"
        Dim RowTop As Integer = Label_Request.Bottom + 16
        If Check Then
            CheckBox_NoShow.Top = RowTop
            CheckBox_NoShow.Show()
            RowTop = CheckBox_NoShow.Bottom + 12
        End If
        Dim NextLeft As Integer = 16
        Dim First As Button = Nothing
        For Each Pair As KeyValuePair(Of Button, String) In {New KeyValuePair(Of Button, String)(Button1, B1),
                                                           New KeyValuePair(Of Button, String)(Button2, B2),
                                                           New KeyValuePair(Of Button, String)(Button3, B3)}
            Dim TheButton As Button = Pair.Key
            If Pair.Value = "" Then
                TheButton.Hide()
            Else
                TheButton.Text = Pair.Value
                TheButton.Width = Math.Max(90, TextRenderer.MeasureText(Pair.Value, TheButton.Font).Width + 24)
                TheButton.Location = New Point(NextLeft, RowTop)
                NextLeft = TheButton.Right + 8
                If First Is Nothing Then First = TheButton
            End If
        Next
        AcceptButton = First
        Dim Widest As Integer = Math.Max(Label_Request.Right, NextLeft - 8)
        If Check Then Widest = Math.Max(Widest, CheckBox_NoShow.Right)
        ClientSize = New Size(Widest + 16, RowTop + First.Height + 16)
    End Sub

    Private Sub Button_Click(sender As Object, e As EventArgs) Handles Button1.Click, Button2.Click, Button3.Click
        Reply = CType(sender, Button).Text
        If CheckBox_NoShow.Visible And CheckBox_NoShow.Checked Then Reply &= ";"
        Close()
    End Sub

    Private Sub RequestBox_KeyDown(sender As Object, e As KeyEventArgs) Handles Me.KeyDown
        ' Escape closes the box like its close button.
        If e.KeyCode = Keys.Escape Then Close()
    End Sub

    Private Sub RequestBox_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Activate()
    End Sub

End Class
