' Catches the Windows end-of-session query, sets ShutDown, then closes the form and exits the
' application.
Imports System.Threading
Imports System.Net.Mail

Partial Public Class SetupMDC
    Inherits System.Windows.Forms.Form

#Region "Declarations"
    Private Shared WM_QUERYENDSESSION As Integer = &H11

#End Region

#Region "ShutdownPreCaution"
    Protected Overrides Sub WndProc(ByRef m As Message)
        If m.Msg = SetupMDC.WM_QUERYENDSESSION Then
            ' Set before Close, so it is already true while the form closes.
            ShutDown = True
            Try
                Me.Close()
                Application.Exit()
            Catch ex As Exception
            End Try
        End If
        ' Runs even after closing, so the default reply still goes back to Windows.
        MyBase.WndProc(m)
    End Sub
#End Region

End Class
