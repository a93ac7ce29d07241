<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Teacher_Viewer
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
        Me.StudentName = New System.Windows.Forms.Panel()
        Me.PreviousStudent = New System.Windows.Forms.Button()
        Me.NextStudent = New System.Windows.Forms.Button()
        Me.ClassName = New System.Windows.Forms.Panel()
        Me.PreviousClass = New System.Windows.Forms.Button()
        Me.NextClass = New System.Windows.Forms.Button()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.TextBox1 = New System.Windows.Forms.TextBox()
        Me.Button_Print = New System.Windows.Forms.Button()
        Me.PrintDocument1 = New System.Drawing.Printing.PrintDocument()
        Me.PrintDialog1 = New System.Windows.Forms.PrintDialog()
        Me.StudentName.SuspendLayout()
        Me.ClassName.SuspendLayout()
        Me.SuspendLayout()
        '
        'StudentName
        '
        Me.StudentName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.StudentName.Controls.Add(Me.NextStudent)
        Me.StudentName.Controls.Add(Me.PreviousStudent)
        Me.StudentName.Dock = System.Windows.Forms.DockStyle.Top
        Me.StudentName.Location = New System.Drawing.Point(0, 0)
        Me.StudentName.Name = "StudentName"
        Me.StudentName.Size = New System.Drawing.Size(644, 44)
        Me.StudentName.TabIndex = 1
        '
        'PreviousStudent
        '
        Me.PreviousStudent.AutoSize = True
        Me.PreviousStudent.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PreviousStudent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PreviousStudent.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PreviousStudent.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreviousStudent.ForeColor = System.Drawing.Color.White
        Me.PreviousStudent.Location = New System.Drawing.Point(12, 6)
        Me.PreviousStudent.Name = "PreviousStudent"
        Me.PreviousStudent.Size = New System.Drawing.Size(200, 32)
        Me.PreviousStudent.TabIndex = 0
        Me.PreviousStudent.Text = "< &Previous student"
        Me.PreviousStudent.UseVisualStyleBackColor = False
        '
        'NextStudent
        '
        Me.NextStudent.AutoSize = True
        Me.NextStudent.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NextStudent.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextStudent.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NextStudent.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextStudent.ForeColor = System.Drawing.Color.White
        Me.NextStudent.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextStudent.Location = New System.Drawing.Point(432, 6)
        Me.NextStudent.Name = "NextStudent"
        Me.NextStudent.Size = New System.Drawing.Size(200, 32)
        Me.NextStudent.TabIndex = 1
        Me.NextStudent.Text = "&Next student >"
        Me.NextStudent.UseVisualStyleBackColor = False
        '
        'ClassName
        '
        Me.ClassName.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClassName.Controls.Add(Me.NextClass)
        Me.ClassName.Controls.Add(Me.PreviousClass)
        Me.ClassName.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClassName.Location = New System.Drawing.Point(0, 0)
        Me.ClassName.Name = "ClassName"
        Me.ClassName.Size = New System.Drawing.Size(644, 44)
        Me.ClassName.TabIndex = 2
        Me.ClassName.Visible = False
        '
        'PreviousClass
        '
        Me.PreviousClass.AutoSize = True
        Me.PreviousClass.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.PreviousClass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.PreviousClass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.PreviousClass.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.PreviousClass.ForeColor = System.Drawing.Color.White
        Me.PreviousClass.Location = New System.Drawing.Point(12, 6)
        Me.PreviousClass.Name = "PreviousClass"
        Me.PreviousClass.Size = New System.Drawing.Size(200, 32)
        Me.PreviousClass.TabIndex = 0
        Me.PreviousClass.Text = "< &Previous class"
        Me.PreviousClass.UseVisualStyleBackColor = False
        '
        'NextClass
        '
        Me.NextClass.AutoSize = True
        Me.NextClass.BackColor = System.Drawing.Color.FromArgb(CType(CType(64, Byte), Integer), CType(CType(128, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.NextClass.Cursor = System.Windows.Forms.Cursors.Hand
        Me.NextClass.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.NextClass.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NextClass.ForeColor = System.Drawing.Color.White
        Me.NextClass.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextClass.Location = New System.Drawing.Point(432, 6)
        Me.NextClass.Name = "NextClass"
        Me.NextClass.Size = New System.Drawing.Size(200, 32)
        Me.NextClass.TabIndex = 1
        Me.NextClass.Text = "&Next class >"
        Me.NextClass.UseVisualStyleBackColor = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.BackColor = System.Drawing.Color.White
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Font = New System.Drawing.Font("Courier New", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 88)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.ReadOnly = True
        Me.RichTextBox1.Size = New System.Drawing.Size(644, 499)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        Me.RichTextBox1.WordWrap = False
        '
        'TextBox1
        '
        Me.TextBox1.Location = New System.Drawing.Point(12, 100)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.Size = New System.Drawing.Size(100, 20)
        Me.TextBox1.TabIndex = 4
        Me.TextBox1.Visible = False
        '
        'Button_Print
        '
        Me.Button_Print.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Print.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Print.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button_Print.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Print.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Print.ForeColor = System.Drawing.Color.White
        Me.Button_Print.Location = New System.Drawing.Point(0, 587)
        Me.Button_Print.Name = "Button_Print"
        Me.Button_Print.Size = New System.Drawing.Size(644, 42)
        Me.Button_Print.TabIndex = 3
        Me.Button_Print.Text = "P&rint"
        Me.Button_Print.UseVisualStyleBackColor = False
        '
        'PrintDocument1
        '
        '
        'PrintDialog1
        '
        Me.PrintDialog1.Document = Me.PrintDocument1
        Me.PrintDialog1.UseEXDialog = True
        '
        'Teacher_Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(644, 629)
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.TextBox1)
        Me.Controls.Add(Me.Button_Print)
        Me.Controls.Add(Me.ClassName)
        Me.Controls.Add(Me.StudentName)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Teacher_Viewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "Results"
        Me.StudentName.ResumeLayout(False)
        Me.StudentName.PerformLayout()
        Me.ClassName.ResumeLayout(False)
        Me.ClassName.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents StudentName As System.Windows.Forms.Panel
    Friend WithEvents PreviousStudent As System.Windows.Forms.Button
    Friend WithEvents NextStudent As System.Windows.Forms.Button
    Friend WithEvents ClassName As System.Windows.Forms.Panel
    Friend WithEvents PreviousClass As System.Windows.Forms.Button
    Friend WithEvents NextClass As System.Windows.Forms.Button
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
    Friend WithEvents Button_Print As System.Windows.Forms.Button
    Friend WithEvents PrintDocument1 As System.Drawing.Printing.PrintDocument
    Friend WithEvents PrintDialog1 As System.Windows.Forms.PrintDialog
End Class
