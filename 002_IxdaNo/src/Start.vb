' Designer-side part of a Windows Forms window that declares the controls, timers, background
' worker and process component its event handlers attach to, together with a few state flags, a
' NAudio recording field and a Win32 window lookup. The constructor builds the controls through
' InitializeComponent, and Dispose releases the component container before the base form.
Imports NAudio.Wave
Imports System.ComponentModel
Imports Ionic.Zip
Imports Microsoft.Win32
Imports System.Data.OleDb
Imports ManagedWinapi.Windows
Imports System.Threading
Imports System.Runtime.InteropServices

<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Public Class Start
    Inherits System.Windows.Forms.Form

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ''' <summary>
    ''' WithEvents lets handlers declared with Handles attach to these members, so assigning a new
    ''' instance to one moves its handlers to the new object.
    ''' </summary>
    Friend WithEvents SpeechLines As ListBox
    Friend WithEvents Timer_Animation As System.Windows.Forms.Timer
    Friend WithEvents FrontDoor As Button
    Friend WithEvents ListBox_Sorter As ListBox
    Friend WithEvents Label_Click As Label
    Friend WithEvents Timer_Label_Click As System.Windows.Forms.Timer
    Friend WithEvents Panel_List As Panel
    Friend WithEvents Button_DeleteName As Button
    Friend WithEvents Button_AddName As Button
    Friend WithEvents ListBox_Names As ListBox
    Friend WithEvents Select_Base As Button
    Friend WithEvents Label_Test As Label
    Friend WithEvents Label_FreeSpace As Label
    Friend WithEvents TextBox_Help As TextBox
    Friend WithEvents Button_Password As Button
    Friend WithEvents Timer_Start As System.Windows.Forms.Timer
    Friend WithEvents Panel_Splash As Panel
    Friend WithEvents Label_Details As Label
    Friend WithEvents Label_Title As Label
    Friend WithEvents Panel_Splash_Shadow As Button
    Friend WithEvents Label_ClickToStart As Label
    Friend WithEvents ListBox4 As ListBox
    Friend WithEvents ListBox3 As ListBox
    Friend WithEvents ListBox2 As ListBox
    Friend WithEvents ListBox1 As ListBox
    Friend WithEvents Label_Distribution As Label
    Friend WithEvents Panel_RoundShape As Panel
    Friend WithEvents Label_Branelio As Label
    Friend WithEvents Label_System As Label
    Friend WithEvents Speech As Button
    Friend WithEvents Button_Animation As Button
    Friend WithEvents ListBox_Spare As ListBox
    ''' <summary>
    ''' As a WithEvents member, the worker's DoWork, ProgressChanged and RunWorkerCompleted events
    ''' can be handled on this form.
    ''' </summary>
    Friend WithEvents BackgroundWorker_Updates As System.ComponentModel.BackgroundWorker
    Friend WithEvents Panel_SubjectList As Panel
    Friend WithEvents Process_Win7Record As System.Diagnostics.Process
    Friend WithEvents Button_Back As Button
    Friend WithEvents Button_Help As Button
    Friend WithEvents Button_Branelio As Button
    Friend WithEvents Button_Quit As Button
    Friend WithEvents Panel_Admin As Panel
    Friend WithEvents block10 As Button
    Friend WithEvents block9 As Button
    Friend WithEvents block8 As Button
    Friend WithEvents block7 As Button
    Friend WithEvents block6 As Button
    Friend WithEvents block5 As Button
    Friend WithEvents block4 As Button
    Friend WithEvents block3 As Button
    Friend WithEvents block2 As Button
    Friend WithEvents block1 As Button
    Friend WithEvents Timer_Progress As System.Windows.Forms.Timer
    Friend WithEvents Timer_HideDoor As System.Windows.Forms.Timer
    Friend WithEvents Timer_GetMyTitle As System.Windows.Forms.Timer
    Friend WithEvents Timer_LoadBrowser As System.Windows.Forms.Timer

    ''' <summary>
    ''' InputSet is the only flag other code can set or read, because the remaining flags are
    ''' Private.
    ''' </summary>
    Public InputSet As Boolean
    Private StarterClosed As Boolean
    Private IsPassword As Boolean
    Private TeacherUpdateAvailable As Boolean
    Private StudentUpdateAvailable As Boolean
    ''' <summary>
    ''' Byte counters hold 0 to 255, so adding 1 at 255 raises OverflowException when integer
    ''' overflow checks are on.
    ''' </summary>
    Private Acounter As Byte
    Private Bcounter As Byte
    ''' <summary>
    ''' This starts as Nothing, so it has to be created before any recording call uses it.
    ''' </summary>
    Dim WaveIn As NAudio.Wave.WaveIn = Nothing

    ''' <summary>
    ''' Returns IntPtr.Zero when no top-level window matches; passing Nothing for either argument
    ''' matches any class or title.
    ''' </summary>
    Public Declare Auto Function FindWindow Lib "USER32.DLL" (ByVal lpClassName As String, ByVal lpWindowName As String) As IntPtr

    Public Sub New()
        InitializeComponent()
    End Sub

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        ' The Finally block runs the base Dispose even if disposing the components throws.
        Try
            ' On the finalizer path, disposing is False and managed components are skipped; the
            ' Nothing check covers a form that never created its container.
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

End Class
