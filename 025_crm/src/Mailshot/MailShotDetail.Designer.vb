Namespace Mailshot
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MailShotDetail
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

    Friend WithEvents CommGroup As System.Windows.Forms.GroupBox
    Friend WithEvents btnOK As System.Windows.Forms.Button
    Friend WithEvents btnCancel As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents CreateComm As System.Windows.Forms.CheckBox
    Friend WithEvents CommunicationType As System.Windows.Forms.ComboBox
    Friend WithEvents Template As System.Windows.Forms.ComboBox
    Friend WithEvents Label11 As System.Windows.Forms.Label
    Friend WithEvents Label6 As System.Windows.Forms.Label
    Friend WithEvents Who As System.Windows.Forms.ComboBox
    Friend WithEvents TaskGroup As System.Windows.Forms.GroupBox
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents DiaryDate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents Action As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonDeSelectAll As System.Windows.Forms.Button
    '
    'InitializeComponent
    '
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.CommGroup = New System.Windows.Forms.GroupBox
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.ButtonViewSample = New System.Windows.Forms.Button
        Me.Template = New System.Windows.Forms.ComboBox
        Me.Label11 = New System.Windows.Forms.Label
        Me.CommunicationType = New System.Windows.Forms.ComboBox
        Me.Label1 = New System.Windows.Forms.Label
        Me.CreateComm = New System.Windows.Forms.CheckBox
        Me.TaskGroup = New System.Windows.Forms.GroupBox
        Me.CreateTask = New System.Windows.Forms.CheckBox
        Me.Action = New System.Windows.Forms.ComboBox
        Me.Label3 = New System.Windows.Forms.Label
        Me.Label4 = New System.Windows.Forms.Label
        Me.DiaryDate = New System.Windows.Forms.DateTimePicker
        Me.Label6 = New System.Windows.Forms.Label
        Me.Who = New System.Windows.Forms.ComboBox
        Me.btnOK = New System.Windows.Forms.Button
        Me.btnCancel = New System.Windows.Forms.Button
        Me.ButtonDeSelectAll = New System.Windows.Forms.Button
        Me.ButtonSelectAll = New System.Windows.Forms.Button
        Me.ClientGrid = New System.Windows.Forms.DataGridView
        Me.ClientRef = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CanContactByMail = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.CanContactByEmail = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Selected = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.Salutation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Provider = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Email = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusLabelGridRowCounter = New System.Windows.Forms.ToolStripStatusLabel
        Me.LabelHasBeenFiltered = New System.Windows.Forms.Label
        Me.CommGroup.SuspendLayout()
        Me.TaskGroup.SuspendLayout()
        CType(Me.ClientGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'CommGroup
        '
        Me.CommGroup.Controls.Add(Me.ButtonEdit)
        Me.CommGroup.Controls.Add(Me.ButtonViewSample)
        Me.CommGroup.Controls.Add(Me.Template)
        Me.CommGroup.Controls.Add(Me.Label11)
        Me.CommGroup.Controls.Add(Me.CommunicationType)
        Me.CommGroup.Controls.Add(Me.Label1)
        Me.CommGroup.Controls.Add(Me.CreateComm)
        Me.CommGroup.Location = New System.Drawing.Point(7, 218)
        Me.CommGroup.Name = "CommGroup"
        Me.CommGroup.Size = New System.Drawing.Size(538, 88)
        Me.CommGroup.TabIndex = 1
        Me.CommGroup.TabStop = False
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Enabled = False
        Me.ButtonEdit.Location = New System.Drawing.Point(318, 56)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(36, 21)
        Me.ButtonEdit.TabIndex = 4
        Me.ButtonEdit.Text = "Edit"
        Me.ButtonEdit.UseVisualStyleBackColor = True
        '
        'ButtonViewSample
        '
        Me.ButtonViewSample.Location = New System.Drawing.Point(445, 54)
        Me.ButtonViewSample.Name = "ButtonViewSample"
        Me.ButtonViewSample.Size = New System.Drawing.Size(87, 24)
        Me.ButtonViewSample.TabIndex = 5
        Me.ButtonViewSample.Text = "View Sample"
        Me.ButtonViewSample.UseVisualStyleBackColor = True
        '
        'Template
        '
        Me.Template.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Template.Location = New System.Drawing.Point(88, 56)
        Me.Template.Name = "Template"
        Me.Template.Size = New System.Drawing.Size(224, 21)
        Me.Template.TabIndex = 3
        '
        'Label11
        '
        Me.Label11.Location = New System.Drawing.Point(24, 56)
        Me.Label11.Name = "Label11"
        Me.Label11.Size = New System.Drawing.Size(56, 16)
        Me.Label11.TabIndex = 4
        Me.Label11.Text = "Template"
        Me.Label11.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'CommunicationType
        '
        Me.CommunicationType.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.CommunicationType.Items.AddRange(New Object() {"Letter"})
        Me.CommunicationType.Location = New System.Drawing.Point(88, 24)
        Me.CommunicationType.Name = "CommunicationType"
        Me.CommunicationType.Size = New System.Drawing.Size(168, 21)
        Me.CommunicationType.TabIndex = 2
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(48, 24)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(96, 16)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Type"
        '
        'CreateComm
        '
        Me.CreateComm.Checked = True
        Me.CreateComm.CheckState = System.Windows.Forms.CheckState.Checked
        Me.CreateComm.Location = New System.Drawing.Point(6, 0)
        Me.CreateComm.Name = "CreateComm"
        Me.CreateComm.Size = New System.Drawing.Size(152, 16)
        Me.CreateComm.TabIndex = 1
        Me.CreateComm.Text = "Create Communication " & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10)
        '
        'TaskGroup
        '
        Me.TaskGroup.Controls.Add(Me.CreateTask)
        Me.TaskGroup.Controls.Add(Me.Action)
        Me.TaskGroup.Controls.Add(Me.Label3)
        Me.TaskGroup.Controls.Add(Me.Label4)
        Me.TaskGroup.Controls.Add(Me.DiaryDate)
        Me.TaskGroup.Controls.Add(Me.Label6)
        Me.TaskGroup.Controls.Add(Me.Who)
        Me.TaskGroup.Location = New System.Drawing.Point(7, 312)
        Me.TaskGroup.Name = "TaskGroup"
        Me.TaskGroup.Size = New System.Drawing.Size(538, 120)
        Me.TaskGroup.TabIndex = 2
        Me.TaskGroup.TabStop = False
        '
        'CreateTask
        '
        Me.CreateTask.AutoSize = True
        Me.CreateTask.Location = New System.Drawing.Point(6, 0)
        Me.CreateTask.Name = "CreateTask"
        Me.CreateTask.Size = New System.Drawing.Size(125, 17)
        Me.CreateTask.TabIndex = 6
        Me.CreateTask.Text = "Create follow up task"
        Me.CreateTask.UseVisualStyleBackColor = True
        '
        'Action
        '
        Me.Action.Items.AddRange(New Object() {"Review Required", "Call customer for confirmation of appointment", "Chase Marketting Letter", "Client general enquiry", "Invitation to seminar", "Letter of introduction", "Policy maturities", "Referral", "Scheme membership renewal"})
        Me.Action.Location = New System.Drawing.Point(88, 88)
        Me.Action.Name = "Action"
        Me.Action.Size = New System.Drawing.Size(224, 21)
        Me.Action.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(24, 88)
        Me.Label3.Name = "Label3"
        Me.Label3.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label3.Size = New System.Drawing.Size(48, 16)
        Me.Label3.TabIndex = 22
        Me.Label3.Text = "Action"
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(24, 56)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(56, 16)
        Me.Label4.TabIndex = 20
        Me.Label4.Text = "Date Due"
        '
        'DiaryDate
        '
        Me.DiaryDate.CustomFormat = "dd/MM/yyyy "
        Me.DiaryDate.Format = System.Windows.Forms.DateTimePickerFormat.Custom
        Me.DiaryDate.Location = New System.Drawing.Point(88, 56)
        Me.DiaryDate.Name = "DiaryDate"
        Me.DiaryDate.Size = New System.Drawing.Size(168, 20)
        Me.DiaryDate.TabIndex = 8
        '
        'Label6
        '
        Me.Label6.Location = New System.Drawing.Point(8, 24)
        Me.Label6.Name = "Label6"
        Me.Label6.RightToLeft = System.Windows.Forms.RightToLeft.Yes
        Me.Label6.Size = New System.Drawing.Size(64, 16)
        Me.Label6.TabIndex = 19
        Me.Label6.Text = "Assign to"
        '
        'Who
        '
        Me.Who.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Who.Items.AddRange(New Object() {"(Advisor)"})
        Me.Who.Location = New System.Drawing.Point(88, 24)
        Me.Who.Name = "Who"
        Me.Who.Size = New System.Drawing.Size(168, 21)
        Me.Who.TabIndex = 7
        '
        'btnOK
        '
        Me.btnOK.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOK.Location = New System.Drawing.Point(413, 438)
        Me.btnOK.Name = "btnOK"
        Me.btnOK.Size = New System.Drawing.Size(63, 24)
        Me.btnOK.TabIndex = 12
        Me.btnOK.Text = "OK"
        '
        'btnCancel
        '
        Me.btnCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnCancel.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCancel.Location = New System.Drawing.Point(482, 438)
        Me.btnCancel.Name = "btnCancel"
        Me.btnCancel.Size = New System.Drawing.Size(63, 24)
        Me.btnCancel.TabIndex = 13
        Me.btnCancel.Text = "Cancel"
        '
        'ButtonDeSelectAll
        '
        Me.ButtonDeSelectAll.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonDeSelectAll.Location = New System.Drawing.Point(87, 438)
        Me.ButtonDeSelectAll.Name = "ButtonDeSelectAll"
        Me.ButtonDeSelectAll.Size = New System.Drawing.Size(76, 24)
        Me.ButtonDeSelectAll.TabIndex = 11
        Me.ButtonDeSelectAll.Text = "DeSelect All"
        '
        'ButtonSelectAll
        '
        Me.ButtonSelectAll.Location = New System.Drawing.Point(7, 438)
        Me.ButtonSelectAll.Name = "ButtonSelectAll"
        Me.ButtonSelectAll.Size = New System.Drawing.Size(76, 24)
        Me.ButtonSelectAll.TabIndex = 10
        Me.ButtonSelectAll.Text = "Select All"
        Me.ButtonSelectAll.UseVisualStyleBackColor = True
        '
        'ClientGrid
        '
        Me.ClientGrid.AllowUserToAddRows = False
        Me.ClientGrid.AllowUserToDeleteRows = False
        Me.ClientGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ClientGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ClientRef, Me.CanContactByMail, Me.CanContactByEmail, Me.ID, Me.Selected, Me.Salutation, Me.Type, Me.Provider, Me.Email})
        Me.ClientGrid.Location = New System.Drawing.Point(8, 12)
        Me.ClientGrid.Name = "ClientGrid"
        Me.ClientGrid.Size = New System.Drawing.Size(537, 166)
        Me.ClientGrid.TabIndex = 0
        '
        'ClientRef
        '
        Me.ClientRef.DataPropertyName = "ClientRef"
        Me.ClientRef.HeaderText = "ClientRef"
        Me.ClientRef.Name = "ClientRef"
        Me.ClientRef.Visible = False
        Me.ClientRef.Width = 5
        '
        'CanContactByMail
        '
        Me.CanContactByMail.HeaderText = "CanContactByMail"
        Me.CanContactByMail.Name = "CanContactByMail"
        Me.CanContactByMail.ReadOnly = True
        Me.CanContactByMail.Visible = False
        '
        'CanContactByEmail
        '
        Me.CanContactByEmail.HeaderText = "CanContactByEmail"
        Me.CanContactByEmail.Name = "CanContactByEmail"
        Me.CanContactByEmail.ReadOnly = True
        Me.CanContactByEmail.Visible = False
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.MinimumWidth = 2
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        Me.ID.Width = 2
        '
        'Selected
        '
        Me.Selected.DataPropertyName = "IsSelected"
        Me.Selected.FalseValue = "False"
        Me.Selected.HeaderText = "Select"
        Me.Selected.Name = "Selected"
        Me.Selected.TrueValue = "True"
        Me.Selected.Width = 42
        '
        'Salutation
        '
        Me.Salutation.DataPropertyName = "Holder"
        Me.Salutation.HeaderText = "Client(s)"
        Me.Salutation.Name = "Salutation"
        Me.Salutation.ReadOnly = True
        '
        'Type
        '
        Me.Type.DataPropertyName = "Type"
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        '
        'Provider
        '
        Me.Provider.DataPropertyName = "Provider"
        Me.Provider.HeaderText = "Provider"
        Me.Provider.Name = "Provider"
        Me.Provider.ReadOnly = True
        '
        'Email
        '
        Me.Email.DataPropertyName = "Email"
        Me.Email.HeaderText = "Email"
        Me.Email.Name = "Email"
        Me.Email.ReadOnly = True
        Me.Email.Width = 150
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusLabelGridRowCounter})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 465)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.Size = New System.Drawing.Size(552, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 9
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ToolStripStatusLabelGridRowCounter
        '
        Me.ToolStripStatusLabelGridRowCounter.Name = "ToolStripStatusLabelGridRowCounter"
        Me.ToolStripStatusLabelGridRowCounter.Size = New System.Drawing.Size(79, 17)
        Me.ToolStripStatusLabelGridRowCounter.Text = "GridRow Count"
        '
        'LabelHasBeenFiltered
        '
        Me.LabelHasBeenFiltered.AutoSize = True
        Me.LabelHasBeenFiltered.ForeColor = System.Drawing.Color.Red
        Me.LabelHasBeenFiltered.Location = New System.Drawing.Point(11, 193)
        Me.LabelHasBeenFiltered.Name = "LabelHasBeenFiltered"
        Me.LabelHasBeenFiltered.Size = New System.Drawing.Size(76, 13)
        Me.LabelHasBeenFiltered.TabIndex = 10
        Me.LabelHasBeenFiltered.Text = "Updated State"
        '
        'MailShotDetail
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(552, 487)
        Me.Controls.Add(Me.LabelHasBeenFiltered)
        Me.Controls.Add(Me.StatusStrip1)
        Me.Controls.Add(Me.ClientGrid)
        Me.Controls.Add(Me.ButtonSelectAll)
        Me.Controls.Add(Me.ButtonDeSelectAll)
        Me.Controls.Add(Me.btnCancel)
        Me.Controls.Add(Me.btnOK)
        Me.Controls.Add(Me.TaskGroup)
        Me.Controls.Add(Me.CommGroup)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "MailShotDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Mail Shot List"
        Me.CommGroup.ResumeLayout(False)
        Me.TaskGroup.ResumeLayout(False)
        Me.TaskGroup.PerformLayout()
        CType(Me.ClientGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ButtonSelectAll As System.Windows.Forms.Button
    Friend WithEvents ClientGrid As System.Windows.Forms.DataGridView
    Friend WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusLabelGridRowCounter As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents LabelHasBeenFiltered As System.Windows.Forms.Label
    Friend WithEvents ClientRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CanContactByMail As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents CanContactByEmail As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Selected As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents Salutation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Provider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Email As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreateTask As System.Windows.Forms.CheckBox
    Friend WithEvents ButtonViewSample As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
End Class
End Namespace
