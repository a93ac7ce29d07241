<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class RecordingHelp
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
        Me.Panel_HideServer = New System.Windows.Forms.Panel()
        Me.Label_HideServer = New System.Windows.Forms.Label()
        Me.Button_HideServerClose = New System.Windows.Forms.Button()
        Me.Panel_HideServer.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel_HideServer
        '
        Me.Panel_HideServer.AutoScroll = True
        Me.Panel_HideServer.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.Panel_HideServer.Controls.Add(Me.Button_HideServerClose)
        Me.Panel_HideServer.Controls.Add(Me.Label_HideServer)
        Me.Panel_HideServer.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Panel_HideServer.Location = New System.Drawing.Point(0, 0)
        Me.Panel_HideServer.Name = "Panel_HideServer"
        Me.Panel_HideServer.Size = New System.Drawing.Size(560, 390)
        Me.Panel_HideServer.TabIndex = 0
        Me.Panel_HideServer.Visible = False
        '
        'Label_HideServer
        '
        Me.Label_HideServer.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_HideServer.ForeColor = System.Drawing.Color.Black
        Me.Label_HideServer.Location = New System.Drawing.Point(16, 16)
        Me.Label_HideServer.Name = "Label_HideServer"
        Me.Label_HideServer.Size = New System.Drawing.Size(528, 300)
        Me.Label_HideServer.TabIndex = 0
        '
        'Button_HideServerClose
        '
        Me.Button_HideServerClose.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_HideServerClose.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_HideServerClose.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_HideServerClose.ForeColor = System.Drawing.Color.White
        Me.Button_HideServerClose.Location = New System.Drawing.Point(220, 330)
        Me.Button_HideServerClose.Name = "Button_HideServerClose"
        Me.Button_HideServerClose.Size = New System.Drawing.Size(120, 36)
        Me.Button_HideServerClose.TabIndex = 1
        Me.Button_HideServerClose.UseVisualStyleBackColor = False
        '
        'RecordingHelp
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(560, 390)
        Me.Controls.Add(Me.Panel_HideServer)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "RecordingHelp"
        Me.Text = "Hide the server folder"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Panel_HideServer.ResumeLayout(False)
        Me.Panel_HideServer.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_HideServer As System.Windows.Forms.Panel
    Friend WithEvents Label_HideServer As System.Windows.Forms.Label
    Friend WithEvents Button_HideServerClose As System.Windows.Forms.Button
End Class
