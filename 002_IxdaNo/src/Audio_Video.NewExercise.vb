' Handles the page calls and file work for a new audio or video exercise in the Audio_Video form.
' The async functions send exercise data to scripts in the embedded CefSharp browser and return
' the script results as text. New_Media resets the form and player for a new media file and stores
' ExName, MediaHome and HoldCode (exercise name, "|", code). Create_JRD reads that state, together
' with the trigger and object lists, writes the exercise's read-only .jrd text file, and then runs
' the follow-up step that its PathParam selects.
Imports System.ComponentModel
Imports System.IO
Imports System.IO.Compression
Imports System.Runtime.InteropServices
Imports System.Web
Imports CefSharp
Imports CefSharp.WinForms
Imports NAudio.Wave
Imports WMPLib
Imports System.Text

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Audio_Video
    Inherits System.Windows.Forms.Form

#Region "Async calls"

    ''' <summary>
    ''' Clears JSRes2, splits JSFile on "§" and sends parts 1 to 3 and the whole string to the
    ''' page's checkFile action, with School last. JSFile must have at least four parts, or the
    ''' indexing throws. Single quotes are escaped so that each value stays inside its quoted script
    ''' literal.
    ''' </summary>
    Private Async Function JSCheckIsFile(ByVal JSFile As String) As Task(Of String)
        JSRes2 = Nothing
        Dim InputData As String = JSFile
        Dim delimLIn As Char() = {"§"c}
        Dim SLIn As String()
        SLIn = InputData.Split(delimLIn)
        Dim E As String = SLIn(1).Trim().Replace("'", "\'")
        Dim Pa As String = SLIn(2).Trim().Replace("'", "\'")
        Dim St As String = SLIn(3).Trim().Replace("'", "\'")
        Dim FileArg As String = JSFile.Replace("'", "\'")

        ' The script result comes back as an Object and is converted to String on return.
        Dim res = Await Browser.EvaluateScriptAsync($"tbfunction_pgTBObjSet('sharedActions', 'checkFile', ['{E}','{Pa}','{St}','{FileArg}',null,'{School}'])")
        Return res.Result
    End Function

    ''' <summary>
    ''' Asks the page whether the access code of an exercise is valid; the answer is a number
    ''' (Module1.OpenExercise). The code must have at least four "§"-separated parts.
    ''' </summary>
    Public Async Function CheckCode(ByVal Code As String, ByVal ExName As String) As Task(Of String)
        Dim CodeParts() As String
        Dim Part1, Part2, Part3 As String
        Dim Response As JavascriptResponse

        ' Part 0 of the code is not sent. With fewer than four parts, the indexing below throws
        ' IndexOutOfRangeException.
        CodeParts = Code.Split("§"c)
        Part1 = CodeParts(1).Trim
        Part2 = CodeParts(2).Trim
        Part3 = CodeParts(3).Trim
        ' JavaScriptStringEncode escapes quotes, backslashes and control characters, so no value
        ' can close its single-quoted literal early.
        Response = Await Browser.EvaluateScriptAsync("checkEx('" & HttpUtility.JavaScriptStringEncode(Part1) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(Part2) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(Part3) & "','" &
                                                     HttpUtility.JavaScriptStringEncode(ExName) & "',null,'" &
                                                     HttpUtility.JavaScriptStringEncode(School) & "');")
        Return CStr(Response.Result)
    End Function

    ''' <summary>
    ''' Gets the exercise code for E from the page's getCode action and removes every space, CR and
    ''' LF from it, so "AB 12" followed by a line break becomes "AB12". P is not read.
    ''' </summary>
    Private Async Function CreateCode(ByVal E As String, ByVal P As String) As Task(Of String)
        Dim Code As String
        Dim EArg As String = E
        ' VB treats Nothing and "" as equal here, so quote escaping is skipped for both. An empty
        ' name is sent as ''.
        If EArg <> Nothing Then
            EArg = EArg.Replace("'", "\'")
        End If
        Dim res = Await Browser.EvaluateScriptAsync($"tbfunction_pgTBObjSet('sharedActions', 'getCode', ['{EArg}','{School}', null, null])")
        ' Concatenating with "" turns a Nothing result into an empty string, so the Replace calls
        ' below cannot fail on a missing result.
        Code = res.Result & ""
        Code = Code.Replace(" ", "")
        Code = Code.Replace(vbCr, "")
        Code = Code.Replace(vbLf, "")
        Return Code
    End Function

#End Region

    ''' <summary>
    ''' Prepares a new exercise: MediaFile is a web link, or the extension of the file that is
    ''' copied into the exercise folder as NewName plus that extension.
    ''' </summary>
    Private Sub PrepNewEx(ByVal NewName As String, ByVal MediaFile As String)
        ' New_Media takes its arguments in the reverse order.
        New_Media(MediaFile, NewName)
    End Sub

    ''' <summary>
    ''' Async Sub, so the caller continues at the first Await: everything above the CreateCode call
    ''' is done before PrepNewEx returns, and the rest runs once the page answers.
    ''' </summary>
    Private Async Sub New_Media(ByVal MediaFile As String, ByVal NewName As String)
        ' The new media has not played yet: its first playing tick gives the buttons back.
        AMPlayerRun = False
        WasVideo = IsVideo
        ExName = NewName
        HideAll(True)
        ShowButtonHide(False)
        ' A "//" in MediaFile marks a web link, which is used unchanged. Otherwise the path is
        ' built, for example FilesHome "C:\Ex\", NewName "Song" and MediaFile ".mp3" give
        ' "C:\Ex\Song.mp3".
        If InStr(MediaFile, "//") > 0 Then
            MediaHome = MediaFile
        Else
            MediaHome = FilesHome & NewName & MediaFile
        End If
        Marker.BringToFront()
        Button_ChangePos.BringToFront()
        R2L = 0
        Dim Code As String = Await CreateCode(ExName, Nothing)
        ' Create_JRD reuses this code when the part before "|" still equals ExName, and asks the
        ' page again otherwise.
        HoldCode = ExName & "|" & Code
        Me.Text = "Médiacours - " & ExName
        Dtype = 1
        Me.Update()
        ' The player gets the media only after the code has been fetched, so the code call comes
        ' first.
        MyPlayer.URL = MediaHome
        ExName = NewName
        TriggerTotal = 0
        StartPos = 0
        MediaLength = 0
        UseLanguage = False
        If IsVideo Then
            ExType = "video"
        Else
            ExType = "audio"
        End If
        ActionCode = 0
        Panel_Bottom_Section.Hide()
        Object_Base.Show()
        Panel_Bottom_Section.Top = ScaleUp(800, True)
        Timer_Animation.Enabled = False
        Button_Animation.Hide()
        Speech.Hide()
        Panel_Buttons_Top.Show()
        Panel_Buttons_Bottom.Show()
        Button_Animation.Top = ScaleUp(800, True)
        ' A YouTube video is shown in the browser panel at Left 13. In every other case the
        ' browser panel is moved off-screen to -600.
        If IsVideo Then
            Panel_RoundShape.Hide()
            VideoBase.Show()
            If Not IsYT Then
                Panel_Browser.Left = -600
                MyPlayer.Show()
            Else
                Panel_Browser.Left = 13
            End If
            Button_Shadow.Show()
        Else
            Panel_Browser.Left = -600
            Panel_RoundShape.Show()
            VideoBase.Hide()
            MyPlayer.Hide()
            Button_Shadow.Hide()
        End If
        Panel_YouTube.Hide()
        ExShadow.Hide()
        Label_Example.Hide()
        ' The volume is stored in CurrentVolume before the player is muted. CByte fits because the
        ' player's volume runs from 0 to 100.
        CurrentVolume = CByte(MyPlayer.settings.volume)
        MyPlayer.settings.volume = 0
        FrontDoor.Hide()
    End Sub

    ''' <summary>
    ''' Sets the sound files (*.mp3) of the exercise folder read-only, as the media file and the
    ''' exercise file are.
    ''' </summary>
    Private Sub MP3ReadOnly(ByVal Folder As String)
        ' GetFiles without a search option reads the top folder only. Or-ing keeps each file's
        ' other attributes while adding ReadOnly.
        For Each SoundFile As String In Directory.GetFiles(Folder, "*.mp3")
            File.SetAttributes(SoundFile, File.GetAttributes(SoundFile) Or FileAttributes.ReadOnly)
        Next
    End Sub

    ''' <summary>
    ''' Builds the .jrd text, one entry per line: properties at indexes 0 to 8, field marks at 9 to
    ''' 14, system variables at 15 to 22, "#Triggers" at 23, trigger lines from 24, then "#Objects"
    ''' and the object lines. It writes nothing unless ExName is set and Button_Help is hidden.
    ''' </summary>
    Private Async Sub Create_JRD(ByVal PathParam As Integer)
        If ExName <> Nothing And Not Button_Help.Visible Then
            ' Only a local media file can get file attributes. Web links are skipped.
            If InStr(MediaHome, "//") = 0 Then
                System.IO.File.SetAttributes(MediaHome, FileAttributes.ReadOnly)
            End If
            MP3ReadOnly(FilesHome)
            Dim Do1Count As Integer
            Dim Do2Count As Integer
            Dim a As Integer
            ' Numbers the triggers by their value in column 2. For values 4, 5, 4, the first
            ' trigger gets 1 in column 4, the second 1 in column 3 and the third 2 in column 4.
            For a = 1 To TriggerTotal
                If GetTrigger(a, 2) = 4 Then
                    Do1Count += 1
                    SetTrigger(a, 4, Do1Count)
                End If
                If GetTrigger(a, 2) = 5 Then
                    Do2Count += 1
                    SetTrigger(a, 3, Do2Count)
                End If
            Next
            ' Zero means the value was never set. Previews defaults to 2 and Attempts to 1.
            If Previews = 0 Then
                Previews = 2
            End If
            If Attempts = 0 Then
                Attempts = 1
            End If
            Dim ColTot As Byte
            ' Works out to 24 + TriggerTotal + object count, the index of the last line. For 3
            ' triggers and 2 objects that is 29: triggers at 24 to 26, "#Objects" at 27, objects
            ' at 28 and 29. Because ColTot is a Byte, a total above 255 raises OverflowException.
            ColTot = 26 + (TriggerTotal - 1) + (ObjectList.Items.Count - 1)
            Dim a1(ColTot) As String '26=text a-z
            Dim jrho As String = ""
            Dim Tmp As String
            Dim Ss As String
            ' Stretch is 1 only for the built-in player with stretchToFit on. YouTube always gets
            ' 0.
            If Not IsYT Then
                If Not MyPlayer.stretchToFit Then
                    Ss = "Stretch=0"
                Else
                    Ss = "Stretch=1"
                End If
            Else
                Ss = "Stretch=0"
            End If
            If UseLanguage Then
                a1(0) = "#NewFile Properties " & language & "_" & Ss
            Else
                a1(0) = "#NewFile Properties " & DefaultLanguage & "_" & Ss
            End If
            If IsVideo Then
                a1(1) = "video"
            Else
                a1(1) = "audio"
            End If
            a1(2) = ExName
            a1(3) = TotalLength
            ' A nonzero R2L is appended to Attempts, so Attempts 3 with R2L 1 gives "3,1".
            If R2L = 0 Then
                a1(4) = Attempts
            Else
                a1(4) = Attempts & "," & R2L
            End If
            a1(5) = Previews
            a1(6) = Dtype
            ' Web links are stored as they are. Local media is stored as a relative path,
            ' author\ExName\file name, where the author part is HoldAuthor or, when that is unset,
            ' DefaultLanguage and teacher joined by a comma.
            If InStr(MediaHome, "//") > 0 Then
                a1(7) = MediaHome
            Else
                If HoldAuthor = Nothing Then
                    a1(7) = DefaultLanguage & "," & teacher & "\" & ExName & "\" & Path.GetFileName(MediaHome)
                Else
                    a1(7) = HoldAuthor & "\" & ExName & "\" & Path.GetFileName(MediaHome)
                End If
            End If
            If HoldAuthor = Nothing Then
                a1(8) = DefaultLanguage & "," & teacher & "\" & ExName & "\"
            Else
                a1(8) = HoldAuthor & "\" & ExName & "\"
            End If

            a1(9) = "#Field Properties"
            Dim kk As Single
            Dim strkk As String
            ' MediaLength is divided by 1000 before being given to SecondsToMinSec, so it is taken
            ' as milliseconds. For example, 90500 gives 22.625 at a quarter, "22.6" after N1, and
            ' Fix truncates that to 22 seconds.
            kk = MediaLength * 0.25 / 1000
            strkk = kk.ToString("N1")
            strkk = SecondsToMinSec(Fix(strkk))
            a1(10) = strkk
            kk = MediaLength * 0.5 / 1000
            strkk = kk.ToString("N1")
            strkk = SecondsToMinSec(Fix(strkk))
            a1(11) = strkk
            kk = MediaLength * 0.75 / 1000
            strkk = kk.ToString("N1")
            strkk = SecondsToMinSec(Fix(strkk))
            a1(12) = strkk
            kk = MediaLength / 1000
            strkk = kk.ToString("N1")
            strkk = SecondsToMinSec(Fix(strkk))
            a1(13) = strkk
            ' Unlike the four marks above, the raw length is written here without conversion.
            a1(14) = MediaLength
            a1(15) = "#System Variables"

            ' HoldCode must hold a "|" by now, as New_Media leaves it. The code is reused only
            ' when it was made for the same ExName.
            Dim Sh() As String = HoldCode.Split("|"c)
            If Sh(0).Trim() = ExName Then
                jrho = Sh(1).Trim()
            Else
                Dim q = Await CreateCode(ExName, Nothing)
                jrho = q
            End If

            a1(16) = jrho
            a1(17) = TriggerTotal
            ' Audio exercises get fixed placeholders. Built-in video stores the sizes times 15, so
            ' a 640x360 VideoBase gives "9605,5405". YouTube stores "code".
            If Not IsVideo Then
                a1(18) = "AUDIO"
                a1(19) = " -"
                a1(20) = " -"
            Else
                If Not IsYT Then
                    a1(18) = VideoBase.Width * 15 + 5 & "," & VideoBase.Height * 15 + 5
                    a1(19) = MyPlayer.Width * 15 & "," & MyPlayer.Height * 15
                Else
                    a1(18) = "code"
                    a1(19) = "code"
                End If
                a1(20) = "2022"
            End If
            a1(21) = StartPos
            a1(22) = EndPos
            a1(23) = "#Triggers"
            Dim b As SByte = -1
            Dim c As Integer
            Dim g As Byte
            Dim TriggerList As StringBuilder

            TriggerList = New StringBuilder

            ' Each trigger row becomes one line of its five columns joined by commas, and Nothing
            ' values become empty fields. Non-numeric text is trimmed and passed through
            ' removeCRLF so that it cannot break the one-line-per-entry layout. Because b is an
            ' SByte, it overflows past 127 triggers.
            For c = 24 To 24 + TriggerTotal - 1
                b += 1
                For g = 0 To 4
                    Tmp = Triggers(b, g)
                    If Tmp <> Nothing Then
                        If Not IsNumeric(Tmp) Then
                            Tmp = removeCRLF(Tmp.Trim)
                        End If
                    End If
                    If g <> 4 Then
                        TriggerList.Append(Tmp & ",")
                    Else
                        TriggerList.Append(Tmp)
                    End If
                Next
                a1(c) = TriggerList.ToString
                ' Resetting Length empties the builder, so it can be reused for the next line
                ' without a new allocation.
                TriggerList.Length = 0
            Next
            TriggerList.Length = 0
            Dim ColTot2 As Byte
            ' The "#Objects" marker sits right after the last trigger line.
            ColTot2 = 24 + TriggerTotal
            a1(ColTot2) = "#Objects"

            b = -1
            Dim Objects0 As String
            Dim TheObject(4) As String
            Dim d As Integer
            Dim GetObjectDefaultProperties() As Object
            ' Each ObjectList item must split on ";" into at least four parts, or the indexing
            ' below throws. Its first part names a control that Controls.Find looks up among the
            ' form's direct children only. Element 0, the first match, is used late-bound through
            ' Object.
            For d = ColTot2 + 1 To ColTot 'objects
                b += 1

                Objects0 = ObjectList.Items(b).ToString
                TheObject = Objects0.Split(";"c)
                GetObjectDefaultProperties = Controls.Find(TheObject(0).Trim, False)
                ' An item whose name starts with "R" gives a rectangle line starting "R,". Any
                ' other name gives a field line starting "F,". In both, the name is written
                ' without its first character.
                If TheObject(0).Trim()(0) = "R" Then
                    For Rh As Byte = 0 To 3 'array
                        Tmp = TheObject(Rh)
                        If Rh = 0 Then 'array
                            Dim DX As Integer
                            ' Dividing by ScaleW and assigning to Integer rounds the result, so
                            ' Left 300 with ScaleW 1.5 is stored as 200.
                            DX = GetObjectDefaultProperties(0).Left
                            DX = DX / ScaleW
                            Dim W As Integer
                            W = GetObjectDefaultProperties(0).Width
                            W = W / ScaleW
                            TriggerList.Append("R," & Tmp.Substring(1, Tmp.Length - 1) & "," & DX & ",8805," & W & ",755,")
                        ElseIf Rh = 1 Then 'array
                            If Tmp <> Nothing Then
                                Tmp = Tmp.Trim
                                If Tmp(0) = "R" Then
                                    TriggerList.Append("rectangle " & Tmp.Substring(1, Tmp.Length - 1) & ",")
                                Else
                                    TriggerList.Append("field " & Tmp.Substring(1, Tmp.Length - 1) & ",")
                                End If
                            Else
                                TriggerList.Append(",")
                            End If
                        ElseIf Rh = 2 Then 'array
                            If Tmp <> Nothing Then
                                Tmp = Tmp.Trim
                                If Tmp(0) = "R" Then
                                    TriggerList.Append("rectangle " & Tmp.Substring(1, Tmp.Length - 1) & ",")
                                Else
                                    TriggerList.Append("field " & Tmp.Substring(1, Tmp.Length - 1) & ",")
                                End If
                            Else
                                TriggerList.Append(",")
                            End If
                        ElseIf Rh = 3 Then 'array
                            ' The rectangle branch drops the comma left by the previous part
                            ' before appending part 3 and the colour. The field branch keeps that
                            ' comma.
                            TriggerList.Length -= 1
                            Dim ColorBack As Color = GetObjectDefaultProperties(0).Backcolor
                            ' The back colour goes to HEXToHLS in its HTML form, taken from
                            ' ColorTranslator.ToHtml.
                            Dim myHex As String = System.Drawing.ColorTranslator.ToHtml(ColorBack)

                            If Tmp <> Nothing Then
                                Tmp = Tmp.Trim
                                TriggerList.Append(Tmp & "," & HEXToHLS(myHex))
                            Else
                                TriggerList.Append("," & HEXToHLS(myHex))
                            End If
                        End If
                    Next
                Else
                    For Tr As Byte = 0 To 3 'array
                        Tmp = TheObject(Tr)
                        If Tr = 0 Then 'array
                            Dim DX As Integer
                            DX = GetObjectDefaultProperties(0).Left
                            DX = DX / ScaleW
                            ' A field line stores the control's current Text in place of a width,
                            ' followed by an empty column.
                            TriggerList.Append("F," & Tmp.Substring(1, Tmp.Length - 1) & "," & DX & ",8790," & GetObjectDefaultProperties(0).Text & ",,")
                        ElseIf Tr = 1 Then 'array
                            If Tmp <> Nothing Then
                                Tmp = Tmp.Trim
                                If Tmp(0) = "R" Then
                                    TriggerList.Append("rectangle " & Tmp.Substring(1, Tmp.Length - 1) & ",")
                                Else
                                    TriggerList.Append("field " & Tmp.Substring(1, Tmp.Length - 1) & ",")
                                End If
                            Else
                                TriggerList.Append(",")
                            End If
                        ElseIf Tr = 2 Then 'array
                            If Tmp <> Nothing Then
                                Tmp = Tmp.Trim
                                If Tmp(0) = "R" Then
                                    TriggerList.Append("rectangle " & Tmp.Substring(1, Tmp.Length - 1) & ",")
                                Else
                                    TriggerList.Append("field " & Tmp.Substring(1, Tmp.Length - 1) & ",")
                                End If
                            Else
                                TriggerList.Append(",")
                            End If
                        ElseIf Tr = 3 Then
                            Dim ColorBack As Color = GetObjectDefaultProperties(0).Backcolor
                            Dim myHex As String = System.Drawing.ColorTranslator.ToHtml(ColorBack)

                            If Tmp <> Nothing Then
                                Tmp = Tmp.Trim
                                TriggerList.Append(Tmp & "," & HEXToHLS(myHex))
                            Else
                                TriggerList.Append("," & HEXToHLS(myHex))
                            End If
                        End If
                    Next
                End If

                a1(d) = TriggerList.ToString
                TriggerList.Length = 0
            Next
            TriggerList.Length = 0
            Dim Strs As String
            Dim Write0 As String
            ' Entries still Nothing become empty lines, so each entry keeps its line position in
            ' the file.
            For Z As Integer = 0 To ColTot
                If a1(Z) <> Nothing Then
                    Strs = a1(Z).Trim
                Else
                    Strs = Nothing
                End If
                TriggerList.AppendLine(Strs)
            Next

            Write0 = TriggerList.ToString
            ' Trimming the whole text drops the line break after the last entry.
            Write0 = Write0.Trim
            TriggerList.Length = 0
            ' A file saved earlier is read-only, so its attribute is reset to Normal before
            ' WriteThisFile overwrites it, and it is made read-only again afterwards.
            If File.Exists(FilesHome & ExName & ".jrd") Then
                System.IO.File.SetAttributes(FilesHome & ExName & ".jrd", FileAttributes.Normal)
            End If
            WriteThisFile(FilesHome & ExName & ".jrd", Write0, False)
            System.IO.File.SetAttributes(FilesHome & ExName & ".jrd", FileAttributes.ReadOnly)

            ' PathParam picks what follows the save: 1 closes the form, 2 and 3 click Button_Open2
            ' and Button_New2, 4 and 5 call Transition with 3 and 4, and 6 starts the player. Any
            ' other value does nothing more.
            If PathParam = 1 Then
                Me.Close()
            ElseIf PathParam = 2 Then
                Button_Open2.PerformClick()
            ElseIf PathParam = 3 Then
                Button_New2.PerformClick()
            ElseIf PathParam = 4 Then
                Transition(3)
            ElseIf PathParam = 5 Then
                Transition(4)
            ElseIf PathParam = 6 Then
                StartPlayer()
            End If
        End If
    End Sub

End Class
