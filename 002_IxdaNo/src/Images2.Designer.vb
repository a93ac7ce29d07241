<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Images2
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
        Me.Panel_ShowPlayer = New System.Windows.Forms.Panel()
        Me.SoundPlayer = New AxWMPLib.AxWindowsMediaPlayer()
        Me.Label_Text = New System.Windows.Forms.Label()
        Me.Panel_ShowPlayer.SuspendLayout()
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Panel_ShowPlayer
        '
        Me.Panel_ShowPlayer.BackColor = System.Drawing.Color.FromArgb(CType(CType(192, Byte), Integer), CType(CType(220, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.Panel_ShowPlayer.Controls.Add(Me.SoundPlayer)
        Me.Panel_ShowPlayer.Location = New System.Drawing.Point(0, 0)
        Me.Panel_ShowPlayer.Name = "Panel_ShowPlayer"
        Me.Panel_ShowPlayer.Size = New System.Drawing.Size(470, 85)
        Me.Panel_ShowPlayer.TabIndex = 0
        Me.Panel_ShowPlayer.Visible = False
        '
        'SoundPlayer
        '
        Me.SoundPlayer.Enabled = True
        Me.SoundPlayer.Location = New System.Drawing.Point(20, 20)
        Me.SoundPlayer.Name = "SoundPlayer"
        Me.SoundPlayer.Size = New System.Drawing.Size(430, 45)
        Me.SoundPlayer.TabIndex = 0
        '
        'Label_Text
        '
        Me.Label_Text.AutoSize = True
        Me.Label_Text.BackColor = System.Drawing.Color.White
        Me.Label_Text.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Text.Location = New System.Drawing.Point(15, 15)
        Me.Label_Text.MaximumSize = New System.Drawing.Size(440, 0)
        Me.Label_Text.Name = "Label_Text"
        Me.Label_Text.Padding = New System.Windows.Forms.Padding(4)
        Me.Label_Text.Size = New System.Drawing.Size(8, 26)
        Me.Label_Text.TabIndex = 1
        '
        'Images2
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(224, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(240, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(470, 85)
        Me.ControlBox = False
        Me.Controls.Add(Me.Panel_ShowPlayer)
        Me.Controls.Add(Me.Label_Text)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.Name = "Images2"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.TopMost = True
        Me.Panel_ShowPlayer.ResumeLayout(False)
        CType(Me.SoundPlayer, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Panel_ShowPlayer As System.Windows.Forms.Panel
    Friend WithEvents SoundPlayer As AxWMPLib.AxWindowsMediaPlayer
    Friend WithEvents Label_Text As System.Windows.Forms.Label
End Class
