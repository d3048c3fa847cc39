Partial Class Password
	'Form overrides dispose to clean up the component list.
	Protected Overloads Overrides Sub Dispose(ByVal Disposing As Boolean)
		If Disposing Then
			If Not components Is Nothing Then
				components.Dispose()
			End If
		End If
		MyBase.Dispose(Disposing)
	End Sub
	'Required by the Windows Form Designer
	Private components As System.ComponentModel.IContainer
	Friend WithEvents TxtPassword As System.Windows.Forms.TextBox
	Friend WithEvents Label1 As System.Windows.Forms.Label
	Friend WithEvents Bok As System.Windows.Forms.Button
	Friend WithEvents BQuit As System.Windows.Forms.Button
	'NOTE: The following procedure is required by the Windows Form Designer
	'It can be modified using the Windows Form Designer.
	'Do not modify it using the code editor.
	<System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
		Me.TxtPassword = New System.Windows.Forms.TextBox
		Me.Label1 = New System.Windows.Forms.Label
		Me.Bok = New System.Windows.Forms.Button
		Me.BQuit = New System.Windows.Forms.Button
		Me.SuspendLayout()
		'
		'TxtPassword
		'
		Me.TxtPassword.Location = New System.Drawing.Point(80, 8)
		Me.TxtPassword.Name = "TxtPassword"
		Me.TxtPassword.PasswordChar = Char.Parse("*")
		Me.TxtPassword.Size = New System.Drawing.Size(192, 20)
		Me.TxtPassword.TabIndex = 0
		Me.TxtPassword.Text = ""
		'
		'Label1
		'
		Me.Label1.Location = New System.Drawing.Point(8, 8)
		Me.Label1.Name = "Label1"
		Me.Label1.Size = New System.Drawing.Size(64, 24)
		Me.Label1.TabIndex = 1
		Me.Label1.Text = "Password"
		'
		'Bok
		'
		Me.Bok.DialogResult = System.Windows.Forms.DialogResult.OK
		Me.Bok.Location = New System.Drawing.Point(280, 8)
		Me.Bok.Name = "Bok"
		Me.Bok.Size = New System.Drawing.Size(32, 20)
		Me.Bok.TabIndex = 2
		Me.Bok.Text = "OK"
		'
		'BQuit
		'
		Me.BQuit.DialogResult = System.Windows.Forms.DialogResult.Cancel
		Me.BQuit.Location = New System.Drawing.Point(320, 8)
		Me.BQuit.Name = "BQuit"
		Me.BQuit.Size = New System.Drawing.Size(40, 20)
		Me.BQuit.TabIndex = 3
		Me.BQuit.Text = "Quit"
		'
		'Password
		'
		Me.AcceptButton = Me.Bok
		Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
		Me.CancelButton = Me.BQuit
		Me.ClientSize = New System.Drawing.Size(368, 38)
		Me.Controls.Add(Me.BQuit)
		Me.Controls.Add(Me.Bok)
		Me.Controls.Add(Me.Label1)
		Me.Controls.Add(Me.TxtPassword)
		Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
		Me.Name = "Password"
		Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
		Me.Text = "Password"
		Me.ResumeLayout(False)

	End Sub
End Class
