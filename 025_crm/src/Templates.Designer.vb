Partial Public Class Templates
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents TemplateGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModified As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colModifiedBy As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnNew As System.Windows.Forms.Button
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnProperties As System.Windows.Forms.Button
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnMergeFields As System.Windows.Forms.Button
    Friend WithEvents OpenFileDialog1 As System.Windows.Forms.OpenFileDialog
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TemplateGrid = New System.Windows.Forms.DataGridView
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colModified = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colModifiedBy = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnProperties = New System.Windows.Forms.Button
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnMergeFields = New System.Windows.Forms.Button
        Me.OpenFileDialog1 = New System.Windows.Forms.OpenFileDialog
        CType(Me.TemplateGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'TemplateGrid
        '
        Me.TemplateGrid.AllowUserToAddRows = False
        Me.TemplateGrid.AllowUserToDeleteRows = False
        Me.TemplateGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TemplateGrid.AutoGenerateColumns = False
        Me.TemplateGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.TemplateGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescription, Me.colType, Me.colModified, Me.colModifiedBy})
        Me.TemplateGrid.Location = New System.Drawing.Point(8, 8)
        Me.TemplateGrid.MultiSelect = False
        Me.TemplateGrid.Name = "TemplateGrid"
        Me.TemplateGrid.ReadOnly = True
        Me.TemplateGrid.RowHeadersVisible = False
        Me.TemplateGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.TemplateGrid.Size = New System.Drawing.Size(616, 344)
        Me.TemplateGrid.TabIndex = 0
        '
        'colDescription
        '
        Me.colDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        '
        'colType
        '
        Me.colType.DataPropertyName = "Type_Description"
        Me.colType.HeaderText = "Type"
        Me.colType.Name = "colType"
        Me.colType.Width = 80
        '
        'colModified
        '
        Me.colModified.DataPropertyName = "Last_Modified_Date"
        Me.colModified.HeaderText = "Last Modified"
        Me.colModified.Name = "colModified"
        Me.colModified.Width = 110
        '
        'colModifiedBy
        '
        Me.colModifiedBy.DataPropertyName = "Last_Modified_By_Name"
        Me.colModifiedBy.HeaderText = "Modified By"
        Me.colModifiedBy.Name = "colModifiedBy"
        Me.colModifiedBy.Width = 110
        '
        'btnNew
        '
        Me.btnNew.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnNew.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnNew.Location = New System.Drawing.Point(632, 8)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(96, 24)
        Me.btnNew.TabIndex = 1
        Me.btnNew.Text = "New"
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpen.Location = New System.Drawing.Point(632, 40)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(96, 24)
        Me.btnOpen.TabIndex = 2
        Me.btnOpen.Text = "Open"
        '
        'btnProperties
        '
        Me.btnProperties.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnProperties.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnProperties.Location = New System.Drawing.Point(632, 72)
        Me.btnProperties.Name = "btnProperties"
        Me.btnProperties.Size = New System.Drawing.Size(96, 24)
        Me.btnProperties.TabIndex = 3
        Me.btnProperties.Text = "Properties"
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(632, 104)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 24)
        Me.btnDelete.TabIndex = 4
        Me.btnDelete.Text = "Delete"
        '
        'btnMergeFields
        '
        Me.btnMergeFields.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnMergeFields.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnMergeFields.Location = New System.Drawing.Point(632, 136)
        Me.btnMergeFields.Name = "btnMergeFields"
        Me.btnMergeFields.Size = New System.Drawing.Size(96, 24)
        Me.btnMergeFields.TabIndex = 5
        Me.btnMergeFields.Text = "Merge Fields"
        '
        'OpenFileDialog1
        '
        Me.OpenFileDialog1.Title = "Add a template"
        '
        'Templates
        '
        Me.Controls.Add(Me.btnNew)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.btnProperties)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.btnMergeFields)
        Me.Controls.Add(Me.TemplateGrid)
        Me.Name = "Templates"
        Me.Size = New System.Drawing.Size(736, 360)
        CType(Me.TemplateGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
