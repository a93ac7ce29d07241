<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Volume_Controls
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
        Me.VolPic = New System.Windows.Forms.PictureBox()
        Me.Label_Volume = New System.Windows.Forms.Label()
        Me.TrackBar_Volume = New System.Windows.Forms.TrackBar()
        Me.Label_InputVol = New System.Windows.Forms.Label()
        Me.TrackBar_InputVol = New System.Windows.Forms.TrackBar()
        CType(Me.VolPic, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_Volume, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.TrackBar_InputVol, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'VolPic
        '
        Me.VolPic.BackColor = System.Drawing.Color.Transparent
        Me.VolPic.BackgroundImageLayout = System.Windows.Forms.ImageLayout.Stretch
        Me.VolPic.Location = New System.Drawing.Point(12, 12)
        Me.VolPic.Name = "VolPic"
        Me.VolPic.Size = New System.Drawing.Size(90, 90)
        Me.VolPic.TabIndex = 0
        Me.VolPic.TabStop = False
        '
        'Label_Volume
        '
        Me.Label_Volume.AutoSize = True
        Me.Label_Volume.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Volume.Location = New System.Drawing.Point(115, 10)
        Me.Label_Volume.Name = "Label_Volume"
        Me.Label_Volume.Size = New System.Drawing.Size(53, 17)
        Me.Label_Volume.TabIndex = 1
        Me.Label_Volume.Text = "Volume"
        '
        'TrackBar_Volume
        '
        Me.TrackBar_Volume.LargeChange = 10
        Me.TrackBar_Volume.Location = New System.Drawing.Point(110, 28)
        Me.TrackBar_Volume.Maximum = 100
        Me.TrackBar_Volume.Name = "TrackBar_Volume"
        Me.TrackBar_Volume.Size = New System.Drawing.Size(220, 45)
        Me.TrackBar_Volume.SmallChange = 5
        Me.TrackBar_Volume.TabIndex = 2
        Me.TrackBar_Volume.TickFrequency = 10
        Me.TrackBar_Volume.Value = 50
        '
        'Label_InputVol
        '
        Me.Label_InputVol.AutoSize = True
        Me.Label_InputVol.Font = New System.Drawing.Font("Times New Roman", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_InputVol.Location = New System.Drawing.Point(115, 72)
        Me.Label_InputVol.Name = "Label_InputVol"
        Me.Label_InputVol.Size = New System.Drawing.Size(99, 17)
        Me.Label_InputVol.TabIndex = 3
        Me.Label_InputVol.Text = "Recording level"
        '
        'TrackBar_InputVol
        '
        Me.TrackBar_InputVol.LargeChange = 10
        Me.TrackBar_InputVol.Location = New System.Drawing.Point(110, 90)
        Me.TrackBar_InputVol.Maximum = 100
        Me.TrackBar_InputVol.Name = "TrackBar_InputVol"
        Me.TrackBar_InputVol.Size = New System.Drawing.Size(220, 45)
        Me.TrackBar_InputVol.SmallChange = 5
        Me.TrackBar_InputVol.TabIndex = 4
        Me.TrackBar_InputVol.TickFrequency = 10
        Me.TrackBar_InputVol.Value = 50
        '
        'Volume_Controls
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(344, 140)
        Me.Controls.Add(Me.TrackBar_InputVol)
        Me.Controls.Add(Me.Label_InputVol)
        Me.Controls.Add(Me.TrackBar_Volume)
        Me.Controls.Add(Me.Label_Volume)
        Me.Controls.Add(Me.VolPic)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Volume_Controls"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Volume"
        CType(Me.VolPic, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_Volume, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.TrackBar_InputVol, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

    Friend WithEvents VolPic As System.Windows.Forms.PictureBox
    Friend WithEvents Label_Volume As System.Windows.Forms.Label
    Friend WithEvents TrackBar_Volume As System.Windows.Forms.TrackBar
    Friend WithEvents Label_InputVol As System.Windows.Forms.Label
    Friend WithEvents TrackBar_InputVol As System.Windows.Forms.TrackBar
End Class
