' Test helper: the base of the tests that open a program's own screens behind its licence check
' (StartTests, SetupTests): a data folder, the files put beside the program for a test, and the
' answers to the modal dialogs the screens open.

Public MustInherit Class ProgramTestBase
    Implements IDisposable

    Protected ReadOnly D As New DataFolder
    Protected ReadOnly Home As String = Application.StartupPath
    ' Files put beside the program for a test, with what they held before (Nothing: no file).
    Private ReadOnly Beside As New Dictionary(Of String, String)
    ' The answers to the next modal dialogs, in order, and the texts of the boxes answered.
    Private ReadOnly Replies As New Queue(Of Tuple(Of Func(Of Form, Boolean), Action(Of Form)))
    Protected ReadOnly Said As New List(Of String)
    Private WithEvents Replier As Timer
    Private Unexpected As Integer

    Protected Sub New()
        Ui.Run(Sub()
                   Replier = New Timer With {.Interval = 40}
                   Replier.Start()
               End Sub)
    End Sub

    Public Overridable Sub Dispose() Implements IDisposable.Dispose
        Ui.Run(Sub() Replier.Dispose())
        For Each Item In Beside
            Dim Full As String = Path.Combine(Home, Item.Key)
            If Item.Value Is Nothing Then File.Delete(Full) Else File.WriteAllText(Full, Item.Value)
        Next
        D.Dispose()
    End Sub

    ' Writes (text Nothing: deletes) a file beside the program, keeping what it held before.
    Protected Sub PutBeside(relative As String, text As String)
        relative = relative.Replace("\", "/")
        Dim Full As String = Path.Combine(Home, relative)
        If Not Beside.ContainsKey(relative) Then Beside(relative) = If(File.Exists(Full), File.ReadAllText(Full), Nothing)
        If text Is Nothing Then
            File.Delete(Full)
        Else
            Directory.CreateDirectory(Path.GetDirectoryName(Full))
            File.WriteAllText(Full, text)
        End If
    End Sub

    ' A text as Texts.xml beside the program holds it for a language, read without GetText.
    Protected Function TextIn(language As String, program As String, table As Integer, id As Integer) As String
        Return XDocument.Load(Path.Combine(Home, "Texts.xml")).Root.Elements("language").Single(Function(l) l.Attribute("name").Value = language) _
            .Elements("program").Single(Function(p) p.Attribute("name").Value = program).Elements("table").Single(Function(t) t.Attribute("id").Value = CStr(table)) _
            .Elements("t").Single(Function(t) t.Attribute("id").Value = CStr(id)).Value
    End Function

    ' The next modal dialog that fits gets this action.
    Protected Sub Answer(fits As Func(Of Form, Boolean), act As Action(Of Form))
        SyncLock Replies
            Replies.Enqueue(Tuple.Create(fits, act))
        End SyncLock
    End Sub

    ' The next modal dialog of type T gets this action.
    Protected Sub Expect(Of T As Form)(act As Action(Of T))
        Answer(Function(f) TypeOf f Is T, Sub(f) act(DirectCast(f, T)))
    End Sub

    ' The next message box (ShowRequest) or input box (ShowAsk): Typed is typed, Caption clicked.
    Protected Sub Reply(caption As String, Optional typed As String = Nothing)
        Answer(Function(f) TypeOf f Is IxdaNo.RequestBox OrElse TypeOf f Is IxdaNo.AskBox,
               Sub(f)
                   If typed IsNot Nothing Then DirectCast(f, IxdaNo.AskBox).TextBox_Answer.Text = typed
                   Ui.FindAll(Of Button)(f).First(Function(b) b.Visible AndAlso b.Text.Replace("&", "") = caption.Replace("&", "")).PerformClick()
               End Sub)
    End Sub

    Protected Function AllAnswered() As Boolean
        SyncLock Replies
            Return Replies.Count = 0
        End SyncLock
    End Function

    Private Sub Replier_Tick(sender As Object, e As EventArgs) Handles Replier.Tick
        Dim Top As Form = Ui.TopDialog()
        Dim Due As Tuple(Of Func(Of Form, Boolean), Action(Of Form)) = Nothing
        SyncLock Replies
            If Top IsNot Nothing AndAlso Replies.Count > 0 AndAlso Replies.Peek().Item1.Invoke(Top) Then Due = Replies.Dequeue()
        End SyncLock
        ' A dialog that no answer expects is closed after 5 s, so that the test fails and goes on.
        Unexpected = If(Top IsNot Nothing AndAlso Due Is Nothing, Unexpected + 1, 0)
        If Top Is Nothing OrElse (Due Is Nothing AndAlso Unexpected < 125) Then Return
        If TypeOf Top Is IxdaNo.RequestBox Then Said.Add(DirectCast(Top, IxdaNo.RequestBox).Label_Request.Text)
        If TypeOf Top Is IxdaNo.AskBox Then Said.Add(DirectCast(Top, IxdaNo.AskBox).Label_Prompt.Text)
        If Due Is Nothing Then
            Top.Close()
        Else
            ' Run from the message loop, so that the timer answers a dialog the action opens.
            Top.BeginInvoke(Sub() Due.Item2.Invoke(Top))
        End If
    End Sub
End Class
