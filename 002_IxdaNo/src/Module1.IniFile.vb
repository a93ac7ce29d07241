Partial Public Module Module1

    ''' <summary>
    ''' A Windows-style ini file ([Section] lines, then Key=Value lines), read and written in
    ''' managed code with the rules of GetPrivateProfileString and WritePrivateProfileString:
    ''' sections and keys match without regard to case, values are trimmed and lose enclosing
    ''' quotes, and writing creates the file (and the section) when needed.
    ''' </summary>
    Public Class IniFile

        Private ReadOnly FileName As String

        Public Sub New(ByVal Path As String)
            FileName = Path
        End Sub

        ''' <summary>
        ''' The value of Key in Section, or DefaultValue when the file, the section or the key is
        ''' missing.
        ''' </summary>
        Public Function GetString(ByVal Section As String, ByVal Key As String, ByVal DefaultValue As String) As String
            Dim Lines As List(Of String) = ReadLines()
            Dim InSection As Boolean = False
            For Each Line As String In Lines
                Dim Name As String = SectionName(Line)
                If Name IsNot Nothing Then
                    InSection = String.Equals(Name, Section.Trim, StringComparison.OrdinalIgnoreCase)
                ElseIf InSection AndAlso String.Equals(KeyName(Line), Key.Trim, StringComparison.OrdinalIgnoreCase) Then
                    Dim Value As String = Line.Substring(Line.IndexOf("="c) + 1).Trim
                    If Value.Length >= 2 AndAlso ((Value.StartsWith("""") AndAlso Value.EndsWith("""")) OrElse
                                                  (Value.StartsWith("'") AndAlso Value.EndsWith("'"))) Then
                        Value = Value.Substring(1, Value.Length - 2)
                    End If
                    Return Value
                End If
            Next
            Return DefaultValue
        End Function

        ''' <summary>
        ''' Sets Key in Section to Value, adding the key, the section or the file as needed. A
        ''' Value of Nothing removes the key.
        ''' </summary>
        Public Sub WriteString(ByVal Section As String, ByVal Key As String, ByVal Value As String)
            Dim Lines As List(Of String) = ReadLines()
            Dim SectionStart As Integer = -1
            Dim InsertAt As Integer = -1
            For i As Integer = 0 To Lines.Count - 1
                Dim Name As String = SectionName(Lines(i))
                If Name IsNot Nothing Then
                    If SectionStart >= 0 Then Exit For
                    If String.Equals(Name, Section.Trim, StringComparison.OrdinalIgnoreCase) Then
                        SectionStart = i
                        InsertAt = i + 1
                    End If
                ElseIf SectionStart >= 0 Then
                    If String.Equals(KeyName(Lines(i)), Key.Trim, StringComparison.OrdinalIgnoreCase) Then
                        If Value Is Nothing Then
                            Lines.RemoveAt(i)
                        Else
                            Lines(i) = KeyName(Lines(i)) & "=" & Value
                        End If
                        WriteLines(Lines)
                        Exit Sub
                    End If
                    ' A new key goes after the last filled line of its section.
                    If Lines(i).Trim <> "" Then InsertAt = i + 1
                End If
            Next
            If Value Is Nothing Then Exit Sub
            If SectionStart < 0 Then
                If Lines.Count > 0 AndAlso Lines(Lines.Count - 1).Trim <> "" Then Lines.Add("")
                Lines.Add("[" & Section.Trim & "]")
                InsertAt = Lines.Count
            End If
            Lines.Insert(InsertAt, Key.Trim & "=" & Value)
            WriteLines(Lines)
        End Sub

        ' The section name of a "[Name]" line, or Nothing for any other line.
        Private Shared Function SectionName(ByVal Line As String) As String
            Dim Trimmed As String = Line.Trim
            If Trimmed.StartsWith("[") AndAlso Trimmed.Contains("]") Then
                Return Trimmed.Substring(1, Trimmed.IndexOf("]"c) - 1).Trim
            End If
            Return Nothing
        End Function

        ' The key of a "Key=Value" line, or Nothing for a comment or any other line.
        Private Shared Function KeyName(ByVal Line As String) As String
            Dim Trimmed As String = Line.Trim
            If Trimmed.StartsWith(";") OrElse Not Trimmed.Contains("=") Then Return Nothing
            Return Trimmed.Substring(0, Trimmed.IndexOf("="c)).Trim
        End Function

        ' The lines of the file; none when it does not exist. The file is read as UTF-8, or as
        ' Latin-1 when it is not valid UTF-8 (an ini file saved by Windows in its ANSI code page),
        ' so that FRANÇAIS and ESPAÑOL read back either way.
        Private Function ReadLines() As List(Of String)
            If Not IO.File.Exists(FileName) Then Return New List(Of String)
            Dim Bytes() As Byte = IO.File.ReadAllBytes(FileName)
            Dim Content As String
            Try
                Content = New Text.UTF8Encoding(False, True).GetString(Bytes)
                If Content.Length > 0 AndAlso Content(0) = ChrW(&HFEFF) Then Content = Content.Substring(1)
            Catch ex As Text.DecoderFallbackException
                Content = Text.Encoding.GetEncoding(28591).GetString(Bytes)
            End Try
            Return New List(Of String)(Content.Split(New String() {vbCrLf, vbLf}, StringSplitOptions.None))
        End Function

        Private Sub WriteLines(ByVal Lines As List(Of String))
            ' A file read without a final line break got an empty last element; keep one break.
            Dim Content As String = String.Join(vbCrLf, Lines).TrimEnd(ControlChars.Cr, ControlChars.Lf) & vbCrLf
            IO.File.WriteAllText(FileName, Content, New Text.UTF8Encoding(False))
        End Sub

    End Class

End Module
