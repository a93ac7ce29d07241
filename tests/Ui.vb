' Test helper: the forms run on one UI thread with its own message loop, as in the program, and the
' tests reach them through it. Modal dialogs are answered by clicking the button a test names.

Public Module Ui
    Private UiThread As Threading.Thread
    Private Context As Threading.SynchronizationContext
    Private ReadOnly Answers As New Queue(Of String())
    Private WithEvents AnswerTimer As System.Windows.Forms.Timer
    ' The dialog in front at the last tick, and since when.
    Private Seen As Form
    Private SeenAt As DateTime

    Private Sub Start()
        If UiThread IsNot Nothing Then Return
        Dim Ready As New Threading.ManualResetEventSlim
        UiThread = New Threading.Thread(Sub()
                                  Dim Holder As New Control()
                                  Dim Handle = Holder.Handle
                                  Application.SetUnhandledExceptionMode(UnhandledExceptionMode.CatchException)
                                  AddHandler Application.ThreadException, Sub(sender, e)
                                                                               SyncLock Errors
                                                                                   Errors.Add(e.Exception)
                                                                               End SyncLock
                                                                           End Sub
                                  Context = New WindowsFormsSynchronizationContext()
                                  Threading.SynchronizationContext.SetSynchronizationContext(Context)
                                  AnswerTimer = New System.Windows.Forms.Timer With {.Interval = 50}
                                  AnswerTimer.Start()
                                  Ready.Set()
                                  ' Mono aborts this thread when the runner ends. An abort that lands where the program
                                  ' wraps it (a form made in a timer's tick) ends the loop and doesn't fail the runner.
                                  Try
                                      Application.Run()
                                  Catch ex As Exception When (Threading.Thread.CurrentThread.ThreadState And Threading.ThreadState.AbortRequested) <> 0
                                  End Try
                              End Sub)
        UiThread.SetApartmentState(Threading.ApartmentState.STA)
        UiThread.IsBackground = True
        UiThread.Start()
        Ready.Wait()
    End Sub

    ' Exceptions that reached the UI thread's message loop (from handlers and Async Subs), in order.
    Public ReadOnly Errors As New List(Of Exception)

    ' Runs the action on the UI thread and waits for it; its exception comes back to the test. When a
    ' dialog that nobody answers holds the UI thread, the modal dialogs are closed and the test fails.
    Public Sub Run(action As Action, Optional seconds As Double = 60)
        Start()
        Dim Failure As Exception = Nothing
        Dim Done As New Threading.ManualResetEventSlim
        Context.Post(Sub()
                         Try
                             action()
                         Catch ex As Exception
                             Failure = ex
                         Finally
                             Done.Set()
                         End Try
                     End Sub, Nothing)
        If Not Done.Wait(TimeSpan.FromSeconds(seconds)) Then
            Context.Post(Sub()
                             For Each F As Form In Application.OpenForms.Cast(Of Form).Where(Function(x) x.Modal).ToList()
                                 F.Close()
                             Next
                         End Sub, Nothing)
            Done.Wait(TimeSpan.FromSeconds(10))
            Throw New TimeoutException("The UI thread was still busy after " & seconds & " s (a dialog left unanswered?)")
        End If
        If Failure IsNot Nothing Then Throw New Exception("On the UI thread: " & Failure.Message, Failure)
    End Sub

    Public Function Run(Of T)(f As Func(Of T)) As T
        Dim Result As T
        Run(Sub() Result = f())
        Return Result
    End Function

    ' Waits (the UI thread going on) until the condition holds; false when it never does.
    Public Function WaitFor(condition As Func(Of Boolean), Optional seconds As Double = 10) As Boolean
        Dim Until As DateTime = DateTime.Now.AddSeconds(seconds)
        Do
            If Run(condition) Then Return True
            Threading.Thread.Sleep(50)
        Loop While DateTime.Now < Until
        Return False
    End Function

    ' The next modal dialog gets this answer: the text typed into its text box, if any, then a click
    ' on the button whose caption (without "&") is the one named.
    Public Sub Answer(caption As String, Optional typed As String = Nothing)
        SyncLock Answers
            Answers.Enqueue({caption, typed})
        End SyncLock
    End Sub

    ' Drops the answers a test queued and no dialog took, so they don't click through the next test.
    Public Sub ClearAnswers()
        SyncLock Answers
            Answers.Clear()
        End SyncLock
    End Sub

    Public Function AnswersLeft() As Integer
        SyncLock Answers
            Return Answers.Count
        End SyncLock
    End Function

    ' The modal dialog in front (the last one opened that is showing), or Nothing.
    Public Function TopDialog() As Form
        Dim Dialog As Form = Nothing
        For Each F As Form In Application.OpenForms
            If F.Modal AndAlso F.Visible Then Dialog = F
        Next
        Return Dialog
    End Function

    ' Start, the main form, shown behind its licence check: Start_Load is taken off its Load event.
    ' Runs on the UI thread.
    Public Function StartBehindTheCheck() As IxdaNo.Start
        Dim Home As IxdaNo.Start = IxdaNo.My.MyProject.Forms.Start
        Dim LoadSub = GetType(IxdaNo.Start).GetMethod("Start_Load", Reflection.BindingFlags.NonPublic Or Reflection.BindingFlags.Instance)
        RemoveHandler Home.Load, DirectCast([Delegate].CreateDelegate(GetType(EventHandler), Home, LoadSub), EventHandler)
        Home.Show()
        Return Home
    End Function

    Private Sub AnswerTimer_Tick(sender As Object, e As EventArgs) Handles AnswerTimer.Tick
        Dim Dialog As Form = TopDialog()
        If Dialog IsNot Seen Then Seen = Dialog : SeenAt = DateTime.Now
        If Dialog Is Nothing Then Return
        ' Mono's file dialog reads its folder on a thread of its own, and Open clicked before that
        ' thread ends waits for it forever: a file dialog is answered once it has shown half a second.
        If Dialog.GetType().DeclaringType Is GetType(CommonDialog) AndAlso DateTime.Now < SeenAt.AddSeconds(0.5) Then Return
        Dim Reply() As String
        SyncLock Answers
            If Answers.Count = 0 Then Return
            Reply = Answers.Dequeue()
        End SyncLock
        If Reply(1) IsNot Nothing Then
            Dim Box = FindAll(Of TextBox)(Dialog).FirstOrDefault(Function(b) b.Visible AndAlso Not b.ReadOnly)
            If Box IsNot Nothing Then Box.Text = Reply(1)
        End If
        Dim Target = FindAll(Of Button)(Dialog).FirstOrDefault(Function(b) b.Visible AndAlso b.Text.Replace("&", "") = Reply(0).Replace("&", ""))
        If Target IsNot Nothing Then Target.PerformClick() Else Dialog.Close()
        ' The same file dialog may show again at once: it waits anew.
        Seen = Nothing
    End Sub

    Public Function FindAll(Of T As Control)(parent As Control) As List(Of T)
        Dim Found As New List(Of T)
        For Each C As Control In parent.Controls
            If TypeOf C Is T Then Found.Add(DirectCast(C, T))
            Found.AddRange(FindAll(Of T)(C))
        Next
        Return Found
    End Function
End Module
