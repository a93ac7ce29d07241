' Members of Module1 that run work off the caller's thread, route a title to a screen's
' CheckInfos, open the group screen once, keep a daily log, fade forms, empty list views and set
' up the culture at start. S and SendToServer wrap synchronous calls in Task.Run and await them.
' Sss counts the files of folderToolBox into the shared field nb. FadeOut and FadeIn are Form
' extensions that step Opacity in a loop on the calling thread.
Imports System.Reflection.Assembly
Imports System.Globalization
Imports System.Threading
Imports System.IO

' Not compiled (IxdaNo.vbproj: Compile Remove). Members of Module1 that no job of IxdaNo or
' ObriBex reaches and that call names of another program which nothing here declares
' (SalleDAccueil, PaintU, Blackboards, Salle_d_Accueil, GroupCreate, GetIniFile, Date202,
' FadeSleep, SupprimeLeFichier, SupprimeLeDossier, SendtoStudent, GetApplicationPath,
' CreateTempfolders, makelangue, Telecommand, CountFiles, folderToolBox, folderLog, ...).
' Moved here unchanged from Module1.vb.

Partial Module Module1
    ''' <summary>
    ''' The count runs on a thread-pool thread, so an awaiting caller's thread keeps going.
    ''' </summary>
    Async Function S() As Task(Of Boolean)
        Return Await Task.Run(Function() Sss())
    End Function
    Public nb As Integer = 0
    Public nbTry As Integer = 0
    ''' <summary>
    ''' nb is only replaced by a positive count, so a missing folder or an empty one keeps the
    ''' earlier value: after a count of 3, the result stays True.
    ''' </summary>
    Function Sss() As Boolean
        If Directory.Exists(folderToolBox) Then
            Dim countArray As Integer() = {CountFiles(folderToolBox, "*.*")}
            If countArray(0) > 0 Then nb = countArray(0)
        End If
        If nb > 1 Then Return True Else Return False
    End Function

    Function CheckInfos(title1 As String, title2 As String, speedp As Integer) As String
        ' title2 is trimmed before matching, so " aptiu " picks PaintU; any other title gives "".
        Select Case title2.Trim
            Case "null"
                Return SalleDAccueil.CheckInfos(title1.Trim, speedp)
            Case "aptiu"
                Return PaintU.CheckInfos(speedp)
            Case "exercicesAv"
                Return Blackboards.CheckInfos(speedp)
            Case Else
                Return ""
        End Select
    End Function

    Sub OpenGroup()
        ' Returns at once when a GroupCreate document is already docked, so only one is opened.
        For Each F In Salle_d_Accueil.DockPanel1.Documents
            Select Case DirectCast(F, Form).Name
                Case Is = "GroupCreate" : Exit Sub
            End Select
        Next
        OpendocumentinDockPanelDoc(New GroupCreate, Salle_d_Accueil.DockPanel1)
        GroupCreate.TreeViewFiltre1(GetIniFile(settings, "Groups", ""), GroupCreate.Toolfiltertxt1)
    End Sub

    Sub WriteToLog(console As String)
        Dim out1 As String
        Const Arial_165 As String = ""
        ' One log file per day; its first write adds the header row before the entry, later writes
        ' append.
        Dim logName As String = "IxdaNo_Log_" & Date202(Date.Now.Date, True, 2) & ".txt"
        out1 = Date202(Date.Now.Date, True, 2) & vbTab & console & vbTab & NomduTeacher1

        If File.Exists(folderLog & logName) Then
            Using writer1 = New StreamWriter(folderLog & logName, append:=True)
                writer1.WriteLine(out1)
            End Using
        Else
            Using writer1 = New StreamWriter(folderLog & logName)
                writer1.WriteLine(Arial_165 & "Date" & vbTab & "Console" & vbTab & "Teacher" & vbNewLine & out1)
            End Using
        End If
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub FadeOut(frm As Form)
        ' Opacity falls 0.01 a step with a pause between steps, so from 1.0 it takes about 75
        ' steps to reach 0.25.
        Do While frm.Opacity > 0.25
            frm.Opacity -= 0.01
            If frm.Opacity <= 0.1 Then frm.Opacity = 0.1
            System.Threading.Thread.Sleep(frm.FadeSleep)
        Loop
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub FadeIn(frm As Form)
        ' Leaves the loop as soon as Opacity reaches 1.0, so no pause follows the last step.
        Do While frm.Opacity < 1.0
            frm.Opacity += 0.01
            If frm.Opacity >= 1.0 Then frm.Opacity = 1.0 : Exit Do
            Thread.Sleep(frm.FadeSleep)
        Loop
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub LV_URL(lv As ListView, tag As Integer)
        Dim infosG As String, arriereplan As Color,
                Slash As String = Module1.Slash,
                SizeText As Single
        ' Only tag 2 acts on each item; the list is emptied whatever the tag.
        For Each ITEM In lv.Items
            If Not ITEM Is Nothing Then
                arriereplan = ITEM.BackColor : SizeText = ITEM.Font.Size
                infosG = ITEM.SubItems.Item(0).Text
                If tag = 2 Then
                    SupprimeLeFichier(ITEM.SubItems(2).Text)
                    SupprimeLeDossier(CurrentRep1)
                End If
            End If
        Next
        lv.Items.Clear()
    End Sub

    Async Function SendToServer() As Task(Of String)
        Return Await Task.Run(Function() SendtoStudent())
    End Function

    Sub JM()
        Dim J As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
        J.NumberGroupSeparator = " "

        ' A path containing "sp3" gives the thread fr-CA, any other fr-FR; the three calls below
        ' then run under that culture.
        If GetApplicationPath.Contains("sp3") Then
            Dim currentCulture = New System.Globalization.CultureInfo("fr-ca")
            Thread.CurrentThread.CurrentCulture = currentCulture
        Else
            Dim currentCulture = New System.Globalization.CultureInfo("fr-fr")
            Thread.CurrentThread.CurrentCulture = currentCulture
        End If

        CreateTempfolders()
        makelangue()
        Telecommand()
    End Sub

End Module
