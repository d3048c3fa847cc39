<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> Partial Class SetupProxy
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.pPassword = New System.Windows.Forms.TextBox
        Me.pUsername = New System.Windows.Forms.TextBox
        Me.pAddress = New System.Windows.Forms.TextBox
        Me.Label12 = New System.Windows.Forms.Label
        Me.Label13 = New System.Windows.Forms.Label
        Me.Label14 = New System.Windows.Forms.Label
        Me.btnOK = New System.Windows.Forms.Button
        Me.chkProxyOn = New System.Windows.Forms.CheckBox
        Me.pDomain = New System.Windows.Forms.TextBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.GroupBox2.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.pDomain)
        Me.GroupBox2.Controls.Add(Me.Label1)
        Me.GroupBox2.Controls.Add(Me.Label11)
        Me.GroupBox2.Controls.Add(Me.pPassword)
        Me.GroupBox2.Controls.Add(Me.pUsername)
        Me.GroupBox2.Controls.Add(Me.pAddress)
        Me.GroupBox2.Controls.Add(Me.Label12)
        Me.GroupBox2.Controls.Add(Me.Label13)
        Me.GroupBox2.Controls.Add(Me.Label14)
        Me.GroupBox2.Location = New System.Drawing.Point(8, 32)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(536, 105)
        Me.GroupBox2.TabIndex = 20
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Proxy Server Settings"
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(399, 24)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(122, 16)
        Me.Label11.TabIndex = 7
        Me.Label11.Text = "(ProxyAddress:port)"
        '
        'pPassword
        '
        Me.pPassword.Location = New System.Drawing.Point(320, 48)
        Me.pPassword.Name = "pPassword"
        Me.pPassword.PasswordChar = Global.Microsoft.VisualBasic.ChrW(42)
        Me.pPassword.Size = New System.Drawing.Size(136, 20)
        Me.pPassword.TabIndex = 5
        '
        'pUsername
        '
        Me.pUsername.Location = New System.Drawing.Point(107, 48)
        Me.pUsername.Name = "pUsername"
        Me.pUsername.Size = New System.Drawing.Size(136, 20)
        Me.pUsername.TabIndex = 4
        '
        'pAddress
        '
        Me.pAddress.Location = New System.Drawing.Point(107, 22)
        Me.pAddress.Name = "pAddress"
        Me.pAddress.Size = New System.Drawing.Size(276, 20)
        Me.pAddress.TabIndex = 3
        '
        'Label12
        '
        Me.Label12.Location = New System.Drawing.Point(256, 48)
        Me.Label12.Name = "Label12"
        Me.Label12.Size = New System.Drawing.Size(64, 16)
        Me.Label12.TabIndex = 2
        Me.Label12.Text = "Password"
        '
        'Label13
        '
        Me.Label13.Location = New System.Drawing.Point(8, 48)
        Me.Label13.Name = "Label13"
        Me.Label13.Size = New System.Drawing.Size(144, 16)
        Me.Label13.TabIndex = 1
        Me.Label13.Text = "Username"
        '
        'Label14
        '
        Me.Label14.Location = New System.Drawing.Point(8, 24)
        Me.Label14.Name = "Label14"
        Me.Label14.Size = New System.Drawing.Size(144, 16)
        Me.Label14.TabIndex = 0
        Me.Label14.Text = "Address and Port"
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(472, 143)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(72, 20)
        Me.btnOK.TabIndex = 21
        Me.btnOK.Text = "OK"
        '
        'chkProxyOn
        '
        Me.chkProxyOn.Location = New System.Drawing.Point(8, 8)
        Me.chkProxyOn.Name = "chkProxyOn"
        Me.chkProxyOn.Size = New System.Drawing.Size(200, 16)
        Me.chkProxyOn.TabIndex = 22
        Me.chkProxyOn.Text = "Use proxy server"
        '
        'pDomain
        '
        Me.pDomain.Location = New System.Drawing.Point(107, 74)
        Me.pDomain.Name = "pDomain"
        Me.pDomain.Size = New System.Drawing.Size(136, 20)
        Me.pDomain.TabIndex = 9
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 74)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(93, 20)
        Me.Label1.TabIndex = 8
        Me.Label1.Text = "Domain"
        '
        'SetupProxy
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 175)
        Me.Controls.Add(Me.chkProxyOn)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.GroupBox2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "SetupProxy"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Proxy Server Settings"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents pPassword As System.Windows.Forms.TextBox
    Friend WithEvents pUsername As System.Windows.Forms.TextBox
    Friend WithEvents pAddress As System.Windows.Forms.TextBox
    Friend WithEvents Label12 As System.Windows.Forms.Label
    Friend WithEvents Label13 As System.Windows.Forms.Label
    Friend WithEvents Label14 As System.Windows.Forms.Label
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents pDomain As System.Windows.Forms.TextBox
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkProxyOn As System.Windows.Forms.CheckBox
End Class
