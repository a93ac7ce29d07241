Partial Class Teacher_Console
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()>
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                components.Dispose()
            End If
        Finally
            MyBase.Dispose(disposing)
        End Try
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    ' REMARQUE : la procédure suivante est requise par le Concepteur Windows Form.
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Teacher_Console))
        Me.Panel_Overlay1 = New System.Windows.Forms.Panel()
        Me.block10 = New System.Windows.Forms.Button()
        Me.block9 = New System.Windows.Forms.Button()
        Me.block8 = New System.Windows.Forms.Button()
        Me.block7 = New System.Windows.Forms.Button()
        Me.block6 = New System.Windows.Forms.Button()
        Me.block5 = New System.Windows.Forms.Button()
        Me.block4 = New System.Windows.Forms.Button()
        Me.block3 = New System.Windows.Forms.Button()
        Me.block2 = New System.Windows.Forms.Button()
        Me.block1 = New System.Windows.Forms.Button()
        Me.Button_Import_Export = New System.Windows.Forms.Button()
        Me.Label_StudentCounter = New System.Windows.Forms.Label()
        Me.Label_ExName = New System.Windows.Forms.Label()
        Me.Label_StudentName = New System.Windows.Forms.Label()
        Me.Label_ClassName = New System.Windows.Forms.Label()
        Me.Panel_Reminder = New System.Windows.Forms.Panel()
        Me.Button_Reminder2 = New System.Windows.Forms.Button()
        Me.Button_Reminder1 = New System.Windows.Forms.Button()
        Me.Label_Reminder = New System.Windows.Forms.Label()
        Me.Button_Resources = New System.Windows.Forms.Button()
        Me.TextBox_UserName = New System.Windows.Forms.TextBox()
        Me.Button_Edition = New System.Windows.Forms.Button()
        Me.Button_Exercises = New System.Windows.Forms.Button()
        Me.Button_GradesIn = New System.Windows.Forms.Button()
        Me.Button_WorkOut = New System.Windows.Forms.Button()
        Me.Button_Quit = New System.Windows.Forms.Button()
        Me.Button_Reception = New System.Windows.Forms.Button()
        Me.Button_Access = New System.Windows.Forms.Button()
        Me.Reminder_Shadow = New System.Windows.Forms.Button()
        Me.SpeechLines = New System.Windows.Forms.ListBox()
        Me.Timer_Animation = New System.Windows.Forms.Timer(Me.components)
        Me.FrontDoor = New System.Windows.Forms.Button()
        Me.Timer_UserName = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Overlay2 = New System.Windows.Forms.Panel()
        Me.TextBox_UserName2 = New System.Windows.Forms.TextBox()
        Me.DisplayName = New System.Windows.Forms.Label()
        Me.DisplayName_Shadow = New System.Windows.Forms.Button()
        Me.Button_Network = New System.Windows.Forms.Button()
        Me.Button_Results = New System.Windows.Forms.Button()
        Me.Button_OpenClass = New System.Windows.Forms.Button()
        Me.Button_Quit2 = New System.Windows.Forms.Button()
        Me.Button_AddClass = New System.Windows.Forms.Button()
        Me.Button_NewProject = New System.Windows.Forms.Button()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.Button_Back = New System.Windows.Forms.Button()
        Me.Label_Open = New System.Windows.Forms.Label()
        Me.Label_Classes = New System.Windows.Forms.Label()
        Me.Label_ClassList = New System.Windows.Forms.Label()
        Me.Label_Class = New System.Windows.Forms.Label()
        Me.Label_Perso = New System.Windows.Forms.Label()
        Me.Label_Common = New System.Windows.Forms.Label()
        Me.Bin = New System.Windows.Forms.Button()
        Me.ListBox_Open = New System.Windows.Forms.ListBox()
        Me.ListBox_Classes = New System.Windows.Forms.ListBox()
        Me.ListBox_ClassList = New System.Windows.Forms.ListBox()
        Me.ListBox_Class = New System.Windows.Forms.ListBox()
        Me.ListBox_Perso = New System.Windows.Forms.ListBox()
        Me.ListBox_Common = New System.Windows.Forms.ListBox()
        Me.SoundPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.BackgroundWorker1 = New System.ComponentModel.BackgroundWorker()
        Me.Panel_Overlay4 = New System.Windows.Forms.Panel()
        Me.Button_Update = New System.Windows.Forms.Button()
        Me.Button_Volume = New System.Windows.Forms.Button()
        Me.Button_DisplayText = New System.Windows.Forms.Button()
        Me.Panel1 = New System.Windows.Forms.Panel()
        Me.Label_Total1 = New System.Windows.Forms.Label()
        Me.Label_Grade1 = New System.Windows.Forms.Label()
        Me.Button_CounterUp1 = New System.Windows.Forms.Button()
        Me.Button_CounterDown1 = New System.Windows.Forms.Button()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.Button_Help3 = New System.Windows.Forms.Button()
        Me.Button_Listen = New System.Windows.Forms.Button()
        Me.Button_Grade = New System.Windows.Forms.Button()
        Me.Button_Quit4 = New System.Windows.Forms.Button()
        Me.Button_Back4 = New System.Windows.Forms.Button()
        Me.Label_Name = New System.Windows.Forms.Label()
        Me.Button_NameBackground = New System.Windows.Forms.Button()
        Me.Label_Task = New System.Windows.Forms.Label()
        Me.Button_TaskBackground = New System.Windows.Forms.Button()
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.Label_Total2 = New System.Windows.Forms.Label()
        Me.Label_Grade2 = New System.Windows.Forms.Label()
        Me.Button_CounterUp2 = New System.Windows.Forms.Button()
        Me.Button_CounterDown2 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Panel3 = New System.Windows.Forms.Panel()
        Me.Label_Total3 = New System.Windows.Forms.Label()
        Me.Label_Grade3 = New System.Windows.Forms.Label()
        Me.Button_CounterUp3 = New System.Windows.Forms.Button()
        Me.Button_CounterDown3 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Panel4 = New System.Windows.Forms.Panel()
        Me.Label_Total4 = New System.Windows.Forms.Label()
        Me.Label_Grade4 = New System.Windows.Forms.Label()
        Me.Button_CounterUp4 = New System.Windows.Forms.Button()
        Me.Button_CounterDown4 = New System.Windows.Forms.Button()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Panel5 = New System.Windows.Forms.Panel()
        Me.Label_Total5 = New System.Windows.Forms.Label()
        Me.Label_Grade5 = New System.Windows.Forms.Label()
        Me.Button_CounterUp5 = New System.Windows.Forms.Button()
        Me.Button_CounterDown5 = New System.Windows.Forms.Button()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.Panel6 = New System.Windows.Forms.Panel()
        Me.Label_Total6 = New System.Windows.Forms.Label()
        Me.Label_Grade6 = New System.Windows.Forms.Label()
        Me.Button_CounterUp6 = New System.Windows.Forms.Button()
        Me.Button_CounterDown6 = New System.Windows.Forms.Button()
        Me.Label6 = New System.Windows.Forms.Label()
        Me.Panel7 = New System.Windows.Forms.Panel()
        Me.Label_Total7 = New System.Windows.Forms.Label()
        Me.Label_Grade7 = New System.Windows.Forms.Label()
        Me.Button_CounterUp7 = New System.Windows.Forms.Button()
        Me.Button_CounterDown7 = New System.Windows.Forms.Button()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel8 = New System.Windows.Forms.Panel()
        Me.Label_Total8 = New System.Windows.Forms.Label()
        Me.Label_Grade8 = New System.Windows.Forms.Label()
        Me.Button_CounterUp8 = New System.Windows.Forms.Button()
        Me.Button_CounterDown8 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Panel9 = New System.Windows.Forms.Panel()
        Me.Label_Total9 = New System.Windows.Forms.Label()
        Me.Label_Grade9 = New System.Windows.Forms.Label()
        Me.Button_CounterUp9 = New System.Windows.Forms.Button()
        Me.Button_CounterDown9 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Panel10 = New System.Windows.Forms.Panel()
        Me.Label_Total10 = New System.Windows.Forms.Label()
        Me.Label_Grade10 = New System.Windows.Forms.Label()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Base = New System.Windows.Forms.Button()
        Me.ExName = New System.Windows.Forms.Label()
        Me.ExFrame = New System.Windows.Forms.Button()
        Me.ListBox_Spare = New System.Windows.Forms.ListBox()
        Me.Timer_ClassList = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ListBox_ConverterLetters = New System.Windows.Forms.ListBox()
        Me.InstructionsList1 = New System.Windows.Forms.ListBox()
        Me.Instructions = New System.Windows.Forms.Label()
        Me.Instructions_Shadow = New System.Windows.Forms.Button()
        Me.TextBox_Help1 = New System.Windows.Forms.TextBox()
        Me.ListBox_ConverterGerman = New System.Windows.Forms.ListBox()
        Me.Label_ShowMessage = New System.Windows.Forms.Label()
        Me.Label_ShowMessage_Shadow = New System.Windows.Forms.Button()
        Me.Timer_Progress = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.TextBox_ExportHelp = New System.Windows.Forms.TextBox()
        Me.OpenFileDialog4 = New System.Windows.Forms.OpenFileDialog()
        Me.Panel_RoundShape = New System.Windows.Forms.Panel()
        Me.Label_Branelio = New System.Windows.Forms.Label()
        Me.Label_System = New System.Windows.Forms.Label()
        Me.Button_Animation = New System.Windows.Forms.Button()
        Me.Speech = New System.Windows.Forms.Button()
        Me.Label_GradeTitle = New System.Windows.Forms.Label()
        Me.Label_Grade = New System.Windows.Forms.Label()
        Me.Button_StudentBackground = New System.Windows.Forms.Button()
        Me.Label_Student = New System.Windows.Forms.Label()
        Me.Button_ExerciseNameBackground = New System.Windows.Forms.Button()
        Me.Label_ExerciseName = New System.Windows.Forms.Label()
        Me.Button_Back3 = New System.Windows.Forms.Button()
        Me.Button_Quit3 = New System.Windows.Forms.Button()
        Me.ListView_Recordings = New System.Windows.Forms.ListView()
        Me.Exercises = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Marks = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label_Recordings = New System.Windows.Forms.Label()
        Me.Label_RecordingGrade = New System.Windows.Forms.Label()
        Me.ListView_WrittenWork = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Label_WrittenWork = New System.Windows.Forms.Label()
        Me.Label_WrittenWorkGrade = New System.Windows.Forms.Label()
        Me.Cache1 = New System.Windows.Forms.Button()
        Me.Cache2 = New System.Windows.Forms.Button()
        Me.Button_OpenExercises = New System.Windows.Forms.Button()
        Me.Button_Backup = New System.Windows.Forms.Button()
        Me.Panel_Overlay3 = New System.Windows.Forms.Panel()
        Me.FolderBrowserDialog1 = New System.Windows.Forms.FolderBrowserDialog()
        Me.Panel_Backdrop = New System.Windows.Forms.Panel()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.Timer_Play_Display = New System.Windows.Forms.Timer(Me.components)
        Me.LinkLabel_Video = New System.Windows.Forms.LinkLabel()
        Me.ListBox_ConverterUS = New System.Windows.Forms.ListBox()
        Me.Panel_Browser = New System.Windows.Forms.Panel()
        Me.Timer_CheckLoading = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Transition = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Overlay1.SuspendLayout()
        Me.Panel_Reminder.SuspendLayout()
        Me.Panel_Overlay2.SuspendLayout()
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_Overlay4.SuspendLayout()
        Me.Panel1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.Panel3.SuspendLayout()
        Me.Panel4.SuspendLayout()
        Me.Panel5.SuspendLayout()
        Me.Panel6.SuspendLayout()
        Me.Panel7.SuspendLayout()
        Me.Panel8.SuspendLayout()
        Me.Panel9.SuspendLayout()
        Me.Panel10.SuspendLayout()
        Me.Panel_RoundShape.SuspendLayout()
        Me.Panel_Overlay3.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_Overlay1
        '
        Me.Panel_Overlay1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Overlay1.Controls.Add(Me.block10)
        Me.Panel_Overlay1.Controls.Add(Me.block9)
        Me.Panel_Overlay1.Controls.Add(Me.block8)
        Me.Panel_Overlay1.Controls.Add(Me.block7)
        Me.Panel_Overlay1.Controls.Add(Me.block6)
        Me.Panel_Overlay1.Controls.Add(Me.block5)
        Me.Panel_Overlay1.Controls.Add(Me.block4)
        Me.Panel_Overlay1.Controls.Add(Me.block3)
        Me.Panel_Overlay1.Controls.Add(Me.block2)
        Me.Panel_Overlay1.Controls.Add(Me.block1)
        Me.Panel_Overlay1.Controls.Add(Me.Button_Import_Export)
        Me.Panel_Overlay1.Controls.Add(Me.Label_StudentCounter)
        Me.Panel_Overlay1.Controls.Add(Me.Label_ExName)
        Me.Panel_Overlay1.Controls.Add(Me.Label_StudentName)
        Me.Panel_Overlay1.Controls.Add(Me.Label_ClassName)
        Me.Panel_Overlay1.Controls.Add(Me.Panel_Reminder)
        Me.Panel_Overlay1.Controls.Add(Me.Button_Resources)
        Me.Panel_Overlay1.Controls.Add(Me.TextBox_UserName)
        Me.Panel_Overlay1.Controls.Add(Me.Button_Edition)
        Me.Panel_Overlay1.Controls.Add(Me.Button_Exercises)
        Me.Panel_Overlay1.Controls.Add(Me.Button_GradesIn)
        Me.Panel_Overlay1.Controls.Add(Me.Button_WorkOut)
        Me.Panel_Overlay1.Controls.Add(Me.Button_Quit)
        Me.Panel_Overlay1.Controls.Add(Me.Button_Reception)
        Me.Panel_Overlay1.Controls.Add(Me.Button_Access)
        Me.Panel_Overlay1.Controls.Add(Me.Reminder_Shadow)
        Me.Panel_Overlay1.Controls.Add(Me.SpeechLines)
        Me.Panel_Overlay1.Location = New System.Drawing.Point(45, 34)
        Me.Panel_Overlay1.Name = "Panel_Overlay1"
        Me.Panel_Overlay1.Size = New System.Drawing.Size(925, 654)
        Me.Panel_Overlay1.TabIndex = 0
        '
        'block10
        '
        Me.block10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block10.FlatAppearance.BorderSize = 0
        Me.block10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block10.Location = New System.Drawing.Point(812, 263)
        Me.block10.Name = "block10"
        Me.block10.Size = New System.Drawing.Size(20, 20)
        Me.block10.TabIndex = 193
        Me.block10.UseVisualStyleBackColor = False
        Me.block10.Visible = False
        '
        'block9
        '
        Me.block9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block9.FlatAppearance.BorderSize = 0
        Me.block9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block9.Location = New System.Drawing.Point(786, 263)
        Me.block9.Name = "block9"
        Me.block9.Size = New System.Drawing.Size(20, 20)
        Me.block9.TabIndex = 192
        Me.block9.UseVisualStyleBackColor = False
        Me.block9.Visible = False
        '
        'block8
        '
        Me.block8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block8.FlatAppearance.BorderSize = 0
        Me.block8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block8.Location = New System.Drawing.Point(760, 263)
        Me.block8.Name = "block8"
        Me.block8.Size = New System.Drawing.Size(20, 20)
        Me.block8.TabIndex = 191
        Me.block8.UseVisualStyleBackColor = False
        Me.block8.Visible = False
        '
        'block7
        '
        Me.block7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block7.FlatAppearance.BorderSize = 0
        Me.block7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block7.Location = New System.Drawing.Point(734, 263)
        Me.block7.Name = "block7"
        Me.block7.Size = New System.Drawing.Size(20, 20)
        Me.block7.TabIndex = 190
        Me.block7.UseVisualStyleBackColor = False
        Me.block7.Visible = False
        '
        'block6
        '
        Me.block6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block6.FlatAppearance.BorderSize = 0
        Me.block6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block6.Location = New System.Drawing.Point(708, 263)
        Me.block6.Name = "block6"
        Me.block6.Size = New System.Drawing.Size(20, 20)
        Me.block6.TabIndex = 189
        Me.block6.UseVisualStyleBackColor = False
        Me.block6.Visible = False
        '
        'block5
        '
        Me.block5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block5.FlatAppearance.BorderSize = 0
        Me.block5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block5.Location = New System.Drawing.Point(682, 263)
        Me.block5.Name = "block5"
        Me.block5.Size = New System.Drawing.Size(20, 20)
        Me.block5.TabIndex = 183
        Me.block5.UseVisualStyleBackColor = False
        Me.block5.Visible = False
        '
        'block4
        '
        Me.block4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block4.FlatAppearance.BorderSize = 0
        Me.block4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block4.Location = New System.Drawing.Point(656, 263)
        Me.block4.Name = "block4"
        Me.block4.Size = New System.Drawing.Size(20, 20)
        Me.block4.TabIndex = 182
        Me.block4.UseVisualStyleBackColor = False
        Me.block4.Visible = False
        '
        'block3
        '
        Me.block3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block3.FlatAppearance.BorderSize = 0
        Me.block3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block3.Location = New System.Drawing.Point(630, 263)
        Me.block3.Name = "block3"
        Me.block3.Size = New System.Drawing.Size(20, 20)
        Me.block3.TabIndex = 181
        Me.block3.UseVisualStyleBackColor = False
        Me.block3.Visible = False
        '
        'block2
        '
        Me.block2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block2.FlatAppearance.BorderSize = 0
        Me.block2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block2.Location = New System.Drawing.Point(604, 263)
        Me.block2.Name = "block2"
        Me.block2.Size = New System.Drawing.Size(20, 20)
        Me.block2.TabIndex = 180
        Me.block2.UseVisualStyleBackColor = False
        Me.block2.Visible = False
        '
        'block1
        '
        Me.block1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.block1.FlatAppearance.BorderSize = 0
        Me.block1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block1.Location = New System.Drawing.Point(578, 263)
        Me.block1.Name = "block1"
        Me.block1.Size = New System.Drawing.Size(20, 20)
        Me.block1.TabIndex = 179
        Me.block1.UseVisualStyleBackColor = False
        Me.block1.Visible = False
        '
        'Button_Import_Export
        '
        Me.Button_Import_Export.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Import_Export.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Import_Export.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Import_Export.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Import_Export.ForeColor = System.Drawing.Color.White
        Me.Button_Import_Export.Image = CType(resources.GetObject("Button_Import_Export.Image"), System.Drawing.Image)
        Me.Button_Import_Export.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Import_Export.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Import_Export.Location = New System.Drawing.Point(496, 204)
        Me.Button_Import_Export.Name = "Button_Import_Export"
        Me.Button_Import_Export.Size = New System.Drawing.Size(412, 43)
        Me.Button_Import_Export.TabIndex = 195
        Me.Button_Import_Export.Text = "Import/Export Médiacours exercises"
        Me.Button_Import_Export.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Import_Export.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Import_Export.UseVisualStyleBackColor = False
        '
        'Label_StudentCounter
        '
        Me.Label_StudentCounter.AutoSize = True
        Me.Label_StudentCounter.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_StudentCounter.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_StudentCounter.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_StudentCounter.Location = New System.Drawing.Point(534, 122)
        Me.Label_StudentCounter.Name = "Label_StudentCounter"
        Me.Label_StudentCounter.Size = New System.Drawing.Size(2, 23)
        Me.Label_StudentCounter.TabIndex = 194
        Me.Label_StudentCounter.Visible = False
        '
        'Label_ExName
        '
        Me.Label_ExName.AutoSize = True
        Me.Label_ExName.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_ExName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_ExName.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ExName.Location = New System.Drawing.Point(534, 154)
        Me.Label_ExName.Name = "Label_ExName"
        Me.Label_ExName.Size = New System.Drawing.Size(75, 23)
        Me.Label_ExName.TabIndex = 178
        Me.Label_ExName.Text = "ExName"
        Me.Label_ExName.Visible = False
        '
        'Label_StudentName
        '
        Me.Label_StudentName.AutoSize = True
        Me.Label_StudentName.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_StudentName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_StudentName.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_StudentName.Location = New System.Drawing.Point(534, 89)
        Me.Label_StudentName.Name = "Label_StudentName"
        Me.Label_StudentName.Size = New System.Drawing.Size(2, 23)
        Me.Label_StudentName.TabIndex = 177
        Me.Label_StudentName.Visible = False
        '
        'Label_ClassName
        '
        Me.Label_ClassName.AutoSize = True
        Me.Label_ClassName.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_ClassName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_ClassName.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ClassName.Location = New System.Drawing.Point(534, 51)
        Me.Label_ClassName.Name = "Label_ClassName"
        Me.Label_ClassName.Size = New System.Drawing.Size(96, 23)
        Me.Label_ClassName.TabIndex = 176
        Me.Label_ClassName.Text = "ClassName"
        Me.Label_ClassName.Visible = False
        '
        'Panel_Reminder
        '
        Me.Panel_Reminder.BackColor = System.Drawing.Color.White
        Me.Panel_Reminder.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Reminder.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Reminder.Controls.Add(Me.Button_Reminder2)
        Me.Panel_Reminder.Controls.Add(Me.Button_Reminder1)
        Me.Panel_Reminder.Controls.Add(Me.Label_Reminder)
        Me.Panel_Reminder.Location = New System.Drawing.Point(659, 8)
        Me.Panel_Reminder.Name = "Panel_Reminder"
        Me.Panel_Reminder.Size = New System.Drawing.Size(257, 154)
        Me.Panel_Reminder.TabIndex = 53
        '
        'Button_Reminder2
        '
        Me.Button_Reminder2.BackgroundImage = CType(resources.GetObject("Button_Reminder2.BackgroundImage"), System.Drawing.Image)
        Me.Button_Reminder2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Reminder2.Enabled = False
        Me.Button_Reminder2.FlatAppearance.BorderSize = 0
        Me.Button_Reminder2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Reminder2.Location = New System.Drawing.Point(10, 111)
        Me.Button_Reminder2.Name = "Button_Reminder2"
        Me.Button_Reminder2.Size = New System.Drawing.Size(235, 34)
        Me.Button_Reminder2.TabIndex = 2
        Me.Button_Reminder2.UseVisualStyleBackColor = True
        '
        'Button_Reminder1
        '
        Me.Button_Reminder1.BackgroundImage = CType(resources.GetObject("Button_Reminder1.BackgroundImage"), System.Drawing.Image)
        Me.Button_Reminder1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Reminder1.Enabled = False
        Me.Button_Reminder1.FlatAppearance.BorderSize = 0
        Me.Button_Reminder1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Reminder1.Location = New System.Drawing.Point(10, 66)
        Me.Button_Reminder1.Name = "Button_Reminder1"
        Me.Button_Reminder1.Size = New System.Drawing.Size(235, 34)
        Me.Button_Reminder1.TabIndex = 1
        Me.Button_Reminder1.UseVisualStyleBackColor = True
        '
        'Label_Reminder
        '
        Me.Label_Reminder.AutoSize = True
        Me.Label_Reminder.BackColor = System.Drawing.Color.White
        Me.Label_Reminder.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Reminder.Location = New System.Drawing.Point(7, 4)
        Me.Label_Reminder.MaximumSize = New System.Drawing.Size(250, 500)
        Me.Label_Reminder.Name = "Label_Reminder"
        Me.Label_Reminder.Size = New System.Drawing.Size(244, 61)
        Me.Label_Reminder.TabIndex = 0
        Me.Label_Reminder.Text = "Pensez à récupérer vos notes ou à transférer vos exploitations, si vous le souhait" & _
    "ez."
        Me.Label_Reminder.UseCompatibleTextRendering = True
        '
        'Button_Resources
        '
        Me.Button_Resources.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Resources.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Resources.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Resources.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Resources.ForeColor = System.Drawing.Color.White
        Me.Button_Resources.Image = CType(resources.GetObject("Button_Resources.Image"), System.Drawing.Image)
        Me.Button_Resources.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Resources.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Resources.Location = New System.Drawing.Point(496, 156)
        Me.Button_Resources.Name = "Button_Resources"
        Me.Button_Resources.Size = New System.Drawing.Size(412, 43)
        Me.Button_Resources.TabIndex = 52
        Me.Button_Resources.Text = "   &Ajouter fichiers média aux ressources"
        Me.Button_Resources.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Resources.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Resources.UseVisualStyleBackColor = False
        '
        'TextBox_UserName
        '
        Me.TextBox_UserName.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox_UserName.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox_UserName.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_UserName.ForeColor = System.Drawing.Color.White
        Me.TextBox_UserName.Location = New System.Drawing.Point(28, 6)
        Me.TextBox_UserName.Name = "TextBox_UserName"
        Me.TextBox_UserName.ReadOnly = True
        Me.TextBox_UserName.Size = New System.Drawing.Size(567, 32)
        Me.TextBox_UserName.TabIndex = 50
        Me.TextBox_UserName.TabStop = False
        Me.TextBox_UserName.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_Edition
        '
        Me.Button_Edition.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Edition.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Edition.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Edition.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Edition.ForeColor = System.Drawing.Color.White
        Me.Button_Edition.Image = CType(resources.GetObject("Button_Edition.Image"), System.Drawing.Image)
        Me.Button_Edition.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Edition.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Edition.Location = New System.Drawing.Point(0, 603)
        Me.Button_Edition.Name = "Button_Edition"
        Me.Button_Edition.Size = New System.Drawing.Size(412, 43)
        Me.Button_Edition.TabIndex = 48
        Me.Button_Edition.Text = "   &Médiacours Edition Personnelle"
        Me.Button_Edition.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Edition.UseVisualStyleBackColor = False
        '
        'Button_Exercises
        '
        Me.Button_Exercises.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Exercises.BackgroundImage = My.Resources.Resources.CloudOnButton
        Me.Button_Exercises.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Exercises.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Exercises.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Exercises.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Exercises.ForeColor = System.Drawing.Color.White
        Me.Button_Exercises.Image = CType(resources.GetObject("Button_Exercises.Image"), System.Drawing.Image)
        Me.Button_Exercises.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Exercises.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Exercises.Location = New System.Drawing.Point(0, 556)
        Me.Button_Exercises.Name = "Button_Exercises"
        Me.Button_Exercises.Size = New System.Drawing.Size(412, 43)
        Me.Button_Exercises.TabIndex = 47
        Me.Button_Exercises.Text = "         &Exploitations sur clef USB"
        Me.Button_Exercises.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Exercises.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Exercises.UseVisualStyleBackColor = False
        '
        'Button_GradesIn
        '
        Me.Button_GradesIn.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_GradesIn.BackgroundImage = My.Resources.Resources.CloudOnButton
        Me.Button_GradesIn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_GradesIn.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_GradesIn.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_GradesIn.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_GradesIn.ForeColor = System.Drawing.Color.White
        Me.Button_GradesIn.Image = CType(resources.GetObject("Button_GradesIn.Image"), System.Drawing.Image)
        Me.Button_GradesIn.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_GradesIn.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_GradesIn.Location = New System.Drawing.Point(0, 509)
        Me.Button_GradesIn.Name = "Button_GradesIn"
        Me.Button_GradesIn.Size = New System.Drawing.Size(412, 43)
        Me.Button_GradesIn.TabIndex = 46
        Me.Button_GradesIn.Text = "&Récupérer notes sur clef USB/FTP"
        Me.Button_GradesIn.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_GradesIn.UseVisualStyleBackColor = False
        '
        'Button_WorkOut
        '
        Me.Button_WorkOut.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_WorkOut.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_WorkOut.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_WorkOut.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_WorkOut.ForeColor = System.Drawing.Color.White
        Me.Button_WorkOut.Image = CType(resources.GetObject("Button_WorkOut.Image"), System.Drawing.Image)
        Me.Button_WorkOut.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_WorkOut.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_WorkOut.Location = New System.Drawing.Point(0, 462)
        Me.Button_WorkOut.Name = "Button_WorkOut"
        Me.Button_WorkOut.Size = New System.Drawing.Size(412, 43)
        Me.Button_WorkOut.TabIndex = 45
        Me.Button_WorkOut.Text = "   &Copier travaux élèves sur clef USB"
        Me.Button_WorkOut.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_WorkOut.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_WorkOut.UseVisualStyleBackColor = False
        '
        'Button_Quit
        '
        Me.Button_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Quit.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Quit.ForeColor = System.Drawing.Color.White
        Me.Button_Quit.Image = My.Resources.Resources.Out
        Me.Button_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Quit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Quit.Location = New System.Drawing.Point(209, 368)
        Me.Button_Quit.Name = "Button_Quit"
        Me.Button_Quit.Size = New System.Drawing.Size(203, 43)
        Me.Button_Quit.TabIndex = 44
        Me.Button_Quit.Text = "     &Quitter"
        Me.Button_Quit.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Quit.UseVisualStyleBackColor = False
        '
        'Button_Reception
        '
        Me.Button_Reception.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Reception.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Reception.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Reception.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Reception.ForeColor = System.Drawing.Color.White
        Me.Button_Reception.Image = CType(resources.GetObject("Button_Reception.Image"), System.Drawing.Image)
        Me.Button_Reception.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Reception.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Reception.Location = New System.Drawing.Point(0, 368)
        Me.Button_Reception.Name = "Button_Reception"
        Me.Button_Reception.Size = New System.Drawing.Size(203, 43)
        Me.Button_Reception.TabIndex = 43
        Me.Button_Reception.Text = "&Retour à l'accueil"
        Me.Button_Reception.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Reception.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Reception.UseVisualStyleBackColor = False
        '
        'Button_Access
        '
        Me.Button_Access.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Access.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Access.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Access.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Access.ForeColor = System.Drawing.Color.White
        Me.Button_Access.Image = CType(resources.GetObject("Button_Access.Image"), System.Drawing.Image)
        Me.Button_Access.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Access.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Access.Location = New System.Drawing.Point(0, 415)
        Me.Button_Access.Name = "Button_Access"
        Me.Button_Access.Size = New System.Drawing.Size(412, 43)
        Me.Button_Access.TabIndex = 42
        Me.Button_Access.Text = "   &Accès dossiers et outils de création"
        Me.Button_Access.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Access.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Access.UseVisualStyleBackColor = False
        '
        'Reminder_Shadow
        '
        Me.Reminder_Shadow.BackColor = System.Drawing.Color.Black
        Me.Reminder_Shadow.Enabled = False
        Me.Reminder_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Reminder_Shadow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Reminder_Shadow.Location = New System.Drawing.Point(664, 14)
        Me.Reminder_Shadow.Name = "Reminder_Shadow"
        Me.Reminder_Shadow.Size = New System.Drawing.Size(257, 154)
        Me.Reminder_Shadow.TabIndex = 173
        Me.Reminder_Shadow.UseVisualStyleBackColor = False
        '
        'SpeechLines
        '
        Me.SpeechLines.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SpeechLines.FormattingEnabled = True
        Me.SpeechLines.ItemHeight = 15
        Me.SpeechLines.Items.AddRange(New Object() {"Hello!;How are you?;Fine thanks.", "¡Buenos días!;¿Qué tal?;Bien gracias.", "Guten Tag!;Wie geht's?;Danke gut.", "Buon giorno!;Come stai?;Bene grazie.", "Bonjour !;Ça va ?;Bien merci.", "你好 !;好嗎？;嗯，謝謝."})
        Me.SpeechLines.Location = New System.Drawing.Point(412, 263)
        Me.SpeechLines.Name = "SpeechLines"
        Me.SpeechLines.Size = New System.Drawing.Size(89, 34)
        Me.SpeechLines.TabIndex = 41
        Me.SpeechLines.Visible = False
        '
        'Timer_Animation
        '
        Me.Timer_Animation.Enabled = True
        Me.Timer_Animation.Interval = 700
        '
        'FrontDoor
        '
        Me.FrontDoor.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.FrontDoor.Enabled = False
        Me.FrontDoor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrontDoor.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.FrontDoor.Location = New System.Drawing.Point(0, 0)
        Me.FrontDoor.Name = "FrontDoor"
        Me.FrontDoor.Size = New System.Drawing.Size(75, 23)
        Me.FrontDoor.TabIndex = 172
        Me.FrontDoor.UseVisualStyleBackColor = False
        Me.FrontDoor.Visible = False
        '
        'Timer_UserName
        '
        Me.Timer_UserName.Interval = 200
        '
        'Panel_Overlay2
        '
        Me.Panel_Overlay2.BackgroundImage = My.Resources.Resources.overlay
        Me.Panel_Overlay2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Overlay2.Controls.Add(Me.TextBox_UserName2)
        Me.Panel_Overlay2.Controls.Add(Me.DisplayName)
        Me.Panel_Overlay2.Controls.Add(Me.DisplayName_Shadow)
        Me.Panel_Overlay2.Controls.Add(Me.Button_Network)
        Me.Panel_Overlay2.Controls.Add(Me.Button_Results)
        Me.Panel_Overlay2.Controls.Add(Me.Button_OpenClass)
        Me.Panel_Overlay2.Controls.Add(Me.Button_Quit2)
        Me.Panel_Overlay2.Controls.Add(Me.Button_AddClass)
        Me.Panel_Overlay2.Controls.Add(Me.Button_NewProject)
        Me.Panel_Overlay2.Controls.Add(Me.Button_Help)
        Me.Panel_Overlay2.Controls.Add(Me.Button_Back)
        Me.Panel_Overlay2.Controls.Add(Me.Label_Open)
        Me.Panel_Overlay2.Controls.Add(Me.Label_Classes)
        Me.Panel_Overlay2.Controls.Add(Me.Label_ClassList)
        Me.Panel_Overlay2.Controls.Add(Me.Label_Class)
        Me.Panel_Overlay2.Controls.Add(Me.Label_Perso)
        Me.Panel_Overlay2.Controls.Add(Me.Label_Common)
        Me.Panel_Overlay2.Controls.Add(Me.Bin)
        Me.Panel_Overlay2.Controls.Add(Me.ListBox_Open)
        Me.Panel_Overlay2.Controls.Add(Me.ListBox_Classes)
        Me.Panel_Overlay2.Controls.Add(Me.ListBox_ClassList)
        Me.Panel_Overlay2.Controls.Add(Me.ListBox_Class)
        Me.Panel_Overlay2.Controls.Add(Me.ListBox_Perso)
        Me.Panel_Overlay2.Controls.Add(Me.ListBox_Common)
        Me.Panel_Overlay2.ForeColor = System.Drawing.Color.Black
        Me.Panel_Overlay2.Location = New System.Drawing.Point(45, 38)
        Me.Panel_Overlay2.Name = "Panel_Overlay2"
        Me.Panel_Overlay2.Size = New System.Drawing.Size(928, 642)
        Me.Panel_Overlay2.TabIndex = 175
        Me.Panel_Overlay2.Visible = False
        '
        'TextBox_UserName2
        '
        Me.TextBox_UserName2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.TextBox_UserName2.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox_UserName2.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_UserName2.ForeColor = System.Drawing.Color.White
        Me.TextBox_UserName2.Location = New System.Drawing.Point(3, 0)
        Me.TextBox_UserName2.Name = "TextBox_UserName2"
        Me.TextBox_UserName2.ReadOnly = True
        Me.TextBox_UserName2.Size = New System.Drawing.Size(738, 32)
        Me.TextBox_UserName2.TabIndex = 182
        Me.TextBox_UserName2.TabStop = False
        Me.TextBox_UserName2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'DisplayName
        '
        Me.DisplayName.AutoSize = True
        Me.DisplayName.BackColor = System.Drawing.Color.LemonChiffon
        Me.DisplayName.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DisplayName.Font = New System.Drawing.Font("Times New Roman", 14.25!)
        Me.DisplayName.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DisplayName.Location = New System.Drawing.Point(415, 310)
        Me.DisplayName.Name = "DisplayName"
        Me.DisplayName.Size = New System.Drawing.Size(111, 23)
        Me.DisplayName.TabIndex = 179
        Me.DisplayName.Text = "DisplayName"
        Me.DisplayName.Visible = False
        '
        'DisplayName_Shadow
        '
        Me.DisplayName_Shadow.BackColor = System.Drawing.Color.Black
        Me.DisplayName_Shadow.Enabled = False
        Me.DisplayName_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DisplayName_Shadow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.DisplayName_Shadow.Location = New System.Drawing.Point(412, 310)
        Me.DisplayName_Shadow.Name = "DisplayName_Shadow"
        Me.DisplayName_Shadow.Size = New System.Drawing.Size(106, 23)
        Me.DisplayName_Shadow.TabIndex = 178
        Me.DisplayName_Shadow.Text = "Button4"
        Me.DisplayName_Shadow.UseVisualStyleBackColor = False
        Me.DisplayName_Shadow.Visible = False
        '
        'Button_Network
        '
        Me.Button_Network.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Network.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Network.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Network.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Network.ForeColor = System.Drawing.Color.White
        Me.Button_Network.Image = CType(resources.GetObject("Button_Network.Image"), System.Drawing.Image)
        Me.Button_Network.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Network.Location = New System.Drawing.Point(561, 34)
        Me.Button_Network.Name = "Button_Network"
        Me.Button_Network.Size = New System.Drawing.Size(180, 43)
        Me.Button_Network.TabIndex = 151
        Me.Button_Network.Text = "&Réseau"
        Me.Button_Network.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Network.UseVisualStyleBackColor = False
        '
        'Button_Results
        '
        Me.Button_Results.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Results.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Results.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Results.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Results.ForeColor = System.Drawing.Color.White
        Me.Button_Results.Image = CType(resources.GetObject("Button_Results.Image"), System.Drawing.Image)
        Me.Button_Results.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Results.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Results.Location = New System.Drawing.Point(561, 81)
        Me.Button_Results.Name = "Button_Results"
        Me.Button_Results.Size = New System.Drawing.Size(180, 43)
        Me.Button_Results.TabIndex = 150
        Me.Button_Results.Text = "    &Résultats"
        Me.Button_Results.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Results.UseVisualStyleBackColor = False
        '
        'Button_OpenClass
        '
        Me.Button_OpenClass.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_OpenClass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_OpenClass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_OpenClass.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_OpenClass.ForeColor = System.Drawing.Color.White
        Me.Button_OpenClass.Image = CType(resources.GetObject("Button_OpenClass.Image"), System.Drawing.Image)
        Me.Button_OpenClass.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_OpenClass.Location = New System.Drawing.Point(375, 34)
        Me.Button_OpenClass.Name = "Button_OpenClass"
        Me.Button_OpenClass.Size = New System.Drawing.Size(180, 43)
        Me.Button_OpenClass.TabIndex = 149
        Me.Button_OpenClass.Text = "     &Ouvrir classe"
        Me.Button_OpenClass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_OpenClass.UseVisualStyleBackColor = False
        '
        'Button_Quit2
        '
        Me.Button_Quit2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Quit2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Quit2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Quit2.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Quit2.ForeColor = System.Drawing.Color.White
        Me.Button_Quit2.Image = My.Resources.Resources.Out
        Me.Button_Quit2.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Quit2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Quit2.Location = New System.Drawing.Point(375, 81)
        Me.Button_Quit2.Name = "Button_Quit2"
        Me.Button_Quit2.Size = New System.Drawing.Size(180, 43)
        Me.Button_Quit2.TabIndex = 148
        Me.Button_Quit2.Text = "    &Quitter"
        Me.Button_Quit2.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Quit2.UseVisualStyleBackColor = False
        '
        'Button_AddClass
        '
        Me.Button_AddClass.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_AddClass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_AddClass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_AddClass.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AddClass.ForeColor = System.Drawing.Color.White
        Me.Button_AddClass.Image = CType(resources.GetObject("Button_AddClass.Image"), System.Drawing.Image)
        Me.Button_AddClass.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddClass.Location = New System.Drawing.Point(189, 34)
        Me.Button_AddClass.Name = "Button_AddClass"
        Me.Button_AddClass.Size = New System.Drawing.Size(180, 43)
        Me.Button_AddClass.TabIndex = 147
        Me.Button_AddClass.Text = "     &Ajouter classe"
        Me.Button_AddClass.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_AddClass.UseVisualStyleBackColor = False
        '
        'Button_NewProject
        '
        Me.Button_NewProject.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_NewProject.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_NewProject.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_NewProject.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_NewProject.ForeColor = System.Drawing.Color.White
        Me.Button_NewProject.Image = CType(resources.GetObject("Button_NewProject.Image"), System.Drawing.Image)
        Me.Button_NewProject.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_NewProject.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_NewProject.Location = New System.Drawing.Point(189, 81)
        Me.Button_NewProject.Name = "Button_NewProject"
        Me.Button_NewProject.Size = New System.Drawing.Size(180, 43)
        Me.Button_NewProject.TabIndex = 47
        Me.Button_NewProject.Text = "     &Créer"
        Me.Button_NewProject.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_NewProject.UseVisualStyleBackColor = False
        '
        'Button_Help
        '
        Me.Button_Help.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Help.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Help.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Help.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Help.ForeColor = System.Drawing.Color.White
        Me.Button_Help.Image = CType(resources.GetObject("Button_Help.Image"), System.Drawing.Image)
        Me.Button_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Help.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Help.Location = New System.Drawing.Point(3, 81)
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.Size = New System.Drawing.Size(180, 43)
        Me.Button_Help.TabIndex = 45
        Me.Button_Help.Text = "     &Aide"
        Me.Button_Help.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Help.UseVisualStyleBackColor = False
        '
        'Button_Back
        '
        Me.Button_Back.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Back.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Back.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Back.ForeColor = System.Drawing.Color.White
        Me.Button_Back.Image = CType(resources.GetObject("Button_Back.Image"), System.Drawing.Image)
        Me.Button_Back.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Back.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Back.Location = New System.Drawing.Point(3, 34)
        Me.Button_Back.Name = "Button_Back"
        Me.Button_Back.Size = New System.Drawing.Size(180, 43)
        Me.Button_Back.TabIndex = 44
        Me.Button_Back.Text = "     &Retour"
        Me.Button_Back.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Back.UseVisualStyleBackColor = False
        '
        'Label_Open
        '
        Me.Label_Open.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Open.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label_Open.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Open.ForeColor = System.Drawing.Color.Black
        Me.Label_Open.Location = New System.Drawing.Point(793, 295)
        Me.Label_Open.MaximumSize = New System.Drawing.Size(120, 70)
        Me.Label_Open.Name = "Label_Open"
        Me.Label_Open.Size = New System.Drawing.Size(85, 23)
        Me.Label_Open.TabIndex = 12
        Me.Label_Open.Text = "Ouvertes"
        Me.Label_Open.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Classes
        '
        Me.Label_Classes.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Classes.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label_Classes.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Classes.ForeColor = System.Drawing.Color.Black
        Me.Label_Classes.Location = New System.Drawing.Point(799, 18)
        Me.Label_Classes.MaximumSize = New System.Drawing.Size(120, 70)
        Me.Label_Classes.Name = "Label_Classes"
        Me.Label_Classes.Size = New System.Drawing.Size(72, 23)
        Me.Label_Classes.TabIndex = 11
        Me.Label_Classes.Text = "Classes"
        Me.Label_Classes.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_ClassList
        '
        Me.Label_ClassList.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_ClassList.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label_ClassList.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ClassList.ForeColor = System.Drawing.Color.Black
        Me.Label_ClassList.Location = New System.Drawing.Point(584, 145)
        Me.Label_ClassList.MaximumSize = New System.Drawing.Size(140, 70)
        Me.Label_ClassList.Name = "Label_ClassList"
        Me.Label_ClassList.Size = New System.Drawing.Size(138, 52)
        Me.Label_ClassList.TabIndex = 10
        Me.Label_ClassList.Text = "Elèves classe X"
        Me.Label_ClassList.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Class
        '
        Me.Label_Class.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Class.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label_Class.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Class.ForeColor = System.Drawing.Color.Black
        Me.Label_Class.Location = New System.Drawing.Point(397, 146)
        Me.Label_Class.MaximumSize = New System.Drawing.Size(140, 70)
        Me.Label_Class.Name = "Label_Class"
        Me.Label_Class.Size = New System.Drawing.Size(140, 50)
        Me.Label_Class.TabIndex = 9
        Me.Label_Class.Text = "Ressources classe X"
        Me.Label_Class.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Perso
        '
        Me.Label_Perso.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Perso.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label_Perso.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Perso.ForeColor = System.Drawing.Color.Black
        Me.Label_Perso.Location = New System.Drawing.Point(210, 146)
        Me.Label_Perso.MaximumSize = New System.Drawing.Size(140, 70)
        Me.Label_Perso.Name = "Label_Perso"
        Me.Label_Perso.Size = New System.Drawing.Size(140, 50)
        Me.Label_Perso.TabIndex = 8
        Me.Label_Perso.Text = "Ressources personnelles"
        Me.Label_Perso.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Common
        '
        Me.Label_Common.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Common.Cursor = System.Windows.Forms.Cursors.Help
        Me.Label_Common.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Common.ForeColor = System.Drawing.Color.Black
        Me.Label_Common.Location = New System.Drawing.Point(24, 146)
        Me.Label_Common.MaximumSize = New System.Drawing.Size(140, 70)
        Me.Label_Common.Name = "Label_Common"
        Me.Label_Common.Size = New System.Drawing.Size(140, 52)
        Me.Label_Common.TabIndex = 7
        Me.Label_Common.Text = "Ressources communes"
        Me.Label_Common.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Bin
        '
        Me.Bin.AllowDrop = True
        Me.Bin.BackgroundImage = CType(resources.GetObject("Bin.BackgroundImage"), System.Drawing.Image)
        Me.Bin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Bin.Cursor = System.Windows.Forms.Cursors.Help
        Me.Bin.FlatAppearance.BorderSize = 0
        Me.Bin.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Bin.Location = New System.Drawing.Point(774, 484)
        Me.Bin.Name = "Bin"
        Me.Bin.Size = New System.Drawing.Size(136, 154)
        Me.Bin.TabIndex = 6
        Me.Bin.UseVisualStyleBackColor = True
        '
        'ListBox_Open
        '
        Me.ListBox_Open.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox_Open.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Open.ForeColor = System.Drawing.Color.Black
        Me.ListBox_Open.FormattingEnabled = True
        Me.ListBox_Open.ItemHeight = 16
        Me.ListBox_Open.Location = New System.Drawing.Point(767, 342)
        Me.ListBox_Open.Name = "ListBox_Open"
        Me.ListBox_Open.ScrollAlwaysVisible = True
        Me.ListBox_Open.Size = New System.Drawing.Size(139, 116)
        Me.ListBox_Open.TabIndex = 5
        '
        'ListBox_Classes
        '
        Me.ListBox_Classes.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox_Classes.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox_Classes.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Classes.ForeColor = System.Drawing.Color.Black
        Me.ListBox_Classes.FormattingEnabled = True
        Me.ListBox_Classes.ItemHeight = 16
        Me.ListBox_Classes.Location = New System.Drawing.Point(767, 59)
        Me.ListBox_Classes.Name = "ListBox_Classes"
        Me.ListBox_Classes.ScrollAlwaysVisible = True
        Me.ListBox_Classes.Size = New System.Drawing.Size(139, 180)
        Me.ListBox_Classes.Sorted = True
        Me.ListBox_Classes.TabIndex = 4
        '
        'ListBox_ClassList
        '
        Me.ListBox_ClassList.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox_ClassList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox_ClassList.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_ClassList.ForeColor = System.Drawing.Color.Black
        Me.ListBox_ClassList.FormattingEnabled = True
        Me.ListBox_ClassList.ItemHeight = 16
        Me.ListBox_ClassList.Location = New System.Drawing.Point(583, 235)
        Me.ListBox_ClassList.Name = "ListBox_ClassList"
        Me.ListBox_ClassList.ScrollAlwaysVisible = True
        Me.ListBox_ClassList.Size = New System.Drawing.Size(139, 372)
        Me.ListBox_ClassList.Sorted = True
        Me.ListBox_ClassList.TabIndex = 3
        '
        'ListBox_Class
        '
        Me.ListBox_Class.AllowDrop = True
        Me.ListBox_Class.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox_Class.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox_Class.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Class.ForeColor = System.Drawing.Color.Black
        Me.ListBox_Class.FormattingEnabled = True
        Me.ListBox_Class.ItemHeight = 16
        Me.ListBox_Class.Location = New System.Drawing.Point(396, 235)
        Me.ListBox_Class.Name = "ListBox_Class"
        Me.ListBox_Class.ScrollAlwaysVisible = True
        Me.ListBox_Class.Size = New System.Drawing.Size(139, 372)
        Me.ListBox_Class.Sorted = True
        Me.ListBox_Class.TabIndex = 2
        '
        'ListBox_Perso
        '
        Me.ListBox_Perso.AllowDrop = True
        Me.ListBox_Perso.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox_Perso.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox_Perso.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Perso.ForeColor = System.Drawing.Color.Black
        Me.ListBox_Perso.FormattingEnabled = True
        Me.ListBox_Perso.ItemHeight = 16
        Me.ListBox_Perso.Location = New System.Drawing.Point(209, 235)
        Me.ListBox_Perso.Name = "ListBox_Perso"
        Me.ListBox_Perso.ScrollAlwaysVisible = True
        Me.ListBox_Perso.Size = New System.Drawing.Size(139, 372)
        Me.ListBox_Perso.Sorted = True
        Me.ListBox_Perso.TabIndex = 1
        '
        'ListBox_Common
        '
        Me.ListBox_Common.AllowDrop = True
        Me.ListBox_Common.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox_Common.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox_Common.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Common.ForeColor = System.Drawing.Color.Black
        Me.ListBox_Common.FormattingEnabled = True
        Me.ListBox_Common.ItemHeight = 16
        Me.ListBox_Common.Location = New System.Drawing.Point(24, 235)
        Me.ListBox_Common.Name = "ListBox_Common"
        Me.ListBox_Common.ScrollAlwaysVisible = True
        Me.ListBox_Common.Size = New System.Drawing.Size(139, 372)
        Me.ListBox_Common.Sorted = True
        Me.ListBox_Common.TabIndex = 0
        '
        'SoundPlayer
        '
        Me.SoundPlayer.Enabled = True
        Me.SoundPlayer.Location = New System.Drawing.Point(780, 0)
        Me.SoundPlayer.Name = "SoundPlayer"
        Me.SoundPlayer.OcxState = CType(resources.GetObject("SoundPlayer.OcxState"), System.Windows.Forms.AxHost.State)
        Me.SoundPlayer.Size = New System.Drawing.Size(229, 45)
        Me.SoundPlayer.TabIndex = 176
        Me.SoundPlayer.Visible = False
        '
        'Panel_Overlay4
        '
        Me.Panel_Overlay4.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel_Overlay4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Overlay4.Controls.Add(Me.Button_Update)
        Me.Panel_Overlay4.Controls.Add(Me.Button_Volume)
        Me.Panel_Overlay4.Controls.Add(Me.Button_DisplayText)
        Me.Panel_Overlay4.Controls.Add(Me.Panel1)
        Me.Panel_Overlay4.Controls.Add(Me.Button_Help3)
        Me.Panel_Overlay4.Controls.Add(Me.Button_Listen)
        Me.Panel_Overlay4.Controls.Add(Me.Button_Grade)
        Me.Panel_Overlay4.Controls.Add(Me.Button_Quit4)
        Me.Panel_Overlay4.Controls.Add(Me.Button_Back4)
        Me.Panel_Overlay4.Controls.Add(Me.Label_Name)
        Me.Panel_Overlay4.Controls.Add(Me.Button_NameBackground)
        Me.Panel_Overlay4.Controls.Add(Me.Label_Task)
        Me.Panel_Overlay4.Controls.Add(Me.Button_TaskBackground)
        Me.Panel_Overlay4.Controls.Add(Me.Panel2)
        Me.Panel_Overlay4.Controls.Add(Me.Panel3)
        Me.Panel_Overlay4.Controls.Add(Me.Panel4)
        Me.Panel_Overlay4.Controls.Add(Me.Panel5)
        Me.Panel_Overlay4.Controls.Add(Me.Panel6)
        Me.Panel_Overlay4.Controls.Add(Me.Panel7)
        Me.Panel_Overlay4.Controls.Add(Me.Panel8)
        Me.Panel_Overlay4.Controls.Add(Me.Panel9)
        Me.Panel_Overlay4.Controls.Add(Me.Panel10)
        Me.Panel_Overlay4.Controls.Add(Me.Base)
        Me.Panel_Overlay4.Location = New System.Drawing.Point(37, 34)
        Me.Panel_Overlay4.Name = "Panel_Overlay4"
        Me.Panel_Overlay4.Size = New System.Drawing.Size(930, 651)
        Me.Panel_Overlay4.TabIndex = 178
        Me.Panel_Overlay4.Visible = False
        '
        'Button_Update
        '
        Me.Button_Update.FlatAppearance.BorderColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Update.FlatAppearance.BorderSize = 0
        Me.Button_Update.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Update.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Update.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Update.ForeColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Update.Location = New System.Drawing.Point(282, 37)
        Me.Button_Update.Name = "Button_Update"
        Me.Button_Update.Size = New System.Drawing.Size(75, 23)
        Me.Button_Update.TabIndex = 122
        Me.Button_Update.UseVisualStyleBackColor = True
        '
        'Button_Volume
        '
        Me.Button_Volume.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Volume.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Volume.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Volume.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Volume.ForeColor = System.Drawing.Color.White
        Me.Button_Volume.Image = CType(resources.GetObject("Button_Volume.Image"), System.Drawing.Image)
        Me.Button_Volume.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Volume.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Volume.Location = New System.Drawing.Point(694, 85)
        Me.Button_Volume.Name = "Button_Volume"
        Me.Button_Volume.Size = New System.Drawing.Size(120, 43)
        Me.Button_Volume.TabIndex = 121
        Me.Button_Volume.Text = "&Volume"
        Me.Button_Volume.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Volume.UseVisualStyleBackColor = False
        '
        'Button_DisplayText
        '
        Me.Button_DisplayText.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_DisplayText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_DisplayText.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_DisplayText.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DisplayText.ForeColor = System.Drawing.Color.White
        Me.Button_DisplayText.Image = CType(resources.GetObject("Button_DisplayText.Image"), System.Drawing.Image)
        Me.Button_DisplayText.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_DisplayText.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_DisplayText.Location = New System.Drawing.Point(571, 85)
        Me.Button_DisplayText.Name = "Button_DisplayText"
        Me.Button_DisplayText.Size = New System.Drawing.Size(117, 43)
        Me.Button_DisplayText.TabIndex = 53
        Me.Button_DisplayText.Text = "A&fficher"
        Me.Button_DisplayText.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_DisplayText.UseCompatibleTextRendering = True
        Me.Button_DisplayText.UseVisualStyleBackColor = False
        '
        'Panel1
        '
        Me.Panel1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel1.Controls.Add(Me.Label_Total1)
        Me.Panel1.Controls.Add(Me.Label_Grade1)
        Me.Panel1.Controls.Add(Me.Button_CounterUp1)
        Me.Panel1.Controls.Add(Me.Button_CounterDown1)
        Me.Panel1.Controls.Add(Me.Label1)
        Me.Panel1.Location = New System.Drawing.Point(25, 156)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(888, 37)
        Me.Panel1.TabIndex = 105
        '
        'Label_Total1
        '
        Me.Label_Total1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total1.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total1.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total1.Name = "Label_Total1"
        Me.Label_Total1.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total1.TabIndex = 75
        Me.Label_Total1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total1.UseCompatibleTextRendering = True
        '
        'Label_Grade1
        '
        Me.Label_Grade1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade1.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade1.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade1.Name = "Label_Grade1"
        Me.Label_Grade1.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade1.TabIndex = 74
        Me.Label_Grade1.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade1.UseCompatibleTextRendering = True
        '
        'Button_CounterUp1
        '
        Me.Button_CounterUp1.BackgroundImage = CType(resources.GetObject("Button_CounterUp1.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp1.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp1.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp1.Name = "Button_CounterUp1"
        Me.Button_CounterUp1.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp1.TabIndex = 72
        Me.Button_CounterUp1.UseVisualStyleBackColor = True
        '
        'Button_CounterDown1
        '
        Me.Button_CounterDown1.BackgroundImage = CType(resources.GetObject("Button_CounterDown1.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown1.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown1.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown1.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown1.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown1.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown1.Name = "Button_CounterDown1"
        Me.Button_CounterDown1.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown1.TabIndex = 73
        Me.Button_CounterDown1.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label1.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(2, 2)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(661, 32)
        Me.Label1.TabIndex = 71
        Me.Label1.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label1.UseCompatibleTextRendering = True
        '
        'Button_Help3
        '
        Me.Button_Help3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Help3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Help3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Help3.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Help3.ForeColor = System.Drawing.Color.White
        Me.Button_Help3.Image = CType(resources.GetObject("Button_Help3.Image"), System.Drawing.Image)
        Me.Button_Help3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Help3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Help3.Location = New System.Drawing.Point(820, 85)
        Me.Button_Help3.Name = "Button_Help3"
        Me.Button_Help3.Size = New System.Drawing.Size(108, 43)
        Me.Button_Help3.TabIndex = 55
        Me.Button_Help3.Text = "A&ide"
        Me.Button_Help3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Help3.UseCompatibleTextRendering = True
        Me.Button_Help3.UseVisualStyleBackColor = False
        '
        'Button_Listen
        '
        Me.Button_Listen.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Listen.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Listen.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Listen.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Listen.ForeColor = System.Drawing.Color.White
        Me.Button_Listen.Image = CType(resources.GetObject("Button_Listen.Image"), System.Drawing.Image)
        Me.Button_Listen.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Listen.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Listen.Location = New System.Drawing.Point(571, 85)
        Me.Button_Listen.Name = "Button_Listen"
        Me.Button_Listen.Size = New System.Drawing.Size(117, 43)
        Me.Button_Listen.TabIndex = 54
        Me.Button_Listen.Text = "Ec&outer"
        Me.Button_Listen.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Listen.UseCompatibleTextRendering = True
        Me.Button_Listen.UseVisualStyleBackColor = False
        '
        'Button_Grade
        '
        Me.Button_Grade.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Grade.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Grade.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Grade.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Grade.ForeColor = System.Drawing.Color.White
        Me.Button_Grade.Image = CType(resources.GetObject("Button_Grade.Image"), System.Drawing.Image)
        Me.Button_Grade.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Grade.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Grade.Location = New System.Drawing.Point(246, 85)
        Me.Button_Grade.Name = "Button_Grade"
        Me.Button_Grade.Size = New System.Drawing.Size(112, 43)
        Me.Button_Grade.TabIndex = 52
        Me.Button_Grade.Text = "&Noter"
        Me.Button_Grade.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Grade.UseVisualStyleBackColor = False
        '
        'Button_Quit4
        '
        Me.Button_Quit4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Quit4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Quit4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Quit4.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Quit4.ForeColor = System.Drawing.Color.White
        Me.Button_Quit4.Image = My.Resources.Resources.Out
        Me.Button_Quit4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Quit4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Quit4.Location = New System.Drawing.Point(128, 85)
        Me.Button_Quit4.Name = "Button_Quit4"
        Me.Button_Quit4.Size = New System.Drawing.Size(112, 43)
        Me.Button_Quit4.TabIndex = 54
        Me.Button_Quit4.Text = "&Quitter"
        Me.Button_Quit4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Quit4.UseCompatibleTextRendering = True
        Me.Button_Quit4.UseVisualStyleBackColor = False
        '
        'Button_Back4
        '
        Me.Button_Back4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Back4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Back4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Back4.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Back4.ForeColor = System.Drawing.Color.White
        Me.Button_Back4.Image = CType(resources.GetObject("Button_Back4.Image"), System.Drawing.Image)
        Me.Button_Back4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Back4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Back4.Location = New System.Drawing.Point(10, 85)
        Me.Button_Back4.Name = "Button_Back4"
        Me.Button_Back4.Size = New System.Drawing.Size(112, 43)
        Me.Button_Back4.TabIndex = 51
        Me.Button_Back4.Text = "&Retour"
        Me.Button_Back4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Back4.UseVisualStyleBackColor = False
        '
        'Label_Name
        '
        Me.Label_Name.AutoSize = True
        Me.Label_Name.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Name.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Name.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Name.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Name.Location = New System.Drawing.Point(412, 35)
        Me.Label_Name.Name = "Label_Name"
        Me.Label_Name.Size = New System.Drawing.Size(116, 32)
        Me.Label_Name.TabIndex = 50
        Me.Label_Name.Text = "Paul Martin"
        Me.Label_Name.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Name.UseCompatibleTextRendering = True
        '
        'Button_NameBackground
        '
        Me.Button_NameBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_NameBackground.Enabled = False
        Me.Button_NameBackground.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_NameBackground.ForeColor = System.Drawing.Color.White
        Me.Button_NameBackground.Location = New System.Drawing.Point(399, 24)
        Me.Button_NameBackground.Name = "Button_NameBackground"
        Me.Button_NameBackground.Size = New System.Drawing.Size(142, 54)
        Me.Button_NameBackground.TabIndex = 49
        Me.Button_NameBackground.UseVisualStyleBackColor = False
        '
        'Label_Task
        '
        Me.Label_Task.AutoSize = True
        Me.Label_Task.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Task.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Task.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Task.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Task.Location = New System.Drawing.Point(382, 90)
        Me.Label_Task.Name = "Label_Task"
        Me.Label_Task.Size = New System.Drawing.Size(169, 32)
        Me.Label_Task.TabIndex = 48
        Me.Label_Task.Text = "Enregistrement 10"
        Me.Label_Task.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Task.UseCompatibleTextRendering = True
        '
        'Button_TaskBackground
        '
        Me.Button_TaskBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_TaskBackground.Enabled = False
        Me.Button_TaskBackground.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_TaskBackground.ForeColor = System.Drawing.Color.White
        Me.Button_TaskBackground.Location = New System.Drawing.Point(366, 79)
        Me.Button_TaskBackground.Name = "Button_TaskBackground"
        Me.Button_TaskBackground.Size = New System.Drawing.Size(200, 54)
        Me.Button_TaskBackground.TabIndex = 47
        Me.Button_TaskBackground.UseVisualStyleBackColor = False
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel2.Controls.Add(Me.Label_Total2)
        Me.Panel2.Controls.Add(Me.Label_Grade2)
        Me.Panel2.Controls.Add(Me.Button_CounterUp2)
        Me.Panel2.Controls.Add(Me.Button_CounterDown2)
        Me.Panel2.Controls.Add(Me.Label2)
        Me.Panel2.Location = New System.Drawing.Point(24, 201)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(888, 37)
        Me.Panel2.TabIndex = 107
        Me.Panel2.Visible = False
        '
        'Label_Total2
        '
        Me.Label_Total2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total2.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total2.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total2.Name = "Label_Total2"
        Me.Label_Total2.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total2.TabIndex = 79
        Me.Label_Total2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total2.UseCompatibleTextRendering = True
        '
        'Label_Grade2
        '
        Me.Label_Grade2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade2.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade2.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade2.Name = "Label_Grade2"
        Me.Label_Grade2.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade2.TabIndex = 78
        Me.Label_Grade2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade2.UseCompatibleTextRendering = True
        '
        'Button_CounterUp2
        '
        Me.Button_CounterUp2.BackgroundImage = CType(resources.GetObject("Button_CounterUp2.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp2.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp2.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp2.Name = "Button_CounterUp2"
        Me.Button_CounterUp2.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp2.TabIndex = 76
        Me.Button_CounterUp2.UseVisualStyleBackColor = True
        '
        'Button_CounterDown2
        '
        Me.Button_CounterDown2.BackgroundImage = CType(resources.GetObject("Button_CounterDown2.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown2.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown2.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown2.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown2.Name = "Button_CounterDown2"
        Me.Button_CounterDown2.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown2.TabIndex = 77
        Me.Button_CounterDown2.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label2.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(3, 2)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(661, 32)
        Me.Label2.TabIndex = 75
        Me.Label2.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label2.UseCompatibleTextRendering = True
        '
        'Panel3
        '
        Me.Panel3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel3.Controls.Add(Me.Label_Total3)
        Me.Panel3.Controls.Add(Me.Label_Grade3)
        Me.Panel3.Controls.Add(Me.Button_CounterUp3)
        Me.Panel3.Controls.Add(Me.Button_CounterDown3)
        Me.Panel3.Controls.Add(Me.Label3)
        Me.Panel3.Location = New System.Drawing.Point(24, 246)
        Me.Panel3.Name = "Panel3"
        Me.Panel3.Size = New System.Drawing.Size(888, 37)
        Me.Panel3.TabIndex = 109
        Me.Panel3.Visible = False
        '
        'Label_Total3
        '
        Me.Label_Total3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total3.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total3.Name = "Label_Total3"
        Me.Label_Total3.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total3.TabIndex = 83
        Me.Label_Total3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total3.UseCompatibleTextRendering = True
        '
        'Label_Grade3
        '
        Me.Label_Grade3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade3.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade3.Name = "Label_Grade3"
        Me.Label_Grade3.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade3.TabIndex = 82
        Me.Label_Grade3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade3.UseCompatibleTextRendering = True
        '
        'Button_CounterUp3
        '
        Me.Button_CounterUp3.BackgroundImage = CType(resources.GetObject("Button_CounterUp3.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp3.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp3.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp3.Name = "Button_CounterUp3"
        Me.Button_CounterUp3.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp3.TabIndex = 80
        Me.Button_CounterUp3.UseVisualStyleBackColor = True
        '
        'Button_CounterDown3
        '
        Me.Button_CounterDown3.BackgroundImage = CType(resources.GetObject("Button_CounterDown3.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown3.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown3.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown3.Name = "Button_CounterDown3"
        Me.Button_CounterDown3.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown3.TabIndex = 81
        Me.Button_CounterDown3.UseVisualStyleBackColor = True
        '
        'Label3
        '
        Me.Label3.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label3.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(3, 2)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(661, 32)
        Me.Label3.TabIndex = 79
        Me.Label3.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label3.UseCompatibleTextRendering = True
        '
        'Panel4
        '
        Me.Panel4.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel4.Controls.Add(Me.Label_Total4)
        Me.Panel4.Controls.Add(Me.Label_Grade4)
        Me.Panel4.Controls.Add(Me.Button_CounterUp4)
        Me.Panel4.Controls.Add(Me.Button_CounterDown4)
        Me.Panel4.Controls.Add(Me.Label4)
        Me.Panel4.Location = New System.Drawing.Point(24, 289)
        Me.Panel4.Name = "Panel4"
        Me.Panel4.Size = New System.Drawing.Size(888, 37)
        Me.Panel4.TabIndex = 110
        Me.Panel4.Visible = False
        '
        'Label_Total4
        '
        Me.Label_Total4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total4.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total4.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total4.Name = "Label_Total4"
        Me.Label_Total4.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total4.TabIndex = 87
        Me.Label_Total4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total4.UseCompatibleTextRendering = True
        '
        'Label_Grade4
        '
        Me.Label_Grade4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade4.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade4.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade4.Name = "Label_Grade4"
        Me.Label_Grade4.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade4.TabIndex = 86
        Me.Label_Grade4.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade4.UseCompatibleTextRendering = True
        '
        'Button_CounterUp4
        '
        Me.Button_CounterUp4.BackgroundImage = CType(resources.GetObject("Button_CounterUp4.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp4.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp4.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp4.Name = "Button_CounterUp4"
        Me.Button_CounterUp4.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp4.TabIndex = 84
        Me.Button_CounterUp4.UseVisualStyleBackColor = True
        '
        'Button_CounterDown4
        '
        Me.Button_CounterDown4.BackgroundImage = CType(resources.GetObject("Button_CounterDown4.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown4.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown4.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown4.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown4.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown4.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown4.Name = "Button_CounterDown4"
        Me.Button_CounterDown4.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown4.TabIndex = 85
        Me.Button_CounterDown4.UseVisualStyleBackColor = True
        '
        'Label4
        '
        Me.Label4.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label4.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label4.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label4.Location = New System.Drawing.Point(3, 2)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(661, 32)
        Me.Label4.TabIndex = 83
        Me.Label4.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label4.UseCompatibleTextRendering = True
        '
        'Panel5
        '
        Me.Panel5.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel5.Controls.Add(Me.Label_Total5)
        Me.Panel5.Controls.Add(Me.Label_Grade5)
        Me.Panel5.Controls.Add(Me.Button_CounterUp5)
        Me.Panel5.Controls.Add(Me.Button_CounterDown5)
        Me.Panel5.Controls.Add(Me.Label5)
        Me.Panel5.Location = New System.Drawing.Point(24, 336)
        Me.Panel5.Name = "Panel5"
        Me.Panel5.Size = New System.Drawing.Size(888, 37)
        Me.Panel5.TabIndex = 112
        Me.Panel5.Visible = False
        '
        'Label_Total5
        '
        Me.Label_Total5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total5.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total5.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total5.Name = "Label_Total5"
        Me.Label_Total5.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total5.TabIndex = 91
        Me.Label_Total5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total5.UseCompatibleTextRendering = True
        '
        'Label_Grade5
        '
        Me.Label_Grade5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade5.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade5.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade5.Name = "Label_Grade5"
        Me.Label_Grade5.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade5.TabIndex = 90
        Me.Label_Grade5.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade5.UseCompatibleTextRendering = True
        '
        'Button_CounterUp5
        '
        Me.Button_CounterUp5.BackgroundImage = CType(resources.GetObject("Button_CounterUp5.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp5.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp5.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp5.Name = "Button_CounterUp5"
        Me.Button_CounterUp5.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp5.TabIndex = 88
        Me.Button_CounterUp5.UseVisualStyleBackColor = True
        '
        'Button_CounterDown5
        '
        Me.Button_CounterDown5.BackgroundImage = CType(resources.GetObject("Button_CounterDown5.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown5.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown5.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown5.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown5.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown5.Name = "Button_CounterDown5"
        Me.Button_CounterDown5.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown5.TabIndex = 89
        Me.Button_CounterDown5.UseVisualStyleBackColor = True
        '
        'Label5
        '
        Me.Label5.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label5.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label5.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label5.Location = New System.Drawing.Point(3, 2)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(661, 32)
        Me.Label5.TabIndex = 87
        Me.Label5.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label5.UseCompatibleTextRendering = True
        '
        'Panel6
        '
        Me.Panel6.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel6.Controls.Add(Me.Label_Total6)
        Me.Panel6.Controls.Add(Me.Label_Grade6)
        Me.Panel6.Controls.Add(Me.Button_CounterUp6)
        Me.Panel6.Controls.Add(Me.Button_CounterDown6)
        Me.Panel6.Controls.Add(Me.Label6)
        Me.Panel6.Location = New System.Drawing.Point(24, 381)
        Me.Panel6.Name = "Panel6"
        Me.Panel6.Size = New System.Drawing.Size(888, 37)
        Me.Panel6.TabIndex = 113
        Me.Panel6.Visible = False
        '
        'Label_Total6
        '
        Me.Label_Total6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total6.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total6.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total6.Name = "Label_Total6"
        Me.Label_Total6.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total6.TabIndex = 95
        Me.Label_Total6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total6.UseCompatibleTextRendering = True
        '
        'Label_Grade6
        '
        Me.Label_Grade6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade6.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade6.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade6.Name = "Label_Grade6"
        Me.Label_Grade6.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade6.TabIndex = 94
        Me.Label_Grade6.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade6.UseCompatibleTextRendering = True
        '
        'Button_CounterUp6
        '
        Me.Button_CounterUp6.BackgroundImage = CType(resources.GetObject("Button_CounterUp6.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp6.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp6.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp6.Name = "Button_CounterUp6"
        Me.Button_CounterUp6.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp6.TabIndex = 92
        Me.Button_CounterUp6.UseVisualStyleBackColor = True
        '
        'Button_CounterDown6
        '
        Me.Button_CounterDown6.BackgroundImage = CType(resources.GetObject("Button_CounterDown6.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown6.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown6.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown6.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown6.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown6.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown6.Name = "Button_CounterDown6"
        Me.Button_CounterDown6.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown6.TabIndex = 93
        Me.Button_CounterDown6.UseVisualStyleBackColor = True
        '
        'Label6
        '
        Me.Label6.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label6.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label6.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label6.Location = New System.Drawing.Point(3, 2)
        Me.Label6.Name = "Label6"
        Me.Label6.Size = New System.Drawing.Size(661, 32)
        Me.Label6.TabIndex = 91
        Me.Label6.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label6.UseCompatibleTextRendering = True
        '
        'Panel7
        '
        Me.Panel7.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel7.Controls.Add(Me.Label_Total7)
        Me.Panel7.Controls.Add(Me.Label_Grade7)
        Me.Panel7.Controls.Add(Me.Button_CounterUp7)
        Me.Panel7.Controls.Add(Me.Button_CounterDown7)
        Me.Panel7.Controls.Add(Me.Label7)
        Me.Panel7.Location = New System.Drawing.Point(24, 428)
        Me.Panel7.Name = "Panel7"
        Me.Panel7.Size = New System.Drawing.Size(888, 37)
        Me.Panel7.TabIndex = 114
        Me.Panel7.Visible = False
        '
        'Label_Total7
        '
        Me.Label_Total7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total7.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total7.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total7.Name = "Label_Total7"
        Me.Label_Total7.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total7.TabIndex = 99
        Me.Label_Total7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total7.UseCompatibleTextRendering = True
        '
        'Label_Grade7
        '
        Me.Label_Grade7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade7.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade7.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade7.Name = "Label_Grade7"
        Me.Label_Grade7.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade7.TabIndex = 98
        Me.Label_Grade7.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade7.UseCompatibleTextRendering = True
        '
        'Button_CounterUp7
        '
        Me.Button_CounterUp7.BackgroundImage = CType(resources.GetObject("Button_CounterUp7.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp7.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp7.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp7.Name = "Button_CounterUp7"
        Me.Button_CounterUp7.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp7.TabIndex = 96
        Me.Button_CounterUp7.UseVisualStyleBackColor = True
        '
        'Button_CounterDown7
        '
        Me.Button_CounterDown7.BackgroundImage = CType(resources.GetObject("Button_CounterDown7.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown7.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown7.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown7.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown7.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown7.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown7.Name = "Button_CounterDown7"
        Me.Button_CounterDown7.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown7.TabIndex = 97
        Me.Button_CounterDown7.UseVisualStyleBackColor = True
        '
        'Label7
        '
        Me.Label7.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label7.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label7.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(3, 2)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(661, 32)
        Me.Label7.TabIndex = 95
        Me.Label7.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label7.UseCompatibleTextRendering = True
        '
        'Panel8
        '
        Me.Panel8.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel8.Controls.Add(Me.Label_Total8)
        Me.Panel8.Controls.Add(Me.Label_Grade8)
        Me.Panel8.Controls.Add(Me.Button_CounterUp8)
        Me.Panel8.Controls.Add(Me.Button_CounterDown8)
        Me.Panel8.Controls.Add(Me.Label8)
        Me.Panel8.Location = New System.Drawing.Point(24, 475)
        Me.Panel8.Name = "Panel8"
        Me.Panel8.Size = New System.Drawing.Size(888, 37)
        Me.Panel8.TabIndex = 115
        Me.Panel8.Visible = False
        '
        'Label_Total8
        '
        Me.Label_Total8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total8.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total8.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total8.Name = "Label_Total8"
        Me.Label_Total8.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total8.TabIndex = 103
        Me.Label_Total8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total8.UseCompatibleTextRendering = True
        '
        'Label_Grade8
        '
        Me.Label_Grade8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade8.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade8.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade8.Name = "Label_Grade8"
        Me.Label_Grade8.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade8.TabIndex = 102
        Me.Label_Grade8.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade8.UseCompatibleTextRendering = True
        '
        'Button_CounterUp8
        '
        Me.Button_CounterUp8.BackgroundImage = CType(resources.GetObject("Button_CounterUp8.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp8.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp8.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp8.Name = "Button_CounterUp8"
        Me.Button_CounterUp8.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp8.TabIndex = 100
        Me.Button_CounterUp8.UseVisualStyleBackColor = True
        '
        'Button_CounterDown8
        '
        Me.Button_CounterDown8.BackgroundImage = CType(resources.GetObject("Button_CounterDown8.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown8.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown8.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown8.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown8.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown8.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown8.Name = "Button_CounterDown8"
        Me.Button_CounterDown8.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown8.TabIndex = 101
        Me.Button_CounterDown8.UseVisualStyleBackColor = True
        '
        'Label8
        '
        Me.Label8.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label8.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(3, 2)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(661, 32)
        Me.Label8.TabIndex = 99
        Me.Label8.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label8.UseCompatibleTextRendering = True
        '
        'Panel9
        '
        Me.Panel9.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel9.Controls.Add(Me.Label_Total9)
        Me.Panel9.Controls.Add(Me.Label_Grade9)
        Me.Panel9.Controls.Add(Me.Button_CounterUp9)
        Me.Panel9.Controls.Add(Me.Button_CounterDown9)
        Me.Panel9.Controls.Add(Me.Label9)
        Me.Panel9.Location = New System.Drawing.Point(24, 528)
        Me.Panel9.Name = "Panel9"
        Me.Panel9.Size = New System.Drawing.Size(888, 37)
        Me.Panel9.TabIndex = 116
        Me.Panel9.Visible = False
        '
        'Label_Total9
        '
        Me.Label_Total9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Total9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total9.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total9.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total9.Name = "Label_Total9"
        Me.Label_Total9.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total9.TabIndex = 107
        Me.Label_Total9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total9.UseCompatibleTextRendering = True
        '
        'Label_Grade9
        '
        Me.Label_Grade9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade9.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade9.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade9.Name = "Label_Grade9"
        Me.Label_Grade9.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade9.TabIndex = 106
        Me.Label_Grade9.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade9.UseCompatibleTextRendering = True
        '
        'Button_CounterUp9
        '
        Me.Button_CounterUp9.BackgroundImage = CType(resources.GetObject("Button_CounterUp9.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterUp9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterUp9.FlatAppearance.BorderSize = 0
        Me.Button_CounterUp9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterUp9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterUp9.Location = New System.Drawing.Point(676, 2)
        Me.Button_CounterUp9.Name = "Button_CounterUp9"
        Me.Button_CounterUp9.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterUp9.TabIndex = 104
        Me.Button_CounterUp9.UseVisualStyleBackColor = True
        '
        'Button_CounterDown9
        '
        Me.Button_CounterDown9.BackgroundImage = CType(resources.GetObject("Button_CounterDown9.BackgroundImage"), System.Drawing.Image)
        Me.Button_CounterDown9.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CounterDown9.FlatAppearance.BorderSize = 0
        Me.Button_CounterDown9.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CounterDown9.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_CounterDown9.Location = New System.Drawing.Point(787, 2)
        Me.Button_CounterDown9.Name = "Button_CounterDown9"
        Me.Button_CounterDown9.Size = New System.Drawing.Size(38, 32)
        Me.Button_CounterDown9.TabIndex = 105
        Me.Button_CounterDown9.UseVisualStyleBackColor = True
        '
        'Label9
        '
        Me.Label9.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label9.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(3, 2)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(661, 32)
        Me.Label9.TabIndex = 103
        Me.Label9.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label9.UseCompatibleTextRendering = True
        '
        'Panel10
        '
        Me.Panel10.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Panel10.Controls.Add(Me.Label_Total10)
        Me.Panel10.Controls.Add(Me.Label_Grade10)
        Me.Panel10.Controls.Add(Me.Label10)
        Me.Panel10.Location = New System.Drawing.Point(24, 577)
        Me.Panel10.Name = "Panel10"
        Me.Panel10.Size = New System.Drawing.Size(888, 37)
        Me.Panel10.TabIndex = 118
        Me.Panel10.Visible = False
        '
        'Label_Total10
        '
        Me.Label_Total10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Total10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Total10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Total10.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Total10.Location = New System.Drawing.Point(835, 2)
        Me.Label_Total10.Name = "Label_Total10"
        Me.Label_Total10.Size = New System.Drawing.Size(50, 32)
        Me.Label_Total10.TabIndex = 107
        Me.Label_Total10.Text = " /20"
        Me.Label_Total10.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Total10.UseCompatibleTextRendering = True
        '
        'Label_Grade10
        '
        Me.Label_Grade10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade10.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade10.Location = New System.Drawing.Point(726, 2)
        Me.Label_Grade10.Name = "Label_Grade10"
        Me.Label_Grade10.Size = New System.Drawing.Size(50, 32)
        Me.Label_Grade10.TabIndex = 106
        Me.Label_Grade10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_Grade10.UseCompatibleTextRendering = True
        '
        'Label10
        '
        Me.Label10.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label10.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(3, 2)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(661, 32)
        Me.Label10.TabIndex = 105
        Me.Label10.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label10.UseCompatibleTextRendering = True
        '
        'Base
        '
        Me.Base.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Base.Enabled = False
        Me.Base.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Base.ForeColor = System.Drawing.Color.White
        Me.Base.Location = New System.Drawing.Point(10, 134)
        Me.Base.Name = "Base"
        Me.Base.Size = New System.Drawing.Size(916, 505)
        Me.Base.TabIndex = 120
        Me.Base.UseVisualStyleBackColor = False
        '
        'ExName
        '
        Me.ExName.AutoSize = True
        Me.ExName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.ExName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExName.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ExName.Location = New System.Drawing.Point(449, 14)
        Me.ExName.Name = "ExName"
        Me.ExName.Size = New System.Drawing.Size(116, 32)
        Me.ExName.TabIndex = 180
        Me.ExName.Text = "Paul Martin"
        Me.ExName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.ExName.UseCompatibleTextRendering = True
        Me.ExName.Visible = False
        '
        'ExFrame
        '
        Me.ExFrame.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ExFrame.Enabled = False
        Me.ExFrame.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExFrame.ForeColor = System.Drawing.Color.White
        Me.ExFrame.Location = New System.Drawing.Point(436, 3)
        Me.ExFrame.Name = "ExFrame"
        Me.ExFrame.Size = New System.Drawing.Size(142, 54)
        Me.ExFrame.TabIndex = 179
        Me.ExFrame.UseVisualStyleBackColor = False
        Me.ExFrame.Visible = False
        '
        'ListBox_Spare
        '
        Me.ListBox_Spare.FormattingEnabled = True
        Me.ListBox_Spare.Location = New System.Drawing.Point(444, 319)
        Me.ListBox_Spare.Name = "ListBox_Spare"
        Me.ListBox_Spare.Size = New System.Drawing.Size(120, 95)
        Me.ListBox_Spare.Sorted = True
        Me.ListBox_Spare.TabIndex = 182
        Me.ListBox_Spare.Visible = False
        '
        'Timer_ClassList
        '
        Me.Timer_ClassList.Enabled = True
        Me.Timer_ClassList.Interval = 10000
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "*.jpg;*.bmp;"
        Me.OpenFileDialog1.Filter = "Fichiers image (*.jpg;*.bmp)|*.jpg;*.bmp"
        Me.OpenFileDialog1.Multiselect = True
        Me.OpenFileDialog1.Title = "Cliquez sur le(s) fichier(s) média que vous voulez importer."
        '
        'ListBox_ConverterLetters
        '
        Me.ListBox_ConverterLetters.FormattingEnabled = True
        Me.ListBox_ConverterLetters.Items.AddRange(New Object() {"F", "E-", "E", "E+", "D-", "D", "D+", "C-", "C", "C+", "B-", "B", "B+", "A-", "A", "A+"})
        Me.ListBox_ConverterLetters.Location = New System.Drawing.Point(64, 42)
        Me.ListBox_ConverterLetters.Name = "ListBox_ConverterLetters"
        Me.ListBox_ConverterLetters.Size = New System.Drawing.Size(120, 95)
        Me.ListBox_ConverterLetters.TabIndex = 183
        Me.ListBox_ConverterLetters.Visible = False
        '
        'InstructionsList1
        '
        Me.InstructionsList1.FormattingEnabled = True
        Me.InstructionsList1.Items.AddRange(New Object() {"Button_Reception;228", "Button_Quit;213", "Button_Access;5", "Button_WorkOut;94", "Button_GradesIn;216", "Button_Exercises;145", "Button_Edition;430", "Button_Resources;14", "Button_Back;231", "Button_Help;10", "Button_NewProject;97", "Button_AddClass;13", "Button_OpenClass;191", "Button_Quit2;213", "Label_Perso;87", "Button_Back3;229", "Label_Class;40", "Label_Common;41", "Label_ClassList;46", "Label_Classes;86", "Button_Network;225", "Button_Results;226", "Button_OpenExercises;423", "Button_Quit3;213", "Button_Back4;232", "Button_Grade;424", "Button_Quit4;213", "Button_DisplayText;8", "Button_Listen;105", "Button_Volume;286", "Button_Help3;11", "Label1;445", "Label2;445", "Label3;445", "Label4;445", "Label5;445", "Label6;445", "Label7;445", "Label8;445", "Label9;445", "Label_Total1;516", "Label_Total2;516", "Label_Total3;516", "Label_Total4;516", "Label_Total5;516", "Label_Total6;516", "Label_Total7;516", "Label_Total8;516", "Label_Total9;516", "Bin;518", "Button_Import_Export;520", "Button_Backup;431", "Label_Open;596"})
        Me.InstructionsList1.Location = New System.Drawing.Point(212, 36)
        Me.InstructionsList1.Name = "InstructionsList1"
        Me.InstructionsList1.Size = New System.Drawing.Size(120, 95)
        Me.InstructionsList1.TabIndex = 184
        Me.InstructionsList1.Visible = False
        '
        'Instructions
        '
        Me.Instructions.AutoSize = True
        Me.Instructions.BackColor = System.Drawing.Color.LemonChiffon
        Me.Instructions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Instructions.Font = New System.Drawing.Font("Times New Roman", 14.25!)
        Me.Instructions.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Instructions.Location = New System.Drawing.Point(452, 160)
        Me.Instructions.MaximumSize = New System.Drawing.Size(170, 10000)
        Me.Instructions.MinimumSize = New System.Drawing.Size(2, 23)
        Me.Instructions.Name = "Instructions"
        Me.Instructions.Size = New System.Drawing.Size(100, 23)
        Me.Instructions.TabIndex = 185
        Me.Instructions.Text = "Instructions"
        Me.Instructions.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Instructions.Visible = False
        '
        'Instructions_Shadow
        '
        Me.Instructions_Shadow.BackColor = System.Drawing.Color.Black
        Me.Instructions_Shadow.Enabled = False
        Me.Instructions_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Instructions_Shadow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Instructions_Shadow.Location = New System.Drawing.Point(456, 163)
        Me.Instructions_Shadow.Name = "Instructions_Shadow"
        Me.Instructions_Shadow.Size = New System.Drawing.Size(101, 30)
        Me.Instructions_Shadow.TabIndex = 186
        Me.Instructions_Shadow.Text = "Button4"
        Me.Instructions_Shadow.UseVisualStyleBackColor = False
        Me.Instructions_Shadow.Visible = False
        '
        'TextBox_Help1
        '
        Me.TextBox_Help1.Location = New System.Drawing.Point(454, 356)
        Me.TextBox_Help1.Multiline = True
        Me.TextBox_Help1.Name = "TextBox_Help1"
        Me.TextBox_Help1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Help1.TabIndex = 188
        Me.TextBox_Help1.Text = resources.GetString("TextBox_Help1.Text")
        Me.TextBox_Help1.Visible = False
        '
        'ListBox_ConverterGerman
        '
        Me.ListBox_ConverterGerman.FormattingEnabled = True
        Me.ListBox_ConverterGerman.Items.AddRange(New Object() {"6", "5-", "5", "5+", "4-", "4", "4+", "3-", "3", "3+", "2-", "2", "2+", "1-", "1", "1+"})
        Me.ListBox_ConverterGerman.Location = New System.Drawing.Point(452, 327)
        Me.ListBox_ConverterGerman.Name = "ListBox_ConverterGerman"
        Me.ListBox_ConverterGerman.Size = New System.Drawing.Size(120, 95)
        Me.ListBox_ConverterGerman.TabIndex = 189
        Me.ListBox_ConverterGerman.Visible = False
        '
        'Label_ShowMessage
        '
        Me.Label_ShowMessage.AutoSize = True
        Me.Label_ShowMessage.BackColor = System.Drawing.Color.LemonChiffon
        Me.Label_ShowMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ShowMessage.Font = New System.Drawing.Font("Times New Roman", 14.25!)
        Me.Label_ShowMessage.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_ShowMessage.Location = New System.Drawing.Point(744, 61)
        Me.Label_ShowMessage.MaximumSize = New System.Drawing.Size(250, 1000)
        Me.Label_ShowMessage.Name = "Label_ShowMessage"
        Me.Label_ShowMessage.Size = New System.Drawing.Size(222, 44)
        Me.Label_ShowMessage.TabIndex = 190
        Me.Label_ShowMessage.Text = "Veuillez patienter pendant le chargement."
        Me.Label_ShowMessage.Visible = False
        '
        'Label_ShowMessage_Shadow
        '
        Me.Label_ShowMessage_Shadow.BackColor = System.Drawing.Color.Black
        Me.Label_ShowMessage_Shadow.Enabled = False
        Me.Label_ShowMessage_Shadow.FlatAppearance.BorderColor = System.Drawing.Color.Red
        Me.Label_ShowMessage_Shadow.FlatAppearance.BorderSize = 0
        Me.Label_ShowMessage_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_ShowMessage_Shadow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_ShowMessage_Shadow.Location = New System.Drawing.Point(748, 67)
        Me.Label_ShowMessage_Shadow.Name = "Label_ShowMessage_Shadow"
        Me.Label_ShowMessage_Shadow.Size = New System.Drawing.Size(222, 44)
        Me.Label_ShowMessage_Shadow.TabIndex = 191
        Me.Label_ShowMessage_Shadow.UseVisualStyleBackColor = False
        Me.Label_ShowMessage_Shadow.Visible = False
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.FileName = "*.zip"
        Me.OpenFileDialog3.Filter = "Médiacours (*.zip)|*.zip"
        Me.OpenFileDialog3.Title = "Cliquez sur un fichier zip."
        '
        'TextBox_ExportHelp
        '
        Me.TextBox_ExportHelp.Location = New System.Drawing.Point(212, 3)
        Me.TextBox_ExportHelp.Multiline = True
        Me.TextBox_ExportHelp.Name = "TextBox_ExportHelp"
        Me.TextBox_ExportHelp.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_ExportHelp.TabIndex = 192
        Me.TextBox_ExportHelp.Text = resources.GetString("TextBox_ExportHelp.Text")
        Me.TextBox_ExportHelp.Visible = False
        '
        'OpenFileDialog4
        '
        Me.OpenFileDialog4.FileName = "*.adr"
        Me.OpenFileDialog4.Filter = "Médiacours (*.adr)|*.adr"
        Me.OpenFileDialog4.Title = "Cliquez sur un fichier adr."
        '
        'Panel_RoundShape
        '
        Me.Panel_RoundShape.BackgroundImage = CType(resources.GetObject("Panel_RoundShape.BackgroundImage"), System.Drawing.Image)
        Me.Panel_RoundShape.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_RoundShape.Controls.Add(Me.Label_Branelio)
        Me.Panel_RoundShape.Controls.Add(Me.Label_System)
        Me.Panel_RoundShape.Location = New System.Drawing.Point(102, 73)
        Me.Panel_RoundShape.Name = "Panel_RoundShape"
        Me.Panel_RoundShape.Size = New System.Drawing.Size(320, 320)
        Me.Panel_RoundShape.TabIndex = 239
        '
        'Label_Branelio
        '
        Me.Label_Branelio.AutoSize = True
        Me.Label_Branelio.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Branelio.Font = New System.Drawing.Font("Georgia", 27.75!, System.Drawing.FontStyle.Italic)
        Me.Label_Branelio.ForeColor = System.Drawing.Color.White
        Me.Label_Branelio.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_Branelio.Location = New System.Drawing.Point(55, 60)
        Me.Label_Branelio.Name = "Label_Branelio"
        Me.Label_Branelio.Size = New System.Drawing.Size(214, 43)
        Me.Label_Branelio.TabIndex = 135
        Me.Label_Branelio.Text = "Médiacours"
        '
        'Label_System
        '
        Me.Label_System.AutoSize = True
        Me.Label_System.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_System.Font = New System.Drawing.Font("Georgia", 15.75!, System.Drawing.FontStyle.Italic)
        Me.Label_System.ForeColor = System.Drawing.Color.White
        Me.Label_System.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_System.Location = New System.Drawing.Point(38, 113)
        Me.Label_System.MaximumSize = New System.Drawing.Size(250, 0)
        Me.Label_System.Name = "Label_System"
        Me.Label_System.Size = New System.Drawing.Size(235, 125)
        Me.Label_System.TabIndex = 136
        Me.Label_System.Text = "Système d'exploitation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pédagogique de fichiers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "multimédia."
        Me.Label_System.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Animation
        '
        Me.Button_Animation.BackgroundImage = My.Resources.Resources.Animation
        Me.Button_Animation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Animation.Enabled = False
        Me.Button_Animation.FlatAppearance.BorderSize = 0
        Me.Button_Animation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Animation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Animation.Location = New System.Drawing.Point(605, 333)
        Me.Button_Animation.Name = "Button_Animation"
        Me.Button_Animation.Size = New System.Drawing.Size(350, 350)
        Me.Button_Animation.TabIndex = 241
        Me.Button_Animation.UseVisualStyleBackColor = True
        '
        'Speech
        '
        Me.Speech.BackgroundImage = CType(resources.GetObject("Speech.BackgroundImage"), System.Drawing.Image)
        Me.Speech.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Speech.FlatAppearance.BorderSize = 0
        Me.Speech.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Speech.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Speech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Speech.Location = New System.Drawing.Point(586, 297)
        Me.Speech.Name = "Speech"
        Me.Speech.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Speech.Size = New System.Drawing.Size(140, 51)
        Me.Speech.TabIndex = 242
        Me.Speech.Text = "Speech"
        Me.Speech.UseCompatibleTextRendering = True
        Me.Speech.UseVisualStyleBackColor = True
        Me.Speech.Visible = False
        '
        'Label_GradeTitle
        '
        Me.Label_GradeTitle.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_GradeTitle.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_GradeTitle.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_GradeTitle.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_GradeTitle.Location = New System.Drawing.Point(416, 144)
        Me.Label_GradeTitle.Name = "Label_GradeTitle"
        Me.Label_GradeTitle.Size = New System.Drawing.Size(101, 50)
        Me.Label_GradeTitle.TabIndex = 0
        Me.Label_GradeTitle.Text = "Note :"
        Me.Label_GradeTitle.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Grade
        '
        Me.Label_Grade.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Grade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Grade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Grade.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grade.Location = New System.Drawing.Point(416, 207)
        Me.Label_Grade.Name = "Label_Grade"
        Me.Label_Grade.Size = New System.Drawing.Size(101, 25)
        Me.Label_Grade.TabIndex = 1
        Me.Label_Grade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Grade.UseCompatibleTextRendering = True
        '
        'Button_StudentBackground
        '
        Me.Button_StudentBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_StudentBackground.Enabled = False
        Me.Button_StudentBackground.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_StudentBackground.ForeColor = System.Drawing.Color.White
        Me.Button_StudentBackground.Location = New System.Drawing.Point(399, 68)
        Me.Button_StudentBackground.Name = "Button_StudentBackground"
        Me.Button_StudentBackground.Size = New System.Drawing.Size(142, 54)
        Me.Button_StudentBackground.TabIndex = 2
        Me.Button_StudentBackground.UseVisualStyleBackColor = False
        '
        'Label_Student
        '
        Me.Label_Student.AutoSize = True
        Me.Label_Student.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Student.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Student.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Student.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Student.Location = New System.Drawing.Point(412, 79)
        Me.Label_Student.Name = "Label_Student"
        Me.Label_Student.Size = New System.Drawing.Size(116, 32)
        Me.Label_Student.TabIndex = 3
        Me.Label_Student.Text = "Paul Martin"
        Me.Label_Student.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Student.UseCompatibleTextRendering = True
        '
        'Button_ExerciseNameBackground
        '
        Me.Button_ExerciseNameBackground.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_ExerciseNameBackground.Enabled = False
        Me.Button_ExerciseNameBackground.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ExerciseNameBackground.ForeColor = System.Drawing.Color.White
        Me.Button_ExerciseNameBackground.Location = New System.Drawing.Point(399, 6)
        Me.Button_ExerciseNameBackground.Name = "Button_ExerciseNameBackground"
        Me.Button_ExerciseNameBackground.Size = New System.Drawing.Size(142, 54)
        Me.Button_ExerciseNameBackground.TabIndex = 4
        Me.Button_ExerciseNameBackground.UseVisualStyleBackColor = False
        '
        'Label_ExerciseName
        '
        Me.Label_ExerciseName.AutoSize = True
        Me.Label_ExerciseName.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_ExerciseName.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_ExerciseName.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_ExerciseName.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ExerciseName.Location = New System.Drawing.Point(412, 17)
        Me.Label_ExerciseName.Name = "Label_ExerciseName"
        Me.Label_ExerciseName.Size = New System.Drawing.Size(116, 32)
        Me.Label_ExerciseName.TabIndex = 5
        Me.Label_ExerciseName.Text = "Paul Martin"
        Me.Label_ExerciseName.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_ExerciseName.UseCompatibleTextRendering = True
        '
        'Button_Back3
        '
        Me.Button_Back3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Back3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Back3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Back3.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Back3.ForeColor = System.Drawing.Color.White
        Me.Button_Back3.Image = CType(resources.GetObject("Button_Back3.Image"), System.Drawing.Image)
        Me.Button_Back3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Back3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Back3.Location = New System.Drawing.Point(377, 271)
        Me.Button_Back3.Name = "Button_Back3"
        Me.Button_Back3.Size = New System.Drawing.Size(180, 43)
        Me.Button_Back3.TabIndex = 45
        Me.Button_Back3.Text = "&Retour"
        Me.Button_Back3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Back3.UseVisualStyleBackColor = False
        '
        'Button_Quit3
        '
        Me.Button_Quit3.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Quit3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Quit3.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Quit3.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Quit3.ForeColor = System.Drawing.Color.White
        Me.Button_Quit3.Image = My.Resources.Resources.Out
        Me.Button_Quit3.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Quit3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Quit3.Location = New System.Drawing.Point(377, 375)
        Me.Button_Quit3.Name = "Button_Quit3"
        Me.Button_Quit3.Size = New System.Drawing.Size(180, 43)
        Me.Button_Quit3.TabIndex = 46
        Me.Button_Quit3.Text = "&Quitter"
        Me.Button_Quit3.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Quit3.UseVisualStyleBackColor = False
        '
        'ListView_Recordings
        '
        Me.ListView_Recordings.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListView_Recordings.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.Exercises, Me.Marks})
        Me.ListView_Recordings.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView_Recordings.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Recordings.ForeColor = System.Drawing.Color.Black
        Me.ListView_Recordings.FullRowSelect = True
        Me.ListView_Recordings.GridLines = True
        Me.ListView_Recordings.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_Recordings.HideSelection = False
        Me.ListView_Recordings.Location = New System.Drawing.Point(43, 255)
        Me.ListView_Recordings.MultiSelect = False
        Me.ListView_Recordings.Name = "ListView_Recordings"
        Me.ListView_Recordings.Size = New System.Drawing.Size(295, 384)
        Me.ListView_Recordings.TabIndex = 47
        Me.ListView_Recordings.UseCompatibleStateImageBehavior = False
        Me.ListView_Recordings.View = System.Windows.Forms.View.Details
        '
        'Exercises
        '
        Me.Exercises.Text = "Exercise"
        Me.Exercises.Width = 210
        '
        'Marks
        '
        Me.Marks.Text = "Result"
        Me.Marks.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.Marks.Width = 80
        '
        'Label_Recordings
        '
        Me.Label_Recordings.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_Recordings.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Recordings.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Recordings.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Recordings.Location = New System.Drawing.Point(43, 152)
        Me.Label_Recordings.Name = "Label_Recordings"
        Me.Label_Recordings.Size = New System.Drawing.Size(204, 84)
        Me.Label_Recordings.TabIndex = 48
        Me.Label_Recordings.Text = "Cliquez sur un enregistrement pour le noter."
        Me.Label_Recordings.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_RecordingGrade
        '
        Me.Label_RecordingGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_RecordingGrade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_RecordingGrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_RecordingGrade.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_RecordingGrade.Location = New System.Drawing.Point(260, 152)
        Me.Label_RecordingGrade.Name = "Label_RecordingGrade"
        Me.Label_RecordingGrade.Size = New System.Drawing.Size(78, 84)
        Me.Label_RecordingGrade.TabIndex = 49
        Me.Label_RecordingGrade.Text = "Note :"
        Me.Label_RecordingGrade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListView_WrittenWork
        '
        Me.ListView_WrittenWork.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListView_WrittenWork.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView_WrittenWork.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView_WrittenWork.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_WrittenWork.ForeColor = System.Drawing.Color.Black
        Me.ListView_WrittenWork.FullRowSelect = True
        Me.ListView_WrittenWork.GridLines = True
        Me.ListView_WrittenWork.HeaderStyle = System.Windows.Forms.ColumnHeaderStyle.None
        Me.ListView_WrittenWork.HideSelection = False
        Me.ListView_WrittenWork.Location = New System.Drawing.Point(597, 255)
        Me.ListView_WrittenWork.MultiSelect = False
        Me.ListView_WrittenWork.Name = "ListView_WrittenWork"
        Me.ListView_WrittenWork.Size = New System.Drawing.Size(295, 365)
        Me.ListView_WrittenWork.TabIndex = 50
        Me.ListView_WrittenWork.UseCompatibleStateImageBehavior = False
        Me.ListView_WrittenWork.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Exercise"
        Me.ColumnHeader1.Width = 210
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Result"
        Me.ColumnHeader2.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        Me.ColumnHeader2.Width = 80
        '
        'Label_WrittenWork
        '
        Me.Label_WrittenWork.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_WrittenWork.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_WrittenWork.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_WrittenWork.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WrittenWork.Location = New System.Drawing.Point(597, 151)
        Me.Label_WrittenWork.Name = "Label_WrittenWork"
        Me.Label_WrittenWork.Size = New System.Drawing.Size(204, 84)
        Me.Label_WrittenWork.TabIndex = 51
        Me.Label_WrittenWork.Text = "Cliquez sur une rédaction pour le noter."
        Me.Label_WrittenWork.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_WrittenWorkGrade
        '
        Me.Label_WrittenWorkGrade.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_WrittenWorkGrade.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_WrittenWorkGrade.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_WrittenWorkGrade.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WrittenWorkGrade.Location = New System.Drawing.Point(814, 151)
        Me.Label_WrittenWorkGrade.Name = "Label_WrittenWorkGrade"
        Me.Label_WrittenWorkGrade.Size = New System.Drawing.Size(78, 84)
        Me.Label_WrittenWorkGrade.TabIndex = 52
        Me.Label_WrittenWorkGrade.Text = "Note :"
        Me.Label_WrittenWorkGrade.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Cache1
        '
        Me.Cache1.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Cache1.FlatAppearance.BorderSize = 0
        Me.Cache1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cache1.ForeColor = System.Drawing.Color.White
        Me.Cache1.Location = New System.Drawing.Point(41, 619)
        Me.Cache1.Name = "Cache1"
        Me.Cache1.Size = New System.Drawing.Size(297, 21)
        Me.Cache1.TabIndex = 53
        Me.Cache1.UseVisualStyleBackColor = False
        '
        'Cache2
        '
        Me.Cache2.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Cache2.FlatAppearance.BorderSize = 0
        Me.Cache2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Cache2.ForeColor = System.Drawing.Color.White
        Me.Cache2.Location = New System.Drawing.Point(604, 620)
        Me.Cache2.Name = "Cache2"
        Me.Cache2.Size = New System.Drawing.Size(297, 21)
        Me.Cache2.TabIndex = 54
        Me.Cache2.UseVisualStyleBackColor = False
        '
        'Button_OpenExercises
        '
        Me.Button_OpenExercises.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_OpenExercises.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_OpenExercises.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_OpenExercises.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_OpenExercises.ForeColor = System.Drawing.Color.White
        Me.Button_OpenExercises.Image = CType(resources.GetObject("Button_OpenExercises.Image"), System.Drawing.Image)
        Me.Button_OpenExercises.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_OpenExercises.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_OpenExercises.Location = New System.Drawing.Point(377, 323)
        Me.Button_OpenExercises.Name = "Button_OpenExercises"
        Me.Button_OpenExercises.Size = New System.Drawing.Size(180, 43)
        Me.Button_OpenExercises.TabIndex = 55
        Me.Button_OpenExercises.Text = "&Exercices"
        Me.Button_OpenExercises.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_OpenExercises.UseVisualStyleBackColor = False
        '
        'Button_Backup
        '
        Me.Button_Backup.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Backup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Backup.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Backup.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Backup.ForeColor = System.Drawing.Color.White
        Me.Button_Backup.Image = CType(resources.GetObject("Button_Backup.Image"), System.Drawing.Image)
        Me.Button_Backup.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Backup.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Backup.Location = New System.Drawing.Point(377, 428)
        Me.Button_Backup.Name = "Button_Backup"
        Me.Button_Backup.Size = New System.Drawing.Size(180, 43)
        Me.Button_Backup.TabIndex = 56
        Me.Button_Backup.Text = "&Sauvegarde"
        Me.Button_Backup.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Backup.UseVisualStyleBackColor = False
        '
        'Panel_Overlay3
        '
        Me.Panel_Overlay3.BackgroundImage = CType(resources.GetObject("Panel_Overlay3.BackgroundImage"), System.Drawing.Image)
        Me.Panel_Overlay3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Overlay3.Controls.Add(Me.Button_Backup)
        Me.Panel_Overlay3.Controls.Add(Me.Button_OpenExercises)
        Me.Panel_Overlay3.Controls.Add(Me.Cache2)
        Me.Panel_Overlay3.Controls.Add(Me.Cache1)
        Me.Panel_Overlay3.Controls.Add(Me.Label_WrittenWorkGrade)
        Me.Panel_Overlay3.Controls.Add(Me.Label_WrittenWork)
        Me.Panel_Overlay3.Controls.Add(Me.ListView_WrittenWork)
        Me.Panel_Overlay3.Controls.Add(Me.Label_RecordingGrade)
        Me.Panel_Overlay3.Controls.Add(Me.Label_Recordings)
        Me.Panel_Overlay3.Controls.Add(Me.ListView_Recordings)
        Me.Panel_Overlay3.Controls.Add(Me.Button_Quit3)
        Me.Panel_Overlay3.Controls.Add(Me.Button_Back3)
        Me.Panel_Overlay3.Controls.Add(Me.Label_ExerciseName)
        Me.Panel_Overlay3.Controls.Add(Me.Button_ExerciseNameBackground)
        Me.Panel_Overlay3.Controls.Add(Me.Label_Student)
        Me.Panel_Overlay3.Controls.Add(Me.Button_StudentBackground)
        Me.Panel_Overlay3.Controls.Add(Me.Label_Grade)
        Me.Panel_Overlay3.Controls.Add(Me.Label_GradeTitle)
        Me.Panel_Overlay3.Location = New System.Drawing.Point(45, 34)
        Me.Panel_Overlay3.Name = "Panel_Overlay3"
        Me.Panel_Overlay3.Size = New System.Drawing.Size(930, 651)
        Me.Panel_Overlay3.TabIndex = 177
        Me.Panel_Overlay3.Visible = False
        '
        'FolderBrowserDialog1
        '
        Me.FolderBrowserDialog1.ShowNewFolderButton = False
        '
        'Panel_Backdrop
        '
        Me.Panel_Backdrop.BackgroundImage = My.Resources.Resources.backdrop
        Me.Panel_Backdrop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Backdrop.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Backdrop.Name = "Panel_Backdrop"
        Me.Panel_Backdrop.Size = New System.Drawing.Size(1010, 735)
        Me.Panel_Backdrop.TabIndex = 243
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(61, 4)
        '
        'Timer_Play_Display
        '
        Me.Timer_Play_Display.Interval = 300
        '
        'LinkLabel_Video
        '
        Me.LinkLabel_Video.AutoSize = True
        Me.LinkLabel_Video.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel_Video.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_Video.Location = New System.Drawing.Point(494, 556)
        Me.LinkLabel_Video.Name = "LinkLabel_Video"
        Me.LinkLabel_Video.Size = New System.Drawing.Size(69, 60)
        Me.LinkLabel_Video.TabIndex = 244
        Me.LinkLabel_Video.TabStop = True
        Me.LinkLabel_Video.Text = "Internet " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "VIDEO" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "F1"
        Me.LinkLabel_Video.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ListBox_ConverterUS
        '
        Me.ListBox_ConverterUS.FormattingEnabled = True
        Me.ListBox_ConverterUS.Items.AddRange(New Object() {"F", "D-", "D", "D+", "C-", "C", "C+", "B-", "B", "B+", "A-", "A", "A+"})
        Me.ListBox_ConverterUS.Location = New System.Drawing.Point(444, 318)
        Me.ListBox_ConverterUS.Name = "ListBox_ConverterUS"
        Me.ListBox_ConverterUS.Size = New System.Drawing.Size(120, 95)
        Me.ListBox_ConverterUS.TabIndex = 245
        Me.ListBox_ConverterUS.Visible = False
        '
        'Panel_Browser
        '
        Me.Panel_Browser.Location = New System.Drawing.Point(-600, 0)
        Me.Panel_Browser.Name = "Panel_Browser"
        Me.Panel_Browser.Size = New System.Drawing.Size(224, 121)
        Me.Panel_Browser.TabIndex = 329
        '
        'Timer_Transition
        '
        Me.Timer_Transition.Interval = 1000
        '
        'Teacher_Console
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.Panel_Overlay3)
        Me.Controls.Add(Me.Panel_Browser)
        Me.Controls.Add(Me.Panel_Overlay2)
        Me.Controls.Add(Me.LinkLabel_Video)
        Me.Controls.Add(Me.Instructions)
        Me.Controls.Add(Me.Instructions_Shadow)
        Me.Controls.Add(Me.Speech)
        Me.Controls.Add(Me.Button_Animation)
        Me.Controls.Add(Me.Panel_RoundShape)
        Me.Controls.Add(Me.Panel_Overlay1)
        Me.Controls.Add(Me.Label_ShowMessage)
        Me.Controls.Add(Me.Label_ShowMessage_Shadow)
        Me.Controls.Add(Me.SoundPlayer)
        Me.Controls.Add(Me.ExName)
        Me.Controls.Add(Me.ExFrame)
        Me.Controls.Add(Me.TextBox_ExportHelp)
        Me.Controls.Add(Me.FrontDoor)
        Me.Controls.Add(Me.ListBox_Spare)
        Me.Controls.Add(Me.ListBox_ConverterLetters)
        Me.Controls.Add(Me.InstructionsList1)
        Me.Controls.Add(Me.TextBox_Help1)
        Me.Controls.Add(Me.ListBox_ConverterGerman)
        Me.Controls.Add(Me.Panel_Overlay4)
        Me.Controls.Add(Me.Panel_Backdrop)
        Me.Controls.Add(Me.ListBox_ConverterUS)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "Teacher_Console"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Médiacours - Console Enseignant"
        Me.Panel_Overlay1.ResumeLayout(False)
        Me.Panel_Overlay1.PerformLayout()
        Me.Panel_Reminder.ResumeLayout(False)
        Me.Panel_Reminder.PerformLayout()
        Me.Panel_Overlay2.ResumeLayout(False)
        Me.Panel_Overlay2.PerformLayout()
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Overlay4.ResumeLayout(False)
        Me.Panel_Overlay4.PerformLayout()
        Me.Panel1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.Panel3.ResumeLayout(False)
        Me.Panel4.ResumeLayout(False)
        Me.Panel5.ResumeLayout(False)
        Me.Panel6.ResumeLayout(False)
        Me.Panel7.ResumeLayout(False)
        Me.Panel8.ResumeLayout(False)
        Me.Panel9.ResumeLayout(False)
        Me.Panel10.ResumeLayout(False)
        Me.Panel_RoundShape.ResumeLayout(False)
        Me.Panel_RoundShape.PerformLayout()
        Me.Panel_Overlay3.ResumeLayout(False)
        Me.Panel_Overlay3.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
