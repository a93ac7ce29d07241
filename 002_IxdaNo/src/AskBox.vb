''' <summary>
''' The input box behind Module1.ShowAsk: a prompt, a line to type in, OK and a cancel button.
''' Reply holds the text typed when OK (or Enter) is used, and "Cancel" when the box is cancelled
''' or closed.
''' </summary>
Partial Class AskBox
    Inherits System.Windows.Forms.Form

    Public Reply As String = "Cancel"

    ''' <summary>
    ''' Fills the box: the prompt, the cancel caption (the standard one when none is given), the
    ''' text offered at the start, and dots instead of the characters for a password.
    ''' </summary>
    Public Sub SetUp(ByVal Prompt As String, ByVal CancelText As String, ByVal DefaultText As String, ByVal IsPassword As Boolean)
        Label_Prompt.Text = Prompt
        ' Under Mono an AutoSize label keeps one line, so it takes the size of the wrapped text.
        Label_Prompt.AutoSize = False
        Label_Prompt.Size = TextRenderer.MeasureText(Prompt, Label_Prompt.Font, Label_Prompt.MaximumSize, TextFormatFlags.WordBreak)
        If CancelText <> "" Then Button_Cancel.Text = CancelText
        Button_Cancel.Width = Math.Max(90, TextRenderer.MeasureText(Button_Cancel.Text, Button_Cancel.Font).Width + 24)
        TextBox_Answer.UseSystemPasswordChar = IsPassword
        TextBox_Answer.Text = DefaultText
        TextBox_Answer.Top = Label_Prompt.Bottom + 12
        Button_OK.Top = TextBox_Answer.Bottom + 14
        Button_Cancel.Top = Button_OK.Top
        Button_Cancel.Left = TextBox_Answer.Right - Button_Cancel.Width
        Button_OK.Left = Button_Cancel.Left - 6 - Button_OK.Width
        ClientSize = New Size(ClientSize.Width, Button_OK.Bottom + 16)
    End Sub

    Private Sub Button_OK_Click(sender As Object, e As EventArgs) Handles Button_OK.Click
        Reply = TextBox_Answer.Text
        Close()
    End Sub

    Private Sub Button_Cancel_Click(sender As Object, e As EventArgs) Handles Button_Cancel.Click
        Reply = "Cancel"
        Close()
    End Sub

    Private Sub AskBox_Shown(sender As Object, e As EventArgs) Handles Me.Shown
        Activate()
        TextBox_Answer.Focus()
        TextBox_Answer.SelectAll()
    End Sub

End Class
