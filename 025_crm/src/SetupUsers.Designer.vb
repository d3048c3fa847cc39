<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SetupUsers
    Inherits BaseScreen

    'UserControl overrides dispose to clean up the component list.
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

    Friend WithEvents Header1 As crm.Header
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabUsers As System.Windows.Forms.TabPage
    Friend WithEvents TabLogins As System.Windows.Forms.TabPage
    Friend WithEvents UsersGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colUserName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFirstname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colSurname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colJobTitle As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDisabled As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents NewUser As System.Windows.Forms.Button
    Friend WithEvents OpenUser As System.Windows.Forms.Button
    Friend WithEvents SetupUserLogin1 As crm.SetupUserLogin
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabUsers = New System.Windows.Forms.TabPage
        Me.TabLogins = New System.Windows.Forms.TabPage
        Me.UsersGrid = New System.Windows.Forms.DataGridView
        Me.colUserName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFirstname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colSurname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBranch = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colJobTitle = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDisabled = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.NewUser = New System.Windows.Forms.Button
        Me.OpenUser = New System.Windows.Forms.Button
        Me.SetupUserLogin1 = New crm.SetupUserLogin
        Me.TabControl1.SuspendLayout()
        Me.TabUsers.SuspendLayout()
        Me.TabLogins.SuspendLayout()
        CType(Me.UsersGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Setup - Users"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabUsers)
        Me.TabControl1.Controls.Add(Me.TabLogins)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(850, 552)
        Me.TabControl1.TabIndex = 1
        '
        'TabUsers
        '
        Me.TabUsers.Controls.Add(Me.OpenUser)
        Me.TabUsers.Controls.Add(Me.NewUser)
        Me.TabUsers.Controls.Add(Me.UsersGrid)
        Me.TabUsers.Location = New System.Drawing.Point(4, 22)
        Me.TabUsers.Name = "TabUsers"
        Me.TabUsers.Size = New System.Drawing.Size(842, 526)
        Me.TabUsers.TabIndex = 0
        Me.TabUsers.Text = "Users"
        '
        'UsersGrid
        '
        Me.UsersGrid.AllowUserToAddRows = False
        Me.UsersGrid.AllowUserToDeleteRows = False
        Me.UsersGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.UsersGrid.AutoGenerateColumns = False
        Me.UsersGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.UsersGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colUserName, Me.colFirstname, Me.colSurname, Me.colBranch, Me.colJobTitle, Me.colDisabled})
        Me.UsersGrid.Location = New System.Drawing.Point(8, 8)
        Me.UsersGrid.MultiSelect = False
        Me.UsersGrid.Name = "UsersGrid"
        Me.UsersGrid.ReadOnly = True
        Me.UsersGrid.RowHeadersVisible = False
        Me.UsersGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.UsersGrid.Size = New System.Drawing.Size(722, 510)
        Me.UsersGrid.TabIndex = 0
        '
        'colUserName
        '
        Me.colUserName.DataPropertyName = "User_Name"
        Me.colUserName.HeaderText = "User Name"
        Me.colUserName.Name = "colUserName"
        Me.colUserName.Width = 120
        '
        'colFirstname
        '
        Me.colFirstname.DataPropertyName = "Firstname"
        Me.colFirstname.HeaderText = "First Name"
        Me.colFirstname.Name = "colFirstname"
        Me.colFirstname.Width = 110
        '
        'colSurname
        '
        Me.colSurname.DataPropertyName = "Surname"
        Me.colSurname.HeaderText = "Surname"
        Me.colSurname.Name = "colSurname"
        Me.colSurname.Width = 120
        '
        'colBranch
        '
        Me.colBranch.DataPropertyName = "Branch"
        Me.colBranch.HeaderText = "Branch/Team"
        Me.colBranch.Name = "colBranch"
        Me.colBranch.Width = 120
        '
        'colJobTitle
        '
        Me.colJobTitle.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colJobTitle.DataPropertyName = "Job_Title"
        Me.colJobTitle.HeaderText = "Job Title"
        Me.colJobTitle.Name = "colJobTitle"
        '
        'colDisabled
        '
        Me.colDisabled.DataPropertyName = "Disable_Login"
        Me.colDisabled.HeaderText = "Disabled"
        Me.colDisabled.Name = "colDisabled"
        Me.colDisabled.Width = 60
        '
        'NewUser
        '
        Me.NewUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewUser.Location = New System.Drawing.Point(738, 8)
        Me.NewUser.Name = "NewUser"
        Me.NewUser.Size = New System.Drawing.Size(96, 24)
        Me.NewUser.TabIndex = 1
        Me.NewUser.Text = "New User"
        '
        'OpenUser
        '
        Me.OpenUser.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenUser.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenUser.Location = New System.Drawing.Point(738, 40)
        Me.OpenUser.Name = "OpenUser"
        Me.OpenUser.Size = New System.Drawing.Size(96, 24)
        Me.OpenUser.TabIndex = 2
        Me.OpenUser.Text = "Open"
        '
        'TabLogins
        '
        Me.TabLogins.Controls.Add(Me.SetupUserLogin1)
        Me.TabLogins.Location = New System.Drawing.Point(4, 22)
        Me.TabLogins.Name = "TabLogins"
        Me.TabLogins.Size = New System.Drawing.Size(842, 526)
        Me.TabLogins.TabIndex = 1
        Me.TabLogins.Text = "My Logins"
        '
        'SetupUserLogin1
        '
        Me.SetupUserLogin1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SetupUserLogin1.Name = "SetupUserLogin1"
        Me.SetupUserLogin1.TabIndex = 0
        '
        'SetupUsers
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "SetupUsers"
        Me.Size = New System.Drawing.Size(850, 600)
        Me.TabControl1.ResumeLayout(False)
        Me.TabUsers.ResumeLayout(False)
        Me.TabLogins.ResumeLayout(False)
        CType(Me.UsersGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
