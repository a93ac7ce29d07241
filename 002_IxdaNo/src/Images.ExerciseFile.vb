' Loads an exercise text file into the shared Pdetails table and the numbered field groups, lets
' items be reordered by dragging, and writes the table back to the same file. LoadFile splits the
' file into lines, reads settings from the header lines and one nine-column item row per line
' after the ninth, shows one group per item and moves the tool panel below the last group.
' MovePicture shifts Pdetails rows between DragNo and DropNo, refreshes the affected fields
' through Change_Field_Text, then calls SaveFile(0), which rebuilds the header plus every item
' row. The counter buttons share ThisTextBox, Increment and CounterValue with Timer_Counters, so
' holding a button repeats the step and a short click still steps once.
Imports System.IO

Partial Public Class Images
    Inherits Form

    ''' <summary>
    ''' The counter text box the current button press is changing, set on MouseDown and read by
    ''' ChangeCounter and EndChangeCounter.
    ''' </summary>
    Private ThisTextBox As TextBox
    ''' <summary>
    ''' Counter text captured on MouseDown; EndChangeCounter compares it with the current text to
    ''' tell whether the timer has already stepped.
    ''' </summary>
    Private CounterValue As String
    ''' <summary>
    ''' Holds the fifth file line exactly as read, without trimming.
    ''' </summary>
    Private HoldAuthor As String
    ''' <summary>
    ''' Direction of the current press: True adds one, False subtracts one.
    ''' </summary>
    Private Increment As Boolean
    ''' <summary>
    ''' LeftDoor width captured in Images_Load.
    ''' </summary>
    Private ClosedDoorSize As Integer
    ''' <summary>
    ''' Reset to 0 each time the form loads.
    ''' </summary>
    Private Acounter As Byte

    Friend WithEvents PictureBox1 As PictureBox
    Friend WithEvents Shadow As Button
    Friend WithEvents Line_ToolRight As Button
    Friend WithEvents Timer_Counters As Timer
    Friend WithEvents Timer_Animation As Timer
    Friend WithEvents SoundPlayer2 As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents LightOn As Button
    Friend WithEvents LightOff As Button
    Friend WithEvents SoundPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Panel_RoundShape As Panel
    Friend WithEvents Speech As Button
    Friend WithEvents Button_Animation As Button
    Friend WithEvents LeftDoor As Button
    Friend WithEvents Limits As Button
    Friend WithEvents Line_ToolLeft As Button
    Friend WithEvents Group_Tools As Panel
    Friend WithEvents Tcounter As TextBox
    Friend WithEvents Dcounter As TextBox

    ''' <summary>
    ''' DragNo and DropNo are 1-based group numbers, while Pdetails rows are 0-based, so group n
    ''' shows row n - 1. The dragged row is copied to TempArray first, the rows in between are
    ''' shifted by one, and the saved row is written at DropNo - 1. Of the nine columns, only 0
    ''' (name) and 3 to 5 (times) are shown; the others are moved but not redisplayed. If DragNo
    ''' equals DropNo and is not 10, no branch runs and the file is only saved again.
    ''' </summary>
    Public Sub MovePicture()       'Used to rearrange the order of images

        Cursor.Current = Cursors.WaitCursor
        SuspendLayout()
        Dim TempArray(8) As String
        Dim Frame As Integer
        Dim Position As Integer

        For Frame = 0 To 8
            TempArray(Frame) = Pdetails(DragNo - 1, Frame)
        Next Frame

        ' Moving down, for example DragNo = 2 and DropNo = 4: rows 1 and 2 take rows 2 and 3, and
        ' row 3 takes row 4. The final pass then overwrites row 3 with the saved row, so row 4 is
        ' left as it was and the dragged item ends up in group 4.
        If DropNo > DragNo And DropNo <> 10 Then
            For Position = DragNo - 1 To DropNo - 1
                For Frame = 0 To 8
                    Pdetails(Position, Frame) = Pdetails(Position + 1, Frame)
                    If Frame = 0 Then
                        ' Column 0 is shown through RemovePrefix. Columns 3, 4 and 5 are shown as
                        ' minutes and seconds when they are numeric, or as raw text otherwise,
                        ' such as the "xxxx" marker that LoadFile also leaves unconverted.
                        Change_Field_Text(Position + 1, "nom", CType(RemovePrefix(Pdetails(Position + 1, Frame)), String))
                    ElseIf Frame = 3 Then
                        If IsNumeric(Pdetails(Position + 1, Frame)) Then
                            Change_Field_Text(Position + 1, "obs", SecondsToMinSec(CType(Pdetails(Position + 1, Frame), Double)))
                        Else
                            Change_Field_Text(Position + 1, "obs", Pdetails(Position + 1, Frame))
                        End If
                    ElseIf Frame = 4 Then
                        If IsNumeric(Pdetails(Position + 1, Frame)) Then
                            Change_Field_Text(Position + 1, "rec", SecondsToMinSec(CType(Pdetails(Position + 1, Frame), Double)))
                        Else
                            Change_Field_Text(Position + 1, "rec", Pdetails(Position + 1, Frame))
                        End If
                    ElseIf Frame = 5 Then
                        If IsNumeric(Pdetails(Position + 1, Frame)) Then
                            Change_Field_Text(Position + 1, "wri", SecondsToMinSec(CType(Pdetails(Position + 1, Frame), Double)))
                        Else
                            Change_Field_Text(Position + 1, "wri", Pdetails(Position + 1, Frame))
                        End If
                    End If
                Next Frame
            Next Position
            For Frame = 0 To 8
                Pdetails(DropNo - 1, Frame) = TempArray(Frame)
                If Frame = 0 Then
                    Change_Field_Text(DropNo, "nom", CType(RemovePrefix(TempArray(Frame)), String))
                ElseIf Frame = 3 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "obs", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "obs", TempArray(Frame))
                    End If
                ElseIf Frame = 4 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "rec", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "rec", TempArray(Frame))
                    End If
                ElseIf Frame = 5 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "wri", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "wri", TempArray(Frame))
                    End If
                End If
            Next Frame

        ElseIf DropNo < DragNo Then
            For Position = DragNo To DropNo + 1 Step -1
                For Frame = 0 To 8
                    Pdetails(Position - 1, Frame) = Pdetails(Position - 2, Frame)
                    If Frame = 0 Then
                        Change_Field_Text(Position, "nom", CType(RemovePrefix(Pdetails(Position - 2, Frame)), String))
                    ElseIf Frame = 3 Then
                        If IsNumeric(Pdetails(Position - 2, Frame)) Then
                            Change_Field_Text(Position, "obs", SecondsToMinSec(CType(Pdetails(Position - 2, Frame), Double)))
                        Else
                            Change_Field_Text(Position, "obs", Pdetails(Position - 2, Frame))
                        End If
                    ElseIf Frame = 4 Then
                        If IsNumeric(Pdetails(Position - 2, Frame)) Then
                            Change_Field_Text(Position, "rec", SecondsToMinSec(CType(Pdetails(Position - 2, Frame), Double)))
                        Else
                            Change_Field_Text(Position, "rec", Pdetails(Position - 2, Frame))
                        End If
                    ElseIf Frame = 5 Then
                        If IsNumeric(Pdetails(Position - 2, Frame)) Then
                            Change_Field_Text(Position, "wri", SecondsToMinSec(CType(Pdetails(Position - 2, Frame), Double)))
                        Else
                            Change_Field_Text(Position, "wri", Pdetails(Position - 2, Frame))
                        End If
                    End If
                Next Frame
            Next Position
            For Frame = 0 To 8
                Pdetails(DropNo - 1, Frame) = TempArray(Frame)
                If Frame = 0 Then
                    Change_Field_Text(DropNo, "nom", CType(RemovePrefix(TempArray(Frame)), String))
                ElseIf Frame = 3 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "obs", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "obs", TempArray(Frame))
                    End If
                ElseIf Frame = 4 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "rec", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "rec", TempArray(Frame))
                    End If
                ElseIf Frame = 5 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "wri", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "wri", TempArray(Frame))
                    End If
                End If
            Next Frame

        ElseIf DropNo = 10 Then
            For Position = DragNo - 1 To DropNo - 2
                For Frame = 0 To 8
                    Pdetails(Position, Frame) = Pdetails(Position + 1, Frame)
                    If Frame = 0 Then
                        Change_Field_Text(Position + 1, "nom", CType(RemovePrefix(Pdetails(Position + 1, Frame)), String))
                    ElseIf Frame = 3 Then
                        If IsNumeric(Pdetails(Position + 1, Frame)) Then
                            Change_Field_Text(Position + 1, "obs", SecondsToMinSec(CType(Pdetails(Position + 1, Frame), Double)))
                        Else
                            Change_Field_Text(Position + 1, "obs", Pdetails(Position + 1, Frame))
                        End If
                    ElseIf Frame = 4 Then
                        If IsNumeric(Pdetails(Position + 1, Frame)) Then
                            Change_Field_Text(Position + 1, "rec", SecondsToMinSec(CType(Pdetails(Position + 1, Frame), Double)))
                        Else
                            Change_Field_Text(Position + 1, "rec", Pdetails(Position + 1, Frame))
                        End If
                    ElseIf Frame = 5 Then
                        If IsNumeric(Pdetails(Position + 1, Frame)) Then
                            Change_Field_Text(Position + 1, "wri", SecondsToMinSec(CType(Pdetails(Position + 1, Frame), Double)))
                        Else
                            Change_Field_Text(Position + 1, "wri", Pdetails(Position + 1, Frame))
                        End If
                    End If
                Next Frame
            Next Position

            For Frame = 0 To 8
                Pdetails(DropNo - 1, Frame) = TempArray(Frame)
                If Frame = 0 Then
                    Change_Field_Text(DropNo, "nom", CType(RemovePrefix(TempArray(Frame)), String))
                ElseIf Frame = 3 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "obs", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "obs", TempArray(Frame))
                    End If
                ElseIf Frame = 4 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "rec", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "rec", TempArray(Frame))
                    End If
                ElseIf Frame = 5 Then
                    If IsNumeric(TempArray(Frame)) Then
                        Change_Field_Text(DropNo, "wri", SecondsToMinSec(CType(TempArray(Frame), Double)))
                    Else
                        Change_Field_Text(DropNo, "wri", TempArray(Frame))
                    End If
                End If
            Next Frame
        End If
        ResumeLayout()
        ' The reordered table is written to disk straight away, with no follow-up action.
        SaveFile(0)
    End Sub

    ''' <summary>
    ''' Looks only at direct children of the form named "Group" plus the number. If no such control
    ''' exists, Tools(0) throws.
    ''' </summary>
    Sub Hide_Group(ByVal ending As Integer)

        Dim MyTools As String = "Group" & ending.ToString
        Dim Tools() As Control = Controls.Find(MyTools, False)
        Tools(0).Visible = False
    End Sub

    Sub Show_Group(ByVal ending As Integer)

        Dim MyTools As String = "Group" & ending.ToString
        Dim Tools() As Control = Controls.Find(MyTools, False)
        Tools(0).Visible = True
    End Sub

    ''' <summary>
    ''' A positive ending is the number of items shown. The tool panel is placed under the bottom of
    ''' that group, and both guide lines grow with it, the right one slightly longer. Zero means an
    ''' empty exercise: the picture, the shadow, Buttons2 and all ten groups are hidden, and the
    ''' panel goes to a fixed scaled top.
    ''' </summary>
    Sub Position_Tools(ByVal ending As Integer)

        If ending > 0 Then
            Dim MyTools As String = "Group" & ending.ToString
            Dim Tools() As Control = Controls.Find(MyTools, False)
            Dim TempTop As Integer = Tools(0).Bottom
            Group_Tools.Top = TempTop
            Line_ToolLeft.Height = TempTop + ScaleUp(80, True) - ScaleUp(102, True)
            Line_ToolRight.Height = TempTop + ScaleUp(90, True) - ScaleUp(102, True)
        Else
            SuspendLayout()
            PictureBox1.Visible = False
            Shadow.Visible = False
            Buttons2.Visible = False
            Group_Tools.Top = ScaleUp(92, True)
            Line_ToolLeft.Height = ScaleUp(72, True)
            Line_ToolRight.Height = ScaleUp(72, True)
            For lp = 1 To 10
                Hide_Group(lp)
            Next lp
            ResumeLayout()
        End If
    End Sub

''' <summary>
''' Each MouseDown records the target box, its starting text and the direction, then starts the
''' repeat timer. The Dcounter buttons change Previews, and the Tcounter buttons change Attempts.
''' </summary>
Private Sub Button_CounterUp_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterUp.MouseDown
    CounterValue = Dcounter.Text
    ThisTextBox = Dcounter
    Increment = True
    Timer_Counters.Enabled = True
End Sub

Private Sub Button_CounterUp_MouseUp(sender As Object, e As MouseEventArgs) Handles Button_CounterUp.MouseUp
    EndChangeCounter()
End Sub

Private Sub Button_CounterUp2_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterUp2.MouseDown
    CounterValue = Tcounter.Text
    ThisTextBox = Tcounter
    Increment = True
    Timer_Counters.Enabled = True
End Sub

Private Sub Button_CounterUp2_MouseUp(sender As Object, e As MouseEventArgs) Handles Button_CounterUp2.MouseUp
    EndChangeCounter()
End Sub

Private Sub Button_CounterDown_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterDown.MouseDown
    CounterValue = Dcounter.Text
    ThisTextBox = Dcounter
    Increment = False
    Timer_Counters.Enabled = True
End Sub

Private Sub Button_CounterDown_MouseUp(sender As Object, e As MouseEventArgs) Handles Button_CounterDown.MouseUp
    EndChangeCounter()
End Sub

Private Sub Button_CounterDown2_MouseDown(sender As Object, e As MouseEventArgs) Handles Button_CounterDown2.MouseDown
    CounterValue = Tcounter.Text
    ThisTextBox = Tcounter
    Increment = False
    Timer_Counters.Enabled = True
End Sub

Private Sub Button_CounterDown2_MouseUp(sender As Object, e As MouseEventArgs) Handles Button_CounterDown2.MouseUp
    EndChangeCounter()
End Sub

''' <summary>
''' Splitting on both CR and LF with RemoveEmptyEntries drops blank lines, so a blank line in the
''' file shifts every later line index. Total is the line count minus the nine header lines; for
''' example, 14 lines give 5 items, and groups 1 to 5 are shown. A file with fewer than nine
''' non-empty lines makes CByte throw.
''' </summary>
Sub LoadFile(ByVal ContentsOfFile As String)

    Buttons2.Visible = True
    Dim ConfigArrayZ() As String
    Dim AnArray() As String
    Dim ChangeSpeed As String = Nothing
    Dim AString As String
    Dim Line As Integer
    Dim Change As Integer
    Dim Position As Integer = -1

    ConfigArrayZ = ContentsOfFile.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
    NewFileName = Nothing
    Total = CByte(ConfigArrayZ.Length - 1 - 8)

    For Change = 1 To Total     'The track group holds up to 10 images. If less than 10 show only that number 
        Show_Group(Change)
    Next Change

    Position_Tools(Total)

    For Line = 0 To ConfigArrayZ.Length - 1
        ChangeSpeed = ConfigArrayZ(Line)
        AnArray = ChangeSpeed.Split(","c)

        If Line = 0 Then
            Dim StrLength As Integer = ChangeSpeed.Length - 1
            Dim StartIndex As Integer = 0
            Dim TheLanguage As String

            ' The language code is the text after the last space on the first line; for example,
            ' "type fr" gives "fr". A first line with no space drives the index below zero and
            ' throws.
            Do Until (ChangeSpeed.Chars(StrLength) = " ") 'Line 1 is file type and language
                StartIndex = StartIndex + 1
                StrLength = StrLength - 1
            Loop
            TheLanguage = ChangeSpeed.Substring(StrLength + 1, StartIndex)
            ' UseLanguage is set only when the file's code matches the current language and
            ' LanguageIsOnList agrees. Images_FormClosed clears it again.
            If TheLanguage = language And LanguageIsOnList() = True Then
                UseLanguage = True
            Else
                UseLanguage = False
            End If
        End If
        If Line = 3 Then                      'Line 4 is exercise name
            ExName = ChangeSpeed.TrimStart()
            ' The exercise folder that SaveFile later searches for the file to rewrite.
            FilesHome = saverep & language & "\teachers\" & teacher & "\" & ExName & "\"
            Text = "Médiacours - " & ExName
        End If
        If Line = 4 Then
            HoldAuthor = ChangeSpeed          'Line 5 is Author - may be used to credit a translation
        End If
        ' A single value such as "3" gives Attempts 3 and R2L 0. "3,1" gives Attempts 3 and R2L 1.
        If Line = 5 Then                      'Line 6 is attempts and Reverse 2 Left Language
            If AnArray.Length = 1 Then
                Attempts = CByte(ChangeSpeed.Trim())
                R2L = 0
            Else
                Attempts = CByte(AnArray(0).Trim())
                R2L = CByte(AnArray(1).Trim())
            End If
            Tcounter.Text = Attempts
        End If
        If Line = 6 Then
            Previews = CByte(ChangeSpeed.Trim())  'Line 7 is number of previews
            Dcounter.Text = Previews
        End If
        If Line = 7 Then                      'Line 8 is the type of divine method
            Dtype = CByte(ChangeSpeed.Trim())
            ' A stored type of 0 is treated as type 1.
            If Dtype = 0 Then Dtype = 1
        End If
        ' The ninth line (index 8) is skipped. Each following line fills the next Pdetails row and
        ' must hold at least nine comma-separated fields, or AnArray(Frame) throws.
        If Line > 8 Then                      'Everything after text line is program info
            Position = Position + 1

            For Frame As Integer = 0 To 8
                ' Read as (Frame > 0 And Frame < 3) Or Frame > 5, so columns 1, 2, 6, 7 and 8 go
                ' through restoreCRLF, reversing the removeCRLF applied by SaveFile.
                If Frame > 0 And Frame < 3 Or Frame > 5 Then
                    If Not AnArray(Frame) = Nothing Then
                        AString = restoreCRLF(AnArray(Frame))
                    Else
                        AString = Nothing
                    End If
                Else
                    AString = AnArray(Frame)
                End If

                ' The raw seconds are stored before the display conversion, so Pdetails and the
                ' saved file keep seconds while the fields show minutes and seconds.
                Pdetails(Position, Frame) = AString
                If Frame > 2 And Frame < 6 Then
                    If Not AString = "xxxx" And Not AString = Nothing Then
                        AString = SecondsToMinSec(CType(AString, Double))
                    End If
                End If
                If Frame = 0 Then Change_Field_Text(Position + 1, "nom", AString)
                If Frame = 3 Then Change_Field_Text(Position + 1, "obs", AString)
                If Frame = 4 Then Change_Field_Text(Position + 1, "rec", AString)
                If Frame = 5 Then Change_Field_Text(Position + 1, "wri", AString)
            Next Frame
        End If
    Next Line

    ' Removes a Thumbs.db from the exercise folder; any failure to change its attributes or delete
    ' it is ignored.
    If File.Exists(FilesHome & "Thumbs.db") Then
        Try
            File.SetAttributes(FilesHome & "Thumbs.db", FileAttributes.Normal)
            File.Delete(FilesHome & "Thumbs.db")
        Catch ex As Exception

        End Try
    End If

    ' Images_Load sees IsImages set, skips its own SetButtons call and clears the flag.
    IsImages = True
    SetButtons()
    Text = "Médiacours - " & ExName
    Timer_Animation.Stop()
    Button_Animation.Hide()
    Speech.Hide()
    Timer_HideDoor.Start()
    Cursor = Cursors.Default
    HoldEx = Nothing
End Sub

    ''' <summary>
    ''' Returns whatever CheckInternetIsAvailable yields for the name with ".2.php" appended. Only
    ''' when that is Nothing does it fall back to CreateCode.
    ''' </summary>
    Public Async Function CheckCode(ByVal MyCode As String, ByVal MyName As String) As Task(Of String)

        Dim result As String

        result = Await CheckInternetIsAvailable(MyName & ".2.php")

        If result IsNot Nothing Then
            Return result
        Else
            Return Await CreateCode(MyName)
        End If
    End Function

    Private Async Function CreateCode(ByVal MyName As String, Optional ByVal Purchaser As String = Nothing) As Task(Of String)
        'Chop the author's name into random length chunks and encrypt and extract a separate array for each then reassemble and push - Purchaser is in clear

        Dim Code As String
        Dim Num As Single
        Dim Author As String
        Dim Length As Integer
        Dim Position As Integer
        Dim part As String
        Dim total As Integer
        Dim AuthorArr As Object
        Dim anArr As Array
        Dim LenArr As Object
        Dim JoinArr As Object
        Dim ReturnedCode As String   'returns the activation code from server

    AuthorArr = Nothing
    LenArr = Nothing
    part = Nothing
    total = 0
    JoinArr = Nothing

    Position = 0
    Do Until total = 0
    Length = Int(Rnd() * 7) + 2  'from 2 to 8 characters
    If Position + Length > MyName.Length Then total = MyName.Length - Position
    part = MyName.Substring(Position, total)

    Position = Position + total
    total = 0
    anArr = part.Split()
    For Num = 0 To anArr.Length - 2
    JoinArr = JoinArr.Append(JoinArr, "14576$#")
    Next
    AuthorArr = AuthorArr.Append(AuthorArr, JoinArr.First)
    LenArr = LenArr.Append(LenArr, part.Length)
    JoinArr = Nothing
    Loop

    'AuthorArr now has imploded string where spaces have been replaced with "14576$#"
    Dim LenArray(LenArr.Length - 1) As String
    For Num = LenArr.GetLowerBound(0) To LenArr.GetUpperBound(0)
    Length = LenArr.GetValue(Num)
    LenArray(Num) = CStr(Length)
    ' Each chunk is prefixed with its length padded to two digits; for example, a 5-character
    ' chunk gets "05".
    If Length < 10 Then AuthorArr.SetValue("0" & CStr(Length) & AuthorArr(Num), Num) Else AuthorArr.SetValue(CStr(Length) & AuthorArr(Num), Num)
    Next
    Author = String.Join("|15261$#|", AuthorArr)
    'Encrypt the author string
    Author = EncrypString(Code & ":" & Author)

    Dim MyQuery As String
    MyQuery = "nam=" & MyName + "&ides=" & OsName + "&cod=" & Author + "&purchaser=" & Purchaser

    ReturnedCode = HTTPPost("https://licensing.example/plus/createcode.php", MyQuery)
    ' A Nothing reply from HTTPPost is passed on as Nothing to the caller.
    If ReturnedCode Is Nothing Then Return Nothing
    Return ReturnedCode     'should send "code ::: pass phrase"
    End Function

Public Async Sub SaveFile(ByVal NextAction As Byte)
'NextAction is 0 to save only, 1 to Save and start animation, 
'2 - Save and change to Write Answers, 3 - Save and load next screen, 4 - Save and change to divine audio, 5 - Save and change to transcription
Const after As Byte = 10  'Default position line
' This local Text shadows the form's Text property, so building the file content never changes the
' window caption.
Dim Text As String
Dim strLine As String   'the array contains all the lines ending in CRLF
Dim tempLine As String
Dim Position As Byte
Dim Total As Byte      'the number of GroupButtons used by the current exercise
Dim ExIndex As Integer
Dim Ex As String

    ' The exercise file that Module1.OpenExercise and LoadFile read: nine header lines, then one
    ' line per item.
    NewFileName = FileInDirectory(FilesHome)
    ' This local Total takes the form's Total, so only the items loaded are written.
    Total = Me.Total
    Dim fileReader As String = File.ReadAllText(NewFileName)

    Text = Nothing
    For Position = 1 To after - 1
        strLine = ReadLine(leftOf("Line", Position), fileReader)
        'So the settings hold their value immediately without saving the file
        If Position = 6 Then strLine = Attempts & "," & R2L
        If Position = 7 Then strLine = Previews          'Previews
        If Position = 8 Then strLine = Dtype            'The divine type
        Text = Text & strLine & vbCrLf
    Next Position
    For Position = 0 To Total - 1
        ' Nine comma-separated columns; the free texts of columns 1, 2 and 6 to 8 go through
        ' removeCRLF, which LoadFile's restoreCRLF undoes.
        Text = Text & String.Join(",", {Pdetails(Position, 0), removeCRLF(Pdetails(Position, 1)), removeCRLF(Pdetails(Position, 2)), Pdetails(Position, 3), Pdetails(Position, 4), Pdetails(Position, 5), removeCRLF(Pdetails(Position, 6)), removeCRLF(Pdetails(Position, 7)), removeCRLF(Pdetails(Position, 8))}) & vbCrLf
    Next Position

    ' Replaces the whole file with the rebuilt text; exercise files are kept read-only.
    File.SetAttributes(NewFileName, FileAttributes.Normal)
    File.WriteAllText(NewFileName, Text)
    File.SetAttributes(NewFileName, FileAttributes.ReadOnly)

    'Update the control panel if props need to change
    Select Case NextAction
        Case 0
            'Save only
        Case 1
            Timer_Animation.Stop()
            Timer_Animation.Enabled = False
            Button_Animation_Click()
        Case 2
            loadTranscribe()                     'loads the writing practice window
        ' Actions 3 and 5 both open the summary window.
        Case 3, 5
            loadSummary()                      'loads the end summary window
        Case 4
            loadAudio()                      'loads the audio practice
    End Select
End Sub

Sub Show_Limits()
    Limits.Visible = True
End Sub

Sub Hide_Limits()
    Limits.Visible = False
End Sub

Private Sub Images_FormClosed(ByVal sender As System.Object, ByVal e As FormClosedEventArgs) Handles Me.FormClosed
    UseLanguage = False
End Sub

''' <summary>
''' Stops both players by clearing their URLs and closes the helper windows. Start is closed too,
''' unless Transitioning is set.
''' </summary>
Private Sub Images_FormClosing(ByVal sender As Object, ByVal e As FormClosingEventArgs) Handles Me.FormClosing
    SoundPlayer.URL = Nothing
    SoundPlayer2.URL = Nothing
    If LangTool.Visible Then LangTool.Close()
    If WebTool.Visible Then WebTool.Close()
    If Not Transitioning Then Start.Close()
End Sub

''' <summary>
''' Escape returns to the start screen through ResetToStart.
''' </summary>
Private Sub Images_KeyDown(ByVal sender As Object, ByVal e As KeyEventArgs) Handles Me.KeyDown
    If e.KeyCode = Keys.Escape Then ResetToStart()
End Sub

Private Sub Images_Load(ByVal sender As Object, ByVal e As EventArgs) Handles MyBase.Load
Dim NewPoint As Point

    NewPoint = New Point(TheLeft, TheTop)
    Location = NewPoint
    LightOn.Width = LightOn.Height
    LightOff.Width = LightOff.Height

    ' On a primary screen shorter than 770 pixels, the form height is reduced to 735.
    If Screen.PrimaryScreen.Bounds.Height < 770 Then Height = 735
    ' For a new exercise, loading is handed to Timer_LoadExercise instead of being done here.
    If NewExercise Then Timer_LoadExercise.Start()
    Panel_Backdrop.Top = ScaleUp(12, True)
    ClosedDoorSize = LeftDoor.Width
    SoundPlayer.Left = ScaleUp(31, False)
    SoundPlayer.Top = ScaleUp(116, True)
    SoundPlayer.Width = ScaleUp(229, False)
    SoundPlayer.Height = ScaleUp(45, True)

    If LastWindowState = 1 Then WindowState = FormWindowState.Maximized Else WindowState = FormWindowState.Normal
    If Not IsImages Then SetButtons() Else IsImages = False
    Acounter = 0
    ' Copies the size and position of the Start form's round panel so both forms match.
    Panel_RoundShape.Width = Start.Panel_RoundShape.Width
    Panel_RoundShape.Height = Start.Panel_RoundShape.Height
    Panel_RoundShape.Left = Start.Panel_RoundShape.Left
    Panel_RoundShape.Top = Start.Panel_RoundShape.Top
    WebTool.Close()
End Sub

    ''' <summary>
    ''' Val reads the leading number of the text, so an empty box counts as 0 and a first increment
    ''' gives 1. Only results from 1 to 10 are accepted: 10 + 1 = 11 and 1 - 1 = 0 are rejected, and
    ''' the box and setting stay unchanged.
    ''' </summary>
    Private Sub ChangeCounter()
        Dim DigitVal As Integer
        DigitVal = CInt(Val(ThisTextBox.Text))
        If Increment Then DigitVal = DigitVal + 1 Else DigitVal = DigitVal - 1
        If DigitVal > 0 And DigitVal < 11 Then
            ThisTextBox.Text = DigitVal.ToString
            If ThisTextBox.Name = "Dcounter" Then Previews = CByte(DigitVal) Else Attempts = CByte(DigitVal)
        End If
    End Sub

    ''' <summary>
    ''' If the text still equals the value seen on MouseDown, the timer never stepped, as in a click
    ''' shorter than one tick, so one step is applied here. At a limit, that extra step is rejected
    ''' by ChangeCounter.
    ''' </summary>
    Private Sub EndChangeCounter()
        Timer_Counters.Enabled = False
        If CounterValue = ThisTextBox.Text Then ChangeCounter()
    End Sub

    ''' <summary>
    ''' Repeats one step per tick for as long as the button stays pressed.
    ''' </summary>
    Private Sub Timer_Counters_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Counters.Tick
        ChangeCounter()
    End Sub
End Class
