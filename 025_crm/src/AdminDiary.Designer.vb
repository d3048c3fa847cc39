Partial Class AdminDiary
    Inherits BaseScreen

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents DiaryTimer As System.Windows.Forms.Timer
    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Open As System.Windows.Forms.Button
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Header1 As crm.Header
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents lblBranchTeam As System.Windows.Forms.Label
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents AssignedTo As System.Windows.Forms.ComboBox
    Friend WithEvents DateSelect As System.Windows.Forms.ComboBox
    Friend WithEvents Branch As System.Windows.Forms.ComboBox
    Friend WithEvents OpenProduct As System.Windows.Forms.Button
    Friend WithEvents OpenClient As System.Windows.Forms.Button
    Friend WithEvents DelTask As System.Windows.Forms.Button
    Friend WithEvents btnPrint As System.Windows.Forms.Button
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents TabPageDiary As System.Windows.Forms.TabPage
    Friend WithEvents BaseScreen_Fill_Panel As System.Windows.Forms.Panel
    Friend WithEvents DiaryScheduler1 As DiaryScheduler
    Friend WithEvents DiaryTasksPanel As System.Windows.Forms.Panel
    Friend WithEvents Panel2 As System.Windows.Forms.Panel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.Open = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DateSelect = New System.Windows.Forms.ComboBox
        Me.Label4 = New System.Windows.Forms.Label
        Me.Branch = New System.Windows.Forms.ComboBox
        Me.lblBranchTeam = New System.Windows.Forms.Label
        Me.AssignedTo = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.Header1 = New crm.Header
        Me.OpenProduct = New System.Windows.Forms.Button
        Me.OpenClient = New System.Windows.Forms.Button
        Me.DelTask = New System.Windows.Forms.Button
        Me.btnPrint = New System.Windows.Forms.Button
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabPage1 = New System.Windows.Forms.TabPage
        Me.DiaryTasksPanel = New System.Windows.Forms.Panel
        Me.Panel2 = New System.Windows.Forms.Panel
        Me.TabPageDiary = New System.Windows.Forms.TabPage
        Me.DiaryScheduler1 = New crm.DiaryScheduler
        Me.BaseScreen_Fill_Panel = New System.Windows.Forms.Panel
        Me.DiaryTimer = New System.Windows.Forms.Timer(Me.components)
        Me.GroupBox1.SuspendLayout()
        Me.TabControl1.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.Panel2.SuspendLayout()
        Me.TabPageDiary.SuspendLayout()
        Me.BaseScreen_Fill_Panel.SuspendLayout()
        Me.SuspendLayout()
        '
        'Open
        '
        Me.Open.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Open.Location = New System.Drawing.Point(712, 13)
        Me.Open.Name = "Open"
        Me.Open.Size = New System.Drawing.Size(112, 24)
        Me.Open.TabIndex = 4
        Me.Open.Text = "Open Task"
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.DateSelect)
        Me.GroupBox1.Controls.Add(Me.Label4)
        Me.GroupBox1.Controls.Add(Me.Branch)
        Me.GroupBox1.Controls.Add(Me.lblBranchTeam)
        Me.GroupBox1.Controls.Add(Me.AssignedTo)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Top
        Me.GroupBox1.Location = New System.Drawing.Point(3, 3)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(850, 120)
        Me.GroupBox1.TabIndex = 0
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter by"
        '
        'DateSelect
        '
        Me.DateSelect.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.DateSelect.Items.AddRange(New Object() {"Today", "Next 7 days", "Next 14 days", "Due in 1 month", "All"})
        Me.DateSelect.Location = New System.Drawing.Point(120, 56)
        Me.DateSelect.Name = "DateSelect"
        Me.DateSelect.Size = New System.Drawing.Size(160, 21)
        Me.DateSelect.TabIndex = 1
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(32, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(72, 16)
        Me.Label4.TabIndex = 7
        Me.Label4.Text = "Date"
        '
        'Branch
        '
        Me.Branch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Branch.Items.AddRange(New Object() {"All"})
        Me.Branch.Location = New System.Drawing.Point(120, 88)
        Me.Branch.Name = "Branch"
        Me.Branch.Size = New System.Drawing.Size(160, 21)
        Me.Branch.TabIndex = 2
        '
        'lblBranchTeam
        '
        Me.lblBranchTeam.Location = New System.Drawing.Point(32, 88)
        Me.lblBranchTeam.Name = "lblBranchTeam"
        Me.lblBranchTeam.Size = New System.Drawing.Size(86, 30)
        Me.lblBranchTeam.TabIndex = 3
        Me.lblBranchTeam.Text = "Branch/Team"
        '
        'AssignedTo
        '
        Me.AssignedTo.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AssignedTo.Items.AddRange(New Object() {"All"})
        Me.AssignedTo.Location = New System.Drawing.Point(120, 24)
        Me.AssignedTo.Name = "AssignedTo"
        Me.AssignedTo.Size = New System.Drawing.Size(160, 21)
        Me.AssignedTo.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(32, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(72, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Assigned To"
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(864, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Administration - Tasks"
        '
        'OpenProduct
        '
        Me.OpenProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenProduct.Location = New System.Drawing.Point(586, 13)
        Me.OpenProduct.Name = "OpenProduct"
        Me.OpenProduct.Size = New System.Drawing.Size(120, 24)
        Me.OpenProduct.TabIndex = 3
        Me.OpenProduct.Text = "Open Product"
        '
        'OpenClient
        '
        Me.OpenClient.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenClient.Location = New System.Drawing.Point(460, 13)
        Me.OpenClient.Name = "OpenClient"
        Me.OpenClient.Size = New System.Drawing.Size(120, 24)
        Me.OpenClient.TabIndex = 2
        Me.OpenClient.Text = "Open Client"
        '
        'DelTask
        '
        Me.DelTask.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DelTask.Location = New System.Drawing.Point(342, 13)
        Me.DelTask.Name = "DelTask"
        Me.DelTask.Size = New System.Drawing.Size(112, 24)
        Me.DelTask.TabIndex = 1
        Me.DelTask.Text = "Delete Task"
        Me.DelTask.Visible = False
        '
        'btnPrint
        '
        Me.btnPrint.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnPrint.Location = New System.Drawing.Point(224, 13)
        Me.btnPrint.Name = "btnPrint"
        Me.btnPrint.Size = New System.Drawing.Size(112, 24)
        Me.btnPrint.TabIndex = 0
        Me.btnPrint.Text = "Print List"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabPage1)
        Me.TabControl1.Controls.Add(Me.TabPageDiary)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Location = New System.Drawing.Point(0, 48)
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(864, 524)
        Me.TabControl1.TabIndex = 1
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.DiaryTasksPanel)
        Me.TabPage1.Controls.Add(Me.Panel2)
        Me.TabPage1.Controls.Add(Me.GroupBox1)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPage1.Size = New System.Drawing.Size(856, 498)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Tasks"
        Me.TabPage1.UseVisualStyleBackColor = True
        '
        'DiaryTasksPanel
        '
        Me.DiaryTasksPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DiaryTasksPanel.Location = New System.Drawing.Point(3, 123)
        Me.DiaryTasksPanel.Name = "DiaryTasksPanel"
        Me.DiaryTasksPanel.Size = New System.Drawing.Size(850, 308)
        Me.DiaryTasksPanel.TabIndex = 1
        '
        'Panel2
        '
        Me.Panel2.Controls.Add(Me.Open)
        Me.Panel2.Controls.Add(Me.OpenClient)
        Me.Panel2.Controls.Add(Me.OpenProduct)
        Me.Panel2.Controls.Add(Me.DelTask)
        Me.Panel2.Controls.Add(Me.btnPrint)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.Panel2.Location = New System.Drawing.Point(3, 431)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(850, 64)
        Me.Panel2.TabIndex = 2
        '
        'TabPageDiary
        '
        Me.TabPageDiary.Controls.Add(Me.DiaryScheduler1)
        Me.TabPageDiary.Location = New System.Drawing.Point(4, 22)
        Me.TabPageDiary.Name = "TabPageDiary"
        Me.TabPageDiary.Padding = New System.Windows.Forms.Padding(3)
        Me.TabPageDiary.Size = New System.Drawing.Size(856, 498)
        Me.TabPageDiary.TabIndex = 1
        Me.TabPageDiary.Text = "Diary"
        Me.TabPageDiary.UseVisualStyleBackColor = True
        '
        'DiaryScheduler1
        '
        Me.DiaryScheduler1.BackColor = System.Drawing.Color.White
        Me.DiaryScheduler1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.DiaryScheduler1.Location = New System.Drawing.Point(3, 3)
        Me.DiaryScheduler1.Name = "DiaryScheduler1"
        Me.DiaryScheduler1.Size = New System.Drawing.Size(850, 492)
        Me.DiaryScheduler1.TabIndex = 0
        Me.DiaryScheduler1.ViewStyle = Infragistics.Win.UltraWinSchedule.ViewStyle.Default
        '
        'BaseScreen_Fill_Panel
        '
        Me.BaseScreen_Fill_Panel.Controls.Add(Me.TabControl1)
        Me.BaseScreen_Fill_Panel.Controls.Add(Me.Header1)
        Me.BaseScreen_Fill_Panel.Cursor = System.Windows.Forms.Cursors.Default
        Me.BaseScreen_Fill_Panel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.BaseScreen_Fill_Panel.Location = New System.Drawing.Point(0, 0)
        Me.BaseScreen_Fill_Panel.Name = "BaseScreen_Fill_Panel"
        Me.BaseScreen_Fill_Panel.Size = New System.Drawing.Size(864, 572)
        Me.BaseScreen_Fill_Panel.TabIndex = 0
        '
        'AdminDiary
        '
        Me.Controls.Add(Me.BaseScreen_Fill_Panel)
        Me.Name = "AdminDiary"
        Me.Size = New System.Drawing.Size(864, 572)
        Me.GroupBox1.ResumeLayout(False)
        Me.TabControl1.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.Panel2.ResumeLayout(False)
        Me.TabPageDiary.ResumeLayout(False)
        Me.BaseScreen_Fill_Panel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
