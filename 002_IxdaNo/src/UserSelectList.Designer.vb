<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserSelectList
    Inherits System.Windows.Forms.Form

    'Form remplace la méthode Dispose pour nettoyer la liste des composants.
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

    'Requise par le Concepteur Windows Form
    Private components As System.ComponentModel.IContainer

    'REMARQUE : la procédure suivante est requise par le Concepteur Windows Form
    'Elle peut être modifiée à l'aide du Concepteur Windows Form.  
    'Ne la modifiez pas à l'aide de l'éditeur de code.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.ListBox_UserSelect = New System.Windows.Forms.ListBox()
        Me.TextBox_Request = New System.Windows.Forms.TextBox()
        Me.Timer_Request = New System.Windows.Forms.Timer(Me.components)
        Me.SuspendLayout()
        '
        'ListBox_UserSelect
        '
        Me.ListBox_UserSelect.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(191, Byte), Integer), CType(CType(255, Byte), Integer))
        Me.ListBox_UserSelect.Cursor = System.Windows.Forms.Cursors.Hand
        Me.ListBox_UserSelect.Font = New System.Drawing.Font("Georgia", 9.75!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListBox_UserSelect.ForeColor = System.Drawing.Color.Black
        Me.ListBox_UserSelect.FormattingEnabled = True
        Me.ListBox_UserSelect.ItemHeight = 16
        Me.ListBox_UserSelect.Location = New System.Drawing.Point(0, 0)
        Me.ListBox_UserSelect.Name = "ListBox_UserSelect"
        Me.ListBox_UserSelect.Size = New System.Drawing.Size(394, 564)
        Me.ListBox_UserSelect.Sorted = True
        Me.ListBox_UserSelect.TabIndex = 5
        '
        'TextBox_Request
        '
        Me.TextBox_Request.Location = New System.Drawing.Point(22, 215)
        Me.TextBox_Request.Multiline = True
        Me.TextBox_Request.Name = "TextBox_Request"
        Me.TextBox_Request.Size = New System.Drawing.Size(248, 20)
        Me.TextBox_Request.TabIndex = 6
        Me.TextBox_Request.Visible = False
        '
        'UserSelectList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(394, 546)
        Me.Controls.Add(Me.ListBox_UserSelect)
        Me.Controls.Add(Me.TextBox_Request)
        Me.DoubleBuffered = True
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Location = New System.Drawing.Point(370, 150)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "UserSelectList"
        Me.ShowIcon = False
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ListBox_UserSelect As System.Windows.Forms.ListBox
    Friend WithEvents TextBox_Request As System.Windows.Forms.TextBox
    Friend WithEvents Timer_Request As System.Windows.Forms.Timer
End Class
