<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Exercise_Viewer
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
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

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Exercise_Viewer))
        Me.Timer_Request = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Languages = New System.Windows.Forms.Panel()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Button_Italiano = New System.Windows.Forms.Button()
        Me.Button_Français = New System.Windows.Forms.Button()
        Me.Button_Español = New System.Windows.Forms.Button()
        Me.Button_English = New System.Windows.Forms.Button()
        Me.Button_Deutsch = New System.Windows.Forms.Button()
        Me.TextBox_NewSubject = New System.Windows.Forms.TextBox()
        Me.Label_Instructions = New System.Windows.Forms.Label()
        Me.TextBox_Request = New System.Windows.Forms.TextBox()
        Me.Panel_Checklist = New System.Windows.Forms.Panel()
        Me.Label_Apps = New System.Windows.Forms.Label()
        Me.Label11 = New System.Windows.Forms.Label()
        Me.Button10 = New System.Windows.Forms.Button()
        Me.Label12 = New System.Windows.Forms.Label()
        Me.Button11 = New System.Windows.Forms.Button()
        Me.Label8 = New System.Windows.Forms.Label()
        Me.Button7 = New System.Windows.Forms.Button()
        Me.Label9 = New System.Windows.Forms.Label()
        Me.Button8 = New System.Windows.Forms.Button()
        Me.Label10 = New System.Windows.Forms.Label()
        Me.Button9 = New System.Windows.Forms.Button()
        Me.Label_Computerlist2Explanation = New System.Windows.Forms.Label()
        Me.Label_Volume_Controls = New System.Windows.Forms.Label()
        Me.Button6 = New System.Windows.Forms.Button()
        Me.Label3 = New System.Windows.Forms.Label()
        Me.Button4 = New System.Windows.Forms.Button()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.Button1 = New System.Windows.Forms.Button()
        Me.Label_SchoolYear = New System.Windows.Forms.Label()
        Me.Label_SchoolYear2 = New System.Windows.Forms.Label()
        Me.Label_FTP2 = New System.Windows.Forms.Label()
        Me.Label_FTP = New System.Windows.Forms.Label()
        Me.Label_GradeSystem = New System.Windows.Forms.Label()
        Me.Label_GradeSystem2 = New System.Windows.Forms.Label()
        Me.Label_Password2 = New System.Windows.Forms.Label()
        Me.Label_Password = New System.Windows.Forms.Label()
        Me.Label_ComputerList = New System.Windows.Forms.Label()
        Me.Label_ComputerList2 = New System.Windows.Forms.Label()
        Me.Label_Audio = New System.Windows.Forms.Label()
        Me.Label_Audio2 = New System.Windows.Forms.Label()
        Me.Label_IniFile = New System.Windows.Forms.Label()
        Me.Label_IniFile2 = New System.Windows.Forms.Label()
        Me.Label_ThisComputer = New System.Windows.Forms.Label()
        Me.Label_System = New System.Windows.Forms.Label()
        Me.Label_Branelio_Perso = New System.Windows.Forms.Label()
        Me.Button5 = New System.Windows.Forms.Button()
        Me.Label_Branelio_Student = New System.Windows.Forms.Label()
        Me.Button3 = New System.Windows.Forms.Button()
        Me.Label_Branelio = New System.Windows.Forms.Label()
        Me.Button2 = New System.Windows.Forms.Button()
        Me.Label_Icons = New System.Windows.Forms.Label()
        Me.Label7 = New System.Windows.Forms.Label()
        Me.Panel_Computers = New System.Windows.Forms.Panel()
        Me.Label_NonMaster2 = New System.Windows.Forms.Label()
        Me.Label_Master2 = New System.Windows.Forms.Label()
        Me.Label_Others = New System.Windows.Forms.Label()
        Me.Label_MDCS = New System.Windows.Forms.Label()
        Me.Label_Master = New System.Windows.Forms.Label()
        Me.Label_NonMaster = New System.Windows.Forms.Label()
        Me.Panel_License = New System.Windows.Forms.Panel()
        Me.TextBox_LicenseTexts = New System.Windows.Forms.TextBox()
        Me.Button_EN_FR = New System.Windows.Forms.Button()
        Me.Button_Refuse = New System.Windows.Forms.Button()
        Me.Button_Agree = New System.Windows.Forms.Button()
        Me.TextBox_License = New System.Windows.Forms.TextBox()
        Me.Process_RegisterDLL = New System.Diagnostics.Process()
        Me.Panel_FTP = New System.Windows.Forms.Panel()
        Me.Label_Exercises = New System.Windows.Forms.Label()
        Me.Label_Grading = New System.Windows.Forms.Label()
        Me.Label_local = New System.Windows.Forms.Label()
        Me.Label_Project = New System.Windows.Forms.Label()
        Me.Label_SubjectC = New System.Windows.Forms.Label()
        Me.Label_ExerciseC = New System.Windows.Forms.Label()
        Me.Label_Exercise2 = New System.Windows.Forms.Label()
        Me.Label_ExerciseT = New System.Windows.Forms.Label()
        Me.Label_Exercise1 = New System.Windows.Forms.Label()
        Me.Label_Student1 = New System.Windows.Forms.Label()
        Me.Label_Student2 = New System.Windows.Forms.Label()
        Me.Label_Class2 = New System.Windows.Forms.Label()
        Me.Label_Class1 = New System.Windows.Forms.Label()
        Me.Label_Subject2 = New System.Windows.Forms.Label()
        Me.Label_SubjectT = New System.Windows.Forms.Label()
        Me.Label_Subject1 = New System.Windows.Forms.Label()
        Me.Label_Teacher1 = New System.Windows.Forms.Label()
        Me.Label_Teacher2 = New System.Windows.Forms.Label()
        Me.Label_Deleting = New System.Windows.Forms.Label()
        Me.Label_Never = New System.Windows.Forms.Label()
        Me.Label_Temporary = New System.Windows.Forms.Label()
        Me.Label_Network = New System.Windows.Forms.Label()
        Me.Panel_Languages.SuspendLayout()
        Me.Panel_Checklist.SuspendLayout()
        Me.Panel_Computers.SuspendLayout()
        Me.Panel_License.SuspendLayout()
        Me.Panel_FTP.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer_Request
        '
        '
        'Panel_Languages
        '
        Me.Panel_Languages.Controls.Add(Me.Button_OK)
        Me.Panel_Languages.Controls.Add(Me.Button_Cancel)
        Me.Panel_Languages.Controls.Add(Me.Button_Italiano)
        Me.Panel_Languages.Controls.Add(Me.Button_Français)
        Me.Panel_Languages.Controls.Add(Me.Button_Español)
        Me.Panel_Languages.Controls.Add(Me.Button_English)
        Me.Panel_Languages.Controls.Add(Me.Button_Deutsch)
        Me.Panel_Languages.Controls.Add(Me.TextBox_NewSubject)
        Me.Panel_Languages.Controls.Add(Me.Label_Instructions)
        Me.Panel_Languages.Controls.Add(Me.TextBox_Request)
        Me.Panel_Languages.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Languages.Name = "Panel_Languages"
        Me.Panel_Languages.Size = New System.Drawing.Size(506, 328)
        Me.Panel_Languages.TabIndex = 8
        '
        'Button_OK
        '
        Me.Button_OK.AutoSize = True
        Me.Button_OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_OK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_OK.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_OK.ForeColor = System.Drawing.Color.White
        Me.Button_OK.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_OK.Location = New System.Drawing.Point(425, 245)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(57, 41)
        Me.Button_OK.TabIndex = 193
        Me.Button_OK.Text = "&OK"
        Me.Button_OK.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_OK.UseCompatibleTextRendering = True
        Me.Button_OK.UseVisualStyleBackColor = False
        '
        'Button_Cancel
        '
        Me.Button_Cancel.AutoSize = True
        Me.Button_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Cancel.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Cancel.ForeColor = System.Drawing.Color.White
        Me.Button_Cancel.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Cancel.Location = New System.Drawing.Point(327, 172)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(121, 41)
        Me.Button_Cancel.TabIndex = 192
        Me.Button_Cancel.Text = "&Annuler"
        Me.Button_Cancel.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Cancel.UseCompatibleTextRendering = True
        Me.Button_Cancel.UseVisualStyleBackColor = False
        '
        'Button_Italiano
        '
        Me.Button_Italiano.AutoSize = True
        Me.Button_Italiano.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Italiano.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Italiano.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Italiano.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Italiano.ForeColor = System.Drawing.Color.White
        Me.Button_Italiano.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Italiano.Location = New System.Drawing.Point(181, 172)
        Me.Button_Italiano.Name = "Button_Italiano"
        Me.Button_Italiano.Size = New System.Drawing.Size(121, 41)
        Me.Button_Italiano.TabIndex = 191
        Me.Button_Italiano.Text = "&ITALIANO"
        Me.Button_Italiano.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Italiano.UseCompatibleTextRendering = True
        Me.Button_Italiano.UseVisualStyleBackColor = False
        '
        'Button_Français
        '
        Me.Button_Français.AutoSize = True
        Me.Button_Français.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Français.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Français.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Français.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Français.ForeColor = System.Drawing.Color.White
        Me.Button_Français.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Français.Location = New System.Drawing.Point(37, 172)
        Me.Button_Français.Name = "Button_Français"
        Me.Button_Français.Size = New System.Drawing.Size(121, 41)
        Me.Button_Français.TabIndex = 190
        Me.Button_Français.Text = "&FRANÇAIS"
        Me.Button_Français.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Français.UseCompatibleTextRendering = True
        Me.Button_Français.UseVisualStyleBackColor = False
        '
        'Button_Español
        '
        Me.Button_Español.AutoSize = True
        Me.Button_Español.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Español.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Español.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Español.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Español.ForeColor = System.Drawing.Color.White
        Me.Button_Español.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Español.Location = New System.Drawing.Point(327, 109)
        Me.Button_Español.Name = "Button_Español"
        Me.Button_Español.Size = New System.Drawing.Size(121, 41)
        Me.Button_Español.TabIndex = 189
        Me.Button_Español.Text = "&ESPAÑOL"
        Me.Button_Español.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Español.UseCompatibleTextRendering = True
        Me.Button_Español.UseVisualStyleBackColor = False
        '
        'Button_English
        '
        Me.Button_English.AutoSize = True
        Me.Button_English.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_English.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_English.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_English.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_English.ForeColor = System.Drawing.Color.White
        Me.Button_English.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_English.Location = New System.Drawing.Point(181, 109)
        Me.Button_English.Name = "Button_English"
        Me.Button_English.Size = New System.Drawing.Size(121, 41)
        Me.Button_English.TabIndex = 188
        Me.Button_English.Text = "&ENGLISH"
        Me.Button_English.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_English.UseCompatibleTextRendering = True
        Me.Button_English.UseVisualStyleBackColor = False
        '
        'Button_Deutsch
        '
        Me.Button_Deutsch.AutoSize = True
        Me.Button_Deutsch.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Deutsch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Deutsch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Deutsch.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Deutsch.ForeColor = System.Drawing.Color.White
        Me.Button_Deutsch.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Deutsch.Location = New System.Drawing.Point(37, 109)
        Me.Button_Deutsch.Name = "Button_Deutsch"
        Me.Button_Deutsch.Size = New System.Drawing.Size(121, 41)
        Me.Button_Deutsch.TabIndex = 187
        Me.Button_Deutsch.Text = "&DEUTSCH"
        Me.Button_Deutsch.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Button_Deutsch.UseCompatibleTextRendering = True
        Me.Button_Deutsch.UseVisualStyleBackColor = False
        '
        'TextBox_NewSubject
        '
        Me.TextBox_NewSubject.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_NewSubject.Location = New System.Drawing.Point(37, 259)
        Me.TextBox_NewSubject.Name = "TextBox_NewSubject"
        Me.TextBox_NewSubject.Size = New System.Drawing.Size(368, 25)
        Me.TextBox_NewSubject.TabIndex = 2
        '
        'Label_Instructions
        '
        Me.Label_Instructions.AutoSize = True
        Me.Label_Instructions.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Instructions.Location = New System.Drawing.Point(33, 22)
        Me.Label_Instructions.MaximumSize = New System.Drawing.Size(420, 400)
        Me.Label_Instructions.Name = "Label_Instructions"
        Me.Label_Instructions.Size = New System.Drawing.Size(418, 76)
        Me.Label_Instructions.TabIndex = 1
        Me.Label_Instructions.Text = resources.GetString("Label_Instructions.Text")
        '
        'TextBox_Request
        '
        Me.TextBox_Request.Location = New System.Drawing.Point(232, 83)
        Me.TextBox_Request.Name = "TextBox_Request"
        Me.TextBox_Request.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Request.TabIndex = 194
        Me.TextBox_Request.Visible = False
        '
        'Panel_Checklist
        '
        Me.Panel_Checklist.Controls.Add(Me.Label_Apps)
        Me.Panel_Checklist.Controls.Add(Me.Label11)
        Me.Panel_Checklist.Controls.Add(Me.Button10)
        Me.Panel_Checklist.Controls.Add(Me.Label12)
        Me.Panel_Checklist.Controls.Add(Me.Button11)
        Me.Panel_Checklist.Controls.Add(Me.Label8)
        Me.Panel_Checklist.Controls.Add(Me.Button7)
        Me.Panel_Checklist.Controls.Add(Me.Label9)
        Me.Panel_Checklist.Controls.Add(Me.Button8)
        Me.Panel_Checklist.Controls.Add(Me.Label10)
        Me.Panel_Checklist.Controls.Add(Me.Button9)
        Me.Panel_Checklist.Controls.Add(Me.Label_Computerlist2Explanation)
        Me.Panel_Checklist.Controls.Add(Me.Label_Volume_Controls)
        Me.Panel_Checklist.Controls.Add(Me.Button6)
        Me.Panel_Checklist.Controls.Add(Me.Label3)
        Me.Panel_Checklist.Controls.Add(Me.Button4)
        Me.Panel_Checklist.Controls.Add(Me.Label2)
        Me.Panel_Checklist.Controls.Add(Me.Button1)
        Me.Panel_Checklist.Controls.Add(Me.Label_SchoolYear)
        Me.Panel_Checklist.Controls.Add(Me.Label_SchoolYear2)
        Me.Panel_Checklist.Controls.Add(Me.Label_FTP2)
        Me.Panel_Checklist.Controls.Add(Me.Label_FTP)
        Me.Panel_Checklist.Controls.Add(Me.Label_GradeSystem)
        Me.Panel_Checklist.Controls.Add(Me.Label_GradeSystem2)
        Me.Panel_Checklist.Controls.Add(Me.Label_Password2)
        Me.Panel_Checklist.Controls.Add(Me.Label_Password)
        Me.Panel_Checklist.Controls.Add(Me.Label_ComputerList)
        Me.Panel_Checklist.Controls.Add(Me.Label_ComputerList2)
        Me.Panel_Checklist.Controls.Add(Me.Label_Audio)
        Me.Panel_Checklist.Controls.Add(Me.Label_Audio2)
        Me.Panel_Checklist.Controls.Add(Me.Label_IniFile)
        Me.Panel_Checklist.Controls.Add(Me.Label_IniFile2)
        Me.Panel_Checklist.Controls.Add(Me.Label_ThisComputer)
        Me.Panel_Checklist.Controls.Add(Me.Label_System)
        Me.Panel_Checklist.Controls.Add(Me.Label_Branelio_Perso)
        Me.Panel_Checklist.Controls.Add(Me.Button5)
        Me.Panel_Checklist.Controls.Add(Me.Label_Branelio_Student)
        Me.Panel_Checklist.Controls.Add(Me.Button3)
        Me.Panel_Checklist.Controls.Add(Me.Label_Branelio)
        Me.Panel_Checklist.Controls.Add(Me.Button2)
        Me.Panel_Checklist.Controls.Add(Me.Label_Icons)
        Me.Panel_Checklist.Controls.Add(Me.Label7)
        Me.Panel_Checklist.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Checklist.Name = "Panel_Checklist"
        Me.Panel_Checklist.Size = New System.Drawing.Size(733, 325)
        Me.Panel_Checklist.TabIndex = 9
        Me.Panel_Checklist.Visible = False
        '
        'Label_Apps
        '
        Me.Label_Apps.AutoSize = True
        Me.Label_Apps.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Apps.Location = New System.Drawing.Point(519, 258)
        Me.Label_Apps.MaximumSize = New System.Drawing.Size(207, 0)
        Me.Label_Apps.Name = "Label_Apps"
        Me.Label_Apps.Size = New System.Drawing.Size(207, 45)
        Me.Label_Apps.TabIndex = 212
        Me.Label_Apps.Text = "Chaque application est lancée par un fichier 'démarreur' qui affiche la même icôn" & _
            "e que l'application principale."
        '
        'Label11
        '
        Me.Label11.AutoSize = True
        Me.Label11.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label11.Location = New System.Drawing.Point(569, 224)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(132, 30)
        Me.Label11.TabIndex = 211
        Me.Label11.Text = "student-screen-monitor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "_student_setup.exe"
        '
        'Button10
        '
        Me.Button10.AutoSize = True
        Me.Button10.BackColor = System.Drawing.SystemColors.Control
        Me.Button10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button10.FlatAppearance.BorderSize = 0
        Me.Button10.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button10.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button10.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button10.ForeColor = System.Drawing.Color.White
        Me.Button10.Image = CType(resources.GetObject("Button10.Image"), System.Drawing.Image)
        Me.Button10.Location = New System.Drawing.Point(523, 216)
        Me.Button10.Name = "Button10"
        Me.Button10.Size = New System.Drawing.Size(40, 38)
        Me.Button10.TabIndex = 210
        Me.Button10.UseCompatibleTextRendering = True
        Me.Button10.UseVisualStyleBackColor = False
        '
        'Label12
        '
        Me.Label12.AutoSize = True
        Me.Label12.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label12.Location = New System.Drawing.Point(570, 185)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(132, 30)
        Me.Label12.TabIndex = 209
        Me.Label12.Text = "student-screen-monitor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "_teacher _setup.exe"
        '
        'Button11
        '
        Me.Button11.AutoSize = True
        Me.Button11.BackColor = System.Drawing.SystemColors.Control
        Me.Button11.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button11.FlatAppearance.BorderSize = 0
        Me.Button11.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button11.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button11.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button11.ForeColor = System.Drawing.Color.White
        Me.Button11.Image = CType(resources.GetObject("Button11.Image"), System.Drawing.Image)
        Me.Button11.Location = New System.Drawing.Point(524, 172)
        Me.Button11.Name = "Button11"
        Me.Button11.Size = New System.Drawing.Size(40, 38)
        Me.Button11.TabIndex = 208
        Me.Button11.UseCompatibleTextRendering = True
        Me.Button11.UseVisualStyleBackColor = False
        '
        'Label8
        '
        Me.Label8.AutoSize = True
        Me.Label8.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label8.Location = New System.Drawing.Point(570, 133)
        Me.Label8.MaximumSize = New System.Drawing.Size(140, 10000)
        Me.Label8.Name = "Label8"
        Me.Label8.Size = New System.Drawing.Size(108, 30)
        Me.Label8.TabIndex = 207
        Me.Label8.Text = "branelio_perso _setup.exe"
        '
        'Button7
        '
        Me.Button7.AutoSize = True
        Me.Button7.BackColor = System.Drawing.SystemColors.Control
        Me.Button7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button7.FlatAppearance.BorderSize = 0
        Me.Button7.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button7.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button7.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button7.ForeColor = System.Drawing.Color.White
        Me.Button7.Image = CType(resources.GetObject("Button7.Image"), System.Drawing.Image)
        Me.Button7.Location = New System.Drawing.Point(524, 122)
        Me.Button7.Name = "Button7"
        Me.Button7.Size = New System.Drawing.Size(40, 38)
        Me.Button7.TabIndex = 206
        Me.Button7.UseCompatibleTextRendering = True
        Me.Button7.UseVisualStyleBackColor = False
        '
        'Label9
        '
        Me.Label9.AutoSize = True
        Me.Label9.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label9.Location = New System.Drawing.Point(570, 84)
        Me.Label9.MaximumSize = New System.Drawing.Size(140, 10000)
        Me.Label9.Name = "Label9"
        Me.Label9.Size = New System.Drawing.Size(119, 30)
        Me.Label9.TabIndex = 205
        Me.Label9.Text = "branelio_student _setup.exe"
        '
        'Button8
        '
        Me.Button8.AutoSize = True
        Me.Button8.BackColor = System.Drawing.SystemColors.Control
        Me.Button8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button8.FlatAppearance.BorderSize = 0
        Me.Button8.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button8.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button8.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button8.ForeColor = System.Drawing.Color.White
        Me.Button8.Image = CType(resources.GetObject("Button8.Image"), System.Drawing.Image)
        Me.Button8.Location = New System.Drawing.Point(523, 79)
        Me.Button8.Name = "Button8"
        Me.Button8.Size = New System.Drawing.Size(40, 38)
        Me.Button8.TabIndex = 204
        Me.Button8.UseCompatibleTextRendering = True
        Me.Button8.UseVisualStyleBackColor = False
        '
        'Label10
        '
        Me.Label10.AutoSize = True
        Me.Label10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label10.Location = New System.Drawing.Point(572, 46)
        Me.Label10.MaximumSize = New System.Drawing.Size(200, 100)
        Me.Label10.Name = "Label10"
        Me.Label10.Size = New System.Drawing.Size(114, 30)
        Me.Label10.TabIndex = 203
        Me.Label10.Text = "ixdano" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & " _setup.exe"
        '
        'Button9
        '
        Me.Button9.AutoSize = True
        Me.Button9.BackColor = System.Drawing.SystemColors.Control
        Me.Button9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button9.FlatAppearance.BorderSize = 0
        Me.Button9.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button9.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button9.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button9.ForeColor = System.Drawing.Color.White
        Me.Button9.Image = CType(resources.GetObject("Button9.Image"), System.Drawing.Image)
        Me.Button9.Location = New System.Drawing.Point(524, 33)
        Me.Button9.Name = "Button9"
        Me.Button9.Size = New System.Drawing.Size(40, 38)
        Me.Button9.TabIndex = 202
        Me.Button9.UseCompatibleTextRendering = True
        Me.Button9.UseVisualStyleBackColor = False
        '
        'Label_Computerlist2Explanation
        '
        Me.Label_Computerlist2Explanation.AutoSize = True
        Me.Label_Computerlist2Explanation.Location = New System.Drawing.Point(55, 174)
        Me.Label_Computerlist2Explanation.Name = "Label_Computerlist2Explanation"
        Me.Label_Computerlist2Explanation.Size = New System.Drawing.Size(192, 13)
        Me.Label_Computerlist2Explanation.TabIndex = 201
        Me.Label_Computerlist2Explanation.Text = "(à créer avec ixdano.exe)"
        '
        'Label_Volume_Controls
        '
        Me.Label_Volume_Controls.AutoSize = True
        Me.Label_Volume_Controls.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Volume_Controls.Location = New System.Drawing.Point(356, 274)
        Me.Label_Volume_Controls.MaximumSize = New System.Drawing.Size(120, 1000)
        Me.Label_Volume_Controls.Name = "Label_Volume_Controls"
        Me.Label_Volume_Controls.Size = New System.Drawing.Size(112, 45)
        Me.Label_Volume_Controls.TabIndex = 199
        Me.Label_Volume_Controls.Text = "SSMS contrôles de volume - icône de lancement rapide."
        '
        'Button6
        '
        Me.Button6.AutoSize = True
        Me.Button6.BackColor = System.Drawing.SystemColors.Control
        Me.Button6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button6.FlatAppearance.BorderSize = 0
        Me.Button6.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button6.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button6.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button6.ForeColor = System.Drawing.Color.White
        Me.Button6.Image = CType(resources.GetObject("Button6.Image"), System.Drawing.Image)
        Me.Button6.Location = New System.Drawing.Point(310, 268)
        Me.Button6.Name = "Button6"
        Me.Button6.Size = New System.Drawing.Size(40, 38)
        Me.Button6.TabIndex = 198
        Me.Button6.UseCompatibleTextRendering = True
        Me.Button6.UseVisualStyleBackColor = False
        '
        'Label3
        '
        Me.Label3.AutoSize = True
        Me.Label3.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label3.Location = New System.Drawing.Point(356, 223)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(100, 45)
        Me.Label3.TabIndex = 197
        Me.Label3.Text = "Student-Screen" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-Monitor Student" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "(syswimap.exe)"
        '
        'Button4
        '
        Me.Button4.AutoSize = True
        Me.Button4.BackColor = System.Drawing.SystemColors.Control
        Me.Button4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button4.FlatAppearance.BorderSize = 0
        Me.Button4.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button4.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button4.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button4.ForeColor = System.Drawing.Color.White
        Me.Button4.Image = CType(resources.GetObject("Button4.Image"), System.Drawing.Image)
        Me.Button4.Location = New System.Drawing.Point(310, 216)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(40, 38)
        Me.Button4.TabIndex = 196
        Me.Button4.UseCompatibleTextRendering = True
        Me.Button4.UseVisualStyleBackColor = False
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label2.Location = New System.Drawing.Point(357, 185)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(132, 30)
        Me.Label2.TabIndex = 195
        Me.Label2.Text = "student-screen-monitor" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "-teacher.exe"
        '
        'Button1
        '
        Me.Button1.AutoSize = True
        Me.Button1.BackColor = System.Drawing.SystemColors.Control
        Me.Button1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button1.FlatAppearance.BorderSize = 0
        Me.Button1.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button1.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button1.ForeColor = System.Drawing.Color.White
        Me.Button1.Image = CType(resources.GetObject("Button1.Image"), System.Drawing.Image)
        Me.Button1.Location = New System.Drawing.Point(311, 172)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(40, 38)
        Me.Button1.TabIndex = 194
        Me.Button1.UseCompatibleTextRendering = True
        Me.Button1.UseVisualStyleBackColor = False
        '
        'Label_SchoolYear
        '
        Me.Label_SchoolYear.AutoSize = True
        Me.Label_SchoolYear.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_SchoolYear.Font = New System.Drawing.Font("Wingdings", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_SchoolYear.Location = New System.Drawing.Point(25, 255)
        Me.Label_SchoolYear.MinimumSize = New System.Drawing.Size(20, 18)
        Me.Label_SchoolYear.Name = "Label_SchoolYear"
        Me.Label_SchoolYear.Size = New System.Drawing.Size(20, 18)
        Me.Label_SchoolYear.TabIndex = 193
        '
        'Label_SchoolYear2
        '
        Me.Label_SchoolYear2.AutoSize = True
        Me.Label_SchoolYear2.Location = New System.Drawing.Point(56, 261)
        Me.Label_SchoolYear2.Name = "Label_SchoolYear2"
        Me.Label_SchoolYear2.Size = New System.Drawing.Size(113, 13)
        Me.Label_SchoolYear2.TabIndex = 192
        Me.Label_SchoolYear2.Text = "Année scolaire (début)"
        '
        'Label_FTP2
        '
        Me.Label_FTP2.AutoSize = True
        Me.Label_FTP2.Location = New System.Drawing.Point(56, 296)
        Me.Label_FTP2.Name = "Label_FTP2"
        Me.Label_FTP2.Size = New System.Drawing.Size(179, 13)
        Me.Label_FTP2.TabIndex = 191
        Me.Label_FTP2.Text = "Configuration serveur web (facultatif)"
        Me.Label_FTP2.Visible = False
        '
        'Label_FTP
        '
        Me.Label_FTP.AutoSize = True
        Me.Label_FTP.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_FTP.Font = New System.Drawing.Font("Wingdings", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_FTP.Location = New System.Drawing.Point(25, 289)
        Me.Label_FTP.MinimumSize = New System.Drawing.Size(20, 18)
        Me.Label_FTP.Name = "Label_FTP"
        Me.Label_FTP.Size = New System.Drawing.Size(20, 18)
        Me.Label_FTP.TabIndex = 190
        Me.Label_FTP.Visible = False
        '
        'Label_GradeSystem
        '
        Me.Label_GradeSystem.AutoSize = True
        Me.Label_GradeSystem.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_GradeSystem.Font = New System.Drawing.Font("Wingdings", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_GradeSystem.Location = New System.Drawing.Point(25, 221)
        Me.Label_GradeSystem.MinimumSize = New System.Drawing.Size(20, 18)
        Me.Label_GradeSystem.Name = "Label_GradeSystem"
        Me.Label_GradeSystem.Size = New System.Drawing.Size(20, 18)
        Me.Label_GradeSystem.TabIndex = 189
        '
        'Label_GradeSystem2
        '
        Me.Label_GradeSystem2.AutoSize = True
        Me.Label_GradeSystem2.Location = New System.Drawing.Point(56, 227)
        Me.Label_GradeSystem2.Name = "Label_GradeSystem2"
        Me.Label_GradeSystem2.Size = New System.Drawing.Size(107, 13)
        Me.Label_GradeSystem2.TabIndex = 188
        Me.Label_GradeSystem2.Text = "Système d'évaluation"
        '
        'Label_Password2
        '
        Me.Label_Password2.AutoSize = True
        Me.Label_Password2.Location = New System.Drawing.Point(56, 195)
        Me.Label_Password2.Name = "Label_Password2"
        Me.Label_Password2.Size = New System.Drawing.Size(140, 13)
        Me.Label_Password2.TabIndex = 187
        Me.Label_Password2.Text = "Code d'accès administrateur"
        '
        'Label_Password
        '
        Me.Label_Password.AutoSize = True
        Me.Label_Password.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Password.Font = New System.Drawing.Font("Wingdings", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_Password.Location = New System.Drawing.Point(25, 187)
        Me.Label_Password.MinimumSize = New System.Drawing.Size(20, 18)
        Me.Label_Password.Name = "Label_Password"
        Me.Label_Password.Size = New System.Drawing.Size(20, 18)
        Me.Label_Password.TabIndex = 186
        '
        'Label_ComputerList
        '
        Me.Label_ComputerList.AutoSize = True
        Me.Label_ComputerList.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_ComputerList.Font = New System.Drawing.Font("Wingdings", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_ComputerList.Location = New System.Drawing.Point(25, 153)
        Me.Label_ComputerList.MinimumSize = New System.Drawing.Size(20, 18)
        Me.Label_ComputerList.Name = "Label_ComputerList"
        Me.Label_ComputerList.Size = New System.Drawing.Size(20, 18)
        Me.Label_ComputerList.TabIndex = 185
        '
        'Label_ComputerList2
        '
        Me.Label_ComputerList2.AutoSize = True
        Me.Label_ComputerList2.Location = New System.Drawing.Point(56, 158)
        Me.Label_ComputerList2.Name = "Label_ComputerList2"
        Me.Label_ComputerList2.Size = New System.Drawing.Size(223, 13)
        Me.Label_ComputerList2.TabIndex = 184
        Me.Label_ComputerList2.Text = "Liste des ordinateurs élève - poste(s) maître(s)"
        '
        'Label_Audio
        '
        Me.Label_Audio.AutoSize = True
        Me.Label_Audio.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Audio.Font = New System.Drawing.Font("Wingdings", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_Audio.Location = New System.Drawing.Point(25, 78)
        Me.Label_Audio.MinimumSize = New System.Drawing.Size(20, 18)
        Me.Label_Audio.Name = "Label_Audio"
        Me.Label_Audio.Size = New System.Drawing.Size(20, 18)
        Me.Label_Audio.TabIndex = 183
        '
        'Label_Audio2
        '
        Me.Label_Audio2.AutoSize = True
        Me.Label_Audio2.Location = New System.Drawing.Point(56, 79)
        Me.Label_Audio2.Name = "Label_Audio2"
        Me.Label_Audio2.Size = New System.Drawing.Size(106, 13)
        Me.Label_Audio2.TabIndex = 182
        Me.Label_Audio2.Text = "Configuration volume"
        '
        'Label_IniFile
        '
        Me.Label_IniFile.AutoSize = True
        Me.Label_IniFile.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_IniFile.Font = New System.Drawing.Font("Wingdings", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(2, Byte))
        Me.Label_IniFile.Location = New System.Drawing.Point(25, 48)
        Me.Label_IniFile.MinimumSize = New System.Drawing.Size(20, 18)
        Me.Label_IniFile.Name = "Label_IniFile"
        Me.Label_IniFile.Size = New System.Drawing.Size(20, 18)
        Me.Label_IniFile.TabIndex = 181
        '
        'Label_IniFile2
        '
        Me.Label_IniFile2.AutoSize = True
        Me.Label_IniFile2.Location = New System.Drawing.Point(56, 52)
        Me.Label_IniFile2.Name = "Label_IniFile2"
        Me.Label_IniFile2.Size = New System.Drawing.Size(102, 13)
        Me.Label_IniFile2.TabIndex = 180
        Me.Label_IniFile2.Text = "Fichier configuration"
        '
        'Label_ThisComputer
        '
        Me.Label_ThisComputer.AutoSize = True
        Me.Label_ThisComputer.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ThisComputer.Location = New System.Drawing.Point(21, 9)
        Me.Label_ThisComputer.Name = "Label_ThisComputer"
        Me.Label_ThisComputer.Size = New System.Drawing.Size(110, 20)
        Me.Label_ThisComputer.TabIndex = 174
        Me.Label_ThisComputer.Text = "Cet ordinateur"
        '
        'Label_System
        '
        Me.Label_System.AutoSize = True
        Me.Label_System.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_System.Location = New System.Drawing.Point(21, 121)
        Me.Label_System.Name = "Label_System"
        Me.Label_System.Size = New System.Drawing.Size(157, 20)
        Me.Label_System.TabIndex = 170
        Me.Label_System.Text = "Système Médiacours"
        '
        'Label_Branelio_Perso
        '
        Me.Label_Branelio_Perso.AutoSize = True
        Me.Label_Branelio_Perso.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Branelio_Perso.Location = New System.Drawing.Point(358, 135)
        Me.Label_Branelio_Perso.Name = "Label_Branelio_Perso"
        Me.Label_Branelio_Perso.Size = New System.Drawing.Size(125, 15)
        Me.Label_Branelio_Perso.TabIndex = 168
        Me.Label_Branelio_Perso.Text = "branelio_perso.exe"
        '
        'Button5
        '
        Me.Button5.AutoSize = True
        Me.Button5.BackColor = System.Drawing.SystemColors.Control
        Me.Button5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button5.FlatAppearance.BorderSize = 0
        Me.Button5.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button5.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button5.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button5.ForeColor = System.Drawing.Color.White
        Me.Button5.Image = CType(resources.GetObject("Button5.Image"), System.Drawing.Image)
        Me.Button5.Location = New System.Drawing.Point(310, 119)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(40, 38)
        Me.Button5.TabIndex = 167
        Me.Button5.UseCompatibleTextRendering = True
        Me.Button5.UseVisualStyleBackColor = False
        '
        'Label_Branelio_Student
        '
        Me.Label_Branelio_Student.AutoSize = True
        Me.Label_Branelio_Student.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Branelio_Student.Location = New System.Drawing.Point(356, 86)
        Me.Label_Branelio_Student.Name = "Label_Branelio_Student"
        Me.Label_Branelio_Student.Size = New System.Drawing.Size(136, 15)
        Me.Label_Branelio_Student.TabIndex = 165
        Me.Label_Branelio_Student.Text = "branelio_student.exe"
        '
        'Button3
        '
        Me.Button3.AutoSize = True
        Me.Button3.BackColor = System.Drawing.SystemColors.Control
        Me.Button3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button3.FlatAppearance.BorderSize = 0
        Me.Button3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button3.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button3.ForeColor = System.Drawing.Color.White
        Me.Button3.Image = CType(resources.GetObject("Button3.Image"), System.Drawing.Image)
        Me.Button3.Location = New System.Drawing.Point(310, 78)
        Me.Button3.Name = "Button3"
        Me.Button3.Size = New System.Drawing.Size(40, 38)
        Me.Button3.TabIndex = 164
        Me.Button3.UseCompatibleTextRendering = True
        Me.Button3.UseVisualStyleBackColor = False
        '
        'Label_Branelio
        '
        Me.Label_Branelio.AutoSize = True
        Me.Label_Branelio.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Branelio.Location = New System.Drawing.Point(358, 43)
        Me.Label_Branelio.MaximumSize = New System.Drawing.Size(200, 100)
        Me.Label_Branelio.Name = "Label_Branelio"
        Me.Label_Branelio.Size = New System.Drawing.Size(133, 15)
        Me.Label_Branelio.TabIndex = 161
        Me.Label_Branelio.Text = "ixdano.exe"
        '
        'Button2
        '
        Me.Button2.AutoSize = True
        Me.Button2.BackColor = System.Drawing.SystemColors.Control
        Me.Button2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button2.FlatAppearance.BorderSize = 0
        Me.Button2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Button2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button2.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button2.ForeColor = System.Drawing.Color.White
        Me.Button2.Image = CType(resources.GetObject("Button2.Image"), System.Drawing.Image)
        Me.Button2.Location = New System.Drawing.Point(312, 30)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(40, 38)
        Me.Button2.TabIndex = 160
        Me.Button2.UseCompatibleTextRendering = True
        Me.Button2.UseVisualStyleBackColor = False
        '
        'Label_Icons
        '
        Me.Label_Icons.AutoSize = True
        Me.Label_Icons.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Icons.Location = New System.Drawing.Point(373, 9)
        Me.Label_Icons.Name = "Label_Icons"
        Me.Label_Icons.Size = New System.Drawing.Size(143, 20)
        Me.Label_Icons.TabIndex = 158
        Me.Label_Icons.Text = "Icônes Médiacours"
        '
        'Label7
        '
        Me.Label7.AutoSize = True
        Me.Label7.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Underline, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label7.Location = New System.Drawing.Point(317, 147)
        Me.Label7.Name = "Label7"
        Me.Label7.Size = New System.Drawing.Size(389, 20)
        Me.Label7.TabIndex = 200
        Me.Label7.Text = "                                                                                               "
        '
        'Panel_Computers
        '
        Me.Panel_Computers.BackgroundImage = CType(resources.GetObject("Panel_Computers.BackgroundImage"), System.Drawing.Image)
        Me.Panel_Computers.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Computers.Controls.Add(Me.Label_NonMaster2)
        Me.Panel_Computers.Controls.Add(Me.Label_Master2)
        Me.Panel_Computers.Controls.Add(Me.Label_Others)
        Me.Panel_Computers.Controls.Add(Me.Label_MDCS)
        Me.Panel_Computers.Controls.Add(Me.Label_Master)
        Me.Panel_Computers.Controls.Add(Me.Label_NonMaster)
        Me.Panel_Computers.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Computers.Name = "Panel_Computers"
        Me.Panel_Computers.Size = New System.Drawing.Size(733, 325)
        Me.Panel_Computers.TabIndex = 10
        Me.Panel_Computers.Visible = False
        '
        'Label_NonMaster2
        '
        Me.Label_NonMaster2.AutoSize = True
        Me.Label_NonMaster2.BackColor = System.Drawing.Color.Transparent
        Me.Label_NonMaster2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_NonMaster2.Location = New System.Drawing.Point(238, 141)
        Me.Label_NonMaster2.Name = "Label_NonMaster2"
        Me.Label_NonMaster2.Size = New System.Drawing.Size(77, 16)
        Me.Label_NonMaster2.TabIndex = 7
        Me.Label_NonMaster2.Text = "(non-maître)"
        '
        'Label_Master2
        '
        Me.Label_Master2.AutoSize = True
        Me.Label_Master2.BackColor = System.Drawing.Color.Transparent
        Me.Label_Master2.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Master2.Location = New System.Drawing.Point(86, 72)
        Me.Label_Master2.Name = "Label_Master2"
        Me.Label_Master2.Size = New System.Drawing.Size(306, 16)
        Me.Label_Master2.TabIndex = 6
        Me.Label_Master2.Text = "(maître associé à 8 ordinateurs élèves par exemple)"
        '
        'Label_Others
        '
        Me.Label_Others.AutoSize = True
        Me.Label_Others.BackColor = System.Drawing.Color.Transparent
        Me.Label_Others.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Others.Location = New System.Drawing.Point(85, 237)
        Me.Label_Others.Name = "Label_Others"
        Me.Label_Others.Size = New System.Drawing.Size(166, 16)
        Me.Label_Others.TabIndex = 5
        Me.Label_Others.Text = "D'autres ordinateurs réseau"
        '
        'Label_MDCS
        '
        Me.Label_MDCS.AutoSize = True
        Me.Label_MDCS.BackColor = System.Drawing.Color.Transparent
        Me.Label_MDCS.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_MDCS.Location = New System.Drawing.Point(478, 141)
        Me.Label_MDCS.Name = "Label_MDCS"
        Me.Label_MDCS.Size = New System.Drawing.Size(172, 16)
        Me.Label_MDCS.TabIndex = 4
        Me.Label_MDCS.Text = "8 x branelio_student.exe"
        '
        'Label_Master
        '
        Me.Label_Master.AutoSize = True
        Me.Label_Master.BackColor = System.Drawing.Color.Transparent
        Me.Label_Master.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Master.Location = New System.Drawing.Point(84, 52)
        Me.Label_Master.Name = "Label_Master"
        Me.Label_Master.Size = New System.Drawing.Size(171, 16)
        Me.Label_Master.TabIndex = 3
        Me.Label_Master.Text = "1 x ixdano.exe" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'Label_NonMaster
        '
        Me.Label_NonMaster.AutoSize = True
        Me.Label_NonMaster.BackColor = System.Drawing.Color.Transparent
        Me.Label_NonMaster.Font = New System.Drawing.Font("Arial", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_NonMaster.Location = New System.Drawing.Point(68, 141)
        Me.Label_NonMaster.Name = "Label_NonMaster"
        Me.Label_NonMaster.Size = New System.Drawing.Size(171, 16)
        Me.Label_NonMaster.TabIndex = 2
        Me.Label_NonMaster.Text = "2 x ixdano.exe"
        '
        'Panel_License
        '
        Me.Panel_License.BackColor = System.Drawing.Color.White
        Me.Panel_License.Controls.Add(Me.TextBox_LicenseTexts)
        Me.Panel_License.Controls.Add(Me.Button_EN_FR)
        Me.Panel_License.Controls.Add(Me.Button_Refuse)
        Me.Panel_License.Controls.Add(Me.Button_Agree)
        Me.Panel_License.Controls.Add(Me.TextBox_License)
        Me.Panel_License.Location = New System.Drawing.Point(0, 0)
        Me.Panel_License.Name = "Panel_License"
        Me.Panel_License.Size = New System.Drawing.Size(600, 600)
        Me.Panel_License.TabIndex = 215
        Me.Panel_License.Visible = False
        '
        'TextBox_LicenseTexts
        '
        Me.TextBox_LicenseTexts.Location = New System.Drawing.Point(250, 290)
        Me.TextBox_LicenseTexts.Multiline = True
        Me.TextBox_LicenseTexts.Name = "TextBox_LicenseTexts"
        Me.TextBox_LicenseTexts.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_LicenseTexts.TabIndex = 216
        Me.TextBox_LicenseTexts.Text = resources.GetString("TextBox_LicenseTexts.Text")
        Me.TextBox_LicenseTexts.Visible = False
        '
        'Button_EN_FR
        '
        Me.Button_EN_FR.AutoSize = True
        Me.Button_EN_FR.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_EN_FR.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_EN_FR.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_EN_FR.Location = New System.Drawing.Point(368, 524)
        Me.Button_EN_FR.Name = "Button_EN_FR"
        Me.Button_EN_FR.Size = New System.Drawing.Size(204, 30)
        Me.Button_EN_FR.TabIndex = 211
        Me.Button_EN_FR.Text = "Voir document en français"
        Me.Button_EN_FR.UseVisualStyleBackColor = True
        '
        'Button_Refuse
        '
        Me.Button_Refuse.AutoSize = True
        Me.Button_Refuse.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_Refuse.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Refuse.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Refuse.Location = New System.Drawing.Point(175, 524)
        Me.Button_Refuse.Name = "Button_Refuse"
        Me.Button_Refuse.Size = New System.Drawing.Size(118, 30)
        Me.Button_Refuse.TabIndex = 210
        Me.Button_Refuse.Text = "I do not agree"
        Me.Button_Refuse.UseVisualStyleBackColor = True
        '
        'Button_Agree
        '
        Me.Button_Agree.AutoSize = True
        Me.Button_Agree.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.Button_Agree.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Agree.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Agree.Location = New System.Drawing.Point(12, 524)
        Me.Button_Agree.Name = "Button_Agree"
        Me.Button_Agree.Size = New System.Drawing.Size(69, 30)
        Me.Button_Agree.TabIndex = 209
        Me.Button_Agree.Text = "I agree"
        Me.Button_Agree.UseVisualStyleBackColor = True
        '
        'TextBox_License
        '
        Me.TextBox_License.BackColor = System.Drawing.Color.White
        Me.TextBox_License.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_License.Cursor = System.Windows.Forms.Cursors.Default
        Me.TextBox_License.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_License.Location = New System.Drawing.Point(10, 2)
        Me.TextBox_License.Multiline = True
        Me.TextBox_License.Name = "TextBox_License"
        Me.TextBox_License.ReadOnly = True
        Me.TextBox_License.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.TextBox_License.Size = New System.Drawing.Size(580, 500)
        Me.TextBox_License.TabIndex = 207
        Me.TextBox_License.TabStop = False
        Me.TextBox_License.Text = resources.GetString("TextBox_License.Text")
        '
        'Process_RegisterDLL
        '
        Me.Process_RegisterDLL.StartInfo.Domain = ""
        Me.Process_RegisterDLL.StartInfo.FileName = "regsvr32.exe"
        Me.Process_RegisterDLL.StartInfo.LoadUserProfile = False
        Me.Process_RegisterDLL.StartInfo.Password = Nothing
        Me.Process_RegisterDLL.StartInfo.StandardErrorEncoding = Nothing
        Me.Process_RegisterDLL.StartInfo.StandardOutputEncoding = Nothing
        Me.Process_RegisterDLL.StartInfo.UserName = ""
        Me.Process_RegisterDLL.SynchronizingObject = Me
        '
        'Panel_FTP
        '
        Me.Panel_FTP.BackgroundImage = CType(resources.GetObject("Panel_FTP.BackgroundImage"), System.Drawing.Image)
        Me.Panel_FTP.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_FTP.Controls.Add(Me.Label_Exercises)
        Me.Panel_FTP.Controls.Add(Me.Label_Grading)
        Me.Panel_FTP.Controls.Add(Me.Label_local)
        Me.Panel_FTP.Controls.Add(Me.Label_Project)
        Me.Panel_FTP.Controls.Add(Me.Label_SubjectC)
        Me.Panel_FTP.Controls.Add(Me.Label_ExerciseC)
        Me.Panel_FTP.Controls.Add(Me.Label_Exercise2)
        Me.Panel_FTP.Controls.Add(Me.Label_ExerciseT)
        Me.Panel_FTP.Controls.Add(Me.Label_Exercise1)
        Me.Panel_FTP.Controls.Add(Me.Label_Student1)
        Me.Panel_FTP.Controls.Add(Me.Label_Student2)
        Me.Panel_FTP.Controls.Add(Me.Label_Class2)
        Me.Panel_FTP.Controls.Add(Me.Label_Class1)
        Me.Panel_FTP.Controls.Add(Me.Label_Subject2)
        Me.Panel_FTP.Controls.Add(Me.Label_SubjectT)
        Me.Panel_FTP.Controls.Add(Me.Label_Subject1)
        Me.Panel_FTP.Controls.Add(Me.Label_Teacher1)
        Me.Panel_FTP.Controls.Add(Me.Label_Teacher2)
        Me.Panel_FTP.Controls.Add(Me.Label_Deleting)
        Me.Panel_FTP.Controls.Add(Me.Label_Never)
        Me.Panel_FTP.Controls.Add(Me.Label_Temporary)
        Me.Panel_FTP.Controls.Add(Me.Label_Network)
        Me.Panel_FTP.Location = New System.Drawing.Point(0, 0)
        Me.Panel_FTP.Name = "Panel_FTP"
        Me.Panel_FTP.Size = New System.Drawing.Size(733, 366)
        Me.Panel_FTP.TabIndex = 219
        Me.Panel_FTP.Visible = False
        '
        'Label_Exercises
        '
        Me.Label_Exercises.AutoSize = True
        Me.Label_Exercises.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Exercises.Location = New System.Drawing.Point(252, 280)
        Me.Label_Exercises.Name = "Label_Exercises"
        Me.Label_Exercises.Size = New System.Drawing.Size(96, 15)
        Me.Label_Exercises.TabIndex = 237
        Me.Label_Exercises.Text = "(Exercises etc.)"
        '
        'Label_Grading
        '
        Me.Label_Grading.AutoSize = True
        Me.Label_Grading.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grading.Location = New System.Drawing.Point(162, 14)
        Me.Label_Grading.Name = "Label_Grading"
        Me.Label_Grading.Size = New System.Drawing.Size(85, 15)
        Me.Label_Grading.TabIndex = 236
        Me.Label_Grading.Text = "(Marking etc.)"
        '
        'Label_local
        '
        Me.Label_local.AutoSize = True
        Me.Label_local.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_local.Location = New System.Drawing.Point(60, 338)
        Me.Label_local.Name = "Label_local"
        Me.Label_local.Size = New System.Drawing.Size(569, 16)
        Me.Label_local.TabIndex = 234
        Me.Label_local.Text = "The local network version deletes all student exercise folders when they are no l" & _
            "onger required."
        '
        'Label_Project
        '
        Me.Label_Project.AutoSize = True
        Me.Label_Project.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Project.ForeColor = System.Drawing.Color.FromArgb(CType(CType(51, Byte), Integer), CType(CType(153, Byte), Integer), CType(CType(102, Byte), Integer))
        Me.Label_Project.Location = New System.Drawing.Point(668, 161)
        Me.Label_Project.Name = "Label_Project"
        Me.Label_Project.Size = New System.Drawing.Size(48, 15)
        Me.Label_Project.TabIndex = 233
        Me.Label_Project.Text = "Project"
        '
        'Label_SubjectC
        '
        Me.Label_SubjectC.AutoSize = True
        Me.Label_SubjectC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SubjectC.ForeColor = System.Drawing.Color.Red
        Me.Label_SubjectC.Location = New System.Drawing.Point(521, 120)
        Me.Label_SubjectC.Name = "Label_SubjectC"
        Me.Label_SubjectC.Size = New System.Drawing.Size(50, 15)
        Me.Label_SubjectC.TabIndex = 232
        Me.Label_SubjectC.Text = "Subject"
        '
        'Label_ExerciseC
        '
        Me.Label_ExerciseC.AutoSize = True
        Me.Label_ExerciseC.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ExerciseC.ForeColor = System.Drawing.Color.Red
        Me.Label_ExerciseC.Location = New System.Drawing.Point(582, 120)
        Me.Label_ExerciseC.Name = "Label_ExerciseC"
        Me.Label_ExerciseC.Size = New System.Drawing.Size(57, 15)
        Me.Label_ExerciseC.TabIndex = 231
        Me.Label_ExerciseC.Text = "Exercise"
        '
        'Label_Exercise2
        '
        Me.Label_Exercise2.AutoSize = True
        Me.Label_Exercise2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Exercise2.Location = New System.Drawing.Point(528, 14)
        Me.Label_Exercise2.Name = "Label_Exercise2"
        Me.Label_Exercise2.Size = New System.Drawing.Size(57, 15)
        Me.Label_Exercise2.TabIndex = 230
        Me.Label_Exercise2.Text = "Exercise"
        '
        'Label_ExerciseT
        '
        Me.Label_ExerciseT.AutoSize = True
        Me.Label_ExerciseT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ExerciseT.Location = New System.Drawing.Point(645, 287)
        Me.Label_ExerciseT.Name = "Label_ExerciseT"
        Me.Label_ExerciseT.Size = New System.Drawing.Size(57, 15)
        Me.Label_ExerciseT.TabIndex = 229
        Me.Label_ExerciseT.Text = "Exercise"
        '
        'Label_Exercise1
        '
        Me.Label_Exercise1.AutoSize = True
        Me.Label_Exercise1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Exercise1.Location = New System.Drawing.Point(615, 315)
        Me.Label_Exercise1.Name = "Label_Exercise1"
        Me.Label_Exercise1.Size = New System.Drawing.Size(57, 15)
        Me.Label_Exercise1.TabIndex = 228
        Me.Label_Exercise1.Text = "Exercise"
        '
        'Label_Student1
        '
        Me.Label_Student1.AutoSize = True
        Me.Label_Student1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Student1.Location = New System.Drawing.Point(486, 315)
        Me.Label_Student1.Name = "Label_Student1"
        Me.Label_Student1.Size = New System.Drawing.Size(51, 15)
        Me.Label_Student1.TabIndex = 227
        Me.Label_Student1.Text = "Student"
        '
        'Label_Student2
        '
        Me.Label_Student2.AutoSize = True
        Me.Label_Student2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Student2.Location = New System.Drawing.Point(394, 14)
        Me.Label_Student2.Name = "Label_Student2"
        Me.Label_Student2.Size = New System.Drawing.Size(51, 15)
        Me.Label_Student2.TabIndex = 226
        Me.Label_Student2.Text = "Student"
        '
        'Label_Class2
        '
        Me.Label_Class2.AutoSize = True
        Me.Label_Class2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Class2.Location = New System.Drawing.Point(339, 14)
        Me.Label_Class2.Name = "Label_Class2"
        Me.Label_Class2.Size = New System.Drawing.Size(39, 15)
        Me.Label_Class2.TabIndex = 225
        Me.Label_Class2.Text = "Class"
        '
        'Label_Class1
        '
        Me.Label_Class1.AutoSize = True
        Me.Label_Class1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Class1.Location = New System.Drawing.Point(438, 315)
        Me.Label_Class1.Name = "Label_Class1"
        Me.Label_Class1.Size = New System.Drawing.Size(39, 15)
        Me.Label_Class1.TabIndex = 224
        Me.Label_Class1.Text = "Class"
        '
        'Label_Subject2
        '
        Me.Label_Subject2.AutoSize = True
        Me.Label_Subject2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Subject2.Location = New System.Drawing.Point(461, 14)
        Me.Label_Subject2.Name = "Label_Subject2"
        Me.Label_Subject2.Size = New System.Drawing.Size(50, 15)
        Me.Label_Subject2.TabIndex = 223
        Me.Label_Subject2.Text = "Subject"
        '
        'Label_SubjectT
        '
        Me.Label_SubjectT.AutoSize = True
        Me.Label_SubjectT.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SubjectT.Location = New System.Drawing.Point(539, 245)
        Me.Label_SubjectT.Name = "Label_SubjectT"
        Me.Label_SubjectT.Size = New System.Drawing.Size(50, 15)
        Me.Label_SubjectT.TabIndex = 222
        Me.Label_SubjectT.Text = "Subject"
        '
        'Label_Subject1
        '
        Me.Label_Subject1.AutoSize = True
        Me.Label_Subject1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Subject1.Location = New System.Drawing.Point(549, 315)
        Me.Label_Subject1.Name = "Label_Subject1"
        Me.Label_Subject1.Size = New System.Drawing.Size(50, 15)
        Me.Label_Subject1.TabIndex = 221
        Me.Label_Subject1.Text = "Subject"
        '
        'Label_Teacher1
        '
        Me.Label_Teacher1.AutoSize = True
        Me.Label_Teacher1.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Teacher1.Location = New System.Drawing.Point(473, 245)
        Me.Label_Teacher1.Name = "Label_Teacher1"
        Me.Label_Teacher1.Size = New System.Drawing.Size(53, 15)
        Me.Label_Teacher1.TabIndex = 220
        Me.Label_Teacher1.Text = "Teacher"
        '
        'Label_Teacher2
        '
        Me.Label_Teacher2.AutoSize = True
        Me.Label_Teacher2.Font = New System.Drawing.Font("Arial", 9.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Teacher2.Location = New System.Drawing.Point(333, 149)
        Me.Label_Teacher2.Name = "Label_Teacher2"
        Me.Label_Teacher2.Size = New System.Drawing.Size(53, 15)
        Me.Label_Teacher2.TabIndex = 219
        Me.Label_Teacher2.Text = "Teacher"
        '
        'Label_Deleting
        '
        Me.Label_Deleting.AutoSize = True
        Me.Label_Deleting.BackColor = System.Drawing.Color.White
        Me.Label_Deleting.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Deleting.Location = New System.Drawing.Point(7, 4)
        Me.Label_Deleting.MaximumSize = New System.Drawing.Size(150, 0)
        Me.Label_Deleting.Name = "Label_Deleting"
        Me.Label_Deleting.Size = New System.Drawing.Size(148, 90)
        Me.Label_Deleting.TabIndex = 4
        Me.Label_Deleting.Text = "Current year folders and teacher folders can only be deleted when the current yea" & _
            "r is finished!"
        '
        'Label_Never
        '
        Me.Label_Never.AutoSize = True
        Me.Label_Never.Location = New System.Drawing.Point(34, 229)
        Me.Label_Never.Name = "Label_Never"
        Me.Label_Never.Size = New System.Drawing.Size(71, 13)
        Me.Label_Never.TabIndex = 3
        Me.Label_Never.Text = "Never delete!"
        '
        'Label_Temporary
        '
        Me.Label_Temporary.AutoSize = True
        Me.Label_Temporary.Location = New System.Drawing.Point(34, 210)
        Me.Label_Temporary.Name = "Label_Temporary"
        Me.Label_Temporary.Size = New System.Drawing.Size(57, 13)
        Me.Label_Temporary.TabIndex = 2
        Me.Label_Temporary.Text = "Temporary"
        '
        'Label_Network
        '
        Me.Label_Network.AutoSize = True
        Me.Label_Network.Location = New System.Drawing.Point(33, 191)
        Me.Label_Network.Name = "Label_Network"
        Me.Label_Network.Size = New System.Drawing.Size(114, 13)
        Me.Label_Network.TabIndex = 0
        Me.Label_Network.Text = "Local Network Version"
        '
        'Exercise_Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(734, 322)
        Me.Controls.Add(Me.Panel_Checklist)
        Me.Controls.Add(Me.Panel_License)
        Me.Controls.Add(Me.Panel_Computers)
        Me.Controls.Add(Me.Panel_Languages)
        Me.Controls.Add(Me.Panel_FTP)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(280, 40)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Exercise_Viewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Ajouter une matière..."
        Me.Panel_Languages.ResumeLayout(False)
        Me.Panel_Languages.PerformLayout()
        Me.Panel_Checklist.ResumeLayout(False)
        Me.Panel_Checklist.PerformLayout()
        Me.Panel_Computers.ResumeLayout(False)
        Me.Panel_Computers.PerformLayout()
        Me.Panel_License.ResumeLayout(False)
        Me.Panel_License.PerformLayout()
        Me.Panel_FTP.ResumeLayout(False)
        Me.Panel_FTP.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Timer_Request As System.Windows.Forms.Timer
    Friend WithEvents Panel_Languages As System.Windows.Forms.Panel
    Friend WithEvents Label_Instructions As System.Windows.Forms.Label
    Friend WithEvents TextBox_NewSubject As System.Windows.Forms.TextBox
    Friend WithEvents Button_Deutsch As System.Windows.Forms.Button
    Friend WithEvents Button_Italiano As System.Windows.Forms.Button
    Friend WithEvents Button_Français As System.Windows.Forms.Button
    Friend WithEvents Button_Español As System.Windows.Forms.Button
    Friend WithEvents Button_English As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents TextBox_Request As System.Windows.Forms.TextBox
    Friend WithEvents Panel_Checklist As System.Windows.Forms.Panel
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents Label_Branelio_Student As System.Windows.Forms.Label
    Friend WithEvents Button3 As System.Windows.Forms.Button
    Friend WithEvents Label_Branelio As System.Windows.Forms.Label
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Friend WithEvents Label_Icons As System.Windows.Forms.Label
    Friend WithEvents Label_Branelio_Perso As System.Windows.Forms.Label
    Friend WithEvents Label_System As System.Windows.Forms.Label
    Friend WithEvents Label_ThisComputer As System.Windows.Forms.Label
    Friend WithEvents Label_IniFile2 As System.Windows.Forms.Label
    Friend WithEvents Label_IniFile As System.Windows.Forms.Label
    Friend WithEvents Label_Audio2 As System.Windows.Forms.Label
    Friend WithEvents Label_ComputerList As System.Windows.Forms.Label
    Friend WithEvents Label_ComputerList2 As System.Windows.Forms.Label
    Friend WithEvents Label_FTP2 As System.Windows.Forms.Label
    Friend WithEvents Label_FTP As System.Windows.Forms.Label
    Friend WithEvents Label_GradeSystem As System.Windows.Forms.Label
    Friend WithEvents Label_GradeSystem2 As System.Windows.Forms.Label
    Friend WithEvents Label_Password2 As System.Windows.Forms.Label
    Friend WithEvents Label_Password As System.Windows.Forms.Label
    Friend WithEvents Label_SchoolYear As System.Windows.Forms.Label
    Friend WithEvents Label_SchoolYear2 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents Label_Volume_Controls As System.Windows.Forms.Label
    Friend WithEvents Button6 As System.Windows.Forms.Button
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Label7 As System.Windows.Forms.Label
    Friend WithEvents Label_Computerlist2Explanation As System.Windows.Forms.Label
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Button10 As System.Windows.Forms.Button
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Button11 As System.Windows.Forms.Button
    Friend WithEvents Label8 As System.Windows.Forms.Label
    Friend WithEvents Button7 As System.Windows.Forms.Button
    Friend WithEvents Label9 As System.Windows.Forms.Label
    Friend WithEvents Button8 As System.Windows.Forms.Button
    Friend WithEvents Label10 As System.Windows.Forms.Label
    Friend WithEvents Button9 As System.Windows.Forms.Button
    Friend WithEvents Label_Apps As System.Windows.Forms.Label
    Friend WithEvents Panel_Computers As System.Windows.Forms.Panel
    Friend WithEvents Label_Master As System.Windows.Forms.Label
    Friend WithEvents Label_NonMaster As System.Windows.Forms.Label
    Friend WithEvents Label_Others As System.Windows.Forms.Label
    Friend WithEvents Label_MDCS As System.Windows.Forms.Label
    Friend WithEvents Label_Audio As System.Windows.Forms.Label
    Friend WithEvents Label_Master2 As System.Windows.Forms.Label
    Friend WithEvents Label_NonMaster2 As System.Windows.Forms.Label
    Friend WithEvents Panel_License As System.Windows.Forms.Panel
    Friend WithEvents TextBox_LicenseTexts As System.Windows.Forms.TextBox
    Friend WithEvents Button_EN_FR As System.Windows.Forms.Button
    Friend WithEvents Button_Refuse As System.Windows.Forms.Button
    Friend WithEvents Button_Agree As System.Windows.Forms.Button
    Friend WithEvents TextBox_License As System.Windows.Forms.TextBox
    Friend WithEvents Process_RegisterDLL As System.Diagnostics.Process
    Friend WithEvents Panel_FTP As System.Windows.Forms.Panel
    Friend WithEvents Label_local As System.Windows.Forms.Label
    Friend WithEvents Label_Project As System.Windows.Forms.Label
    Friend WithEvents Label_SubjectC As System.Windows.Forms.Label
    Friend WithEvents Label_ExerciseC As System.Windows.Forms.Label
    Friend WithEvents Label_Exercise2 As System.Windows.Forms.Label
    Friend WithEvents Label_ExerciseT As System.Windows.Forms.Label
    Friend WithEvents Label_Exercise1 As System.Windows.Forms.Label
    Friend WithEvents Label_Student1 As System.Windows.Forms.Label
    Friend WithEvents Label_Student2 As System.Windows.Forms.Label
    Friend WithEvents Label_Class2 As System.Windows.Forms.Label
    Friend WithEvents Label_Class1 As System.Windows.Forms.Label
    Friend WithEvents Label_Subject2 As System.Windows.Forms.Label
    Friend WithEvents Label_SubjectT As System.Windows.Forms.Label
    Friend WithEvents Label_Subject1 As System.Windows.Forms.Label
    Friend WithEvents Label_Teacher1 As System.Windows.Forms.Label
    Friend WithEvents Label_Teacher2 As System.Windows.Forms.Label
    Friend WithEvents Label_Deleting As System.Windows.Forms.Label
    Friend WithEvents Label_Never As System.Windows.Forms.Label
    Friend WithEvents Label_Temporary As System.Windows.Forms.Label
    Friend WithEvents Label_Network As System.Windows.Forms.Label
    Friend WithEvents Label_Grading As System.Windows.Forms.Label
    Friend WithEvents Label_Exercises As System.Windows.Forms.Label
End Class
