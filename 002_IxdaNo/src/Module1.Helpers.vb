Partial Public Module Module1

    ' Shared helpers of IxdaNo and ObriBex (ObriBex reaches them through its reference to IxdaNo).

    ' The fixed TripleDES vector of psEncrypt and psDecrypt (moved here with them from SetupMDC).
    Private lbtVector() As Byte = {&HF0, &H3, &H2D, &H1D, 0, &H4C, &HAD, &H3B}

    ' The random source of RandomNumber, made once so that quick calls differ.
    Private Randomizer As New Random()

#Region "Dialogs"

    ''' <summary>
    ''' Shows Msg in a modal box with up to three buttons and returns the caption of the button
    ''' that was clicked, exactly as it was passed (with its "&amp;"), or "Cancel" when the box is
    ''' closed. With no caption at all the box has one "&amp;OK" button. With Check the box offers
    ''' "Don't show this again"; when it is ticked, ";" follows the caption. Mode 2 keeps the box
    ''' above every other window (used while a window of another program is open).
    ''' </summary>
    Public Function ShowRequest(ByVal Msg As String, Optional ByVal B1 As String = "&OK", Optional ByVal B2 As String = "",
                                Optional ByVal B3 As String = "", Optional ByVal Check As Boolean = False,
                                Optional ByVal Mode As Integer = 0) As String
        Using Box As New RequestBox
            Box.SetUp(Msg, B1, B2, B3, Check)
            Box.TopMost = (Mode = 2)
            ShowBox(Box)
            Return Box.Reply
        End Using
    End Function

    ''' <summary>
    ''' Asks for a line of text in a modal box. Returns the text as typed, or
    ''' "Cancel" when the box is cancelled or closed. CancelText is the caption of the cancel
    ''' button, DefaultText the text offered at the start, and IsPassword hides what is typed.
    ''' Every caller passes False as Flag4.
    ''' </summary>
    Public Function ShowAsk(ByVal Prompt As String, Optional ByVal CancelText As String = "", Optional ByVal DefaultText As String = "",
                            Optional ByVal Flag4 As Boolean = False, Optional ByVal IsPassword As Boolean = False) As String
        Using Box As New AskBox
            Box.SetUp(Prompt, CancelText, DefaultText, IsPassword)
            ShowBox(Box)
            Return Box.Reply
        End Using
    End Function

    ' Shows a dialog box modally over the active form, or centred on the screen when there is none
    ' or the box stays on top (ShowRequest's mode 2).
    Private Sub ShowBox(ByVal Box As Form)
        If Not Box.TopMost AndAlso Form.ActiveForm IsNot Nothing AndAlso Not Form.ActiveForm.InvokeRequired Then
            Box.ShowDialog(Form.ActiveForm)
        Else
            Box.StartPosition = FormStartPosition.CenterScreen
            Box.ShowDialog()
        End If
    End Sub

    ''' <summary>
    ''' The section of a help text for the user's language: the text holds five "§" sections, French,
    ''' English, Italian, Spanish and German; any other language reads the English one.
    ''' </summary>
    Public Function HelpSection(ByVal Sections As String) As String
        Dim Parts() As String = Sections.Split("§"c)
        If DefaultLanguage = "FRANÇAIS" Then
            Return Parts(0)
        ElseIf DefaultLanguage = "ITALIANO" Then
            Return Parts(2)
        ElseIf DefaultLanguage = "ESPAÑOL" Then
            Return Parts(3)
        ElseIf DefaultLanguage = "DEUTSCH" Then
            Return Parts(4)
        Else
            Return Parts(1)
        End If
    End Function

    ''' <summary>
    ''' A wait cursor for as long as the object lives (Using New HourGlass() ... End Using).
    ''' </summary>
    Public Class HourGlass
        Implements IDisposable

        Public Sub New()
            Application.UseWaitCursor = True
            Cursor.Current = Cursors.WaitCursor
        End Sub

        Public Sub Dispose() Implements IDisposable.Dispose
            Application.UseWaitCursor = False
            Cursor.Current = Cursors.Default
        End Sub
    End Class

    ''' <summary>
    ''' Brings the form with this window handle to the front and gives it the focus (in managed
    ''' code: user32 is not there under Mono). False when the handle is not a form of this program.
    ''' </summary>
    Public Function SetForegroundWindow(ByVal hWnd As IntPtr) As Boolean
        Dim TheForm As Form = TryCast(Control.FromHandle(hWnd), Form)
        If TheForm Is Nothing Then Return False
        If TheForm.WindowState = FormWindowState.Minimized Then TheForm.WindowState = FormWindowState.Normal
        TheForm.BringToFront()
        TheForm.Activate()
        Return True
    End Function

#End Region

#Region "Files"

    ''' <summary>
    ''' The whole text of a file, or "" when the file is missing or cannot be read. Every caller
    ''' passes False as Flag or leaves it out.
    ''' </summary>
    Public Function ReadThisFile(ByVal FilePath As String, Optional ByVal Flag As Boolean = False) As String
        Try
            If Not IO.File.Exists(FilePath) Then Return ""
            Return IO.File.ReadAllText(FilePath)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' Writes Content as the whole file (Append True adds it at the end instead). Returns 1 when
    ''' the file was written and 0 when it could not be (a read-only file, a missing folder...).
    ''' </summary>
    Public Function WriteThisFile(ByVal FilePath As String, ByVal Content As String, Optional ByVal Append As Boolean = False) As Byte
        Try
            If Append Then
                IO.File.AppendAllText(FilePath, Content)
            Else
                IO.File.WriteAllText(FilePath, Content)
            End If
            Return 1
        Catch ex As Exception
            Return 0
        End Try
    End Function

    ''' <summary>
    ''' The exercise file (.jrd) in an exercise folder, or "" when the folder holds none.
    ''' </summary>
    Public Function FileInDirectory(ByVal Folder As String) As String
        Try
            If Not IO.Directory.Exists(Folder) Then Return ""
            Dim Found() As String = IO.Directory.GetFiles(Folder, "*.jrd")
            If Found.Length = 0 Then Return ""
            Return Found(0)
        Catch ex As Exception
            Return ""
        End Try
    End Function

    ''' <summary>
    ''' A folder name for Folder. A name that is free comes back as it is, unless AskAnyway is set
    ''' (a rename); while the name is taken the user is asked for another one, with the first free
    ''' "Name (2)", "Name (3)"... offered. Returns "Cancel" when the user cancels.
    ''' </summary>
    Public Function NewName(ByVal Folder As String, ByVal Name As String, ByVal AskAnyway As Boolean) As String
        Dim TheFolder As String = Folder.TrimEnd("\"c)
        Dim TheName As String = Name.Trim
        Dim Asked As Boolean = False
        Do
            Dim Taken As Boolean = IO.Directory.Exists(TheFolder & "\" & TheName)
            If TheName <> "" AndAlso Not Taken AndAlso (Asked OrElse Not AskAnyway) Then Return TheName
            Dim Prompt, Proposal As String
            If Taken Then
                Prompt = GetText(602, 1, False).Replace("$", TheName)
                Dim n As Integer = 2
                Do While IO.Directory.Exists(TheFolder & "\" & TheName & " (" & n & ")")
                    n += 1
                Loop
                Proposal = TheName & " (" & n & ")"
            Else
                Prompt = GetText(378, 0, False)
                Proposal = TheName
            End If
            Dim Answer As String = ShowAsk(Prompt, GetText(334, 0, False), Proposal, False, False)
            If Answer = Nothing OrElse Answer = "Cancel" Then Return "Cancel"
            TheName = Answer.Trim
            Asked = True
        Loop
    End Function

#End Region

#Region "Layout"

    ''' <summary>
    ''' A size or position drawn for the 1024 x 768 layout, scaled to the screen in use: by ScaleH
    ''' when IsHeight is set, by ScaleW otherwise.
    ''' </summary>
    Public Function ScaleUp(ByVal Value As Double, Optional ByVal IsHeight As Boolean = False) As Integer
        If IsHeight Then
            Return CInt(Value * ScaleH)
        Else
            Return CInt(Value * ScaleW)
        End If
    End Function

#End Region

#Region "Encryption"

    Public Function psDecrypt(ByVal sQueryString As String, Optional ByVal lscryptoKey As String = "CRYPTO_KEY_PLACEHOLDER") As String
        Dim lcOutput As String
        Dim laInputText() As Byte
        Dim lmsTripleDes As Security.Cryptography.TripleDESCryptoServiceProvider
        Dim lmsMD5 As Security.Cryptography.MD5CryptoServiceProvider
        lmsTripleDes = New Security.Cryptography.TripleDESCryptoServiceProvider
        lmsMD5 = New Security.Cryptography.MD5CryptoServiceProvider
        Try
            laInputText = Convert.FromBase64String(sQueryString)
            ' The key is the MD5 of the UTF-16 key text, 16 bytes, which TripleDES accepts as a
            ' two-part key. Decryption and encryption must use the same key text and vector.
            lmsTripleDes.Key = lmsMD5.ComputeHash(System.Text.Encoding.Unicode.GetBytes(lscryptoKey))
            lmsTripleDes.IV = lbtVector
            lcOutput = System.Text.Encoding.Unicode.GetString(lmsTripleDes.CreateDecryptor.TransformFinalBlock(laInputText, 0, laInputText.Length))
        Catch ex As Exception
            ' Any failure, whether bad Base64, a wrong key or bad padding, returns "0", so a
            ' caller cannot tell a failure apart from a decrypted "0".
            lcOutput = "0"
        Finally
            lmsTripleDes.Clear()
            lmsMD5.Clear()
            lmsTripleDes = Nothing
            lmsMD5 = Nothing
        End Try
        Return lcOutput
    End Function
    Public Function psEncrypt(ByVal sInputVal As String, Optional ByVal lscryptoKey As String = "CRYPTO_KEY_PLACEHOLDER") As String
        Dim laOutputText() As Byte
        Dim lmsTripleDes As Security.Cryptography.TripleDESCryptoServiceProvider
        Dim lmsMD5 As Security.Cryptography.MD5CryptoServiceProvider
        lmsTripleDes = New Security.Cryptography.TripleDESCryptoServiceProvider
        lmsMD5 = New Security.Cryptography.MD5CryptoServiceProvider
        Try
            laOutputText = Text.Encoding.Unicode.GetBytes(sInputVal)
            ' This mirrors psDecrypt: UTF-16 text is encrypted and returned as Base64, and any
            ' error returns "0".
            lmsTripleDes.Key = lmsMD5.ComputeHash(Text.Encoding.Unicode.GetBytes(lscryptoKey))
            lmsTripleDes.IV = lbtVector
            sInputVal = Convert.ToBase64String(lmsTripleDes.CreateEncryptor.TransformFinalBlock(laOutputText, 0, laOutputText.Length))
            Return sInputVal
        Catch exCry As Security.Cryptography.CryptographicException
            Return "0"
        Catch exfrmt As FormatException
            Return "0"
        Catch ex As Exception
            Return "0"
        Finally
            lmsTripleDes.Clear()
            lmsMD5.Clear()
            lmsTripleDes = Nothing
            lmsMD5 = Nothing
        End Try
    End Function

#End Region

#Region "School years, names and lists"

    ''' <summary>
    ''' Sets CurrentYear for a school year that starts after StartMonth (1 to 12): "2024_25" from
    ''' the month after StartMonth of 2024 up to StartMonth of 2025. StartMonth 0 or less gives
    ''' the plain calendar year, "2025". Same rule as Start.GetCurrentYear, which reads the month
    ''' from month1.dat itself.
    ''' </summary>
    Public Sub GetCurrentYear(ByVal StartMonth As Integer)
        Dim thisYear As Integer = Date.Now.Year
        If StartMonth > 0 Then
            If Date.Now.Month <= StartMonth Then thisYear -= 1
            CurrentYear = thisYear & "_" & ((thisYear + 1) Mod 100).ToString("00")
        Else
            CurrentYear = CStr(thisYear)
        End If
    End Sub

    ''' <summary>
    ''' The folder name of the school year before CurrentYear, in the same form: "2023_24" for
    ''' "2024_25", "2024" for "2025". Without a CurrentYear, the calendar year before this one.
    ''' </summary>
    Public Function GetLastYear() As String
        Dim ThisYear As Integer
        If CurrentYear <> Nothing AndAlso CurrentYear.Length >= 4 AndAlso Integer.TryParse(CurrentYear.Substring(0, 4), ThisYear) Then
            If CurrentYear.Contains("_") Then
                Return (ThisYear - 1) & "_" & (ThisYear Mod 100).ToString("00")
            End If
            Return CStr(ThisYear - 1)
        End If
        Return CStr(Date.Now.Year - 1)
    End Function

    ''' <summary>
    ''' Checks a name that becomes a folder (subject, teacher, exercise). Returns 1 when it can
    ''' be used. Otherwise it tells the user which characters are not allowed and returns 0 (ask
    ''' for another name) when the user clicks OK, or -1 (give up) when the user cancels.
    ''' </summary>
    Public Function CheckForbidden(ByVal Name As String) As Integer
        ' Windows forbids \ / : * ? " < > | in file names; ";" and "§" separate the fields of the
        ' program's own files (users.dat, exercise codes).
        Const Forbidden As String = "\/:*?""<>|;§"
        Dim TheName As String = If(Name, "").Trim
        Dim Bad As Boolean = TheName = "" OrElse TheName.EndsWith(".")
        For Each c As Char In TheName
            If Forbidden.IndexOf(c) >= 0 OrElse Char.IsControl(c) Then Bad = True
        Next
        If Not Bad Then Return 1
        Dim Reply As String = ShowRequest(GetText(601, 1, False).Replace("$", String.Join(" ", Forbidden.ToCharArray)),
                                          "&OK", GetText(334, 0, False), "", False, 0)
        If Reply = "&OK" Then Return 0
        Return -1
    End Function

    ''' <summary>
    ''' True when Item is one of the lines of ListText.
    ''' </summary>
    Public Function InList(ByVal ListText As String, ByVal Item As String) As Boolean
        If ListText = Nothing Then Return False
        Return ListText.Split(New String() {vbCrLf, vbCr, vbLf}, StringSplitOptions.None).Contains(Item)
    End Function

    ''' <summary>
    ''' True when the subject in hand (language) is one of the languages the program speaks, so
    ''' that exercise instructions can be given in it.
    ''' </summary>
    Public Function LanguageIsOnList() As Boolean
        If language = Nothing Then Return False
        Return {"FRANÇAIS", "ENGLISH", "ITALIANO", "ESPAÑOL", "DEUTSCH"}.Contains(language.Trim.ToUpper)
    End Function

    ''' <summary>
    ''' A random whole number from MinValue up to MaxValue - 1.
    ''' </summary>
    Public Function RandomNumber(ByVal MaxValue As Integer, ByVal MinValue As Integer) As Integer
        Return Randomizer.Next(MinValue, MaxValue)
    End Function

    ''' <summary>
    ''' True when the text is a whole number ("12", not "1.5" or "abc").
    ''' </summary>
    Public Function IsWhole(ByVal Value As String) As Boolean
        If Not IsNumeric(Value) Then Return False
        Dim Number As Double = CDbl(Value)
        Return Number = Math.Floor(Number)
    End Function

    ''' <summary>
    ''' Seconds as minutes and seconds: 90 gives "1:30", 5 gives "0:05".
    ''' </summary>
    Public Function SecondsToMinSec(ByVal Seconds As Double) As String
        Dim Total As Integer = CInt(Math.Floor(Seconds))
        Return (Total \ 60) & ":" & (Total Mod 60).ToString("00")
    End Function

    ''' <summary>
    ''' Makes a free text fit on one line and in one comma-separated field of an exercise file:
    ''' line breaks become "¶" and commas "¤". restoreCRLF undoes it.
    ''' </summary>
    Public Function removeCRLF(ByVal TheText As String) As String
        If TheText = Nothing Then Return TheText
        Return TheText.Replace(vbCrLf, "¶").Replace(vbCr, "¶").Replace(vbLf, "¶").Replace(",", "¤")
    End Function

    ''' <summary>
    ''' The text as it was before removeCRLF: "¶" back to line breaks, "¤" back to commas.
    ''' </summary>
    Public Function restoreCRLF(ByVal TheText As String) As String
        If TheText = Nothing Then Return TheText
        Return TheText.Replace("¶", vbCrLf).Replace("¤", ",")
    End Function

#End Region

#Region "Sounds"

    ''' <summary>
    ''' Plays the sound of the Windows "Empty Recycle Bin" event after something was deleted: the
    ''' sound the user's sound scheme names, or the standard Windows Recycle.wav. Silent where
    ''' there is none.
    ''' </summary>
    Public Sub PlayBinned()
        Try
            Dim Sound As String = CStr(My.Computer.Registry.GetValue("HKEY_CURRENT_USER\AppEvents\Schemes\Apps\Explorer\EmptyRecycleBin\.Current", "", Nothing))
            If Sound = Nothing Then Sound = "%SystemRoot%\Media\Windows Recycle.wav"
            Sound = Environment.ExpandEnvironmentVariables(Sound)
            If IO.File.Exists(Sound) Then My.Computer.Audio.Play(Sound, AudioPlayMode.Background)
        Catch ex As Exception
            ' No sound device or no readable sound: the deletion itself is done.
        End Try
    End Sub

#End Region

End Module
