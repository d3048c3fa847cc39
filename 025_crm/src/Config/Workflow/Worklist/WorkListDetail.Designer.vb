Namespace Config.Workflow.Worklist
Partial Class WorkListDetail
    Inherits System.Windows.Forms.Form

#Region " Component Objects "

    Friend WithEvents ComboBoxBranch As ComboBox
    Friend WithEvents LabelBranch As Label
    Friend WithEvents GroupBox2 As GroupBox
    Friend WithEvents TextBoxDescription As TextBox
    Friend WithEvents LabelDescription As Label
    Friend WithEvents ComboBoxTypeList As ComboBox
    Friend WithEvents ButtonTaskEdit As Button
    Friend WithEvents ButtonCancel As Button
    Friend WithEvents ButtonOk As Button
    Friend WithEvents DataGridViewTasks As DataGridView
    Friend WithEvents UID As DataGridViewTextBoxColumn
    Friend WithEvents Seq As DataGridViewTextBoxColumn
    Friend WithEvents Follow_Up_Days As DataGridViewTextBoxColumn
    Friend WithEvents Description As DataGridViewTextBoxColumn
    Friend WithEvents Priority As DataGridViewTextBoxColumn
    Friend WithEvents TaskFor As DataGridViewTextBoxColumn
    Friend WithEvents ErrorProviderTask As ErrorProvider
    Friend WithEvents labelType As Label
    Friend WithEvents TaskItem As crm.Config.Workflow.Worklist.WorkListTaskDetail

#End Region

#Region " Variables & Constants "

    Private components As System.ComponentModel.IContainer
    Friend WithEvents ButtonTaskDelete As Button
    Friend WithEvents ButtonTaskAdd As Button

#End Region

    'Overrides dispose so it cleans the component list.

    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If Disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If

        MyBase.Dispose(Disposing)
    End Sub

    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ButtonTaskDelete = New System.Windows.Forms.Button
        Me.ButtonTaskAdd = New System.Windows.Forms.Button
        Me.ComboBoxBranch = New System.Windows.Forms.ComboBox
        Me.LabelBranch = New System.Windows.Forms.Label
        Me.GroupBox2 = New System.Windows.Forms.GroupBox
        Me.labelType = New System.Windows.Forms.Label
        Me.ButtonCancel = New System.Windows.Forms.Button
        Me.ButtonOk = New System.Windows.Forms.Button
        Me.TextBoxDescription = New System.Windows.Forms.TextBox
        Me.LabelDescription = New System.Windows.Forms.Label
        Me.ComboBoxTypeList = New System.Windows.Forms.ComboBox
        Me.ButtonTaskEdit = New System.Windows.Forms.Button
        Me.DataGridViewTasks = New System.Windows.Forms.DataGridView
        Me.UID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Seq = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Follow_Up_Days = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Description = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Priority = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TaskFor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ErrorProviderTask = New System.Windows.Forms.ErrorProvider(Me.components)
        Me.TaskItem = New crm.Config.Workflow.Worklist.WorkListTaskDetail
        Me.GroupBox2.SuspendLayout()
        CType(Me.DataGridViewTasks, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ErrorProviderTask, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ButtonTaskDelete
        '
        Me.ButtonTaskDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonTaskDelete.Enabled = False
        Me.ButtonTaskDelete.Location = New System.Drawing.Point(570, 250)
        Me.ButtonTaskDelete.Name = "ButtonTaskDelete"
        Me.ButtonTaskDelete.Size = New System.Drawing.Size(88, 24)
        Me.ButtonTaskDelete.TabIndex = 6
        Me.ButtonTaskDelete.TabStop = False
        Me.ButtonTaskDelete.Text = "&Delete"
        '
        'ButtonTaskAdd
        '
        Me.ButtonTaskAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonTaskAdd.Enabled = False
        Me.ButtonTaskAdd.Location = New System.Drawing.Point(478, 251)
        Me.ButtonTaskAdd.Name = "ButtonTaskAdd"
        Me.ButtonTaskAdd.Size = New System.Drawing.Size(86, 23)
        Me.ButtonTaskAdd.TabIndex = 3
        Me.ButtonTaskAdd.Text = "&Add"
        '
        'ComboBoxBranch
        '
        Me.ComboBoxBranch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxBranch.FormattingEnabled = True
        Me.ComboBoxBranch.Items.AddRange(New Object() {""})
        Me.ComboBoxBranch.Location = New System.Drawing.Point(475, 22)
        Me.ComboBoxBranch.Name = "ComboBoxBranch"
        Me.ComboBoxBranch.Size = New System.Drawing.Size(142, 21)
        Me.ComboBoxBranch.TabIndex = 3
        '
        'LabelBranch
        '
        Me.LabelBranch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelBranch.AutoSize = True
        Me.LabelBranch.Location = New System.Drawing.Point(428, 24)
        Me.LabelBranch.Name = "LabelBranch"
        Me.LabelBranch.Size = New System.Drawing.Size(41, 13)
        Me.LabelBranch.TabIndex = 20
        Me.LabelBranch.Text = "Branch"
        '
        'GroupBox2
        '
        Me.GroupBox2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox2.Controls.Add(Me.labelType)
        Me.GroupBox2.Controls.Add(Me.ButtonCancel)
        Me.GroupBox2.Controls.Add(Me.ButtonOk)
        Me.GroupBox2.Controls.Add(Me.TextBoxDescription)
        Me.GroupBox2.Controls.Add(Me.LabelDescription)
        Me.GroupBox2.Controls.Add(Me.ComboBoxTypeList)
        Me.GroupBox2.Controls.Add(Me.LabelBranch)
        Me.GroupBox2.Controls.Add(Me.ComboBoxBranch)
        Me.GroupBox2.Location = New System.Drawing.Point(12, 433)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(646, 86)
        Me.GroupBox2.TabIndex = 22
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Workflow List Details"
        '
        'labelType
        '
        Me.labelType.AutoSize = True
        Me.labelType.Location = New System.Drawing.Point(6, 51)
        Me.labelType.Name = "labelType"
        Me.labelType.Size = New System.Drawing.Size(31, 13)
        Me.labelType.TabIndex = 27
        Me.labelType.Text = "Type"
        '
        'ButtonCancel
        '
        Me.ButtonCancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonCancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCancel.Location = New System.Drawing.Point(556, 57)
        Me.ButtonCancel.Name = "ButtonCancel"
        Me.ButtonCancel.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCancel.TabIndex = 26
        Me.ButtonCancel.TabStop = False
        Me.ButtonCancel.Text = "&Cancel"
        Me.ButtonCancel.UseVisualStyleBackColor = True
        '
        'ButtonOk
        '
        Me.ButtonOk.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonOk.CausesValidation = False
        Me.ButtonOk.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.ButtonOk.Enabled = False
        Me.ButtonOk.Location = New System.Drawing.Point(475, 57)
        Me.ButtonOk.Name = "ButtonOk"
        Me.ButtonOk.Size = New System.Drawing.Size(75, 23)
        Me.ButtonOk.TabIndex = 4
        Me.ButtonOk.Text = "&OK"
        Me.ButtonOk.UseVisualStyleBackColor = True
        '
        'TextBoxDescription
        '
        Me.TextBoxDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.TextBoxDescription.AutoCompleteMode = System.Windows.Forms.AutoCompleteMode.Suggest
        Me.TextBoxDescription.AutoCompleteSource = System.Windows.Forms.AutoCompleteSource.CustomSource
        Me.TextBoxDescription.Location = New System.Drawing.Point(72, 22)
        Me.TextBoxDescription.Name = "TextBoxDescription"
        Me.TextBoxDescription.Size = New System.Drawing.Size(336, 20)
        Me.TextBoxDescription.TabIndex = 0
        '
        'LabelDescription
        '
        Me.LabelDescription.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.LabelDescription.Location = New System.Drawing.Point(6, 24)
        Me.LabelDescription.Name = "LabelDescription"
        Me.LabelDescription.Size = New System.Drawing.Size(69, 13)
        Me.LabelDescription.TabIndex = 24
        Me.LabelDescription.Text = "Description"
        '
        'ComboBoxTypeList
        '
        Me.ComboBoxTypeList.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxTypeList.Location = New System.Drawing.Point(72, 48)
        Me.ComboBoxTypeList.Name = "ComboBoxTypeList"
        Me.ComboBoxTypeList.Size = New System.Drawing.Size(196, 21)
        Me.ComboBoxTypeList.TabIndex = 2
        '
        'ButtonTaskEdit
        '
        Me.ButtonTaskEdit.Enabled = False
        Me.ButtonTaskEdit.Location = New System.Drawing.Point(386, 251)
        Me.ButtonTaskEdit.Name = "ButtonTaskEdit"
        Me.ButtonTaskEdit.Size = New System.Drawing.Size(86, 23)
        Me.ButtonTaskEdit.TabIndex = 24
        Me.ButtonTaskEdit.TabStop = False
        Me.ButtonTaskEdit.Text = "&Edit"
        Me.ButtonTaskEdit.UseVisualStyleBackColor = True
        '
        'DataGridViewTasks
        '
        Me.DataGridViewTasks.AllowUserToAddRows = False
        Me.DataGridViewTasks.AllowUserToDeleteRows = False
        Me.DataGridViewTasks.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewTasks.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UID, Me.Seq, Me.Follow_Up_Days, Me.Description, Me.Priority, Me.TaskFor})
        Me.DataGridViewTasks.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.DataGridViewTasks.Location = New System.Drawing.Point(8, 4)
        Me.DataGridViewTasks.Name = "DataGridViewTasks"
        Me.DataGridViewTasks.ReadOnly = True
        Me.DataGridViewTasks.Size = New System.Drawing.Size(650, 239)
        Me.DataGridViewTasks.TabIndex = 25
        Me.DataGridViewTasks.TabStop = False
        '
        'UID
        '
        Me.UID.DataPropertyName = "UID"
        DataGridViewCellStyle1.NullValue = " "
        Me.UID.DefaultCellStyle = DataGridViewCellStyle1
        Me.UID.HeaderText = "UID"
        Me.UID.Name = "UID"
        Me.UID.ReadOnly = True
        Me.UID.Visible = False
        '
        'Seq
        '
        Me.Seq.DataPropertyName = "Seq"
        DataGridViewCellStyle2.NullValue = "0"
        Me.Seq.DefaultCellStyle = DataGridViewCellStyle2
        Me.Seq.HeaderText = "Seq"
        Me.Seq.Name = "Seq"
        Me.Seq.ReadOnly = True
        Me.Seq.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Seq.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Seq.Width = 75
        '
        'Follow_Up_Days
        '
        Me.Follow_Up_Days.DataPropertyName = "Description"
        DataGridViewCellStyle3.NullValue = """"""
        Me.Follow_Up_Days.DefaultCellStyle = DataGridViewCellStyle3
        Me.Follow_Up_Days.HeaderText = "Description"
        Me.Follow_Up_Days.Name = "Follow_Up_Days"
        Me.Follow_Up_Days.ReadOnly = True
        Me.Follow_Up_Days.Width = 260
        '
        'Description
        '
        Me.Description.DataPropertyName = "ProductStatus"
        Me.Description.HeaderText = "Product Status"
        Me.Description.Name = "Description"
        Me.Description.ReadOnly = True
        Me.Description.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Description.Width = 95
        '
        'Priority
        '
        Me.Priority.DataPropertyName = "Priority"
        Me.Priority.HeaderText = "Priority"
        Me.Priority.Name = "Priority"
        Me.Priority.ReadOnly = True
        Me.Priority.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Priority.Width = 75
        '
        'TaskFor
        '
        Me.TaskFor.DataPropertyName = "TaskFor"
        Me.TaskFor.HeaderText = "Task For"
        Me.TaskFor.Name = "TaskFor"
        Me.TaskFor.ReadOnly = True
        Me.TaskFor.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        '
        'ErrorProviderTask
        '
        Me.ErrorProviderTask.BlinkStyle = System.Windows.Forms.ErrorBlinkStyle.NeverBlink
        Me.ErrorProviderTask.ContainerControl = Me
        '
        'TaskItem
        '
        Me.TaskItem.BackColor = System.Drawing.Color.Transparent
        Me.TaskItem.Location = New System.Drawing.Point(8, 279)
        Me.TaskItem.Name = "TaskItem"
        Me.TaskItem.ReadOnly = True
        Me.TaskItem.Size = New System.Drawing.Size(650, 148)
        Me.TaskItem.TabIndex = 23
        Me.TaskItem.TabStop = False
        '
        'WorkListDetail
        '
        Me.AcceptButton = Me.ButtonOk
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButtonCancel
        Me.ClientSize = New System.Drawing.Size(663, 531)
        Me.Controls.Add(Me.DataGridViewTasks)
        Me.Controls.Add(Me.ButtonTaskEdit)
        Me.Controls.Add(Me.TaskItem)
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.ButtonTaskAdd)
        Me.Controls.Add(Me.ButtonTaskDelete)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "WorkListDetail"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Edit Task List"
        Me.GroupBox2.ResumeLayout(False)
        Me.GroupBox2.PerformLayout()
        CType(Me.DataGridViewTasks, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ErrorProviderTask, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
