Partial Class SetupUser
    Inherits BaseScreen

    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents TrainingAndCompetence1 As crm.TrainingAndCompetence
    Friend WithEvents UserLogin1 As crm.UserLogin
#Region " Windows Form Designer generated code "

    Private Sub InitializeComponent()
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.TrainingAndCompetence1 = New crm.TrainingAndCompetence
        Me.TabPage2 = New System.Windows.Forms.TabPage
        Me.UserLogin1 = New crm.UserLogin
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'TabControl1
        '
        Me.TabControl1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPage2)
        Me.TabControl1.Location = New System.Drawing.Point(3, 3)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(755, 547)
        Me.TabControl1.TabIndex = 0
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.TrainingAndCompetence1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(747, 521)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Training && Competence"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'TrainingAndCompetence1
        '
        Me.TrainingAndCompetence1.Location = New System.Drawing.Point(16, 8)
        Me.TrainingAndCompetence1.Name = "TrainingAndCompetence1"
        Me.TrainingAndCompetence1.Size = New System.Drawing.Size(564, 327)
        Me.TrainingAndCompetence1.TabIndex = 8
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.UserLogin1)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage2.Size = New System.Drawing.Size(747, 521)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Logins"
        Me.TabPage2.UseVisualStyleBackColor = True
        '
        'UserLogin1
        '
        Me.UserLogin1.Location = New System.Drawing.Point(16, 16)
        Me.UserLogin1.Name = "UserLogin1"
        Me.UserLogin1.Size = New System.Drawing.Size(558, 318)
        Me.UserLogin1.TabIndex = 8
        '
        'SetupUser
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.TabControl1)
        Me.Name = "SetupUser"
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

#End Region

End Class
