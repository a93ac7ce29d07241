Partial Class Teacher_Console
    Inherits System.Windows.Forms.Form

    Friend WithEvents Panel_Overlay1 As Panel
    Friend WithEvents SpeechLines As ListBox
    Friend WithEvents Timer_Animation As Timer
    Friend WithEvents Button_Access As Button
    Friend WithEvents Button_Reception As Button
    Friend WithEvents Button_Quit As Button
    Friend WithEvents Button_WorkOut As Button
    Friend WithEvents Button_Exercises As Button
    Friend WithEvents Button_GradesIn As Button
    Friend WithEvents Button_Edition As Button
    Friend WithEvents FrontDoor As Button
    Friend WithEvents Timer_UserName As Timer
    Friend WithEvents TextBox_UserName As TextBox
    Friend WithEvents Button_Resources As Button
    Friend WithEvents Panel_Overlay2 As Panel
    Friend WithEvents ListBox_Open As System.Windows.Forms.ListBox
    Friend WithEvents ListBox_Classes As System.Windows.Forms.ListBox
    Friend WithEvents ListBox_Class As ListBox
    Friend WithEvents ListBox_Perso As ListBox
    Friend WithEvents ListBox_Common As ListBox
    Friend WithEvents Bin As Button
    Friend WithEvents Label_Common As Label
    Friend WithEvents Label_Perso As Label
    Friend WithEvents Label_Class As Label
    Friend WithEvents Label_Open As Label
    Friend WithEvents Label_Classes As Label
    Friend WithEvents Button_Back As Button
    Friend WithEvents Button_NewProject As Button
    Friend WithEvents Button_Help As Button
    Friend WithEvents Button_AddClass As Button
    Friend WithEvents Button_OpenClass As Button
    Friend WithEvents Button_Quit2 As Button

End Class
