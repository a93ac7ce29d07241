' Test helper: each test lays out its own data folder in a temp directory and points saverep at it
' (saverep ends with "\", as the setup program writes it; MONO_IOMAP=all maps the backslashes).

Public Class DataFolder
    Implements IDisposable

    Public ReadOnly Root As String

    Public Sub New()
        Root = Path.Combine(Path.GetTempPath(), "lab-" & Guid.NewGuid().ToString("N"))
        Directory.CreateDirectory(Root)
        IxdaNo.Module1.saverep = Root & "\"
    End Sub

    ' Writes a file under the data folder, making its folders.
    Public Sub Write(relative As String, text As String)
        Dim Full As String = Path.Combine(Root, relative.Replace("\", "/"))
        Directory.CreateDirectory(Path.GetDirectoryName(Full))
        File.WriteAllText(Full, text)
    End Sub

    Public Function Read(relative As String) As String
        Return File.ReadAllText(Path.Combine(Root, relative.Replace("\", "/")))
    End Function

    Public Function Exists(relative As String) As Boolean
        Dim Full As String = Path.Combine(Root, relative.Replace("\", "/"))
        Return File.Exists(Full) OrElse Directory.Exists(Full)
    End Function

    Public Sub Dispose() Implements IDisposable.Dispose
        Try
            Directory.Delete(Root, True)
        Catch ex As IOException
        End Try
    End Sub
End Class
