Public Class UserSelectList
    ''' <summary>
    ''' The caller sets one of these before showing the form, to say what the chosen item is for.
    ''' FormClosing reads them to send the choice back, and FormClosed sets them all to False.
    ''' </summary>
    Public DeleteSubject As Boolean
    Public ChooseDefaultLanguage As Boolean
    Public DeletePassword As Boolean
    Public DeleteComputer As Boolean
    Public DeleteAccount As Boolean

    Private Sub UserSelectList_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed
        ' The form instance is reused, so list, mode, flags and sizes go back to their defaults
        ' for the next caller. The callers fill the list without clearing it first.
        DeleteSubject = False
        ChooseDefaultLanguage = False
        DeletePassword = False
        DeleteComputer = False
        DeleteAccount = False
        ListBox_UserSelect.Items.Clear()
        ListBox_UserSelect.SelectionMode = SelectionMode.One
        ListBox_UserSelect.Height = 546
        Me.ClientSize = New Size(394, 546)
        ListBox_UserSelect.Cursor = Cursors.Hand
        My.Forms.SetupMDC.Cursor = Cursors.Default
    End Sub

    Private Sub UserSelectList_FormClosing(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosingEventArgs) Handles Me.FormClosing
        Dim i As Integer
        ' SetupMDC reads a multiple choice and a subject to delete from ListBox_Sorter, and the
        ' other single choices from Label_Test. Both are cleared by the caller before the form
        ' opens, so they stay empty when nothing is chosen. A list shown only to be read (no flag
        ' set) sends nothing back.
        If ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple Then
            If DeleteComputer = True Then
                For i = 0 To ListBox_UserSelect.SelectedItems.Count - 1
                    My.Forms.SetupMDC.ListBox_Sorter.Items.Add(ListBox_UserSelect.SelectedItems(i))
                Next
            End If
        Else
            ' An empty line (start.dat may end with one) counts as no choice.
            If Not ListBox_UserSelect.SelectedItem = Nothing Then
                If DeleteSubject = True Then
                    My.Forms.SetupMDC.ListBox_Sorter.Items.Add(ListBox_UserSelect.SelectedItem)
                ElseIf ChooseDefaultLanguage = True Or DeletePassword = True Or DeleteAccount = True Then
                    My.Forms.SetupMDC.Label_Test.Text = ListBox_UserSelect.SelectedItem
                End If
            End If
        End If
    End Sub

    Private Sub UserSelectList_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Load
        Me.Left = My.Forms.SetupMDC.Left + ScaleUp(200, False)
        Me.Top = My.Forms.SetupMDC.Top + ScaleUp(50, True)
    End Sub

    Private Sub UserSelectList_Shown(ByVal sender As Object, ByVal e As System.EventArgs) Handles Me.Shown
        ' The request waits for the first timer tick so it appears over a form that is already
        ' shown.
        Timer_Request.Start()
    End Sub

    Private Sub Timer_Request_Tick(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Timer_Request.Tick
        Timer_Request.Stop()
        If Not TextBox_Request.Text = Nothing Then
            ' Only the first line of the request text is shown.
            ShowRequest(TextBox_Request.Lines(0), "&OK", "", "", False, 0)
            TextBox_Request.Text = Nothing
        End If
    End Sub

    Private Sub ListBox_UserSelect_Click(ByVal sender As Object, ByVal e As System.EventArgs) Handles ListBox_UserSelect.Click
        ' A single choice is taken at the click; FormClosing sends it back.
        If ListBox_UserSelect.SelectionMode = SelectionMode.One Then
            Me.Close()
        End If
    End Sub

    Private Sub ListBox_UserSelect_KeyDown(ByVal sender As Object, ByVal e As System.Windows.Forms.KeyEventArgs) Handles ListBox_UserSelect.KeyDown
        ' In a multiple choice each click toggles an item, and Enter ends the choice.
        If ListBox_UserSelect.SelectionMode = SelectionMode.MultiSimple Then
            If e.KeyCode = Keys.Enter Then
                ListBox_UserSelect.Cursor = Cursors.WaitCursor
                My.Forms.SetupMDC.Cursor = Cursors.WaitCursor
                Me.Close()
            End If
        End If
    End Sub

#Region "school year months"
    ''' <summary>
    ''' Marks the button of the month the school year starts in (1 to 12). 0 marks none: the
    ''' folders then follow the calendar year.
    ''' </summary>
    Public Sub MonthButtons(ByVal StartMonth As Integer)
        Dim Months() As Button = {Button1, Button2, Button3, Button4, Button5, Button6, _
                                  Button7, Button8, Button9, Button10, Button11, Button12}
        For i As Integer = 0 To 11
            If i + 1 = StartMonth Then
                Months(i).BackColor = Color.OrangeRed
            Else
                Months(i).BackColor = Color.FromArgb(128, 191, 255)
            End If
        Next
    End Sub

    Private Sub Months_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles _
        Button1.Click, Button2.Click, Button3.Click, Button4.Click, Button5.Click, Button6.Click, _
        Button7.Click, Button8.Click, Button9.Click, Button10.Click, Button11.Click, Button12.Click
        Dim StartMonth As Integer
        Dim Month1 As Integer
        ' Button1 to Button12 are January to December.
        StartMonth = CInt(sender.Name.Substring(6))
        ' month1.dat holds the last month of the previous school year: the school year changes
        ' after it. So the file gets the month before the chosen one, 12 for January. ShowMonths
        ' reads it back the other way round to mark the button.
        If StartMonth = 1 Then
            Month1 = 12
        Else
            Month1 = StartMonth - 1
        End If
        WriteThisFile(saverep & "month1.dat", CStr(Month1), False)
        GetCurrentYear(Month1)
        MonthButtons(StartMonth)
        Me.Close()
    End Sub
#End Region
End Class
