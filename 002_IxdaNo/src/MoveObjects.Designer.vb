<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MoveObjects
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
        Me.MoveRecording = New System.Windows.Forms.Panel()
        Me.Label_TitleMR = New System.Windows.Forms.Label()
        Me.Time_DisplayMR = New System.Windows.Forms.Label()
        Me.Button_Earlier10MR = New System.Windows.Forms.Button()
        Me.Button_Earlier1MR = New System.Windows.Forms.Button()
        Me.Button_Later1MR = New System.Windows.Forms.Button()
        Me.Button_Later10MR = New System.Windows.Forms.Button()
        Me.Zones = New System.Windows.Forms.Panel()
        Me.Label_TitleZF = New System.Windows.Forms.Label()
        Me.Time_DisplayZF = New System.Windows.Forms.Label()
        Me.Button_Earlier10ZF = New System.Windows.Forms.Button()
        Me.Button_Earlier1ZF = New System.Windows.Forms.Button()
        Me.Button_Later1ZF = New System.Windows.Forms.Button()
        Me.Button_Later10ZF = New System.Windows.Forms.Button()
        Me.Label_TitleZB = New System.Windows.Forms.Label()
        Me.Time_DisplayZB = New System.Windows.Forms.Label()
        Me.Button_Earlier10ZB = New System.Windows.Forms.Button()
        Me.Button_Earlier1ZB = New System.Windows.Forms.Button()
        Me.Button_Later1ZB = New System.Windows.Forms.Button()
        Me.Button_Later10ZB = New System.Windows.Forms.Button()
        Me.Fixed_Size_Objects = New System.Windows.Forms.Panel()
        Me.Label_Title_Duration = New System.Windows.Forms.Label()
        Me.Duration_Display = New System.Windows.Forms.Label()
        Me.Button_Less1PA = New System.Windows.Forms.Button()
        Me.Button_Less0_5PA = New System.Windows.Forms.Button()
        Me.Button_More0_5PA = New System.Windows.Forms.Button()
        Me.Button_More1PA = New System.Windows.Forms.Button()
        Me.Button_Limit = New System.Windows.Forms.Button()
        Me.Button_NoLimit = New System.Windows.Forms.Button()
        Me.Label_Attempts = New System.Windows.Forms.Label()
        Me.Button_CounterDown = New System.Windows.Forms.Button()
        Me.Attempts_Display = New System.Windows.Forms.Label()
        Me.Button_CounterUp = New System.Windows.Forms.Button()
        Me.Button_AttemptsLimit = New System.Windows.Forms.Button()
        Me.Label_TitleFO = New System.Windows.Forms.Label()
        Me.Time_DisplayFO = New System.Windows.Forms.Label()
        Me.Button_Earlier10FO = New System.Windows.Forms.Button()
        Me.Button_Earlier1FO = New System.Windows.Forms.Button()
        Me.Button_Later1FO = New System.Windows.Forms.Button()
        Me.Button_Later10FO = New System.Windows.Forms.Button()
        Me.Details = New System.Windows.Forms.Panel()
        Me.Label_Explanations = New System.Windows.Forms.Label()
        Me.Button_FrameLeft = New System.Windows.Forms.Button()
        Me.Button_FrameRight = New System.Windows.Forms.Button()
        Me.Label_PreviewsNo = New System.Windows.Forms.Label()
        Me.Dcounter = New System.Windows.Forms.TextBox()
        Me.Button_CounterUp3 = New System.Windows.Forms.Button()
        Me.Button_CounterDown3 = New System.Windows.Forms.Button()
        Me.Label_AttemptsNo = New System.Windows.Forms.Label()
        Me.Tcounter = New System.Windows.Forms.TextBox()
        Me.Button_CounterUp2 = New System.Windows.Forms.Button()
        Me.Button_CounterDown2 = New System.Windows.Forms.Button()
        Me.CheckBox_NoPlayerButtons = New System.Windows.Forms.CheckBox()
        Me.CheckBox_PlayerButtons = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TasksShown = New System.Windows.Forms.CheckBox()
        Me.CheckBox_TasksNotShown = New System.Windows.Forms.CheckBox()
        Me.CheckBox_DefaultLanguage = New System.Windows.Forms.CheckBox()
        Me.CheckBox_Language = New System.Windows.Forms.CheckBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.Deleting = New System.Windows.Forms.Panel()
        Me.Button_DeleteLastAction = New System.Windows.Forms.Button()
        Me.Button_DeleteAll = New System.Windows.Forms.Button()
        Me.Button_NewLength = New System.Windows.Forms.Button()
        Me.Button_CloseWindow = New System.Windows.Forms.Button()
        Me.Timer_MoveObjects = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Counter = New System.Windows.Forms.Timer(Me.components)
        Me.Timer_Counters = New System.Windows.Forms.Timer(Me.components)
        Me.MoveRecording.SuspendLayout()
        Me.Zones.SuspendLayout()
        Me.Fixed_Size_Objects.SuspendLayout()
        Me.Details.SuspendLayout()
        Me.Deleting.SuspendLayout()
        Me.SuspendLayout()
        '
        'MoveRecording
        '
        Me.MoveRecording.Controls.Add(Me.Button_Earlier10MR)
        Me.MoveRecording.Controls.Add(Me.Button_Earlier1MR)
        Me.MoveRecording.Controls.Add(Me.Button_Later10MR)
        Me.MoveRecording.Controls.Add(Me.Button_Later1MR)
        Me.MoveRecording.Controls.Add(Me.Label_TitleMR)
        Me.MoveRecording.Controls.Add(Me.Time_DisplayMR)
        Me.MoveRecording.Location = New System.Drawing.Point(0, 0)
        Me.MoveRecording.Name = "MoveRecording"
        Me.MoveRecording.Size = New System.Drawing.Size(394, 420)
        Me.MoveRecording.TabIndex = 0
        Me.MoveRecording.Visible = False
        '
        'Label_TitleMR
        '
        Me.Label_TitleMR.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TitleMR.Location = New System.Drawing.Point(20, 20)
        Me.Label_TitleMR.Name = "Label_TitleMR"
        Me.Label_TitleMR.Size = New System.Drawing.Size(350, 22)
        Me.Label_TitleMR.TabIndex = 0
        Me.Label_TitleMR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Time_DisplayMR
        '
        Me.Time_DisplayMR.BackColor = System.Drawing.Color.White
        Me.Time_DisplayMR.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_DisplayMR.Location = New System.Drawing.Point(120, 48)
        Me.Time_DisplayMR.Name = "Time_DisplayMR"
        Me.Time_DisplayMR.Size = New System.Drawing.Size(150, 26)
        Me.Time_DisplayMR.TabIndex = 1
        Me.Time_DisplayMR.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Earlier10MR
        '
        Me.Button_Earlier10MR.Location = New System.Drawing.Point(20, 82)
        Me.Button_Earlier10MR.Name = "Button_Earlier10MR"
        Me.Button_Earlier10MR.Size = New System.Drawing.Size(85, 34)
        Me.Button_Earlier10MR.TabIndex = 2
        Me.Button_Earlier10MR.UseVisualStyleBackColor = True
        '
        'Button_Earlier1MR
        '
        Me.Button_Earlier1MR.Location = New System.Drawing.Point(110, 82)
        Me.Button_Earlier1MR.Name = "Button_Earlier1MR"
        Me.Button_Earlier1MR.Size = New System.Drawing.Size(85, 34)
        Me.Button_Earlier1MR.TabIndex = 3
        Me.Button_Earlier1MR.UseVisualStyleBackColor = True
        '
        'Button_Later1MR
        '
        Me.Button_Later1MR.Location = New System.Drawing.Point(200, 82)
        Me.Button_Later1MR.Name = "Button_Later1MR"
        Me.Button_Later1MR.Size = New System.Drawing.Size(85, 34)
        Me.Button_Later1MR.TabIndex = 4
        Me.Button_Later1MR.UseVisualStyleBackColor = True
        '
        'Button_Later10MR
        '
        Me.Button_Later10MR.Location = New System.Drawing.Point(290, 82)
        Me.Button_Later10MR.Name = "Button_Later10MR"
        Me.Button_Later10MR.Size = New System.Drawing.Size(85, 34)
        Me.Button_Later10MR.TabIndex = 5
        Me.Button_Later10MR.UseVisualStyleBackColor = True
        '
        'Zones
        '
        Me.Zones.Controls.Add(Me.Button_Earlier10ZB)
        Me.Zones.Controls.Add(Me.Button_Earlier10ZF)
        Me.Zones.Controls.Add(Me.Button_Earlier1ZB)
        Me.Zones.Controls.Add(Me.Button_Earlier1ZF)
        Me.Zones.Controls.Add(Me.Button_Later10ZB)
        Me.Zones.Controls.Add(Me.Button_Later10ZF)
        Me.Zones.Controls.Add(Me.Button_Later1ZB)
        Me.Zones.Controls.Add(Me.Button_Later1ZF)
        Me.Zones.Controls.Add(Me.Label_TitleZB)
        Me.Zones.Controls.Add(Me.Label_TitleZF)
        Me.Zones.Controls.Add(Me.Time_DisplayZB)
        Me.Zones.Controls.Add(Me.Time_DisplayZF)
        Me.Zones.Location = New System.Drawing.Point(0, 0)
        Me.Zones.Name = "Zones"
        Me.Zones.Size = New System.Drawing.Size(394, 420)
        Me.Zones.TabIndex = 1
        Me.Zones.Visible = False
        '
        'Label_TitleZF
        '
        Me.Label_TitleZF.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TitleZF.Location = New System.Drawing.Point(20, 20)
        Me.Label_TitleZF.Name = "Label_TitleZF"
        Me.Label_TitleZF.Size = New System.Drawing.Size(350, 22)
        Me.Label_TitleZF.TabIndex = 0
        Me.Label_TitleZF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Time_DisplayZF
        '
        Me.Time_DisplayZF.BackColor = System.Drawing.Color.White
        Me.Time_DisplayZF.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_DisplayZF.Location = New System.Drawing.Point(120, 48)
        Me.Time_DisplayZF.Name = "Time_DisplayZF"
        Me.Time_DisplayZF.Size = New System.Drawing.Size(150, 26)
        Me.Time_DisplayZF.TabIndex = 1
        Me.Time_DisplayZF.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Earlier10ZF
        '
        Me.Button_Earlier10ZF.Location = New System.Drawing.Point(20, 82)
        Me.Button_Earlier10ZF.Name = "Button_Earlier10ZF"
        Me.Button_Earlier10ZF.Size = New System.Drawing.Size(85, 34)
        Me.Button_Earlier10ZF.TabIndex = 2
        Me.Button_Earlier10ZF.UseVisualStyleBackColor = True
        '
        'Button_Earlier1ZF
        '
        Me.Button_Earlier1ZF.Location = New System.Drawing.Point(110, 82)
        Me.Button_Earlier1ZF.Name = "Button_Earlier1ZF"
        Me.Button_Earlier1ZF.Size = New System.Drawing.Size(85, 34)
        Me.Button_Earlier1ZF.TabIndex = 3
        Me.Button_Earlier1ZF.UseVisualStyleBackColor = True
        '
        'Button_Later1ZF
        '
        Me.Button_Later1ZF.Location = New System.Drawing.Point(200, 82)
        Me.Button_Later1ZF.Name = "Button_Later1ZF"
        Me.Button_Later1ZF.Size = New System.Drawing.Size(85, 34)
        Me.Button_Later1ZF.TabIndex = 4
        Me.Button_Later1ZF.UseVisualStyleBackColor = True
        '
        'Button_Later10ZF
        '
        Me.Button_Later10ZF.Location = New System.Drawing.Point(290, 82)
        Me.Button_Later10ZF.Name = "Button_Later10ZF"
        Me.Button_Later10ZF.Size = New System.Drawing.Size(85, 34)
        Me.Button_Later10ZF.TabIndex = 5
        Me.Button_Later10ZF.UseVisualStyleBackColor = True
        '
        'Label_TitleZB
        '
        Me.Label_TitleZB.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TitleZB.Location = New System.Drawing.Point(20, 160)
        Me.Label_TitleZB.Name = "Label_TitleZB"
        Me.Label_TitleZB.Size = New System.Drawing.Size(350, 22)
        Me.Label_TitleZB.TabIndex = 6
        Me.Label_TitleZB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Time_DisplayZB
        '
        Me.Time_DisplayZB.BackColor = System.Drawing.Color.White
        Me.Time_DisplayZB.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_DisplayZB.Location = New System.Drawing.Point(120, 188)
        Me.Time_DisplayZB.Name = "Time_DisplayZB"
        Me.Time_DisplayZB.Size = New System.Drawing.Size(150, 26)
        Me.Time_DisplayZB.TabIndex = 7
        Me.Time_DisplayZB.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Earlier10ZB
        '
        Me.Button_Earlier10ZB.Location = New System.Drawing.Point(20, 222)
        Me.Button_Earlier10ZB.Name = "Button_Earlier10ZB"
        Me.Button_Earlier10ZB.Size = New System.Drawing.Size(85, 34)
        Me.Button_Earlier10ZB.TabIndex = 8
        Me.Button_Earlier10ZB.UseVisualStyleBackColor = True
        '
        'Button_Earlier1ZB
        '
        Me.Button_Earlier1ZB.Location = New System.Drawing.Point(110, 222)
        Me.Button_Earlier1ZB.Name = "Button_Earlier1ZB"
        Me.Button_Earlier1ZB.Size = New System.Drawing.Size(85, 34)
        Me.Button_Earlier1ZB.TabIndex = 9
        Me.Button_Earlier1ZB.UseVisualStyleBackColor = True
        '
        'Button_Later1ZB
        '
        Me.Button_Later1ZB.Location = New System.Drawing.Point(200, 222)
        Me.Button_Later1ZB.Name = "Button_Later1ZB"
        Me.Button_Later1ZB.Size = New System.Drawing.Size(85, 34)
        Me.Button_Later1ZB.TabIndex = 10
        Me.Button_Later1ZB.UseVisualStyleBackColor = True
        '
        'Button_Later10ZB
        '
        Me.Button_Later10ZB.Location = New System.Drawing.Point(290, 222)
        Me.Button_Later10ZB.Name = "Button_Later10ZB"
        Me.Button_Later10ZB.Size = New System.Drawing.Size(85, 34)
        Me.Button_Later10ZB.TabIndex = 11
        Me.Button_Later10ZB.UseVisualStyleBackColor = True
        '
        'Fixed_Size_Objects
        '
        Me.Fixed_Size_Objects.Controls.Add(Me.Attempts_Display)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_AttemptsLimit)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_CounterDown)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_CounterUp)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_Earlier10FO)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_Earlier1FO)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_Later10FO)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_Later1FO)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_Less0_5PA)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_Less1PA)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_Limit)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_More0_5PA)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_More1PA)
        Me.Fixed_Size_Objects.Controls.Add(Me.Button_NoLimit)
        Me.Fixed_Size_Objects.Controls.Add(Me.Duration_Display)
        Me.Fixed_Size_Objects.Controls.Add(Me.Label_Attempts)
        Me.Fixed_Size_Objects.Controls.Add(Me.Label_TitleFO)
        Me.Fixed_Size_Objects.Controls.Add(Me.Label_Title_Duration)
        Me.Fixed_Size_Objects.Controls.Add(Me.Time_DisplayFO)
        Me.Fixed_Size_Objects.Location = New System.Drawing.Point(0, 0)
        Me.Fixed_Size_Objects.Name = "Fixed_Size_Objects"
        Me.Fixed_Size_Objects.Size = New System.Drawing.Size(394, 420)
        Me.Fixed_Size_Objects.TabIndex = 2
        Me.Fixed_Size_Objects.Visible = False
        '
        'Label_Title_Duration
        '
        Me.Label_Title_Duration.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Title_Duration.Location = New System.Drawing.Point(20, 10)
        Me.Label_Title_Duration.Name = "Label_Title_Duration"
        Me.Label_Title_Duration.Size = New System.Drawing.Size(350, 22)
        Me.Label_Title_Duration.TabIndex = 0
        Me.Label_Title_Duration.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Duration_Display
        '
        Me.Duration_Display.BackColor = System.Drawing.Color.White
        Me.Duration_Display.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Duration_Display.Location = New System.Drawing.Point(120, 36)
        Me.Duration_Display.Name = "Duration_Display"
        Me.Duration_Display.Size = New System.Drawing.Size(150, 26)
        Me.Duration_Display.TabIndex = 1
        Me.Duration_Display.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Less1PA
        '
        Me.Button_Less1PA.Location = New System.Drawing.Point(20, 70)
        Me.Button_Less1PA.Name = "Button_Less1PA"
        Me.Button_Less1PA.Size = New System.Drawing.Size(85, 34)
        Me.Button_Less1PA.TabIndex = 2
        Me.Button_Less1PA.UseVisualStyleBackColor = True
        '
        'Button_Less0_5PA
        '
        Me.Button_Less0_5PA.Location = New System.Drawing.Point(110, 70)
        Me.Button_Less0_5PA.Name = "Button_Less0_5PA"
        Me.Button_Less0_5PA.Size = New System.Drawing.Size(85, 34)
        Me.Button_Less0_5PA.TabIndex = 3
        Me.Button_Less0_5PA.UseVisualStyleBackColor = True
        '
        'Button_More0_5PA
        '
        Me.Button_More0_5PA.Location = New System.Drawing.Point(200, 70)
        Me.Button_More0_5PA.Name = "Button_More0_5PA"
        Me.Button_More0_5PA.Size = New System.Drawing.Size(85, 34)
        Me.Button_More0_5PA.TabIndex = 4
        Me.Button_More0_5PA.UseVisualStyleBackColor = True
        '
        'Button_More1PA
        '
        Me.Button_More1PA.Location = New System.Drawing.Point(290, 70)
        Me.Button_More1PA.Name = "Button_More1PA"
        Me.Button_More1PA.Size = New System.Drawing.Size(85, 34)
        Me.Button_More1PA.TabIndex = 5
        Me.Button_More1PA.UseVisualStyleBackColor = True
        '
        'Button_Limit
        '
        Me.Button_Limit.Location = New System.Drawing.Point(110, 110)
        Me.Button_Limit.Name = "Button_Limit"
        Me.Button_Limit.Size = New System.Drawing.Size(175, 30)
        Me.Button_Limit.TabIndex = 6
        Me.Button_Limit.UseVisualStyleBackColor = True
        '
        'Button_NoLimit
        '
        Me.Button_NoLimit.Location = New System.Drawing.Point(110, 110)
        Me.Button_NoLimit.Name = "Button_NoLimit"
        Me.Button_NoLimit.Size = New System.Drawing.Size(175, 30)
        Me.Button_NoLimit.TabIndex = 7
        Me.Button_NoLimit.UseVisualStyleBackColor = True
        Me.Button_NoLimit.Visible = False
        '
        'Label_Attempts
        '
        Me.Label_Attempts.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Attempts.Location = New System.Drawing.Point(20, 155)
        Me.Label_Attempts.Name = "Label_Attempts"
        Me.Label_Attempts.Size = New System.Drawing.Size(350, 22)
        Me.Label_Attempts.TabIndex = 8
        Me.Label_Attempts.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_CounterDown
        '
        Me.Button_CounterDown.BackgroundImage = My.Resources.counterdown
        Me.Button_CounterDown.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterDown.Location = New System.Drawing.Point(50, 180)
        Me.Button_CounterDown.Name = "Button_CounterDown"
        Me.Button_CounterDown.Size = New System.Drawing.Size(40, 30)
        Me.Button_CounterDown.TabIndex = 9
        Me.Button_CounterDown.UseVisualStyleBackColor = False
        '
        'Attempts_Display
        '
        Me.Attempts_Display.BackColor = System.Drawing.Color.White
        Me.Attempts_Display.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Attempts_Display.Location = New System.Drawing.Point(100, 182)
        Me.Attempts_Display.Name = "Attempts_Display"
        Me.Attempts_Display.Size = New System.Drawing.Size(190, 26)
        Me.Attempts_Display.TabIndex = 10
        Me.Attempts_Display.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_CounterUp
        '
        Me.Button_CounterUp.BackgroundImage = My.Resources.counterUp
        Me.Button_CounterUp.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterUp.Location = New System.Drawing.Point(300, 180)
        Me.Button_CounterUp.Name = "Button_CounterUp"
        Me.Button_CounterUp.Size = New System.Drawing.Size(40, 30)
        Me.Button_CounterUp.TabIndex = 11
        Me.Button_CounterUp.UseVisualStyleBackColor = False
        '
        'Button_AttemptsLimit
        '
        Me.Button_AttemptsLimit.Location = New System.Drawing.Point(110, 215)
        Me.Button_AttemptsLimit.Name = "Button_AttemptsLimit"
        Me.Button_AttemptsLimit.Size = New System.Drawing.Size(175, 30)
        Me.Button_AttemptsLimit.TabIndex = 12
        Me.Button_AttemptsLimit.UseVisualStyleBackColor = True
        '
        'Label_TitleFO
        '
        Me.Label_TitleFO.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_TitleFO.Location = New System.Drawing.Point(20, 250)
        Me.Label_TitleFO.Name = "Label_TitleFO"
        Me.Label_TitleFO.Size = New System.Drawing.Size(350, 22)
        Me.Label_TitleFO.TabIndex = 13
        Me.Label_TitleFO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Time_DisplayFO
        '
        Me.Time_DisplayFO.BackColor = System.Drawing.Color.White
        Me.Time_DisplayFO.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Time_DisplayFO.Location = New System.Drawing.Point(120, 272)
        Me.Time_DisplayFO.Name = "Time_DisplayFO"
        Me.Time_DisplayFO.Size = New System.Drawing.Size(150, 26)
        Me.Time_DisplayFO.TabIndex = 14
        Me.Time_DisplayFO.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Button_Earlier10FO
        '
        Me.Button_Earlier10FO.Location = New System.Drawing.Point(20, 345)
        Me.Button_Earlier10FO.Name = "Button_Earlier10FO"
        Me.Button_Earlier10FO.Size = New System.Drawing.Size(85, 34)
        Me.Button_Earlier10FO.TabIndex = 15
        Me.Button_Earlier10FO.UseVisualStyleBackColor = True
        '
        'Button_Earlier1FO
        '
        Me.Button_Earlier1FO.Location = New System.Drawing.Point(110, 345)
        Me.Button_Earlier1FO.Name = "Button_Earlier1FO"
        Me.Button_Earlier1FO.Size = New System.Drawing.Size(85, 34)
        Me.Button_Earlier1FO.TabIndex = 16
        Me.Button_Earlier1FO.UseVisualStyleBackColor = True
        '
        'Button_Later1FO
        '
        Me.Button_Later1FO.Location = New System.Drawing.Point(200, 345)
        Me.Button_Later1FO.Name = "Button_Later1FO"
        Me.Button_Later1FO.Size = New System.Drawing.Size(85, 34)
        Me.Button_Later1FO.TabIndex = 17
        Me.Button_Later1FO.UseVisualStyleBackColor = True
        '
        'Button_Later10FO
        '
        Me.Button_Later10FO.Location = New System.Drawing.Point(290, 345)
        Me.Button_Later10FO.Name = "Button_Later10FO"
        Me.Button_Later10FO.Size = New System.Drawing.Size(85, 34)
        Me.Button_Later10FO.TabIndex = 18
        Me.Button_Later10FO.UseVisualStyleBackColor = True
        '
        'Details
        '
        Me.Details.Controls.Add(Me.Button_Cancel)
        Me.Details.Controls.Add(Me.Button_CounterDown2)
        Me.Details.Controls.Add(Me.Button_CounterDown3)
        Me.Details.Controls.Add(Me.Button_CounterUp2)
        Me.Details.Controls.Add(Me.Button_CounterUp3)
        Me.Details.Controls.Add(Me.Button_FrameLeft)
        Me.Details.Controls.Add(Me.Button_FrameRight)
        Me.Details.Controls.Add(Me.Button_OK)
        Me.Details.Controls.Add(Me.CheckBox_DefaultLanguage)
        Me.Details.Controls.Add(Me.CheckBox_Language)
        Me.Details.Controls.Add(Me.CheckBox_NoPlayerButtons)
        Me.Details.Controls.Add(Me.CheckBox_PlayerButtons)
        Me.Details.Controls.Add(Me.CheckBox_TasksNotShown)
        Me.Details.Controls.Add(Me.CheckBox_TasksShown)
        Me.Details.Controls.Add(Me.Dcounter)
        Me.Details.Controls.Add(Me.Label_AttemptsNo)
        Me.Details.Controls.Add(Me.Label_Explanations)
        Me.Details.Controls.Add(Me.Label_PreviewsNo)
        Me.Details.Controls.Add(Me.Tcounter)
        Me.Details.Location = New System.Drawing.Point(0, 0)
        Me.Details.Name = "Details"
        Me.Details.Size = New System.Drawing.Size(420, 640)
        Me.Details.TabIndex = 3
        Me.Details.Visible = False
        '
        'Label_Explanations
        '
        Me.Label_Explanations.Location = New System.Drawing.Point(20, 15)
        Me.Label_Explanations.Name = "Label_Explanations"
        Me.Label_Explanations.Size = New System.Drawing.Size(380, 90)
        Me.Label_Explanations.TabIndex = 0
        '
        'Button_FrameLeft
        '
        Me.Button_FrameLeft.BackColor = System.Drawing.Color.Gray
        Me.Button_FrameLeft.Enabled = False
        Me.Button_FrameLeft.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FrameLeft.Location = New System.Drawing.Point(10, 110)
        Me.Button_FrameLeft.Name = "Button_FrameLeft"
        Me.Button_FrameLeft.Size = New System.Drawing.Size(3, 260)
        Me.Button_FrameLeft.TabIndex = 1
        Me.Button_FrameLeft.UseVisualStyleBackColor = False
        '
        'Button_FrameRight
        '
        Me.Button_FrameRight.BackColor = System.Drawing.Color.Gray
        Me.Button_FrameRight.Enabled = False
        Me.Button_FrameRight.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_FrameRight.Location = New System.Drawing.Point(405, 110)
        Me.Button_FrameRight.Name = "Button_FrameRight"
        Me.Button_FrameRight.Size = New System.Drawing.Size(3, 260)
        Me.Button_FrameRight.TabIndex = 2
        Me.Button_FrameRight.UseVisualStyleBackColor = False
        '
        'Label_PreviewsNo
        '
        Me.Label_PreviewsNo.Location = New System.Drawing.Point(30, 120)
        Me.Label_PreviewsNo.Name = "Label_PreviewsNo"
        Me.Label_PreviewsNo.Size = New System.Drawing.Size(220, 22)
        Me.Label_PreviewsNo.TabIndex = 3
        '
        'Dcounter
        '
        Me.Dcounter.Location = New System.Drawing.Point(260, 118)
        Me.Dcounter.Name = "Dcounter"
        Me.Dcounter.ReadOnly = True
        Me.Dcounter.Size = New System.Drawing.Size(50, 22)
        Me.Dcounter.TabIndex = 4
        Me.Dcounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_CounterUp3
        '
        Me.Button_CounterUp3.BackgroundImage = My.Resources.counterUp
        Me.Button_CounterUp3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterUp3.Location = New System.Drawing.Point(320, 112)
        Me.Button_CounterUp3.Name = "Button_CounterUp3"
        Me.Button_CounterUp3.Size = New System.Drawing.Size(30, 17)
        Me.Button_CounterUp3.TabIndex = 5
        Me.Button_CounterUp3.UseVisualStyleBackColor = False
        '
        'Button_CounterDown3
        '
        Me.Button_CounterDown3.BackgroundImage = My.Resources.counterdown
        Me.Button_CounterDown3.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown3.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterDown3.Location = New System.Drawing.Point(320, 131)
        Me.Button_CounterDown3.Name = "Button_CounterDown3"
        Me.Button_CounterDown3.Size = New System.Drawing.Size(30, 17)
        Me.Button_CounterDown3.TabIndex = 6
        Me.Button_CounterDown3.UseVisualStyleBackColor = False
        '
        'Label_AttemptsNo
        '
        Me.Label_AttemptsNo.Location = New System.Drawing.Point(30, 165)
        Me.Label_AttemptsNo.Name = "Label_AttemptsNo"
        Me.Label_AttemptsNo.Size = New System.Drawing.Size(220, 22)
        Me.Label_AttemptsNo.TabIndex = 7
        '
        'Tcounter
        '
        Me.Tcounter.Location = New System.Drawing.Point(260, 163)
        Me.Tcounter.Name = "Tcounter"
        Me.Tcounter.ReadOnly = True
        Me.Tcounter.Size = New System.Drawing.Size(50, 22)
        Me.Tcounter.TabIndex = 8
        Me.Tcounter.TextAlign = System.Windows.Forms.HorizontalAlignment.Center
        '
        'Button_CounterUp2
        '
        Me.Button_CounterUp2.BackgroundImage = My.Resources.counterUp
        Me.Button_CounterUp2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterUp2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterUp2.Location = New System.Drawing.Point(320, 157)
        Me.Button_CounterUp2.Name = "Button_CounterUp2"
        Me.Button_CounterUp2.Size = New System.Drawing.Size(30, 17)
        Me.Button_CounterUp2.TabIndex = 9
        Me.Button_CounterUp2.UseVisualStyleBackColor = False
        '
        'Button_CounterDown2
        '
        Me.Button_CounterDown2.BackgroundImage = My.Resources.counterdown
        Me.Button_CounterDown2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Button_CounterDown2.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_CounterDown2.Location = New System.Drawing.Point(320, 176)
        Me.Button_CounterDown2.Name = "Button_CounterDown2"
        Me.Button_CounterDown2.Size = New System.Drawing.Size(30, 17)
        Me.Button_CounterDown2.TabIndex = 10
        Me.Button_CounterDown2.UseVisualStyleBackColor = False
        '
        'CheckBox_NoPlayerButtons
        '
        Me.CheckBox_NoPlayerButtons.BackColor = System.Drawing.Color.White
        Me.CheckBox_NoPlayerButtons.Location = New System.Drawing.Point(30, 215)
        Me.CheckBox_NoPlayerButtons.Name = "CheckBox_NoPlayerButtons"
        Me.CheckBox_NoPlayerButtons.Size = New System.Drawing.Size(370, 36)
        Me.CheckBox_NoPlayerButtons.TabIndex = 11
        Me.CheckBox_NoPlayerButtons.UseVisualStyleBackColor = False
        '
        'CheckBox_PlayerButtons
        '
        Me.CheckBox_PlayerButtons.BackColor = System.Drawing.Color.White
        Me.CheckBox_PlayerButtons.Location = New System.Drawing.Point(30, 260)
        Me.CheckBox_PlayerButtons.Name = "CheckBox_PlayerButtons"
        Me.CheckBox_PlayerButtons.Size = New System.Drawing.Size(370, 36)
        Me.CheckBox_PlayerButtons.TabIndex = 12
        Me.CheckBox_PlayerButtons.UseVisualStyleBackColor = False
        '
        'CheckBox_TasksShown
        '
        Me.CheckBox_TasksShown.BackColor = System.Drawing.Color.White
        Me.CheckBox_TasksShown.Location = New System.Drawing.Point(30, 320)
        Me.CheckBox_TasksShown.Name = "CheckBox_TasksShown"
        Me.CheckBox_TasksShown.Size = New System.Drawing.Size(370, 36)
        Me.CheckBox_TasksShown.TabIndex = 13
        Me.CheckBox_TasksShown.UseVisualStyleBackColor = False
        '
        'CheckBox_TasksNotShown
        '
        Me.CheckBox_TasksNotShown.BackColor = System.Drawing.Color.White
        Me.CheckBox_TasksNotShown.Location = New System.Drawing.Point(30, 365)
        Me.CheckBox_TasksNotShown.Name = "CheckBox_TasksNotShown"
        Me.CheckBox_TasksNotShown.Size = New System.Drawing.Size(370, 36)
        Me.CheckBox_TasksNotShown.TabIndex = 14
        Me.CheckBox_TasksNotShown.UseVisualStyleBackColor = False
        '
        'CheckBox_DefaultLanguage
        '
        Me.CheckBox_DefaultLanguage.BackColor = System.Drawing.Color.White
        Me.CheckBox_DefaultLanguage.Location = New System.Drawing.Point(30, 425)
        Me.CheckBox_DefaultLanguage.Name = "CheckBox_DefaultLanguage"
        Me.CheckBox_DefaultLanguage.Size = New System.Drawing.Size(370, 36)
        Me.CheckBox_DefaultLanguage.TabIndex = 15
        Me.CheckBox_DefaultLanguage.UseVisualStyleBackColor = False
        '
        'CheckBox_Language
        '
        Me.CheckBox_Language.BackColor = System.Drawing.Color.White
        Me.CheckBox_Language.Location = New System.Drawing.Point(30, 470)
        Me.CheckBox_Language.Name = "CheckBox_Language"
        Me.CheckBox_Language.Size = New System.Drawing.Size(370, 36)
        Me.CheckBox_Language.TabIndex = 16
        Me.CheckBox_Language.UseVisualStyleBackColor = False
        '
        'Button_OK
        '
        Me.Button_OK.Location = New System.Drawing.Point(60, 590)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(130, 34)
        Me.Button_OK.TabIndex = 17
        Me.Button_OK.Text = "OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Location = New System.Drawing.Point(230, 590)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(130, 34)
        Me.Button_Cancel.TabIndex = 18
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'Deleting
        '
        Me.Deleting.Controls.Add(Me.Button_DeleteAll)
        Me.Deleting.Controls.Add(Me.Button_DeleteLastAction)
        Me.Deleting.Controls.Add(Me.Button_NewLength)
        Me.Deleting.Location = New System.Drawing.Point(0, 0)
        Me.Deleting.Name = "Deleting"
        Me.Deleting.Size = New System.Drawing.Size(340, 180)
        Me.Deleting.TabIndex = 4
        Me.Deleting.Visible = False
        '
        'Button_DeleteLastAction
        '
        Me.Button_DeleteLastAction.Location = New System.Drawing.Point(20, 15)
        Me.Button_DeleteLastAction.Name = "Button_DeleteLastAction"
        Me.Button_DeleteLastAction.Size = New System.Drawing.Size(290, 40)
        Me.Button_DeleteLastAction.TabIndex = 0
        Me.Button_DeleteLastAction.UseVisualStyleBackColor = True
        '
        'Button_DeleteAll
        '
        Me.Button_DeleteAll.Location = New System.Drawing.Point(20, 65)
        Me.Button_DeleteAll.Name = "Button_DeleteAll"
        Me.Button_DeleteAll.Size = New System.Drawing.Size(290, 40)
        Me.Button_DeleteAll.TabIndex = 1
        Me.Button_DeleteAll.UseVisualStyleBackColor = True
        '
        'Button_NewLength
        '
        Me.Button_NewLength.Location = New System.Drawing.Point(20, 115)
        Me.Button_NewLength.Name = "Button_NewLength"
        Me.Button_NewLength.Size = New System.Drawing.Size(290, 40)
        Me.Button_NewLength.TabIndex = 2
        Me.Button_NewLength.UseVisualStyleBackColor = True
        '
        'Button_CloseWindow
        '
        Me.Button_CloseWindow.Location = New System.Drawing.Point(130, 430)
        Me.Button_CloseWindow.Name = "Button_CloseWindow"
        Me.Button_CloseWindow.Size = New System.Drawing.Size(130, 34)
        Me.Button_CloseWindow.TabIndex = 5
        Me.Button_CloseWindow.UseVisualStyleBackColor = True
        '
        'Timer_MoveObjects
        '
        Me.Timer_MoveObjects.Interval = 100
        '
        'Timer_Counter
        '
        Me.Timer_Counter.Interval = 300
        '
        'Timer_Counters
        '
        Me.Timer_Counters.Interval = 300
        '
        'MoveObjects
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(394, 480)
        Me.Controls.Add(Me.MoveRecording)
        Me.Controls.Add(Me.Zones)
        Me.Controls.Add(Me.Fixed_Size_Objects)
        Me.Controls.Add(Me.Details)
        Me.Controls.Add(Me.Deleting)
        Me.Controls.Add(Me.Button_CloseWindow)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MoveObjects"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "MoveObjects"
        Me.MoveRecording.ResumeLayout(False)
        Me.MoveRecording.PerformLayout()
        Me.Zones.ResumeLayout(False)
        Me.Zones.PerformLayout()
        Me.Fixed_Size_Objects.ResumeLayout(False)
        Me.Fixed_Size_Objects.PerformLayout()
        Me.Details.ResumeLayout(False)
        Me.Details.PerformLayout()
        Me.Deleting.ResumeLayout(False)
        Me.Deleting.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents MoveRecording As Panel
    Friend WithEvents Button_Later1MR As Button
    Friend WithEvents Button_Later10MR As Button
    Friend WithEvents Button_Earlier1MR As Button
    Friend WithEvents Button_Earlier10MR As Button
    Friend WithEvents Timer_MoveObjects As Timer
    Friend WithEvents Button_CloseWindow As Button
    Friend WithEvents Time_DisplayMR As Label
    Friend WithEvents Label_TitleMR As Label
    Friend WithEvents Zones As Panel
    Friend WithEvents Time_DisplayZF As Label
    Friend WithEvents Label_TitleZF As Label
    Friend WithEvents Button_Later1ZF As Button
    Friend WithEvents Button_Later10ZF As Button
    Friend WithEvents Button_Earlier1ZF As Button
    Friend WithEvents Button_Earlier10ZF As Button
    Friend WithEvents Label_TitleZB As Label
    Friend WithEvents Time_DisplayZB As Label
    Friend WithEvents Button_Later1ZB As Button
    Friend WithEvents Button_Later10ZB As Button
    Friend WithEvents Button_Earlier1ZB As Button
    Friend WithEvents Button_Earlier10ZB As Button
    Friend WithEvents Fixed_Size_Objects As Panel
    Friend WithEvents Label_TitleFO As Label
    Friend WithEvents Time_DisplayFO As Label
    Friend WithEvents Button_Later1FO As Button
    Friend WithEvents Button_Later10FO As Button
    Friend WithEvents Button_Earlier1FO As Button
    Friend WithEvents Button_Earlier10FO As Button
    Friend WithEvents Duration_Display As Label
    Friend WithEvents Label_Title_Duration As Label
    Friend WithEvents Button_Less0_5PA As Button
    Friend WithEvents Button_Less1PA As Button
    Friend WithEvents Button_More0_5PA As Button
    Friend WithEvents Button_More1PA As Button
    Friend WithEvents Attempts_Display As Label
    Friend WithEvents Label_Attempts As Label

    ' The step of a move (10 or 100 ms) or of a duration change (500 or 1000 ms), and the kind of
    ' object moved, 1 to 7, as Shared_MouseDown1 decodes it from the object's name.
    Private Unit As Integer
    Private MoveType As Integer
    ' Moves go later when ToRight is set; in the Details panel ToRight picks the attempts counter.
    Private ToRight As Boolean
    ' The front edge of a zone moves when IsFront is set, its back edge otherwise.
    Private IsFront As Boolean
    ' Timer_Counter changes the duration when ChangePause is set, the attempts otherwise.
    Private ChangePause As Boolean
    ' The value shown when a counter button was pressed.
    Private CounterValue As String
    Private IsMore As Boolean
    ' Set by Audio_Video when the window is opened to delete; closing then keeps the colours.
    Public IsDeleting As Boolean
End Class
