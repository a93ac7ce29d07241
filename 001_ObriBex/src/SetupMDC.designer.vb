<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupMDC
    Inherits System.Windows.Forms.Form

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ListBox_Sorter As System.Windows.Forms.ListBox
    Friend WithEvents Timer_StartUp As System.Windows.Forms.Timer
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents RadioButtonM02 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonM20 As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Explanations As System.Windows.Forms.Button
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents Button_DeleteCode As System.Windows.Forms.Button
    Friend WithEvents Label_NewKey As System.Windows.Forms.Label
    Friend WithEvents Button_NewKey As System.Windows.Forms.Button
    Friend WithEvents Label_PasswordForgotten As System.Windows.Forms.Label
    Friend WithEvents Label_DeleteAccount As System.Windows.Forms.Label
    Friend WithEvents Button_DeleteAccount As System.Windows.Forms.Button
    Friend WithEvents Button_DeleteSubject As System.Windows.Forms.Button
    Friend WithEvents Label_DeleteSubject As System.Windows.Forms.Label
    Friend WithEvents Label_Subjects As System.Windows.Forms.Label
    Friend WithEvents Button_Subjects As System.Windows.Forms.Button
    Friend WithEvents Button_CheckList As System.Windows.Forms.Button
    Friend WithEvents Label_Language As System.Windows.Forms.Label
    Friend WithEvents Timer_ShowButtons As System.Windows.Forms.Timer
    Friend WithEvents Label_Test As System.Windows.Forms.Label
    Friend WithEvents RadioButtonM04 As System.Windows.Forms.RadioButton
    Friend WithEvents RadioButtonM10 As System.Windows.Forms.RadioButton
    Friend WithEvents Button_Language As System.Windows.Forms.Button
    Friend WithEvents Label_ToDo As System.Windows.Forms.Label
    Friend WithEvents ListBox1 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox2 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox3 As System.Windows.Forms.ListBox
    Friend WithEvents ListBox4 As System.Windows.Forms.ListBox
    Friend WithEvents Panel_Splash As System.Windows.Forms.Panel
    Friend WithEvents Label_Distribution As System.Windows.Forms.Label
    Friend WithEvents Label_ClickToStart As System.Windows.Forms.Label
    Friend WithEvents Label_Details As System.Windows.Forms.Label
    Friend WithEvents Label_Title As System.Windows.Forms.Label
    Friend WithEvents Panel_Splash_Shadow As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents Button_RemoveComputer As System.Windows.Forms.Button
    Friend WithEvents Label_RemoveComputer As System.Windows.Forms.Label
    Friend WithEvents RichTextBox_Setup As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox_Setup As System.Windows.Forms.TextBox
    Friend WithEvents LinkLabel_MasterSetup As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel_RoundShape As System.Windows.Forms.Panel
    Friend WithEvents Label_Branelio As System.Windows.Forms.Label
    Friend WithEvents Label_System As System.Windows.Forms.Label
    Friend WithEvents Label_Step2 As System.Windows.Forms.Label
    Friend WithEvents Label_Step3 As System.Windows.Forms.Label
    Friend WithEvents Label_Step4 As System.Windows.Forms.Label
    Friend WithEvents Label_Step9 As System.Windows.Forms.Label
    Friend WithEvents Label_Step8 As System.Windows.Forms.Label
    Friend WithEvents Label_Step10 As System.Windows.Forms.Label
    Friend WithEvents Label_Step11 As System.Windows.Forms.Label
    Friend WithEvents LinkLabel_HideServerHelp As System.Windows.Forms.LinkLabel
    Friend WithEvents Panel_Backdrop As System.Windows.Forms.Panel
    Friend WithEvents Button_Admin_3 As System.Windows.Forms.Button
    Friend WithEvents Button_Admin_2 As System.Windows.Forms.Button
    Public InstallAborted As Boolean
    Private StrProgramFilesPath As String
    Private FirstTime As Boolean
    Friend WithEvents Process_Updater As System.Diagnostics.Process
    Private DistributionLicense As Boolean
    Friend WithEvents BackgroundWorker_Update As System.ComponentModel.BackgroundWorker
    Private UpdateAvailable As Boolean
    Friend WithEvents LinkLabel_FTP As System.Windows.Forms.LinkLabel
    Friend WithEvents LinkLabel_Video As System.Windows.Forms.LinkLabel
    Friend WithEvents RadioButtonM30 As System.Windows.Forms.RadioButton
    Friend WithEvents GroupBox_Setup As System.Windows.Forms.GroupBox
    Friend WithEvents Button_CreateINI As System.Windows.Forms.Button
    Friend WithEvents Button_Password As System.Windows.Forms.Button
    Friend WithEvents Button_SchoolYear As System.Windows.Forms.Button
    Friend WithEvents Button_AddSubject As System.Windows.Forms.Button
    Private FolderNo As Byte
    Friend WithEvents Button_Audio As System.Windows.Forms.Button
    Friend WithEvents Button_Branelio As System.Windows.Forms.Button
    Friend WithEvents RadioButtonM06 As System.Windows.Forms.RadioButton

    Public Declare Auto Function FindWindow Lib "USER32.DLL" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr
End Class
