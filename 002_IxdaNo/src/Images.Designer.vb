<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Images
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
        Me.InstructionsList = New System.Windows.Forms.ListBox()
        Me.TextBox_Help2 = New System.Windows.Forms.TextBox()
        Me.Label_ShowMessage = New System.Windows.Forms.Label()
        Me.Label_ShowMessage_Shadow = New System.Windows.Forms.Button()
        Me.Panel_Player = New System.Windows.Forms.Panel()
        Me.SoundPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Button_PlayerShadow = New System.Windows.Forms.Button()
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
        Me.TimeDisplay = New System.Windows.Forms.Label()
        Me.TimeDisplay_Shadow = New System.Windows.Forms.Button()
        Me.TimeLeft = New System.Windows.Forms.Panel()
        Me.TimeLeft_Phase = New System.Windows.Forms.Label()
        Me.CounterDisplay = New System.Windows.Forms.Label()
        Me.TimeLeft_Seconds = New System.Windows.Forms.Label()
        Me.TimeLeft_Base = New System.Windows.Forms.Label()
        Me.TimeLeft_Shadow = New System.Windows.Forms.Button()
        Me.Panel_TextDisplay = New System.Windows.Forms.Panel()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Mask = New System.Windows.Forms.Button()
        Me.LeftBorder = New System.Windows.Forms.TextBox()
        Me.Button_Base = New System.Windows.Forms.Button()
        Me.PhaseDisplay = New System.Windows.Forms.Label()
        Me.DoorCoverLeft = New System.Windows.Forms.Button()
        Me.DoorCoverRight = New System.Windows.Forms.Button()
        Me.LeftDoor = New System.Windows.Forms.Button()
        Me.RightDoor = New System.Windows.Forms.Button()
        Me.PictureBox1 = New System.Windows.Forms.PictureBox()
        Me.Shadow = New System.Windows.Forms.Button()
        Me.Limits = New System.Windows.Forms.Button()
        Me.Button_DisplayPage = New System.Windows.Forms.Button()
        Me.Label_Reload = New System.Windows.Forms.Label()
        Me.Panel_OnWebPage = New System.Windows.Forms.Panel()
        Me.UserControls = New System.Windows.Forms.Panel()
        Me.Button_Next = New System.Windows.Forms.Button()
        Me.Button_Record = New System.Windows.Forms.Button()
        Me.Button_Pause = New System.Windows.Forms.Button()
        Me.Button_Volume2 = New System.Windows.Forms.Button()
        Me.Recording_Instructions = New System.Windows.Forms.Label()
        Me.Button_Volume3 = New System.Windows.Forms.Button()
        Me.UserControls_Instructions = New System.Windows.Forms.Label()
        Me.UserControls_Shadow = New System.Windows.Forms.Button()
        Me.LightOn = New System.Windows.Forms.Button()
        Me.LightOff = New System.Windows.Forms.Button()
        Me.Label_Record = New System.Windows.Forms.Label()
        Me.Label_Record_Shadow = New System.Windows.Forms.Button()
        Me.DoorsAndTextDisplay = New System.Windows.Forms.Panel()
        Me.Buttons1 = New System.Windows.Forms.Panel()
        Me.Button_Start1 = New System.Windows.Forms.Button()
        Me.Button_Start2 = New System.Windows.Forms.Button()
        Me.Label_System = New System.Windows.Forms.Label()
        Me.Button_Open = New System.Windows.Forms.Button()
        Me.Button_New = New System.Windows.Forms.Button()
        Me.Button_Documents = New System.Windows.Forms.Button()
        Me.Button_Help = New System.Windows.Forms.Button()
        Me.Button_Volume = New System.Windows.Forms.Button()
        Me.Button_Teacher = New System.Windows.Forms.Button()
        Me.Button_Reception = New System.Windows.Forms.Button()
        Me.Button_Quit = New System.Windows.Forms.Button()
        Me.Label_Image = New System.Windows.Forms.Label()
        Me.Label_Observation = New System.Windows.Forms.Label()
        Me.Label_Recording = New System.Windows.Forms.Label()
        Me.Label_Writing = New System.Windows.Forms.Label()
        Me.Group1 = New System.Windows.Forms.Panel()
        Me.nom1 = New System.Windows.Forms.TextBox()
        Me.obs1 = New System.Windows.Forms.TextBox()
        Me.rec1 = New System.Windows.Forms.TextBox()
        Me.wri1 = New System.Windows.Forms.TextBox()
        Me.Group2 = New System.Windows.Forms.Panel()
        Me.nom2 = New System.Windows.Forms.TextBox()
        Me.obs2 = New System.Windows.Forms.TextBox()
        Me.rec2 = New System.Windows.Forms.TextBox()
        Me.wri2 = New System.Windows.Forms.TextBox()
        Me.Group3 = New System.Windows.Forms.Panel()
        Me.nom3 = New System.Windows.Forms.TextBox()
        Me.obs3 = New System.Windows.Forms.TextBox()
        Me.rec3 = New System.Windows.Forms.TextBox()
        Me.wri3 = New System.Windows.Forms.TextBox()
        Me.Group4 = New System.Windows.Forms.Panel()
        Me.nom4 = New System.Windows.Forms.TextBox()
        Me.obs4 = New System.Windows.Forms.TextBox()
        Me.rec4 = New System.Windows.Forms.TextBox()
        Me.wri4 = New System.Windows.Forms.TextBox()
        Me.Group5 = New System.Windows.Forms.Panel()
        Me.nom5 = New System.Windows.Forms.TextBox()
        Me.obs5 = New System.Windows.Forms.TextBox()
        Me.rec5 = New System.Windows.Forms.TextBox()
        Me.wri5 = New System.Windows.Forms.TextBox()
        Me.Group6 = New System.Windows.Forms.Panel()
        Me.nom6 = New System.Windows.Forms.TextBox()
        Me.obs6 = New System.Windows.Forms.TextBox()
        Me.rec6 = New System.Windows.Forms.TextBox()
        Me.wri6 = New System.Windows.Forms.TextBox()
        Me.Group7 = New System.Windows.Forms.Panel()
        Me.nom7 = New System.Windows.Forms.TextBox()
        Me.obs7 = New System.Windows.Forms.TextBox()
        Me.rec7 = New System.Windows.Forms.TextBox()
        Me.wri7 = New System.Windows.Forms.TextBox()
        Me.Group8 = New System.Windows.Forms.Panel()
        Me.nom8 = New System.Windows.Forms.TextBox()
        Me.obs8 = New System.Windows.Forms.TextBox()
        Me.rec8 = New System.Windows.Forms.TextBox()
        Me.wri8 = New System.Windows.Forms.TextBox()
        Me.Group9 = New System.Windows.Forms.Panel()
        Me.nom9 = New System.Windows.Forms.TextBox()
        Me.obs9 = New System.Windows.Forms.TextBox()
        Me.rec9 = New System.Windows.Forms.TextBox()
        Me.wri9 = New System.Windows.Forms.TextBox()
        Me.Group10 = New System.Windows.Forms.Panel()
        Me.nom10 = New System.Windows.Forms.TextBox()
        Me.obs10 = New System.Windows.Forms.TextBox()
        Me.rec10 = New System.Windows.Forms.TextBox()
        Me.wri10 = New System.Windows.Forms.TextBox()
        Me.Group_Tools = New System.Windows.Forms.Panel()
        Me.Button_Bigger = New System.Windows.Forms.Button()
        Me.Button_Smaller = New System.Windows.Forms.Button()
        Me.Limits_Caption = New System.Windows.Forms.Button()
        Me.Line_ToolLeft = New System.Windows.Forms.Button()
        Me.Line_ToolRight = New System.Windows.Forms.Button()
        Me.Buttons2 = New System.Windows.Forms.Panel()
        Me.Details_Button = New System.Windows.Forms.Button()
        Me.Button_FrameLeft = New System.Windows.Forms.Button()
        Me.Button_FrameRight = New System.Windows.Forms.Button()
        Me.Label_PreviewsNo = New System.Windows.Forms.Label()
        Me.Dcounter = New System.Windows.Forms.TextBox()
        Me.Button_CounterUp = New System.Windows.Forms.Button()
        Me.Button_CounterDown = New System.Windows.Forms.Button()
        Me.Label_AttemptsNo = New System.Windows.Forms.Label()
        Me.Tcounter = New System.Windows.Forms.TextBox()
        Me.Button_CounterUp2 = New System.Windows.Forms.Button()
        Me.Button_CounterDown2 = New System.Windows.Forms.Button()
        Me.Speech = New System.Windows.Forms.Button()
        Me.Panel_RoundShape = New System.Windows.Forms.Panel()
        Me.Button_Animation = New System.Windows.Forms.Button()
        Me.SoundPlayer2 = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Panel_Browser = New System.Windows.Forms.Panel()
        Me.Panel_Backdrop = New System.Windows.Forms.Panel()
        Me.Timer_ShowAV = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_LoadExercise = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_HideDoor = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_CheckLoading = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Counters = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Animation = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Counter = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Restart = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_RunSoundPlayer = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Loading = New System.Windows.Forms.Timer(Me.components)
        Me.BackgroundWorker_PlayRecord = New System.ComponentModel.BackgroundWorker()
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.Panel_Player.SuspendLayout()
        Me.TimeLeft.SuspendLayout()
        Me.Panel_TextDisplay.SuspendLayout()
        Me.Panel_OnWebPage.SuspendLayout()
        Me.UserControls.SuspendLayout()
        Me.Buttons1.SuspendLayout()
        Me.Group1.SuspendLayout()
        Me.Group2.SuspendLayout()
        Me.Group3.SuspendLayout()
        Me.Group4.SuspendLayout()
        Me.Group5.SuspendLayout()
        Me.Group6.SuspendLayout()
        Me.Group7.SuspendLayout()
        Me.Group8.SuspendLayout()
        Me.Group9.SuspendLayout()
        Me.Group10.SuspendLayout()
        Me.Group_Tools.SuspendLayout()
        Me.Buttons2.SuspendLayout()
        Me.Panel_RoundShape.SuspendLayout()
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SoundPlayer2, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FrontDoor
        '
        Me.FrontDoor.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(96, Byte), Integer))
        Me.FrontDoor.FlatAppearance.BorderSize = 0
        Me.FrontDoor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.FrontDoor.Location = New System.Drawing.Point(0, 0)
        Me.FrontDoor.Name = "FrontDoor"
        Me.FrontDoor.Size = New System.Drawing.Size(1000, 740)
        Me.FrontDoor.TabIndex = 0
        Me.FrontDoor.TabStop = False
        Me.FrontDoor.UseVisualStyleBackColor = False
        Me.FrontDoor.Visible = False
        '
        'Instructions
        '
        Me.Instructions.AutoSize = True
        Me.Instructions.BackColor = System.Drawing.Color.LightYellow
        Me.Instructions.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Instructions.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Instructions.Location = New System.Drawing.Point(600, 300)
        Me.Instructions.MaximumSize = New System.Drawing.Size(320, 0)
        Me.Instructions.Name = "Instructions"
        Me.Instructions.Padding = New System.Windows.Forms.Padding(4)
        Me.Instructions.TabIndex = 1
        Me.Instructions.Visible = False
        '
        'Instructions_Shadow
        '
        Me.Instructions_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.Instructions_Shadow.Enabled = False
        Me.Instructions_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Instructions_Shadow.Location = New System.Drawing.Point(603, 304)
        Me.Instructions_Shadow.Name = "Instructions_Shadow"
        Me.Instructions_Shadow.Size = New System.Drawing.Size(100, 30)
        Me.Instructions_Shadow.TabIndex = 2
        Me.Instructions_Shadow.UseVisualStyleBackColor = False
        Me.Instructions_Shadow.Visible = False
        '
        'InstructionsList
        '
        Me.InstructionsList.FormattingEnabled = True
        Me.InstructionsList.Items.AddRange(New Object() {"Label_Reload;235", "Button_Next;55", "Button_Record;119", "Button_Pause;200", "Button_Open;194", "Button_New;186", "Button_Documents;236", "Button_Help;10", "Button_Volume;286", "Button_Volume2;286", "Button_Teacher;231", "Button_Reception;228", "Button_Quit;213", "Group1;209"})
        Me.InstructionsList.Location = New System.Drawing.Point(900, 700)
        Me.InstructionsList.Name = "InstructionsList"
        Me.InstructionsList.Size = New System.Drawing.Size(80, 20)
        Me.InstructionsList.TabIndex = 3
        Me.InstructionsList.Visible = False
        '
        'TextBox_Help2
        '
        Me.TextBox_Help2.Text = "Glissez une ligne sur elle-même pour régler son image, ou sur une autre ligne pour changer l'ordre.§Drag a line onto itself to set up its picture, or onto another line to change the order.§Trascina una riga su se stessa per impostare la sua immagine, o su un'altra riga per cambiare l'ordine.§Arrastre una línea sobre sí misma para ajustar su imagen, o sobre otra línea para cambiar el orden.§Ziehen Sie eine Zeile auf sich selbst, um ihr Bild einzustellen, oder auf eine andere Zeile, um die Reihenfolge zu ändern."
        Me.TextBox_Help2.Location = New System.Drawing.Point(900, 700)
        Me.TextBox_Help2.Multiline = True
        Me.TextBox_Help2.Name = "TextBox_Help2"
        Me.TextBox_Help2.Size = New System.Drawing.Size(80, 20)
        Me.TextBox_Help2.TabIndex = 4
        Me.TextBox_Help2.Visible = False
        '
        'Label_ShowMessage
        '
        Me.Label_ShowMessage.AutoSize = True
        Me.Label_ShowMessage.BackColor = System.Drawing.Color.White
        Me.Label_ShowMessage.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_ShowMessage.Location = New System.Drawing.Point(587, 690)
        Me.Label_ShowMessage.Name = "Label_ShowMessage"
        Me.Label_ShowMessage.TabIndex = 5
        Me.Label_ShowMessage.Text = "Please wait..."
        '
        'Label_ShowMessage_Shadow
        '
        Me.Label_ShowMessage_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.Label_ShowMessage_Shadow.Enabled = False
        Me.Label_ShowMessage_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_ShowMessage_Shadow.Location = New System.Drawing.Point(591, 694)
        Me.Label_ShowMessage_Shadow.Name = "Label_ShowMessage_Shadow"
        Me.Label_ShowMessage_Shadow.Size = New System.Drawing.Size(140, 24)
        Me.Label_ShowMessage_Shadow.TabIndex = 6
        Me.Label_ShowMessage_Shadow.UseVisualStyleBackColor = False
        '
        'Panel_Player
        '
        Me.Panel_Player.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_Player.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Panel_Player.Controls.Add(Me.SoundPlayer)
        Me.Panel_Player.Location = New System.Drawing.Point(587, 420)
        Me.Panel_Player.Name = "Panel_Player"
        Me.Panel_Player.Size = New System.Drawing.Size(290, 175)
        Me.Panel_Player.TabIndex = 7
        Me.Panel_Player.Visible = False
        '
        'SoundPlayer
        '
        Me.SoundPlayer.Enabled = True
        Me.SoundPlayer.Location = New System.Drawing.Point(31, 116)
        Me.SoundPlayer.Name = "SoundPlayer"
        Me.SoundPlayer.Size = New System.Drawing.Size(229, 45)
        Me.SoundPlayer.TabIndex = 0
        '
        'Button_PlayerShadow
        '
        Me.Button_PlayerShadow.BackColor = System.Drawing.Color.DimGray
        Me.Button_PlayerShadow.Enabled = False
        Me.Button_PlayerShadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_PlayerShadow.Location = New System.Drawing.Point(592, 425)
        Me.Button_PlayerShadow.Name = "Button_PlayerShadow"
        Me.Button_PlayerShadow.Size = New System.Drawing.Size(290, 175)
        Me.Button_PlayerShadow.TabIndex = 8
        Me.Button_PlayerShadow.UseVisualStyleBackColor = False
        Me.Button_PlayerShadow.Visible = False
        '
        'block1
        '
        Me.block1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block1.Enabled = False
        Me.block1.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block1.Location = New System.Drawing.Point(587, 400)
        Me.block1.Name = "block1"
        Me.block1.Size = New System.Drawing.Size(20, 12)
        Me.block1.TabIndex = 9
        Me.block1.UseVisualStyleBackColor = False
        Me.block1.Visible = False
        '
        'block2
        '
        Me.block2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block2.Enabled = False
        Me.block2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block2.Location = New System.Drawing.Point(611, 400)
        Me.block2.Name = "block2"
        Me.block2.Size = New System.Drawing.Size(20, 12)
        Me.block2.TabIndex = 10
        Me.block2.UseVisualStyleBackColor = False
        Me.block2.Visible = False
        '
        'block3
        '
        Me.block3.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block3.Enabled = False
        Me.block3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block3.Location = New System.Drawing.Point(635, 400)
        Me.block3.Name = "block3"
        Me.block3.Size = New System.Drawing.Size(20, 12)
        Me.block3.TabIndex = 11
        Me.block3.UseVisualStyleBackColor = False
        Me.block3.Visible = False
        '
        'block4
        '
        Me.block4.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block4.Enabled = False
        Me.block4.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block4.Location = New System.Drawing.Point(659, 400)
        Me.block4.Name = "block4"
        Me.block4.Size = New System.Drawing.Size(20, 12)
        Me.block4.TabIndex = 12
        Me.block4.UseVisualStyleBackColor = False
        Me.block4.Visible = False
        '
        'block5
        '
        Me.block5.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block5.Enabled = False
        Me.block5.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block5.Location = New System.Drawing.Point(683, 400)
        Me.block5.Name = "block5"
        Me.block5.Size = New System.Drawing.Size(20, 12)
        Me.block5.TabIndex = 13
        Me.block5.UseVisualStyleBackColor = False
        Me.block5.Visible = False
        '
        'block6
        '
        Me.block6.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block6.Enabled = False
        Me.block6.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block6.Location = New System.Drawing.Point(707, 400)
        Me.block6.Name = "block6"
        Me.block6.Size = New System.Drawing.Size(20, 12)
        Me.block6.TabIndex = 14
        Me.block6.UseVisualStyleBackColor = False
        Me.block6.Visible = False
        '
        'block7
        '
        Me.block7.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block7.Enabled = False
        Me.block7.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block7.Location = New System.Drawing.Point(731, 400)
        Me.block7.Name = "block7"
        Me.block7.Size = New System.Drawing.Size(20, 12)
        Me.block7.TabIndex = 15
        Me.block7.UseVisualStyleBackColor = False
        Me.block7.Visible = False
        '
        'block8
        '
        Me.block8.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block8.Enabled = False
        Me.block8.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block8.Location = New System.Drawing.Point(755, 400)
        Me.block8.Name = "block8"
        Me.block8.Size = New System.Drawing.Size(20, 12)
        Me.block8.TabIndex = 16
        Me.block8.UseVisualStyleBackColor = False
        Me.block8.Visible = False
        '
        'block9
        '
        Me.block9.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block9.Enabled = False
        Me.block9.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block9.Location = New System.Drawing.Point(779, 400)
        Me.block9.Name = "block9"
        Me.block9.Size = New System.Drawing.Size(20, 12)
        Me.block9.TabIndex = 17
        Me.block9.UseVisualStyleBackColor = False
        Me.block9.Visible = False
        '
        'block10
        '
        Me.block10.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(192, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.block10.Enabled = False
        Me.block10.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.block10.Location = New System.Drawing.Point(803, 400)
        Me.block10.Name = "block10"
        Me.block10.Size = New System.Drawing.Size(20, 12)
        Me.block10.TabIndex = 18
        Me.block10.UseVisualStyleBackColor = False
        Me.block10.Visible = False
        '
        'TimeDisplay
        '
        Me.TimeDisplay.AutoSize = True
        Me.TimeDisplay.BackColor = System.Drawing.Color.White
        Me.TimeDisplay.Font = New System.Drawing.Font("Georgia", 12!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeDisplay.Location = New System.Drawing.Point(587, 29)
        Me.TimeDisplay.Name = "TimeDisplay"
        Me.TimeDisplay.Padding = New System.Windows.Forms.Padding(4)
        Me.TimeDisplay.TabIndex = 19
        Me.TimeDisplay.Visible = False
        '
        'TimeDisplay_Shadow
        '
        Me.TimeDisplay_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.TimeDisplay_Shadow.Enabled = False
        Me.TimeDisplay_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TimeDisplay_Shadow.Location = New System.Drawing.Point(592, 34)
        Me.TimeDisplay_Shadow.Name = "TimeDisplay_Shadow"
        Me.TimeDisplay_Shadow.Size = New System.Drawing.Size(100, 26)
        Me.TimeDisplay_Shadow.TabIndex = 20
        Me.TimeDisplay_Shadow.UseVisualStyleBackColor = False
        Me.TimeDisplay_Shadow.Visible = False
        '
        'TimeLeft
        '
        Me.TimeLeft.Controls.Add(Me.TimeLeft_Phase)
        Me.TimeLeft.Controls.Add(Me.CounterDisplay)
        Me.TimeLeft.Controls.Add(Me.TimeLeft_Seconds)
        Me.TimeLeft.Controls.Add(Me.TimeLeft_Base)
        Me.TimeLeft.Controls.Add(Me.TimeLeft_Shadow)
        Me.TimeLeft.Location = New System.Drawing.Point(587, 70)
        Me.TimeLeft.Name = "TimeLeft"
        Me.TimeLeft.Size = New System.Drawing.Size(400, 34)
        Me.TimeLeft.TabIndex = 21
        Me.TimeLeft.Visible = False
        '
        'TimeLeft_Phase
        '
        Me.TimeLeft_Phase.AutoSize = True
        Me.TimeLeft_Phase.BackColor = System.Drawing.Color.White
        Me.TimeLeft_Phase.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeLeft_Phase.Location = New System.Drawing.Point(0, 6)
        Me.TimeLeft_Phase.Name = "TimeLeft_Phase"
        Me.TimeLeft_Phase.TabIndex = 0
        '
        'CounterDisplay
        '
        Me.CounterDisplay.AutoSize = True
        Me.CounterDisplay.BackColor = System.Drawing.Color.White
        Me.CounterDisplay.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.CounterDisplay.Location = New System.Drawing.Point(106, 6)
        Me.CounterDisplay.Name = "CounterDisplay"
        Me.CounterDisplay.TabIndex = 1
        Me.CounterDisplay.Text = "0:00"
        '
        'TimeLeft_Seconds
        '
        Me.TimeLeft_Seconds.AutoSize = True
        Me.TimeLeft_Seconds.BackColor = System.Drawing.Color.White
        Me.TimeLeft_Seconds.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TimeLeft_Seconds.Location = New System.Drawing.Point(148, 6)
        Me.TimeLeft_Seconds.Name = "TimeLeft_Seconds"
        Me.TimeLeft_Seconds.TabIndex = 2
        '
        'TimeLeft_Base
        '
        Me.TimeLeft_Base.BackColor = System.Drawing.Color.White
        Me.TimeLeft_Base.Location = New System.Drawing.Point(0, 0)
        Me.TimeLeft_Base.Name = "TimeLeft_Base"
        Me.TimeLeft_Base.Size = New System.Drawing.Size(180, 28)
        Me.TimeLeft_Base.TabIndex = 3
        '
        'TimeLeft_Shadow
        '
        Me.TimeLeft_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.TimeLeft_Shadow.Enabled = False
        Me.TimeLeft_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.TimeLeft_Shadow.Location = New System.Drawing.Point(4, 4)
        Me.TimeLeft_Shadow.Name = "TimeLeft_Shadow"
        Me.TimeLeft_Shadow.Size = New System.Drawing.Size(180, 28)
        Me.TimeLeft_Shadow.TabIndex = 4
        Me.TimeLeft_Shadow.UseVisualStyleBackColor = False
        '
        'Panel_TextDisplay
        '
        Me.Panel_TextDisplay.Controls.Add(Me.Label1)
        Me.Panel_TextDisplay.Controls.Add(Me.RichTextBox1)
        Me.Panel_TextDisplay.Controls.Add(Me.Mask)
        Me.Panel_TextDisplay.Controls.Add(Me.LeftBorder)
        Me.Panel_TextDisplay.Controls.Add(Me.Button_Base)
        Me.Panel_TextDisplay.Location = New System.Drawing.Point(587, 110)
        Me.Panel_TextDisplay.Name = "Panel_TextDisplay"
        Me.Panel_TextDisplay.Size = New System.Drawing.Size(400, 88)
        Me.Panel_TextDisplay.TabIndex = 22
        Me.Panel_TextDisplay.Visible = False
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.BackColor = System.Drawing.Color.White
        Me.Label1.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.Location = New System.Drawing.Point(20, 20)
        Me.Label1.MaximumSize = New System.Drawing.Size(360, 0)
        Me.Label1.Name = "Label1"
        Me.Label1.TabIndex = 0
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.RichTextBox1.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(20, 20)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.ScrollBars = System.Windows.Forms.RichTextBoxScrollBars.Vertical
        Me.RichTextBox1.Size = New System.Drawing.Size(360, 39)
        Me.RichTextBox1.TabIndex = 1
        Me.RichTextBox1.Visible = False
        '
        'Mask
        '
        Me.Mask.BackColor = System.Drawing.Color.White
        Me.Mask.Enabled = False
        Me.Mask.FlatAppearance.BorderSize = 0
        Me.Mask.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Mask.Location = New System.Drawing.Point(20, 21)
        Me.Mask.Name = "Mask"
        Me.Mask.Size = New System.Drawing.Size(4, 37)
        Me.Mask.TabIndex = 2
        Me.Mask.UseVisualStyleBackColor = False
        Me.Mask.Visible = False
        '
        'LeftBorder
        '
        Me.LeftBorder.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.LeftBorder.Location = New System.Drawing.Point(16, 20)
        Me.LeftBorder.Multiline = True
        Me.LeftBorder.Name = "LeftBorder"
        Me.LeftBorder.ReadOnly = True
        Me.LeftBorder.Size = New System.Drawing.Size(4, 39)
        Me.LeftBorder.TabIndex = 3
        Me.LeftBorder.TabStop = False
        Me.LeftBorder.Visible = False
        '
        'Button_Base
        '
        Me.Button_Base.BackColor = System.Drawing.Color.White
        Me.Button_Base.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Base.Location = New System.Drawing.Point(0, 0)
        Me.Button_Base.Name = "Button_Base"
        Me.Button_Base.Size = New System.Drawing.Size(400, 84)
        Me.Button_Base.TabIndex = 4
        Me.Button_Base.TabStop = False
        Me.Button_Base.UseVisualStyleBackColor = False
        '
        'PhaseDisplay
        '
        Me.PhaseDisplay.AutoSize = True
        Me.PhaseDisplay.BackColor = System.Drawing.Color.Transparent
        Me.PhaseDisplay.Font = New System.Drawing.Font("Georgia", 15.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PhaseDisplay.ForeColor = System.Drawing.Color.White
        Me.PhaseDisplay.Location = New System.Drawing.Point(60, 280)
        Me.PhaseDisplay.Name = "PhaseDisplay"
        Me.PhaseDisplay.TabIndex = 23
        Me.PhaseDisplay.Visible = False
        '
        'DoorCoverLeft
        '
        Me.DoorCoverLeft.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DoorCoverLeft.Enabled = False
        Me.DoorCoverLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DoorCoverLeft.Location = New System.Drawing.Point(21, 60)
        Me.DoorCoverLeft.Name = "DoorCoverLeft"
        Me.DoorCoverLeft.Size = New System.Drawing.Size(20, 480)
        Me.DoorCoverLeft.TabIndex = 24
        Me.DoorCoverLeft.UseVisualStyleBackColor = False
        Me.DoorCoverLeft.Visible = False
        '
        'DoorCoverRight
        '
        Me.DoorCoverRight.BackColor = System.Drawing.Color.FromArgb(CType(CType(96, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.DoorCoverRight.Enabled = False
        Me.DoorCoverRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.DoorCoverRight.Location = New System.Drawing.Point(371, 60)
        Me.DoorCoverRight.Name = "DoorCoverRight"
        Me.DoorCoverRight.Size = New System.Drawing.Size(20, 480)
        Me.DoorCoverRight.TabIndex = 25
        Me.DoorCoverRight.UseVisualStyleBackColor = False
        Me.DoorCoverRight.Visible = False
        '
        'LeftDoor
        '
        Me.LeftDoor.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LeftDoor.FlatAppearance.BorderSize = 0
        Me.LeftDoor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LeftDoor.Location = New System.Drawing.Point(41, 60)
        Me.LeftDoor.Name = "LeftDoor"
        Me.LeftDoor.Size = New System.Drawing.Size(165, 480)
        Me.LeftDoor.TabIndex = 26
        Me.LeftDoor.TabStop = False
        Me.LeftDoor.UseVisualStyleBackColor = False
        Me.LeftDoor.Visible = False
        '
        'RightDoor
        '
        Me.RightDoor.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.RightDoor.FlatAppearance.BorderSize = 0
        Me.RightDoor.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RightDoor.Location = New System.Drawing.Point(206, 60)
        Me.RightDoor.Name = "RightDoor"
        Me.RightDoor.Size = New System.Drawing.Size(165, 480)
        Me.RightDoor.TabIndex = 27
        Me.RightDoor.TabStop = False
        Me.RightDoor.UseVisualStyleBackColor = False
        Me.RightDoor.Visible = False
        '
        'PictureBox1
        '
        Me.PictureBox1.Location = New System.Drawing.Point(41, 60)
        Me.PictureBox1.Name = "PictureBox1"
        Me.PictureBox1.Size = New System.Drawing.Size(400, 300)
        Me.PictureBox1.SizeMode = System.Windows.Forms.PictureBoxSizeMode.StretchImage
        Me.PictureBox1.TabIndex = 28
        Me.PictureBox1.TabStop = False
        Me.PictureBox1.Visible = False
        '
        'Shadow
        '
        Me.Shadow.BackColor = System.Drawing.Color.DimGray
        Me.Shadow.Enabled = False
        Me.Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Shadow.Location = New System.Drawing.Point(51, 70)
        Me.Shadow.Name = "Shadow"
        Me.Shadow.Size = New System.Drawing.Size(399, 300)
        Me.Shadow.TabIndex = 29
        Me.Shadow.UseVisualStyleBackColor = False
        Me.Shadow.Visible = False
        '
        'Limits
        '
        Me.Limits.BackColor = System.Drawing.Color.Transparent
        Me.Limits.Enabled = False
        Me.Limits.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Limits.Location = New System.Drawing.Point(41, 60)
        Me.Limits.Name = "Limits"
        Me.Limits.Size = New System.Drawing.Size(660, 480)
        Me.Limits.TabIndex = 30
        Me.Limits.UseVisualStyleBackColor = False
        Me.Limits.Visible = False
        '
        'Button_DisplayPage
        '
        Me.Button_DisplayPage.Image = My.Resources.FullScreen
        Me.Button_DisplayPage.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_DisplayPage.Location = New System.Drawing.Point(200, 478)
        Me.Button_DisplayPage.Name = "Button_DisplayPage"
        Me.Button_DisplayPage.Size = New System.Drawing.Size(180, 40)
        Me.Button_DisplayPage.TabIndex = 31
        Me.Button_DisplayPage.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_DisplayPage.UseVisualStyleBackColor = False
        Me.Button_DisplayPage.Visible = False
        '
        'Label_Reload
        '
        Me.Label_Reload.AutoSize = True
        Me.Label_Reload.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Label_Reload.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Reload.ForeColor = System.Drawing.Color.Blue
        Me.Label_Reload.Location = New System.Drawing.Point(400, 490)
        Me.Label_Reload.Name = "Label_Reload"
        Me.Label_Reload.TabIndex = 32
        Me.Label_Reload.Visible = False
        '
        'Panel_OnWebPage
        '
        Me.Panel_OnWebPage.Controls.Add(Me.UserControls)
        Me.Panel_OnWebPage.Controls.Add(Me.Button_Volume3)
        Me.Panel_OnWebPage.Controls.Add(Me.UserControls_Instructions)
        Me.Panel_OnWebPage.Controls.Add(Me.UserControls_Shadow)
        Me.Panel_OnWebPage.Controls.Add(Me.LightOn)
        Me.Panel_OnWebPage.Controls.Add(Me.LightOff)
        Me.Panel_OnWebPage.Controls.Add(Me.Label_Record)
        Me.Panel_OnWebPage.Controls.Add(Me.Label_Record_Shadow)
        Me.Panel_OnWebPage.Location = New System.Drawing.Point(41, 550)
        Me.Panel_OnWebPage.Name = "Panel_OnWebPage"
        Me.Panel_OnWebPage.Size = New System.Drawing.Size(790, 150)
        Me.Panel_OnWebPage.TabIndex = 33
        Me.Panel_OnWebPage.Visible = False
        '
        'UserControls
        '
        Me.UserControls.Controls.Add(Me.Button_Next)
        Me.UserControls.Controls.Add(Me.Button_Record)
        Me.UserControls.Controls.Add(Me.Button_Pause)
        Me.UserControls.Controls.Add(Me.Button_Volume2)
        Me.UserControls.Controls.Add(Me.Recording_Instructions)
        Me.UserControls.Location = New System.Drawing.Point(0, 40)
        Me.UserControls.Name = "UserControls"
        Me.UserControls.Size = New System.Drawing.Size(500, 80)
        Me.UserControls.TabIndex = 0
        Me.UserControls.Visible = False
        '
        'Button_Next
        '
        Me.Button_Next.Enabled = False
        Me.Button_Next.Image = My.Resources.start2
        Me.Button_Next.Location = New System.Drawing.Point(0, 0)
        Me.Button_Next.Name = "Button_Next"
        Me.Button_Next.Size = New System.Drawing.Size(110, 50)
        Me.Button_Next.TabIndex = 0
        Me.Button_Next.UseVisualStyleBackColor = False
        '
        'Button_Record
        '
        Me.Button_Record.BackColor = System.Drawing.Color.DarkGray
        Me.Button_Record.Enabled = False
        Me.Button_Record.Image = My.Resources.REC_off
        Me.Button_Record.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button_Record.Location = New System.Drawing.Point(120, 0)
        Me.Button_Record.Name = "Button_Record"
        Me.Button_Record.Size = New System.Drawing.Size(130, 50)
        Me.Button_Record.TabIndex = 1
        Me.Button_Record.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button_Record.UseVisualStyleBackColor = False
        '
        'Button_Pause
        '
        Me.Button_Pause.Enabled = False
        Me.Button_Pause.Location = New System.Drawing.Point(260, 0)
        Me.Button_Pause.Name = "Button_Pause"
        Me.Button_Pause.Size = New System.Drawing.Size(110, 50)
        Me.Button_Pause.TabIndex = 2
        Me.Button_Pause.UseVisualStyleBackColor = False
        '
        'Button_Volume2
        '
        Me.Button_Volume2.Location = New System.Drawing.Point(380, 0)
        Me.Button_Volume2.Name = "Button_Volume2"
        Me.Button_Volume2.Size = New System.Drawing.Size(110, 50)
        Me.Button_Volume2.TabIndex = 3
        Me.Button_Volume2.UseVisualStyleBackColor = False
        '
        'Recording_Instructions
        '
        Me.Recording_Instructions.AutoSize = True
        Me.Recording_Instructions.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Recording_Instructions.Location = New System.Drawing.Point(0, 56)
        Me.Recording_Instructions.Name = "Recording_Instructions"
        Me.Recording_Instructions.TabIndex = 4
        '
        'Button_Volume3
        '
        Me.Button_Volume3.Location = New System.Drawing.Point(500, 40)
        Me.Button_Volume3.Name = "Button_Volume3"
        Me.Button_Volume3.Size = New System.Drawing.Size(110, 50)
        Me.Button_Volume3.TabIndex = 1
        Me.Button_Volume3.UseVisualStyleBackColor = False
        Me.Button_Volume3.Visible = False
        '
        'UserControls_Instructions
        '
        Me.UserControls_Instructions.AutoSize = True
        Me.UserControls_Instructions.BackColor = System.Drawing.Color.LightYellow
        Me.UserControls_Instructions.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.UserControls_Instructions.Location = New System.Drawing.Point(0, 0)
        Me.UserControls_Instructions.MaximumSize = New System.Drawing.Size(480, 0)
        Me.UserControls_Instructions.Name = "UserControls_Instructions"
        Me.UserControls_Instructions.TabIndex = 2
        Me.UserControls_Instructions.Visible = False
        '
        'UserControls_Shadow
        '
        Me.UserControls_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.UserControls_Shadow.Enabled = False
        Me.UserControls_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.UserControls_Shadow.Location = New System.Drawing.Point(3, 4)
        Me.UserControls_Shadow.Name = "UserControls_Shadow"
        Me.UserControls_Shadow.Size = New System.Drawing.Size(480, 30)
        Me.UserControls_Shadow.TabIndex = 3
        Me.UserControls_Shadow.UseVisualStyleBackColor = False
        Me.UserControls_Shadow.Visible = False
        '
        'LightOn
        '
        Me.LightOn.BackColor = System.Drawing.Color.Red
        Me.LightOn.Enabled = False
        Me.LightOn.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LightOn.Location = New System.Drawing.Point(620, 45)
        Me.LightOn.Name = "LightOn"
        Me.LightOn.Size = New System.Drawing.Size(40, 40)
        Me.LightOn.TabIndex = 4
        Me.LightOn.UseVisualStyleBackColor = False
        Me.LightOn.Visible = False
        '
        'LightOff
        '
        Me.LightOff.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.LightOff.Enabled = False
        Me.LightOff.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.LightOff.Location = New System.Drawing.Point(620, 45)
        Me.LightOff.Name = "LightOff"
        Me.LightOff.Size = New System.Drawing.Size(40, 40)
        Me.LightOff.TabIndex = 5
        Me.LightOff.UseVisualStyleBackColor = False
        Me.LightOff.Visible = False
        '
        'Label_Record
        '
        Me.Label_Record.AutoSize = True
        Me.Label_Record.BackColor = System.Drawing.Color.White
        Me.Label_Record.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Record.ForeColor = System.Drawing.Color.Red
        Me.Label_Record.Location = New System.Drawing.Point(670, 55)
        Me.Label_Record.Name = "Label_Record"
        Me.Label_Record.TabIndex = 6
        Me.Label_Record.Visible = False
        '
        'Label_Record_Shadow
        '
        Me.Label_Record_Shadow.BackColor = System.Drawing.Color.DimGray
        Me.Label_Record_Shadow.Enabled = False
        Me.Label_Record_Shadow.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Label_Record_Shadow.Location = New System.Drawing.Point(673, 59)
        Me.Label_Record_Shadow.Name = "Label_Record_Shadow"
        Me.Label_Record_Shadow.Size = New System.Drawing.Size(100, 20)
        Me.Label_Record_Shadow.TabIndex = 7
        Me.Label_Record_Shadow.UseVisualStyleBackColor = False
        Me.Label_Record_Shadow.Visible = False
        '
        'DoorsAndTextDisplay
        '
        Me.DoorsAndTextDisplay.BackColor = System.Drawing.Color.FromArgb(CType(CType(48, Byte), Integer), CType(CType(48, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.DoorsAndTextDisplay.Location = New System.Drawing.Point(0, 0)
        Me.DoorsAndTextDisplay.Name = "DoorsAndTextDisplay"
        Me.DoorsAndTextDisplay.Size = New System.Drawing.Size(1000, 740)
        Me.DoorsAndTextDisplay.TabIndex = 34
        Me.DoorsAndTextDisplay.Visible = False
        '
        'Buttons1
        '
        Me.Buttons1.Controls.Add(Me.Button_Start1)
        Me.Buttons1.Controls.Add(Me.Button_Start2)
        Me.Buttons1.Location = New System.Drawing.Point(600, 0)
        Me.Buttons1.Name = "Buttons1"
        Me.Buttons1.Size = New System.Drawing.Size(300, 70)
        Me.Buttons1.TabIndex = 35
        '
        'Button_Start1
        '
        Me.Button_Start1.Location = New System.Drawing.Point(10, 5)
        Me.Button_Start1.Name = "Button_Start1"
        Me.Button_Start1.Size = New System.Drawing.Size(200, 28)
        Me.Button_Start1.TabIndex = 0
        Me.Button_Start1.Text = "Presentation"
        Me.Button_Start1.UseVisualStyleBackColor = False
        '
        'Button_Start2
        '
        Me.Button_Start2.Location = New System.Drawing.Point(10, 35)
        Me.Button_Start2.Name = "Button_Start2"
        Me.Button_Start2.Size = New System.Drawing.Size(200, 28)
        Me.Button_Start2.TabIndex = 1
        Me.Button_Start2.Text = "Exercise"
        Me.Button_Start2.UseVisualStyleBackColor = False
        '
        'Label_System
        '
        Me.Label_System.AutoSize = True
        Me.Label_System.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_System.Location = New System.Drawing.Point(620, 95)
        Me.Label_System.Name = "Label_System"
        Me.Label_System.TabIndex = 36
        '
        'Button_Open
        '
        Me.Button_Open.Location = New System.Drawing.Point(620, 120)
        Me.Button_Open.Name = "Button_Open"
        Me.Button_Open.Size = New System.Drawing.Size(200, 34)
        Me.Button_Open.TabIndex = 37
        Me.Button_Open.UseVisualStyleBackColor = False
        '
        'Button_New
        '
        Me.Button_New.Location = New System.Drawing.Point(620, 160)
        Me.Button_New.Name = "Button_New"
        Me.Button_New.Size = New System.Drawing.Size(200, 34)
        Me.Button_New.TabIndex = 38
        Me.Button_New.UseVisualStyleBackColor = False
        '
        'Button_Documents
        '
        Me.Button_Documents.Location = New System.Drawing.Point(620, 200)
        Me.Button_Documents.Name = "Button_Documents"
        Me.Button_Documents.Size = New System.Drawing.Size(200, 34)
        Me.Button_Documents.TabIndex = 39
        Me.Button_Documents.UseVisualStyleBackColor = False
        '
        'Button_Help
        '
        Me.Button_Help.Location = New System.Drawing.Point(620, 240)
        Me.Button_Help.Name = "Button_Help"
        Me.Button_Help.Size = New System.Drawing.Size(200, 34)
        Me.Button_Help.TabIndex = 40
        Me.Button_Help.UseVisualStyleBackColor = False
        '
        'Button_Volume
        '
        Me.Button_Volume.Location = New System.Drawing.Point(620, 280)
        Me.Button_Volume.Name = "Button_Volume"
        Me.Button_Volume.Size = New System.Drawing.Size(200, 34)
        Me.Button_Volume.TabIndex = 41
        Me.Button_Volume.UseVisualStyleBackColor = False
        '
        'Button_Teacher
        '
        Me.Button_Teacher.Location = New System.Drawing.Point(620, 320)
        Me.Button_Teacher.Name = "Button_Teacher"
        Me.Button_Teacher.Size = New System.Drawing.Size(200, 34)
        Me.Button_Teacher.TabIndex = 42
        Me.Button_Teacher.UseVisualStyleBackColor = False
        '
        'Button_Reception
        '
        Me.Button_Reception.Location = New System.Drawing.Point(620, 360)
        Me.Button_Reception.Name = "Button_Reception"
        Me.Button_Reception.Size = New System.Drawing.Size(200, 34)
        Me.Button_Reception.TabIndex = 43
        Me.Button_Reception.UseVisualStyleBackColor = False
        '
        'Button_Quit
        '
        Me.Button_Quit.Location = New System.Drawing.Point(620, 400)
        Me.Button_Quit.Name = "Button_Quit"
        Me.Button_Quit.Size = New System.Drawing.Size(200, 34)
        Me.Button_Quit.TabIndex = 44
        Me.Button_Quit.UseVisualStyleBackColor = False
        '
        'Label_Image
        '
        Me.Label_Image.AutoSize = True
        Me.Label_Image.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Image.Location = New System.Drawing.Point(45, 70)
        Me.Label_Image.Name = "Label_Image"
        Me.Label_Image.TabIndex = 45
        '
        'Label_Observation
        '
        Me.Label_Observation.AutoSize = True
        Me.Label_Observation.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Observation.Location = New System.Drawing.Point(350, 70)
        Me.Label_Observation.Name = "Label_Observation"
        Me.Label_Observation.TabIndex = 46
        '
        'Label_Recording
        '
        Me.Label_Recording.AutoSize = True
        Me.Label_Recording.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Recording.Location = New System.Drawing.Point(420, 70)
        Me.Label_Recording.Name = "Label_Recording"
        Me.Label_Recording.TabIndex = 47
        '
        'Label_Writing
        '
        Me.Label_Writing.AutoSize = True
        Me.Label_Writing.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Writing.Location = New System.Drawing.Point(490, 70)
        Me.Label_Writing.Name = "Label_Writing"
        Me.Label_Writing.TabIndex = 48
        '
        'Group1
        '
        Me.Group1.Controls.Add(Me.nom1)
        Me.Group1.Controls.Add(Me.obs1)
        Me.Group1.Controls.Add(Me.rec1)
        Me.Group1.Controls.Add(Me.wri1)
        Me.Group1.Location = New System.Drawing.Point(40, 92)
        Me.Group1.Name = "Group1"
        Me.Group1.Size = New System.Drawing.Size(520, 26)
        Me.Group1.TabIndex = 49
        Me.Group1.Visible = False
        '
        'nom1
        '
        Me.nom1.AllowDrop = True
        Me.nom1.BackColor = System.Drawing.Color.White
        Me.nom1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom1.Location = New System.Drawing.Point(5, 2)
        Me.nom1.Name = "nom1"
        Me.nom1.ReadOnly = True
        Me.nom1.Size = New System.Drawing.Size(300, 22)
        Me.nom1.TabIndex = 0
        '
        'obs1
        '
        Me.obs1.AllowDrop = True
        Me.obs1.BackColor = System.Drawing.Color.White
        Me.obs1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs1.Location = New System.Drawing.Point(320, 2)
        Me.obs1.Name = "obs1"
        Me.obs1.ReadOnly = True
        Me.obs1.Size = New System.Drawing.Size(60, 22)
        Me.obs1.TabIndex = 1
        '
        'rec1
        '
        Me.rec1.AllowDrop = True
        Me.rec1.BackColor = System.Drawing.Color.White
        Me.rec1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec1.Location = New System.Drawing.Point(390, 2)
        Me.rec1.Name = "rec1"
        Me.rec1.ReadOnly = True
        Me.rec1.Size = New System.Drawing.Size(60, 22)
        Me.rec1.TabIndex = 2
        '
        'wri1
        '
        Me.wri1.AllowDrop = True
        Me.wri1.BackColor = System.Drawing.Color.White
        Me.wri1.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri1.Location = New System.Drawing.Point(460, 2)
        Me.wri1.Name = "wri1"
        Me.wri1.ReadOnly = True
        Me.wri1.Size = New System.Drawing.Size(55, 22)
        Me.wri1.TabIndex = 3
        '
        'Group2
        '
        Me.Group2.Controls.Add(Me.nom2)
        Me.Group2.Controls.Add(Me.obs2)
        Me.Group2.Controls.Add(Me.rec2)
        Me.Group2.Controls.Add(Me.wri2)
        Me.Group2.Location = New System.Drawing.Point(40, 118)
        Me.Group2.Name = "Group2"
        Me.Group2.Size = New System.Drawing.Size(520, 26)
        Me.Group2.TabIndex = 50
        Me.Group2.Visible = False
        '
        'nom2
        '
        Me.nom2.AllowDrop = True
        Me.nom2.BackColor = System.Drawing.Color.White
        Me.nom2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom2.Location = New System.Drawing.Point(5, 2)
        Me.nom2.Name = "nom2"
        Me.nom2.ReadOnly = True
        Me.nom2.Size = New System.Drawing.Size(300, 22)
        Me.nom2.TabIndex = 0
        '
        'obs2
        '
        Me.obs2.AllowDrop = True
        Me.obs2.BackColor = System.Drawing.Color.White
        Me.obs2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs2.Location = New System.Drawing.Point(320, 2)
        Me.obs2.Name = "obs2"
        Me.obs2.ReadOnly = True
        Me.obs2.Size = New System.Drawing.Size(60, 22)
        Me.obs2.TabIndex = 1
        '
        'rec2
        '
        Me.rec2.AllowDrop = True
        Me.rec2.BackColor = System.Drawing.Color.White
        Me.rec2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec2.Location = New System.Drawing.Point(390, 2)
        Me.rec2.Name = "rec2"
        Me.rec2.ReadOnly = True
        Me.rec2.Size = New System.Drawing.Size(60, 22)
        Me.rec2.TabIndex = 2
        '
        'wri2
        '
        Me.wri2.AllowDrop = True
        Me.wri2.BackColor = System.Drawing.Color.White
        Me.wri2.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri2.Location = New System.Drawing.Point(460, 2)
        Me.wri2.Name = "wri2"
        Me.wri2.ReadOnly = True
        Me.wri2.Size = New System.Drawing.Size(55, 22)
        Me.wri2.TabIndex = 3
        '
        'Group3
        '
        Me.Group3.Controls.Add(Me.nom3)
        Me.Group3.Controls.Add(Me.obs3)
        Me.Group3.Controls.Add(Me.rec3)
        Me.Group3.Controls.Add(Me.wri3)
        Me.Group3.Location = New System.Drawing.Point(40, 144)
        Me.Group3.Name = "Group3"
        Me.Group3.Size = New System.Drawing.Size(520, 26)
        Me.Group3.TabIndex = 51
        Me.Group3.Visible = False
        '
        'nom3
        '
        Me.nom3.AllowDrop = True
        Me.nom3.BackColor = System.Drawing.Color.White
        Me.nom3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom3.Location = New System.Drawing.Point(5, 2)
        Me.nom3.Name = "nom3"
        Me.nom3.ReadOnly = True
        Me.nom3.Size = New System.Drawing.Size(300, 22)
        Me.nom3.TabIndex = 0
        '
        'obs3
        '
        Me.obs3.AllowDrop = True
        Me.obs3.BackColor = System.Drawing.Color.White
        Me.obs3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs3.Location = New System.Drawing.Point(320, 2)
        Me.obs3.Name = "obs3"
        Me.obs3.ReadOnly = True
        Me.obs3.Size = New System.Drawing.Size(60, 22)
        Me.obs3.TabIndex = 1
        '
        'rec3
        '
        Me.rec3.AllowDrop = True
        Me.rec3.BackColor = System.Drawing.Color.White
        Me.rec3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec3.Location = New System.Drawing.Point(390, 2)
        Me.rec3.Name = "rec3"
        Me.rec3.ReadOnly = True
        Me.rec3.Size = New System.Drawing.Size(60, 22)
        Me.rec3.TabIndex = 2
        '
        'wri3
        '
        Me.wri3.AllowDrop = True
        Me.wri3.BackColor = System.Drawing.Color.White
        Me.wri3.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri3.Location = New System.Drawing.Point(460, 2)
        Me.wri3.Name = "wri3"
        Me.wri3.ReadOnly = True
        Me.wri3.Size = New System.Drawing.Size(55, 22)
        Me.wri3.TabIndex = 3
        '
        'Group4
        '
        Me.Group4.Controls.Add(Me.nom4)
        Me.Group4.Controls.Add(Me.obs4)
        Me.Group4.Controls.Add(Me.rec4)
        Me.Group4.Controls.Add(Me.wri4)
        Me.Group4.Location = New System.Drawing.Point(40, 170)
        Me.Group4.Name = "Group4"
        Me.Group4.Size = New System.Drawing.Size(520, 26)
        Me.Group4.TabIndex = 52
        Me.Group4.Visible = False
        '
        'nom4
        '
        Me.nom4.AllowDrop = True
        Me.nom4.BackColor = System.Drawing.Color.White
        Me.nom4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom4.Location = New System.Drawing.Point(5, 2)
        Me.nom4.Name = "nom4"
        Me.nom4.ReadOnly = True
        Me.nom4.Size = New System.Drawing.Size(300, 22)
        Me.nom4.TabIndex = 0
        '
        'obs4
        '
        Me.obs4.AllowDrop = True
        Me.obs4.BackColor = System.Drawing.Color.White
        Me.obs4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs4.Location = New System.Drawing.Point(320, 2)
        Me.obs4.Name = "obs4"
        Me.obs4.ReadOnly = True
        Me.obs4.Size = New System.Drawing.Size(60, 22)
        Me.obs4.TabIndex = 1
        '
        'rec4
        '
        Me.rec4.AllowDrop = True
        Me.rec4.BackColor = System.Drawing.Color.White
        Me.rec4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec4.Location = New System.Drawing.Point(390, 2)
        Me.rec4.Name = "rec4"
        Me.rec4.ReadOnly = True
        Me.rec4.Size = New System.Drawing.Size(60, 22)
        Me.rec4.TabIndex = 2
        '
        'wri4
        '
        Me.wri4.AllowDrop = True
        Me.wri4.BackColor = System.Drawing.Color.White
        Me.wri4.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri4.Location = New System.Drawing.Point(460, 2)
        Me.wri4.Name = "wri4"
        Me.wri4.ReadOnly = True
        Me.wri4.Size = New System.Drawing.Size(55, 22)
        Me.wri4.TabIndex = 3
        '
        'Group5
        '
        Me.Group5.Controls.Add(Me.nom5)
        Me.Group5.Controls.Add(Me.obs5)
        Me.Group5.Controls.Add(Me.rec5)
        Me.Group5.Controls.Add(Me.wri5)
        Me.Group5.Location = New System.Drawing.Point(40, 196)
        Me.Group5.Name = "Group5"
        Me.Group5.Size = New System.Drawing.Size(520, 26)
        Me.Group5.TabIndex = 53
        Me.Group5.Visible = False
        '
        'nom5
        '
        Me.nom5.AllowDrop = True
        Me.nom5.BackColor = System.Drawing.Color.White
        Me.nom5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom5.Location = New System.Drawing.Point(5, 2)
        Me.nom5.Name = "nom5"
        Me.nom5.ReadOnly = True
        Me.nom5.Size = New System.Drawing.Size(300, 22)
        Me.nom5.TabIndex = 0
        '
        'obs5
        '
        Me.obs5.AllowDrop = True
        Me.obs5.BackColor = System.Drawing.Color.White
        Me.obs5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs5.Location = New System.Drawing.Point(320, 2)
        Me.obs5.Name = "obs5"
        Me.obs5.ReadOnly = True
        Me.obs5.Size = New System.Drawing.Size(60, 22)
        Me.obs5.TabIndex = 1
        '
        'rec5
        '
        Me.rec5.AllowDrop = True
        Me.rec5.BackColor = System.Drawing.Color.White
        Me.rec5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec5.Location = New System.Drawing.Point(390, 2)
        Me.rec5.Name = "rec5"
        Me.rec5.ReadOnly = True
        Me.rec5.Size = New System.Drawing.Size(60, 22)
        Me.rec5.TabIndex = 2
        '
        'wri5
        '
        Me.wri5.AllowDrop = True
        Me.wri5.BackColor = System.Drawing.Color.White
        Me.wri5.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri5.Location = New System.Drawing.Point(460, 2)
        Me.wri5.Name = "wri5"
        Me.wri5.ReadOnly = True
        Me.wri5.Size = New System.Drawing.Size(55, 22)
        Me.wri5.TabIndex = 3
        '
        'Group6
        '
        Me.Group6.Controls.Add(Me.nom6)
        Me.Group6.Controls.Add(Me.obs6)
        Me.Group6.Controls.Add(Me.rec6)
        Me.Group6.Controls.Add(Me.wri6)
        Me.Group6.Location = New System.Drawing.Point(40, 222)
        Me.Group6.Name = "Group6"
        Me.Group6.Size = New System.Drawing.Size(520, 26)
        Me.Group6.TabIndex = 54
        Me.Group6.Visible = False
        '
        'nom6
        '
        Me.nom6.AllowDrop = True
        Me.nom6.BackColor = System.Drawing.Color.White
        Me.nom6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom6.Location = New System.Drawing.Point(5, 2)
        Me.nom6.Name = "nom6"
        Me.nom6.ReadOnly = True
        Me.nom6.Size = New System.Drawing.Size(300, 22)
        Me.nom6.TabIndex = 0
        '
        'obs6
        '
        Me.obs6.AllowDrop = True
        Me.obs6.BackColor = System.Drawing.Color.White
        Me.obs6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs6.Location = New System.Drawing.Point(320, 2)
        Me.obs6.Name = "obs6"
        Me.obs6.ReadOnly = True
        Me.obs6.Size = New System.Drawing.Size(60, 22)
        Me.obs6.TabIndex = 1
        '
        'rec6
        '
        Me.rec6.AllowDrop = True
        Me.rec6.BackColor = System.Drawing.Color.White
        Me.rec6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec6.Location = New System.Drawing.Point(390, 2)
        Me.rec6.Name = "rec6"
        Me.rec6.ReadOnly = True
        Me.rec6.Size = New System.Drawing.Size(60, 22)
        Me.rec6.TabIndex = 2
        '
        'wri6
        '
        Me.wri6.AllowDrop = True
        Me.wri6.BackColor = System.Drawing.Color.White
        Me.wri6.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri6.Location = New System.Drawing.Point(460, 2)
        Me.wri6.Name = "wri6"
        Me.wri6.ReadOnly = True
        Me.wri6.Size = New System.Drawing.Size(55, 22)
        Me.wri6.TabIndex = 3
        '
        'Group7
        '
        Me.Group7.Controls.Add(Me.nom7)
        Me.Group7.Controls.Add(Me.obs7)
        Me.Group7.Controls.Add(Me.rec7)
        Me.Group7.Controls.Add(Me.wri7)
        Me.Group7.Location = New System.Drawing.Point(40, 248)
        Me.Group7.Name = "Group7"
        Me.Group7.Size = New System.Drawing.Size(520, 26)
        Me.Group7.TabIndex = 55
        Me.Group7.Visible = False
        '
        'nom7
        '
        Me.nom7.AllowDrop = True
        Me.nom7.BackColor = System.Drawing.Color.White
        Me.nom7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom7.Location = New System.Drawing.Point(5, 2)
        Me.nom7.Name = "nom7"
        Me.nom7.ReadOnly = True
        Me.nom7.Size = New System.Drawing.Size(300, 22)
        Me.nom7.TabIndex = 0
        '
        'obs7
        '
        Me.obs7.AllowDrop = True
        Me.obs7.BackColor = System.Drawing.Color.White
        Me.obs7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs7.Location = New System.Drawing.Point(320, 2)
        Me.obs7.Name = "obs7"
        Me.obs7.ReadOnly = True
        Me.obs7.Size = New System.Drawing.Size(60, 22)
        Me.obs7.TabIndex = 1
        '
        'rec7
        '
        Me.rec7.AllowDrop = True
        Me.rec7.BackColor = System.Drawing.Color.White
        Me.rec7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec7.Location = New System.Drawing.Point(390, 2)
        Me.rec7.Name = "rec7"
        Me.rec7.ReadOnly = True
        Me.rec7.Size = New System.Drawing.Size(60, 22)
        Me.rec7.TabIndex = 2
        '
        'wri7
        '
        Me.wri7.AllowDrop = True
        Me.wri7.BackColor = System.Drawing.Color.White
        Me.wri7.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri7.Location = New System.Drawing.Point(460, 2)
        Me.wri7.Name = "wri7"
        Me.wri7.ReadOnly = True
        Me.wri7.Size = New System.Drawing.Size(55, 22)
        Me.wri7.TabIndex = 3
        '
        'Group8
        '
        Me.Group8.Controls.Add(Me.nom8)
        Me.Group8.Controls.Add(Me.obs8)
        Me.Group8.Controls.Add(Me.rec8)
        Me.Group8.Controls.Add(Me.wri8)
        Me.Group8.Location = New System.Drawing.Point(40, 274)
        Me.Group8.Name = "Group8"
        Me.Group8.Size = New System.Drawing.Size(520, 26)
        Me.Group8.TabIndex = 56
        Me.Group8.Visible = False
        '
        'nom8
        '
        Me.nom8.AllowDrop = True
        Me.nom8.BackColor = System.Drawing.Color.White
        Me.nom8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom8.Location = New System.Drawing.Point(5, 2)
        Me.nom8.Name = "nom8"
        Me.nom8.ReadOnly = True
        Me.nom8.Size = New System.Drawing.Size(300, 22)
        Me.nom8.TabIndex = 0
        '
        'obs8
        '
        Me.obs8.AllowDrop = True
        Me.obs8.BackColor = System.Drawing.Color.White
        Me.obs8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs8.Location = New System.Drawing.Point(320, 2)
        Me.obs8.Name = "obs8"
        Me.obs8.ReadOnly = True
        Me.obs8.Size = New System.Drawing.Size(60, 22)
        Me.obs8.TabIndex = 1
        '
        'rec8
        '
        Me.rec8.AllowDrop = True
        Me.rec8.BackColor = System.Drawing.Color.White
        Me.rec8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec8.Location = New System.Drawing.Point(390, 2)
        Me.rec8.Name = "rec8"
        Me.rec8.ReadOnly = True
        Me.rec8.Size = New System.Drawing.Size(60, 22)
        Me.rec8.TabIndex = 2
        '
        'wri8
        '
        Me.wri8.AllowDrop = True
        Me.wri8.BackColor = System.Drawing.Color.White
        Me.wri8.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri8.Location = New System.Drawing.Point(460, 2)
        Me.wri8.Name = "wri8"
        Me.wri8.ReadOnly = True
        Me.wri8.Size = New System.Drawing.Size(55, 22)
        Me.wri8.TabIndex = 3
        '
        'Group9
        '
        Me.Group9.Controls.Add(Me.nom9)
        Me.Group9.Controls.Add(Me.obs9)
        Me.Group9.Controls.Add(Me.rec9)
        Me.Group9.Controls.Add(Me.wri9)
        Me.Group9.Location = New System.Drawing.Point(40, 300)
        Me.Group9.Name = "Group9"
        Me.Group9.Size = New System.Drawing.Size(520, 26)
        Me.Group9.TabIndex = 57
        Me.Group9.Visible = False
        '
        'nom9
        '
        Me.nom9.AllowDrop = True
        Me.nom9.BackColor = System.Drawing.Color.White
        Me.nom9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom9.Location = New System.Drawing.Point(5, 2)
        Me.nom9.Name = "nom9"
        Me.nom9.ReadOnly = True
        Me.nom9.Size = New System.Drawing.Size(300, 22)
        Me.nom9.TabIndex = 0
        '
        'obs9
        '
        Me.obs9.AllowDrop = True
        Me.obs9.BackColor = System.Drawing.Color.White
        Me.obs9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs9.Location = New System.Drawing.Point(320, 2)
        Me.obs9.Name = "obs9"
        Me.obs9.ReadOnly = True
        Me.obs9.Size = New System.Drawing.Size(60, 22)
        Me.obs9.TabIndex = 1
        '
        'rec9
        '
        Me.rec9.AllowDrop = True
        Me.rec9.BackColor = System.Drawing.Color.White
        Me.rec9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec9.Location = New System.Drawing.Point(390, 2)
        Me.rec9.Name = "rec9"
        Me.rec9.ReadOnly = True
        Me.rec9.Size = New System.Drawing.Size(60, 22)
        Me.rec9.TabIndex = 2
        '
        'wri9
        '
        Me.wri9.AllowDrop = True
        Me.wri9.BackColor = System.Drawing.Color.White
        Me.wri9.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri9.Location = New System.Drawing.Point(460, 2)
        Me.wri9.Name = "wri9"
        Me.wri9.ReadOnly = True
        Me.wri9.Size = New System.Drawing.Size(55, 22)
        Me.wri9.TabIndex = 3
        '
        'Group10
        '
        Me.Group10.Controls.Add(Me.nom10)
        Me.Group10.Controls.Add(Me.obs10)
        Me.Group10.Controls.Add(Me.rec10)
        Me.Group10.Controls.Add(Me.wri10)
        Me.Group10.Location = New System.Drawing.Point(40, 326)
        Me.Group10.Name = "Group10"
        Me.Group10.Size = New System.Drawing.Size(520, 26)
        Me.Group10.TabIndex = 58
        Me.Group10.Visible = False
        '
        'nom10
        '
        Me.nom10.AllowDrop = True
        Me.nom10.BackColor = System.Drawing.Color.White
        Me.nom10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.nom10.Location = New System.Drawing.Point(5, 2)
        Me.nom10.Name = "nom10"
        Me.nom10.ReadOnly = True
        Me.nom10.Size = New System.Drawing.Size(300, 22)
        Me.nom10.TabIndex = 0
        '
        'obs10
        '
        Me.obs10.AllowDrop = True
        Me.obs10.BackColor = System.Drawing.Color.White
        Me.obs10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.obs10.Location = New System.Drawing.Point(320, 2)
        Me.obs10.Name = "obs10"
        Me.obs10.ReadOnly = True
        Me.obs10.Size = New System.Drawing.Size(60, 22)
        Me.obs10.TabIndex = 1
        '
        'rec10
        '
        Me.rec10.AllowDrop = True
        Me.rec10.BackColor = System.Drawing.Color.White
        Me.rec10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.rec10.Location = New System.Drawing.Point(390, 2)
        Me.rec10.Name = "rec10"
        Me.rec10.ReadOnly = True
        Me.rec10.Size = New System.Drawing.Size(60, 22)
        Me.rec10.TabIndex = 2
        '
        'wri10
        '
        Me.wri10.AllowDrop = True
        Me.wri10.BackColor = System.Drawing.Color.White
        Me.wri10.Cursor = System.Windows.Forms.Cursors.Hand
        Me.wri10.Location = New System.Drawing.Point(460, 2)
        Me.wri10.Name = "wri10"
        Me.wri10.ReadOnly = True
        Me.wri10.Size = New System.Drawing.Size(55, 22)
        Me.wri10.TabIndex = 3
        '
        'Group_Tools
        '
        Me.Group_Tools.Controls.Add(Me.Button_Bigger)
        Me.Group_Tools.Controls.Add(Me.Button_Smaller)
        Me.Group_Tools.Controls.Add(Me.Limits_Caption)
        Me.Group_Tools.Location = New System.Drawing.Point(40, 92)
        Me.Group_Tools.Name = "Group_Tools"
        Me.Group_Tools.Size = New System.Drawing.Size(520, 40)
        Me.Group_Tools.TabIndex = 59
        '
        'Button_Bigger
        '
        Me.Button_Bigger.Location = New System.Drawing.Point(0, 5)
        Me.Button_Bigger.Name = "Button_Bigger"
        Me.Button_Bigger.Size = New System.Drawing.Size(120, 28)
        Me.Button_Bigger.TabIndex = 0
        Me.Button_Bigger.UseVisualStyleBackColor = False
        '
        'Button_Smaller
        '
        Me.Button_Smaller.Location = New System.Drawing.Point(125, 5)
        Me.Button_Smaller.Name = "Button_Smaller"
        Me.Button_Smaller.Size = New System.Drawing.Size(120, 28)
        Me.Button_Smaller.TabIndex = 1
        Me.Button_Smaller.UseVisualStyleBackColor = False
        '
        'Limits_Caption
        '
        Me.Limits_Caption.Enabled = False
        Me.Limits_Caption.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Limits_Caption.Location = New System.Drawing.Point(250, 5)
        Me.Limits_Caption.Name = "Limits_Caption"
        Me.Limits_Caption.Size = New System.Drawing.Size(260, 28)
        Me.Limits_Caption.TabIndex = 2
        Me.Limits_Caption.UseVisualStyleBackColor = False
        '
        'Line_ToolLeft
        '
        Me.Line_ToolLeft.BackColor = System.Drawing.Color.Gray
        Me.Line_ToolLeft.Enabled = False
        Me.Line_ToolLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_ToolLeft.Location = New System.Drawing.Point(36, 22)
        Me.Line_ToolLeft.Name = "Line_ToolLeft"
        Me.Line_ToolLeft.Size = New System.Drawing.Size(3, 72)
        Me.Line_ToolLeft.TabIndex = 60
        Me.Line_ToolLeft.UseVisualStyleBackColor = False
        '
        'Line_ToolRight
        '
        Me.Line_ToolRight.BackColor = System.Drawing.Color.Gray
        Me.Line_ToolRight.Enabled = False
        Me.Line_ToolRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Line_ToolRight.Location = New System.Drawing.Point(561, 22)
        Me.Line_ToolRight.Name = "Line_ToolRight"
        Me.Line_ToolRight.Size = New System.Drawing.Size(3, 72)
        Me.Line_ToolRight.TabIndex = 61
        Me.Line_ToolRight.UseVisualStyleBackColor = False
        '
        'Buttons2
        '
        Me.Buttons2.Controls.Add(Me.Details_Button)
        Me.Buttons2.Controls.Add(Me.Button_FrameLeft)
        Me.Buttons2.Controls.Add(Me.Button_FrameRight)
        Me.Buttons2.Controls.Add(Me.Label_PreviewsNo)
        Me.Buttons2.Controls.Add(Me.Dcounter)
        Me.Buttons2.Controls.Add(Me.Button_CounterUp)
        Me.Buttons2.Controls.Add(Me.Button_CounterDown)
        Me.Buttons2.Controls.Add(Me.Label_AttemptsNo)
        Me.Buttons2.Controls.Add(Me.Tcounter)
        Me.Buttons2.Controls.Add(Me.Button_CounterUp2)
        Me.Buttons2.Controls.Add(Me.Button_CounterDown2)
        Me.Buttons2.Location = New System.Drawing.Point(40, 451)
        Me.Buttons2.Name = "Buttons2"
        Me.Buttons2.Size = New System.Drawing.Size(520, 90)
        Me.Buttons2.TabIndex = 62
        Me.Buttons2.Visible = False
        '
        'Details_Button
        '
        Me.Details_Button.Location = New System.Drawing.Point(90, 10)
        Me.Details_Button.Name = "Details_Button"
        Me.Details_Button.Size = New System.Drawing.Size(120, 30)
        Me.Details_Button.TabIndex = 0
        Me.Details_Button.UseVisualStyleBackColor = False
        '
        'Button_FrameLeft
        '
        Me.Button_FrameLeft.BackColor = System.Drawing.Color.Gray
        Me.Button_FrameLeft.Enabled = False
        Me.Button_FrameLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FrameLeft.Location = New System.Drawing.Point(300, 0)
        Me.Button_FrameLeft.Name = "Button_FrameLeft"
        Me.Button_FrameLeft.Size = New System.Drawing.Size(3, 90)
        Me.Button_FrameLeft.TabIndex = 1
        Me.Button_FrameLeft.UseVisualStyleBackColor = False
        '
        'Button_FrameRight
        '
        Me.Button_FrameRight.BackColor = System.Drawing.Color.Gray
        Me.Button_FrameRight.Enabled = False
        Me.Button_FrameRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FrameRight.Location = New System.Drawing.Point(517, 0)
        Me.Button_FrameRight.Name = "Button_FrameRight"
        Me.Button_FrameRight.Size = New System.Drawing.Size(3, 90)
        Me.Button_FrameRight.TabIndex = 2
        Me.Button_FrameRight.UseVisualStyleBackColor = False
        '
        'Label_PreviewsNo
        '
        Me.Label_PreviewsNo.AutoSize = True
        Me.Label_PreviewsNo.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_PreviewsNo.Location = New System.Drawing.Point(310, 10)
        Me.Label_PreviewsNo.Name = "Label_PreviewsNo"
        Me.Label_PreviewsNo.TabIndex = 3
        '
        'Dcounter
        '
        Me.Dcounter.Location = New System.Drawing.Point(310, 35)
        Me.Dcounter.Name = "Dcounter"
        Me.Dcounter.ReadOnly = True
        Me.Dcounter.Size = New System.Drawing.Size(40, 22)
        Me.Dcounter.TabIndex = 4
        Me.Dcounter.Text = "1"
        Me.Dcounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_CounterUp
        '
        Me.Button_CounterUp.BackgroundImage = My.Resources.counterUp
        Me.Button_CounterUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterUp.Location = New System.Drawing.Point(355, 34)
        Me.Button_CounterUp.Name = "Button_CounterUp"
        Me.Button_CounterUp.Size = New System.Drawing.Size(22, 12)
        Me.Button_CounterUp.TabIndex = 5
        Me.Button_CounterUp.UseVisualStyleBackColor = False
        '
        'Button_CounterDown
        '
        Me.Button_CounterDown.BackgroundImage = My.Resources.counterdown
        Me.Button_CounterDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterDown.Location = New System.Drawing.Point(355, 46)
        Me.Button_CounterDown.Name = "Button_CounterDown"
        Me.Button_CounterDown.Size = New System.Drawing.Size(22, 12)
        Me.Button_CounterDown.TabIndex = 6
        Me.Button_CounterDown.UseVisualStyleBackColor = False
        '
        'Label_AttemptsNo
        '
        Me.Label_AttemptsNo.AutoSize = True
        Me.Label_AttemptsNo.Font = New System.Drawing.Font("Georgia", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_AttemptsNo.Location = New System.Drawing.Point(410, 10)
        Me.Label_AttemptsNo.Name = "Label_AttemptsNo"
        Me.Label_AttemptsNo.TabIndex = 7
        '
        'Tcounter
        '
        Me.Tcounter.Location = New System.Drawing.Point(410, 35)
        Me.Tcounter.Name = "Tcounter"
        Me.Tcounter.ReadOnly = True
        Me.Tcounter.Size = New System.Drawing.Size(40, 22)
        Me.Tcounter.TabIndex = 8
        Me.Tcounter.Text = "1"
        Me.Tcounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_CounterUp2
        '
        Me.Button_CounterUp2.BackgroundImage = My.Resources.counterUp
        Me.Button_CounterUp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterUp2.Location = New System.Drawing.Point(455, 34)
        Me.Button_CounterUp2.Name = "Button_CounterUp2"
        Me.Button_CounterUp2.Size = New System.Drawing.Size(22, 12)
        Me.Button_CounterUp2.TabIndex = 9
        Me.Button_CounterUp2.UseVisualStyleBackColor = False
        '
        'Button_CounterDown2
        '
        Me.Button_CounterDown2.BackgroundImage = My.Resources.counterdown
        Me.Button_CounterDown2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterDown2.Location = New System.Drawing.Point(455, 46)
        Me.Button_CounterDown2.Name = "Button_CounterDown2"
        Me.Button_CounterDown2.Size = New System.Drawing.Size(22, 12)
        Me.Button_CounterDown2.TabIndex = 10
        Me.Button_CounterDown2.UseVisualStyleBackColor = False
        '
        'Speech
        '
        Me.Speech.BackColor = System.Drawing.Color.White
        Me.Speech.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Speech.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Speech.Location = New System.Drawing.Point(645, 345)
        Me.Speech.Name = "Speech"
        Me.Speech.Size = New System.Drawing.Size(200, 60)
        Me.Speech.TabIndex = 63
        Me.Speech.UseVisualStyleBackColor = False
        Me.Speech.Visible = False
        '
        'Panel_RoundShape
        '
        Me.Panel_RoundShape.Controls.Add(Me.Button_Animation)
        Me.Panel_RoundShape.Location = New System.Drawing.Point(605, 333)
        Me.Panel_RoundShape.Name = "Panel_RoundShape"
        Me.Panel_RoundShape.Size = New System.Drawing.Size(350, 350)
        Me.Panel_RoundShape.TabIndex = 64
        '
        'Button_Animation
        '
        Me.Button_Animation.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_Animation.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Button_Animation.Enabled = False
        Me.Button_Animation.FlatAppearance.BorderSize = 0
        Me.Button_Animation.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_Animation.Location = New System.Drawing.Point(0, 0)
        Me.Button_Animation.Name = "Button_Animation"
        Me.Button_Animation.Size = New System.Drawing.Size(350, 350)
        Me.Button_Animation.TabIndex = 0
        Me.Button_Animation.UseVisualStyleBackColor = False
        '
        'SoundPlayer2
        '
        Me.SoundPlayer2.Enabled = True
        Me.SoundPlayer2.Location = New System.Drawing.Point(0, 0)
        Me.SoundPlayer2.Name = "SoundPlayer2"
        Me.SoundPlayer2.Size = New System.Drawing.Size(229, 45)
        Me.SoundPlayer2.TabIndex = 65
        Me.SoundPlayer2.Visible = False
        '
        'Panel_Browser
        '
        Me.Panel_Browser.Location = New System.Drawing.Point(996, 736)
        Me.Panel_Browser.Name = "Panel_Browser"
        Me.Panel_Browser.Size = New System.Drawing.Size(2, 2)
        Me.Panel_Browser.TabIndex = 66
        '
        'Panel_Backdrop
        '
        Me.Panel_Backdrop.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.Panel_Backdrop.Location = New System.Drawing.Point(0, 12)
        Me.Panel_Backdrop.Name = "Panel_Backdrop"
        Me.Panel_Backdrop.Size = New System.Drawing.Size(1000, 728)
        Me.Panel_Backdrop.TabIndex = 67
        '
        'Timer_ShowAV
        '
        '
        'Timer_LoadExercise
        '
        Me.Timer_LoadExercise.Interval = 500
        '
        'Timer_HideDoor
        '
        Me.Timer_HideDoor.Interval = 1000
        '
        'Timer_CheckLoading
        '
        Me.Timer_CheckLoading.Interval = 200
        '
        'Timer_Counters
        '
        Me.Timer_Counters.Interval = 250
        '
        'Timer_Animation
        '
        Me.Timer_Animation.Interval = 3000
        '
        'Timer_Counter
        '
        Me.Timer_Counter.Interval = 1000
        '
        'Timer_Restart
        '
        Me.Timer_Restart.Interval = 2000
        '
        'Timer_RunSoundPlayer
        '
        Me.Timer_RunSoundPlayer.Interval = 500
        '
        'Timer_Loading
        '
        Me.Timer_Loading.Interval = 200
        '
        'BackgroundWorker_PlayRecord
        '
        '
        'OpenFileDialog1
        '
        '
        'ImageList1
        '
        Me.ImageList1.ColorDepth = System.Windows.Forms.ColorDepth.Depth32Bit
        Me.ImageList1.ImageSize = New System.Drawing.Size(16, 16)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        '
        'Images
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(1000, 740)
        Me.Controls.Add(Me.FrontDoor)
        Me.Controls.Add(Me.Instructions)
        Me.Controls.Add(Me.Instructions_Shadow)
        Me.Controls.Add(Me.InstructionsList)
        Me.Controls.Add(Me.TextBox_Help2)
        Me.Controls.Add(Me.Label_ShowMessage)
        Me.Controls.Add(Me.Label_ShowMessage_Shadow)
        Me.Controls.Add(Me.Panel_Player)
        Me.Controls.Add(Me.Button_PlayerShadow)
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
        Me.Controls.Add(Me.TimeDisplay)
        Me.Controls.Add(Me.TimeDisplay_Shadow)
        Me.Controls.Add(Me.TimeLeft)
        Me.Controls.Add(Me.Panel_TextDisplay)
        Me.Controls.Add(Me.PhaseDisplay)
        Me.Controls.Add(Me.DoorCoverLeft)
        Me.Controls.Add(Me.DoorCoverRight)
        Me.Controls.Add(Me.LeftDoor)
        Me.Controls.Add(Me.RightDoor)
        Me.Controls.Add(Me.PictureBox1)
        Me.Controls.Add(Me.Shadow)
        Me.Controls.Add(Me.Limits)
        Me.Controls.Add(Me.Button_DisplayPage)
        Me.Controls.Add(Me.Label_Reload)
        Me.Controls.Add(Me.Panel_OnWebPage)
        Me.Controls.Add(Me.DoorsAndTextDisplay)
        Me.Controls.Add(Me.Buttons1)
        Me.Controls.Add(Me.Label_System)
        Me.Controls.Add(Me.Button_Open)
        Me.Controls.Add(Me.Button_New)
        Me.Controls.Add(Me.Button_Documents)
        Me.Controls.Add(Me.Button_Help)
        Me.Controls.Add(Me.Button_Volume)
        Me.Controls.Add(Me.Button_Teacher)
        Me.Controls.Add(Me.Button_Reception)
        Me.Controls.Add(Me.Button_Quit)
        Me.Controls.Add(Me.Label_Image)
        Me.Controls.Add(Me.Label_Observation)
        Me.Controls.Add(Me.Label_Recording)
        Me.Controls.Add(Me.Label_Writing)
        Me.Controls.Add(Me.Group1)
        Me.Controls.Add(Me.Group2)
        Me.Controls.Add(Me.Group3)
        Me.Controls.Add(Me.Group4)
        Me.Controls.Add(Me.Group5)
        Me.Controls.Add(Me.Group6)
        Me.Controls.Add(Me.Group7)
        Me.Controls.Add(Me.Group8)
        Me.Controls.Add(Me.Group9)
        Me.Controls.Add(Me.Group10)
        Me.Controls.Add(Me.Group_Tools)
        Me.Controls.Add(Me.Line_ToolLeft)
        Me.Controls.Add(Me.Line_ToolRight)
        Me.Controls.Add(Me.Buttons2)
        Me.Controls.Add(Me.Speech)
        Me.Controls.Add(Me.Panel_RoundShape)
        Me.Controls.Add(Me.SoundPlayer2)
        Me.Controls.Add(Me.Panel_Browser)
        Me.Controls.Add(Me.Panel_Backdrop)
        Me.DoubleBuffered = True
        Me.KeyPreview = True
        Me.Location = New System.Drawing.Point(0, 0)
        Me.Name = "Images"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Images"
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.PictureBox1, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SoundPlayer2, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_Player.ResumeLayout(False)
        Me.Panel_Player.PerformLayout()
        Me.TimeLeft.ResumeLayout(False)
        Me.TimeLeft.PerformLayout()
        Me.Panel_TextDisplay.ResumeLayout(False)
        Me.Panel_TextDisplay.PerformLayout()
        Me.Panel_OnWebPage.ResumeLayout(False)
        Me.Panel_OnWebPage.PerformLayout()
        Me.UserControls.ResumeLayout(False)
        Me.UserControls.PerformLayout()
        Me.Buttons1.ResumeLayout(False)
        Me.Buttons1.PerformLayout()
        Me.Group1.ResumeLayout(False)
        Me.Group1.PerformLayout()
        Me.Group2.ResumeLayout(False)
        Me.Group2.PerformLayout()
        Me.Group3.ResumeLayout(False)
        Me.Group3.PerformLayout()
        Me.Group4.ResumeLayout(False)
        Me.Group4.PerformLayout()
        Me.Group5.ResumeLayout(False)
        Me.Group5.PerformLayout()
        Me.Group6.ResumeLayout(False)
        Me.Group6.PerformLayout()
        Me.Group7.ResumeLayout(False)
        Me.Group7.PerformLayout()
        Me.Group8.ResumeLayout(False)
        Me.Group8.PerformLayout()
        Me.Group9.ResumeLayout(False)
        Me.Group9.PerformLayout()
        Me.Group10.ResumeLayout(False)
        Me.Group10.PerformLayout()
        Me.Group_Tools.ResumeLayout(False)
        Me.Group_Tools.PerformLayout()
        Me.Buttons2.ResumeLayout(False)
        Me.Buttons2.PerformLayout()
        Me.Panel_RoundShape.ResumeLayout(False)
        Me.Panel_RoundShape.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_Record As System.Windows.Forms.Label
    Friend WithEvents Label_Record_Shadow As System.Windows.Forms.Button
    Friend WithEvents Button_Start2 As System.Windows.Forms.Button
    Friend WithEvents nom1 As System.Windows.Forms.TextBox
    Friend WithEvents obs1 As System.Windows.Forms.TextBox
    Friend WithEvents rec1 As System.Windows.Forms.TextBox
    Friend WithEvents wri1 As System.Windows.Forms.TextBox
    Friend WithEvents Group2 As System.Windows.Forms.Panel
    Friend WithEvents nom2 As System.Windows.Forms.TextBox
    Friend WithEvents obs2 As System.Windows.Forms.TextBox
    Friend WithEvents rec2 As System.Windows.Forms.TextBox
    Friend WithEvents wri2 As System.Windows.Forms.TextBox
    Friend WithEvents Group3 As System.Windows.Forms.Panel
    Friend WithEvents nom3 As System.Windows.Forms.TextBox
    Friend WithEvents obs3 As System.Windows.Forms.TextBox
    Friend WithEvents rec3 As System.Windows.Forms.TextBox
    Friend WithEvents wri3 As System.Windows.Forms.TextBox
    Friend WithEvents Group4 As System.Windows.Forms.Panel
    Friend WithEvents nom4 As System.Windows.Forms.TextBox
    Friend WithEvents obs4 As System.Windows.Forms.TextBox
    Friend WithEvents rec4 As System.Windows.Forms.TextBox
    Friend WithEvents wri4 As System.Windows.Forms.TextBox
    Friend WithEvents Group5 As System.Windows.Forms.Panel
    Friend WithEvents nom5 As System.Windows.Forms.TextBox
    Friend WithEvents obs5 As System.Windows.Forms.TextBox
    Friend WithEvents rec5 As System.Windows.Forms.TextBox
    Friend WithEvents wri5 As System.Windows.Forms.TextBox
    Friend WithEvents Group6 As System.Windows.Forms.Panel
    Friend WithEvents nom6 As System.Windows.Forms.TextBox
    Friend WithEvents obs6 As System.Windows.Forms.TextBox
    Friend WithEvents rec6 As System.Windows.Forms.TextBox
    Friend WithEvents wri6 As System.Windows.Forms.TextBox
    Friend WithEvents Group7 As System.Windows.Forms.Panel
    Friend WithEvents nom7 As System.Windows.Forms.TextBox
    Friend WithEvents obs7 As System.Windows.Forms.TextBox
    Friend WithEvents rec7 As System.Windows.Forms.TextBox
    Friend WithEvents wri7 As System.Windows.Forms.TextBox
    Friend WithEvents Group8 As System.Windows.Forms.Panel
    Friend WithEvents nom8 As System.Windows.Forms.TextBox
    Friend WithEvents obs8 As System.Windows.Forms.TextBox
    Friend WithEvents rec8 As System.Windows.Forms.TextBox
    Friend WithEvents wri8 As System.Windows.Forms.TextBox
    Friend WithEvents Group9 As System.Windows.Forms.Panel
    Friend WithEvents nom9 As System.Windows.Forms.TextBox
    Friend WithEvents obs9 As System.Windows.Forms.TextBox
    Friend WithEvents rec9 As System.Windows.Forms.TextBox
    Friend WithEvents wri9 As System.Windows.Forms.TextBox
    Friend WithEvents Group10 As System.Windows.Forms.Panel
    Friend WithEvents nom10 As System.Windows.Forms.TextBox
    Friend WithEvents obs10 As System.Windows.Forms.TextBox
    Friend WithEvents rec10 As System.Windows.Forms.TextBox
    Friend WithEvents wri10 As System.Windows.Forms.TextBox
    Friend WithEvents Button_CounterUp2 As System.Windows.Forms.Button
    Friend WithEvents Button_CounterDown2 As System.Windows.Forms.Button
    Friend WithEvents Timer_RunSoundPlayer As System.Windows.Forms.Timer
    Friend WithEvents BackgroundWorker_PlayRecord As System.ComponentModel.BackgroundWorker
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
End Class
