<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Pad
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
        Me.TextBox_Request = New System.Windows.Forms.TextBox()
        Me.RichTextBox1 = New System.Windows.Forms.RichTextBox()
        Me.Panel_Buttons = New System.Windows.Forms.Panel()
        Me.BlackText = New System.Windows.Forms.Button()
        Me.BlueText = New System.Windows.Forms.Button()
        Me.RedText = New System.Windows.Forms.Button()
        Me.Button_ClosePad = New System.Windows.Forms.Button()
        Me.Panel_Buttons.SuspendLayout()
        Me.SuspendLayout()
        '
        'TextBox_Request
        '
        Me.TextBox_Request.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.TextBox_Request.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.TextBox_Request.Dock = System.Windows.Forms.DockStyle.Top
        Me.TextBox_Request.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Request.Location = New System.Drawing.Point(0, 0)
        Me.TextBox_Request.Multiline = True
        Me.TextBox_Request.Name = "TextBox_Request"
        Me.TextBox_Request.ReadOnly = True
        Me.TextBox_Request.Size = New System.Drawing.Size(474, 40)
        Me.TextBox_Request.TabIndex = 2
        Me.TextBox_Request.TabStop = False
        '
        'RichTextBox1
        '
        Me.RichTextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.RichTextBox1.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.RichTextBox1.Location = New System.Drawing.Point(0, 40)
        Me.RichTextBox1.Name = "RichTextBox1"
        Me.RichTextBox1.Size = New System.Drawing.Size(474, 353)
        Me.RichTextBox1.TabIndex = 0
        Me.RichTextBox1.Text = ""
        '
        'Panel_Buttons
        '
        Me.Panel_Buttons.Controls.Add(Me.BlackText)
        Me.Panel_Buttons.Controls.Add(Me.BlueText)
        Me.Panel_Buttons.Controls.Add(Me.RedText)
        Me.Panel_Buttons.Controls.Add(Me.Button_ClosePad)
        Me.Panel_Buttons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel_Buttons.Location = New System.Drawing.Point(0, 393)
        Me.Panel_Buttons.Name = "Panel_Buttons"
        Me.Panel_Buttons.Size = New System.Drawing.Size(474, 45)
        Me.Panel_Buttons.TabIndex = 1
        '
        'BlackText
        '
        Me.BlackText.BackColor = System.Drawing.Color.Black
        Me.BlackText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BlackText.Enabled = False
        Me.BlackText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BlackText.Location = New System.Drawing.Point(10, 8)
        Me.BlackText.Name = "BlackText"
        Me.BlackText.Size = New System.Drawing.Size(30, 30)
        Me.BlackText.TabIndex = 1
        Me.BlackText.UseVisualStyleBackColor = False
        '
        'BlueText
        '
        Me.BlueText.BackColor = System.Drawing.Color.Blue
        Me.BlueText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.BlueText.Enabled = False
        Me.BlueText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.BlueText.Location = New System.Drawing.Point(48, 8)
        Me.BlueText.Name = "BlueText"
        Me.BlueText.Size = New System.Drawing.Size(30, 30)
        Me.BlueText.TabIndex = 2
        Me.BlueText.UseVisualStyleBackColor = False
        '
        'RedText
        '
        Me.RedText.BackColor = System.Drawing.Color.Red
        Me.RedText.Cursor = System.Windows.Forms.Cursors.Hand
        Me.RedText.Enabled = False
        Me.RedText.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.RedText.Location = New System.Drawing.Point(86, 8)
        Me.RedText.Name = "RedText"
        Me.RedText.Size = New System.Drawing.Size(30, 30)
        Me.RedText.TabIndex = 3
        Me.RedText.UseVisualStyleBackColor = False
        '
        'Button_ClosePad
        '
        Me.Button_ClosePad.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Button_ClosePad.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Button_ClosePad.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_ClosePad.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.Button_ClosePad.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_ClosePad.Location = New System.Drawing.Point(344, 6)
        Me.Button_ClosePad.Name = "Button_ClosePad"
        Me.Button_ClosePad.Size = New System.Drawing.Size(120, 33)
        Me.Button_ClosePad.TabIndex = 0
        Me.Button_ClosePad.Text = "Close"
        Me.Button_ClosePad.UseVisualStyleBackColor = False
        '
        'Pad
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(474, 438)
        Me.ControlBox = False
        Me.Controls.Add(Me.RichTextBox1)
        Me.Controls.Add(Me.Panel_Buttons)
        Me.Controls.Add(Me.TextBox_Request)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedSingle
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Pad"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Location = New System.Drawing.Point(275, 250)
        Me.Panel_Buttons.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents TextBox_Request As System.Windows.Forms.TextBox
    Friend WithEvents RichTextBox1 As System.Windows.Forms.RichTextBox
    Friend WithEvents Panel_Buttons As System.Windows.Forms.Panel
    Friend WithEvents BlackText As System.Windows.Forms.Button
    Friend WithEvents BlueText As System.Windows.Forms.Button
    Friend WithEvents RedText As System.Windows.Forms.Button
    Friend WithEvents Button_ClosePad As System.Windows.Forms.Button
End Class
