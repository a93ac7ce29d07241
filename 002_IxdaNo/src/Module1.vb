' Holds shared state and helpers for the program's forms: the version string, fields that carry
' the current exercise's content and code between calls, and extension methods that set form icons
' and button images. OpenExercise reads an exercise file and sets its type from the second
' non-empty line. It then takes a '§'-separated field from a fixed later line. When that field has
' more than two parts and the first contains "***", the CheckCode of whichever form is visible
' validates it. The result is passed to OpenExercise2; otherwise ShowRequest shows a message.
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

    <Runtime.CompilerServices.Extension()>
    Public Sub SetApplicationIcon(frm As Form)
        frm.Icon = New System.Drawing.Icon(files(118))
    End Sub

    ''' <summary>
    ''' Returns False without waiting for zero or negative input. Otherwise it loops on DoEvents
    ''' until Task.Delay finishes, so UI events keep running during the wait.
    ''' </summary>
    Public Function Sleep(Milliseconds As Integer) As Boolean
        If Milliseconds <= 0 Then Return False
        Dim ThreadForm As Form = New Form()
        ThreadForm.Visible = False
        ThreadForm.ShowInTaskbar = False
        ThreadForm.SetApplicationIcon()
        ThreadForm.Size = New System.Drawing.Size(0, 0)
        ThreadForm.Show()

        Dim Task1 As System.Threading.Tasks.Task = System.Threading.Tasks.Task.Delay(Milliseconds)
        While Not Task1.IsCompleted
            System.Windows.Forms.Application.DoEvents()
        End While

        ThreadForm.Close()
        ThreadForm.Dispose()
        Return True
    End Function

    Async Sub OpenExercise(filen As String)
        Dim content As String = ReadThisFile(filen)
        ' Splitting on CR and LF separately with RemoveEmptyEntries drops blank lines, so indexes
        ' 1, 8 and 16 count non-empty lines only. A file with too few lines throws here.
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

        ' For example, an audio file gives "2," followed by the file path.
        Returns = CStr(typeFile) & "," & filen

        If typeFile = 1 Then
            folderP = extrat(8).Trim
            folderP = folderP.Split(CChar(","))(1).Trim
        Else
            folderP = extrat(16).Trim
            ' Without a comma the whole trimmed line is used; otherwise the second comma field is
            ' used. For example, "x, a§b§c" gives "a§b§c", which has three parts.
            If folderP.Split(CChar(",")).Length = 1 Then
                folderP = folderP.Split(CChar(","))(0).Trim
            Else
                folderP = folderP.Split(CChar(","))(1).Trim
            End If
        End If
        If folderP.Split(CChar("§")).Length > 2 Then
            If InStr(folderP.Split(CChar("§"))(0).Trim, "***") > 0 Then
                ' Forms are tried in a fixed order: Teacher_Console, then Images, then Audio_Video
                ' as the fallback.
                If Teacher_Console.Visible Then
                    kk = Await Teacher_Console.CheckCode(folderP, bgfile)
                ElseIf Images.Visible Then
                    kk = Await Images.CheckCode(folderP, bgfile)
                Else
                    kk = Await Audio_Video.CheckCode(folderP, bgfile)
                End If

                ' Held only once the code is checked; OpenExercise2 lets go of a refused one, and
                ' a refused code leaves the loaded exercise's own.
                HoldEx = content
                ' kk must convert to a value from 0 to 255. Only a positive result stores
                ' "name|field" as the held code.
                If CByte(kk) > 0 Then HoldCode = bgfile & "|" & folderP
                OpenExercise2(CByte(kk))
            End If
        Else
            ShowRequest(GetText(535, 0, False), "&OK", "", "", False, 0)
        End If
    End Sub

    <Runtime.CompilerServices.Extension()>
    Public Sub IconeToImage(btn As Button, v1 As Integer)
        Dim L As Integer = v1
        If btn.Image IsNot Nothing Then btn.Image = Nothing
        btn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        ' v1 indexes Images.ImageList1 directly, so an index outside the list throws.
        btn.Image = Images.ImageList1.Images(CInt(L))
        btn.ImageAlign = ContentAlignment.MiddleLeft
    End Sub

End Module
