Partial Class Audio_Video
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
        Me.FrontDoor = New System.Windows.Forms.Button()
        Me.Instructions = New System.Windows.Forms.Label()
        Me.Instructions_Shadow = New System.Windows.Forms.Button()
        Me.Label_ShowMessage = New System.Windows.Forms.Label()
        Me.Label_ShowMessage_Shadow = New System.Windows.Forms.Button()
        Me.Label_Record = New System.Windows.Forms.Label()
        Me.Label_Record_Shadow = New System.Windows.Forms.Button()
        Me.Label_Actions = New System.Windows.Forms.Label()
        Me.Label_ActionsShadow = New System.Windows.Forms.Button()
        Me.Panel_ShowTask = New System.Windows.Forms.Panel()
        Me.Label_ShowTask = New System.Windows.Forms.Label()
        Me.Panel_TextDisplay = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Mask = New System.Windows.Forms.Button()
        Me.LeftBorder = New System.Windows.Forms.TextBox()
        Me.Button_Base = New System.Windows.Forms.Button()
        Me.Doors_Panel = New System.Windows.Forms.Panel()
        Me.DoorCoverLeft = New System.Windows.Forms.Button()
        Me.DoorCoverRight = New System.Windows.Forms.Button()
        Me.LeftDoor = New System.Windows.Forms.Button()
        Me.RightDoor = New System.Windows.Forms.Button()
        Me.Ready = New System.Windows.Forms.Label()
        Me.CountDown = New System.Windows.Forms.Label()
        Me.Speech = New System.Windows.Forms.Button()
        Me.Panel_Progress = New System.Windows.Forms.Panel()
        Me.B1 = New System.Windows.Forms.Button()
        Me.B2 = New System.Windows.Forms.Button()
        Me.B3 = New System.Windows.Forms.Button()
        Me.B4 = New System.Windows.Forms.Button()
        Me.B5 = New System.Windows.Forms.Button()
        Me.B6 = New System.Windows.Forms.Button()
        Me.B7 = New System.Windows.Forms.Button()
        Me.B8 = New System.Windows.Forms.Button()
        Me.B9 = New System.Windows.Forms.Button()
        Me.B10 = New System.Windows.Forms.Button()
        Me.B11 = New System.Windows.Forms.Button()
        Me.B12 = New System.Windows.Forms.Button()
        Me.B13 = New System.Windows.Forms.Button()
        Me.B14 = New System.Windows.Forms.Button()
        Me.B15 = New System.Windows.Forms.Button()
        Me.B16 = New System.Windows.Forms.Button()
        Me.B17 = New System.Windows.Forms.Button()
        Me.B18 = New System.Windows.Forms.Button()
        Me.B19 = New System.Windows.Forms.Button()
        Me.B20 = New System.Windows.Forms.Button()
        Me.B21 = New System.Windows.Forms.Button()
        Me.B22 = New System.Windows.Forms.Button()
        Me.B23 = New System.Windows.Forms.Button()
        Me.B24 = New System.Windows.Forms.Button()
        Me.B25 = New System.Windows.Forms.Button()
        Me.B26 = New System.Windows.Forms.Button()
        Me.B27 = New System.Windows.Forms.Button()
        Me.B28 = New System.Windows.Forms.Button()
        Me.block1 = New System.Windows.Forms.Button()
        Me.block2 = New System.Windows.Forms.Button()
        Me.block3 = New System.Windows.Forms.Button()
        Me.block4 = New System.Windows.Forms.Button()
        Me.block5 = New System.Windows.Forms.Button()
        Me.block6 = New System.Windows.Forms.Button()
        Me.block7 = New System.Windows.Forms.Button()
        Me.block8 = New System.Windows.Forms.Button()
        Me.block9 = New System.Windows.Forms.Button()
        Me.block10 = New System.Windows.Forms.Button()
        Me.Panel_Player = New System.Windows.Forms.Panel()
        Me.SoundPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Recording_Instructions = New System.Windows.Forms.Label()
        Me.Button_Next = New System.Windows.Forms.Button()
        Me.Button_PlayerShadow = New System.Windows.Forms.Button()
        Me.Marker = New System.Windows.Forms.Button()
        Me.Button_ChangePos = New System.Windows.Forms.Button()
        Me.StartMarker = New System.Windows.Forms.Button()
        Me.ShadeLeft = New System.Windows.Forms.Button()
        Me.ShadeRight = New System.Windows.Forms.Button()
        Me.Object_Base = New System.Windows.Forms.Button()
        Me.Button_Mask = New System.Windows.Forms.Button()
        Me.QuarterTime = New System.Windows.Forms.Label()
        Me.HalfTime = New System.Windows.Forms.Label()
        Me.ThreeQuarterTime = New System.Windows.Forms.Label()
        Me.FullTime = New System.Windows.Forms.Label()
        Me.Label_Seconds = New System.Windows.Forms.Label()
        Me.Button_GoStart = New System.Windows.Forms.Button()
        Me.Button_Play = New System.Windows.Forms.Button()
        Me.Button_Pause = New System.Windows.Forms.Button()
        Me.Button_GoEnd = New System.Windows.Forms.Button()
        Me.Button_Start1 = New System.Windows.Forms.Button()
        Me.Button_Start2 = New System.Windows.Forms.Button()
        Me.Button_Replay = New System.Windows.Forms.Button()
        Me.Button_Back3 = New System.Windows.Forms.Button()
        Me.Label_WritingTime = New System.Windows.Forms.Label()
        Me.Writing_Counter = New System.Windows.Forms.Label()
        Me.Label_WritingTimeSeconds = New System.Windows.Forms.Label()
        Me.LightOn = New System.Windows.Forms.Button()
        Me.LightOff = New System.Windows.Forms.Button()
        Me.Button_StopRecord = New System.Windows.Forms.Button()
        Me.Button_PauseRecord = New System.Windows.Forms.Button()
        Me.Button_Hide = New System.Windows.Forms.Button()
        Me.Button_CoverLeft = New System.Windows.Forms.Button()
        Me.Button_CoverRight = New System.Windows.Forms.Button()
        Me.Button_Bit = New System.Windows.Forms.Button()
        Me.Button_SmallBit = New System.Windows.Forms.Button()
        Me.Label_Example = New System.Windows.Forms.Label()
        Me.ExShadow = New System.Windows.Forms.Button()
        Me.Panel_YouTube = New System.Windows.Forms.Panel()
        Me.Panel_SetLength = New System.Windows.Forms.Panel()
        Me.Label_SetLength = New System.Windows.Forms.Label()
        Me.Button_Minus10 = New System.Windows.Forms.Button()
        Me.Button_Minus1 = New System.Windows.Forms.Button()
        Me.Button_Minus0_5 = New System.Windows.Forms.Button()
        Me.Button_Plus0_5 = New System.Windows.Forms.Button()
        Me.Button_Plus1 = New System.Windows.Forms.Button()
        Me.Button_Plus10 = New System.Windows.Forms.Button()
        Me.Button_ConfirmLength = New System.Windows.Forms.Button()
        Me.Button_Last3Seconds = New System.Windows.Forms.Button()
        Me.SetLength_Shadow = New System.Windows.Forms.Button()
        Me.Panel_Buttons_Top = New System.Windows.Forms.Panel()
        Me.Button_New2 = New System.Windows.Forms.Button()
        Me.Button_Open2 = New System.Windows.Forms.Button()
        Me.Button_Details = New System.Windows.Forms.Button()
        Me.Button_Delete = New System.Windows.Forms.Button()
        Me.Button_Test = New System.Windows.Forms.Button()
        Me.Button_Help2 = New System.Windows.Forms.Button()
        Me.Panel_Buttons_Bottom = New System.Windows.Forms.Panel()
        Me.Button_Volume = New System.Windows.Forms.Button()
        Me.Button_Documents = New System.Windows.Forms.Button()
        Me.Button_Reception = New System.Windows.Forms.Button()
        Me.Button_Back2 = New System.Windows.Forms.Button()
        Me.Button_Quit = New System.Windows.Forms.Button()
        Me.Panel_Bottom_Section = New System.Windows.Forms.Panel()
        Me.Button_New = New System.Windows.Forms.Button()
        Me.Button_Open = New System.Windows.Forms.Button()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.Button_Back = New System.Windows.Forms.Button()
        Me.Arrow_Button = New System.Windows.Forms.Button()
        Me.MyPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.VideoBase = New System.Windows.Forms.Button()
        Me.Button_Shadow = New System.Windows.Forms.Button()
        Me.Panel_Browser = New System.Windows.Forms.Panel()
        Me.Panel_RoundShape = New System.Windows.Forms.Panel()
        Me.Label_Branelio = New System.Windows.Forms.Label()
        Me.Label_System = New System.Windows.Forms.Label()
        Me.Button_Animation = New System.Windows.Forms.Button()
        Me.Button_Machine = New System.Windows.Forms.Button()
        Me.Line_Top = New System.Windows.Forms.Button()
        Me.Line_TopLeft = New System.Windows.Forms.Button()
        Me.Line_Right1 = New System.Windows.Forms.Button()
        Me.Line_Bottom1 = New System.Windows.Forms.Button()
        Me.Line_BottomLeft = New System.Windows.Forms.Button()
        Me.Line_Right2 = New System.Windows.Forms.Button()
        Me.Line_Bottom2 = New System.Windows.Forms.Button()
        Me.Line_Bottom3 = New System.Windows.Forms.Button()
        Me.ColorToUse = New System.Windows.Forms.Button()
        Me.ObjectList = New System.Windows.Forms.ListBox()
        Me.ColorBox = New System.Windows.Forms.ListBox()
        Me.ColorBox2 = New System.Windows.Forms.ListBox()
        Me.InstructionsList = New System.Windows.Forms.ListBox()
        Me.TextBox_Help = New System.Windows.Forms.TextBox()
        Me.TextBox_Help2 = New System.Windows.Forms.TextBox()
        Me.Panel_Backdrop = New System.Windows.Forms.Panel()
        Me.Timer_Media = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Media2 = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_PlayerLoading = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_EndLoad = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Animation = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_RedLight = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Writing = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Action = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Loading = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_RunSoundPlayer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_TaskPreview = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_HideDoor = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_SoundStopped = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_BrowserInit = New System.Windows.Forms.Timer(Me.components)
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog2 = New System.Windows.Forms.OpenFileDialog()
        Me.OpenFileDialog3 = New System.Windows.Forms.OpenFileDialog()
        Me.BackgroundWorkerCopyFile = New System.ComponentModel.BackgroundWorker()
        Me.BackgroundWorker_PlayRecord = New System.ComponentModel.BackgroundWorker()
        Me.Panel_ShowTask.SuspendLayout()
        Me.Panel_TextDisplay.SuspendLayout()
        Me.Doors_Panel.SuspendLayout()
        Me.Panel_Progress.SuspendLayout()
        Me.Panel_Player.SuspendLayout()
        Me.Panel_SetLength.SuspendLayout()
        Me.Panel_Buttons_Top.SuspendLayout()
        Me.Panel_Buttons_Bottom.SuspendLayout()
        Me.Panel_Bottom_Section.SuspendLayout()
        Me.Panel_RoundShape.SuspendLayout()
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.MyPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrontDoor
        '
        Me.FrontDoor.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.FrontDoor.FlatAppearance.BorderSize = 0
        Me.FrontDoor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrontDoor.Location = New System.Drawing.Point(0, 0)
        Me.FrontDoor.Name = "FrontDoor"
        Me.FrontDoor.Size = New System.Drawing.Size(75, 23)
        Me.FrontDoor.TabIndex = 1
        Me.FrontDoor.UseVisualStyleBackColor = False
        Me.FrontDoor.Visible = False
        '
        'Instructions
        '
        Me.Instructions.AutoSize = True
        Me.Instructions.BackColor = System.Drawing.Color.White
        Me.Instructions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Instructions.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Instructions.Location = New System.Drawing.Point(365, 500)
        Me.Instructions.MaximumSize = New System.Drawing.Size(200, 10000)
        Me.Instructions.Name = "Instructions"
        Me.Instructions.Padding = New System.Windows.Forms.Padding(3)
        Me.Instructions.Size = New System.Drawing.Size(100, 23)
        Me.Instructions.TabIndex = 2
        Me.Instructions.Text = ""
        Me.Instructions.Visible = False
        '
        'Instructions_Shadow
        '
        Me.Instructions_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.Instructions_Shadow.Enabled = False
        Me.Instructions_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Instructions_Shadow.Location = New System.Drawing.Point(368, 504)
        Me.Instructions_Shadow.Name = "Instructions_Shadow"
        Me.Instructions_Shadow.Size = New System.Drawing.Size(100, 23)
        Me.Instructions_Shadow.TabIndex = 3
        Me.Instructions_Shadow.TabStop = False
        Me.Instructions_Shadow.UseVisualStyleBackColor = False
        Me.Instructions_Shadow.Visible = False
        '
        'Label_ShowMessage
        '
        Me.Label_ShowMessage.AutoSize = True
        Me.Label_ShowMessage.BackColor = System.Drawing.Color.White
        Me.Label_ShowMessage.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_ShowMessage.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ShowMessage.Location = New System.Drawing.Point(744, 61)
        Me.Label_ShowMessage.MaximumSize = New System.Drawing.Size(250, 1000)
        Me.Label_ShowMessage.Name = "Label_ShowMessage"
        Me.Label_ShowMessage.Padding = New System.Windows.Forms.Padding(3)
        Me.Label_ShowMessage.Size = New System.Drawing.Size(222, 44)
        Me.Label_ShowMessage.TabIndex = 4
        Me.Label_ShowMessage.Text = ""
        Me.Label_ShowMessage.Visible = False
        '
        'Label_ShowMessage_Shadow
        '
        Me.Label_ShowMessage_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.Label_ShowMessage_Shadow.Enabled = False
        Me.Label_ShowMessage_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_ShowMessage_Shadow.Location = New System.Drawing.Point(748, 67)
        Me.Label_ShowMessage_Shadow.Name = "Label_ShowMessage_Shadow"
        Me.Label_ShowMessage_Shadow.Size = New System.Drawing.Size(222, 44)
        Me.Label_ShowMessage_Shadow.TabIndex = 5
        Me.Label_ShowMessage_Shadow.TabStop = False
        Me.Label_ShowMessage_Shadow.UseVisualStyleBackColor = False
        Me.Label_ShowMessage_Shadow.Visible = False
        '
        'Label_Record
        '
        Me.Label_Record.AutoSize = True
        Me.Label_Record.BackColor = System.Drawing.Color.White
        Me.Label_Record.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Record.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Record.ForeColor = System.Drawing.Color.Red
        Me.Label_Record.Location = New System.Drawing.Point(744, 250)
        Me.Label_Record.MaximumSize = New System.Drawing.Size(250, 1000)
        Me.Label_Record.Name = "Label_Record"
        Me.Label_Record.Padding = New System.Windows.Forms.Padding(3)
        Me.Label_Record.Size = New System.Drawing.Size(120, 24)
        Me.Label_Record.TabIndex = 6
        Me.Label_Record.Text = ""
        Me.Label_Record.Visible = False
        '
        'Label_Record_Shadow
        '
        Me.Label_Record_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.Label_Record_Shadow.Enabled = False
        Me.Label_Record_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Record_Shadow.Location = New System.Drawing.Point(748, 254)
        Me.Label_Record_Shadow.Name = "Label_Record_Shadow"
        Me.Label_Record_Shadow.Size = New System.Drawing.Size(120, 24)
        Me.Label_Record_Shadow.TabIndex = 7
        Me.Label_Record_Shadow.TabStop = False
        Me.Label_Record_Shadow.UseVisualStyleBackColor = False
        Me.Label_Record_Shadow.Visible = False
        '
        'Label_Actions
        '
        Me.Label_Actions.AutoSize = True
        Me.Label_Actions.BackColor = System.Drawing.Color.White
        Me.Label_Actions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Actions.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Actions.Location = New System.Drawing.Point(420, 545)
        Me.Label_Actions.Name = "Label_Actions"
        Me.Label_Actions.Padding = New System.Windows.Forms.Padding(2)
        Me.Label_Actions.Size = New System.Drawing.Size(100, 22)
        Me.Label_Actions.TabIndex = 8
        Me.Label_Actions.Text = ""
        Me.Label_Actions.Visible = False
        '
        'Label_ActionsShadow
        '
        Me.Label_ActionsShadow.BackColor = System.Drawing.Color.DimGray
        Me.Label_ActionsShadow.Enabled = False
        Me.Label_ActionsShadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_ActionsShadow.Location = New System.Drawing.Point(424, 549)
        Me.Label_ActionsShadow.Name = "Label_ActionsShadow"
        Me.Label_ActionsShadow.Size = New System.Drawing.Size(100, 22)
        Me.Label_ActionsShadow.TabIndex = 9
        Me.Label_ActionsShadow.TabStop = False
        Me.Label_ActionsShadow.UseVisualStyleBackColor = False
        Me.Label_ActionsShadow.Visible = False
        '
        'Panel_ShowTask
        '
        Me.Panel_ShowTask.Controls.Add(Me.Label_ShowTask)
        Me.Panel_ShowTask.BackColor = System.Drawing.Color.LemonChiffon
        Me.Panel_ShowTask.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_ShowTask.Location = New System.Drawing.Point(150, 470)
        Me.Panel_ShowTask.Name = "Panel_ShowTask"
        Me.Panel_ShowTask.Size = New System.Drawing.Size(600, 60)
        Me.Panel_ShowTask.TabIndex = 10
        Me.Panel_ShowTask.Visible = False
        '
        'Label_ShowTask
        '
        Me.Label_ShowTask.AutoSize = True
        Me.Label_ShowTask.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ShowTask.Location = New System.Drawing.Point(10, 17)
        Me.Label_ShowTask.Name = "Label_ShowTask"
        Me.Label_ShowTask.Size = New System.Drawing.Size(100, 22)
        Me.Label_ShowTask.TabIndex = 11
        Me.Label_ShowTask.Text = ""
        '
        'Panel_TextDisplay
        '
        Me.Panel_TextDisplay.Controls.Add(Me.Label1)
        Me.Panel_TextDisplay.Controls.Add(Me.RichTextBox1)
        Me.Panel_TextDisplay.Controls.Add(Me.Mask)
        Me.Panel_TextDisplay.Controls.Add(Me.LeftBorder)
        Me.Panel_TextDisplay.Controls.Add(Me.Button_Base)
        Me.Panel_TextDisplay.BackColor = System.Drawing.Color.Transparent
        Me.Panel_TextDisplay.Location = New System.Drawing.Point(150, 100)
        Me.Panel_TextDisplay.Name = "Panel_TextDisplay"
        Me.Panel_TextDisplay.Size = New System.Drawing.Size(470, 409)
        Me.Panel_TextDisplay.TabIndex = 12
        Me.Panel_TextDisplay.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.Transparent
        Me.Label1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 22)
        Me.Label1.MaximumSize = New System.Drawing.Size(420, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(100, 22)
        Me.Label1.TabIndex = 13
        Me.Label1.Text = ""
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(20, 22)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(420, 360)
        Me.RichTextBox1.TabIndex = 14
        Me.RichTextBox1.TabStop = False
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.Visible = False
        '
        'Mask
        '
        Me.Mask.Enabled = False
        Me.Mask.FlatAppearance.BorderSize = 0
        Me.Mask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Mask.Location = New System.Drawing.Point(440, 22)
        Me.Mask.Name = "Mask"
        Me.Mask.Size = New System.Drawing.Size(10, 360)
        Me.Mask.TabIndex = 15
        Me.Mask.TabStop = False
        Me.Mask.UseVisualStyleBackColor = False
        Me.Mask.Visible = False
        '
        'LeftBorder
        '
        Me.LeftBorder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LeftBorder.Location = New System.Drawing.Point(10, 22)
        Me.LeftBorder.Multiline = True
        Me.LeftBorder.Name = "LeftBorder"
        Me.LeftBorder.ReadOnly = True
        Me.LeftBorder.Size = New System.Drawing.Size(10, 360)
        Me.LeftBorder.TabIndex = 16
        Me.LeftBorder.TabStop = False
        Me.LeftBorder.Visible = False
        '
        'Button_Base
        '
        Me.Button_Base.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Base.Location = New System.Drawing.Point(0, 0)
        Me.Button_Base.Name = "Button_Base"
        Me.Button_Base.Size = New System.Drawing.Size(466, 405)
        Me.Button_Base.TabIndex = 17
        Me.Button_Base.TabStop = False
        Me.Button_Base.UseVisualStyleBackColor = False
        '
        'Doors_Panel
        '
        Me.Doors_Panel.Controls.Add(Me.DoorCoverLeft)
        Me.Doors_Panel.Controls.Add(Me.DoorCoverRight)
        Me.Doors_Panel.Controls.Add(Me.LeftDoor)
        Me.Doors_Panel.Controls.Add(Me.RightDoor)
        Me.Doors_Panel.Controls.Add(Me.Ready)
        Me.Doors_Panel.Controls.Add(Me.CountDown)
        Me.Doors_Panel.Location = New System.Drawing.Point(13, 40)
        Me.Doors_Panel.Name = "Doors_Panel"
        Me.Doors_Panel.Size = New System.Drawing.Size(600, 420)
        Me.Doors_Panel.TabIndex = 18
        Me.Doors_Panel.Visible = False
        '
        'DoorCoverLeft
        '
        Me.DoorCoverLeft.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DoorCoverLeft.Enabled = False
        Me.DoorCoverLeft.FlatAppearance.BorderSize = 0
        Me.DoorCoverLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DoorCoverLeft.Location = New System.Drawing.Point(0, 0)
        Me.DoorCoverLeft.Name = "DoorCoverLeft"
        Me.DoorCoverLeft.Size = New System.Drawing.Size(40, 420)
        Me.DoorCoverLeft.TabIndex = 19
        Me.DoorCoverLeft.TabStop = False
        Me.DoorCoverLeft.UseVisualStyleBackColor = False
        '
        'DoorCoverRight
        '
        Me.DoorCoverRight.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.DoorCoverRight.Enabled = False
        Me.DoorCoverRight.FlatAppearance.BorderSize = 0
        Me.DoorCoverRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DoorCoverRight.Location = New System.Drawing.Point(560, 0)
        Me.DoorCoverRight.Name = "DoorCoverRight"
        Me.DoorCoverRight.Size = New System.Drawing.Size(40, 420)
        Me.DoorCoverRight.TabIndex = 20
        Me.DoorCoverRight.TabStop = False
        Me.DoorCoverRight.UseVisualStyleBackColor = False
        '
        'LeftDoor
        '
        Me.LeftDoor.Enabled = False
        Me.LeftDoor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LeftDoor.Location = New System.Drawing.Point(0, 0)
        Me.LeftDoor.Name = "LeftDoor"
        Me.LeftDoor.Size = New System.Drawing.Size(300, 420)
        Me.LeftDoor.TabIndex = 21
        Me.LeftDoor.TabStop = False
        Me.LeftDoor.UseVisualStyleBackColor = False
        '
        'RightDoor
        '
        Me.RightDoor.Enabled = False
        Me.RightDoor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RightDoor.Location = New System.Drawing.Point(300, 0)
        Me.RightDoor.Name = "RightDoor"
        Me.RightDoor.Size = New System.Drawing.Size(300, 420)
        Me.RightDoor.TabIndex = 22
        Me.RightDoor.TabStop = False
        Me.RightDoor.UseVisualStyleBackColor = False
        '
        'Ready
        '
        Me.Ready.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Ready.Location = New System.Drawing.Point(200, 100)
        Me.Ready.Name = "Ready"
        Me.Ready.Size = New System.Drawing.Size(200, 80)
        Me.Ready.TabIndex = 23
        Me.Ready.Text = ""
        Me.Ready.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'CountDown
        '
        Me.CountDown.Font = New System.Drawing.Font("Microsoft Sans Serif", 36!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CountDown.Location = New System.Drawing.Point(250, 200)
        Me.CountDown.Name = "CountDown"
        Me.CountDown.Size = New System.Drawing.Size(100, 80)
        Me.CountDown.TabIndex = 24
        Me.CountDown.Text = ""
        Me.CountDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Speech
        '
        Me.Speech.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Speech.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Speech.Font = New System.Drawing.Font("Microsoft Sans Serif", 9.0!)
        Me.Speech.Location = New System.Drawing.Point(645, 345)
        Me.Speech.Name = "Speech"
        Me.Speech.Size = New System.Drawing.Size(140, 51)
        Me.Speech.TabIndex = 25
        Me.Speech.TabStop = False
        Me.Speech.UseVisualStyleBackColor = False
        Me.Speech.Visible = False
        '
        'Panel_Progress
        '
        Me.Panel_Progress.Controls.Add(Me.B1)
        Me.Panel_Progress.Controls.Add(Me.B2)
        Me.Panel_Progress.Controls.Add(Me.B3)
        Me.Panel_Progress.Controls.Add(Me.B4)
        Me.Panel_Progress.Controls.Add(Me.B5)
        Me.Panel_Progress.Controls.Add(Me.B6)
        Me.Panel_Progress.Controls.Add(Me.B7)
        Me.Panel_Progress.Controls.Add(Me.B8)
        Me.Panel_Progress.Controls.Add(Me.B9)
        Me.Panel_Progress.Controls.Add(Me.B10)
        Me.Panel_Progress.Controls.Add(Me.B11)
        Me.Panel_Progress.Controls.Add(Me.B12)
        Me.Panel_Progress.Controls.Add(Me.B13)
        Me.Panel_Progress.Controls.Add(Me.B14)
        Me.Panel_Progress.Controls.Add(Me.B15)
        Me.Panel_Progress.Controls.Add(Me.B16)
        Me.Panel_Progress.Controls.Add(Me.B17)
        Me.Panel_Progress.Controls.Add(Me.B18)
        Me.Panel_Progress.Controls.Add(Me.B19)
        Me.Panel_Progress.Controls.Add(Me.B20)
        Me.Panel_Progress.Controls.Add(Me.B21)
        Me.Panel_Progress.Controls.Add(Me.B22)
        Me.Panel_Progress.Controls.Add(Me.B23)
        Me.Panel_Progress.Controls.Add(Me.B24)
        Me.Panel_Progress.Controls.Add(Me.B25)
        Me.Panel_Progress.Controls.Add(Me.B26)
        Me.Panel_Progress.Controls.Add(Me.B27)
        Me.Panel_Progress.Controls.Add(Me.B28)
        Me.Panel_Progress.Location = New System.Drawing.Point(150, 300)
        Me.Panel_Progress.Name = "Panel_Progress"
        Me.Panel_Progress.Size = New System.Drawing.Size(340, 20)
        Me.Panel_Progress.TabIndex = 26
        Me.Panel_Progress.Visible = False
        '
        'B1
        '
        Me.B1.Enabled = False
        Me.B1.FlatAppearance.BorderSize = 0
        Me.B1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B1.Location = New System.Drawing.Point(4, 2)
        Me.B1.Name = "B1"
        Me.B1.Size = New System.Drawing.Size(10, 16)
        Me.B1.TabIndex = 27
        Me.B1.TabStop = False
        Me.B1.UseVisualStyleBackColor = False
        Me.B1.Visible = False
        '
        'B2
        '
        Me.B2.Enabled = False
        Me.B2.FlatAppearance.BorderSize = 0
        Me.B2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B2.Location = New System.Drawing.Point(16, 2)
        Me.B2.Name = "B2"
        Me.B2.Size = New System.Drawing.Size(10, 16)
        Me.B2.TabIndex = 28
        Me.B2.TabStop = False
        Me.B2.UseVisualStyleBackColor = False
        Me.B2.Visible = False
        '
        'B3
        '
        Me.B3.Enabled = False
        Me.B3.FlatAppearance.BorderSize = 0
        Me.B3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B3.Location = New System.Drawing.Point(28, 2)
        Me.B3.Name = "B3"
        Me.B3.Size = New System.Drawing.Size(10, 16)
        Me.B3.TabIndex = 29
        Me.B3.TabStop = False
        Me.B3.UseVisualStyleBackColor = False
        Me.B3.Visible = False
        '
        'B4
        '
        Me.B4.Enabled = False
        Me.B4.FlatAppearance.BorderSize = 0
        Me.B4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B4.Location = New System.Drawing.Point(40, 2)
        Me.B4.Name = "B4"
        Me.B4.Size = New System.Drawing.Size(10, 16)
        Me.B4.TabIndex = 30
        Me.B4.TabStop = False
        Me.B4.UseVisualStyleBackColor = False
        Me.B4.Visible = False
        '
        'B5
        '
        Me.B5.Enabled = False
        Me.B5.FlatAppearance.BorderSize = 0
        Me.B5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B5.Location = New System.Drawing.Point(52, 2)
        Me.B5.Name = "B5"
        Me.B5.Size = New System.Drawing.Size(10, 16)
        Me.B5.TabIndex = 31
        Me.B5.TabStop = False
        Me.B5.UseVisualStyleBackColor = False
        Me.B5.Visible = False
        '
        'B6
        '
        Me.B6.Enabled = False
        Me.B6.FlatAppearance.BorderSize = 0
        Me.B6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B6.Location = New System.Drawing.Point(64, 2)
        Me.B6.Name = "B6"
        Me.B6.Size = New System.Drawing.Size(10, 16)
        Me.B6.TabIndex = 32
        Me.B6.TabStop = False
        Me.B6.UseVisualStyleBackColor = False
        Me.B6.Visible = False
        '
        'B7
        '
        Me.B7.Enabled = False
        Me.B7.FlatAppearance.BorderSize = 0
        Me.B7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B7.Location = New System.Drawing.Point(76, 2)
        Me.B7.Name = "B7"
        Me.B7.Size = New System.Drawing.Size(10, 16)
        Me.B7.TabIndex = 33
        Me.B7.TabStop = False
        Me.B7.UseVisualStyleBackColor = False
        Me.B7.Visible = False
        '
        'B8
        '
        Me.B8.Enabled = False
        Me.B8.FlatAppearance.BorderSize = 0
        Me.B8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B8.Location = New System.Drawing.Point(88, 2)
        Me.B8.Name = "B8"
        Me.B8.Size = New System.Drawing.Size(10, 16)
        Me.B8.TabIndex = 34
        Me.B8.TabStop = False
        Me.B8.UseVisualStyleBackColor = False
        Me.B8.Visible = False
        '
        'B9
        '
        Me.B9.Enabled = False
        Me.B9.FlatAppearance.BorderSize = 0
        Me.B9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B9.Location = New System.Drawing.Point(100, 2)
        Me.B9.Name = "B9"
        Me.B9.Size = New System.Drawing.Size(10, 16)
        Me.B9.TabIndex = 35
        Me.B9.TabStop = False
        Me.B9.UseVisualStyleBackColor = False
        Me.B9.Visible = False
        '
        'B10
        '
        Me.B10.Enabled = False
        Me.B10.FlatAppearance.BorderSize = 0
        Me.B10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B10.Location = New System.Drawing.Point(112, 2)
        Me.B10.Name = "B10"
        Me.B10.Size = New System.Drawing.Size(10, 16)
        Me.B10.TabIndex = 36
        Me.B10.TabStop = False
        Me.B10.UseVisualStyleBackColor = False
        Me.B10.Visible = False
        '
        'B11
        '
        Me.B11.Enabled = False
        Me.B11.FlatAppearance.BorderSize = 0
        Me.B11.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B11.Location = New System.Drawing.Point(124, 2)
        Me.B11.Name = "B11"
        Me.B11.Size = New System.Drawing.Size(10, 16)
        Me.B11.TabIndex = 37
        Me.B11.TabStop = False
        Me.B11.UseVisualStyleBackColor = False
        Me.B11.Visible = False
        '
        'B12
        '
        Me.B12.Enabled = False
        Me.B12.FlatAppearance.BorderSize = 0
        Me.B12.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B12.Location = New System.Drawing.Point(136, 2)
        Me.B12.Name = "B12"
        Me.B12.Size = New System.Drawing.Size(10, 16)
        Me.B12.TabIndex = 38
        Me.B12.TabStop = False
        Me.B12.UseVisualStyleBackColor = False
        Me.B12.Visible = False
        '
        'B13
        '
        Me.B13.Enabled = False
        Me.B13.FlatAppearance.BorderSize = 0
        Me.B13.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B13.Location = New System.Drawing.Point(148, 2)
        Me.B13.Name = "B13"
        Me.B13.Size = New System.Drawing.Size(10, 16)
        Me.B13.TabIndex = 39
        Me.B13.TabStop = False
        Me.B13.UseVisualStyleBackColor = False
        Me.B13.Visible = False
        '
        'B14
        '
        Me.B14.Enabled = False
        Me.B14.FlatAppearance.BorderSize = 0
        Me.B14.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B14.Location = New System.Drawing.Point(160, 2)
        Me.B14.Name = "B14"
        Me.B14.Size = New System.Drawing.Size(10, 16)
        Me.B14.TabIndex = 40
        Me.B14.TabStop = False
        Me.B14.UseVisualStyleBackColor = False
        Me.B14.Visible = False
        '
        'B15
        '
        Me.B15.Enabled = False
        Me.B15.FlatAppearance.BorderSize = 0
        Me.B15.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B15.Location = New System.Drawing.Point(172, 2)
        Me.B15.Name = "B15"
        Me.B15.Size = New System.Drawing.Size(10, 16)
        Me.B15.TabIndex = 41
        Me.B15.TabStop = False
        Me.B15.UseVisualStyleBackColor = False
        Me.B15.Visible = False
        '
        'B16
        '
        Me.B16.Enabled = False
        Me.B16.FlatAppearance.BorderSize = 0
        Me.B16.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B16.Location = New System.Drawing.Point(184, 2)
        Me.B16.Name = "B16"
        Me.B16.Size = New System.Drawing.Size(10, 16)
        Me.B16.TabIndex = 42
        Me.B16.TabStop = False
        Me.B16.UseVisualStyleBackColor = False
        Me.B16.Visible = False
        '
        'B17
        '
        Me.B17.Enabled = False
        Me.B17.FlatAppearance.BorderSize = 0
        Me.B17.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B17.Location = New System.Drawing.Point(196, 2)
        Me.B17.Name = "B17"
        Me.B17.Size = New System.Drawing.Size(10, 16)
        Me.B17.TabIndex = 43
        Me.B17.TabStop = False
        Me.B17.UseVisualStyleBackColor = False
        Me.B17.Visible = False
        '
        'B18
        '
        Me.B18.Enabled = False
        Me.B18.FlatAppearance.BorderSize = 0
        Me.B18.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B18.Location = New System.Drawing.Point(208, 2)
        Me.B18.Name = "B18"
        Me.B18.Size = New System.Drawing.Size(10, 16)
        Me.B18.TabIndex = 44
        Me.B18.TabStop = False
        Me.B18.UseVisualStyleBackColor = False
        Me.B18.Visible = False
        '
        'B19
        '
        Me.B19.Enabled = False
        Me.B19.FlatAppearance.BorderSize = 0
        Me.B19.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B19.Location = New System.Drawing.Point(220, 2)
        Me.B19.Name = "B19"
        Me.B19.Size = New System.Drawing.Size(10, 16)
        Me.B19.TabIndex = 45
        Me.B19.TabStop = False
        Me.B19.UseVisualStyleBackColor = False
        Me.B19.Visible = False
        '
        'B20
        '
        Me.B20.Enabled = False
        Me.B20.FlatAppearance.BorderSize = 0
        Me.B20.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B20.Location = New System.Drawing.Point(232, 2)
        Me.B20.Name = "B20"
        Me.B20.Size = New System.Drawing.Size(10, 16)
        Me.B20.TabIndex = 46
        Me.B20.TabStop = False
        Me.B20.UseVisualStyleBackColor = False
        Me.B20.Visible = False
        '
        'B21
        '
        Me.B21.Enabled = False
        Me.B21.FlatAppearance.BorderSize = 0
        Me.B21.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B21.Location = New System.Drawing.Point(244, 2)
        Me.B21.Name = "B21"
        Me.B21.Size = New System.Drawing.Size(10, 16)
        Me.B21.TabIndex = 47
        Me.B21.TabStop = False
        Me.B21.UseVisualStyleBackColor = False
        Me.B21.Visible = False
        '
        'B22
        '
        Me.B22.Enabled = False
        Me.B22.FlatAppearance.BorderSize = 0
        Me.B22.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B22.Location = New System.Drawing.Point(256, 2)
        Me.B22.Name = "B22"
        Me.B22.Size = New System.Drawing.Size(10, 16)
        Me.B22.TabIndex = 48
        Me.B22.TabStop = False
        Me.B22.UseVisualStyleBackColor = False
        Me.B22.Visible = False
        '
        'B23
        '
        Me.B23.Enabled = False
        Me.B23.FlatAppearance.BorderSize = 0
        Me.B23.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B23.Location = New System.Drawing.Point(268, 2)
        Me.B23.Name = "B23"
        Me.B23.Size = New System.Drawing.Size(10, 16)
        Me.B23.TabIndex = 49
        Me.B23.TabStop = False
        Me.B23.UseVisualStyleBackColor = False
        Me.B23.Visible = False
        '
        'B24
        '
        Me.B24.Enabled = False
        Me.B24.FlatAppearance.BorderSize = 0
        Me.B24.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B24.Location = New System.Drawing.Point(280, 2)
        Me.B24.Name = "B24"
        Me.B24.Size = New System.Drawing.Size(10, 16)
        Me.B24.TabIndex = 50
        Me.B24.TabStop = False
        Me.B24.UseVisualStyleBackColor = False
        Me.B24.Visible = False
        '
        'B25
        '
        Me.B25.Enabled = False
        Me.B25.FlatAppearance.BorderSize = 0
        Me.B25.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B25.Location = New System.Drawing.Point(292, 2)
        Me.B25.Name = "B25"
        Me.B25.Size = New System.Drawing.Size(10, 16)
        Me.B25.TabIndex = 51
        Me.B25.TabStop = False
        Me.B25.UseVisualStyleBackColor = False
        Me.B25.Visible = False
        '
        'B26
        '
        Me.B26.Enabled = False
        Me.B26.FlatAppearance.BorderSize = 0
        Me.B26.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B26.Location = New System.Drawing.Point(304, 2)
        Me.B26.Name = "B26"
        Me.B26.Size = New System.Drawing.Size(10, 16)
        Me.B26.TabIndex = 52
        Me.B26.TabStop = False
        Me.B26.UseVisualStyleBackColor = False
        Me.B26.Visible = False
        '
        'B27
        '
        Me.B27.Enabled = False
        Me.B27.FlatAppearance.BorderSize = 0
        Me.B27.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B27.Location = New System.Drawing.Point(316, 2)
        Me.B27.Name = "B27"
        Me.B27.Size = New System.Drawing.Size(10, 16)
        Me.B27.TabIndex = 53
        Me.B27.TabStop = False
        Me.B27.UseVisualStyleBackColor = False
        Me.B27.Visible = False
        '
        'B28
        '
        Me.B28.Enabled = False
        Me.B28.FlatAppearance.BorderSize = 0
        Me.B28.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.B28.Location = New System.Drawing.Point(328, 2)
        Me.B28.Name = "B28"
        Me.B28.Size = New System.Drawing.Size(10, 16)
        Me.B28.TabIndex = 54
        Me.B28.TabStop = False
        Me.B28.UseVisualStyleBackColor = False
        Me.B28.Visible = False
        '
        'block1
        '
        Me.block1.Enabled = False
        Me.block1.FlatAppearance.BorderSize = 0
        Me.block1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block1.Location = New System.Drawing.Point(300, 440)
        Me.block1.Name = "block1"
        Me.block1.Size = New System.Drawing.Size(20, 20)
        Me.block1.TabIndex = 55
        Me.block1.TabStop = False
        Me.block1.UseVisualStyleBackColor = False
        Me.block1.Visible = False
        '
        'block2
        '
        Me.block2.Enabled = False
        Me.block2.FlatAppearance.BorderSize = 0
        Me.block2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block2.Location = New System.Drawing.Point(322, 440)
        Me.block2.Name = "block2"
        Me.block2.Size = New System.Drawing.Size(20, 20)
        Me.block2.TabIndex = 56
        Me.block2.TabStop = False
        Me.block2.UseVisualStyleBackColor = False
        Me.block2.Visible = False
        '
        'block3
        '
        Me.block3.Enabled = False
        Me.block3.FlatAppearance.BorderSize = 0
        Me.block3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block3.Location = New System.Drawing.Point(344, 440)
        Me.block3.Name = "block3"
        Me.block3.Size = New System.Drawing.Size(20, 20)
        Me.block3.TabIndex = 57
        Me.block3.TabStop = False
        Me.block3.UseVisualStyleBackColor = False
        Me.block3.Visible = False
        '
        'block4
        '
        Me.block4.Enabled = False
        Me.block4.FlatAppearance.BorderSize = 0
        Me.block4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block4.Location = New System.Drawing.Point(366, 440)
        Me.block4.Name = "block4"
        Me.block4.Size = New System.Drawing.Size(20, 20)
        Me.block4.TabIndex = 58
        Me.block4.TabStop = False
        Me.block4.UseVisualStyleBackColor = False
        Me.block4.Visible = False
        '
        'block5
        '
        Me.block5.Enabled = False
        Me.block5.FlatAppearance.BorderSize = 0
        Me.block5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block5.Location = New System.Drawing.Point(388, 440)
        Me.block5.Name = "block5"
        Me.block5.Size = New System.Drawing.Size(20, 20)
        Me.block5.TabIndex = 59
        Me.block5.TabStop = False
        Me.block5.UseVisualStyleBackColor = False
        Me.block5.Visible = False
        '
        'block6
        '
        Me.block6.Enabled = False
        Me.block6.FlatAppearance.BorderSize = 0
        Me.block6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block6.Location = New System.Drawing.Point(410, 440)
        Me.block6.Name = "block6"
        Me.block6.Size = New System.Drawing.Size(20, 20)
        Me.block6.TabIndex = 60
        Me.block6.TabStop = False
        Me.block6.UseVisualStyleBackColor = False
        Me.block6.Visible = False
        '
        'block7
        '
        Me.block7.Enabled = False
        Me.block7.FlatAppearance.BorderSize = 0
        Me.block7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block7.Location = New System.Drawing.Point(432, 440)
        Me.block7.Name = "block7"
        Me.block7.Size = New System.Drawing.Size(20, 20)
        Me.block7.TabIndex = 61
        Me.block7.TabStop = False
        Me.block7.UseVisualStyleBackColor = False
        Me.block7.Visible = False
        '
        'block8
        '
        Me.block8.Enabled = False
        Me.block8.FlatAppearance.BorderSize = 0
        Me.block8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block8.Location = New System.Drawing.Point(454, 440)
        Me.block8.Name = "block8"
        Me.block8.Size = New System.Drawing.Size(20, 20)
        Me.block8.TabIndex = 62
        Me.block8.TabStop = False
        Me.block8.UseVisualStyleBackColor = False
        Me.block8.Visible = False
        '
        'block9
        '
        Me.block9.Enabled = False
        Me.block9.FlatAppearance.BorderSize = 0
        Me.block9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block9.Location = New System.Drawing.Point(476, 440)
        Me.block9.Name = "block9"
        Me.block9.Size = New System.Drawing.Size(20, 20)
        Me.block9.TabIndex = 63
        Me.block9.TabStop = False
        Me.block9.UseVisualStyleBackColor = False
        Me.block9.Visible = False
        '
        'block10
        '
        Me.block10.Enabled = False
        Me.block10.FlatAppearance.BorderSize = 0
        Me.block10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block10.Location = New System.Drawing.Point(498, 440)
        Me.block10.Name = "block10"
        Me.block10.Size = New System.Drawing.Size(20, 20)
        Me.block10.TabIndex = 64
        Me.block10.TabStop = False
        Me.block10.UseVisualStyleBackColor = False
        Me.block10.Visible = False
        '
        'Panel_Player
        '
        Me.Panel_Player.Controls.Add(Me.SoundPlayer)
        Me.Panel_Player.Controls.Add(Me.Recording_Instructions)
        Me.Panel_Player.Controls.Add(Me.Button_Next)
        Me.Panel_Player.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Player.Location = New System.Drawing.Point(180, 200)
        Me.Panel_Player.Name = "Panel_Player"
        Me.Panel_Player.Size = New System.Drawing.Size(280, 150)
        Me.Panel_Player.TabIndex = 65
        Me.Panel_Player.Visible = False
        '
        'SoundPlayer
        '
        Me.SoundPlayer.Enabled = True
        Me.SoundPlayer.Location = New System.Drawing.Point(25, 15)
        Me.SoundPlayer.Name = "SoundPlayer"
        Me.SoundPlayer.Size = New System.Drawing.Size(229, 45)
        Me.SoundPlayer.TabIndex = 66
        '
        'Recording_Instructions
        '
        Me.Recording_Instructions.AutoSize = True
        Me.Recording_Instructions.Location = New System.Drawing.Point(10, 68)
        Me.Recording_Instructions.MaximumSize = New System.Drawing.Size(260, 0)
        Me.Recording_Instructions.Name = "Recording_Instructions"
        Me.Recording_Instructions.Size = New System.Drawing.Size(100, 16)
        Me.Recording_Instructions.TabIndex = 67
        Me.Recording_Instructions.Text = ""
        '
        'Button_Next
        '
        Me.Button_Next.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Next.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Next.Location = New System.Drawing.Point(90, 108)
        Me.Button_Next.Name = "Button_Next"
        Me.Button_Next.Size = New System.Drawing.Size(100, 30)
        Me.Button_Next.TabIndex = 68
        Me.Button_Next.Text = "Next"
        Me.Button_Next.UseVisualStyleBackColor = False
        '
        'Button_PlayerShadow
        '
        Me.Button_PlayerShadow.BackColor = System.Drawing.Color.DimGray
        Me.Button_PlayerShadow.Enabled = False
        Me.Button_PlayerShadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_PlayerShadow.Location = New System.Drawing.Point(186, 206)
        Me.Button_PlayerShadow.Name = "Button_PlayerShadow"
        Me.Button_PlayerShadow.Size = New System.Drawing.Size(280, 150)
        Me.Button_PlayerShadow.TabIndex = 69
        Me.Button_PlayerShadow.TabStop = False
        Me.Button_PlayerShadow.UseVisualStyleBackColor = False
        Me.Button_PlayerShadow.Visible = False
        '
        'Marker
        '
        Me.Marker.BackColor = System.Drawing.Color.Red
        Me.Marker.Enabled = False
        Me.Marker.FlatAppearance.BorderSize = 0
        Me.Marker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Marker.Location = New System.Drawing.Point(70, 586)
        Me.Marker.Name = "Marker"
        Me.Marker.Size = New System.Drawing.Size(2, 61)
        Me.Marker.TabIndex = 70
        Me.Marker.TabStop = False
        Me.Marker.UseVisualStyleBackColor = False
        Me.Marker.Visible = False
        '
        'Button_ChangePos
        '
        Me.Button_ChangePos.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_ChangePos.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ChangePos.Location = New System.Drawing.Point(40, 649)
        Me.Button_ChangePos.Name = "Button_ChangePos"
        Me.Button_ChangePos.Size = New System.Drawing.Size(60, 30)
        Me.Button_ChangePos.TabIndex = 71
        Me.Button_ChangePos.TabStop = False
        Me.Button_ChangePos.Text = "^"
        Me.Button_ChangePos.UseVisualStyleBackColor = False
        '
        'StartMarker
        '
        Me.StartMarker.BackColor = System.Drawing.Color.Blue
        Me.StartMarker.Enabled = False
        Me.StartMarker.FlatAppearance.BorderSize = 0
        Me.StartMarker.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.StartMarker.Location = New System.Drawing.Point(60, 586)
        Me.StartMarker.Name = "StartMarker"
        Me.StartMarker.Size = New System.Drawing.Size(2, 61)
        Me.StartMarker.TabIndex = 72
        Me.StartMarker.TabStop = False
        Me.StartMarker.UseVisualStyleBackColor = False
        Me.StartMarker.Visible = False
        '
        'ShadeLeft
        '
        Me.ShadeLeft.BackColor = System.Drawing.Color.Gray
        Me.ShadeLeft.Enabled = False
        Me.ShadeLeft.FlatAppearance.BorderSize = 0
        Me.ShadeLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ShadeLeft.Location = New System.Drawing.Point(70, 586)
        Me.ShadeLeft.Name = "ShadeLeft"
        Me.ShadeLeft.Size = New System.Drawing.Size(0, 61)
        Me.ShadeLeft.TabIndex = 73
        Me.ShadeLeft.TabStop = False
        Me.ShadeLeft.UseVisualStyleBackColor = False
        Me.ShadeLeft.Visible = False
        '
        'ShadeRight
        '
        Me.ShadeRight.BackColor = System.Drawing.Color.Gray
        Me.ShadeRight.Enabled = False
        Me.ShadeRight.FlatAppearance.BorderSize = 0
        Me.ShadeRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ShadeRight.Location = New System.Drawing.Point(737, 586)
        Me.ShadeRight.Name = "ShadeRight"
        Me.ShadeRight.Size = New System.Drawing.Size(0, 61)
        Me.ShadeRight.TabIndex = 74
        Me.ShadeRight.TabStop = False
        Me.ShadeRight.UseVisualStyleBackColor = False
        Me.ShadeRight.Visible = False
        '
        'Object_Base
        '
        Me.Object_Base.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Object_Base.FlatAppearance.BorderSize = 0
        Me.Object_Base.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Object_Base.Location = New System.Drawing.Point(65, 586)
        Me.Object_Base.Name = "Object_Base"
        Me.Object_Base.Size = New System.Drawing.Size(675, 61)
        Me.Object_Base.TabIndex = 75
        Me.Object_Base.TabStop = False
        Me.Object_Base.UseVisualStyleBackColor = False
        Me.Object_Base.Visible = False
        '
        'Button_Mask
        '
        Me.Button_Mask.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Mask.Enabled = False
        Me.Button_Mask.FlatAppearance.BorderSize = 0
        Me.Button_Mask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Mask.Location = New System.Drawing.Point(35, 649)
        Me.Button_Mask.Name = "Button_Mask"
        Me.Button_Mask.Size = New System.Drawing.Size(705, 40)
        Me.Button_Mask.TabIndex = 76
        Me.Button_Mask.TabStop = False
        Me.Button_Mask.UseVisualStyleBackColor = False
        Me.Button_Mask.Visible = False
        '
        'QuarterTime
        '
        Me.QuarterTime.AutoSize = True
        Me.QuarterTime.Location = New System.Drawing.Point(234, 568)
        Me.QuarterTime.Name = "QuarterTime"
        Me.QuarterTime.Size = New System.Drawing.Size(28, 13)
        Me.QuarterTime.TabIndex = 77
        Me.QuarterTime.Text = "0:00"
        '
        'HalfTime
        '
        Me.HalfTime.AutoSize = True
        Me.HalfTime.Location = New System.Drawing.Point(398, 568)
        Me.HalfTime.Name = "HalfTime"
        Me.HalfTime.Size = New System.Drawing.Size(28, 13)
        Me.HalfTime.TabIndex = 78
        Me.HalfTime.Text = "0:00"
        '
        'ThreeQuarterTime
        '
        Me.ThreeQuarterTime.AutoSize = True
        Me.ThreeQuarterTime.Location = New System.Drawing.Point(563, 568)
        Me.ThreeQuarterTime.Name = "ThreeQuarterTime"
        Me.ThreeQuarterTime.Size = New System.Drawing.Size(28, 13)
        Me.ThreeQuarterTime.TabIndex = 79
        Me.ThreeQuarterTime.Text = "0:00"
        '
        'FullTime
        '
        Me.FullTime.AutoSize = True
        Me.FullTime.Location = New System.Drawing.Point(727, 568)
        Me.FullTime.Name = "FullTime"
        Me.FullTime.Size = New System.Drawing.Size(28, 13)
        Me.FullTime.TabIndex = 80
        Me.FullTime.Text = "0:00"
        '
        'Label_Seconds
        '
        Me.Label_Seconds.AutoSize = True
        Me.Label_Seconds.Location = New System.Drawing.Point(745, 610)
        Me.Label_Seconds.Name = "Label_Seconds"
        Me.Label_Seconds.Size = New System.Drawing.Size(50, 13)
        Me.Label_Seconds.TabIndex = 81
        Me.Label_Seconds.Text = "seconds"
        '
        'Button_GoStart
        '
        Me.Button_GoStart.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_GoStart.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_GoStart.Location = New System.Drawing.Point(70, 690)
        Me.Button_GoStart.Name = "Button_GoStart"
        Me.Button_GoStart.Size = New System.Drawing.Size(60, 30)
        Me.Button_GoStart.TabIndex = 82
        Me.Button_GoStart.Text = "|<"
        Me.Button_GoStart.UseVisualStyleBackColor = False
        '
        'Button_Play
        '
        Me.Button_Play.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Play.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Play.Location = New System.Drawing.Point(140, 690)
        Me.Button_Play.Name = "Button_Play"
        Me.Button_Play.Size = New System.Drawing.Size(60, 30)
        Me.Button_Play.TabIndex = 83
        Me.Button_Play.Text = ">"
        Me.Button_Play.UseVisualStyleBackColor = False
        '
        'Button_Pause
        '
        Me.Button_Pause.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Pause.Enabled = False
        Me.Button_Pause.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Pause.Location = New System.Drawing.Point(210, 690)
        Me.Button_Pause.Name = "Button_Pause"
        Me.Button_Pause.Size = New System.Drawing.Size(60, 30)
        Me.Button_Pause.TabIndex = 84
        Me.Button_Pause.Text = "||"
        Me.Button_Pause.UseVisualStyleBackColor = False
        '
        'Button_GoEnd
        '
        Me.Button_GoEnd.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_GoEnd.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_GoEnd.Location = New System.Drawing.Point(280, 690)
        Me.Button_GoEnd.Name = "Button_GoEnd"
        Me.Button_GoEnd.Size = New System.Drawing.Size(60, 30)
        Me.Button_GoEnd.TabIndex = 85
        Me.Button_GoEnd.Text = ">|"
        Me.Button_GoEnd.UseVisualStyleBackColor = False
        '
        'Button_Start1
        '
        Me.Button_Start1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Start1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Start1.Image = My.Resources.Resources.start1
        Me.Button_Start1.Location = New System.Drawing.Point(360, 684)
        Me.Button_Start1.Name = "Button_Start1"
        Me.Button_Start1.Size = New System.Drawing.Size(40, 40)
        Me.Button_Start1.TabIndex = 86
        Me.Button_Start1.TabStop = False
        Me.Button_Start1.UseVisualStyleBackColor = False
        Me.Button_Start1.Visible = False
        '
        'Button_Start2
        '
        Me.Button_Start2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Start2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Start2.Image = My.Resources.Resources.start1
        Me.Button_Start2.Location = New System.Drawing.Point(410, 684)
        Me.Button_Start2.Name = "Button_Start2"
        Me.Button_Start2.Size = New System.Drawing.Size(40, 40)
        Me.Button_Start2.TabIndex = 87
        Me.Button_Start2.TabStop = False
        Me.Button_Start2.UseVisualStyleBackColor = False
        Me.Button_Start2.Visible = False
        '
        'Button_Replay
        '
        Me.Button_Replay.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Replay.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Replay.Location = New System.Drawing.Point(470, 690)
        Me.Button_Replay.Name = "Button_Replay"
        Me.Button_Replay.Size = New System.Drawing.Size(100, 30)
        Me.Button_Replay.TabIndex = 88
        Me.Button_Replay.Text = "Replay"
        Me.Button_Replay.UseVisualStyleBackColor = False
        Me.Button_Replay.Visible = False
        '
        'Button_Back3
        '
        Me.Button_Back3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Back3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Back3.Location = New System.Drawing.Point(830, 690)
        Me.Button_Back3.Name = "Button_Back3"
        Me.Button_Back3.Size = New System.Drawing.Size(150, 30)
        Me.Button_Back3.TabIndex = 89
        Me.Button_Back3.Text = "Cancel"
        Me.Button_Back3.UseVisualStyleBackColor = False
        Me.Button_Back3.Visible = False
        '
        'Label_WritingTime
        '
        Me.Label_WritingTime.AutoSize = True
        Me.Label_WritingTime.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WritingTime.Location = New System.Drawing.Point(420, 510)
        Me.Label_WritingTime.Name = "Label_WritingTime"
        Me.Label_WritingTime.Size = New System.Drawing.Size(100, 20)
        Me.Label_WritingTime.TabIndex = 90
        Me.Label_WritingTime.Text = ""
        Me.Label_WritingTime.Visible = False
        '
        'Writing_Counter
        '
        Me.Writing_Counter.AutoSize = True
        Me.Writing_Counter.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Writing_Counter.Location = New System.Drawing.Point(520, 510)
        Me.Writing_Counter.Name = "Writing_Counter"
        Me.Writing_Counter.Size = New System.Drawing.Size(40, 20)
        Me.Writing_Counter.TabIndex = 91
        Me.Writing_Counter.Text = ""
        Me.Writing_Counter.Visible = False
        '
        'Label_WritingTimeSeconds
        '
        Me.Label_WritingTimeSeconds.AutoSize = True
        Me.Label_WritingTimeSeconds.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_WritingTimeSeconds.Location = New System.Drawing.Point(620, 510)
        Me.Label_WritingTimeSeconds.Name = "Label_WritingTimeSeconds"
        Me.Label_WritingTimeSeconds.Size = New System.Drawing.Size(60, 20)
        Me.Label_WritingTimeSeconds.TabIndex = 92
        Me.Label_WritingTimeSeconds.Text = ""
        Me.Label_WritingTimeSeconds.Visible = False
        '
        'LightOn
        '
        Me.LightOn.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.LightOn.Enabled = False
        Me.LightOn.FlatAppearance.BorderSize = 0
        Me.LightOn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LightOn.Location = New System.Drawing.Point(660, 120)
        Me.LightOn.Name = "LightOn"
        Me.LightOn.Size = New System.Drawing.Size(48, 48)
        Me.LightOn.TabIndex = 93
        Me.LightOn.TabStop = False
        Me.LightOn.UseVisualStyleBackColor = False
        Me.LightOn.Visible = False
        '
        'LightOff
        '
        Me.LightOff.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.LightOff.Enabled = False
        Me.LightOff.FlatAppearance.BorderSize = 0
        Me.LightOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LightOff.Location = New System.Drawing.Point(660, 120)
        Me.LightOff.Name = "LightOff"
        Me.LightOff.Size = New System.Drawing.Size(48, 48)
        Me.LightOff.TabIndex = 94
        Me.LightOff.TabStop = False
        Me.LightOff.UseVisualStyleBackColor = False
        Me.LightOff.Visible = False
        '
        'Button_StopRecord
        '
        Me.Button_StopRecord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_StopRecord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_StopRecord.Image = My.Resources.Resources.STOPICON
        Me.Button_StopRecord.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_StopRecord.Location = New System.Drawing.Point(720, 120)
        Me.Button_StopRecord.Name = "Button_StopRecord"
        Me.Button_StopRecord.Size = New System.Drawing.Size(130, 36)
        Me.Button_StopRecord.TabIndex = 95
        Me.Button_StopRecord.Text = "Stop"
        Me.Button_StopRecord.UseVisualStyleBackColor = False
        Me.Button_StopRecord.Visible = False
        '
        'Button_PauseRecord
        '
        Me.Button_PauseRecord.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_PauseRecord.Enabled = False
        Me.Button_PauseRecord.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_PauseRecord.Location = New System.Drawing.Point(720, 162)
        Me.Button_PauseRecord.Name = "Button_PauseRecord"
        Me.Button_PauseRecord.Size = New System.Drawing.Size(130, 36)
        Me.Button_PauseRecord.TabIndex = 96
        Me.Button_PauseRecord.Text = "Pause"
        Me.Button_PauseRecord.UseVisualStyleBackColor = False
        Me.Button_PauseRecord.Visible = False
        '
        'Button_Hide
        '
        Me.Button_Hide.BackColor = System.Drawing.Color.Transparent
        Me.Button_Hide.FlatAppearance.BorderSize = 0
        Me.Button_Hide.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Hide.Font = New System.Drawing.Font("Times New Roman", 14.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Hide.Location = New System.Drawing.Point(13, 40)
        Me.Button_Hide.Name = "Button_Hide"
        Me.Button_Hide.Size = New System.Drawing.Size(600, 420)
        Me.Button_Hide.TabIndex = 97
        Me.Button_Hide.TabStop = False
        Me.Button_Hide.UseVisualStyleBackColor = False
        Me.Button_Hide.Visible = False
        '
        'Button_CoverLeft
        '
        Me.Button_CoverLeft.FlatAppearance.BorderSize = 0
        Me.Button_CoverLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CoverLeft.Location = New System.Drawing.Point(0, 560)
        Me.Button_CoverLeft.Name = "Button_CoverLeft"
        Me.Button_CoverLeft.Size = New System.Drawing.Size(60, 120)
        Me.Button_CoverLeft.TabIndex = 98
        Me.Button_CoverLeft.TabStop = False
        Me.Button_CoverLeft.UseVisualStyleBackColor = False
        Me.Button_CoverLeft.Visible = False
        '
        'Button_CoverRight
        '
        Me.Button_CoverRight.FlatAppearance.BorderSize = 0
        Me.Button_CoverRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CoverRight.Location = New System.Drawing.Point(745, 560)
        Me.Button_CoverRight.Name = "Button_CoverRight"
        Me.Button_CoverRight.Size = New System.Drawing.Size(80, 120)
        Me.Button_CoverRight.TabIndex = 99
        Me.Button_CoverRight.TabStop = False
        Me.Button_CoverRight.UseVisualStyleBackColor = False
        Me.Button_CoverRight.Visible = False
        '
        'Button_Bit
        '
        Me.Button_Bit.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Bit.Enabled = False
        Me.Button_Bit.FlatAppearance.BorderSize = 0
        Me.Button_Bit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Bit.Location = New System.Drawing.Point(745, 590)
        Me.Button_Bit.Name = "Button_Bit"
        Me.Button_Bit.Size = New System.Drawing.Size(30, 30)
        Me.Button_Bit.TabIndex = 100
        Me.Button_Bit.TabStop = False
        Me.Button_Bit.UseVisualStyleBackColor = False
        Me.Button_Bit.Visible = False
        '
        'Button_SmallBit
        '
        Me.Button_SmallBit.Enabled = False
        Me.Button_SmallBit.FlatAppearance.BorderSize = 0
        Me.Button_SmallBit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_SmallBit.Location = New System.Drawing.Point(745, 590)
        Me.Button_SmallBit.Name = "Button_SmallBit"
        Me.Button_SmallBit.Size = New System.Drawing.Size(12, 12)
        Me.Button_SmallBit.TabIndex = 101
        Me.Button_SmallBit.TabStop = False
        Me.Button_SmallBit.UseVisualStyleBackColor = False
        '
        'Label_Example
        '
        Me.Label_Example.AutoSize = True
        Me.Label_Example.BackColor = System.Drawing.Color.White
        Me.Label_Example.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_Example.Location = New System.Drawing.Point(640, 300)
        Me.Label_Example.Name = "Label_Example"
        Me.Label_Example.Padding = New System.Windows.Forms.Padding(3)
        Me.Label_Example.Size = New System.Drawing.Size(300, 16)
        Me.Label_Example.TabIndex = 102
        Me.Label_Example.Text = "Example: https://www.example.org/audio/lesson.mp3"
        Me.Label_Example.Visible = False
        '
        'ExShadow
        '
        Me.ExShadow.BackColor = System.Drawing.Color.DimGray
        Me.ExShadow.Enabled = False
        Me.ExShadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ExShadow.Location = New System.Drawing.Point(644, 304)
        Me.ExShadow.Name = "ExShadow"
        Me.ExShadow.Size = New System.Drawing.Size(300, 24)
        Me.ExShadow.TabIndex = 103
        Me.ExShadow.TabStop = False
        Me.ExShadow.UseVisualStyleBackColor = False
        Me.ExShadow.Visible = False
        '
        'Panel_YouTube
        '
        Me.Panel_YouTube.BackColor = System.Drawing.Color.White
        Me.Panel_YouTube.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_YouTube.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_YouTube.Location = New System.Drawing.Point(640, 300)
        Me.Panel_YouTube.Name = "Panel_YouTube"
        Me.Panel_YouTube.Size = New System.Drawing.Size(340, 150)
        Me.Panel_YouTube.TabIndex = 104
        Me.Panel_YouTube.Visible = False
        '
        'Panel_SetLength
        '
        Me.Panel_SetLength.Controls.Add(Me.Label_SetLength)
        Me.Panel_SetLength.Controls.Add(Me.Button_Minus10)
        Me.Panel_SetLength.Controls.Add(Me.Button_Minus1)
        Me.Panel_SetLength.Controls.Add(Me.Button_Minus0_5)
        Me.Panel_SetLength.Controls.Add(Me.Button_Plus0_5)
        Me.Panel_SetLength.Controls.Add(Me.Button_Plus1)
        Me.Panel_SetLength.Controls.Add(Me.Button_Plus10)
        Me.Panel_SetLength.Controls.Add(Me.Button_ConfirmLength)
        Me.Panel_SetLength.Controls.Add(Me.Button_Last3Seconds)
        Me.Panel_SetLength.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_SetLength.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_SetLength.Location = New System.Drawing.Point(640, 40)
        Me.Panel_SetLength.Name = "Panel_SetLength"
        Me.Panel_SetLength.Size = New System.Drawing.Size(340, 190)
        Me.Panel_SetLength.TabIndex = 105
        Me.Panel_SetLength.Visible = False
        '
        'Label_SetLength
        '
        Me.Label_SetLength.AutoSize = True
        Me.Label_SetLength.Font = New System.Drawing.Font("Times New Roman", 12!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_SetLength.Location = New System.Drawing.Point(10, 10)
        Me.Label_SetLength.MaximumSize = New System.Drawing.Size(320, 0)
        Me.Label_SetLength.Name = "Label_SetLength"
        Me.Label_SetLength.Size = New System.Drawing.Size(100, 20)
        Me.Label_SetLength.TabIndex = 106
        Me.Label_SetLength.Text = ""
        '
        'Button_Minus10
        '
        Me.Button_Minus10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Minus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Minus10.Location = New System.Drawing.Point(10, 70)
        Me.Button_Minus10.Name = "Button_Minus10"
        Me.Button_Minus10.Size = New System.Drawing.Size(50, 30)
        Me.Button_Minus10.TabIndex = 107
        Me.Button_Minus10.Text = "-10"
        Me.Button_Minus10.UseVisualStyleBackColor = False
        '
        'Button_Minus1
        '
        Me.Button_Minus1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Minus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Minus1.Location = New System.Drawing.Point(64, 70)
        Me.Button_Minus1.Name = "Button_Minus1"
        Me.Button_Minus1.Size = New System.Drawing.Size(50, 30)
        Me.Button_Minus1.TabIndex = 108
        Me.Button_Minus1.Text = "-1"
        Me.Button_Minus1.UseVisualStyleBackColor = False
        '
        'Button_Minus0_5
        '
        Me.Button_Minus0_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Minus0_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Minus0_5.Location = New System.Drawing.Point(118, 70)
        Me.Button_Minus0_5.Name = "Button_Minus0_5"
        Me.Button_Minus0_5.Size = New System.Drawing.Size(50, 30)
        Me.Button_Minus0_5.TabIndex = 109
        Me.Button_Minus0_5.Text = "-0.5"
        Me.Button_Minus0_5.UseVisualStyleBackColor = False
        '
        'Button_Plus0_5
        '
        Me.Button_Plus0_5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Plus0_5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Plus0_5.Location = New System.Drawing.Point(172, 70)
        Me.Button_Plus0_5.Name = "Button_Plus0_5"
        Me.Button_Plus0_5.Size = New System.Drawing.Size(50, 30)
        Me.Button_Plus0_5.TabIndex = 110
        Me.Button_Plus0_5.Text = "+0.5"
        Me.Button_Plus0_5.UseVisualStyleBackColor = False
        '
        'Button_Plus1
        '
        Me.Button_Plus1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Plus1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Plus1.Location = New System.Drawing.Point(226, 70)
        Me.Button_Plus1.Name = "Button_Plus1"
        Me.Button_Plus1.Size = New System.Drawing.Size(50, 30)
        Me.Button_Plus1.TabIndex = 111
        Me.Button_Plus1.Text = "+1"
        Me.Button_Plus1.UseVisualStyleBackColor = False
        '
        'Button_Plus10
        '
        Me.Button_Plus10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Plus10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Plus10.Location = New System.Drawing.Point(280, 70)
        Me.Button_Plus10.Name = "Button_Plus10"
        Me.Button_Plus10.Size = New System.Drawing.Size(50, 30)
        Me.Button_Plus10.TabIndex = 112
        Me.Button_Plus10.Text = "+10"
        Me.Button_Plus10.UseVisualStyleBackColor = False
        '
        'Button_ConfirmLength
        '
        Me.Button_ConfirmLength.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_ConfirmLength.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ConfirmLength.Location = New System.Drawing.Point(10, 140)
        Me.Button_ConfirmLength.Name = "Button_ConfirmLength"
        Me.Button_ConfirmLength.Size = New System.Drawing.Size(150, 32)
        Me.Button_ConfirmLength.TabIndex = 113
        Me.Button_ConfirmLength.Text = "OK"
        Me.Button_ConfirmLength.UseVisualStyleBackColor = False
        '
        'Button_Last3Seconds
        '
        Me.Button_Last3Seconds.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Last3Seconds.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Last3Seconds.Location = New System.Drawing.Point(170, 140)
        Me.Button_Last3Seconds.Name = "Button_Last3Seconds"
        Me.Button_Last3Seconds.Size = New System.Drawing.Size(155, 32)
        Me.Button_Last3Seconds.TabIndex = 114
        Me.Button_Last3Seconds.Text = "Last 3 seconds"
        Me.Button_Last3Seconds.UseVisualStyleBackColor = False
        Me.Button_Last3Seconds.Visible = False
        '
        'SetLength_Shadow
        '
        Me.SetLength_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.SetLength_Shadow.Enabled = False
        Me.SetLength_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.SetLength_Shadow.Location = New System.Drawing.Point(646, 46)
        Me.SetLength_Shadow.Name = "SetLength_Shadow"
        Me.SetLength_Shadow.Size = New System.Drawing.Size(340, 190)
        Me.SetLength_Shadow.TabIndex = 115
        Me.SetLength_Shadow.TabStop = False
        Me.SetLength_Shadow.UseVisualStyleBackColor = False
        Me.SetLength_Shadow.Visible = False
        '
        'Panel_Buttons_Top
        '
        Me.Panel_Buttons_Top.Controls.Add(Me.Button_New2)
        Me.Panel_Buttons_Top.Controls.Add(Me.Button_Open2)
        Me.Panel_Buttons_Top.Controls.Add(Me.Button_Details)
        Me.Panel_Buttons_Top.Controls.Add(Me.Button_Delete)
        Me.Panel_Buttons_Top.Controls.Add(Me.Button_Test)
        Me.Panel_Buttons_Top.Controls.Add(Me.Button_Help2)
        Me.Panel_Buttons_Top.Location = New System.Drawing.Point(830, 247)
        Me.Panel_Buttons_Top.Name = "Panel_Buttons_Top"
        Me.Panel_Buttons_Top.Size = New System.Drawing.Size(160, 200)
        Me.Panel_Buttons_Top.TabIndex = 116
        Me.Panel_Buttons_Top.Visible = False
        '
        'Button_New2
        '
        Me.Button_New2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_New2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_New2.Location = New System.Drawing.Point(5, 0)
        Me.Button_New2.Name = "Button_New2"
        Me.Button_New2.Size = New System.Drawing.Size(150, 30)
        Me.Button_New2.TabIndex = 117
        Me.Button_New2.Text = "New"
        Me.Button_New2.UseVisualStyleBackColor = False
        '
        'Button_Open2
        '
        Me.Button_Open2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Open2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Open2.Location = New System.Drawing.Point(5, 33)
        Me.Button_Open2.Name = "Button_Open2"
        Me.Button_Open2.Size = New System.Drawing.Size(150, 30)
        Me.Button_Open2.TabIndex = 118
        Me.Button_Open2.Text = "Open"
        Me.Button_Open2.UseVisualStyleBackColor = False
        '
        'Button_Details
        '
        Me.Button_Details.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Details.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Details.Location = New System.Drawing.Point(5, 66)
        Me.Button_Details.Name = "Button_Details"
        Me.Button_Details.Size = New System.Drawing.Size(150, 30)
        Me.Button_Details.TabIndex = 119
        Me.Button_Details.Text = "Details"
        Me.Button_Details.UseVisualStyleBackColor = False
        '
        'Button_Delete
        '
        Me.Button_Delete.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Delete.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Delete.Location = New System.Drawing.Point(5, 99)
        Me.Button_Delete.Name = "Button_Delete"
        Me.Button_Delete.Size = New System.Drawing.Size(150, 30)
        Me.Button_Delete.TabIndex = 120
        Me.Button_Delete.Text = "Delete"
        Me.Button_Delete.UseVisualStyleBackColor = False
        '
        'Button_Test
        '
        Me.Button_Test.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Test.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Test.Location = New System.Drawing.Point(5, 132)
        Me.Button_Test.Name = "Button_Test"
        Me.Button_Test.Size = New System.Drawing.Size(150, 30)
        Me.Button_Test.TabIndex = 121
        Me.Button_Test.Text = "Test"
        Me.Button_Test.UseVisualStyleBackColor = False
        '
        'Button_Help2
        '
        Me.Button_Help2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Help2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Help2.Location = New System.Drawing.Point(5, 165)
        Me.Button_Help2.Name = "Button_Help2"
        Me.Button_Help2.Size = New System.Drawing.Size(150, 30)
        Me.Button_Help2.TabIndex = 122
        Me.Button_Help2.Text = "Help"
        Me.Button_Help2.UseVisualStyleBackColor = False
        '
        'Panel_Buttons_Bottom
        '
        Me.Panel_Buttons_Bottom.Controls.Add(Me.Button_Volume)
        Me.Panel_Buttons_Bottom.Controls.Add(Me.Button_Documents)
        Me.Panel_Buttons_Bottom.Controls.Add(Me.Button_Reception)
        Me.Panel_Buttons_Bottom.Controls.Add(Me.Button_Back2)
        Me.Panel_Buttons_Bottom.Controls.Add(Me.Button_Quit)
        Me.Panel_Buttons_Bottom.Location = New System.Drawing.Point(830, 461)
        Me.Panel_Buttons_Bottom.Name = "Panel_Buttons_Bottom"
        Me.Panel_Buttons_Bottom.Size = New System.Drawing.Size(160, 170)
        Me.Panel_Buttons_Bottom.TabIndex = 123
        Me.Panel_Buttons_Bottom.Visible = False
        '
        'Button_Volume
        '
        Me.Button_Volume.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Volume.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Volume.Location = New System.Drawing.Point(5, 0)
        Me.Button_Volume.Name = "Button_Volume"
        Me.Button_Volume.Size = New System.Drawing.Size(150, 30)
        Me.Button_Volume.TabIndex = 124
        Me.Button_Volume.Text = "Volume"
        Me.Button_Volume.UseVisualStyleBackColor = False
        '
        'Button_Documents
        '
        Me.Button_Documents.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Documents.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Documents.Location = New System.Drawing.Point(5, 33)
        Me.Button_Documents.Name = "Button_Documents"
        Me.Button_Documents.Size = New System.Drawing.Size(150, 30)
        Me.Button_Documents.TabIndex = 125
        Me.Button_Documents.Text = "Documents"
        Me.Button_Documents.UseVisualStyleBackColor = False
        '
        'Button_Reception
        '
        Me.Button_Reception.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Reception.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Reception.Location = New System.Drawing.Point(5, 66)
        Me.Button_Reception.Name = "Button_Reception"
        Me.Button_Reception.Size = New System.Drawing.Size(150, 30)
        Me.Button_Reception.TabIndex = 126
        Me.Button_Reception.Text = "Reception"
        Me.Button_Reception.UseVisualStyleBackColor = False
        '
        'Button_Back2
        '
        Me.Button_Back2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Back2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Back2.Location = New System.Drawing.Point(5, 99)
        Me.Button_Back2.Name = "Button_Back2"
        Me.Button_Back2.Size = New System.Drawing.Size(150, 30)
        Me.Button_Back2.TabIndex = 127
        Me.Button_Back2.Text = "Back"
        Me.Button_Back2.UseVisualStyleBackColor = False
        '
        'Button_Quit
        '
        Me.Button_Quit.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Quit.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Quit.Location = New System.Drawing.Point(5, 132)
        Me.Button_Quit.Name = "Button_Quit"
        Me.Button_Quit.Size = New System.Drawing.Size(150, 30)
        Me.Button_Quit.TabIndex = 128
        Me.Button_Quit.Text = "Quit"
        Me.Button_Quit.UseVisualStyleBackColor = False
        '
        'Panel_Bottom_Section
        '
        Me.Panel_Bottom_Section.Controls.Add(Me.Button_New)
        Me.Panel_Bottom_Section.Controls.Add(Me.Button_Open)
        Me.Panel_Bottom_Section.Controls.Add(Me.Button_Help)
        Me.Panel_Bottom_Section.Controls.Add(Me.Button_Back)
        Me.Panel_Bottom_Section.Location = New System.Drawing.Point(760, 480)
        Me.Panel_Bottom_Section.Name = "Panel_Bottom_Section"
        Me.Panel_Bottom_Section.Size = New System.Drawing.Size(240, 150)
        Me.Panel_Bottom_Section.TabIndex = 129
        '
        'Button_New
        '
        Me.Button_New.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_New.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_New.Location = New System.Drawing.Point(10, 5)
        Me.Button_New.Name = "Button_New"
        Me.Button_New.Size = New System.Drawing.Size(220, 30)
        Me.Button_New.TabIndex = 130
        Me.Button_New.Text = "New exercise"
        Me.Button_New.UseVisualStyleBackColor = False
        '
        'Button_Open
        '
        Me.Button_Open.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Open.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Open.Location = New System.Drawing.Point(10, 40)
        Me.Button_Open.Name = "Button_Open"
        Me.Button_Open.Size = New System.Drawing.Size(220, 30)
        Me.Button_Open.TabIndex = 131
        Me.Button_Open.Text = "Open an exercise"
        Me.Button_Open.UseVisualStyleBackColor = False
        '
        'Button_Help
        '
        Me.Button_Help.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Help.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Help.Location = New System.Drawing.Point(10, 75)
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.Size = New System.Drawing.Size(220, 30)
        Me.Button_Help.TabIndex = 132
        Me.Button_Help.Text = "Help"
        Me.Button_Help.UseVisualStyleBackColor = False
        '
        'Button_Back
        '
        Me.Button_Back.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Back.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Back.Location = New System.Drawing.Point(10, 110)
        Me.Button_Back.Name = "Button_Back"
        Me.Button_Back.Size = New System.Drawing.Size(220, 30)
        Me.Button_Back.TabIndex = 133
        Me.Button_Back.Text = "Back"
        Me.Button_Back.UseVisualStyleBackColor = False
        '
        'Arrow_Button
        '
        Me.Arrow_Button.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Arrow_Button.Enabled = False
        Me.Arrow_Button.FlatAppearance.BorderSize = 0
        Me.Arrow_Button.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Arrow_Button.Location = New System.Drawing.Point(400, 548)
        Me.Arrow_Button.Name = "Arrow_Button"
        Me.Arrow_Button.Size = New System.Drawing.Size(16, 16)
        Me.Arrow_Button.TabIndex = 134
        Me.Arrow_Button.TabStop = False
        Me.Arrow_Button.UseVisualStyleBackColor = False
        '
        'MyPlayer
        '
        Me.MyPlayer.Enabled = True
        Me.MyPlayer.Location = New System.Drawing.Point(18, 45)
        Me.MyPlayer.Name = "MyPlayer"
        Me.MyPlayer.Size = New System.Drawing.Size(590, 410)
        Me.MyPlayer.TabIndex = 135
        Me.MyPlayer.Visible = False
        '
        'VideoBase
        '
        Me.VideoBase.BackColor = System.Drawing.Color.Black
        Me.VideoBase.Enabled = False
        Me.VideoBase.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.VideoBase.Location = New System.Drawing.Point(13, 40)
        Me.VideoBase.Name = "VideoBase"
        Me.VideoBase.Size = New System.Drawing.Size(600, 420)
        Me.VideoBase.TabIndex = 136
        Me.VideoBase.TabStop = False
        Me.VideoBase.UseVisualStyleBackColor = False
        Me.VideoBase.Visible = False
        '
        'Button_Shadow
        '
        Me.Button_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.Button_Shadow.Enabled = False
        Me.Button_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Shadow.Location = New System.Drawing.Point(21, 48)
        Me.Button_Shadow.Name = "Button_Shadow"
        Me.Button_Shadow.Size = New System.Drawing.Size(600, 420)
        Me.Button_Shadow.TabIndex = 137
        Me.Button_Shadow.TabStop = False
        Me.Button_Shadow.UseVisualStyleBackColor = False
        Me.Button_Shadow.Visible = False
        '
        'Panel_Browser
        '
        Me.Panel_Browser.Location = New System.Drawing.Point(-600, 40)
        Me.Panel_Browser.Name = "Panel_Browser"
        Me.Panel_Browser.Size = New System.Drawing.Size(600, 420)
        Me.Panel_Browser.TabIndex = 138
        '
        'Panel_RoundShape
        '
        Me.Panel_RoundShape.Controls.Add(Me.Label_Branelio)
        Me.Panel_RoundShape.Controls.Add(Me.Label_System)
        Me.Panel_RoundShape.BackColor = System.Drawing.Color.Transparent
        Me.Panel_RoundShape.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_RoundShape.Location = New System.Drawing.Point(102, 73)
        Me.Panel_RoundShape.Name = "Panel_RoundShape"
        Me.Panel_RoundShape.Size = New System.Drawing.Size(320, 320)
        Me.Panel_RoundShape.TabIndex = 139
        '
        'Label_Branelio
        '
        Me.Label_Branelio.AutoSize = True
        Me.Label_Branelio.Font = New System.Drawing.Font("Georgia", 27.75!, System.Drawing.FontStyle.Italic)
        Me.Label_Branelio.Location = New System.Drawing.Point(55, 60)
        Me.Label_Branelio.Name = "Label_Branelio"
        Me.Label_Branelio.Size = New System.Drawing.Size(214, 43)
        Me.Label_Branelio.TabIndex = 140
        Me.Label_Branelio.Text = "Médiacours"
        '
        'Label_System
        '
        Me.Label_System.AutoSize = True
        Me.Label_System.Font = New System.Drawing.Font("Georgia", 15.75!, System.Drawing.FontStyle.Italic)
        Me.Label_System.Location = New System.Drawing.Point(38, 113)
        Me.Label_System.MaximumSize = New System.Drawing.Size(250, 0)
        Me.Label_System.Name = "Label_System"
        Me.Label_System.Size = New System.Drawing.Size(235, 125)
        Me.Label_System.TabIndex = 141
        Me.Label_System.Text = ""
        Me.Label_System.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Animation
        '
        Me.Button_Animation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Animation.FlatAppearance.BorderSize = 0
        Me.Button_Animation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Animation.Location = New System.Drawing.Point(605, 333)
        Me.Button_Animation.Name = "Button_Animation"
        Me.Button_Animation.Size = New System.Drawing.Size(350, 350)
        Me.Button_Animation.TabIndex = 142
        Me.Button_Animation.TabStop = False
        Me.Button_Animation.UseVisualStyleBackColor = False
        '
        'Button_Machine
        '
        Me.Button_Machine.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Machine.Enabled = False
        Me.Button_Machine.FlatAppearance.BorderSize = 0
        Me.Button_Machine.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Machine.Location = New System.Drawing.Point(640, 40)
        Me.Button_Machine.Name = "Button_Machine"
        Me.Button_Machine.Size = New System.Drawing.Size(340, 190)
        Me.Button_Machine.TabIndex = 143
        Me.Button_Machine.TabStop = False
        Me.Button_Machine.UseVisualStyleBackColor = False
        '
        'Line_Top
        '
        Me.Line_Top.Enabled = False
        Me.Line_Top.FlatAppearance.BorderSize = 0
        Me.Line_Top.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_Top.Location = New System.Drawing.Point(10, 30)
        Me.Line_Top.Name = "Line_Top"
        Me.Line_Top.Size = New System.Drawing.Size(990, 2)
        Me.Line_Top.TabIndex = 144
        Me.Line_Top.TabStop = False
        Me.Line_Top.UseVisualStyleBackColor = False
        '
        'Line_TopLeft
        '
        Me.Line_TopLeft.Enabled = False
        Me.Line_TopLeft.FlatAppearance.BorderSize = 0
        Me.Line_TopLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_TopLeft.Location = New System.Drawing.Point(10, 30)
        Me.Line_TopLeft.Name = "Line_TopLeft"
        Me.Line_TopLeft.Size = New System.Drawing.Size(2, 520)
        Me.Line_TopLeft.TabIndex = 145
        Me.Line_TopLeft.TabStop = False
        Me.Line_TopLeft.UseVisualStyleBackColor = False
        '
        'Line_Right1
        '
        Me.Line_Right1.Enabled = False
        Me.Line_Right1.FlatAppearance.BorderSize = 0
        Me.Line_Right1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_Right1.Location = New System.Drawing.Point(998, 30)
        Me.Line_Right1.Name = "Line_Right1"
        Me.Line_Right1.Size = New System.Drawing.Size(2, 520)
        Me.Line_Right1.TabIndex = 146
        Me.Line_Right1.TabStop = False
        Me.Line_Right1.UseVisualStyleBackColor = False
        '
        'Line_Bottom1
        '
        Me.Line_Bottom1.Enabled = False
        Me.Line_Bottom1.FlatAppearance.BorderSize = 0
        Me.Line_Bottom1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_Bottom1.Location = New System.Drawing.Point(10, 550)
        Me.Line_Bottom1.Name = "Line_Bottom1"
        Me.Line_Bottom1.Size = New System.Drawing.Size(620, 2)
        Me.Line_Bottom1.TabIndex = 147
        Me.Line_Bottom1.TabStop = False
        Me.Line_Bottom1.UseVisualStyleBackColor = False
        '
        'Line_BottomLeft
        '
        Me.Line_BottomLeft.Enabled = False
        Me.Line_BottomLeft.FlatAppearance.BorderSize = 0
        Me.Line_BottomLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_BottomLeft.Location = New System.Drawing.Point(10, 550)
        Me.Line_BottomLeft.Name = "Line_BottomLeft"
        Me.Line_BottomLeft.Size = New System.Drawing.Size(2, 175)
        Me.Line_BottomLeft.TabIndex = 148
        Me.Line_BottomLeft.TabStop = False
        Me.Line_BottomLeft.UseVisualStyleBackColor = False
        '
        'Line_Right2
        '
        Me.Line_Right2.Enabled = False
        Me.Line_Right2.FlatAppearance.BorderSize = 0
        Me.Line_Right2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_Right2.Location = New System.Drawing.Point(998, 550)
        Me.Line_Right2.Name = "Line_Right2"
        Me.Line_Right2.Size = New System.Drawing.Size(2, 175)
        Me.Line_Right2.TabIndex = 149
        Me.Line_Right2.TabStop = False
        Me.Line_Right2.UseVisualStyleBackColor = False
        '
        'Line_Bottom2
        '
        Me.Line_Bottom2.Enabled = False
        Me.Line_Bottom2.FlatAppearance.BorderSize = 0
        Me.Line_Bottom2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_Bottom2.Location = New System.Drawing.Point(10, 680)
        Me.Line_Bottom2.Name = "Line_Bottom2"
        Me.Line_Bottom2.Size = New System.Drawing.Size(340, 2)
        Me.Line_Bottom2.TabIndex = 150
        Me.Line_Bottom2.TabStop = False
        Me.Line_Bottom2.UseVisualStyleBackColor = False
        '
        'Line_Bottom3
        '
        Me.Line_Bottom3.Enabled = False
        Me.Line_Bottom3.FlatAppearance.BorderSize = 0
        Me.Line_Bottom3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_Bottom3.Location = New System.Drawing.Point(10, 725)
        Me.Line_Bottom3.Name = "Line_Bottom3"
        Me.Line_Bottom3.Size = New System.Drawing.Size(990, 2)
        Me.Line_Bottom3.TabIndex = 151
        Me.Line_Bottom3.TabStop = False
        Me.Line_Bottom3.UseVisualStyleBackColor = False
        '
        'ColorToUse
        '
        Me.ColorToUse.Enabled = False
        Me.ColorToUse.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.ColorToUse.Location = New System.Drawing.Point(980, 5)
        Me.ColorToUse.Name = "ColorToUse"
        Me.ColorToUse.Size = New System.Drawing.Size(20, 20)
        Me.ColorToUse.TabIndex = 152
        Me.ColorToUse.TabStop = False
        Me.ColorToUse.UseVisualStyleBackColor = False
        Me.ColorToUse.Visible = False
        '
        'ObjectList
        '
        Me.ObjectList.FormattingEnabled = True
        Me.ObjectList.Location = New System.Drawing.Point(860, 5)
        Me.ObjectList.Name = "ObjectList"
        Me.ObjectList.Size = New System.Drawing.Size(120, 95)
        Me.ObjectList.TabIndex = 153
        Me.ObjectList.Visible = False
        '
        'ColorBox
        '
        Me.ColorBox.FormattingEnabled = True
        Me.ColorBox.Items.AddRange(New Object() {"60,62.5625,100;#FFFF40", "300,87.4375,100;#FFBFFF", "180,62.5625,100;#40FFFF", "120,62.5625,100;#40FF40", "0,94.125,0;#F0F0F0", "240,87.4375,100;#BFBFFF", "320,62.5625,100;#FF40BF", "30,50,49.8125;#BF8040", "0,50,100;Red", "240,50,100;Blue", "330,70.5625,100;HotPink"})
        Me.ColorBox.Location = New System.Drawing.Point(860, 5)
        Me.ColorBox.Name = "ColorBox"
        Me.ColorBox.Size = New System.Drawing.Size(120, 95)
        Me.ColorBox.TabIndex = 154
        Me.ColorBox.Visible = False
        '
        'ColorBox2
        '
        Me.ColorBox2.FormattingEnabled = True
        Me.ColorBox2.Items.AddRange(New Object() {"60,62.5625,100;#FFFF40", "300,87.4375,100;#FFBFFF", "180,62.5625,100;#40FFFF", "120,62.5625,100;#40FF40", "0,94.125,0;#F0F0F0", "240,87.4375,100;#BFBFFF", "320,62.5625,100;#FF40BF", "30,50,49.8125;#BF8040", "0,50,100;Red", "240,50,100;Blue", "330,70.5625,100;HotPink"})
        Me.ColorBox2.Location = New System.Drawing.Point(860, 5)
        Me.ColorBox2.Name = "ColorBox2"
        Me.ColorBox2.Size = New System.Drawing.Size(120, 95)
        Me.ColorBox2.TabIndex = 155
        Me.ColorBox2.Visible = False
        '
        'InstructionsList
        '
        Me.InstructionsList.FormattingEnabled = True
        Me.InstructionsList.Items.AddRange(New Object() {"Button_New;185", "Button_New2;186", "Button_Open;193", "Button_Open2;194", "Button_Help;10", "Button_Help2;10", "Button_Back;229", "Button_Back2;230", "Button_Details;103", "Button_Delete;210", "Button_Test;257", "Button_Volume;286", "Button_Documents;236", "Button_Reception;228", "Button_Quit;213", "Button_Replay;537"})
        Me.InstructionsList.Location = New System.Drawing.Point(860, 5)
        Me.InstructionsList.Name = "InstructionsList"
        Me.InstructionsList.Size = New System.Drawing.Size(120, 95)
        Me.InstructionsList.TabIndex = 156
        Me.InstructionsList.Visible = False
        '
        'TextBox_Help
        '
        Me.TextBox_Help.Location = New System.Drawing.Point(860, 105)
        Me.TextBox_Help.Multiline = True
        Me.TextBox_Help.Name = "TextBox_Help"
        Me.TextBox_Help.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Help.TabIndex = 157
        Me.TextBox_Help.Text = "Créez un exercice à partir d'un fichier audio ou vidéo, puis ajoutez des actions pendant la lecture (*).§Make an exercise from an audio or video file, then add actions while it plays (*).§Create un esercizio da un file audio o video, poi aggiungete azioni durante la lettura (*).§Cree un ejercicio a partir de un archivo de audio o vídeo y añada acciones durante la reproducción (*).§Erstellen Sie eine Übung aus einer Audio- oder Videodatei und fügen Sie beim Abspielen Aktionen hinzu (*)."
        Me.TextBox_Help.Visible = False
        '
        'TextBox_Help2
        '
        Me.TextBox_Help2.Location = New System.Drawing.Point(860, 105)
        Me.TextBox_Help2.Multiline = True
        Me.TextBox_Help2.Name = "TextBox_Help2"
        Me.TextBox_Help2.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Help2.TabIndex = 158
        Me.TextBox_Help2.Text = "Le test montre l'exercice tel que les élèves le verront.§The test shows the exercise as the students will see it.§Il test mostra l'esercizio come lo vedranno gli studenti.§La prueba muestra el ejercicio tal como lo verán los alumnos.§Der Test zeigt die Übung so, wie die Schüler sie sehen werden."
        Me.TextBox_Help2.Visible = False
        '
        'Panel_Backdrop
        '
        Me.Panel_Backdrop.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Panel_Backdrop.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Backdrop.Name = "Panel_Backdrop"
        Me.Panel_Backdrop.Size = New System.Drawing.Size(1010, 735)
        Me.Panel_Backdrop.TabIndex = 159
        '
        'Timer_Media
        '
        Me.Timer_Media.Interval = 100
        '
        'Timer_Media2
        '
        Me.Timer_Media2.Interval = 100
        '
        'Timer_PlayerLoading
        '
        Me.Timer_PlayerLoading.Interval = 120
        '
        'Timer_EndLoad
        '
        Me.Timer_EndLoad.Interval = 3000
        '
        'Timer_Animation
        '
        Me.Timer_Animation.Enabled = True
        Me.Timer_Animation.Interval = 700
        '
        'Timer_RedLight
        '
        Me.Timer_RedLight.Interval = 500
        '
        'Timer_Writing
        '
        Me.Timer_Writing.Interval = 1000
        '
        'Timer_Action
        '
        Me.Timer_Action.Interval = 100
        '
        'Timer_Loading
        '
        Me.Timer_Loading.Interval = 200
        '
        'Timer_RunSoundPlayer
        '
        Me.Timer_RunSoundPlayer.Interval = 500
        '
        'Timer_TaskPreview
        '
        Me.Timer_TaskPreview.Interval = 3000
        '
        'Timer_HideDoor
        '
        Me.Timer_HideDoor.Interval = 300
        '
        'Timer_SoundStopped
        '
        Me.Timer_SoundStopped.Interval = 1000
        '
        'Timer_BrowserInit
        '
        Me.Timer_BrowserInit.Interval = 500
        '
        'OpenFileDialog1
        '
        '
        'OpenFileDialog2
        '
        Me.OpenFileDialog2.Filter = "All video files (*.mp4;*.wmv;*.avi;*.mpg;*.flv)|*.mp4;*.wmv;*.avi;*.mpg;*.flv"
        '
        'OpenFileDialog3
        '
        Me.OpenFileDialog3.Filter = "All audio files (*.mp3;*.wav;*.wma)|*.mp3;*.wav;*.wma"
        '
        'BackgroundWorkerCopyFile
        '
        '
        'BackgroundWorker_PlayRecord
        '
        '
        'Audio_Video
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1008, 730)
        Me.Controls.Add(Me.FrontDoor)
        Me.Controls.Add(Me.Instructions)
        Me.Controls.Add(Me.Instructions_Shadow)
        Me.Controls.Add(Me.Label_ShowMessage)
        Me.Controls.Add(Me.Label_ShowMessage_Shadow)
        Me.Controls.Add(Me.Label_Record)
        Me.Controls.Add(Me.Label_Record_Shadow)
        Me.Controls.Add(Me.Label_Actions)
        Me.Controls.Add(Me.Label_ActionsShadow)
        Me.Controls.Add(Me.Panel_ShowTask)
        Me.Controls.Add(Me.Panel_TextDisplay)
        Me.Controls.Add(Me.Doors_Panel)
        Me.Controls.Add(Me.Speech)
        Me.Controls.Add(Me.Panel_Progress)
        Me.Controls.Add(Me.block1)
        Me.Controls.Add(Me.block2)
        Me.Controls.Add(Me.block3)
        Me.Controls.Add(Me.block4)
        Me.Controls.Add(Me.block5)
        Me.Controls.Add(Me.block6)
        Me.Controls.Add(Me.block7)
        Me.Controls.Add(Me.block8)
        Me.Controls.Add(Me.block9)
        Me.Controls.Add(Me.block10)
        Me.Controls.Add(Me.Panel_Player)
        Me.Controls.Add(Me.Button_PlayerShadow)
        Me.Controls.Add(Me.Marker)
        Me.Controls.Add(Me.Button_ChangePos)
        Me.Controls.Add(Me.StartMarker)
        Me.Controls.Add(Me.ShadeLeft)
        Me.Controls.Add(Me.ShadeRight)
        Me.Controls.Add(Me.Object_Base)
        Me.Controls.Add(Me.Button_Mask)
        Me.Controls.Add(Me.QuarterTime)
        Me.Controls.Add(Me.HalfTime)
        Me.Controls.Add(Me.ThreeQuarterTime)
        Me.Controls.Add(Me.FullTime)
        Me.Controls.Add(Me.Label_Seconds)
        Me.Controls.Add(Me.Button_GoStart)
        Me.Controls.Add(Me.Button_Play)
        Me.Controls.Add(Me.Button_Pause)
        Me.Controls.Add(Me.Button_GoEnd)
        Me.Controls.Add(Me.Button_Start1)
        Me.Controls.Add(Me.Button_Start2)
        Me.Controls.Add(Me.Button_Replay)
        Me.Controls.Add(Me.Button_Back3)
        Me.Controls.Add(Me.Label_WritingTime)
        Me.Controls.Add(Me.Writing_Counter)
        Me.Controls.Add(Me.Label_WritingTimeSeconds)
        Me.Controls.Add(Me.LightOn)
        Me.Controls.Add(Me.LightOff)
        Me.Controls.Add(Me.Button_StopRecord)
        Me.Controls.Add(Me.Button_PauseRecord)
        Me.Controls.Add(Me.Button_Hide)
        Me.Controls.Add(Me.Button_CoverLeft)
        Me.Controls.Add(Me.Button_CoverRight)
        Me.Controls.Add(Me.Button_Bit)
        Me.Controls.Add(Me.Button_SmallBit)
        Me.Controls.Add(Me.Label_Example)
        Me.Controls.Add(Me.ExShadow)
        Me.Controls.Add(Me.Panel_YouTube)
        Me.Controls.Add(Me.Panel_SetLength)
        Me.Controls.Add(Me.SetLength_Shadow)
        Me.Controls.Add(Me.Panel_Buttons_Top)
        Me.Controls.Add(Me.Panel_Buttons_Bottom)
        Me.Controls.Add(Me.Panel_Bottom_Section)
        Me.Controls.Add(Me.Arrow_Button)
        Me.Controls.Add(Me.MyPlayer)
        Me.Controls.Add(Me.VideoBase)
        Me.Controls.Add(Me.Button_Shadow)
        Me.Controls.Add(Me.Panel_Browser)
        Me.Controls.Add(Me.Panel_RoundShape)
        Me.Controls.Add(Me.Button_Animation)
        Me.Controls.Add(Me.Button_Machine)
        Me.Controls.Add(Me.Line_Top)
        Me.Controls.Add(Me.Line_TopLeft)
        Me.Controls.Add(Me.Line_Right1)
        Me.Controls.Add(Me.Line_Bottom1)
        Me.Controls.Add(Me.Line_BottomLeft)
        Me.Controls.Add(Me.Line_Right2)
        Me.Controls.Add(Me.Line_Bottom2)
        Me.Controls.Add(Me.Line_Bottom3)
        Me.Controls.Add(Me.ColorToUse)
        Me.Controls.Add(Me.ObjectList)
        Me.Controls.Add(Me.ColorBox)
        Me.Controls.Add(Me.ColorBox2)
        Me.Controls.Add(Me.InstructionsList)
        Me.Controls.Add(Me.TextBox_Help)
        Me.Controls.Add(Me.TextBox_Help2)
        Me.Controls.Add(Me.Panel_Backdrop)
        Me.DoubleBuffered = True
        Me.KeyPreview = True
        Me.Name = "Audio_Video"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "XXXX"
        Me.Panel_ShowTask.ResumeLayout(False)
        Me.Panel_ShowTask.PerformLayout()
        Me.Panel_TextDisplay.ResumeLayout(False)
        Me.Panel_TextDisplay.PerformLayout()
        Me.Doors_Panel.ResumeLayout(False)
        Me.Panel_Progress.ResumeLayout(False)
        Me.Panel_Player.ResumeLayout(False)
        Me.Panel_Player.PerformLayout()
        Me.Panel_SetLength.ResumeLayout(False)
        Me.Panel_SetLength.PerformLayout()
        Me.Panel_Buttons_Top.ResumeLayout(False)
        Me.Panel_Buttons_Bottom.ResumeLayout(False)
        Me.Panel_Bottom_Section.ResumeLayout(False)
        Me.Panel_RoundShape.ResumeLayout(False)
        Me.Panel_RoundShape.PerformLayout()
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.MyPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Panel_ShowTask As System.Windows.Forms.Panel
    Friend WithEvents Label_ShowTask As System.Windows.Forms.Label
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Mask As System.Windows.Forms.Button
    Friend WithEvents LeftBorder As System.Windows.Forms.TextBox
    Friend WithEvents Doors_Panel As System.Windows.Forms.Panel
    Friend WithEvents DoorCoverLeft As System.Windows.Forms.Button
    Friend WithEvents DoorCoverRight As System.Windows.Forms.Button
    Friend WithEvents LeftDoor As System.Windows.Forms.Button
    Friend WithEvents RightDoor As System.Windows.Forms.Button
    Friend WithEvents Ready As System.Windows.Forms.Label
    Friend WithEvents CountDown As System.Windows.Forms.Label
    Friend WithEvents Panel_Progress As System.Windows.Forms.Panel
    Friend WithEvents B1 As System.Windows.Forms.Button
    Friend WithEvents B2 As System.Windows.Forms.Button
    Friend WithEvents B3 As System.Windows.Forms.Button
    Friend WithEvents B4 As System.Windows.Forms.Button
    Friend WithEvents B5 As System.Windows.Forms.Button
    Friend WithEvents B6 As System.Windows.Forms.Button
    Friend WithEvents B7 As System.Windows.Forms.Button
    Friend WithEvents B8 As System.Windows.Forms.Button
    Friend WithEvents B9 As System.Windows.Forms.Button
    Friend WithEvents B10 As System.Windows.Forms.Button
    Friend WithEvents B11 As System.Windows.Forms.Button
    Friend WithEvents B12 As System.Windows.Forms.Button
    Friend WithEvents B13 As System.Windows.Forms.Button
    Friend WithEvents B14 As System.Windows.Forms.Button
    Friend WithEvents B15 As System.Windows.Forms.Button
    Friend WithEvents B16 As System.Windows.Forms.Button
    Friend WithEvents B17 As System.Windows.Forms.Button
    Friend WithEvents B18 As System.Windows.Forms.Button
    Friend WithEvents B19 As System.Windows.Forms.Button
    Friend WithEvents B20 As System.Windows.Forms.Button
    Friend WithEvents B21 As System.Windows.Forms.Button
    Friend WithEvents B22 As System.Windows.Forms.Button
    Friend WithEvents B23 As System.Windows.Forms.Button
    Friend WithEvents B24 As System.Windows.Forms.Button
    Friend WithEvents B25 As System.Windows.Forms.Button
    Friend WithEvents B26 As System.Windows.Forms.Button
    Friend WithEvents B27 As System.Windows.Forms.Button
    Friend WithEvents B28 As System.Windows.Forms.Button
    Friend WithEvents block1 As System.Windows.Forms.Button
    Friend WithEvents block2 As System.Windows.Forms.Button
    Friend WithEvents block3 As System.Windows.Forms.Button
    Friend WithEvents block4 As System.Windows.Forms.Button
    Friend WithEvents block5 As System.Windows.Forms.Button
    Friend WithEvents block6 As System.Windows.Forms.Button
    Friend WithEvents block7 As System.Windows.Forms.Button
    Friend WithEvents block8 As System.Windows.Forms.Button
    Friend WithEvents block9 As System.Windows.Forms.Button
    Friend WithEvents block10 As System.Windows.Forms.Button
    Friend WithEvents Panel_Player As System.Windows.Forms.Panel
    Friend WithEvents Recording_Instructions As System.Windows.Forms.Label
    Friend WithEvents Button_Next As System.Windows.Forms.Button
    Friend WithEvents Button_PlayerShadow As System.Windows.Forms.Button
    Friend WithEvents Button_Start1 As System.Windows.Forms.Button
    Friend WithEvents Button_Start2 As System.Windows.Forms.Button
    Friend WithEvents Button_Back3 As System.Windows.Forms.Button
    Friend WithEvents Button_CoverLeft As System.Windows.Forms.Button
    Friend WithEvents Button_CoverRight As System.Windows.Forms.Button
    Friend WithEvents Button_Bit As System.Windows.Forms.Button
    Friend WithEvents Button_SmallBit As System.Windows.Forms.Button
    Friend WithEvents Button_Minus10 As System.Windows.Forms.Button
    Friend WithEvents Button_Minus1 As System.Windows.Forms.Button
    Friend WithEvents Button_Minus0_5 As System.Windows.Forms.Button
    Friend WithEvents Button_Plus0_5 As System.Windows.Forms.Button
    Friend WithEvents Button_Plus1 As System.Windows.Forms.Button
    Friend WithEvents Button_Plus10 As System.Windows.Forms.Button
    Friend WithEvents Panel_Buttons_Top As System.Windows.Forms.Panel
    Friend WithEvents Button_New2 As System.Windows.Forms.Button
    Friend WithEvents Button_Open2 As System.Windows.Forms.Button
    Friend WithEvents Button_Details As System.Windows.Forms.Button
    Friend WithEvents Button_Delete As System.Windows.Forms.Button
    Friend WithEvents Button_Test As System.Windows.Forms.Button
    Friend WithEvents Button_Help2 As System.Windows.Forms.Button
    Friend WithEvents Panel_Buttons_Bottom As System.Windows.Forms.Panel
    Friend WithEvents Button_Volume As System.Windows.Forms.Button
    Friend WithEvents Button_Documents As System.Windows.Forms.Button
    Friend WithEvents Button_Reception As System.Windows.Forms.Button
    Friend WithEvents Button_Back2 As System.Windows.Forms.Button
    Friend WithEvents Button_Quit As System.Windows.Forms.Button
    Friend WithEvents Panel_Bottom_Section As System.Windows.Forms.Panel
    Friend WithEvents Button_New As System.Windows.Forms.Button
    Friend WithEvents Button_Open As System.Windows.Forms.Button
    Friend WithEvents Button_Help As System.Windows.Forms.Button
    Friend WithEvents Button_Back As System.Windows.Forms.Button
    Friend WithEvents Arrow_Button As System.Windows.Forms.Button
    Friend WithEvents VideoBase As System.Windows.Forms.Button
    Friend WithEvents Button_Shadow As System.Windows.Forms.Button
    Friend WithEvents Panel_Browser As System.Windows.Forms.Panel
    Friend WithEvents Panel_RoundShape As System.Windows.Forms.Panel
    Friend WithEvents Label_Branelio As System.Windows.Forms.Label
    Friend WithEvents Label_System As System.Windows.Forms.Label
    Friend WithEvents Button_Machine As System.Windows.Forms.Button
    Friend WithEvents Line_Top As System.Windows.Forms.Button
    Friend WithEvents Line_TopLeft As System.Windows.Forms.Button
    Friend WithEvents Line_Right1 As System.Windows.Forms.Button
    Friend WithEvents Line_Bottom1 As System.Windows.Forms.Button
    Friend WithEvents Line_BottomLeft As System.Windows.Forms.Button
    Friend WithEvents Line_Right2 As System.Windows.Forms.Button
    Friend WithEvents Line_Bottom2 As System.Windows.Forms.Button
    Friend WithEvents Line_Bottom3 As System.Windows.Forms.Button
    Friend WithEvents ColorBox As System.Windows.Forms.ListBox
    Friend WithEvents InstructionsList As System.Windows.Forms.ListBox
    Friend WithEvents TextBox_Help As System.Windows.Forms.TextBox
    Friend WithEvents TextBox_Help2 As System.Windows.Forms.TextBox
    Friend WithEvents Panel_Backdrop As System.Windows.Forms.Panel
    Friend WithEvents Timer_EndLoad As System.Windows.Forms.Timer
    Friend WithEvents Timer_Animation As System.Windows.Forms.Timer
    Friend WithEvents Timer_RedLight As System.Windows.Forms.Timer
    Friend WithEvents Timer_Loading As System.Windows.Forms.Timer
    Friend WithEvents Timer_RunSoundPlayer As System.Windows.Forms.Timer
    Friend WithEvents Timer_TaskPreview As System.Windows.Forms.Timer
    Friend WithEvents Timer_HideDoor As System.Windows.Forms.Timer
    Friend WithEvents Timer_SoundStopped As System.Windows.Forms.Timer
    Friend WithEvents Timer_BrowserInit As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker_PlayRecord As System.ComponentModel.BackgroundWorker
End Class
