<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WebTool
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
        Me.Panel_Browser = New System.Windows.Forms.Panel()
        Me.Timer_Progress = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'Panel_Browser
        '
        Me.Panel_Browser.Location = New System.Drawing.Point(10, 10)
        Me.Panel_Browser.Name = "Panel_Browser"
        Me.Panel_Browser.Size = New System.Drawing.Size(416, 220)
        Me.Panel_Browser.TabIndex = 0
        '
        'Timer_Progress
        '
        Me.Timer_Progress.Interval = 200
        '
        'WebTool
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(436, 240)
        Me.Controls.Add(Me.Panel_Browser)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WebTool"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "WebTool"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel_Browser As System.Windows.Forms.Panel
    Friend WithEvents Timer_Progress As System.Windows.Forms.Timer
End Class
