Partial Public Module Module1

    ''' <summary>
    ''' The class, student and student exercise folder being looked at in the console and its
    ''' viewers: saverep\language\CurrentYear\classes\SelectedClass\Student\SelectedExercise.
    ''' </summary>
    Public SelectedClass As String
    Public Student As String
    Public SelectedExercise As String

    ''' <summary>
    ''' Second step of OpenExercise, once the access code is checked. Returns comes in as
    ''' "type,exercise file" and goes on as "type,code state,load", where load is 1 when the code
    ''' state allows the exercise (above 0) and its file is still there, since the check ran
    ''' asynchronously. The screen that asked (the console when it is shown, otherwise the
    ''' audio/video editor, as in OpenExercise) then opens it or refuses it.
    ''' </summary>
    Sub OpenExercise2(State As Byte)
        Dim ExType As String = Returns.Substring(0, Returns.IndexOf(","))
        Dim ExFile As String = Returns.Substring(Returns.IndexOf(",") + 1)
        Dim Load As Byte = 0

        If State > 0 AndAlso IO.File.Exists(ExFile) Then Load = 1
        ' A refused exercise is held nowhere, so a later Back does not load it.
        If Load = 0 Then HoldEx = Nothing
        Returns = ExType & "," & State & "," & Load

        If Teacher_Console.Visible Then
            Teacher_Console.OpenExercise3()
        Else
            Audio_Video.OpenExercise3()
        End If
    End Sub

End Module
