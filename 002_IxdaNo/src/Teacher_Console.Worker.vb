' Runs as a BackgroundWorker job that copies teaching material and pupil work between the local
' tree built from saverep & language, a Branelio\<teacher>\<language> folder under Drive_Name, and
' the shared COMMON_RESOURCES area, and that also packs or unpacks a zip archive. It takes no
' arguments: every input is a form field that must be set before the worker starts, mainly Busy,
' TaskNo, FileOut, Name2, Classes, CurrentYear, CurrentDate, AllFiles and NewFileName. As it works
' it writes progress and results back into shared fields such as CurrentClass, CurrentStudent,
' StudentNo, CurrentExercise, ExFound, ZipError and FolderToDelete. Tasks 3 and 4 move pupil work
' in opposite directions and decide file by file using last-write times.
Imports System
Imports System.ComponentModel
Imports System.Drawing.Graphics
Imports System.Runtime.InteropServices
Imports System.Threading.CancellationTokenSource
Imports System.Windows.Forms
Imports System.Drawing.Drawing2D
Imports System.Math
Imports System.IO
Imports System.Web
Imports System.Net.Mail
Imports AxWMPLib

Partial Public Class Teacher_Console
    Inherits Form

    ''' <summary>
    ''' Does nothing unless Busy. TaskNo selects one of ten transfers between the saverep tree, the
    ''' Branelio folder on Drive_Name and COMMON_RESOURCES.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(ByVal sender As Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' When Busy is false the handler returns at once. Otherwise both timers are stopped for
        ' the whole transfer, and nothing in this method turns them back on.
        If Busy Then
            Timer_UserName.Enabled = False
            Timer_Animation.Enabled = False
            Dim Message As String
            Dim UseRecycleBin As FileIO.UIOption
            Dim OnePrepNameWanted As String = ""
            ' Only tasks 1 and 2 set the dialog option and the prep name here. Tasks 5 to 8 set
            ' UseRecycleBin themselves, and task 3 uses its own setting. For example, FileOut
            ' "C:\Work\Fractions.prp" gives the prep name "Fractions".
            If TaskNo < 3 Then
                UseRecycleBin = FileIO.UIOption.AllDialogs
                OnePrepNameWanted = Path.GetFileNameWithoutExtension(FileOut)
            End If
            ' Copies a prep from COMMON_RESOURCES into the teacher's own folder. saverep and
            ' language are joined with no separator between them, so any separator has to come
            ' from their values.
            If TaskNo = 1 Then ' Preparer ... General et transfert des fichiers dans le dossier de l'élève
                Message = saverep & language & "\teachers\COMMON_RESOURCES\" & OnePrepNameWanted
                Dim DestinationMessage As String
                ' In Visual Basic a string compared with Nothing is treated as empty. An empty
                ' Name2 therefore also falls through to the prep name.
                If Name2 <> Nothing Then
                    DestinationMessage = saverep & language & "\teachers\" & teacher & "\" & Name2
                Else
                    DestinationMessage = saverep & language & "\teachers\" & teacher & "\" & OnePrepNameWanted
                End If
                ' With AllDialogs the copy shows its progress and conflict dialogs. With
                ' UICancelOption.DoNothing, a user who cancels ends the copy without an exception
                ' being thrown.
                My.Computer.FileSystem.CopyDirectory(Message, DestinationMessage, UseRecycleBin,
                    FileIO.UICancelOption.DoNothing)

            ElseIf TaskNo = 2 Then 'Save the User's documents from Branelio to User
                ' Copies in the reverse direction, from the teacher's folder to COMMON_RESOURCES.
                ' Unlike task 1, it uses FileOut as given, without stripping any extension.
                Dim S As String = saverep & language & "\teachers\" & teacher & "\" & FileOut
                If Name2 <> Nothing Then
                    Message = saverep & language & "\teachers\COMMON_RESOURCES\" & Name2
                Else
                    Message = saverep & language & "\teachers\COMMON_RESOURCES\" & FileOut
                End If

                My.Computer.FileSystem.CopyDirectory(S, Message, UseRecycleBin,
                    FileIO.UICancelOption.DoNothing)
            ElseIf TaskNo = 3 Then 'Save a Users (pupils) Progress Results
                Dim Exercice As String
                Dim Date0, Date1 As Date
                Dim FFC As Boolean
                Dim FileSource As String = ""
                Dim FileDestination As String = ""
                Dim UseRecycleBin2 As FileIO.UIOption
                ' Error-only dialogs keep the many per-exercise copies below running without a
                ' prompt for each one.
                UseRecycleBin2 = FileIO.UIOption.OnlyErrorDialogs
                ' Every class in Classes is walked, each student folder under classes\<class>, and
                ' each exercise folder under each student.
                For j = 0 To Classes.Length - 1
                    CurrentClass = Classes(j).Trim
                    Dim Students() As String = Directory.GetDirectories(saverep & language &
                                                                        "\" & CurrentYear & "\classes\" & CurrentClass)
                    Dim MaxStudent As Byte = Students.Length
                    For i = 0 To Students.Length - 1
                        CurrentStudent = Path.GetFileName(Students(i))
                        ' StudentNo holds a progress string. For example, the third of twelve
                        ' student folders gives "3/12".
                        StudentNo = (i + 1) & "/" & MaxStudent

                        Dim Exercies() As String = Directory.GetDirectories(saverep & language &
                                                                            "\" & CurrentYear & "\classes\" & CurrentClass & "\" & CurrentStudent)
                        For k = 0 To Exercies.Length - 1
                            Exercice = Path.GetFileName(Exercies(k))
                            ' And binds tighter than Or, so an exercise is taken when AllFiles is
                            ' set, or when CurrentDate is set and the folder name contains it, or
                            ' when CurrentDate is empty and the folder has no sol.hen. Because And
                            ' and Or do not short-circuit, the File.Exists check runs for every
                            ' exercise.
                            If (AllFiles Or (CurrentDate <> Nothing And InStr(Exercice, CurrentDate) > 0)) Or
                                (CurrentDate = Nothing And Not File.Exists(saverep & language &
                                                                           "\" & CurrentYear & "\classes\" & CurrentClass & "\" & CurrentStudent & "\" & Exercice & "\sol.hen")) Then

                                ' ExFound only ever becomes True here and is never cleared, so the
                                ' caller has to reset it before starting a new run.
                                ExFound = True
                                ' The class and student folders on the drive are created first,
                                ' because File.Copy below needs the destination folder to exist.
                                If Not Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & CurrentClass) Then
                                    Directory.CreateDirectory(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & CurrentClass)
                                End If
                                If Not Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent) Then
                                    Directory.CreateDirectory(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent)
                                End If
                                FileSource = saverep & language & "\" & CurrentYear & "\classes\" & CurrentClass &
                                                "\" & CurrentStudent & "\do.hen"
                                FileDestination = Drive_Name & "Branelio\" & teacher & "\" & language & "\" _
                                                    & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent & "\do.hen"

                                ' The student's do.hen is copied only when the drive has no copy
                                ' or the local one is newer. For example, a local file written at
                                ' 10:05 replaces a drive copy from 09:30, but not the other way
                                ' round.
                                If File.Exists(FileSource) Then
                                    If File.Exists(FileDestination) Then
                                        Date0 = File.GetLastWriteTime(FileDestination)
                                        Date1 = File.GetLastWriteTime(FileSource)
                                        If Date1 > Date0 Then
                                            File.Copy(FileSource, FileDestination, True)
                                        End If
                                    Else
                                        File.Copy(FileSource, FileDestination, True)
                                    End If
                                End If

                                CurrentExercise = Exercice
                                ' Directory.CreateDirectory returns without error when the folder
                                ' already exists, so after this step the exercise folder exists on
                                ' the drive whichever branch runs.
                                If Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" &
                                                    CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise) = False Then
                                    Directory.CreateDirectory(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear &
                                                    "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise)
                                Else
                                    Directory.CreateDirectory(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear &
                                                    "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise)
                                End If
                                ' AllFiles copies the whole exercise folder, whatever else it
                                ' contains.
                                If AllFiles = True Then

                                    My.Computer.FileSystem.CopyDirectory(saverep & language & "\" & CurrentYear & "\classes\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise, Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise, UseRecycleBin2, FileIO.UICancelOption.DoNothing)

                                Else
                                    ' When the exercise already has a sol.hen, the student's
                                    ' do.hen decides whether only sol.hen needs to be sent.
                                    If File.Exists(saverep & language & "\" & CurrentYear & "\classes\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise & "\sol.hen") Then
                                        If File.Exists(saverep & language & "\" & CurrentYear & "\classes\" & CurrentClass & "\" & CurrentStudent & "\do.hen") Then
                                            Message = ReadThisFile(saverep & language & "\" & CurrentYear & "\classes\" & CurrentClass & "\" & CurrentStudent & "\do.hen")
                                            ' The text is split on CR only. Trim then removes the
                                            ' LF left at the start of each line. The match is by
                                            ' substring, so an exercise named "Ex1" also matches a
                                            ' line containing "Ex10".
                                            Dim L() As String = Message.Split(ControlChars.Cr)
                                            FFC = False
                                            For Il = 0 To L.Length - 1
                                                If InStr(L(Il).Trim, CurrentExercise) > 0 Then
                                                    FFC = True
                                                    Exit For
                                                End If
                                            Next
                                        Else
                                            FFC = False
                                        End If
                                        ' When do.hen lists the exercise, only sol.hen is sent,
                                        ' again only when it is missing on the drive or the local
                                        ' copy is newer. The rest of the exercise folder is not
                                        ' copied.
                                        If FFC Then
                                            If Directory.Exists(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise) = False Then
                                                Directory.CreateDirectory(Drive_Name & "Branelio\" & teacher & "\" & language & "\" _
                                                                          & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise)
                                            End If
                                            FileDestination = Drive_Name & "Branelio\" & teacher & "\" & language & "\" _
                                                                & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise & "\sol.hen"
                                            FileSource = saverep & language & "\" & CurrentYear & "\classes\" & CurrentClass &
                                                            "\" & CurrentStudent & "\" & CurrentExercise & "\sol.hen"
                                            If File.Exists(FileDestination) Then
                                                Date0 = File.GetLastWriteTime(FileDestination)
                                                Date1 = File.GetLastWriteTime(FileSource)
                                                If Date1 > Date0 Then
                                                    File.Copy(FileSource, FileDestination, True)
                                                End If
                                            Else
                                                File.Copy(FileSource, FileDestination, True)
                                            End If
                                        Else
                                            ' When do.hen is missing or does not list the
                                            ' exercise, the whole exercise folder is copied.
                                            My.Computer.FileSystem.CopyDirectory(saverep & language & "\" & CurrentYear &
                                                                                "\classes\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise,
                                                                                Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear &
                                                                                    "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise, UseRecycleBin2,
                                                                                    FileIO.UICancelOption.DoNothing)
                                        End If

                                    Else

                                        ' An exercise that has no sol.hen is copied as a whole
                                        ' folder.
                                        My.Computer.FileSystem.CopyDirectory(saverep & language & "\" & CurrentYear & "\classes\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise, Drive_Name & "Branelio\" & teacher & "\" & language & "\" _
                                                & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise, UseRecycleBin2, FileIO.UICancelOption.DoNothing)

                                    End If
                                End If
                            End If
                        Next
                    Next
                Next

            ElseIf TaskNo = 4 Then 'Save a Users (pupils) Progress Results standing
                'Transfert seulement des docs ajoutés par l'élève entre deux transferts minimum
                Dim FileSource, FileDestination As String
                Dim Date0, Date1 As Date
                Dim DoTheCopy As Boolean
                Dim DoTheCopy2 As Boolean
                FileSource = ""
                FileDestination = ""

                ' Task 4 runs the other way, from the drive back into the local classes tree.
                ' Classes, students and exercises are therefore listed from the drive folders, not
                ' the local ones.
                For j = 0 To Classes.Length - 1
                    CurrentClass = Classes(j).Trim
                    Dim Students() As String = Directory.GetDirectories(Drive_Name & "Branelio\" & teacher &
                                                                            "\" & language & "\" & CurrentYear & "\" & CurrentClass)
                    Dim MaxStudent As Byte = Students.Length
                    For i = 0 To Students.Length - 1
                        CurrentStudent = Path.GetFileName(Students(i).Trim)
                        StudentNo = (i + 1) & "/" & MaxStudent
                        ' do.hen comes back only when the drive copy is newer than the local one
                        ' or the local one is missing. Here Date1 is the drive time and Date0 the
                        ' local time.
                        FileSource = Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear &
                                                "\" & CurrentClass & "\" & CurrentStudent & "\do.hen"
                        If File.Exists(FileSource) Then
                            Date1 = File.GetLastWriteTime(FileSource)
                            FileDestination = saverep & language & "\" & CurrentYear & "\classes\" & _
                                               CurrentClass & "\" & CurrentStudent & "\do.hen"
                            If File.Exists(FileDestination) Then
                                Date0 = File.GetLastWriteTime(FileDestination)
                                If Date1 > Date0 Then
                                    DoTheCopy = True
                                Else
                                    DoTheCopy = False
                                End If
                            Else
                                DoTheCopy = True
                            End If
                        Else
                            DoTheCopy = False
                        End If
                        ' DoTheCopy is reused for each exercise below, and every branch there sets
                        ' it before it is read.
                        If DoTheCopy Then
                            File.Copy(FileSource, FileDestination, True)
                        End If
                        Dim Exercies() As String = Directory.GetDirectories(Drive_Name & "Branelio\" & teacher &
                                                                            "\" & language & "\" & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent)
                        For k = 0 To Exercies.Length - 1
                            CurrentExercise = Path.GetFileName(Exercies(k).Trim)
                            FileSource = Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear &
                                                "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise & "\sol.hen"
                            ' In this part the roles are reversed: Date0 is the drive time and
                            ' Date1 the local time. A CompareTo result of -1 or 0 means the drive
                            ' sol.hen is not newer, so nothing is copied.
                            If File.Exists(FileSource) Then
                                DoTheCopy2 = True
                                Date0 = File.GetLastWriteTime(FileSource)
                                FileDestination = saverep & language & "\" & CurrentYear & "\classes\" & _
                                                    CurrentClass & "\" & CurrentStudent & "\" & _
                                         CurrentExercise & "\sol.hen"
                                If File.Exists(FileDestination) Then
                                    Date1 = File.GetLastWriteTime(FileDestination)
                                    Select Case Date0.CompareTo(Date1)
                                        Case -1, 0
                                            DoTheCopy = False
                                        Case Else
                                            DoTheCopy = True
                                    End Select
                                Else
                                    DoTheCopy = True
                                End If
                            Else
                                DoTheCopy2 = False
                                DoTheCopy = False
                            End If

                            ' After sol.hen, each *.cor file in the drive's exercise folder is
                            ' copied in. The ReadOnly attribute is cleared first because File.Copy
                            ' cannot overwrite a read-only file, and it is set again after the
                            ' copy.
                            If DoTheCopy Then
                                File.Copy(FileSource, FileDestination, True)
                                Dim FilesArray() As String = Directory.GetFiles(Drive_Name & "Branelio\" & teacher &
                                                                                "\" & language & "\" & CurrentYear & "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise, "*.cor")
                                For l = 0 To FilesArray.Length - 1
                                    FileSource = FilesArray(l).Trim
                                    FileDestination = saverep & language & "\" & CurrentYear & "\classes\" &
                                                    CurrentClass & "\" & CurrentStudent & "\" & _
                                                     CurrentExercise & "\" & Path.GetFileName(FileSource)
                                    If File.Exists(FileDestination) Then
                                        File.SetAttributes(FileDestination, FileAttributes.Normal)
                                    End If
                                    File.Copy(FileSource, FileDestination, True)
                                    File.SetAttributes(FileDestination, FileAttributes.ReadOnly)
                                Next
                            End If
                            ' This runs only when the drive holds sol.hen for the exercise and the
                            ' copy above happened on this pass.
                            If DoTheCopy2 = True AndAlso DoTheCopy Then
                                ' When the drive's do.hen mentions the exercise, every file
                                ' directly in the drive's exercise folder is deleted except those
                                ' whose path contains "sol.hen". This includes the *.cor files
                                ' just copied to the local side. Subfolders are left alone.
                                FileSource = Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear &
                                                "\" & CurrentClass & "\" & CurrentStudent & "\do.hen"
                                If File.Exists(FileSource) Then
                                    Message = ReadThisFile(FileSource)

                                    If InStr(Message, CurrentExercise) > 0 Then
                                        Dim FilesArray() As String = Directory.GetFiles(Drive_Name & "Branelio\" & teacher & "\" & language & "\" & CurrentYear &
                                                                                "\" & CurrentClass & "\" & CurrentStudent & "\" & CurrentExercise)
                                        For l = 0 To FilesArray.Length - 1
                                            FileSource = FilesArray(l)
                                            ' The test is made against the full path, so a folder
                                            ' name containing "sol.hen" would keep every file in
                                            ' that exercise folder.
                                            If InStr(FileSource, "sol.hen") = 0 Then
                                                If File.Exists(FileSource) Then
                                                    ' Attributes are reset first because File.Delete
                                                    ' refuses to remove a read-only file.
                                                    File.SetAttributes(FileSource, FileAttributes.Normal)
                                                    File.Delete(FileSource)
                                                End If
                                            End If

                                        Next
                                    End If
                                End If

                            End If
                        Next
                    Next
                Next

            ElseIf TaskNo = 5 Then ' Save Users' Exercises
                ' Task 5 copies preps from the drive's preps folder into the teacher's local
                ' folder. Entries equal to "Cancel" are skipped.
                UseRecycleBin = FileIO.UIOption.AllDialogs
                For j = 0 To Classes.Length - 1 ' That number is the number of the directory that we are treating
                    If Classes(j).Trim <> "Cancel" Then

                        ' An entry such as "Fractions;Fractions2" takes "Fractions" from the drive
                        ' and stores it as "Fractions2". Parts after the second are ignored, and a
                        ' single-part entry keeps its own name. Name2 and USBDirectory are shared
                        ' fields, so they keep the last entry's values after the loop.
                        Dim Strings() As String = Classes(j).Trim.Split(";")
                        If Strings.Length - 1 > 0 Then
                            OnePrepNameWanted = Strings(0).Trim
                            Name2 = Strings(1).Trim
                        Else
                            OnePrepNameWanted = Classes(j).Trim
                            Name2 = Nothing
                        End If
                        USBDirectory = Drive_Name & "Branelio\" & teacher & "\" & language & "\preps\" & OnePrepNameWanted

                        If Name2 <> Nothing Then
                            Message = saverep & language & "\teachers\" & teacher & "\" & Name2
                        Else
                            Message = saverep & language & "\teachers\" & teacher & "\" & OnePrepNameWanted
                        End If

                        My.Computer.FileSystem.CopyDirectory(USBDirectory, Message, UseRecycleBin,
                                                                         FileIO.UICancelOption.DoNothing)

                    End If
                Next
            ElseIf TaskNo = 6 Then 'Put Teachers' Exercises On The Pupil's computer
                ' Task 6 copies preps from the teacher's local folder onto the drive. It has no
                ' "Cancel" check.
                Dim S As String
                Dim S2() As String
                UseRecycleBin = FileIO.UIOption.AllDialogs
                For j = 0 To Classes.Length - 1

                    S = Classes(j)
                    S2 = S.Split(";")
                    ' An entry that splits into exactly two parts is stored on the drive under its
                    ' first part's name. With three parts, as in "Prep;Alias;X", the second part
                    ' names the drive folder.
                    If S2.Length = 2 Then
                        OnePrepNameWanted = S2(0).Trim
                        Name2 = Nothing
                    Else
                        OnePrepNameWanted = S2(0).Trim
                        Name2 = S2(1).Trim
                    End If
                    Message = saverep & language & "\teachers\" & teacher & "\" & OnePrepNameWanted
                    If Name2 <> Nothing Then
                        USBDirectory = Drive_Name & "Branelio\" & teacher & "\" & language & "\preps\" & Name2
                    Else
                        USBDirectory = Drive_Name & "Branelio\" & teacher & "\" & language & "\preps\" & OnePrepNameWanted
                    End If

                    My.Computer.FileSystem.CopyDirectory(Message, USBDirectory, UseRecycleBin,
                                    FileIO.UICancelOption.DoNothing)
                Next

            ElseIf TaskNo = 7 Then 'Get Teachers' Exercises from a COMMON CD Drive
                UseRecycleBin = FileIO.UIOption.AllDialogs
                ' Each entry reads "language;source folder;destination name". The first part takes
                ' the place that language has in other paths and is joined straight after saverep.
                ' The entry is skipped when that part is "Cancel".
                For j = 0 To Classes.Length - 1

                    Dim Entry As String = Classes(j).Trim
                    Dim StringArray() As String = Entry.Split(";")
                    Dim FileName As String = StringArray(0).Trim
                    If FileName <> "Cancel" Then
                        Dim File_and_Directory_Source = StringArray(1).Trim
                        OnePrepNameWanted = Path.GetFileName(File_and_Directory_Source)
                        Dim Destination_Name = StringArray(2).Trim
                        My.Computer.FileSystem.CopyDirectory(File_and_Directory_Source, saverep & FileName &
                                        "\teachers\COMMON_RESOURCES\" & Destination_Name, UseRecycleBin,
                                        FileIO.UICancelOption.DoNothing)
                    End If

                Next
            ElseIf TaskNo = 8 Then 'Save Users' Exercises into a COMMON CD
                UseRecycleBin = FileIO.UIOption.AllDialogs
                ' Each entry reads "source folder;destination folder", given as full paths. It is
                ' skipped only when the whole entry is "Cancel".
                For j = 0 To Classes.Length - 1

                    Dim Entry As String = Classes(j).Trim
                    If Entry <> "Cancel" Then
                        Dim StringArray2() As String = Entry.Split(";")
                        Message = StringArray2(0).Trim
                        Dim Destination_Name2 = StringArray2(1).Trim
                        My.Computer.FileSystem.CopyDirectory(Message, Destination_Name2, UseRecycleBin, FileIO.UICancelOption.DoNothing)
                    End If
                Next
            ElseIf TaskNo = 9 Then
                ' NewFileName reads "folder;zip name". For example, "D:\Out;data.zip" creates
                ' D:\Out and zips the sibling folder "D:\Out_Temp¤" into D:\Out\data.zip.
                Dim FolderAndZip() As String = NewFileName.Split(";")
                Dim ZipFolder As String = FolderAndZip(0).Trim
                Directory.CreateDirectory(ZipFolder)
                Dim ZipResult As Byte = Zip(ZipFolder & "_Temp¤", ZipFolder & "\" & FolderAndZip(1).Trim)
                ' A result of 0 from Zip is the only failure signal checked. ZipError is only ever
                ' set to True here, so the caller has to clear it beforehand.
                If ZipResult = 0 Then
                    ZipError = True
                End If
                ' The temporary folder is deleted permanently, without the recycle bin, whether or
                ' not the zip succeeded.
                My.Computer.FileSystem.DeleteDirectory(ZipFolder & "_Temp¤", FileIO.UIOption.OnlyErrorDialogs, FileIO.RecycleOption.DeletePermanently)
            ElseIf TaskNo = 10 Then
                ' NewFileName again reads "folder;zip name". The folder and the zip name are
                ' passed to UnZip as given.
                Dim FolderAndZip() As String = NewFileName.Split(";")
                Dim z As String = FolderAndZip(0).Trim
                ' The folder is kept in the shared FolderToDelete field, so it is still available
                ' after the worker ends.
                FolderToDelete = z
                Dim ZipName As String = FolderAndZip(1).Trim
                Dim UnZipResult As Byte = UnZip(z, ZipName)
                If UnZipResult = 0 Then
                    ZipError = True
                End If

            End If
        End If
    End Sub
End Class
