<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AskBox
    Inherits System.Windows.Forms.Form

    'Form overrides Dispose to clean up the component list.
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
        Me.Label_Prompt = New System.Windows.Forms.Label()
        Me.TextBox_Answer = New System.Windows.Forms.TextBox()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.Button_Cancel = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_Prompt
        '
        Me.Label_Prompt.AutoSize = True
        Me.Label_Prompt.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Prompt.Location = New System.Drawing.Point(16, 16)
        Me.Label_Prompt.MaximumSize = New System.Drawing.Size(360, 0)
        Me.Label_Prompt.Name = "Label_Prompt"
        Me.Label_Prompt.Size = New System.Drawing.Size(0, 16)
        Me.Label_Prompt.TabIndex = 0
        '
        'TextBox_Answer
        '
        Me.TextBox_Answer.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TextBox_Answer.Location = New System.Drawing.Point(16, 44)
        Me.TextBox_Answer.Name = "TextBox_Answer"
        Me.TextBox_Answer.Size = New System.Drawing.Size(360, 22)
        Me.TextBox_Answer.TabIndex = 1
        '
        'Button_OK
        '
        Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_OK.Location = New System.Drawing.Point(190, 80)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(90, 30)
        Me.Button_OK.TabIndex = 2
        Me.Button_OK.Text = "&OK"
        Me.Button_OK.UseVisualStyleBackColor = True
        '
        'Button_Cancel
        '
        Me.Button_Cancel.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Cancel.Location = New System.Drawing.Point(286, 80)
        Me.Button_Cancel.Name = "Button_Cancel"
        Me.Button_Cancel.Size = New System.Drawing.Size(90, 30)
        Me.Button_Cancel.TabIndex = 3
        Me.Button_Cancel.Text = "Cancel"
        Me.Button_Cancel.UseVisualStyleBackColor = True
        '
        'AskBox
        '
        Me.AcceptButton = Me.Button_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(238, Byte), Integer))
        Me.CancelButton = Me.Button_Cancel
        Me.ClientSize = New System.Drawing.Size(392, 126)
        Me.Controls.Add(Me.Label_Prompt)
        Me.Controls.Add(Me.TextBox_Answer)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Button_Cancel)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AskBox"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "IxdaNo"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Prompt As System.Windows.Forms.Label
    Friend WithEvents TextBox_Answer As System.Windows.Forms.TextBox
    Friend WithEvents Button_OK As System.Windows.Forms.Button
    Friend WithEvents Button_Cancel As System.Windows.Forms.Button
End Class
