' Tests of the text table: LoadXML and GetText as the start screen uses them, and Texts.xml holding a
' text for every id and table that the code of both programs asks for.

Public Class TextsTests
    Implements IDisposable

    Private ReadOnly D As New DataFolder

    Public Sub Dispose() Implements IDisposable.Dispose
        ' Setting the default form to Nothing on the UI thread makes the next test's
        ' My.Forms.Start a new instance.
        Ui.Run(Sub() IxdaNo.My.MyProject.Forms.Start = Nothing)
        D.Dispose()
    End Sub

    <Fact>
    Public Sub TheSubjectListShowsItsCaptionsFromTheTable()
        ' Each line of start.dat becomes a subject, which the list shows after a non-breaking
        ' space (ChrW(160)).
        D.Write("start.dat", "English" & vbCrLf & "Spanish")
        IxdaNo.Module1.DefaultLanguage = "ENGLISH"
        IxdaNo.Module1.LoadXML()
        Dim Start = IxdaNo.My.MyProject.Forms.Start
        Ui.Run(Sub() Start.GetSubjects(False))
        ' Start.Teachers.vb tells the heading from the subjects by its text: " Subjects".
        Assert.Equal(" Subjects", Ui.Run(Function() CStr(Start.ListBox_Names.Items(0))))
        Assert.Equal(ChrW(160) & "English", Ui.Run(Function() CStr(Start.ListBox_Names.Items(1))))
        Assert.NotEqual("", Ui.Run(Function() Start.Button_AddName.Text))
    End Sub

    <Fact>
    Public Sub EveryTextTheCodeAsksForIsInTheTable()
        Dim Root As New DirectoryInfo(Application.StartupPath)
        ' Walks up from the startup folder to the one that holds both programs' source folders.
        Do Until Directory.Exists(Path.Combine(Root.FullName, "002_IxdaNo"))
            Root = Root.Parent
        Loop
        Dim Table = XDocument.Load(Path.Combine(Application.StartupPath, "Texts.xml"))
        Dim Missing As New List(Of String)
        For Each Program In {"IxdaNo", "ObriBex"}
            Dim Folder As String = Path.Combine(Root.FullName, If(Program = "IxdaNo", "002_IxdaNo", "001_ObriBex"), "src")
            Dim Part = Table.Descendants("program").Where(Function(p) p.Attribute("name").Value = Program).ToList()
            For Each Source In Directory.GetFiles(Folder, "*.vb").Where(Function(f) Not f.EndsWith("Module1.Unreached.vb"))
                ' Matches GetText(id) or GetText(id, table) and GetVolText(id); group 2 is the id
                ' and group 3 the table number.
                For Each Call1 As Text.RegularExpressions.Match In Text.RegularExpressions.Regex.Matches(File.ReadAllText(Source), "\bGet(Vol)?Text\(\s*(\d+)\s*(?:,\s*(\d+))?")
                    Dim Id As String = Call1.Groups(2).Value
                    ' For example, GetVolText(5) is looked up in table 2, GetText(7, 3) in table 3
                    ' and GetText(7) in table 0.
                    Dim TableNo As String = If(Call1.Groups(1).Success, "2", If(Call1.Groups(3).Success, Call1.Groups(3).Value, "0"))
                    ' An id whose text is empty counts as missing.
                    Dim Found = Part.Elements("table").Where(Function(t) t.Attribute("id").Value = TableNo).Elements("t").Any(Function(t) t.Attribute("id").Value = Id AndAlso t.Value <> "")
                    If Not Found Then Missing.Add(Program & " " & TableNo & ":" & Id & " (" & Path.GetFileName(Source) & ")")
                Next
            Next
        Next
        ' A call repeated in one file is reported once.
        Assert.Empty(Missing.Distinct())
    End Sub
End Class
