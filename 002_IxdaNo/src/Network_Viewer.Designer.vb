<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Network_Viewer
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
        Me.ListView_Computers = New System.Windows.Forms.ListView()
        Me.ColumnHeader_Computer = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader_Subject = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.ColumnHeader_Class = CType(New System.Windows.Forms.ColumnHeader(), System.Windows.Forms.ColumnHeader)
        Me.Button_Close = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'ListView_Computers
        '
        Me.ListView_Computers.Columns.AddRange(New System.Windows.Forms.ColumnHeader() {Me.ColumnHeader_Computer, Me.ColumnHeader_Subject, Me.ColumnHeader_Class})
        Me.ListView_Computers.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ListView_Computers.Font = New System.Drawing.Font("Arial", 11.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ListView_Computers.FullRowSelect = True
        Me.ListView_Computers.GridLines = True
        Me.ListView_Computers.Location = New System.Drawing.Point(0, 0)
        Me.ListView_Computers.MultiSelect = False
        Me.ListView_Computers.Name = "ListView_Computers"
        Me.ListView_Computers.Size = New System.Drawing.Size(584, 419)
        Me.ListView_Computers.TabIndex = 0
        Me.ListView_Computers.UseCompatibleStateImageBehavior = False
        Me.ListView_Computers.View = System.Windows.Forms.View.Details
        '
        'ColumnHeader_Computer
        '
        Me.ColumnHeader_Computer.Text = "Computer"
        Me.ColumnHeader_Computer.Width = 220
        '
        'ColumnHeader_Subject
        '
        Me.ColumnHeader_Subject.Text = "Subject"
        Me.ColumnHeader_Subject.Width = 160
        '
        'ColumnHeader_Class
        '
        Me.ColumnHeader_Class.Text = "Open class"
        Me.ColumnHeader_Class.Width = 180
        '
        'Button_Close
        '
        Me.Button_Close.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_Close.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_Close.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Button_Close.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_Close.Font = New System.Drawing.Font("Georgia", 12.0!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_Close.ForeColor = System.Drawing.Color.White
        Me.Button_Close.Location = New System.Drawing.Point(0, 419)
        Me.Button_Close.Name = "Button_Close"
        Me.Button_Close.Size = New System.Drawing.Size(584, 42)
        Me.Button_Close.TabIndex = 1
        Me.Button_Close.Text = "&Close"
        Me.Button_Close.UseVisualStyleBackColor = False
        '
        'Network_Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Button_Close
        Me.ClientSize = New System.Drawing.Size(584, 461)
        Me.Controls.Add(Me.ListView_Computers)
        Me.Controls.Add(Me.Button_Close)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Network_Viewer"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Network"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ListView_Computers As System.Windows.Forms.ListView
    Friend WithEvents ColumnHeader_Computer As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Subject As System.Windows.Forms.ColumnHeader
    Friend WithEvents ColumnHeader_Class As System.Windows.Forms.ColumnHeader
    Friend WithEvents Button_Close As System.Windows.Forms.Button
End Class
