Partial Public Class Network_Viewer

    ''' <summary>
    ''' Lists the computers that use the program and the classes open on each. Every computer
    ''' keeps a folder saverep\machines2\&lt;ComputerName&gt;, and a class opened on it by
    ''' Teacher_Console is an empty marker file &lt;subject&gt;_&lt;class&gt;.ope in that folder (markers
    ''' older than 50 minutes are removed when the program starts on that computer).
    ''' </summary>
    Public Sub ShowComputers()

        ListView_Computers.Items.Clear()
        If IO.Directory.Exists(saverep & "machines2") = False Then Exit Sub

        Dim Computers() As String = IO.Directory.GetDirectories(saverep & "machines2")
        Array.Sort(Computers)
        For Each ComputerFolder As String In Computers
            Dim Computer As String = IO.Path.GetFileName(ComputerFolder)
            Dim Markers() As String = IO.Directory.GetFiles(ComputerFolder, "*.ope")
            If Markers.Length = 0 Then
                ' A computer with no open class is listed by name only.
                ListView_Computers.Items.Add(New ListViewItem(New String() {Computer, "", ""}))
            Else
                Array.Sort(Markers)
                For Each Marker As String In Markers
                    ' The subject is the part before the first underscore, the class the rest.
                    Dim MarkerName As String = IO.Path.GetFileNameWithoutExtension(Marker)
                    Dim Subject As String = MarkerName
                    Dim TheClass As String = ""
                    If InStr(MarkerName, "_") > 0 Then
                        Subject = MarkerName.Substring(0, InStr(MarkerName, "_") - 1)
                        TheClass = MarkerName.Substring(InStr(MarkerName, "_"))
                    End If
                    ListView_Computers.Items.Add(New ListViewItem(New String() {Computer, Subject, TheClass}))
                Next
            End If
        Next

    End Sub

    Private Sub Button_Close_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Button_Close.Click

        Close()

    End Sub

End Class
