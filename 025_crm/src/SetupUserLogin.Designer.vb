<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupUserLogin
    Inherits BaseScreen


    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.UserLogin1 = New crm.UserLogin
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.SteelBlue
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(758, 48)
        Me.Header1.TabIndex = 15
        Me.Header1.Title = "Logins"
        '
        'UserLogin1
        '
        Me.UserLogin1.Location = New System.Drawing.Point(8, 64)
        Me.UserLogin1.Name = "UserLogin1"
        Me.UserLogin1.Size = New System.Drawing.Size(557, 318)
        Me.UserLogin1.TabIndex = 16
        '
        'SetupUsersLogin2
        '
        Me.Controls.Add(Me.UserLogin1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "SetupUsersLogin2"
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents UserLogin1 As crm.UserLogin
    Friend WithEvents Header1 As crm.Header

End Class
