Namespace Config.Workflow.Worklist
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class WorkFlowList
    Inherits System.Windows.Forms.UserControl

    'Form overrides dispose to clean up the component list.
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

    Friend WithEvents WorkListGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colProductType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ButtonAdd As System.Windows.Forms.Button
    Friend WithEvents ButtonEdit As System.Windows.Forms.Button
    Friend WithEvents ButtonDelete As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WorkListGrid = New System.Windows.Forms.DataGridView
        Me.colProductType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBranch = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ButtonAdd = New System.Windows.Forms.Button
        Me.ButtonEdit = New System.Windows.Forms.Button
        Me.ButtonDelete = New System.Windows.Forms.Button
        CType(Me.WorkListGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WorkListGrid
        '
        Me.WorkListGrid.AllowUserToAddRows = False
        Me.WorkListGrid.AllowUserToDeleteRows = False
        Me.WorkListGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WorkListGrid.AutoGenerateColumns = False
        Me.WorkListGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.WorkListGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductType, Me.colName, Me.colBranch})
        Me.WorkListGrid.Location = New System.Drawing.Point(8, 8)
        Me.WorkListGrid.MultiSelect = False
        Me.WorkListGrid.Name = "WorkListGrid"
        Me.WorkListGrid.ReadOnly = True
        Me.WorkListGrid.RowHeadersVisible = False
        Me.WorkListGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.WorkListGrid.Size = New System.Drawing.Size(616, 384)
        Me.WorkListGrid.TabIndex = 0
        '
        'colProductType
        '
        Me.colProductType.DataPropertyName = "Product_Type"
        Me.colProductType.HeaderText = "Product Type"
        Me.colProductType.Name = "colProductType"
        Me.colProductType.Width = 140
        '
        'colName
        '
        Me.colName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colName.DataPropertyName = "Name"
        Me.colName.HeaderText = "Work List"
        Me.colName.Name = "colName"
        '
        'colBranch
        '
        Me.colBranch.DataPropertyName = "Branch"
        Me.colBranch.HeaderText = "Branch/Team"
        Me.colBranch.Name = "colBranch"
        Me.colBranch.Width = 140
        '
        'ButtonAdd
        '
        Me.ButtonAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonAdd.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonAdd.Location = New System.Drawing.Point(632, 8)
        Me.ButtonAdd.Name = "ButtonAdd"
        Me.ButtonAdd.Size = New System.Drawing.Size(96, 24)
        Me.ButtonAdd.TabIndex = 1
        Me.ButtonAdd.Text = "Add"
        '
        'ButtonEdit
        '
        Me.ButtonEdit.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonEdit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonEdit.Location = New System.Drawing.Point(632, 40)
        Me.ButtonEdit.Name = "ButtonEdit"
        Me.ButtonEdit.Size = New System.Drawing.Size(96, 24)
        Me.ButtonEdit.TabIndex = 2
        Me.ButtonEdit.Text = "Edit"
        '
        'ButtonDelete
        '
        Me.ButtonDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ButtonDelete.Location = New System.Drawing.Point(632, 72)
        Me.ButtonDelete.Name = "ButtonDelete"
        Me.ButtonDelete.Size = New System.Drawing.Size(96, 24)
        Me.ButtonDelete.TabIndex = 3
        Me.ButtonDelete.Text = "Delete"
        '
        'WorkFlowList
        '
        Me.Controls.Add(Me.ButtonDelete)
        Me.Controls.Add(Me.ButtonEdit)
        Me.Controls.Add(Me.ButtonAdd)
        Me.Controls.Add(Me.WorkListGrid)
        Me.ClientSize = New System.Drawing.Size(736, 400)
        Me.Text = "WorkFlowList"
        Me.Name = "WorkFlowList"
        CType(Me.WorkListGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
End Namespace
