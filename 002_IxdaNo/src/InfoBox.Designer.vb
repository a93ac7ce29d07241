<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class InfoBox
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
        Me.Label_Branelio = New System.Windows.Forms.Label()
        Me.Label_Product = New System.Windows.Forms.Label()
        Me.Label_Version = New System.Windows.Forms.Label()
        Me.Button_OK = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'Label_Branelio
        '
        Me.Label_Branelio.AutoSize = True
        Me.Label_Branelio.Font = New System.Drawing.Font("Georgia", 20.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Branelio.ForeColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Label_Branelio.Location = New System.Drawing.Point(24, 20)
        Me.Label_Branelio.Name = "Label_Branelio"
        Me.Label_Branelio.Size = New System.Drawing.Size(160, 32)
        Me.Label_Branelio.TabIndex = 0
        Me.Label_Branelio.Text = "Médiacours"
        '
        'Label_Product
        '
        Me.Label_Product.AutoSize = True
        Me.Label_Product.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Product.Location = New System.Drawing.Point(26, 68)
        Me.Label_Product.MaximumSize = New System.Drawing.Size(330, 0)
        Me.Label_Product.Name = "Label_Product"
        Me.Label_Product.Size = New System.Drawing.Size(300, 19)
        Me.Label_Product.TabIndex = 1
        Me.Label_Product.Text = "Language laboratory for teachers"
        '
        'Label_Version
        '
        Me.Label_Version.AutoSize = True
        Me.Label_Version.Font = New System.Drawing.Font("Times New Roman", 12.0!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label_Version.Location = New System.Drawing.Point(26, 98)
        Me.Label_Version.Name = "Label_Version"
        Me.Label_Version.Size = New System.Drawing.Size(60, 19)
        Me.Label_Version.TabIndex = 2
        Me.Label_Version.Text = "Version"
        '
        'Button_OK
        '
        Me.Button_OK.AutoSize = True
        Me.Button_OK.BackColor = System.Drawing.Color.FromArgb(CType(CType(128, Byte), Integer), CType(CType(64, Byte), Integer), CType(CType(64, Byte), Integer))
        Me.Button_OK.Cursor = System.Windows.Forms.Cursors.Hand
        Me.Button_OK.FlatStyle = System.Windows.Forms.FlatStyle.Popup
        Me.Button_OK.Font = New System.Drawing.Font("Georgia", 14.25!, System.Drawing.FontStyle.Italic, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Button_OK.ForeColor = System.Drawing.Color.White
        Me.Button_OK.Location = New System.Drawing.Point(283, 140)
        Me.Button_OK.Name = "Button_OK"
        Me.Button_OK.Size = New System.Drawing.Size(57, 41)
        Me.Button_OK.TabIndex = 3
        Me.Button_OK.Text = "&OK"
        Me.Button_OK.UseCompatibleTextRendering = True
        Me.Button_OK.UseVisualStyleBackColor = False
        '
        'InfoBox
        '
        Me.AcceptButton = Me.Button_OK
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.FromArgb(CType(CType(255, Byte), Integer), CType(CType(224, Byte), Integer), CType(CType(192, Byte), Integer))
        Me.CancelButton = Me.Button_OK
        Me.ClientSize = New System.Drawing.Size(364, 200)
        Me.Controls.Add(Me.Button_OK)
        Me.Controls.Add(Me.Label_Version)
        Me.Controls.Add(Me.Label_Product)
        Me.Controls.Add(Me.Label_Branelio)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "InfoBox"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.Manual
        Me.Text = "About"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label_Branelio As System.Windows.Forms.Label
    Friend WithEvents Label_Product As System.Windows.Forms.Label
    Friend WithEvents Label_Version As System.Windows.Forms.Label
    Friend WithEvents Button_OK As System.Windows.Forms.Button
End Class
