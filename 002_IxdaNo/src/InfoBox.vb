''' <summary>
''' The About box, shown without blocking by Start (Button_Branelio) and by the setup program
''' (SetupMDC, through its InfoBox class that inherits this one). It names the running program
''' and its version, so each program shows its own.
''' </summary>
Partial Public Class InfoBox

    Private Sub InfoBox_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load

        Me.Text = "About " & Application.ProductName
        Label_Version.Text = Application.ProductName & " - Version " & Application.ProductVersion
        ' Both callers set Owner before Show, so the box opens over the middle of that window.
        If Me.Owner IsNot Nothing Then
            Me.Left = Me.Owner.Left + (Me.Owner.Width - Me.Width) \ 2
            Me.Top = Me.Owner.Top + (Me.Owner.Height - Me.Height) \ 2
        Else
            Me.CenterToScreen()
        End If

    End Sub

    Private Sub Button_OK_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_OK.Click

        Close()

    End Sub

End Class
