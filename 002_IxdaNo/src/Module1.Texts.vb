Partial Public Module Module1

    ' The texts of Texts.xml, keyed "language|program|table|id". LoadXML fills it.
    Private TextTable As Dictionary(Of String, String)
    ' The programs that have texts in Texts.xml.
    Private TextPrograms As List(Of String)

    ''' <summary>
    ''' Reads Texts.xml from the program folder. Every language is kept, because Start and SetupMDC
    ''' call this before DefaultLanguage is known and the language can change while they run.
    ''' </summary>
    Public Sub LoadXML()
        Dim Table As New Dictionary(Of String, String)
        Dim Programs As New List(Of String)
        Dim Doc As XDocument = XDocument.Load(Application.StartupPath & "\Texts.xml")
        For Each Lang As XElement In Doc.Root.Elements("language")
            For Each Prog As XElement In Lang.Elements("program")
                If Not Programs.Contains(Prog.@name) Then Programs.Add(Prog.@name)
                For Each Tbl As XElement In Prog.Elements("table")
                    For Each T As XElement In Tbl.Elements("t")
                        Table(Lang.@name & "|" & Prog.@name & "|" & Tbl.@id & "|" & T.@id) = T.Value
                    Next
                Next
            Next
        Next
        TextPrograms = Programs
        TextTable = Table
    End Sub

    ''' <summary>
    ''' The text number id of the given table in DefaultLanguage, or in ENGLISH when that language
    ''' has no such text; "" when the id is not in the table. IxdaNo and ObriBex number their texts
    ''' each on their own, so the program whose code calls picks its part of the file (any other
    ''' caller gets IxdaNo's). No caller sets flag; it changes nothing.
    ''' </summary>
    <Runtime.CompilerServices.MethodImpl(Runtime.CompilerServices.MethodImplOptions.NoInlining)>
    Public Function GetText(ByVal id As Integer, Optional ByVal table As Integer = 0, Optional ByVal flag As Boolean = False) As String
        Dim Program As String = Reflection.Assembly.GetCallingAssembly().GetName().Name
        If TextTable Is Nothing Then LoadXML()
        If Not TextPrograms.Contains(Program) Then Program = "IxdaNo"
        Dim Key As String = "|" & Program & "|" & table & "|" & id
        Dim Found As String = Nothing
        If TextTable.TryGetValue(DefaultLanguage & Key, Found) Then Return Found
        If TextTable.TryGetValue("ENGLISH" & Key, Found) Then Return Found
        Return ""
    End Function

End Module
