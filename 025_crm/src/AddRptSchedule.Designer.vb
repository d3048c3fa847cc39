<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AddRptSchedule
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    Private components As System.ComponentModel.IContainer

    Friend WithEvents optDaily As System.Windows.Forms.RadioButton
    Friend WithEvents optWeekly As System.Windows.Forms.RadioButton
    Friend WithEvents optMonthly As System.Windows.Forms.RadioButton
    Friend WithEvents optQuaterly As System.Windows.Forms.RadioButton
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents txtName As System.Windows.Forms.TextBox
    Friend WithEvents btnAdd As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents cboEmailTo As System.Windows.Forms.ComboBox
    Friend WithEvents optYearly As System.Windows.Forms.RadioButton
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents StartDate As System.Windows.Forms.DateTimePicker
#Region " Windows Form Designer generated code "

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.optDaily = New System.Windows.Forms.RadioButton
        Me.optWeekly = New System.Windows.Forms.RadioButton
        Me.optMonthly = New System.Windows.Forms.RadioButton
        Me.optQuaterly = New System.Windows.Forms.RadioButton
        Me.Label1 = New System.Windows.Forms.Label
        Me.txtName = New System.Windows.Forms.TextBox
        Me.btnAdd = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.cboEmailTo = New System.Windows.Forms.ComboBox
        Me.optYearly = New System.Windows.Forms.RadioButton
        Me.Label3 = New System.Windows.Forms.Label
        Me.StartDate = New System.Windows.Forms.DateTimePicker
        Me.optCustom = New System.Windows.Forms.RadioButton
        Me.Enddate = New System.Windows.Forms.DateTimePicker
        Me.Label4 = New System.Windows.Forms.Label
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.ContextMenuEdit = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemAdd = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItemClose = New System.Windows.Forms.ToolStripMenuItem
        Me.DataGridViewAddedreports = New System.Windows.Forms.DataGridView
        Me.UID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.EDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonDeleteItem = New System.Windows.Forms.Button
        Me.ButtonClose = New System.Windows.Forms.Button
        Me.ButtonCloseCustom = New System.Windows.Forms.Button
        Me.GroupBox1.SuspendLayout()
        Me.ContextMenuEdit.SuspendLayout()
        CType(Me.DataGridViewAddedreports, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'optDaily
        '
        Me.optDaily.Location = New System.Drawing.Point(6, 19)
        Me.optDaily.Name = "optDaily"
        Me.optDaily.Size = New System.Drawing.Size(160, 16)
        Me.optDaily.TabIndex = 0
        Me.optDaily.Text = "Daily"
        '
        'optWeekly
        '
        Me.optWeekly.Location = New System.Drawing.Point(6, 44)
        Me.optWeekly.Name = "optWeekly"
        Me.optWeekly.Size = New System.Drawing.Size(160, 16)
        Me.optWeekly.TabIndex = 1
        Me.optWeekly.Text = "Weekly"
        '
        'optMonthly
        '
        Me.optMonthly.Location = New System.Drawing.Point(6, 66)
        Me.optMonthly.Name = "optMonthly"
        Me.optMonthly.Size = New System.Drawing.Size(160, 16)
        Me.optMonthly.TabIndex = 2
        Me.optMonthly.Text = "Monthly"
        '
        'optQuaterly
        '
        Me.optQuaterly.Location = New System.Drawing.Point(198, 19)
        Me.optQuaterly.Name = "optQuaterly"
        Me.optQuaterly.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.optQuaterly.Size = New System.Drawing.Size(128, 16)
        Me.optQuaterly.TabIndex = 3
        Me.optQuaterly.Text = "Quarterly"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(8, 15)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(80, 16)
        Me.Label1.TabIndex = 4
        Me.Label1.Text = "Name"
        '
        'txtName
        '
        Me.txtName.Location = New System.Drawing.Point(64, 12)
        Me.txtName.MaxLength = 100
        Me.txtName.Name = "txtName"
        Me.txtName.Size = New System.Drawing.Size(394, 20)
        Me.txtName.TabIndex = 5
        '
        'btnAdd
        '
        Me.btnAdd.Location = New System.Drawing.Point(362, 213)
        Me.btnAdd.Name = "btnAdd"
        Me.btnAdd.Size = New System.Drawing.Size(96, 24)
        Me.btnAdd.TabIndex = 6
        Me.btnAdd.Text = "Add"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(8, 147)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(64, 16)
        Me.Label2.TabIndex = 8
        Me.Label2.Text = "Email To"
        '
        'cboEmailTo
        '
        Me.cboEmailTo.Location = New System.Drawing.Point(64, 144)
        Me.cboEmailTo.Name = "cboEmailTo"
        Me.cboEmailTo.Size = New System.Drawing.Size(394, 21)
        Me.cboEmailTo.TabIndex = 9
        '
        'optYearly
        '
        Me.optYearly.Location = New System.Drawing.Point(198, 44)
        Me.optYearly.Name = "optYearly"
        Me.optYearly.Size = New System.Drawing.Size(128, 16)
        Me.optYearly.TabIndex = 11
        Me.optYearly.Text = "Yearly"
        '
        'Label3
        '
        Me.Label3.Location = New System.Drawing.Point(8, 180)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(80, 16)
        Me.Label3.TabIndex = 12
        Me.Label3.Text = "Start Date"
        '
        'StartDate
        '
        Me.StartDate.Location = New System.Drawing.Point(64, 176)
        Me.StartDate.Name = "StartDate"
        Me.StartDate.Size = New System.Drawing.Size(136, 20)
        Me.StartDate.TabIndex = 13
        '
        'optCustom
        '
        Me.optCustom.AutoSize = True
        Me.optCustom.Location = New System.Drawing.Point(198, 66)
        Me.optCustom.Name = "optCustom"
        Me.optCustom.Size = New System.Drawing.Size(60, 17)
        Me.optCustom.TabIndex = 14
        Me.optCustom.TabStop = True
        Me.optCustom.Text = "Custom"
        Me.optCustom.UseVisualStyleBackColor = True
        '
        'Enddate
        '
        Me.Enddate.Location = New System.Drawing.Point(292, 176)
        Me.Enddate.Name = "Enddate"
        Me.Enddate.Size = New System.Drawing.Size(166, 20)
        Me.Enddate.TabIndex = 16
        Me.Enddate.Visible = False
        '
        'Label4
        '
        Me.Label4.Location = New System.Drawing.Point(218, 180)
        Me.Label4.Name = "Label4"
        Me.Label4.Size = New System.Drawing.Size(110, 16)
        Me.Label4.TabIndex = 15
        Me.Label4.Text = "End Date"
        Me.Label4.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.ContextMenuStrip = Me.ContextMenuEdit
        Me.GroupBox1.Controls.Add(Me.optDaily)
        Me.GroupBox1.Controls.Add(Me.optWeekly)
        Me.GroupBox1.Controls.Add(Me.optMonthly)
        Me.GroupBox1.Controls.Add(Me.optCustom)
        Me.GroupBox1.Controls.Add(Me.optQuaterly)
        Me.GroupBox1.Controls.Add(Me.optYearly)
        Me.GroupBox1.Location = New System.Drawing.Point(64, 34)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(394, 92)
        Me.GroupBox1.TabIndex = 17
        Me.GroupBox1.TabStop = False
        '
        'ContextMenuEdit
        '
        Me.ContextMenuEdit.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemAdd, Me.ToolStripMenuItemDelete, Me.ToolStripMenuItemClose})
        Me.ContextMenuEdit.Name = "ContextMenuEdit"
        Me.ContextMenuEdit.Size = New System.Drawing.Size(145, 70)
        '
        'ToolStripMenuItemAdd
        '
        Me.ToolStripMenuItemAdd.Name = "ToolStripMenuItemAdd"
        Me.ToolStripMenuItemAdd.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.A), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemAdd.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItemAdd.Text = "Add"
        '
        'ToolStripMenuItemDelete
        '
        Me.ToolStripMenuItemDelete.Name = "ToolStripMenuItemDelete"
        Me.ToolStripMenuItemDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.D), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemDelete.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItemDelete.Text = "Delete"
        '
        'ToolStripMenuItemClose
        '
        Me.ToolStripMenuItemClose.Name = "ToolStripMenuItemClose"
        Me.ToolStripMenuItemClose.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.C), System.Windows.Forms.Keys)
        Me.ToolStripMenuItemClose.Size = New System.Drawing.Size(144, 22)
        Me.ToolStripMenuItemClose.Text = "Close"
        '
        'DataGridViewAddedreports
        '
        Me.DataGridViewAddedreports.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.DataGridViewAddedreports.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.UID, Me.SDate, Me.EDate})
        Me.DataGridViewAddedreports.ContextMenuStrip = Me.ContextMenuEdit
        Me.DataGridViewAddedreports.Location = New System.Drawing.Point(13, 243)
        Me.DataGridViewAddedreports.MultiSelect = False
        Me.DataGridViewAddedreports.Name = "DataGridViewAddedreports"
        Me.DataGridViewAddedreports.Size = New System.Drawing.Size(445, 129)
        Me.DataGridViewAddedreports.TabIndex = 18
        '
        'UID
        '
        Me.UID.HeaderText = "UID"
        Me.UID.Name = "UID"
        Me.UID.ReadOnly = True
        Me.UID.Visible = False
        '
        'SDate
        '
        Me.SDate.HeaderText = "Start Date"
        Me.SDate.Name = "SDate"
        Me.SDate.ReadOnly = True
        '
        'EDate
        '
        Me.EDate.HeaderText = "End Date"
        Me.EDate.Name = "EDate"
        Me.EDate.ReadOnly = True
        '
        'ButtonDeleteItem
        '
        Me.ButtonDeleteItem.Location = New System.Drawing.Point(381, 378)
        Me.ButtonDeleteItem.Name = "ButtonDeleteItem"
        Me.ButtonDeleteItem.Size = New System.Drawing.Size(75, 23)
        Me.ButtonDeleteItem.TabIndex = 19
        Me.ButtonDeleteItem.Text = "Delete"
        Me.ButtonDeleteItem.UseVisualStyleBackColor = True
        '
        'ButtonClose
        '
        Me.ButtonClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonClose.Location = New System.Drawing.Point(383, 412)
        Me.ButtonClose.Name = "ButtonClose"
        Me.ButtonClose.Size = New System.Drawing.Size(75, 23)
        Me.ButtonClose.TabIndex = 20
        Me.ButtonClose.Text = "Close"
        Me.ButtonClose.UseVisualStyleBackColor = True
        '
        'ButtonCloseCustom
        '
        Me.ButtonCloseCustom.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.ButtonCloseCustom.Location = New System.Drawing.Point(381, 243)
        Me.ButtonCloseCustom.Name = "ButtonCloseCustom"
        Me.ButtonCloseCustom.Size = New System.Drawing.Size(75, 23)
        Me.ButtonCloseCustom.TabIndex = 21
        Me.ButtonCloseCustom.Text = "Close"
        Me.ButtonCloseCustom.UseVisualStyleBackColor = True
        '
        'AddRptSchedule
        '
        Me.AcceptButton = Me.btnAdd
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.CancelButton = Me.ButtonClose
        Me.ClientSize = New System.Drawing.Size(466, 440)
        Me.ContextMenuStrip = Me.ContextMenuEdit
        Me.Controls.Add(Me.ButtonCloseCustom)
        Me.Controls.Add(Me.ButtonClose)
        Me.Controls.Add(Me.ButtonDeleteItem)
        Me.Controls.Add(Me.DataGridViewAddedreports)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Enddate)
        Me.Controls.Add(Me.Label4)
        Me.Controls.Add(Me.StartDate)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.cboEmailTo)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.btnAdd)
        Me.Controls.Add(Me.txtName)
        Me.Controls.Add(Me.Label1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "AddRptSchedule"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Add Report"
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ContextMenuEdit.ResumeLayout(False)
        CType(Me.DataGridViewAddedreports, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

#End Region


    Friend WithEvents optCustom As System.Windows.Forms.RadioButton
    Friend WithEvents Enddate As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label4 As System.Windows.Forms.Label
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents DataGridViewAddedreports As System.Windows.Forms.DataGridView
    Friend WithEvents RptName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonDeleteItem As System.Windows.Forms.Button
    Friend WithEvents ButtonClose As System.Windows.Forms.Button
    Friend WithEvents ButtonCloseCustom As System.Windows.Forms.Button
    Friend WithEvents UID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents EDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContextMenuEdit As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ToolStripMenuItemAdd As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemClose As System.Windows.Forms.ToolStripMenuItem
End Class
