' Stand-in for CefSharp and CefSharp.WinForms (the embedded Chromium browser).
' Chromium cannot run here, so ChromiumWebBrowser is a plain control: it records the address it is
' asked to load and raises TitleChanged with that address (the title a browser shows for a page
' without one). It runs no script: ExecuteScriptAsync does nothing and EvaluateScriptAsync answers
' unsuccessful with no result, so every check that asks the page (exercise access codes) refuses.

Namespace CefSharp

    Public Class CefSettings
        Public Property CachePath As String
    End Class

    Public NotInheritable Class Cef
        Private Shared Initialized As Boolean

        Public Shared Function Initialize(settings As CefSettings) As Boolean
            If Initialized Then Throw New InvalidOperationException("Cef can only be initialized once per process.")
            Initialized = True
            Return True
        End Function
    End Class

    Public Class JavascriptResponse
        Public Property Success As Boolean
        Public Property Message As String
        Public Property Result As Object
    End Class

    Public Class TitleChangedEventArgs
        Inherits EventArgs

        Public Sub New(title As String)
            Me.Title = title
        End Sub

        Public ReadOnly Property Title As String
    End Class

    Public Module WebBrowserExtensions

        <Extension()>
        Public Sub ExecuteScriptAsync(browser As WinForms.ChromiumWebBrowser, script As String)
            browser.ScriptsAsked.Add(script)
        End Sub

        <Extension()>
        Public Function EvaluateScriptAsync(browser As WinForms.ChromiumWebBrowser, script As String) As Task(Of JavascriptResponse)
            browser.ScriptsAsked.Add(script)
            Return Task.FromResult(New JavascriptResponse With {.Success = False, .Message = "No script engine: the page was not run."})
        End Function
    End Module

End Namespace

Namespace CefSharp.WinForms

    Public Class ChromiumWebBrowser
        Inherits Control

        Public Event TitleChanged As EventHandler(Of TitleChangedEventArgs)

        ' The scripts the program asked for, in order (none of them is run).
        Public ReadOnly ScriptsAsked As New List(Of String)

        Public Sub New(address As String)
            Me.Address = address
        End Sub

        Public Property Address As String

        Public Sub Load(url As String)
            Address = url
            If IsHandleCreated Then OnTitleChanged()
        End Sub

        Protected Overrides Sub OnHandleCreated(e As EventArgs)
            MyBase.OnHandleCreated(e)
            BeginInvoke(New MethodInvoker(AddressOf OnTitleChanged))
        End Sub

        Private Sub OnTitleChanged()
            RaiseEvent TitleChanged(Me, New TitleChangedEventArgs(Address))
        End Sub
    End Class

End Namespace
