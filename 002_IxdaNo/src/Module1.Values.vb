Partial Public Module Module1

    ' Program-wide values read by both programs (IxdaNo and ObriBex). Each is set by the code that
    ' owns it (Start_Load, ReadLicense, the subject and teacher lists, the forms); only values
    ' that no code sets get their starting value here.

    ' Settings and identity, from Branelio.ini, the registry and the licence file.
    Public saverep As String            ' common data folder (ini [Settings] Common), ends with "\"
    Public DefaultLanguage As String    ' FRANÇAIS, ENGLISH, ENGLISH_US, ITALIANO, ESPAÑOL or DEUTSCH
    Public ComputerName As String
    Public CurrentYear As String        ' school-year folder name, "2024_25", or "2024"
    Public language As String           ' the chosen subject
    Public teacher As String            ' the chosen teacher
    Public WinVerNo As Integer          ' 5 = XP, 6 = Vista, 7 = Windows 7, 8 = Windows 8 and later
    Public IsXP As Boolean
    Public ShutDown As Boolean          ' the Windows session is ending
    Public School As String             ' licensed school name
    Public MaxNo As Integer             ' licensed seats
    Public DistributionOK As Boolean
    Public IsMaster As Boolean          ' this computer is listed in master.dat
    Public UpdateCheck As Boolean
    Public OpenPersoFolder As String    ' first folder of the file dialogs
    Public DeviceRequired As String     ' capture device named in MWA_vol.ini [Volume] DeviceMic
    Public StrProgramFilesPath As String
    Public GradeSystem As Byte          ' grade.dat
    Public SubjectTotal As Integer      ' lines of start.dat

    ' Nothing in either program sets these two; they are fixed at the start of the program.
    ' ProgDataFolder is the common application-data folder (CefSharp cache, set.htm).
    Public ProgDataFolder As String = Environment.GetFolderPath(Environment.SpecialFolder.CommonApplicationData)
    ' TheSeparator is the decimal mark of the current culture ("." or ",").
    Public TheSeparator As String = Globalization.CultureInfo.CurrentCulture.NumberFormat.NumberDecimalSeparator

    ' files(118) is the icon that SetApplicationIcon puts on every form it is given (Sleep's
    ' hidden form): the blank.ico shipped beside the program.
    Public files() As String = IconFiles()

    ' Layout: the forms are drawn for 1024 x 768 and Start sets the factors from its own size.
    ' Until then the scale is 1:1.
    Public ScaleW As Double = 1
    Public ScaleH As Double = 1

    ' Window position and state handed from one screen to the next.
    Public TheLeft As Integer
    Public TheTop As Integer
    Public LastWindowState As Integer   ' 1 = maximized, 0 = normal
    Public Transitioning As Boolean     ' a screen change is under way
    Public ToLeft As Boolean

    ' The exercise in hand (Audio_Video, Images, MoveObjects, Teacher_Console).
    Public IsVideo As Boolean
    Public ExName As String
    Public FilesHome As String          ' folder of the exercise, ends with "\"
    Public NewFileName As String
    Public NewExercise As Boolean
    Public UseLanguage As Boolean       ' instructions in the subject's language
    Public Attempts As Byte
    Public Previews As Byte
    Public Dtype As Byte
    Public R2L As Byte
    Public Beeped As Boolean
    Public CefInit As Boolean           ' Cef.Initialize has run (once per process)

    ' Recording times (Environment.TickCount), set by the recording screens.
    Public RecStart As Long
    Public PauseLength As Long

    Private Function IconFiles() As String()
        Dim TheFiles(118) As String
        TheFiles(118) = IO.Path.Combine(Application.StartupPath, "blank.ico")
        Return TheFiles
    End Function

End Module
