''' <summary>
''' The small window that stands in for the Images form's text display and player while a web page
''' fills the screen: it shows the text of a phase (FitText) or the player of a recording
''' (Panel_ShowPlayer with SoundPlayer).
''' </summary>
Partial Public Class Images2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shows a text, with its line breaks restored, and sizes the window to it.
    ''' </summary>
    Public Sub FitText(txt As String)
        If R2L > 0 Then Label_Text.RightToLeft = RightToLeft.Yes Else Label_Text.RightToLeft = RightToLeft.No
        Panel_ShowPlayer.Hide()
        Label_Text.Text = restoreCRLF(txt.Trim())
        Label_Text.Show()
        ClientSize = New Size(ClientSize.Width, Label_Text.Bottom + ScaleUp(10, True))
    End Sub

    Private Sub Images2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        SoundPlayer.Ctlcontrols.stop()
    End Sub

End Class
