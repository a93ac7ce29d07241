''' <summary>
''' The language tool: a small window beside Images or Teacher_Console with the letters of the
''' subject language that a keyboard may lack. A click types the letter into the text box that has
''' the focus in the form the tool belongs to (Owner). Its form closes it when it closes.
''' </summary>
Partial Public Class LangTool

    Private Sub LangTool_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        Dim Letters As String
        Select Case If(language, "").Trim.ToUpper
            Case "FRANÇAIS"
                Letters = "àâæçéèêëîïôœùûüÿ«»"
            Case "ESPAÑOL"
                Letters = "áéíóúüñ¿¡"
            Case "ITALIANO"
                Letters = "àèéìòù"
            Case "DEUTSCH"
                Letters = "äöüßÄÖÜ"
            Case Else
                Letters = "àâæçéèêëîïôœùûüÿáíóúñ¿¡ìòäößÄÖÜ«»"
        End Select
        FlowLayoutPanel_Characters.Controls.Clear()
        For Each Letter As Char In Letters
            Dim LetterButton As New Button
            LetterButton.Text = Letter
            LetterButton.Size = New Size(32, 32)
            LetterButton.Font = New Font("Times New Roman", 12.0!)
            LetterButton.FlatStyle = FlatStyle.Flat
            LetterButton.BackColor = Color.White
            LetterButton.Cursor = Cursors.Hand
            AddHandler LetterButton.Click, AddressOf LetterButton_Click
            FlowLayoutPanel_Characters.Controls.Add(LetterButton)
        Next
    End Sub

    Private Sub LetterButton_Click(sender As Object, e As EventArgs)
        If Owner Is Nothing Then Exit Sub
        ' The owner keeps its focused control while the tool is clicked.
        Dim Target As Control = Owner.ActiveControl
        While TypeOf Target Is ContainerControl AndAlso DirectCast(Target, ContainerControl).ActiveControl IsNot Nothing
            Target = DirectCast(Target, ContainerControl).ActiveControl
        End While
        If TypeOf Target Is TextBoxBase Then
            DirectCast(Target, TextBoxBase).SelectedText = sender.Text
            Owner.Activate()
            Target.Focus()
        End If
    End Sub

End Class
