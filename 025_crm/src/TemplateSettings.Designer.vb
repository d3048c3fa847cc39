Partial Class TemplateSettings
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Branch As System.Windows.Forms.ComboBox
    Friend WithEvents btnClose As System.Windows.Forms.Button
    Private WithEvents lblBranchTeamVisible As System.Windows.Forms.Label
    Private WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents CheckBox1 As System.Windows.Forms.CheckBox
    Friend WithEvents cboUserList As System.Windows.Forms.ComboBox
    Friend WithEvents chkNetworkControl As System.Windows.Forms.CheckBox
    Friend WithEvents chkReadOnly As System.Windows.Forms.CheckBox
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Branch = New System.Windows.Forms.ComboBox
        Me.lblBranchTeamVisible = New System.Windows.Forms.Label
        Me.btnClose = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.CheckBox1 = New System.Windows.Forms.CheckBox
        Me.cboUserList = New System.Windows.Forms.ComboBox
        Me.chkReadOnly = New System.Windows.Forms.CheckBox
        Me.chkNetworkControl = New System.Windows.Forms.CheckBox
        Me.SuspendLayout()
        '
        'Branch
        '
        Me.Branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Branch.Items.AddRange(New Object() {"All"})
        Me.Branch.Location = New System.Drawing.Point(160, 48)
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(160, 21)
        Me.Branch.Sorted = True
        Me.Branch.TabIndex = 3
        '
        'lblBranchTeamVisible
        '
        Me.lblBranchTeamVisible.Location = New System.Drawing.Point(16, 48)
        Me.lblBranchTeamVisible.Name = "lblBranchTeamVisible"
        Me.lblBranchTeamVisible.Size = New System.Drawing.Size(138, 16)
        Me.lblBranchTeamVisible.TabIndex = 2
        Me.lblBranchTeamVisible.Text = "Visible to Branch/Team"
        '
        'btnClose
        '
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.btnClose.Location = New System.Drawing.Point(350, 131)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(112, 24)
        Me.btnClose.TabIndex = 6
        Me.btnClose.Text = "Close"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 16)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(128, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(160, 16)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(304, 20)
        Me.txtName.TabIndex = 1
        '
        'CheckBox1
        '
        Me.CheckBox1.Location = New System.Drawing.Point(16, 80)
        Me.CheckBox1.Name = "CheckBox1"
        Me.CheckBox1.Size = New System.Drawing.Size(160, 16)
        Me.CheckBox1.TabIndex = 4
        Me.CheckBox1.Text = "Visible to single user only"
        '
        'cboUserList
        '
        Me.cboUserList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboUserList.Enabled = False
        Me.cboUserList.Location = New System.Drawing.Point(160, 80)
        Me.cboUserList.Name = "cboUserList"
        Me.cboUserList.Size = New System.Drawing.Size(176, 21)
        Me.cboUserList.TabIndex = 5
        '
        'chkReadOnly
        '
        Me.chkReadOnly.Location = New System.Drawing.Point(16, 112)
        Me.chkReadOnly.Name = "chkReadOnly"
        Me.chkReadOnly.Size = New System.Drawing.Size(144, 16)
        Me.chkReadOnly.TabIndex = 7
        Me.chkReadOnly.Text = "Read Only"
        '
        'chkNetworkControl
        '
        Me.chkNetworkControl.Location = New System.Drawing.Point(16, 136)
        Me.chkNetworkControl.Name = "chkNetworkControl"
        Me.chkNetworkControl.Size = New System.Drawing.Size(144, 16)
        Me.chkNetworkControl.TabIndex = 8
        Me.chkNetworkControl.Text = "Network Controlled"
        Me.chkNetworkControl.Visible = False
        '
        'TemplateSettings
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(474, 167)
        Me.Controls.Add(Me.chkNetworkControl)
        Me.Controls.Add(Me.chkReadOnly)
        Me.Controls.Add(Me.cboUserList)
        Me.Controls.Add(Me.CheckBox1)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.Branch)
        Me.Controls.Add(Me.lblBranchTeamVisible)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "TemplateSettings"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Template Settings"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
