Imports System.Reflection.Assembly
Imports System.Globalization
Imports System.Threading
Imports System.IO

Partial Module Module1
    Public Structure WindowsHandleStruct
        Public handle As IntPtr
    End Structure

    Public versionMSM As String = GetExecutingAssembly.GetName.Version.ToString()
    Public HoldEx As String, CoDe As String, HoldCode As String, HoldP As String, HoldAy As String, Returns As String
    Public page As Integer
    Public a As String = "CDH_VRTM"
    Public DDFace As String = Nothing
    Public OOFace As String = Nothing
    Public LNDC As String = "FR"
    Public WS As Boolean = False
    Public Upd As Boolean = False

    Async Function S() As Task(Of Boolean)
        Return Await Task.Run(Function() Sss())
    End Function
    Public nb As Integer = 0
    Public nbTry As Integer = 0
    Function Sss() As Boolean
        If Directory.Exists(folderToolBox) Then
            Dim countArray As Integer() = {CountFiles(folderToolBox, "*.*")}
            If countArray(0) > 0 Then nb = countArray(0)
        End If
        ' This needs two or more files; nb keeps its previous value when the folder is missing or
        ' empty.
        If nb > 1 Then Return True Else Return False
    End Function

    Function CheckInfos(title1 As String, title2 As String, speedp As Integer) As String
        Select Case title2.Trim
            Case "null"
                Return SalleDAccueil.CheckInfos(title1.Trim, speedp)
            Case "aptiu"
                Return PaintU.CheckInfos(speedp)
            Case "exercicesAv"
                Return Blackboards.CheckInfos(speedp)
            ' An unknown screen name yields an empty string.
            Case Else
                Return ""
        End Select
    End Function

    Sub OpenGroup()
        ' Only one GroupCreate document may be open, so an existing one stops the call.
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
        Dim logName As String = "IxdaNo_Log_" & Date202(Date.Now.Date, True, 2) & ".txt"
        out1 = Date202(Date.Now.Date, True, 2) & vbTab & console & vbTab & NomduTeacher1

        ' Each day gets its own file, and the header row is written only when the file is created.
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
        ' This stops once opacity reaches 0.25 or below, so from 1.0 it takes 75 steps of
        ' FadeSleep each on the calling thread.
        Do While frm.Opacity > 0.25
            frm.Opacity -= 0.01
            If frm.Opacity <= 0.1 Then frm.Opacity = 0.1
            System.Threading.Thread.Sleep(frm.FadeSleep)
        Loop
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub FadeIn(frm As Form)
        Do While frm.Opacity < 1.0
            frm.Opacity += 0.01
            ' This exits on reaching 1.0 without a final sleep.
            If frm.Opacity >= 1.0 Then frm.Opacity = 1.0 : Exit Do
            Thread.Sleep(frm.FadeSleep)
        Loop
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub LV_URL(lv As ListView, tag As Integer)
        Dim infosG As String, arriereplan As Color,
                Slash As String = Module1.Slash,
                SizeText As Single
        For Each ITEM In lv.Items
            If Not ITEM Is Nothing Then
                arriereplan = ITEM.BackColor : SizeText = ITEM.Font.Size
                infosG = ITEM.SubItems.Item(0).Text
                ' Tag 2 also deletes each item's file and CurrentRep1; the list is cleared either
                ' way.
                If tag = 2 Then
                    SupprimeLeFichier(ITEM.SubItems(2).Text)
                    SupprimeLeDossier(CurrentRep1)
                End If
            End If
        Next
        lv.Items.Clear()
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub SetApplicationIcon(frm As Form)
        frm.Icon = New System.Drawing.Icon(files(118))
    End Sub

    Public Function Sleep(Milliseconds As Integer) As Boolean
        ' Zero or negative waits return False at once without creating a form.
        If Milliseconds <= 0 Then Return False
        Dim ThreadForm As Form = New Form()
        ThreadForm.Visible = False
        ThreadForm.ShowInTaskbar = False
        ThreadForm.SetApplicationIcon()
        ThreadForm.Size = New System.Drawing.Size(0, 0)
        ThreadForm.Show()

        Dim Task1 As System.Threading.Tasks.Task = System.Threading.Tasks.Task.Delay(Milliseconds)
        ' DoEvents keeps the form responsive while the delay runs, instead of blocking the thread.
        While Not Task1.IsCompleted
            System.Windows.Forms.Application.DoEvents()
        End While

        ThreadForm.Close()
        ThreadForm.Dispose()
        Return True
    End Function

    Async Function SendToServer() As Task(Of String)
        Return Await Task.Run(Function() SendtoStudent())
    End Function

    Sub JM()
        Dim J As NumberFormatInfo = CultureInfo.CurrentCulture.NumberFormat
        J.NumberGroupSeparator = " "

        ' An install path containing "sp3" selects fr-CA, otherwise fr-FR; it is set before the
        ' calls that follow.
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

    Async Sub OpenExercise(filen As String)
        Dim content As String = CStr(ReadThisFile(filen))
        HoldEx = content
        ' Splitting on CR and LF with RemoveEmptyEntries drops blank lines, so the indexes below
        ' count only non-empty lines, and a shorter file throws IndexOutOfRangeException.
        Dim extrat() As String = content.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        Dim bgfile As String = IO.Path.GetFileNameWithoutExtension(filen)
        Dim folderP As String
        Dim typeFile As Integer
        Dim kk As String
        If InStr(extrat(1), "images") > 0 Then
            typeFile = 1
        ElseIf InStr(extrat(1), "audio") > 0 Then
            typeFile = 2
        Else
            typeFile = 3
        End If

        ' For example "2," followed by the file path for an audio exercise.
        Returns = CStr(typeFile) & "," & filen

        If typeFile = 1 Then
            ' Image exercises take the text after the first comma on the ninth non-empty line.
            folderP = extrat(8).Trim
            folderP = folderP.Split(CChar(","))(1).Trim
        Else
            ' Other exercises use the seventeenth non-empty line, whole if it has no comma.
            folderP = extrat(16).Trim
            If folderP.Split(CChar(",")).Length = 1 Then
                folderP = folderP.Split(CChar(","))(0).Trim
            Else
                folderP = folderP.Split(CChar(","))(1).Trim
            End If
        End If
        HoldCode = bgfile & "|" & folderP
        ' The access code needs at least three "§"-separated parts, and only a first part
        ' containing "***" is checked; fewer parts show message 535 instead.
        If folderP.Split(CChar("§")).Length > 2 Then
            If InStr(folderP.Split(CChar("§"))(0).Trim, "***") > 0 Then
                ' The visible screen picks the checker, tested in this order, with Audio_Video as
                ' the fallback.
                If Teacher_Console.Visible Then
                    kk = Await Teacher_Console.CheckCode(folderP, bgfile)
                ElseIf Images.Visible Then
                    kk = Await Images.CheckCode(folderP, bgfile)
                Else
                    kk = Await Audio_Video.CheckCode(folderP, bgfile)
                End If

                ' CByte requires the returned code to be a whole number from 0 to 255, or it
                ' throws.
                OpenExercise2(CByte(kk))
            End If
        Else
            ShowRequest(CStr(GetText(535, 0, False)), "&OK", "", "", False, 0)
        End If
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub IconeToImage(btn As Button, v1 As Integer)
        Dim L As Integer = v1
        If btn.Image IsNot Nothing Then btn.Image = Nothing
        btn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        btn.Image = Images.ImageList1.Images(CInt(L))
        btn.ImageAlign = ContentAlignment.MiddleLeft
    End Sub

End Module
