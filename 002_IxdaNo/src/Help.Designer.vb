<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Help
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
        Me.Label_Txt = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Label_Ctrl = New System.Windows.Forms.Label()
        Me.Label_DragAndDrop = New System.Windows.Forms.Label()
        Me.Buttons_AV2 = New System.Windows.Forms.PictureBox()
        Me.Buttons_AV5 = New System.Windows.Forms.PictureBox()
        Me.Panel_NumberPad = New System.Windows.Forms.Panel()
        Me.Label_KeyUpDown = New System.Windows.Forms.Label()
        Me.Label_UpDown = New System.Windows.Forms.Label()
        Me.Label_KeyGrades = New System.Windows.Forms.Label()
        Me.Label_Grades = New System.Windows.Forms.Label()
        Me.Label_KeyDelete = New System.Windows.Forms.Label()
        Me.Label_Delete = New System.Windows.Forms.Label()
        Me.Label_KeyEnter = New System.Windows.Forms.Label()
        Me.Label_Enter = New System.Windows.Forms.Label()
        Me.Label_KeyArrows = New System.Windows.Forms.Label()
        Me.Label_Arrows = New System.Windows.Forms.Label()
        CType(Me.Buttons_AV2, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.Buttons_AV5, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.Panel_NumberPad.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label_Txt
        '
        Me.Label_Txt.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Txt.Location = New System.Drawing.Point(20, 15)
        Me.Label_Txt.Name = "Label_Txt"
        Me.Label_Txt.Size = New System.Drawing.Size(520, 19)
        Me.Label_Txt.TabIndex = 1
        '
        'Button_OK
        '
        Me.Button_OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_OK.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button_OK.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_OK.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_OK.Location = New System.Drawing.Point(440, 49)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(100, 35)
        Me.Button_OK.TabIndex = 0
        Me.Button_OK.Text = "&OK"
        Me.Button_OK.UseVisualStyleBackColor = False
        '
        'Label_Ctrl
        '
        Me.Label_Ctrl.AutoSize = True
        Me.Label_Ctrl.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Ctrl.Location = New System.Drawing.Point(20, 49)
        Me.Label_Ctrl.MaximumSize = New System.Drawing.Size(400, 0)
        Me.Label_Ctrl.Name = "Label_Ctrl"
        Me.Label_Ctrl.Size = New System.Drawing.Size(45, 17)
        Me.Label_Ctrl.TabIndex = 2
        Me.Label_Ctrl.Text = "* Ctrl"
        Me.Label_Ctrl.Visible = False
        '
        'Label_DragAndDrop
        '
        Me.Label_DragAndDrop.AutoSize = True
        Me.Label_DragAndDrop.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_DragAndDrop.Location = New System.Drawing.Point(20, 49)
        Me.Label_DragAndDrop.MaximumSize = New System.Drawing.Size(400, 0)
        Me.Label_DragAndDrop.Name = "Label_DragAndDrop"
        Me.Label_DragAndDrop.Size = New System.Drawing.Size(0, 17)
        Me.Label_DragAndDrop.TabIndex = 3
        Me.Label_DragAndDrop.Visible = False
        '
        'Buttons_AV2
        '
        Me.Buttons_AV2.BackgroundImage = Global.IxdaNo.My.Resources.Resources.start1
        Me.Buttons_AV2.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Buttons_AV2.Location = New System.Drawing.Point(20, 49)
        Me.Buttons_AV2.Name = "Buttons_AV2"
        Me.Buttons_AV2.Size = New System.Drawing.Size(50, 35)
        Me.Buttons_AV2.TabIndex = 4
        Me.Buttons_AV2.TabStop = False
        Me.Buttons_AV2.Visible = False
        '
        'Buttons_AV5
        '
        Me.Buttons_AV5.BackgroundImage = Global.IxdaNo.My.Resources.Resources.start2
        Me.Buttons_AV5.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.Buttons_AV5.Location = New System.Drawing.Point(80, 49)
        Me.Buttons_AV5.Name = "Buttons_AV5"
        Me.Buttons_AV5.Size = New System.Drawing.Size(50, 35)
        Me.Buttons_AV5.TabIndex = 5
        Me.Buttons_AV5.TabStop = False
        Me.Buttons_AV5.Visible = False
        '
        'Panel_NumberPad
        '
        Me.Panel_NumberPad.Controls.Add(Me.Label_KeyUpDown)
        Me.Panel_NumberPad.Controls.Add(Me.Label_UpDown)
        Me.Panel_NumberPad.Controls.Add(Me.Label_KeyGrades)
        Me.Panel_NumberPad.Controls.Add(Me.Label_Grades)
        Me.Panel_NumberPad.Controls.Add(Me.Label_KeyDelete)
        Me.Panel_NumberPad.Controls.Add(Me.Label_Delete)
        Me.Panel_NumberPad.Controls.Add(Me.Label_KeyEnter)
        Me.Panel_NumberPad.Controls.Add(Me.Label_Enter)
        Me.Panel_NumberPad.Controls.Add(Me.Label_KeyArrows)
        Me.Panel_NumberPad.Controls.Add(Me.Label_Arrows)
        Me.Panel_NumberPad.Location = New System.Drawing.Point(20, 15)
        Me.Panel_NumberPad.Name = "Panel_NumberPad"
        Me.Panel_NumberPad.Size = New System.Drawing.Size(520, 300)
        Me.Panel_NumberPad.TabIndex = 6
        Me.Panel_NumberPad.Visible = False
        '
        'Label_KeyUpDown
        '
        Me.Label_KeyUpDown.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_KeyUpDown.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_KeyUpDown.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KeyUpDown.Location = New System.Drawing.Point(0, 0)
        Me.Label_KeyUpDown.Name = "Label_KeyUpDown"
        Me.Label_KeyUpDown.Size = New System.Drawing.Size(170, 50)
        Me.Label_KeyUpDown.TabIndex = 0
        Me.Label_KeyUpDown.Text = "↑  ↓"
        Me.Label_KeyUpDown.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_UpDown
        '
        Me.Label_UpDown.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_UpDown.Location = New System.Drawing.Point(185, 0)
        Me.Label_UpDown.Name = "Label_UpDown"
        Me.Label_UpDown.Size = New System.Drawing.Size(335, 50)
        Me.Label_UpDown.TabIndex = 1
        Me.Label_UpDown.Text = "Go to the line above or below."
        Me.Label_UpDown.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_KeyGrades
        '
        Me.Label_KeyGrades.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_KeyGrades.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_KeyGrades.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KeyGrades.Location = New System.Drawing.Point(0, 60)
        Me.Label_KeyGrades.Name = "Label_KeyGrades"
        Me.Label_KeyGrades.Size = New System.Drawing.Size(170, 50)
        Me.Label_KeyGrades.TabIndex = 2
        Me.Label_KeyGrades.Text = "0 - 9"
        Me.Label_KeyGrades.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Grades
        '
        Me.Label_Grades.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Grades.Location = New System.Drawing.Point(185, 60)
        Me.Label_Grades.Name = "Label_Grades"
        Me.Label_Grades.Size = New System.Drawing.Size(335, 50)
        Me.Label_Grades.TabIndex = 3
        Me.Label_Grades.Text = "Type the grade of the pink line."
        Me.Label_Grades.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_KeyDelete
        '
        Me.Label_KeyDelete.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_KeyDelete.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_KeyDelete.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KeyDelete.Location = New System.Drawing.Point(0, 120)
        Me.Label_KeyDelete.Name = "Label_KeyDelete"
        Me.Label_KeyDelete.Size = New System.Drawing.Size(170, 50)
        Me.Label_KeyDelete.TabIndex = 4
        Me.Label_KeyDelete.Text = "Backspace / Delete"
        Me.Label_KeyDelete.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Delete
        '
        Me.Label_Delete.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Delete.Location = New System.Drawing.Point(185, 120)
        Me.Label_Delete.Name = "Label_Delete"
        Me.Label_Delete.Size = New System.Drawing.Size(335, 50)
        Me.Label_Delete.TabIndex = 5
        Me.Label_Delete.Text = "Clear the grade of the pink line."
        Me.Label_Delete.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_KeyEnter
        '
        Me.Label_KeyEnter.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_KeyEnter.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_KeyEnter.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KeyEnter.Location = New System.Drawing.Point(0, 180)
        Me.Label_KeyEnter.Name = "Label_KeyEnter"
        Me.Label_KeyEnter.Size = New System.Drawing.Size(170, 50)
        Me.Label_KeyEnter.TabIndex = 6
        Me.Label_KeyEnter.Text = "Enter"
        Me.Label_KeyEnter.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Enter
        '
        Me.Label_Enter.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Enter.Location = New System.Drawing.Point(185, 180)
        Me.Label_Enter.Name = "Label_Enter"
        Me.Label_Enter.Size = New System.Drawing.Size(335, 50)
        Me.Label_Enter.TabIndex = 7
        Me.Label_Enter.Text = "Save the grades."
        Me.Label_Enter.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Label_KeyArrows
        '
        Me.Label_KeyArrows.BackColor = System.Drawing.Color.FromArgb(CType(CType(191, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.Label_KeyArrows.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.Label_KeyArrows.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_KeyArrows.Location = New System.Drawing.Point(0, 240)
        Me.Label_KeyArrows.Name = "Label_KeyArrows"
        Me.Label_KeyArrows.Size = New System.Drawing.Size(170, 50)
        Me.Label_KeyArrows.TabIndex = 8
        Me.Label_KeyArrows.Text = "▲  ▼"
        Me.Label_KeyArrows.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'Label_Arrows
        '
        Me.Label_Arrows.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Arrows.Location = New System.Drawing.Point(185, 240)
        Me.Label_Arrows.Name = "Label_Arrows"
        Me.Label_Arrows.Size = New System.Drawing.Size(335, 50)
        Me.Label_Arrows.TabIndex = 9
        Me.Label_Arrows.Text = "The arrows beside a grade raise or lower it with the mouse."
        Me.Label_Arrows.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Help
        '
        Me.AcceptButton = Me.Button_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(560, 119)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_NumberPad)
        Me.Controls.Add(Me.Buttons_AV5)
        Me.Controls.Add(Me.Buttons_AV2)
        Me.Controls.Add(Me.Label_DragAndDrop)
        Me.Controls.Add(Me.Label_Ctrl)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Label_Txt)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Help"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Help"
        CType(Me.Buttons_AV2, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.Buttons_AV5, System.ComponentModel.ISupportInitialize).EndInit()
        Me.Panel_NumberPad.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents Label_Txt As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Label_Ctrl As System.Windows.Forms.Label
    Friend WithEvents Label_DragAndDrop As System.Windows.Forms.Label
    Friend WithEvents Buttons_AV2 As System.Windows.Forms.PictureBox
    Friend WithEvents Buttons_AV5 As System.Windows.Forms.PictureBox
    Friend WithEvents Panel_NumberPad As System.Windows.Forms.Panel
    Friend WithEvents Label_KeyUpDown As System.Windows.Forms.Label
    Friend WithEvents Label_UpDown As System.Windows.Forms.Label
    Friend WithEvents Label_KeyGrades As System.Windows.Forms.Label
    Friend WithEvents Label_Grades As System.Windows.Forms.Label
    Friend WithEvents Label_KeyDelete As System.Windows.Forms.Label
    Friend WithEvents Label_Delete As System.Windows.Forms.Label
    Friend WithEvents Label_KeyEnter As System.Windows.Forms.Label
    Friend WithEvents Label_Enter As System.Windows.Forms.Label
    Friend WithEvents Label_KeyArrows As System.Windows.Forms.Label
    Friend WithEvents Label_Arrows As System.Windows.Forms.Label
End Class
