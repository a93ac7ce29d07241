Imports System.Threading
Imports System.Text
Imports System.Environment
Imports System.Security.Permissions
Imports NAudio.Wave
Imports NAudio.Mixer

Partial Public Class SetupMDC
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(SetupMDC))
        Me.ListBox_Sorter = New System.Windows.Forms.ListBox()
        Me.Timer_StartUp = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.RadioButtonM06 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonM30 = New System.Windows.Forms.RadioButton()
        Me.Label_Step4 = New System.Windows.Forms.Label()
        Me.RadioButtonM04 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonM10 = New System.Windows.Forms.RadioButton()
        Me.Button_Explanations = New System.Windows.Forms.Button()
        Me.RadioButtonM20 = New System.Windows.Forms.RadioButton()
        Me.RadioButtonM02 = New System.Windows.Forms.RadioButton()
        Me.GroupBox3 = New System.Windows.Forms.GroupBox()
        Me.RichTextBox_Setup = New System.Windows.Forms.RichTextBox()
        Me.GroupBox4 = New System.Windows.Forms.GroupBox()
        Me.LinkLabel_MasterSetup = New System.Windows.Forms.LinkLabel()
        Me.LinkLabel_FTP = New System.Windows.Forms.LinkLabel()
        Me.Button_RemoveComputer = New System.Windows.Forms.Button()
        Me.Button_Language = New System.Windows.Forms.Button()
        Me.Button_Subjects = New System.Windows.Forms.Button()
        Me.Button_CheckList = New System.Windows.Forms.Button()
        Me.Label_Language = New System.Windows.Forms.Label()
        Me.Label_Subjects = New System.Windows.Forms.Label()
        Me.Button_DeleteSubject = New System.Windows.Forms.Button()
        Me.Button_DeleteAccount = New System.Windows.Forms.Button()
        Me.Button_NewKey = New System.Windows.Forms.Button()
        Me.Button_DeleteCode = New System.Windows.Forms.Button()
        Me.Label_DeleteAccount = New System.Windows.Forms.Label()
        Me.Label_NewKey = New System.Windows.Forms.Label()
        Me.Label_PasswordForgotten = New System.Windows.Forms.Label()
        Me.Label_DeleteSubject = New System.Windows.Forms.Label()
        Me.Label_ToDo = New System.Windows.Forms.Label()
        Me.Label_RemoveComputer = New System.Windows.Forms.Label()
        Me.Timer_ShowButtons = New System.Windows.Forms.Timer(Me.components)
        Me.Label_Test = New System.Windows.Forms.Label()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.Panel_Splash = New System.Windows.Forms.Panel()
        Me.Label_Distribution = New System.Windows.Forms.Label()
        Me.Label_ClickToStart = New System.Windows.Forms.Label()
        Me.Label_Details = New System.Windows.Forms.Label()
        Me.Label_Title = New System.Windows.Forms.Label()
        Me.Panel_Splash_Shadow = New System.Windows.Forms.Button()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.TextBox_Setup = New System.Windows.Forms.TextBox()
        Me.Panel_RoundShape = New System.Windows.Forms.Panel()
        Me.Label_Branelio = New System.Windows.Forms.Label()
        Me.Label_System = New System.Windows.Forms.Label()
        Me.Label_Step2 = New System.Windows.Forms.Label()
        Me.Label_Step3 = New System.Windows.Forms.Label()
        Me.Label_Step8 = New System.Windows.Forms.Label()
        Me.Label_Step9 = New System.Windows.Forms.Label()
        Me.Label_Step10 = New System.Windows.Forms.Label()
        Me.Label_Step11 = New System.Windows.Forms.Label()
        Me.LinkLabel_HideServerHelp = New System.Windows.Forms.LinkLabel()
        Me.Panel_Backdrop = New System.Windows.Forms.Panel()
        Me.Button_Admin_3 = New System.Windows.Forms.Button()
        Me.Button_Admin_2 = New System.Windows.Forms.Button()
        Me.Process_Updater = New System.Diagnostics.Process()
        Me.BackgroundWorker_Update = New System.ComponentModel.BackgroundWorker()
        Me.LinkLabel_Video = New System.Windows.Forms.LinkLabel()
        Me.Button_Password = New System.Windows.Forms.Button()
        Me.Button_AddSubject = New System.Windows.Forms.Button()
        Me.Button_SchoolYear = New System.Windows.Forms.Button()
        Me.Button_CreateINI = New System.Windows.Forms.Button()
        Me.Button_Audio = New System.Windows.Forms.Button()
        Me.Button_Branelio = New System.Windows.Forms.Button()
        Me.GroupBox_Setup = New System.Windows.Forms.GroupBox()
        Me.GroupBox1.SuspendLayout()
        Me.GroupBox3.SuspendLayout()
        Me.GroupBox4.SuspendLayout()
        Me.Panel_Splash.SuspendLayout()
        Me.Panel_RoundShape.SuspendLayout()
        Me.Panel_Backdrop.SuspendLayout()
        Me.GroupBox_Setup.SuspendLayout()
        Me.SuspendLayout()
        '
        'ListBox_Sorter
        '
        Me.ListBox_Sorter.FormattingEnabled = True
        Me.ListBox_Sorter.Location = New System.Drawing.Point(42, 30)
        Me.ListBox_Sorter.Name = "ListBox_Sorter"
        Me.ListBox_Sorter.Size = New System.Drawing.Size(120, 95)
        Me.ListBox_Sorter.Sorted = True
        Me.ListBox_Sorter.TabIndex = 142
        Me.ListBox_Sorter.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox1.Controls.Add(Me.RadioButtonM06)
        Me.GroupBox1.Controls.Add(Me.RadioButtonM30)
        Me.GroupBox1.Controls.Add(Me.Label_Step4)
        Me.GroupBox1.Controls.Add(Me.RadioButtonM04)
        Me.GroupBox1.Controls.Add(Me.RadioButtonM10)
        Me.GroupBox1.Controls.Add(Me.Button_Explanations)
        Me.GroupBox1.Controls.Add(Me.RadioButtonM20)
        Me.GroupBox1.Controls.Add(Me.RadioButtonM02)
        Me.GroupBox1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox1.Location = New System.Drawing.Point(731, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(240, 147)
        Me.GroupBox1.TabIndex = 189
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Système d'évaluation"
        '
        'RadioButtonM06
        '
        Me.RadioButtonM06.AutoSize = True
        Me.RadioButtonM06.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonM06.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonM06.Location = New System.Drawing.Point(111, 115)
        Me.RadioButtonM06.Name = "RadioButtonM06"
        Me.RadioButtonM06.Size = New System.Drawing.Size(129, 21)
        Me.RadioButtonM06.TabIndex = 246
        Me.RadioButtonM06.Text = "Notes A + à D- et F"
        Me.RadioButtonM06.UseCompatibleTextRendering = True
        Me.RadioButtonM06.UseVisualStyleBackColor = True
        '
        'RadioButtonM30
        '
        Me.RadioButtonM30.AutoSize = True
        Me.RadioButtonM30.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonM30.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonM30.Location = New System.Drawing.Point(5, 115)
        Me.RadioButtonM30.Name = "RadioButtonM30"
        Me.RadioButtonM30.Size = New System.Drawing.Size(91, 21)
        Me.RadioButtonM30.TabIndex = 245
        Me.RadioButtonM30.Text = "Notes sur 30"
        Me.RadioButtonM30.UseCompatibleTextRendering = True
        Me.RadioButtonM30.UseVisualStyleBackColor = True
        '
        'Label_Step4
        '
        Me.Label_Step4.AutoSize = True
        Me.Label_Step4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_Step4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Step4.Location = New System.Drawing.Point(21, 41)
        Me.Label_Step4.Name = "Label_Step4"
        Me.Label_Step4.Size = New System.Drawing.Size(22, 19)
        Me.Label_Step4.TabIndex = 243
        Me.Label_Step4.Text = "4)"
        '
        'RadioButtonM04
        '
        Me.RadioButtonM04.AutoSize = True
        Me.RadioButtonM04.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonM04.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonM04.Location = New System.Drawing.Point(5, 94)
        Me.RadioButtonM04.Name = "RadioButtonM04"
        Me.RadioButtonM04.Size = New System.Drawing.Size(82, 21)
        Me.RadioButtonM04.TabIndex = 193
        Me.RadioButtonM04.Text = "Notes 1 - 6"
        Me.RadioButtonM04.UseCompatibleTextRendering = True
        Me.RadioButtonM04.UseVisualStyleBackColor = True
        '
        'RadioButtonM10
        '
        Me.RadioButtonM10.AutoSize = True
        Me.RadioButtonM10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonM10.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonM10.Location = New System.Drawing.Point(111, 71)
        Me.RadioButtonM10.Name = "RadioButtonM10"
        Me.RadioButtonM10.Size = New System.Drawing.Size(91, 21)
        Me.RadioButtonM10.TabIndex = 192
        Me.RadioButtonM10.Text = "Notes sur 10"
        Me.RadioButtonM10.UseCompatibleTextRendering = True
        Me.RadioButtonM10.UseVisualStyleBackColor = True
        '
        'Button_Explanations
        '
        Me.Button_Explanations.AutoSize = True
        Me.Button_Explanations.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Explanations.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Explanations.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Explanations.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Explanations.ForeColor = System.Drawing.Color.White
        Me.Button_Explanations.Location = New System.Drawing.Point(58, 28)
        Me.Button_Explanations.Name = "Button_Explanations"
        Me.Button_Explanations.Size = New System.Drawing.Size(123, 41)
        Me.Button_Explanations.TabIndex = 191
        Me.Button_Explanations.Text = "&Explications"
        Me.Button_Explanations.UseCompatibleTextRendering = True
        Me.Button_Explanations.UseVisualStyleBackColor = False
        '
        'RadioButtonM20
        '
        Me.RadioButtonM20.AutoSize = True
        Me.RadioButtonM20.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonM20.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonM20.Location = New System.Drawing.Point(5, 71)
        Me.RadioButtonM20.Name = "RadioButtonM20"
        Me.RadioButtonM20.Size = New System.Drawing.Size(91, 21)
        Me.RadioButtonM20.TabIndex = 189
        Me.RadioButtonM20.Text = "Notes sur 20"
        Me.RadioButtonM20.UseCompatibleTextRendering = True
        Me.RadioButtonM20.UseVisualStyleBackColor = True
        '
        'RadioButtonM02
        '
        Me.RadioButtonM02.AutoSize = True
        Me.RadioButtonM02.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RadioButtonM02.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RadioButtonM02.Location = New System.Drawing.Point(111, 94)
        Me.RadioButtonM02.Name = "RadioButtonM02"
        Me.RadioButtonM02.Size = New System.Drawing.Size(133, 21)
        Me.RadioButtonM02.TabIndex = 190
        Me.RadioButtonM02.Text = "Lettres A+ à  E- et F"
        Me.RadioButtonM02.UseCompatibleTextRendering = True
        Me.RadioButtonM02.UseVisualStyleBackColor = True
        '
        'GroupBox3
        '
        Me.GroupBox3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox3.Controls.Add(Me.RichTextBox_Setup)
        Me.GroupBox3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox3.Location = New System.Drawing.Point(436, 31)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(290, 664)
        Me.GroupBox3.TabIndex = 193
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Mise en service"
        '
        'RichTextBox_Setup
        '
        Me.RichTextBox_Setup.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.RichTextBox_Setup.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox_Setup.DetectUrls = False
        Me.RichTextBox_Setup.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox_Setup.Location = New System.Drawing.Point(6, 17)
        Me.RichTextBox_Setup.Name = "RichTextBox_Setup"
        Me.RichTextBox_Setup.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.None
        Me.RichTextBox_Setup.Size = New System.Drawing.Size(278, 644)
        Me.RichTextBox_Setup.TabIndex = 224
        Me.RichTextBox_Setup.Text = ""
        '
        'GroupBox4
        '
        Me.GroupBox4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox4.Controls.Add(Me.LinkLabel_MasterSetup)
        Me.GroupBox4.Controls.Add(Me.LinkLabel_FTP)
        Me.GroupBox4.Controls.Add(Me.Button_RemoveComputer)
        Me.GroupBox4.Controls.Add(Me.Button_Language)
        Me.GroupBox4.Controls.Add(Me.Button_Subjects)
        Me.GroupBox4.Controls.Add(Me.Button_CheckList)
        Me.GroupBox4.Controls.Add(Me.Label_Language)
        Me.GroupBox4.Controls.Add(Me.Label_Subjects)
        Me.GroupBox4.Controls.Add(Me.Button_DeleteSubject)
        Me.GroupBox4.Controls.Add(Me.Button_DeleteAccount)
        Me.GroupBox4.Controls.Add(Me.Button_NewKey)
        Me.GroupBox4.Controls.Add(Me.Button_DeleteCode)
        Me.GroupBox4.Controls.Add(Me.Label_DeleteAccount)
        Me.GroupBox4.Controls.Add(Me.Label_NewKey)
        Me.GroupBox4.Controls.Add(Me.Label_PasswordForgotten)
        Me.GroupBox4.Controls.Add(Me.Label_DeleteSubject)
        Me.GroupBox4.Controls.Add(Me.Label_ToDo)
        Me.GroupBox4.Controls.Add(Me.Label_RemoveComputer)
        Me.GroupBox4.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox4.Location = New System.Drawing.Point(731, 181)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(240, 514)
        Me.GroupBox4.TabIndex = 195
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Outils"
        '
        'LinkLabel_MasterSetup
        '
        Me.LinkLabel_MasterSetup.AutoSize = True
        Me.LinkLabel_MasterSetup.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel_MasterSetup.Location = New System.Drawing.Point(44, 479)
        Me.LinkLabel_MasterSetup.Name = "LinkLabel_MasterSetup"
        Me.LinkLabel_MasterSetup.Size = New System.Drawing.Size(142, 19)
        Me.LinkLabel_MasterSetup.TabIndex = 226
        Me.LinkLabel_MasterSetup.TabStop = True
        Me.LinkLabel_MasterSetup.Text = "poste maître (schéma)"
        '
        'LinkLabel_FTP
        '
        Me.LinkLabel_FTP.AutoSize = True
        Me.LinkLabel_FTP.Location = New System.Drawing.Point(45, 489)
        Me.LinkLabel_FTP.Name = "LinkLabel_FTP"
        Me.LinkLabel_FTP.Size = New System.Drawing.Size(147, 19)
        Me.LinkLabel_FTP.TabIndex = 227
        Me.LinkLabel_FTP.TabStop = True
        Me.LinkLabel_FTP.Text = "dossiers FTP (schéma)"
        Me.LinkLabel_FTP.Visible = False
        '
        'Button_RemoveComputer
        '
        Me.Button_RemoveComputer.AutoSize = True
        Me.Button_RemoveComputer.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_RemoveComputer.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_RemoveComputer.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_RemoveComputer.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_RemoveComputer.ForeColor = System.Drawing.Color.White
        Me.Button_RemoveComputer.Location = New System.Drawing.Point(44, 384)
        Me.Button_RemoveComputer.Name = "Button_RemoveComputer"
        Me.Button_RemoveComputer.Size = New System.Drawing.Size(164, 30)
        Me.Button_RemoveComputer.TabIndex = 199
        Me.Button_RemoveComputer.Text = "&Retirer ordinateur"
        Me.Button_RemoveComputer.UseCompatibleTextRendering = True
        Me.Button_RemoveComputer.UseVisualStyleBackColor = False
        '
        'Button_Language
        '
        Me.Button_Language.AutoSize = True
        Me.Button_Language.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Language.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Language.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Language.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Language.ForeColor = System.Drawing.Color.White
        Me.Button_Language.Location = New System.Drawing.Point(44, 330)
        Me.Button_Language.Name = "Button_Language"
        Me.Button_Language.Size = New System.Drawing.Size(164, 30)
        Me.Button_Language.TabIndex = 197
        Me.Button_Language.Text = "&Langue interface"
        Me.Button_Language.UseCompatibleTextRendering = True
        Me.Button_Language.UseVisualStyleBackColor = False
        '
        'Button_Subjects
        '
        Me.Button_Subjects.AutoSize = True
        Me.Button_Subjects.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Subjects.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Subjects.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Subjects.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Subjects.ForeColor = System.Drawing.Color.White
        Me.Button_Subjects.Location = New System.Drawing.Point(45, 275)
        Me.Button_Subjects.Name = "Button_Subjects"
        Me.Button_Subjects.Size = New System.Drawing.Size(164, 30)
        Me.Button_Subjects.TabIndex = 161
        Me.Button_Subjects.Text = "Matières"
        Me.Button_Subjects.UseCompatibleTextRendering = True
        Me.Button_Subjects.UseVisualStyleBackColor = False
        '
        'Button_CheckList
        '
        Me.Button_CheckList.AutoSize = True
        Me.Button_CheckList.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CheckList.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CheckList.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CheckList.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_CheckList.ForeColor = System.Drawing.Color.White
        Me.Button_CheckList.Location = New System.Drawing.Point(45, 436)
        Me.Button_CheckList.Name = "Button_CheckList"
        Me.Button_CheckList.Size = New System.Drawing.Size(164, 30)
        Me.Button_CheckList.TabIndex = 163
        Me.Button_CheckList.Text = "Checklist"
        Me.Button_CheckList.UseCompatibleTextRendering = True
        Me.Button_CheckList.UseVisualStyleBackColor = False
        '
        'Label_Language
        '
        Me.Label_Language.AutoSize = True
        Me.Label_Language.Location = New System.Drawing.Point(7, 308)
        Me.Label_Language.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_Language.Name = "Label_Language"
        Me.Label_Language.Size = New System.Drawing.Size(168, 19)
        Me.Label_Language.TabIndex = 162
        Me.Label_Language.Text = "Changer langue d'interface"
        '
        'Label_Subjects
        '
        Me.Label_Subjects.AutoSize = True
        Me.Label_Subjects.Location = New System.Drawing.Point(7, 252)
        Me.Label_Subjects.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_Subjects.Name = "Label_Subjects"
        Me.Label_Subjects.Size = New System.Drawing.Size(111, 19)
        Me.Label_Subjects.TabIndex = 160
        Me.Label_Subjects.Text = "Afficher matières"
        '
        'Button_DeleteSubject
        '
        Me.Button_DeleteSubject.AutoSize = True
        Me.Button_DeleteSubject.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_DeleteSubject.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_DeleteSubject.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_DeleteSubject.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DeleteSubject.ForeColor = System.Drawing.Color.White
        Me.Button_DeleteSubject.Location = New System.Drawing.Point(44, 219)
        Me.Button_DeleteSubject.Name = "Button_DeleteSubject"
        Me.Button_DeleteSubject.Size = New System.Drawing.Size(164, 30)
        Me.Button_DeleteSubject.TabIndex = 158
        Me.Button_DeleteSubject.Text = "Su&pprimer matière"
        Me.Button_DeleteSubject.UseCompatibleTextRendering = True
        Me.Button_DeleteSubject.UseVisualStyleBackColor = False
        '
        'Button_DeleteAccount
        '
        Me.Button_DeleteAccount.AutoSize = True
        Me.Button_DeleteAccount.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_DeleteAccount.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_DeleteAccount.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_DeleteAccount.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DeleteAccount.ForeColor = System.Drawing.Color.White
        Me.Button_DeleteAccount.Location = New System.Drawing.Point(44, 164)
        Me.Button_DeleteAccount.Name = "Button_DeleteAccount"
        Me.Button_DeleteAccount.Size = New System.Drawing.Size(164, 30)
        Me.Button_DeleteAccount.TabIndex = 145
        Me.Button_DeleteAccount.Text = "S&upprimer compte"
        Me.Button_DeleteAccount.UseCompatibleTextRendering = True
        Me.Button_DeleteAccount.UseVisualStyleBackColor = False
        '
        'Button_NewKey
        '
        Me.Button_NewKey.AutoSize = True
        Me.Button_NewKey.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_NewKey.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_NewKey.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_NewKey.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_NewKey.ForeColor = System.Drawing.Color.White
        Me.Button_NewKey.Location = New System.Drawing.Point(44, 107)
        Me.Button_NewKey.Name = "Button_NewKey"
        Me.Button_NewKey.Size = New System.Drawing.Size(164, 30)
        Me.Button_NewKey.TabIndex = 143
        Me.Button_NewKey.Text = "&Installer Clef"
        Me.Button_NewKey.UseCompatibleTextRendering = True
        Me.Button_NewKey.UseVisualStyleBackColor = False
        '
        'Button_DeleteCode
        '
        Me.Button_DeleteCode.AutoSize = True
        Me.Button_DeleteCode.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_DeleteCode.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_DeleteCode.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_DeleteCode.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DeleteCode.ForeColor = System.Drawing.Color.White
        Me.Button_DeleteCode.Location = New System.Drawing.Point(44, 51)
        Me.Button_DeleteCode.Name = "Button_DeleteCode"
        Me.Button_DeleteCode.Size = New System.Drawing.Size(164, 30)
        Me.Button_DeleteCode.TabIndex = 141
        Me.Button_DeleteCode.Text = "Effacer mot de passe."
        Me.Button_DeleteCode.UseCompatibleTextRendering = True
        Me.Button_DeleteCode.UseVisualStyleBackColor = False
        '
        'Label_DeleteAccount
        '
        Me.Label_DeleteAccount.AutoSize = True
        Me.Label_DeleteAccount.Location = New System.Drawing.Point(7, 141)
        Me.Label_DeleteAccount.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_DeleteAccount.Name = "Label_DeleteAccount"
        Me.Label_DeleteAccount.Size = New System.Drawing.Size(220, 19)
        Me.Label_DeleteAccount.TabIndex = 146
        Me.Label_DeleteAccount.Text = "Supprimer un compte d'enseignant."
        '
        'Label_NewKey
        '
        Me.Label_NewKey.AutoSize = True
        Me.Label_NewKey.Location = New System.Drawing.Point(7, 83)
        Me.Label_NewKey.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_NewKey.Name = "Label_NewKey"
        Me.Label_NewKey.Size = New System.Drawing.Size(174, 19)
        Me.Label_NewKey.TabIndex = 144
        Me.Label_NewKey.Text = "Installer une clef de licence."
        '
        'Label_PasswordForgotten
        '
        Me.Label_PasswordForgotten.AutoSize = True
        Me.Label_PasswordForgotten.Location = New System.Drawing.Point(7, 25)
        Me.Label_PasswordForgotten.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_PasswordForgotten.Name = "Label_PasswordForgotten"
        Me.Label_PasswordForgotten.Size = New System.Drawing.Size(202, 19)
        Me.Label_PasswordForgotten.TabIndex = 142
        Me.Label_PasswordForgotten.Text = "Mot de passe enseignant oublié."
        '
        'Label_DeleteSubject
        '
        Me.Label_DeleteSubject.AutoSize = True
        Me.Label_DeleteSubject.Location = New System.Drawing.Point(7, 197)
        Me.Label_DeleteSubject.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_DeleteSubject.Name = "Label_DeleteSubject"
        Me.Label_DeleteSubject.Size = New System.Drawing.Size(149, 19)
        Me.Label_DeleteSubject.TabIndex = 159
        Me.Label_DeleteSubject.Text = "Supprimer une matière."
        '
        'Label_ToDo
        '
        Me.Label_ToDo.AutoSize = True
        Me.Label_ToDo.Location = New System.Drawing.Point(7, 414)
        Me.Label_ToDo.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_ToDo.Name = "Label_ToDo"
        Me.Label_ToDo.Size = New System.Drawing.Size(56, 19)
        Me.Label_ToDo.TabIndex = 198
        Me.Label_ToDo.Text = "A faire :"
        '
        'Label_RemoveComputer
        '
        Me.Label_RemoveComputer.AutoSize = True
        Me.Label_RemoveComputer.Location = New System.Drawing.Point(7, 363)
        Me.Label_RemoveComputer.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_RemoveComputer.Name = "Label_RemoveComputer"
        Me.Label_RemoveComputer.Size = New System.Drawing.Size(172, 19)
        Me.Label_RemoveComputer.TabIndex = 200
        Me.Label_RemoveComputer.Text = "Retirer un ordinateur élève."
        '
        'Label_Test
        '
        Me.Label_Test.AutoSize = True
        Me.Label_Test.Location = New System.Drawing.Point(0, 0)
        Me.Label_Test.Name = "Label_Test"
        Me.Label_Test.Size = New System.Drawing.Size(0, 13)
        Me.Label_Test.TabIndex = 198
        Me.Label_Test.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"OPGRT", "P54VM", "54IRC", "MWS1E", "AK8KO", "EDEMW", "4CB16", "YE1AM", "6UEM2", "U878H", "QJEFH", "GEB1R", "AJAGQ", "KP7NA", "DWMZ4", "6V2EF", "ON25W", "ZR8ZI", "UPU4M", "VEYSB", "2HNV0", "OMJSH", "XWM3W", "NTXYP", "OJ4C6", "E8UAY", "PVDLH", "AGFHN", "IQST6", "DZBZI", "TA2VO", "7RT2K", "MXRIA", "IRVGN", "QLG6Z", "KE3N7", "40FO2", "R6JRW", "L5AT7", "AL64I"})
        Me.ListBox1.Location = New System.Drawing.Point(471, 217)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(66, 264)
        Me.ListBox1.TabIndex = 217
        Me.ListBox1.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Items.AddRange(New Object() {"2HP7F", "HF2D4", "BAZ2S", "NAHRW", "06PVR", "WSEZY", "RNWES", "BHWGT", "3GJSW", "SZ74U", "214QM", "412QS", "YACON", "WMUKR", "GMB61", "UX687", "5TIE5", "YRG1W", "INGW4", "3D3EA", "FXNOQ", "07X1H", "43RVF", "07SXE", "G2WI2", "FNC7Q", "21820", "4ZO7T", "S8ONT", "YBZCF", "LP48L", "AEUKM", "5YKNC", "3Y3J4", "HDZTW", "2H4JQ", "L5LRM", "D2O30", "EDUX2", "YBKY8"})
        Me.ListBox2.Location = New System.Drawing.Point(479, 225)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(66, 264)
        Me.ListBox2.TabIndex = 218
        Me.ListBox2.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Items.AddRange(New Object() {"6TE4E", "TPVZG", "AR87U", "G8LNA", "SZHSO", "I2ONO", "BOKQF", "2SAD1", "HG8WZ", "H4S3M", "VXTDJ", "HLUP4", "0AILF", "UGS20", "X7IV1", "LZT2H", "NJUB1", "M4GH7", "Q6THA", "H7WQF", "AMYCY", "WP7K6", "Q1IRQ", "OHS2Z", "8L3JZ", "OAVUM", "CXGBU", "RLF54", "JRYEK", "YS10E", "XOBA4", "17HPL", "ZUNYE", "CQ564", "N62DC", "MUEKC", "2V7OI", "FAYN6", "PUFYD", "AIV35"})
        Me.ListBox3.Location = New System.Drawing.Point(487, 233)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(66, 264)
        Me.ListBox3.TabIndex = 219
        Me.ListBox3.Visible = False
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Items.AddRange(New Object() {"PR2PE", "KTUWM", "0XZXJ", "PV3F8", "58TMI", "487XE", "VT8Y3", "IRLMJ", "ELMJR", "ZLUIA", "JODPQ", "7PHIK", "U5S0H", "XA3A6", "KS1Z0", "WGD0E", "XMODL", "E4JMK", "BECBX", "I1UB2", "ZQUKZ", "0WNY2", "0MPDW", "HQPOC", "10RZ5", "GP0BS", "4VB6O", "G1EMU", "RUSYX", "8NP0L", "F8A78", "3OTL5", "LF7FL", "RXQPM", "D3UKG", "7GRPM", "V1SPC", "6QH6Y", "1JVGO", "UNFK6"})
        Me.ListBox4.Location = New System.Drawing.Point(495, 241)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(66, 264)
        Me.ListBox4.TabIndex = 220
        Me.ListBox4.Visible = False
        '
        'Panel_Splash
        '
        Me.Panel_Splash.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel_Splash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Splash.Controls.Add(Me.Label_Distribution)
        Me.Panel_Splash.Controls.Add(Me.Label_ClickToStart)
        Me.Panel_Splash.Controls.Add(Me.Label_Details)
        Me.Panel_Splash.Controls.Add(Me.Label_Title)
        Me.Panel_Splash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Splash.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Panel_Splash.Location = New System.Drawing.Point(104, 690)
        Me.Panel_Splash.Name = "Panel_Splash"
        Me.Panel_Splash.Size = New System.Drawing.Size(790, 390)
        Me.Panel_Splash.TabIndex = 222
        '
        'Label_Distribution
        '
        Me.Label_Distribution.AutoSize = True
        Me.Label_Distribution.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Distribution.ForeColor = System.Drawing.Color.Black
        Me.Label_Distribution.Location = New System.Drawing.Point(40, 335)
        Me.Label_Distribution.MaximumSize = New System.Drawing.Size(750, 0)
        Me.Label_Distribution.Name = "Label_Distribution"
        Me.Label_Distribution.Size = New System.Drawing.Size(0, 18)
        Me.Label_Distribution.TabIndex = 3
        '
        'Label_ClickToStart
        '
        Me.Label_ClickToStart.AutoSize = True
        Me.Label_ClickToStart.Font = New System.Drawing.Font("Georgia", 26.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ClickToStart.ForeColor = System.Drawing.Color.Black
        Me.Label_ClickToStart.Location = New System.Drawing.Point(108, 287)
        Me.Label_ClickToStart.Name = "Label_ClickToStart"
        Me.Label_ClickToStart.Size = New System.Drawing.Size(460, 41)
        Me.Label_ClickToStart.TabIndex = 2
        Me.Label_ClickToStart.Text = "Cliquez ici pour commencer."
        '
        'Label_Details
        '
        Me.Label_Details.AutoSize = True
        Me.Label_Details.Font = New System.Drawing.Font("Georgia", 26.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Details.ForeColor = System.Drawing.Color.Black
        Me.Label_Details.Location = New System.Drawing.Point(108, 95)
        Me.Label_Details.MaximumSize = New System.Drawing.Size(600, 1000)
        Me.Label_Details.Name = "Label_Details"
        Me.Label_Details.Size = New System.Drawing.Size(128, 41)
        Me.Label_Details.TabIndex = 1
        Me.Label_Details.Text = "Details"
        Me.Label_Details.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Title
        '
        Me.Label_Title.AutoSize = True
        Me.Label_Title.Font = New System.Drawing.Font("Georgia", 26.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Title.ForeColor = System.Drawing.Color.Black
        Me.Label_Title.Location = New System.Drawing.Point(108, 39)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(203, 41)
        Me.Label_Title.TabIndex = 0
        Me.Label_Title.Text = "Médiacours"
        '
        'Panel_Splash_Shadow
        '
        Me.Panel_Splash_Shadow.BackColor = System.Drawing.Color.Black
        Me.Panel_Splash_Shadow.Enabled = False
        Me.Panel_Splash_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Panel_Splash_Shadow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Panel_Splash_Shadow.Location = New System.Drawing.Point(114, 700)
        Me.Panel_Splash_Shadow.Name = "Panel_Splash_Shadow"
        Me.Panel_Splash_Shadow.Size = New System.Drawing.Size(790, 390)
        Me.Panel_Splash_Shadow.TabIndex = 221
        Me.Panel_Splash_Shadow.Text = "Button4"
        Me.Panel_Splash_Shadow.UseVisualStyleBackColor = False
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.FileName = "*.cle"
        Me.OpenFileDialog1.Filter = "Médiacours (*.cle)|*.cle"
        Me.OpenFileDialog1.Title = "Cliquez sur un fichier Médiacours clef (*.cle)..."
        '
        'TextBox_Setup
        '
        Me.TextBox_Setup.Font = New System.Drawing.Font("Times New Roman", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Setup.Location = New System.Drawing.Point(42, 411)
        Me.TextBox_Setup.Multiline = True
        Me.TextBox_Setup.Name = "TextBox_Setup"
        Me.TextBox_Setup.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Setup.TabIndex = 229
        Me.TextBox_Setup.Text = resources.GetString("TextBox_Setup.Text")
        Me.TextBox_Setup.Visible = False
        '
        'Panel_RoundShape
        '
        Me.Panel_RoundShape.BackgroundImage = CType(resources.GetObject("Panel_RoundShape.BackgroundImage"), System.Drawing.Image)
        Me.Panel_RoundShape.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_RoundShape.Controls.Add(Me.Label_Branelio)
        Me.Panel_RoundShape.Controls.Add(Me.Label_System)
        Me.Panel_RoundShape.Location = New System.Drawing.Point(98, 72)
        Me.Panel_RoundShape.Name = "Panel_RoundShape"
        Me.Panel_RoundShape.Size = New System.Drawing.Size(320, 324)
        Me.Panel_RoundShape.TabIndex = 239
        '
        'Label_Branelio
        '
        Me.Label_Branelio.AutoSize = True
        Me.Label_Branelio.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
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
        Me.Label_System.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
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
        'Label_Step2
        '
        Me.Label_Step2.AutoSize = True
        Me.Label_Step2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_Step2.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Step2.Location = New System.Drawing.Point(119, 423)
        Me.Label_Step2.Name = "Label_Step2"
        Me.Label_Step2.Size = New System.Drawing.Size(22, 19)
        Me.Label_Step2.TabIndex = 240
        Me.Label_Step2.Text = "2)"
        '
        'Label_Step3
        '
        Me.Label_Step3.AutoSize = True
        Me.Label_Step3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_Step3.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Step3.Location = New System.Drawing.Point(119, 459)
        Me.Label_Step3.Name = "Label_Step3"
        Me.Label_Step3.Size = New System.Drawing.Size(22, 19)
        Me.Label_Step3.TabIndex = 241
        Me.Label_Step3.Text = "3)"
        '
        'Label_Step8
        '
        Me.Label_Step8.AutoSize = True
        Me.Label_Step8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_Step8.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Step8.Location = New System.Drawing.Point(119, 495)
        Me.Label_Step8.Name = "Label_Step8"
        Me.Label_Step8.Size = New System.Drawing.Size(22, 19)
        Me.Label_Step8.TabIndex = 242
        Me.Label_Step8.Text = "5)"
        '
        'Label_Step9
        '
        Me.Label_Step9.AutoSize = True
        Me.Label_Step9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_Step9.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Step9.Location = New System.Drawing.Point(119, 531)
        Me.Label_Step9.Name = "Label_Step9"
        Me.Label_Step9.Size = New System.Drawing.Size(22, 19)
        Me.Label_Step9.TabIndex = 243
        Me.Label_Step9.Text = "6)"
        '
        'Label_Step10
        '
        Me.Label_Step10.AutoSize = True
        Me.Label_Step10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_Step10.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Step10.Location = New System.Drawing.Point(119, 567)
        Me.Label_Step10.Name = "Label_Step10"
        Me.Label_Step10.Size = New System.Drawing.Size(22, 19)
        Me.Label_Step10.TabIndex = 244
        Me.Label_Step10.Text = "7)"
        '
        'Label_Step11
        '
        Me.Label_Step11.AutoSize = True
        Me.Label_Step11.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Label_Step11.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Step11.Location = New System.Drawing.Point(119, 603)
        Me.Label_Step11.Name = "Label_Step11"
        Me.Label_Step11.Size = New System.Drawing.Size(29, 19)
        Me.Label_Step11.TabIndex = 245
        Me.Label_Step11.Text = "11)"
        Me.Label_Step11.Visible = False
        '
        'LinkLabel_HideServerHelp
        '
        Me.LinkLabel_HideServerHelp.AutoSize = True
        Me.LinkLabel_HideServerHelp.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLabel_HideServerHelp.Cursor = System.Windows.Forms.Cursors.Hand
        Me.LinkLabel_HideServerHelp.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_HideServerHelp.Location = New System.Drawing.Point(186, 665)
        Me.LinkLabel_HideServerHelp.Name = "LinkLabel_HideServerHelp"
        Me.LinkLabel_HideServerHelp.Size = New System.Drawing.Size(140, 19)
        Me.LinkLabel_HideServerHelp.TabIndex = 246
        Me.LinkLabel_HideServerHelp.TabStop = True
        Me.LinkLabel_HideServerHelp.Text = "Cacher serveur (aide)"
        '
        'Panel_Backdrop
        '
        Me.Panel_Backdrop.BackgroundImage = CType(resources.GetObject("Panel_Backdrop.BackgroundImage"), System.Drawing.Image)
        Me.Panel_Backdrop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Backdrop.Controls.Add(Me.Button_Admin_3)
        Me.Panel_Backdrop.Controls.Add(Me.Button_Admin_2)
        Me.Panel_Backdrop.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Backdrop.Name = "Panel_Backdrop"
        Me.Panel_Backdrop.Size = New System.Drawing.Size(1010, 735)
        Me.Panel_Backdrop.TabIndex = 310
        '
        'Button_Admin_3
        '
        Me.Button_Admin_3.BackColor = System.Drawing.Color.Transparent
        Me.Button_Admin_3.FlatAppearance.BorderSize = 0
        Me.Button_Admin_3.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button_Admin_3.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button_Admin_3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Admin_3.ForeColor = System.Drawing.Color.Transparent
        Me.Button_Admin_3.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Admin_3.Location = New System.Drawing.Point(984, 29)
        Me.Button_Admin_3.Name = "Button_Admin_3"
        Me.Button_Admin_3.Size = New System.Drawing.Size(22, 124)
        Me.Button_Admin_3.TabIndex = 308
        Me.Button_Admin_3.UseVisualStyleBackColor = False
        '
        'Button_Admin_2
        '
        Me.Button_Admin_2.BackColor = System.Drawing.Color.Transparent
        Me.Button_Admin_2.FlatAppearance.BorderSize = 0
        Me.Button_Admin_2.FlatAppearance.MouseDownBackColor = System.Drawing.Color.Transparent
        Me.Button_Admin_2.FlatAppearance.MouseOverBackColor = System.Drawing.Color.Transparent
        Me.Button_Admin_2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Admin_2.ForeColor = System.Drawing.Color.Transparent
        Me.Button_Admin_2.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Admin_2.Location = New System.Drawing.Point(842, 3)
        Me.Button_Admin_2.Name = "Button_Admin_2"
        Me.Button_Admin_2.Size = New System.Drawing.Size(165, 21)
        Me.Button_Admin_2.TabIndex = 308
        Me.Button_Admin_2.UseVisualStyleBackColor = False
        '
        'Process_Updater
        '
        Me.Process_Updater.StartInfo.Domain = ""
        Me.Process_Updater.StartInfo.LoadUserProfile = False
        Me.Process_Updater.StartInfo.Password = Nothing
        Me.Process_Updater.StartInfo.StandardErrorEncoding = Nothing
        Me.Process_Updater.StartInfo.StandardOutputEncoding = Nothing
        Me.Process_Updater.StartInfo.UserName = ""
        Me.Process_Updater.SynchronizingObject = Me
        '
        'LinkLabel_Video
        '
        Me.LinkLabel_Video.AutoSize = True
        Me.LinkLabel_Video.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.LinkLabel_Video.Font = New System.Drawing.Font("Microsoft Sans Serif", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.LinkLabel_Video.Location = New System.Drawing.Point(53, 44)
        Me.LinkLabel_Video.Name = "LinkLabel_Video"
        Me.LinkLabel_Video.Size = New System.Drawing.Size(152, 20)
        Me.LinkLabel_Video.TabIndex = 311
        Me.LinkLabel_Video.TabStop = True
        Me.LinkLabel_Video.Text = "Internet - VIDEO F1"
        '
        'Button_Password
        '
        Me.Button_Password.AutoSize = True
        Me.Button_Password.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Password.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Password.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Password.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Password.ForeColor = System.Drawing.Color.White
        Me.Button_Password.Location = New System.Drawing.Point(11, 57)
        Me.Button_Password.Name = "Button_Password"
        Me.Button_Password.Size = New System.Drawing.Size(213, 30)
        Me.Button_Password.TabIndex = 144
        Me.Button_Password.Text = "Mot de passe"
        Me.Button_Password.UseCompatibleTextRendering = True
        Me.Button_Password.UseVisualStyleBackColor = False
        '
        'Button_AddSubject
        '
        Me.Button_AddSubject.AutoSize = True
        Me.Button_AddSubject.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_AddSubject.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_AddSubject.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_AddSubject.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AddSubject.ForeColor = System.Drawing.Color.White
        Me.Button_AddSubject.Location = New System.Drawing.Point(11, 127)
        Me.Button_AddSubject.Name = "Button_AddSubject"
        Me.Button_AddSubject.Size = New System.Drawing.Size(213, 30)
        Me.Button_AddSubject.TabIndex = 143
        Me.Button_AddSubject.Text = "&Ajouter matière"
        Me.Button_AddSubject.UseCompatibleTextRendering = True
        Me.Button_AddSubject.UseVisualStyleBackColor = False
        '
        'Button_SchoolYear
        '
        Me.Button_SchoolYear.AutoSize = True
        Me.Button_SchoolYear.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_SchoolYear.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_SchoolYear.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_SchoolYear.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_SchoolYear.ForeColor = System.Drawing.Color.White
        Me.Button_SchoolYear.Location = New System.Drawing.Point(11, 92)
        Me.Button_SchoolYear.Name = "Button_SchoolYear"
        Me.Button_SchoolYear.Size = New System.Drawing.Size(213, 30)
        Me.Button_SchoolYear.TabIndex = 141
        Me.Button_SchoolYear.Text = "&Année scolaire"
        Me.Button_SchoolYear.UseCompatibleTextRendering = True
        Me.Button_SchoolYear.UseVisualStyleBackColor = False
        '
        'Button_CreateINI
        '
        Me.Button_CreateINI.AutoSize = True
        Me.Button_CreateINI.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_CreateINI.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_CreateINI.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_CreateINI.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_CreateINI.ForeColor = System.Drawing.Color.White
        Me.Button_CreateINI.Location = New System.Drawing.Point(11, 22)
        Me.Button_CreateINI.Name = "Button_CreateINI"
        Me.Button_CreateINI.Size = New System.Drawing.Size(213, 30)
        Me.Button_CreateINI.TabIndex = 140
        Me.Button_CreateINI.Text = "Crear archivo de instalación"
        Me.Button_CreateINI.UseCompatibleTextRendering = True
        Me.Button_CreateINI.UseVisualStyleBackColor = False
        '
        'Button_Audio
        '
        Me.Button_Audio.AutoSize = True
        Me.Button_Audio.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Audio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Audio.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Audio.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Audio.ForeColor = System.Drawing.Color.White
        Me.Button_Audio.Location = New System.Drawing.Point(11, 162)
        Me.Button_Audio.Name = "Button_Audio"
        Me.Button_Audio.Size = New System.Drawing.Size(213, 30)
        Me.Button_Audio.TabIndex = 145
        Me.Button_Audio.Text = "&Configurer audio"
        Me.Button_Audio.UseCompatibleTextRendering = True
        Me.Button_Audio.UseVisualStyleBackColor = False
        '
        'Button_Branelio
        '
        Me.Button_Branelio.AutoSize = True
        Me.Button_Branelio.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Branelio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Branelio.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Branelio.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Branelio.ForeColor = System.Drawing.Color.White
        Me.Button_Branelio.Location = New System.Drawing.Point(11, 197)
        Me.Button_Branelio.Name = "Button_Branelio"
        Me.Button_Branelio.Size = New System.Drawing.Size(213, 30)
        Me.Button_Branelio.TabIndex = 147
        Me.Button_Branelio.Text = "&Médiacours"
        Me.Button_Branelio.UseCompatibleTextRendering = True
        Me.Button_Branelio.UseVisualStyleBackColor = False
        '
        'GroupBox_Setup
        '
        Me.GroupBox_Setup.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.GroupBox_Setup.Controls.Add(Me.Button_CreateINI)
        Me.GroupBox_Setup.Controls.Add(Me.Button_Password)
        Me.GroupBox_Setup.Controls.Add(Me.Button_SchoolYear)
        Me.GroupBox_Setup.Controls.Add(Me.Button_AddSubject)
        Me.GroupBox_Setup.Controls.Add(Me.Button_Audio)
        Me.GroupBox_Setup.Controls.Add(Me.Button_Branelio)
        Me.GroupBox_Setup.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.GroupBox_Setup.Location = New System.Drawing.Point(155, 396)
        Me.GroupBox_Setup.Name = "GroupBox_Setup"
        Me.GroupBox_Setup.Size = New System.Drawing.Size(231, 239)
        Me.GroupBox_Setup.TabIndex = 197
        Me.GroupBox_Setup.TabStop = False
        Me.GroupBox_Setup.Text = "Installation"
        '
        'SetupMDC
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.LinkLabel_Video)
        Me.Controls.Add(Me.Panel_Splash)
        Me.Controls.Add(Me.Panel_Splash_Shadow)
        Me.Controls.Add(Me.Label_Step11)
        Me.Controls.Add(Me.Label_Step10)
        Me.Controls.Add(Me.Label_Step9)
        Me.Controls.Add(Me.Label_Step8)
        Me.Controls.Add(Me.Label_Step3)
        Me.Controls.Add(Me.Label_Step2)
        Me.Controls.Add(Me.TextBox_Setup)
        Me.Controls.Add(Me.Label_Test)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.ListBox_Sorter)
        Me.Controls.Add(Me.GroupBox_Setup)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Panel_RoundShape)
        Me.Controls.Add(Me.LinkLabel_HideServerHelp)
        Me.Controls.Add(Me.Panel_Backdrop)
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.KeyPreview = True
        Me.Name = "SetupMDC"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Médiacours_Setup"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        Me.Panel_Splash.ResumeLayout(False)
        Me.Panel_Splash.PerformLayout()
        Me.Panel_RoundShape.ResumeLayout(False)
        Me.Panel_RoundShape.PerformLayout()
        Me.Panel_Backdrop.ResumeLayout(False)
        Me.GroupBox_Setup.ResumeLayout(False)
        Me.GroupBox_Setup.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
