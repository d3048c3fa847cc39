Partial Class Login
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not components Is Nothing Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Friend WithEvents UserName As System.Windows.Forms.TextBox
    Friend WithEvents Password As System.Windows.Forms.TextBox
    Friend WithEvents LoginButton As System.Windows.Forms.Button
    Friend WithEvents btnProxy As System.Windows.Forms.Button
    Friend WithEvents DBList As System.Windows.Forms.ComboBox
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Login))
        Me.UserName = New System.Windows.Forms.TextBox
        Me.Password = New System.Windows.Forms.TextBox
        Me.LoginButton = New System.Windows.Forms.Button
        Me.DBList = New System.Windows.Forms.ComboBox
        Me.btnProxy = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'UserName
        '
        Me.UserName.Location = New System.Drawing.Point(240, 152)
        Me.UserName.Name = "UserName"
        Me.UserName.Size = New System.Drawing.Size(168, 20)
        Me.UserName.TabIndex = 2
        '
        'Password
        '
        Me.Password.Location = New System.Drawing.Point(240, 184)
        Me.Password.Name = "Password"
        Me.Password.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.Password.Size = New System.Drawing.Size(168, 20)
        Me.Password.TabIndex = 3
        '
        'LoginButton
        '
        Me.LoginButton.BackColor = System.Drawing.SystemColors.Control
        Me.LoginButton.DialogResult = System.Windows.Forms.DialogResult.None
        Me.LoginButton.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.LoginButton.Location = New System.Drawing.Point(240, 248)
        Me.LoginButton.Name = "LoginButton"
        Me.LoginButton.Size = New System.Drawing.Size(120, 24)
        Me.LoginButton.TabIndex = 4
        Me.LoginButton.Text = "Login"
        Me.LoginButton.UseVisualStyleBackColor = False
        '
        'DBList
        '
        Me.DBList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DBList.Location = New System.Drawing.Point(240, 216)
        Me.DBList.Name = "DBList"
        Me.DBList.Size = New System.Drawing.Size(168, 21)
        Me.DBList.TabIndex = 7
        '
        'btnProxy
        '
        Me.btnProxy.BackColor = System.Drawing.SystemColors.Control
        Me.btnProxy.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProxy.Location = New System.Drawing.Point(366, 248)
        Me.btnProxy.Name = "btnProxy"
        Me.btnProxy.Size = New System.Drawing.Size(92, 24)
        Me.btnProxy.TabIndex = 8
        Me.btnProxy.Text = "Login"
        Me.btnProxy.UseVisualStyleBackColor = False
        Me.btnProxy.Visible = False
        '
        'Login
        '
        Me.AcceptButton = Me.LoginButton
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(618, 312)
        Me.Controls.Add(Me.btnProxy)
        Me.Controls.Add(Me.DBList)
        Me.Controls.Add(Me.LoginButton)
        Me.Controls.Add(Me.Password)
        Me.Controls.Add(Me.UserName)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "Login"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Welcome"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
