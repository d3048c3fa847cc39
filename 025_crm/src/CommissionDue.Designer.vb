Partial Class CommissionDue
    Inherits crm.BaseScreen

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Header1 As crm.Header
    Friend WithEvents OpenReceipt As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents cboProvider As System.Windows.Forms.ComboBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents Branch As System.Windows.Forms.ComboBox
    Friend WithEvents lblBranchTeam As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents EndDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label5 As System.Windows.Forms.Label
    Friend WithEvents StartDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents chkDate As System.Windows.Forms.CheckBox
    Friend WithEvents btnRefresh As System.Windows.Forms.Button
    Friend WithEvents CommissionsPanel As System.Windows.Forms.Panel
    Friend WithEvents CommissionsTimer As System.Windows.Forms.Timer
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container()
        Me.OpenReceipt = New System.Windows.Forms.Button()
        Me.lblTotal = New System.Windows.Forms.Label()
        Me.txtTotal = New System.Windows.Forms.TextBox()
        Me.cboProvider = New System.Windows.Forms.ComboBox()
        Me.Label4 = New System.Windows.Forms.Label()
        Me.Branch = New System.Windows.Forms.ComboBox()
        Me.lblBranchTeam = New System.Windows.Forms.Label()
        Me.GroupBox1 = New System.Windows.Forms.GroupBox()
        Me.btnRefresh = New System.Windows.Forms.Button()
        Me.EndDate = New System.Windows.Forms.DateTimePicker()
        Me.Label5 = New System.Windows.Forms.Label()
        Me.StartDate = New System.Windows.Forms.DateTimePicker()
        Me.Label1 = New System.Windows.Forms.Label()
        Me.chkDate = New System.Windows.Forms.CheckBox()
        Me.CommissionsPanel = New System.Windows.Forms.Panel()
        Me.Header1 = New crm.Header()
        Me.CommissionsTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'OpenReceipt
        '
        Me.OpenReceipt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenReceipt.Location = New System.Drawing.Point(608, 672)
        Me.OpenReceipt.Name = "OpenReceipt"
        Me.OpenReceipt.Size = New System.Drawing.Size(136, 24)
        Me.OpenReceipt.TabIndex = 6
        Me.OpenReceipt.Text = "Open"
        '
        'lblTotal
        '
        Me.lblTotal.AutoSize = True
        Me.lblTotal.Location = New System.Drawing.Point(16, 678)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(54, 13)
        Me.lblTotal.TabIndex = 2
        Me.lblTotal.Text = "Total Due"
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(72, 674)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.Size = New System.Drawing.Size(116, 20)
        Me.txtTotal.TabIndex = 5
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'cboProvider
        '
        Me.cboProvider.Location = New System.Drawing.Point(64, 60)
        Me.cboProvider.Name = "cboProvider"
        Me.cboProvider.Size = New System.Drawing.Size(216, 21)
        Me.cboProvider.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.AutoSize = True
        Me.Label4.Location = New System.Drawing.Point(16, 64)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(46, 13)
        Me.Label4.TabIndex = 8
        Me.Label4.Text = "Provider"
        '
        'Branch
        '
        Me.Branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Branch.Items.AddRange(New Object() {"All"})
        Me.Branch.Location = New System.Drawing.Point(408, 60)
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(160, 21)
        Me.Branch.TabIndex = 2
        '
        'lblBranchTeam
        '
        Me.lblBranchTeam.AutoSize = True
        Me.lblBranchTeam.Location = New System.Drawing.Point(312, 64)
        Me.lblBranchTeam.Name = "lblBranchTeam"
        Me.lblBranchTeam.Size = New System.Drawing.Size(73, 13)
        Me.lblBranchTeam.TabIndex = 10
        Me.lblBranchTeam.Text = "Branch/Team"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.btnRefresh)
        Me.GroupBox1.Controls.Add(Me.EndDate)
        Me.GroupBox1.Controls.Add(Me.Label5)
        Me.GroupBox1.Controls.Add(Me.StartDate)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Enabled = False
        Me.GroupBox1.Location = New System.Drawing.Point(16, 104)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(728, 56)
        Me.GroupBox1.TabIndex = 3
        Me.GroupBox1.TabStop = False
        '
        'btnRefresh
        '
        Me.btnRefresh.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRefresh.Location = New System.Drawing.Point(568, 20)
        Me.btnRefresh.Name = "btnRefresh"
        Me.btnRefresh.Size = New System.Drawing.Size(96, 24)
        Me.btnRefresh.TabIndex = 2
        Me.btnRefresh.Text = "Refresh"
        '
        'EndDate
        '
        Me.EndDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.EndDate.Location = New System.Drawing.Point(328, 22)
        Me.EndDate.Name = "EndDate"
        Me.EndDate.Size = New System.Drawing.Size(96, 20)
        Me.EndDate.TabIndex = 1
        '
        'Label5
        '
        Me.Label5.AutoSize = True
        Me.Label5.Location = New System.Drawing.Point(264, 26)
        Me.Label5.Name = "Label5"
        Me.Label5.Size = New System.Drawing.Size(52, 13)
        Me.Label5.TabIndex = 12
        Me.Label5.Text = "End Date"
        '
        'StartDate
        '
        Me.StartDate.Format = System.Windows.Forms.DateTimePickerFormat.[Short]
        Me.StartDate.Location = New System.Drawing.Point(109, 22)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(96, 20)
        Me.StartDate.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(48, 26)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(55, 13)
        Me.Label1.TabIndex = 10
        Me.Label1.Text = "Start Date"
        '
        'chkDate
        '
        Me.chkDate.Location = New System.Drawing.Point(24, 104)
        Me.chkDate.Name = "chkDate"
        Me.chkDate.Size = New System.Drawing.Size(112, 16)
        Me.chkDate.TabIndex = 13
        Me.chkDate.Text = "Filter by date due"
        '
        'CommissionsPanel
        '
        Me.CommissionsPanel.Location = New System.Drawing.Point(16, 167)
        Me.CommissionsPanel.Name = "CommissionsPanel"
        Me.CommissionsPanel.Size = New System.Drawing.Size(728, 499)
        Me.CommissionsPanel.TabIndex = 4
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(750, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Commission Due"
        '
        'CommissionDue
        '
        Me.AutoSize = True
        Me.Controls.Add(Me.CommissionsPanel)
        Me.Controls.Add(Me.chkDate)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Branch)
        Me.Controls.Add(Me.lblBranchTeam)
        Me.Controls.Add(Me.cboProvider)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.OpenReceipt)
        Me.Controls.Add(Me.Header1)
        Me.Name = "CommissionDue"
        Me.Size = New System.Drawing.Size(750, 699)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
