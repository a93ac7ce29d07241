' Stand-in for ManagedWinapi.Windows.SystemWindow (a Windows-only library of window handles).
' Here there are no foreign windows: the top-level windows are this program's own open forms.

Namespace ManagedWinapi.Windows

    Public Class SystemWindow
        Private ReadOnly Window As Form

        Friend Sub New(window As Form)
            Me.Window = window
        End Sub

        Public Shared ReadOnly Property AllToplevelWindows As SystemWindow()
            Get
                Dim List As New List(Of SystemWindow)
                For Each F As Form In Application.OpenForms
                    If F.TopLevel Then List.Add(New SystemWindow(F))
                Next
                Return List.ToArray()
            End Get
        End Property

        Public ReadOnly Property Title As String
            Get
                Return Window.Text
            End Get
        End Property

        Public Sub SendClose()
            Window.Close()
        End Sub
    End Class

End Namespace
