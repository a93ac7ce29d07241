''' <summary>
''' The window that shows the web page of a web item beside the Images form. While it is open the
''' phase sound is handed to it (FileToPlay): it starts the sound once the page has loaded.
''' </summary>
Partial Public Class WebTool
    Inherits System.Windows.Forms.Form

    ' Set before Close to really close the window; otherwise closing only hides it.
    Public AllowClose As Boolean
    ' Set while the sound handed over by Images is playing.
    Public PlayStarted As Boolean
    ' The phase sound to play once the page is loaded, and whether its phase is timed.
    Public FileToPlay As String
    Public IsLimited As Boolean
    ' The title of the page last loaded.
    Public PageTitle As String
    ' Set when the browser has loaded the page asked for.
    Private PageLoaded As Boolean

    Friend WithEvents Browser As CefSharp.WinForms.ChromiumWebBrowser

    Public Sub New()

        InitializeComponent()
        ' Images initialises Cef before it creates this window.
        Browser = New CefSharp.WinForms.ChromiumWebBrowser("about:blank")
        Browser.Dock = DockStyle.Fill
        Panel_Browser.Controls.Add(Browser)

    End Sub

    Private Sub Browser_TitleChanged(sender As Object, e As CefSharp.TitleChangedEventArgs) Handles Browser.TitleChanged
        PageTitle = e.Title
        PageLoaded = True
    End Sub

    ''' <summary>
    ''' Waits for the page, then gives back the cursor and the controls held back while it loads,
    ''' and plays the sound Images handed over: the untimed phase through Images.SoundPlayer, a
    ''' timed one through Images.SoundPlayer2, whose handlers go on with the lesson.
    ''' </summary>
    Private Sub Timer_Progress_Tick(sender As Object, e As EventArgs) Handles Timer_Progress.Tick
        If Not PageLoaded Then Exit Sub
        Timer_Progress.Stop()
        PageLoaded = False
        Images.Cursor = Cursors.Default
        ' DisplayPicture holds the full-screen button and the item settings back while the page loads.
        Images.Button_DisplayPage.Enabled = True
        Exploitation.Enabled = True
        If FileToPlay <> Nothing Then
            PlayStarted = True
            If IsLimited Then Images.StartSoundPlayer2(FileToPlay) Else Images.StartSoundPlayer(FileToPlay)
            FileToPlay = Nothing
        End If
    End Sub

    Private Sub WebTool_FormClosing(sender As Object, e As FormClosingEventArgs) Handles Me.FormClosing
        Timer_Progress.Stop()
        ' Without AllowClose the window is only hidden, so the browser is kept for the next page.
        If Not AllowClose And e.CloseReason = CloseReason.UserClosing Then
            e.Cancel = True
            Hide()
        End If
    End Sub

End Class
