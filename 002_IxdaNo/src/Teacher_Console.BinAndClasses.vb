' Handles the teacher console's bin and class management. Dropping an item on the bin deletes a
' common resource, a personal resource, or a resource's link to the selected class, depending on
' Provenance. Mouse clicks on the class list either select a class and load its .mdc files or
' remove a class from the teacher's classes.rep, and the add button creates a class folder for the
' current year and appends the class to that file. The handlers share form state (Busy,
' Provenance, FileOut, SelectedClass, teacher, language, saverep, CurrentYear) that the drag and
' the class selection must set before they run.
Option Explicit On
Imports System.IO
Imports System
Imports System.Text
Imports System.Xml.XPath
Imports WMPLib
Imports AxWMPLib
Imports System.ComponentModel
Imports System.Threading
Imports Microsoft.Win32
Imports System.Security.Permissions
Imports System.Media
Imports Ionic.Zip

Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set to True by a mouse-down on the class list when the list's selection differs from
    ''' SelectedClass; nothing in these handlers resets it.
    ''' </summary>
    Dim ClassChanged As Boolean

    Private Sub Bin_DragDrop(sender As Object, e As DragEventArgs) Handles Bin.DragDrop
        ' While a deletion holds Busy, any further drop is ignored.
        If Busy Then
            Return
        End If
        Dim FF As String
        Dim Ans As String
        If Provenance = 1 Then ' cas d'un élément commun
            Dim resource As String = Path.GetFileName(FileOut)
            ' A common resource whose name equals text 459 is protected: text 460 is shown and
            ' nothing is deleted.
            If CBool(resource = GetText(459, 0, False)) Then
                Beep()
                ShowRequest(GetText(460, 0, False), "&OK", "", "", False, 0)
                Exit Sub
            End If
            Dim ReadText As String = ReadThisFile(saverep & language & "\teachers\COMMON_RESOURCES\" & resource & "\" & resource & ".jrd")
            Dim Parts() As String = ReadText.Split(vbCrLf.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
            If InStr(Parts(1), "images") > 0 Then
                If InStr(Parts(4), teacher & "\") > 0 Then GoTo ContinueEraseCommon
            Else
                If InStr(Parts(7), teacher & "\") > 0 Then GoTo ContinueEraseCommon
            End If
            ' Deleting another teacher's resource first needs the button labelled with text 90.
            ' The typed answer must then equal the decrypted content of mediac.dat; a cancel or a
            ' mismatch leaves everything in place.
            Ans = ShowRequest(GetText(461, 0, False), GetText(90, 0, False), GetText(334, 0, False), "", False, 0)
            If CBool(Ans <> GetText(90, 0, False)) Then Exit Sub
            Dim Response As Object = ReadThisFile(saverep & "mediac.dat")
            Response = psDecrypt(CStr(Response), "ENCRYPTION_KEY_PLACEHOLDER")
            Ans = ShowAsk(GetText(277, 0, False), GetText(334, 0, False), "", False, True)
            If Not CBool(Ans = Response) Then
                Exit Sub
            End If
ContinueEraseCommon:
            FF = GetText(463, 0, False)
            FF = FF.Replace("$", resource)
            Ans = ShowRequest(FF, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            ' After confirmation, the list entry, the resource folder and any same-named file
            ' directly under the language folder are removed. Attributes are reset to Normal first
            ' so a read-only file can still be deleted.
            If CBool(Ans = GetText(190, 0, False)) Then
                Busy = True
                Cursor.Current = Cursors.WaitCursor
                ' FindString returns the first item that starts with FileOut, so the dragged entry
                ' must be present in the list for RemoveAt to succeed.
                Dim i As Integer = ListBox_Common.FindString(FileOut)
                ListBox_Common.Items.RemoveAt(i)
                ListBox_Common.Update()
                resource = saverep & language & "\teachers\COMMON_RESOURCES\" & resource
                DeleteExercise(resource)
                If File.Exists(saverep & language & "\" & FileOut) Then
                    File.SetAttributes(saverep & language & "\" & FileOut, FileAttributes.Normal)
                    File.Delete(saverep & language & "\" & FileOut)
                End If
                PlayBinned()
                Cursor.Current = Cursors.Default
                Busy = False
            End If
        ElseIf Provenance = 2 Then ' cas d'un élément perso
            Dim resource As String = Path.GetFileNameWithoutExtension(FileOut)
            'eliminer bin si jamais utilise par cette personne ou une autre

            Dim Filer As String = saverep & language & "\teachers\" & teacher & "\" & resource & "\" & resource & ".ctr"
            Dim ClassData As String = ReadThisFile(Filer)
            ' Comparing with Nothing also catches an empty string, so a missing or empty .ctr
            ' skips the in-use check.
            If ClassData <> Nothing Then
                ClassData = ClassData.Trim
                Dim breaks() As String = ClassData.Split(CChar(vbLf))
                ' A .ctr whose first line is the current year lists the resource's uses on the
                ' following lines. For example, lines "Y", "5B", "6A" with CurrentYear "Y" collect
                ' "5B" and "6A", which are inserted for "$" in warning 319, and the deletion
                ' stops.
                If breaks(0).Trim = CurrentYear And breaks.Length > 1 Then
                    'voir si la classe est utilise cette annee par un autre enseignant 
                    Dim SB As New StringBuilder
                    For i As Integer = 1 To breaks.Length - 1
                        Dim T As String = breaks(i).Trim
                        If InStr(T, CurrentYear) = 0 Then SB.AppendLine(T)
                    Next
                    If SB.ToString <> Nothing Then
                        Dim OtherTeachers As String = SB.ToString
                        OtherTeachers = OtherTeachers.Trim

                        Dim Warning As String = GetText(319, 0, False)
                        Warning = Warning.Replace("$", OtherTeachers)
                        Beep()
                        ShowRequest(Warning, "&OK", "", "", False, 0)
                        Exit Sub
                    End If
                End If
            End If
            FF = GetText(463, 0, False)
            FF = FF.Replace("$", resource)
            Ans = ShowRequest(FF, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            If CBool(Ans = GetText(190, 0, False)) Then
                Busy = True
                Cursor.Current = Cursors.WaitCursor
                Dim i As Integer = ListBox_Perso.FindString(FileOut)
                ListBox_Perso.Items.RemoveAt(i)
                ListBox_Perso.Update()
                resource = saverep & language & "\teachers\" & teacher & "\" & resource
                ' The list entry is removed even when the resource folder no longer exists.
                If Directory.Exists(resource) Then DeleteExercise(resource)
                PlayBinned()
                Cursor.Current = Cursors.Default
                Busy = False
            End If
        ElseIf Provenance = 3 Then ' cas d'un element d'une classe
            ' Removes the resource only from SelectedClass: matching lines leave its .ctr and the
            ' class's .mdc link is deleted, while the resource folder is kept.
            Dim resource As String = Path.GetFileNameWithoutExtension(FileOut)
            FF = GetText(463, 0, False)
            FF = FF.Replace("$", resource)
            Ans = ShowRequest(FF, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            If CBool(Ans = GetText(190, 0, False)) Then
                Busy = True
                Cursor.Current = Cursors.WaitCursor
                Dim i As Integer = ListBox_Class.FindString(FileOut)
                ListBox_Class.Items.RemoveAt(i)
                ListBox_Class.Update()
                Dim Filer As String = saverep & language & "\teachers\" & teacher & "\" & resource & "\" & resource & ".ctr"
                Dim ClassData As String = ReadThisFile(Filer)
                Dim SB As New StringBuilder
                ClassData = ReadThisFile(Filer)
                If ClassData <> Nothing Then
                    Dim Breaks() As String = ClassData.Split(CChar(vbLf))
                    ' InStr matches substrings, so with SelectedClass "5A" both "5A" and "5A2"
                    ' lines are dropped; kept lines are trimmed and rewritten one per line.
                    For i = 0 To Breaks.Length - 1
                        If InStr(Breaks(i), SelectedClass) = 0 Then
                            SB.AppendLine(Breaks(i).Trim)
                        End If
                    Next
                    WriteThisFile(Filer, SB.ToString, False)
                Else
                    ' Without a .ctr, one is created holding only the year on its first line.
                    WriteThisFile(Filer, CurrentYear, False)
                End If
                Dim Other As String = saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass & "\" & resource & ".mdc"
                If File.Exists(Other) Then
                    File.SetAttributes(Other, FileAttributes.Normal)
                    File.Delete(Other)
                    ' The bin sound plays only when a .mdc link actually existed.
                    PlayBinned()
                End If
                Cursor.Current = Cursors.Default
                Busy = False
            End If
        End If
    End Sub

    ''' <summary>
    ''' A left click selects a class and loads its contents; any other button over an item offers to
    ''' remove that class.
    ''' </summary>
    Private Sub ListBox_Classes_MouseDown(sender As Object, e As MouseEventArgs) Handles ListBox_Classes.MouseDown
        If Not ListBox_Classes.SelectedItem = SelectedClass Then
            ClassChanged = True
        End If
        Dim d As Integer
        If CStr(e.Button.ToString) = "Left" And ListBox_Classes.Items.Count > 0 Then
            SelectedClass = CStr(ListBox_Classes.SelectedItem)
            Dim ClassDir As String = ""
            ' ListBox_Class is rebuilt from the .mdc file names in the class folder for
            ' CurrentYear; that folder must exist or GetFiles throws.
            getClassList(SelectedClass)
            ListBox_Class.Items.Clear()
            Dim files() As String = Directory.GetFiles(saverep & language & "\" & CurrentYear & "\classes\" & SelectedClass, "*.mdc")
            If files.Length <> Nothing Then
                For d = 0 To files.Length - 1
                    ClassDir = files(d).Trim
                    ListBox_Class.Items.Add(Path.GetFileName(ClassDir))
                Next
            End If
            Label_Class.Text = GetText(388, 0, False) & " " & SelectedClass
            Label_ClassList.Text = GetText(416, 0, False) & " " & SelectedClass
        Else
            ' IndexFromPoint gives -1 when the click misses every item, and then nothing happens.
            Dim index As Integer = ListBox_Classes.IndexFromPoint(New Point(e.X, e.Y))
            If Not ListBox_Classes.Items.Count = 0 And Not index = -1 Then
                ' delete a class?
                ListBox_Classes.SelectedItem = ListBox_Classes.Items(index)
                Dim ClassSelected As String = CType(ListBox_Classes.SelectedItem, String)
                Dim MM As String = GetText(464, 0, False)
                MM = MM.Replace("$", ClassSelected)
                Dim mReponse As String = ShowRequest(MM, GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
                If CBool(mReponse = GetText(190, 0, False)) Then
                    ' Removal only edits classes.rep. The class folder under CurrentYear\classes
                    ' stays, so Button_AddClass_Click later refuses that same name because the
                    ' folder still exists.
                    Dim ClassFile As String = saverep & language & "\teachers\" & teacher & "\" & CurrentYear & "\classes.rep"
                    Dim ClassList As String = ReadThisFile(ClassFile)
                    Dim Splits() As String = ClassList.Split(vbCrLf.ToCharArray(), StringSplitOptions.RemoveEmptyEntries)
                    Dim SB As New StringBuilder
                    For i As Integer = 0 To Splits.Length - 1
                        If CBool(Splits(i).Trim <> ClassSelected) Then
                            SB.AppendLine(Splits(i).Trim)
                        End If
                    Next
                    ClassList = SB.ToString
                    ' If no class remains, the list is cleared and classes.rep is written with no
                    ' content.
                    If CBool(ClassList <> Nothing) Then
                        ' AppendLine leaves a trailing line break (CRLF, or LF under Mono), removed a character at a time.
                        ' Example: "A" CR LF "B" CR LF becomes "A" CR LF "B".
                        While ClassList(ClassList.Length - 1) = Chr(10) Or ClassList(ClassList.Length - 1) = Chr(13)
                            ClassList = ClassList.Substring(0, ClassList.Length - 1)
                        End While
                        WriteThisFile(ClassFile, ClassList, False)
                        ListBox_Classes.SuspendLayout()

                        ListBox_Classes.Items.RemoveAt(index)
                        ListBox_Classes.ResumeLayout()
                        ' The first remaining class becomes SelectedClass, but ListBox_Class is
                        ' not reloaded here.
                        If ListBox_Classes.Items.Count > 0 Then
                            ListBox_Classes.SelectedIndex = 0
                            SelectedClass = CStr(ListBox_Classes.Items(0))
                        End If
                    Else
                        ListBox_Classes.Items.Clear()
                        WriteThisFile(ClassFile, Nothing, False)
                    End If
                End If
            End If
        End If

    End Sub

    ''' <summary>
    ''' The loop repeats until the user confirms the typed name; "Cancel" or an empty answer ends
    ''' the handler. For ESPAÑOL, the inverted question mark is added in front of the name.
    ''' </summary>
    Private Sub Button_AddClass_Click(sender As Object, e As EventArgs) Handles Button_AddClass.Click
        Dim FF As String
        Dim Message2 As String = ""
        Dim AA As String = ""
        Dim Valid As Boolean
        While Valid = False
            Message2 = ShowAsk(GetText(250, 0, False), GetText(334, 0, False), "", False, False)
            If Message2 = "Cancel" Or Message2 = Nothing Then Exit Sub
            AA = Message2
            If CBool(DefaultLanguage = "ESPAÑOL") Then
                Message2 = ShowRequest("¿" & AA & " " & GetText(130, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            Else
                Message2 = ShowRequest(AA & " " & GetText(130, 0, False), GetText(190, 0, False), GetText(180, 0, False), "", False, 0)
            End If
            If CBool(Message2 = GetText(190, 0, False)) Then
                Valid = True
            Else
                Valid = False
            End If
        End While
        'on verifie si la classe existe deja
        Dim TestFolder As String = saverep & language & "\" & CurrentYear & "\classes\" & AA
        ' The folder path does not include the teacher, so a class name already used by anyone
        ' this year is rejected with text 39.
        If Directory.Exists(TestFolder) Then
            Beep()
            ShowRequest(GetText(39, 0, False), "&OK", "", "", False, 0)
            Exit Sub
        End If
        'on verifie si le rep de l'année existe?
        TestFolder = saverep & language & "\teachers\" & teacher & "\" & CurrentYear
        ' The teacher's first class of a new year creates the year folder and permanently deletes
        ' the folder named by GetLastYear, along with its classes.rep.
        If Not Directory.Exists(TestFolder) Then
            Directory.CreateDirectory(saverep & language & "\teachers\" & teacher & "\" & CurrentYear)
            ' on supprime le repertoire de l'annee precedente si il existe 
            FF = GetLastYear()
            TestFolder = saverep & language & "\teachers\" & teacher & "\" & FF
            If Directory.Exists(TestFolder) Then
                Dim PP As String = saverep & language & "\teachers\" & teacher & "\" & FF
                My.Computer.FileSystem.DeleteDirectory(PP, Microsoft.VisualBasic.FileIO.UIOption.OnlyErrorDialogs, Microsoft.VisualBasic.FileIO.RecycleOption.DeletePermanently)
            End If
        End If
        Dim ClassList As String
        Dim classlistfilename As String = saverep & language & "\teachers\" & teacher & "\" & CurrentYear & "\classes.rep"
        If File.Exists(classlistfilename) Then
            ClassList = ReadThisFile(saverep & language & "\teachers\" & teacher & "\" & CurrentYear & "\classes.rep")
            If CBool(ClassList <> Nothing) Then
                ' New names are joined with CR LF, the same separators the removal code splits on.
                ClassList = ClassList & Chr(13) & Chr(10) & AA
            Else
                ClassList = AA
            End If
        Else
            ClassList = AA
        End If
        ' If creating the folder or writing the file throws, text 124 is shown. The list is only
        ' updated when both steps succeed.
        Try
            Directory.CreateDirectory(saverep & language & "\" & CurrentYear & "\classes\" & AA)
            WriteThisFile(saverep & language & "\teachers\" & teacher & "\" & CurrentYear & "\classes.rep", ClassList, False)
            PlayOnList()
            ListBox_Classes.Items.Add(AA)
            ListBox_Classes.Update()
        Catch ex As Exception
            ShowRequest(GetText(124, 0, False), "&OK", "", "", False, 0)
        End Try
        ' When the new class is the only one, it is selected and becomes SelectedClass.
        If CBool(ListBox_Classes.Items.Count = 1) Then
            ListBox_Classes.SelectedIndex = 0
            SelectedClass = CType(ListBox_Classes.SelectedItem, String)
        End If
    End Sub

    ''' <summary>
    ''' The progress timer starts before the worker. RunWorkerAsync throws InvalidOperationException
    ''' if BackgroundWorker1 is still running.
    ''' </summary>
    Private Sub StartWorker()
        'start timer 
        Timer_Progress.[Start]()
        'make a backgroundworker asynchronous call 
        BackgroundWorker1.RunWorkerAsync()
    End Sub

End Class
