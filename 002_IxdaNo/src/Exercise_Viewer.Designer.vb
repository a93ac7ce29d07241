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
        Me.Timer_Smiley = New System.Windows.Forms.Timer(Me.components)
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
        Me.MenuStrip1 = New System.Windows.Forms.MenuStrip()
        Me.ToolStripMenuItem_Results = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItem_Close = New System.Windows.Forms.ToolStripMenuItem()
        Me.ListView_Exercises = New System.Windows.Forms.ListView()
        Me.ColumnHeader1 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader2 = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Panel_Imports = New System.Windows.Forms.Panel()
        Me.Label_Imports = New System.Windows.Forms.Label()
        Me.ListView_Exercises2 = New System.Windows.Forms.ListView()
        Me.ColumnHeader_Exercise = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader_Subject = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader_Type = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader_Publisher = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.Panel_Languages.SuspendLayout()
        Me.MenuStrip1.SuspendLayout()
        Me.Panel_Imports.SuspendLayout()
        Me.SuspendLayout()
        '
        'Timer_Smiley
        '
        Me.Timer_Smiley.Interval = 300
        '
        'Panel_Languages
        '
        Me.Panel_Languages.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_Languages.Controls.Add(Me.Button_OK)
        Me.Panel_Languages.Controls.Add(Me.Button_Cancel)
        Me.Panel_Languages.Controls.Add(Me.Button_Italiano)
        Me.Panel_Languages.Controls.Add(Me.Button_Français)
        Me.Panel_Languages.Controls.Add(Me.Button_Español)
        Me.Panel_Languages.Controls.Add(Me.Button_English)
        Me.Panel_Languages.Controls.Add(Me.Button_Deutsch)
        Me.Panel_Languages.Controls.Add(Me.TextBox_NewSubject)
        Me.Panel_Languages.Controls.Add(Me.Label_Instructions)
        Me.Panel_Languages.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Languages.Name = "Panel_Languages"
        Me.Panel_Languages.Size = New System.Drawing.Size(506, 328)
        Me.Panel_Languages.TabIndex = 0
        Me.Panel_Languages.Visible = False
        '
        'Button_Deutsch
        '
        Me.Button_Deutsch.AutoSize = True
        Me.Button_Deutsch.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Deutsch.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Deutsch.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Deutsch.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Deutsch.ForeColor = System.Drawing.Color.White
        Me.Button_Deutsch.Location = New System.Drawing.Point(37, 109)
        Me.Button_Deutsch.Name = "Button_Deutsch"
        Me.Button_Deutsch.Size = New System.Drawing.Size(121, 41)
        Me.Button_Deutsch.TabIndex = 3
        Me.Button_Deutsch.Text = "&DEUTSCH"
        Me.Button_Deutsch.UseCompatibleTextRendering = True
        Me.Button_Deutsch.UseVisualStyleBackColor = False
        '
        'Button_English
        '
        Me.Button_English.AutoSize = True
        Me.Button_English.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_English.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_English.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_English.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_English.ForeColor = System.Drawing.Color.White
        Me.Button_English.Location = New System.Drawing.Point(181, 109)
        Me.Button_English.Name = "Button_English"
        Me.Button_English.Size = New System.Drawing.Size(121, 41)
        Me.Button_English.TabIndex = 4
        Me.Button_English.Text = "&ENGLISH"
        Me.Button_English.UseCompatibleTextRendering = True
        Me.Button_English.UseVisualStyleBackColor = False
        '
        'Button_Español
        '
        Me.Button_Español.AutoSize = True
        Me.Button_Español.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Español.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Español.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Español.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Español.ForeColor = System.Drawing.Color.White
        Me.Button_Español.Location = New System.Drawing.Point(327, 109)
        Me.Button_Español.Name = "Button_Español"
        Me.Button_Español.Size = New System.Drawing.Size(121, 41)
        Me.Button_Español.TabIndex = 5
        Me.Button_Español.Text = "&ESPAÑOL"
        Me.Button_Español.UseCompatibleTextRendering = True
        Me.Button_Español.UseVisualStyleBackColor = False
        '
        'Button_Français
        '
        Me.Button_Français.AutoSize = True
        Me.Button_Français.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Français.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Français.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Français.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Français.ForeColor = System.Drawing.Color.White
        Me.Button_Français.Location = New System.Drawing.Point(37, 172)
        Me.Button_Français.Name = "Button_Français"
        Me.Button_Français.Size = New System.Drawing.Size(121, 41)
        Me.Button_Français.TabIndex = 6
        Me.Button_Français.Text = "&FRANÇAIS"
        Me.Button_Français.UseCompatibleTextRendering = True
        Me.Button_Français.UseVisualStyleBackColor = False
        '
        'Button_Italiano
        '
        Me.Button_Italiano.AutoSize = True
        Me.Button_Italiano.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Italiano.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Italiano.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Italiano.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Italiano.ForeColor = System.Drawing.Color.White
        Me.Button_Italiano.Location = New System.Drawing.Point(181, 172)
        Me.Button_Italiano.Name = "Button_Italiano"
        Me.Button_Italiano.Size = New System.Drawing.Size(121, 41)
        Me.Button_Italiano.TabIndex = 7
        Me.Button_Italiano.Text = "&ITALIANO"
        Me.Button_Italiano.UseCompatibleTextRendering = True
        Me.Button_Italiano.UseVisualStyleBackColor = False
        '
        'Button_Cancel
        '
        Me.Button_Cancel.AutoSize = True
        Me.Button_Cancel.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Cancel.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Cancel.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Cancel.ForeColor = System.Drawing.Color.White
        Me.Button_Cancel.Location = New System.Drawing.Point(327, 172)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(121, 41)
        Me.Button_Cancel.TabIndex = 8
        Me.Button_Cancel.Text = "&Cancel"
        Me.Button_Cancel.UseCompatibleTextRendering = True
        Me.Button_Cancel.UseVisualStyleBackColor = False
        '
        'Button_OK
        '
        Me.Button_OK.AutoSize = True
        Me.Button_OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_OK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_OK.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_OK.ForeColor = System.Drawing.Color.White
        Me.Button_OK.Location = New System.Drawing.Point(425, 245)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(57, 41)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "&OK"
        Me.Button_OK.UseCompatibleTextRendering = True
        Me.Button_OK.UseVisualStyleBackColor = False
        '
        'TextBox_NewSubject
        '
        Me.TextBox_NewSubject.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_NewSubject.Location = New System.Drawing.Point(37, 259)
        Me.TextBox_NewSubject.Name = "TextBox_NewSubject"
        Me.TextBox_NewSubject.Size = New System.Drawing.Size(368, 25)
        Me.TextBox_NewSubject.TabIndex = 1
        '
        'Label_Instructions
        '
        Me.Label_Instructions.AutoSize = True
        Me.Label_Instructions.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Instructions.Location = New System.Drawing.Point(33, 22)
        Me.Label_Instructions.MaximumSize = New System.Drawing.Size(420, 400)
        Me.Label_Instructions.Name = "Label_Instructions"
        Me.Label_Instructions.Size = New System.Drawing.Size(418, 57)
        Me.Label_Instructions.TabIndex = 0
        Me.Label_Instructions.Text = "Click the language you teach." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "For another subject, type its name in the box below and click OK."
        '
        'TextBox_Request
        '
        Me.TextBox_Request.Location = New System.Drawing.Point(232, 83)
        Me.TextBox_Request.Name = "TextBox_Request"
        Me.TextBox_Request.Size = New System.Drawing.Size(100, 20)
        Me.TextBox_Request.TabIndex = 9
        Me.TextBox_Request.Visible = False
        '
        'MenuStrip1
        '
        Me.MenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItem_Results, Me.ToolStripMenuItem_Close})
        Me.MenuStrip1.Location = New System.Drawing.Point(0, 0)
        Me.MenuStrip1.Name = "MenuStrip1"
        Me.MenuStrip1.Size = New System.Drawing.Size(506, 24)
        Me.MenuStrip1.TabIndex = 2
        Me.MenuStrip1.Text = "MenuStrip1"
        Me.MenuStrip1.Visible = False
        '
        'ToolStripMenuItem_Results
        '
        Me.ToolStripMenuItem_Results.Name = "ToolStripMenuItem_Results"
        Me.ToolStripMenuItem_Results.Size = New System.Drawing.Size(59, 20)
        Me.ToolStripMenuItem_Results.Text = "&Results"
        '
        'ToolStripMenuItem_Close
        '
        Me.ToolStripMenuItem_Close.Name = "ToolStripMenuItem_Close"
        Me.ToolStripMenuItem_Close.Size = New System.Drawing.Size(48, 20)
        Me.ToolStripMenuItem_Close.Text = "&Close"
        '
        'ListView_Exercises
        '
        Me.ListView_Exercises.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Exercises.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader1, Me.ColumnHeader2})
        Me.ListView_Exercises.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListView_Exercises.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Exercises.FullRowSelect = True
        Me.ListView_Exercises.GridLines = True
        Me.ListView_Exercises.HideSelection = False
        Me.ListView_Exercises.Location = New System.Drawing.Point(0, 21)
        Me.ListView_Exercises.MultiSelect = False
        Me.ListView_Exercises.Name = "ListView_Exercises"
        Me.ListView_Exercises.Size = New System.Drawing.Size(506, 307)
        Me.ListView_Exercises.TabIndex = 3
        Me.ListView_Exercises.UseCompatibleStateImageBehavior = False
        Me.ListView_Exercises.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader1
        '
        Me.ColumnHeader1.Text = "Exercise"
        Me.ColumnHeader1.Width = 380
        '
        'ColumnHeader2
        '
        Me.ColumnHeader2.Text = "Grade"
        Me.ColumnHeader2.Width = 100
        '
        'Panel_Imports
        '
        Me.Panel_Imports.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_Imports.Controls.Add(Me.Button_Close)
        Me.Panel_Imports.Controls.Add(Me.ListView_Exercises2)
        Me.Panel_Imports.Controls.Add(Me.Label_Imports)
        Me.Panel_Imports.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_Imports.Location = New System.Drawing.Point(0, 0)
        Me.Panel_Imports.Name = "Panel_Imports"
        Me.Panel_Imports.Size = New System.Drawing.Size(1006, 451)
        Me.Panel_Imports.TabIndex = 1
        Me.Panel_Imports.Visible = False
        '
        'Label_Imports
        '
        Me.Label_Imports.AutoSize = True
        Me.Label_Imports.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Imports.Location = New System.Drawing.Point(12, 12)
        Me.Label_Imports.Name = "Label_Imports"
        Me.Label_Imports.Size = New System.Drawing.Size(180, 19)
        Me.Label_Imports.TabIndex = 0
        Me.Label_Imports.Text = "Exercises imported:"
        '
        'ListView_Exercises2
        '
        Me.ListView_Exercises2.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
            Or System.Windows.Forms.AnchorStyles.Left) _
            Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListView_Exercises2.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader_Exercise, Me.ColumnHeader_Subject, Me.ColumnHeader_Type, Me.ColumnHeader_Publisher})
        Me.ListView_Exercises2.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Exercises2.FullRowSelect = True
        Me.ListView_Exercises2.GridLines = True
        Me.ListView_Exercises2.Location = New System.Drawing.Point(12, 45)
        Me.ListView_Exercises2.MultiSelect = False
        Me.ListView_Exercises2.Name = "ListView_Exercises2"
        Me.ListView_Exercises2.Size = New System.Drawing.Size(982, 340)
        Me.ListView_Exercises2.TabIndex = 1
        Me.ListView_Exercises2.UseCompatibleStateImageBehavior = False
        Me.ListView_Exercises2.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader_Exercise
        '
        Me.ColumnHeader_Exercise.Text = "Exercise"
        Me.ColumnHeader_Exercise.Width = 350
        '
        'ColumnHeader_Subject
        '
        Me.ColumnHeader_Subject.Text = "Subject"
        Me.ColumnHeader_Subject.Width = 180
        '
        'ColumnHeader_Type
        '
        Me.ColumnHeader_Type.Text = "Status"
        Me.ColumnHeader_Type.Width = 150
        '
        'ColumnHeader_Publisher
        '
        Me.ColumnHeader_Publisher.Text = "Publisher"
        Me.ColumnHeader_Publisher.Width = 280
        '
        'Button_Close
        '
        Me.Button_Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_Close.AutoSize = True
        Me.Button_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Close.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Close.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Close.ForeColor = System.Drawing.Color.White
        Me.Button_Close.Location = New System.Drawing.Point(874, 398)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(120, 41)
        Me.Button_Close.TabIndex = 2
        Me.Button_Close.Text = "&Close"
        Me.Button_Close.UseCompatibleTextRendering = True
        Me.Button_Close.UseVisualStyleBackColor = False
        '
        'Exercise_Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(506, 328)
        Me.Controls.Add(Me.Panel_Languages)
        Me.Controls.Add(Me.Panel_Imports)
        Me.Controls.Add(Me.ListView_Exercises)
        Me.Controls.Add(Me.TextBox_Request)
        Me.Controls.Add(Me.MenuStrip1)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MainMenuStrip = Me.MenuStrip1
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Exercise_Viewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Exercise_Viewer"
        Me.Panel_Languages.ResumeLayout(False)
        Me.Panel_Languages.PerformLayout()
        Me.MenuStrip1.ResumeLayout(False)
        Me.MenuStrip1.PerformLayout()
        Me.Panel_Imports.ResumeLayout(False)
        Me.Panel_Imports.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Timer_Smiley As System.Windows.Forms.Timer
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
    Friend WithEvents MenuStrip1 As System.Windows.Forms.MenuStrip
    Friend WithEvents ToolStripMenuItem_Results As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem_Close As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ListView_Exercises As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader1 As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader2 As System.Windows.Forms.ColumnHeader
    Friend WithEvents Panel_Imports As System.Windows.Forms.Panel
    Friend WithEvents Label_Imports As System.Windows.Forms.Label
    Friend WithEvents ListView_Exercises2 As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader_Exercise As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Subject As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Type As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Publisher As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button_Close As System.Windows.Forms.Button
End Class
