Partial Public Class Start
    Inherits System.Windows.Forms.Form

    <System.Diagnostics.DebuggerStepThrough()>
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Start))
        Me.SpeechLines = New System.Windows.Forms.ListBox()
        Me.Timer_Animation = New System.Windows.Forms.Timer(Me.components)
        Me.FrontDoor = New System.Windows.Forms.Button()
        Me.ListBox_Sorter = New System.Windows.Forms.ListBox()
        Me.Label_Click = New System.Windows.Forms.Label()
        Me.Timer_Label_Click = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_List = New System.Windows.Forms.Panel()
        Me.Button_AddName = New System.Windows.Forms.Button()
        Me.Button_Password = New System.Windows.Forms.Button()
        Me.Button_DeleteName = New System.Windows.Forms.Button()
        Me.ListBox_Names = New System.Windows.Forms.ListBox()
        Me.Select_Base = New System.Windows.Forms.Button()
        Me.Label_Test = New System.Windows.Forms.Label()
        Me.Label_FreeSpace = New System.Windows.Forms.Label()
        Me.TextBox_Help = New System.Windows.Forms.TextBox()
        Me.Timer_Start = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_Splash = New System.Windows.Forms.Panel()
        Me.Label_Distribution = New System.Windows.Forms.Label()
        Me.Label_ClickToStart = New System.Windows.Forms.Label()
        Me.Label_Details = New System.Windows.Forms.Label()
        Me.Label_Title = New System.Windows.Forms.Label()
        Me.Panel_Splash_Shadow = New System.Windows.Forms.Button()
        Me.ListBox4 = New System.Windows.Forms.ListBox()
        Me.ListBox3 = New System.Windows.Forms.ListBox()
        Me.ListBox2 = New System.Windows.Forms.ListBox()
        Me.ListBox1 = New System.Windows.Forms.ListBox()
        Me.Panel_RoundShape = New System.Windows.Forms.Panel()
        Me.Label_Branelio = New System.Windows.Forms.Label()
        Me.Label_System = New System.Windows.Forms.Label()
        Me.Speech = New System.Windows.Forms.Button()
        Me.Button_Animation = New System.Windows.Forms.Button()
        Me.ListBox_Spare = New System.Windows.Forms.ListBox()
        Me.BackgroundWorker_Updates = New System.ComponentModel.BackgroundWorker()
        Me.Panel_SubjectList = New System.Windows.Forms.Panel()
        Me.Process_Win7Record = New System.Diagnostics.Process()
        Me.Button_Back = New System.Windows.Forms.Button()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.Button_Branelio = New System.Windows.Forms.Button()
        Me.Button_Quit = New System.Windows.Forms.Button()
        Me.Panel_Admin = New System.Windows.Forms.Panel()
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
        Me.Timer_Progress = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_HideDoor = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_GetMyTitle = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_LoadBrowser = New System.Windows.Forms.Timer(Me.components)
        Me.Panel_List.SuspendLayout()
        Me.Panel_Splash.SuspendLayout()
        Me.Panel_RoundShape.SuspendLayout()
        Me.SuspendLayout()
        '
        'SpeechLines
        '
        Me.SpeechLines.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.SpeechLines.FormattingEnabled = True
        Me.SpeechLines.ItemHeight = 15
        Me.SpeechLines.Items.AddRange(New Object() {"Hello!;How are you?;Fine thanks.", "¡Buenos días!;¿Qué tal?;Bien gracias.", "Guten Tag!;Wie geht's?;Danke gut.", "Buon giorno!;Come stai?;Bene grazie.", "Bonjour !;Ça va ?;Bien merci.", "你好 !;好嗎？;嗯，謝謝."})
        Me.SpeechLines.Location = New System.Drawing.Point(460, 349)
        Me.SpeechLines.Name = "SpeechLines"
        Me.SpeechLines.Size = New System.Drawing.Size(89, 19)
        Me.SpeechLines.TabIndex = 138
        Me.SpeechLines.Visible = False
        '
        'Timer_Animation
        '
        Me.Timer_Animation.Interval = 700
        '
        'FrontDoor
        '
        Me.FrontDoor.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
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
        'ListBox_Sorter
        '
        Me.ListBox_Sorter.FormattingEnabled = True
        Me.ListBox_Sorter.Location = New System.Drawing.Point(38, 106)
        Me.ListBox_Sorter.Name = "ListBox_Sorter"
        Me.ListBox_Sorter.Size = New System.Drawing.Size(120, 95)
        Me.ListBox_Sorter.Sorted = True
        Me.ListBox_Sorter.TabIndex = 173
        Me.ListBox_Sorter.Visible = False
        '
        'Label_Click
        '
        Me.Label_Click.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Click.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Click.Font = New System.Drawing.Font("Georgia", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Click.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_Click.Location = New System.Drawing.Point(68, 38)
        Me.Label_Click.Name = "Label_Click"
        Me.Label_Click.Padding = New System.Windows.Forms.Padding(10, 0, 0, 0)
        Me.Label_Click.Size = New System.Drawing.Size(496, 37)
        Me.Label_Click.TabIndex = 174
        Me.Label_Click.Text = "Cliquez sur votre matière ..."
        Me.Label_Click.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Label_Click.UseCompatibleTextRendering = True
        Me.Label_Click.Visible = False
        '
        'Timer_Label_Click
        '
        Me.Timer_Label_Click.Interval = 200
        '
        'Panel_List
        '
        Me.Panel_List.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Panel_List.Controls.Add(Me.Button_AddName)
        Me.Panel_List.Controls.Add(Me.Button_Password)
        Me.Panel_List.Controls.Add(Me.Button_DeleteName)
        Me.Panel_List.Controls.Add(Me.ListBox_Names)
        Me.Panel_List.Controls.Add(Me.Select_Base)
        Me.Panel_List.Location = New System.Drawing.Point(68, 84)
        Me.Panel_List.Name = "Panel_List"
        Me.Panel_List.Size = New System.Drawing.Size(498, 618)
        Me.Panel_List.TabIndex = 184
        Me.Panel_List.Visible = False
        '
        'Button_AddName
        '
        Me.Button_AddName.AutoSize = True
        Me.Button_AddName.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_AddName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_AddName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_AddName.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_AddName.Image = Global.IxdaNo.My.Resources.Resources.subjects
        Me.Button_AddName.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_AddName.Location = New System.Drawing.Point(22, 504)
        Me.Button_AddName.Name = "Button_AddName"
        Me.Button_AddName.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.Button_AddName.Size = New System.Drawing.Size(451, 48)
        Me.Button_AddName.TabIndex = 186
        Me.Button_AddName.Text = "&Ajouter votre nom"
        Me.Button_AddName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_AddName.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button_AddName.UseCompatibleTextRendering = True
        Me.Button_AddName.UseVisualStyleBackColor = False
        '
        'Button_Password
        '
        Me.Button_Password.AutoSize = True
        Me.Button_Password.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Password.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Password.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Password.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Password.Image = Global.IxdaNo.My.Resources.Resources.padlock
        Me.Button_Password.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Password.Location = New System.Drawing.Point(23, 504)
        Me.Button_Password.Name = "Button_Password"
        Me.Button_Password.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.Button_Password.Size = New System.Drawing.Size(450, 48)
        Me.Button_Password.TabIndex = 189
        Me.Button_Password.Text = "&Mot de passe"
        Me.Button_Password.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Password.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button_Password.UseCompatibleTextRendering = True
        Me.Button_Password.UseVisualStyleBackColor = False
        '
        'Button_DeleteName
        '
        Me.Button_DeleteName.AutoSize = True
        Me.Button_DeleteName.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_DeleteName.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Button_DeleteName.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_DeleteName.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_DeleteName.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_DeleteName.Image = Global.IxdaNo.My.Resources.Resources.subjectsD
        Me.Button_DeleteName.ImageAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_DeleteName.Location = New System.Drawing.Point(22, 560)
        Me.Button_DeleteName.Name = "Button_DeleteName"
        Me.Button_DeleteName.Padding = New System.Windows.Forms.Padding(10, 0, 10, 0)
        Me.Button_DeleteName.Size = New System.Drawing.Size(451, 48)
        Me.Button_DeleteName.TabIndex = 187
        Me.Button_DeleteName.Text = "&Retirer un nom"
        Me.Button_DeleteName.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_DeleteName.TextImageRelation = System.Windows.Forms.TextImageRelation.TextBeforeImage
        Me.Button_DeleteName.UseCompatibleTextRendering = True
        Me.Button_DeleteName.UseVisualStyleBackColor = False
        '
        'ListBox_Names
        '
        Me.ListBox_Names.AllowDrop = True
        Me.ListBox_Names.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox_Names.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox_Names.Font = New System.Drawing.Font("Arial", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_Names.ForeColor = System.Drawing.Color.Black
        Me.ListBox_Names.FormattingEnabled = True
        Me.ListBox_Names.ItemHeight = 24
        Me.ListBox_Names.Location = New System.Drawing.Point(23, 22)
        Me.ListBox_Names.Name = "ListBox_Names"
        Me.ListBox_Names.ScrollAlwaysVisible = True
        Me.ListBox_Names.Size = New System.Drawing.Size(450, 460)
        Me.ListBox_Names.Sorted = True
        Me.ListBox_Names.TabIndex = 185
        '
        'Select_Base
        '
        Me.Select_Base.AutoSize = True
        Me.Select_Base.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Select_Base.Cursor = System.Windows.Forms.Cursors.Default
        Me.Select_Base.FlatAppearance.MouseDownBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Select_Base.FlatAppearance.MouseOverBackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Select_Base.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Select_Base.ForeColor = System.Drawing.Color.White
        Me.Select_Base.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Select_Base.Location = New System.Drawing.Point(0, 0)
        Me.Select_Base.Name = "Select_Base"
        Me.Select_Base.Size = New System.Drawing.Size(498, 618)
        Me.Select_Base.TabIndex = 184
        Me.Select_Base.TextImageRelation = System.Windows.Forms.TextImageRelation.ImageBeforeText
        Me.Select_Base.UseCompatibleTextRendering = True
        Me.Select_Base.UseVisualStyleBackColor = False
        '
        'Label_Test
        '
        Me.Label_Test.AutoSize = True
        Me.Label_Test.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_Test.Font = New System.Drawing.Font("Times New Roman", 15.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Test.Location = New System.Drawing.Point(534, 181)
        Me.Label_Test.MinimumSize = New System.Drawing.Size(171, 25)
        Me.Label_Test.Name = "Label_Test"
        Me.Label_Test.Size = New System.Drawing.Size(171, 32)
        Me.Label_Test.TabIndex = 185
        Me.Label_Test.Text = "Label_Test"
        Me.Label_Test.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        Me.Label_Test.UseCompatibleTextRendering = True
        Me.Label_Test.Visible = False
        '
        'Label_FreeSpace
        '
        Me.Label_FreeSpace.AutoSize = True
        Me.Label_FreeSpace.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Label_FreeSpace.BorderStyle = System.Windows.Forms.BorderStyle.Fixed3D
        Me.Label_FreeSpace.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_FreeSpace.Location = New System.Drawing.Point(172, 609)
        Me.Label_FreeSpace.MaximumSize = New System.Drawing.Size(250, 100)
        Me.Label_FreeSpace.Name = "Label_FreeSpace"
        Me.Label_FreeSpace.Size = New System.Drawing.Size(2, 21)
        Me.Label_FreeSpace.TabIndex = 186
        Me.Label_FreeSpace.Visible = False
        '
        'TextBox_Help
        '
        Me.TextBox_Help.Location = New System.Drawing.Point(0, 159)
        Me.TextBox_Help.Multiline = True
        Me.TextBox_Help.Name = "TextBox_Help"
        Me.TextBox_Help.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Help.TabIndex = 203
        Me.TextBox_Help.Text = resources.GetString("TextBox_Help.Text")
        Me.TextBox_Help.Visible = False
        '
        'Timer_Start
        '
        Me.Timer_Start.Interval = 1500
        '
        'Panel_Splash
        '
        Me.Panel_Splash.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Panel_Splash.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Splash.Controls.Add(Me.Label_Distribution)
        Me.Panel_Splash.Controls.Add(Me.Label_ClickToStart)
        Me.Panel_Splash.Controls.Add(Me.Label_Details)
        Me.Panel_Splash.Controls.Add(Me.Label_Title)
        Me.Panel_Splash.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Panel_Splash.ForeColor = System.Drawing.SystemColors.ControlDark
        Me.Panel_Splash.Location = New System.Drawing.Point(117, 189)
        Me.Panel_Splash.Name = "Panel_Splash"
        Me.Panel_Splash.Size = New System.Drawing.Size(790, 390)
        Me.Panel_Splash.TabIndex = 215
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
        Me.Label_Details.Font = New System.Drawing.Font("Georgia", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Details.ForeColor = System.Drawing.Color.Black
        Me.Label_Details.Location = New System.Drawing.Point(108, 95)
        Me.Label_Details.MaximumSize = New System.Drawing.Size(600, 1000)
        Me.Label_Details.Name = "Label_Details"
        Me.Label_Details.Size = New System.Drawing.Size(99, 31)
        Me.Label_Details.TabIndex = 1
        Me.Label_Details.Text = "Details"
        Me.Label_Details.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_Title
        '
        Me.Label_Title.AutoSize = True
        Me.Label_Title.Font = New System.Drawing.Font("Georgia", 26.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Title.ForeColor = System.Drawing.Color.Black
        Me.Label_Title.Location = New System.Drawing.Point(108, 39)
        Me.Label_Title.Name = "Label_Title"
        Me.Label_Title.Size = New System.Drawing.Size(462, 41)
        Me.Label_Title.TabIndex = 0
        Me.Label_Title.Text = "Médiacours - version d'essai"
        '
        'Panel_Splash_Shadow
        '
        Me.Panel_Splash_Shadow.BackColor = System.Drawing.Color.Black
        Me.Panel_Splash_Shadow.Enabled = False
        Me.Panel_Splash_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Panel_Splash_Shadow.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Panel_Splash_Shadow.Location = New System.Drawing.Point(127, 199)
        Me.Panel_Splash_Shadow.Name = "Panel_Splash_Shadow"
        Me.Panel_Splash_Shadow.Size = New System.Drawing.Size(790, 390)
        Me.Panel_Splash_Shadow.TabIndex = 214
        Me.Panel_Splash_Shadow.Text = "Button4"
        Me.Panel_Splash_Shadow.UseVisualStyleBackColor = False
        '
        'ListBox4
        '
        Me.ListBox4.FormattingEnabled = True
        Me.ListBox4.Items.AddRange(New Object() {"PR2PE", "KTUWM", "0XZXJ", "PV3F8", "58TMI", "487XE", "VT8Y3", "IRLMJ", "ELMJR", "ZLUIA", "JODPQ", "7PHIK", "U5S0H", "XA3A6", "KS1Z0", "WGD0E", "XMODL", "E4JMK", "BECBX", "I1UB2", "ZQUKZ", "0WNY2", "0MPDW", "HQPOC", "10RZ5", "GP0BS", "4VB6O", "G1EMU", "RUSYX", "8NP0L", "F8A78", "3OTL5", "LF7FL", "RXQPM", "D3UKG", "7GRPM", "V1SPC", "6QH6Y", "1JVGO", "UNFK6"})
        Me.ListBox4.Location = New System.Drawing.Point(579, 233)
        Me.ListBox4.Name = "ListBox4"
        Me.ListBox4.Size = New System.Drawing.Size(66, 264)
        Me.ListBox4.TabIndex = 219
        Me.ListBox4.Visible = False
        '
        'ListBox3
        '
        Me.ListBox3.FormattingEnabled = True
        Me.ListBox3.Items.AddRange(New Object() {"6TE4E", "TPVZG", "AR87U", "G8LNA", "SZHSO", "I2ONO", "BOKQF", "2SAD1", "HG8WZ", "H4S3M", "VXTDJ", "HLUP4", "0AILF", "UGS20", "X7IV1", "LZT2H", "NJUB1", "M4GH7", "Q6THA", "H7WQF", "AMYCY", "WP7K6", "Q1IRQ", "OHS2Z", "8L3JZ", "OAVUM", "CXGBU", "RLF54", "JRYEK", "YS10E", "XOBA4", "17HPL", "ZUNYE", "CQ564", "N62DC", "MUEKC", "2V7OI", "FAYN6", "PUFYD", "AIV35"})
        Me.ListBox3.Location = New System.Drawing.Point(507, 233)
        Me.ListBox3.Name = "ListBox3"
        Me.ListBox3.Size = New System.Drawing.Size(66, 264)
        Me.ListBox3.TabIndex = 218
        Me.ListBox3.Visible = False
        '
        'ListBox2
        '
        Me.ListBox2.FormattingEnabled = True
        Me.ListBox2.Items.AddRange(New Object() {"2HP7F", "HF2D4", "BAZ2S", "NAHRW", "06PVR", "WSEZY", "RNWES", "BHWGT", "3GJSW", "SZ74U", "214QM", "412QS", "YACON", "WMUKR", "GMB61", "UX687", "5TIE5", "YRG1W", "INGW4", "3D3EA", "FXNOQ", "07X1H", "43RVF", "07SXE", "G2WI2", "FNC7Q", "21820", "4ZO7T", "S8ONT", "YBZCF", "LP48L", "AEUKM", "5YKNC", "3Y3J4", "HDZTW", "2H4JQ", "L5LRM", "D2O30", "EDUX2", "YBKY8"})
        Me.ListBox2.Location = New System.Drawing.Point(435, 233)
        Me.ListBox2.Name = "ListBox2"
        Me.ListBox2.Size = New System.Drawing.Size(66, 264)
        Me.ListBox2.TabIndex = 217
        Me.ListBox2.Visible = False
        '
        'ListBox1
        '
        Me.ListBox1.FormattingEnabled = True
        Me.ListBox1.Items.AddRange(New Object() {"OPGRT", "P54VM", "54IRC", "MWS1E", "AK8KO", "EDEMW", "4CB16", "YE1AM", "6UEM2", "U878H", "QJEFH", "GEB1R", "AJAGQ", "KP7NA", "DWMZ4", "6V2EF", "ON25W", "ZR8ZI", "UPU4M", "VEYSB", "2HNV0", "OMJSH", "XWM3W", "NTXYP", "OJ4C6", "E8UAY", "PVDLH", "AGFHN", "IQST6", "DZBZI", "TA2VO", "7RT2K", "MXRIA", "IRVGN", "QLG6Z", "KE3N7", "40FO2", "R6JRW", "L5AT7", "AL64I"})
        Me.ListBox1.Location = New System.Drawing.Point(363, 233)
        Me.ListBox1.Name = "ListBox1"
        Me.ListBox1.Size = New System.Drawing.Size(66, 264)
        Me.ListBox1.TabIndex = 216
        Me.ListBox1.Visible = False
        '
        'Panel_RoundShape
        '
        Me.Panel_RoundShape.BackgroundImage = CType(resources.GetObject("Panel_RoundShape.BackgroundImage"), System.Drawing.Image)
        Me.Panel_RoundShape.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_RoundShape.Controls.Add(Me.Label_Branelio)
        Me.Panel_RoundShape.Controls.Add(Me.Label_System)
        Me.Panel_RoundShape.Location = New System.Drawing.Point(90, 72)
        Me.Panel_RoundShape.Name = "Panel_RoundShape"
        Me.Panel_RoundShape.Size = New System.Drawing.Size(320, 324)
        Me.Panel_RoundShape.TabIndex = 238
        '
        'Label_Branelio
        '
        Me.Label_Branelio.AutoSize = True
        Me.Label_Branelio.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Branelio.Font = New System.Drawing.Font("Georgia", 27.75!, System.Drawing.FontStyle.Italic)
        Me.Label_Branelio.ForeColor = System.Drawing.Color.Black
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
        Me.Label_System.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_System.Font = New System.Drawing.Font("Georgia", 15.75!, System.Drawing.FontStyle.Italic)
        Me.Label_System.ForeColor = System.Drawing.Color.Black
        Me.Label_System.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Label_System.Location = New System.Drawing.Point(38, 113)
        Me.Label_System.MaximumSize = New System.Drawing.Size(250, 0)
        Me.Label_System.Name = "Label_System"
        Me.Label_System.Size = New System.Drawing.Size(235, 125)
        Me.Label_System.TabIndex = 136
        Me.Label_System.Text = "Système d'exploitation" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "pédagogique de fich" &
    "iers" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "multimédia."
        Me.Label_System.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Speech
        '
        Me.Speech.BackgroundImage = CType(resources.GetObject("Speech.BackgroundImage"), System.Drawing.Image)
        Me.Speech.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Speech.FlatAppearance.BorderSize = 0
        Me.Speech.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Speech.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Speech.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Speech.Location = New System.Drawing.Point(731, 302)
        Me.Speech.Name = "Speech"
        Me.Speech.Padding = New System.Windows.Forms.Padding(0, 0, 0, 5)
        Me.Speech.Size = New System.Drawing.Size(140, 51)
        Me.Speech.TabIndex = 239
        Me.Speech.Text = "Speech"
        Me.Speech.UseCompatibleTextRendering = True
        Me.Speech.UseVisualStyleBackColor = True
        Me.Speech.Visible = False
        '
        'Button_Animation
        '
        Me.Button_Animation.BackgroundImage = Global.IxdaNo.My.Resources.Resources.pink
        Me.Button_Animation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Animation.Enabled = False
        Me.Button_Animation.FlatAppearance.BorderSize = 0
        Me.Button_Animation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Animation.ForeColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_Animation.Location = New System.Drawing.Point(605, 333)
        Me.Button_Animation.Name = "Button_Animation"
        Me.Button_Animation.Size = New System.Drawing.Size(350, 350)
        Me.Button_Animation.TabIndex = 240
        Me.Button_Animation.UseVisualStyleBackColor = True
        '
        'ListBox_Spare
        '
        Me.ListBox_Spare.FormattingEnabled = True
        Me.ListBox_Spare.Location = New System.Drawing.Point(444, 318)
        Me.ListBox_Spare.Name = "ListBox_Spare"
        Me.ListBox_Spare.Size = New System.Drawing.Size(120, 95)
        Me.ListBox_Spare.Sorted = True
        Me.ListBox_Spare.TabIndex = 308
        Me.ListBox_Spare.Visible = False
        '
        'Panel_SubjectList
        '
        Me.Panel_SubjectList.AutoScroll = True
        Me.Panel_SubjectList.AutoSize = True
        Me.Panel_SubjectList.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.Panel_SubjectList.Location = New System.Drawing.Point(491, 62)
        Me.Panel_SubjectList.MaximumSize = New System.Drawing.Size(462, 621)
        Me.Panel_SubjectList.Name = "Panel_SubjectList"
        Me.Panel_SubjectList.Size = New System.Drawing.Size(462, 0)
        Me.Panel_SubjectList.TabIndex = 311
        '
        'Process_Win7Record
        '
        Me.Process_Win7Record.StartInfo.Arguments = "shell32.dll,Control_RunDLL mmsys.cpl,,1"
        Me.Process_Win7Record.StartInfo.Domain = ""
        Me.Process_Win7Record.StartInfo.FileName = "rundll32.exe"
        Me.Process_Win7Record.StartInfo.LoadUserProfile = False
        Me.Process_Win7Record.StartInfo.Password = Nothing
        Me.Process_Win7Record.StartInfo.StandardErrorEncoding = Nothing
        Me.Process_Win7Record.StartInfo.StandardOutputEncoding = Nothing
        Me.Process_Win7Record.StartInfo.UserName = ""
        Me.Process_Win7Record.SynchronizingObject = Me
        '
        'Button_Back
        '
        Me.Button_Back.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Back.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Back.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Back.ForeColor = System.Drawing.Color.Black
        Me.Button_Back.Image = Global.IxdaNo.My.Resources.Resources.back
        Me.Button_Back.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Back.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Back.Location = New System.Drawing.Point(598, 238)
        Me.Button_Back.Name = "Button_Back"
        Me.Button_Back.Size = New System.Drawing.Size(350, 48)
        Me.Button_Back.TabIndex = 316
        Me.Button_Back.Text = "&Back"
        Me.Button_Back.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Back.UseCompatibleTextRendering = True
        Me.Button_Back.UseVisualStyleBackColor = False
        Me.Button_Back.Visible = False
        '
        'Button_Help
        '
        Me.Button_Help.AutoSize = True
        Me.Button_Help.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Help.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Help.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Help.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Help.Image = CType(resources.GetObject("Button_Help.Image"), System.Drawing.Image)
        Me.Button_Help.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Help.Location = New System.Drawing.Point(595, 128)
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.Size = New System.Drawing.Size(350, 48)
        Me.Button_Help.TabIndex = 314
        Me.Button_Help.Text = "            &Aide"
        Me.Button_Help.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Help.UseCompatibleTextRendering = True
        Me.Button_Help.UseVisualStyleBackColor = False
        '
        'Button_Branelio
        '
        Me.Button_Branelio.AutoSize = True
        Me.Button_Branelio.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Branelio.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Branelio.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Branelio.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Branelio.Image = CType(resources.GetObject("Button_Branelio.Image"), System.Drawing.Image)
        Me.Button_Branelio.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Branelio.Location = New System.Drawing.Point(595, 73)
        Me.Button_Branelio.Name = "Button_Branelio"
        Me.Button_Branelio.Size = New System.Drawing.Size(350, 48)
        Me.Button_Branelio.TabIndex = 313
        Me.Button_Branelio.Text = "       &Médiacours"
        Me.Button_Branelio.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Branelio.UseCompatibleTextRendering = True
        Me.Button_Branelio.UseVisualStyleBackColor = False
        '
        'Button_Quit
        '
        Me.Button_Quit.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Quit.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Quit.ForeColor = System.Drawing.Color.Black
        Me.Button_Quit.Image = Global.IxdaNo.My.Resources.Resources.Out
        Me.Button_Quit.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Quit.ImeMode = System.Windows.Forms.ImeMode.NoControl
        Me.Button_Quit.Location = New System.Drawing.Point(595, 183)
        Me.Button_Quit.Name = "Button_Quit"
        Me.Button_Quit.Size = New System.Drawing.Size(350, 48)
        Me.Button_Quit.TabIndex = 315
        Me.Button_Quit.Text = "&Quitter"
        Me.Button_Quit.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Quit.UseCompatibleTextRendering = True
        Me.Button_Quit.UseVisualStyleBackColor = False
        '
        'Panel_Admin
        '
        Me.Panel_Admin.BackgroundImage = CType(resources.GetObject("Panel_Admin.BackgroundImage"), System.Drawing.Image)
        Me.Panel_Admin.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.Panel_Admin.Location = New System.Drawing.Point(796, 0)
        Me.Panel_Admin.Name = "Panel_Admin"
        Me.Panel_Admin.Size = New System.Drawing.Size(211, 64)
        Me.Panel_Admin.TabIndex = 317
        '
        'block10
        '
        Me.block10.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block10.FlatAppearance.BorderSize = 0
        Me.block10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block10.Location = New System.Drawing.Point(372, 521)
        Me.block10.Name = "block10"
        Me.block10.Size = New System.Drawing.Size(20, 20)
        Me.block10.TabIndex = 327
        Me.block10.UseVisualStyleBackColor = False
        Me.block10.Visible = False
        '
        'block9
        '
        Me.block9.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block9.FlatAppearance.BorderSize = 0
        Me.block9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block9.Location = New System.Drawing.Point(346, 521)
        Me.block9.Name = "block9"
        Me.block9.Size = New System.Drawing.Size(20, 20)
        Me.block9.TabIndex = 326
        Me.block9.UseVisualStyleBackColor = False
        Me.block9.Visible = False
        '
        'block8
        '
        Me.block8.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block8.FlatAppearance.BorderSize = 0
        Me.block8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block8.Location = New System.Drawing.Point(320, 521)
        Me.block8.Name = "block8"
        Me.block8.Size = New System.Drawing.Size(20, 20)
        Me.block8.TabIndex = 325
        Me.block8.UseVisualStyleBackColor = False
        Me.block8.Visible = False
        '
        'block7
        '
        Me.block7.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block7.FlatAppearance.BorderSize = 0
        Me.block7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block7.Location = New System.Drawing.Point(294, 521)
        Me.block7.Name = "block7"
        Me.block7.Size = New System.Drawing.Size(20, 20)
        Me.block7.TabIndex = 324
        Me.block7.UseVisualStyleBackColor = False
        Me.block7.Visible = False
        '
        'block6
        '
        Me.block6.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block6.FlatAppearance.BorderSize = 0
        Me.block6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block6.Location = New System.Drawing.Point(268, 521)
        Me.block6.Name = "block6"
        Me.block6.Size = New System.Drawing.Size(20, 20)
        Me.block6.TabIndex = 323
        Me.block6.UseVisualStyleBackColor = False
        Me.block6.Visible = False
        '
        'block5
        '
        Me.block5.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block5.FlatAppearance.BorderSize = 0
        Me.block5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block5.Location = New System.Drawing.Point(242, 521)
        Me.block5.Name = "block5"
        Me.block5.Size = New System.Drawing.Size(20, 20)
        Me.block5.TabIndex = 322
        Me.block5.UseVisualStyleBackColor = False
        Me.block5.Visible = False
        '
        'block4
        '
        Me.block4.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block4.FlatAppearance.BorderSize = 0
        Me.block4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block4.Location = New System.Drawing.Point(216, 521)
        Me.block4.Name = "block4"
        Me.block4.Size = New System.Drawing.Size(20, 20)
        Me.block4.TabIndex = 321
        Me.block4.UseVisualStyleBackColor = False
        Me.block4.Visible = False
        '
        'block3
        '
        Me.block3.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block3.FlatAppearance.BorderSize = 0
        Me.block3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block3.Location = New System.Drawing.Point(190, 521)
        Me.block3.Name = "block3"
        Me.block3.Size = New System.Drawing.Size(20, 20)
        Me.block3.TabIndex = 320
        Me.block3.UseVisualStyleBackColor = False
        Me.block3.Visible = False
        '
        'block2
        '
        Me.block2.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block2.FlatAppearance.BorderSize = 0
        Me.block2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block2.Location = New System.Drawing.Point(164, 521)
        Me.block2.Name = "block2"
        Me.block2.Size = New System.Drawing.Size(20, 20)
        Me.block2.TabIndex = 319
        Me.block2.UseVisualStyleBackColor = False
        Me.block2.Visible = False
        '
        'block1
        '
        Me.block1.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.block1.FlatAppearance.BorderSize = 0
        Me.block1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block1.Location = New System.Drawing.Point(138, 521)
        Me.block1.Name = "block1"
        Me.block1.Size = New System.Drawing.Size(20, 20)
        Me.block1.TabIndex = 318
        Me.block1.UseVisualStyleBackColor = False
        Me.block1.Visible = False
        '
        'Timer_Progress
        '
        Me.Timer_Progress.Interval = 120
        '
        'Timer_HideDoor
        '
        Me.Timer_HideDoor.Interval = 500
        '
        'Timer_GetMyTitle
        '
        Me.Timer_GetMyTitle.Interval = 500
        '
        'Timer_LoadBrowser
        '
        Me.Timer_LoadBrowser.Interval = 1000
        '
        'Start
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer))
        Me.BackgroundImage = CType(resources.GetObject("$this.BackgroundImage"), System.Drawing.Image)
        Me.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Center
        Me.ClientSize = New System.Drawing.Size(1008, 729)
        Me.Controls.Add(Me.Panel_Admin)
        Me.Controls.Add(Me.Button_Back)
        Me.Controls.Add(Me.Button_Help)
        Me.Controls.Add(Me.Button_Branelio)
        Me.Controls.Add(Me.Button_Quit)
        Me.Controls.Add(Me.Panel_List)
        Me.Controls.Add(Me.TextBox_Help)
        Me.Controls.Add(Me.Label_Click)
        Me.Controls.Add(Me.ListBox_Sorter)
        Me.Controls.Add(Me.FrontDoor)
        Me.Controls.Add(Me.SpeechLines)
        Me.Controls.Add(Me.Label_FreeSpace)
        Me.Controls.Add(Me.ListBox4)
        Me.Controls.Add(Me.ListBox3)
        Me.Controls.Add(Me.ListBox2)
        Me.Controls.Add(Me.ListBox1)
        Me.Controls.Add(Me.Panel_RoundShape)
        Me.Controls.Add(Me.Speech)
        Me.Controls.Add(Me.Button_Animation)
        Me.Controls.Add(Me.ListBox_Spare)
        Me.Controls.Add(Me.Panel_SubjectList)
        Me.Controls.Add(Me.Panel_Splash)
        Me.Controls.Add(Me.Panel_Splash_Shadow)
        Me.Controls.Add(Me.Label_Test)
        Me.Controls.Add(Me.block10)
        Me.Controls.Add(Me.block9)
        Me.Controls.Add(Me.block8)
        Me.Controls.Add(Me.block7)
        Me.Controls.Add(Me.block6)
        Me.Controls.Add(Me.block5)
        Me.Controls.Add(Me.block4)
        Me.Controls.Add(Me.block3)
        Me.Controls.Add(Me.block2)
        Me.Controls.Add(Me.block1)
        Me.Cursor = System.Windows.Forms.Cursors.WaitCursor
        Me.DoubleBuffered = True
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.Name = "Start"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Médiacours - Page d'accueil"
        Me.TransparencyKey = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_List.ResumeLayout(False)
        Me.Panel_List.PerformLayout()
        Me.Panel_Splash.ResumeLayout(False)
        Me.Panel_Splash.PerformLayout()
        Me.Panel_RoundShape.ResumeLayout(False)
        Me.Panel_RoundShape.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
