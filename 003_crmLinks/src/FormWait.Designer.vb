Partial Class FormWait
    Inherits System.Windows.Forms.Form

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents Bclose As System.Windows.Forms.Button
    Friend WithEvents Lbl As System.Windows.Forms.Label
    Private Sub InitializeComponent()
        Me.Bclose = New System.Windows.Forms.Button
        Me.Lbl = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'Bclose
        '
        Me.Bclose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Bclose.Location = New System.Drawing.Point(346, 67)
        Me.Bclose.Name = "Bclose"
        Me.Bclose.Size = New System.Drawing.Size(70, 25)
        Me.Bclose.TabIndex = 1
        Me.Bclose.Text = "Cancel"
        '
        'Lbl
        '
        Me.Lbl.Location = New System.Drawing.Point(16, 8)
        Me.Lbl.Name = "Lbl"
        Me.Lbl.Size = New System.Drawing.Size(400, 56)
        Me.Lbl.TabIndex = 2
        '
        'FormWait
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.Bclose
        Me.ClientSize = New System.Drawing.Size(424, 102)
        Me.Controls.Add(Me.Lbl)
        Me.Controls.Add(Me.Bclose)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FormWait"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The Key"
        Me.ResumeLayout(False)

    End Sub

End Class
