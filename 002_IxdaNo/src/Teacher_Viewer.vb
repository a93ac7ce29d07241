Partial Public Class Teacher_Viewer

    ' The class chosen in Teacher_Console when the report opened. Browsing classes here changes
    ' SelectedClass only for the report, and closing puts the console's class back.
    Private OriginalClass As String
    Private ClassBrowsed As Boolean
    ' Next line of TextBox1 to print; the pages are drawn one after the other.
    Private PrintLine As Integer

    ''' <summary>
    ''' Shows the report of the student before or after the current one in the console's student
    ''' list. Teacher_Console.GetResults replaces the text of this open viewer and sets the
    ''' buttons again.
    ''' </summary>
    Private Sub PreviousStudent_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousStudent.Click, NextStudent.Click

        Dim Index As Integer = Teacher_Console.ListBox_ClassList.SelectedIndex
        If sender Is PreviousStudent Then
            Index -= 1
        Else
            Index += 1
        End If
        If Index < 0 Or Index > Teacher_Console.ListBox_ClassList.Items.Count - 1 Then Exit Sub
        Teacher_Console.ListBox_ClassList.SelectedIndex = Index
        Student = CStr(Teacher_Console.ListBox_ClassList.SelectedItem)
        Teacher_Console.GetResults(True)

    End Sub

    ''' <summary>
    ''' Shows the report of the class before or after the current one in the console's class list.
    ''' </summary>
    Private Sub PreviousClass_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles PreviousClass.Click, NextClass.Click

        Dim Index As Integer = Teacher_Console.ListBox_Classes.SelectedIndex
        If sender Is PreviousClass Then
            Index -= 1
        Else
            Index += 1
        End If
        If Index < 0 Or Index > Teacher_Console.ListBox_Classes.Items.Count - 1 Then Exit Sub
        If ClassBrowsed = False Then
            ClassBrowsed = True
            OriginalClass = SelectedClass
        End If
        Teacher_Console.ListBox_Classes.SelectedIndex = Index
        SelectedClass = CStr(Teacher_Console.ListBox_Classes.SelectedItem)
        Teacher_Console.GetResults(False, True)

    End Sub

    Private Sub Teacher_Viewer_FormClosed(ByVal sender As Object, ByVal e As System.Windows.Forms.FormClosedEventArgs) Handles Me.FormClosed

        ' The console's student list and lessons still belong to the class chosen there.
        If ClassBrowsed = True Then
            ClassBrowsed = False
            SelectedClass = OriginalClass
            Teacher_Console.ListBox_Classes.SelectedItem = OriginalClass
        End If

    End Sub

#Region "Print"

    ''' <summary>
    ''' Prints the print copy of the report (TextBox1): one line per row, the fields after each ";"
    ''' in a second column.
    ''' </summary>
    Private Sub Button_Print_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Print.Click

        If TextBox1.Text = Nothing Then Exit Sub
        PrintDocument1.DocumentName = Me.Text
        If PrintDialog1.ShowDialog(Me) = DialogResult.OK Then
            Try
                PrintDocument1.Print()
            Catch ex As Exception
                ShowRequest(GetText(126, 0, False), "&OK", "", "", False, 0)
            End Try
        End If

    End Sub

    Private Sub PrintDocument1_BeginPrint(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintEventArgs) Handles PrintDocument1.BeginPrint

        PrintLine = 0

    End Sub

    Private Sub PrintDocument1_PrintPage(ByVal sender As Object, ByVal e As System.Drawing.Printing.PrintPageEventArgs) Handles PrintDocument1.PrintPage

        Dim Lines() As String = TextBox1.Lines
        Dim PrintFont As New Font("Arial", 11)
        Dim LineHeight As Single = PrintFont.GetHeight(e.Graphics)
        Dim Y As Single = e.MarginBounds.Top
        ' The second column starts at two thirds of the printable width.
        Dim SecondColumn As Single = e.MarginBounds.Left + e.MarginBounds.Width * 2 / 3
        While PrintLine < Lines.Length And Y + LineHeight <= e.MarginBounds.Bottom
            Dim Fields() As String = Lines(PrintLine).Split(";"c)
            e.Graphics.DrawString(Fields(0).Trim, PrintFont, Brushes.Black, e.MarginBounds.Left, Y)
            If Fields.Length > 1 Then
                e.Graphics.DrawString(Fields(1).Trim, PrintFont, Brushes.Black, SecondColumn, Y)
            End If
            Y += LineHeight
            PrintLine += 1
        End While
        e.HasMorePages = PrintLine < Lines.Length
        PrintFont.Dispose()

    End Sub

#End Region

End Class
