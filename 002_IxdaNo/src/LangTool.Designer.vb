<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LangTool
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
        Me.FlowLayoutPanel_Characters = New System.Windows.Forms.FlowLayoutPanel()
        Me.SuspendLayout()
        '
        'FlowLayoutPanel_Characters
        '
        Me.FlowLayoutPanel_Characters.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FlowLayoutPanel_Characters.Location = New System.Drawing.Point(0, 0)
        Me.FlowLayoutPanel_Characters.Name = "FlowLayoutPanel_Characters"
        Me.FlowLayoutPanel_Characters.Padding = New System.Windows.Forms.Padding(4)
        Me.FlowLayoutPanel_Characters.Size = New System.Drawing.Size(292, 96)
        Me.FlowLayoutPanel_Characters.TabIndex = 0
        '
        'LangTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(255, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.ClientSize = New System.Drawing.Size(292, 96)
        Me.Controls.Add(Me.FlowLayoutPanel_Characters)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "LangTool"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Special characters"
        Me.TopMost = True
        Me.ResumeLayout(False)

    End Sub

    Friend WithEvents FlowLayoutPanel_Characters As System.Windows.Forms.FlowLayoutPanel
End Class
