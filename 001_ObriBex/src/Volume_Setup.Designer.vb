<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Volume_Setup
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
        Me.Label_Device = New System.Windows.Forms.Label()
        Me.ComboBox_Device = New System.Windows.Forms.ComboBox()
        Me.Label_InputVol = New System.Windows.Forms.Label()
        Me.TrackBar_InputVol = New System.Windows.Forms.TrackBar()
        Me.Button_Save = New System.Windows.Forms.Button()
        Me.Button_Close = New System.Windows.Forms.Button()
        CType(Me.TrackBar_InputVol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label_Device
        '
        Me.Label_Device.AutoSize = True
        Me.Label_Device.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Device.Location = New System.Drawing.Point(16, 16)
        Me.Label_Device.Name = "Label_Device"
        Me.Label_Device.Size = New System.Drawing.Size(130, 18)
        Me.Label_Device.TabIndex = 0
        Me.Label_Device.Text = "Recording device:"
        '
        'ComboBox_Device
        '
        Me.ComboBox_Device.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBox_Device.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ComboBox_Device.FormattingEnabled = True
        Me.ComboBox_Device.Location = New System.Drawing.Point(16, 42)
        Me.ComboBox_Device.Name = "ComboBox_Device"
        Me.ComboBox_Device.Size = New System.Drawing.Size(368, 24)
        Me.ComboBox_Device.TabIndex = 1
        '
        'Label_InputVol
        '
        Me.Label_InputVol.AutoSize = True
        Me.Label_InputVol.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_InputVol.Location = New System.Drawing.Point(16, 86)
        Me.Label_InputVol.Name = "Label_InputVol"
        Me.Label_InputVol.Size = New System.Drawing.Size(85, 18)
        Me.Label_InputVol.TabIndex = 2
        Me.Label_InputVol.Text = "Input level:"
        '
        'TrackBar_InputVol
        '
        Me.TrackBar_InputVol.LargeChange = 10
        Me.TrackBar_InputVol.Location = New System.Drawing.Point(16, 112)
        Me.TrackBar_InputVol.Maximum = 100
        Me.TrackBar_InputVol.Name = "TrackBar_InputVol"
        Me.TrackBar_InputVol.Size = New System.Drawing.Size(368, 45)
        Me.TrackBar_InputVol.TabIndex = 3
        Me.TrackBar_InputVol.TickFrequency = 10
        Me.TrackBar_InputVol.Value = 50
        '
        'Button_Save
        '
        Me.Button_Save.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Save.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Save.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Save.ForeColor = System.Drawing.Color.White
        Me.Button_Save.Location = New System.Drawing.Point(16, 172)
        Me.Button_Save.Name = "Button_Save"
        Me.Button_Save.Size = New System.Drawing.Size(150, 36)
        Me.Button_Save.TabIndex = 4
        Me.Button_Save.Text = "Save"
        Me.Button_Save.UseVisualStyleBackColor = False
        '
        'Button_Close
        '
        Me.Button_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Close.Font = New System.Drawing.Font("Georgia", 11.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Close.ForeColor = System.Drawing.Color.White
        Me.Button_Close.Location = New System.Drawing.Point(234, 172)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(150, 36)
        Me.Button_Close.TabIndex = 5
        Me.Button_Close.Text = "Close"
        Me.Button_Close.UseVisualStyleBackColor = False
        '
        'Volume_Setup
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(128, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(400, 226)
        Me.Controls.Add(Me.Button_Close)
        Me.Controls.Add(Me.Button_Save)
        Me.Controls.Add(Me.TrackBar_InputVol)
        Me.Controls.Add(Me.Label_InputVol)
        Me.Controls.Add(Me.ComboBox_Device)
        Me.Controls.Add(Me.Label_Device)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Volume_Setup"
        Me.ShowIcon = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Audio setup"
        CType(Me.TrackBar_InputVol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Device As System.Windows.Forms.Label
    Friend WithEvents ComboBox_Device As System.Windows.Forms.ComboBox
    Friend WithEvents Label_InputVol As System.Windows.Forms.Label
    Friend WithEvents TrackBar_InputVol As System.Windows.Forms.TrackBar
    Friend WithEvents Button_Save As System.Windows.Forms.Button
    Friend WithEvents Button_Close As System.Windows.Forms.Button
End Class
