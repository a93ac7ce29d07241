' Reacts to Windows session-end and form-close events by closing the volume controls and their
' window, and by deleting a cached settings page.
Imports System.IO

Partial Public Class Start
    Inherits System.Windows.Forms.Form

    Private Shared WM_QUERYENDSESSION As Integer = &H11

    Protected Overrides Sub WndProc(ByRef m As System.Windows.Forms.Message)
        ' &H11 is the Windows WM_QUERYENDSESSION message, which is sent when the user logs off or
        ' the system shuts down.
        If m.Msg = WM_QUERYENDSESSION Then
            ' ShutDown is set before Close, so it is already true while the closing handlers run.
            ShutDown = True
            Try
                Close()
                Application.Exit()
            Catch ex As Exception
            End Try
        End If
        ' The base handler still processes the message, so Windows receives its default reply.
        MyBase.WndProc(m)
    End Sub

    Private Sub Start_FormClosed(sender As Object, e As FormClosedEventArgs) Handles Me.FormClosed
        If Volume_Controls.Visible Then
            Volume_Controls.Close()
            Volume_Controls.Opacity = 1
            Try
                ' Any failure from SendClose is ignored, so the form still finishes closing.
                Volume_Controls.VolWindow.SendClose()
            Catch
            End Try
        End If
    End Sub

    Private Sub Start_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        If File.Exists(ProgDataFolder + "/branelio/common/set.htm") Then File.Delete(ProgDataFolder + "/branelio/common/set.htm")
    End Sub

End Class
