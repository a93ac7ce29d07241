''' <summary>
''' Closes this form when its hide-server close button is clicked.
''' </summary>
Public Class RecordingHelp

    Private Sub Button_HideServerClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_HideServerClose.Click
        Me.Close()
    End Sub
End Class
