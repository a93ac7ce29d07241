Partial Public Class Teacher_Console
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Counters of the speech-bubble animation (Acounter cycles 1 to 3) and of the user-name
    ''' flashing (Bcounter counts to 20), as on the Start form.
    ''' </summary>
    Private Acounter As Byte
    Private Bcounter As Byte

    ''' <summary>
    ''' Progress of the background worker: the class, student and exercise being copied, and the
    ''' student count as "i/n".
    ''' </summary>
    Dim CurrentClass As String
    Dim CurrentStudent As String
    Dim CurrentExercise As String
    Dim StudentNo As String

    ''' <summary>
    ''' Set once the player has started playing, so the waiting message is cleared only once.
    ''' </summary>
    Dim TSPlayerRun As Boolean

    ''' <summary>
    ''' New name of an exercise when a copy clashes with an existing one (Nothing when there is no
    ''' clash).
    ''' </summary>
    Dim Name2 As String
    ''' <summary>
    ''' Import choice made in ImportExercises: 1, 2 or 3.
    ''' </summary>
    Dim CaseNo As Byte
    ''' <summary>
    ''' Source folder of an import, offered for deletion once the import is done.
    ''' </summary>
    Dim FolderToDelete As String
    ''' <summary>
    ''' Set by the worker when a zip or unzip fails.
    ''' </summary>
    Dim ZipError As Boolean
    ''' <summary>
    ''' Set by the worker when at least one student exercise was copied to the USB drive.
    ''' </summary>
    Dim ExFound As Boolean
    ''' <summary>
    ''' The exercise folder on the USB drive (Drive_Name\Branelio\teacher\language\preps\...).
    ''' </summary>
    Dim USBDirectory As String
    ''' <summary>
    ''' Set once a USB drive has been chosen in this session.
    ''' </summary>
    Dim USBUsed As Boolean
    ''' <summary>
    ''' The teacher's Documents folder, where distributions, address files and imports are made.
    ''' </summary>
    Dim PersoFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.Personal)
    ''' <summary>
    ''' Set when an export is made without a distributor address file.
    ''' </summary>
    Dim NoSale As Boolean
    ''' <summary>
    ''' Set while an import or export is running.
    ''' </summary>
    Dim Porting As Boolean

    ''' <summary>
    ''' Reads the access code ("§" parts) of an exercise file: for an images exercise the text after
    ''' the comma on line 8, otherwise line 16 (the text after its comma if it has one). Lines are
    ''' counted without the blank ones, as Module1.OpenExercise and RewriteFile count them.
    ''' </summary>
    Private Function GetCode(ByVal ExFile As String) As String
        Dim Content As String = ReadThisFile(ExFile)
        Dim Lines(), Parts() As String

        If Content = Nothing Then Return Nothing
        Lines = Content.Split(vbCrLf.ToCharArray, StringSplitOptions.RemoveEmptyEntries)
        If InStr(Lines(1), "images") > 0 Then
            Return Lines(8).Trim.Split(","c)(1).Trim
        End If
        Parts = Lines(16).Trim.Split(","c)
        If Parts.Length = 1 Then
            Return Parts(0).Trim
        End If
        Return Parts(1).Trim
    End Function

    ''' <summary>
    ''' Deletes a folder with everything in it for good. Read-only files (exercise files, media,
    ''' corrections) are made normal first, because Directory.Delete refuses them.
    ''' </summary>
    Private Sub DeleteExercise(ByVal Folder As String)
        If Not Directory.Exists(Folder) Then Exit Sub
        For Each FileName As String In Directory.GetFiles(Folder, "*", SearchOption.AllDirectories)
            File.SetAttributes(FileName, FileAttributes.Normal)
        Next
        Directory.Delete(Folder, True)
    End Sub

    ''' <summary>
    ''' The "added to the list" sound. Returns False when no sound could be played.
    ''' </summary>
    Private Function PlayOnList() As Boolean
        Try
            System.Media.SystemSounds.Asterisk.Play()
            Return True
        Catch ex As Exception
            Return False
        End Try
    End Function

    ''' <summary>
    ''' Downloads Address into the file Destination, overwriting it. Returns True when the whole
    ''' file arrived.
    ''' </summary>
    Private Function DownloadFile(ByVal Address As String, ByVal Destination As String) As Boolean
        Cursor = Cursors.WaitCursor
        Try
            My.Computer.Network.DownloadFile(Address, Destination, "", "", False, 100000, True)
            Return True
        Catch ex As Exception
            Return False
        Finally
            Cursor = Cursors.Default
        End Try
    End Function

End Class
