<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AuditsList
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

    Friend WithEvents AuditGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colBranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAuditType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colRequired As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompleted As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFindings As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewAudit As System.Windows.Forms.Button
    Friend WithEvents OpenAudit As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.AuditGrid = New System.Windows.Forms.DataGridView
        Me.colBranch = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAuditType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colRequired = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCompleted = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFindings = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NewAudit = New System.Windows.Forms.Button
        Me.OpenAudit = New System.Windows.Forms.Button
        CType(Me.AuditGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AuditGrid
        '
        Me.AuditGrid.AllowUserToAddRows = False
        Me.AuditGrid.AllowUserToDeleteRows = False
        Me.AuditGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AuditGrid.AutoGenerateColumns = False
        Me.AuditGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.AuditGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBranch, Me.colAuditType, Me.colStatus, Me.colRequired, Me.colCompleted, Me.colFindings})
        Me.AuditGrid.Location = New System.Drawing.Point(8, 8)
        Me.AuditGrid.MultiSelect = False
        Me.AuditGrid.Name = "AuditGrid"
        Me.AuditGrid.ReadOnly = True
        Me.AuditGrid.RowHeadersVisible = False
        Me.AuditGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AuditGrid.Size = New System.Drawing.Size(720, 280)
        Me.AuditGrid.TabIndex = 0
        '
        'colBranch
        '
        Me.colBranch.DataPropertyName = "Branch"
        Me.colBranch.HeaderText = "Branch/Team"
        Me.colBranch.Name = "colBranch"
        Me.colBranch.Width = 110
        '
        'colAuditType
        '
        Me.colAuditType.DataPropertyName = "AuditType"
        Me.colAuditType.HeaderText = "Type"
        Me.colAuditType.Name = "colAuditType"
        Me.colAuditType.Width = 80
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Width = 90
        '
        'colRequired
        '
        Me.colRequired.DataPropertyName = "ResponseRequiredDate"
        Me.colRequired.HeaderText = "Response due"
        Me.colRequired.Name = "colRequired"
        Me.colRequired.Width = 90
        '
        'colCompleted
        '
        Me.colCompleted.DataPropertyName = "CompletedDate"
        Me.colCompleted.HeaderText = "Completed"
        Me.colCompleted.Name = "colCompleted"
        Me.colCompleted.Width = 90
        '
        'colFindings
        '
        Me.colFindings.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFindings.DataPropertyName = "Findings"
        Me.colFindings.HeaderText = "Findings"
        Me.colFindings.Name = "colFindings"
        '
        'NewAudit
        '
        Me.NewAudit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewAudit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewAudit.Location = New System.Drawing.Point(528, 296)
        Me.NewAudit.Name = "NewAudit"
        Me.NewAudit.Size = New System.Drawing.Size(96, 24)
        Me.NewAudit.TabIndex = 1
        Me.NewAudit.Text = "New Audit"
        '
        'OpenAudit
        '
        Me.OpenAudit.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenAudit.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenAudit.Location = New System.Drawing.Point(632, 296)
        Me.OpenAudit.Name = "OpenAudit"
        Me.OpenAudit.Size = New System.Drawing.Size(96, 24)
        Me.OpenAudit.TabIndex = 2
        Me.OpenAudit.Text = "Open"
        '
        'AuditsList
        '
        Me.Controls.Add(Me.OpenAudit)
        Me.Controls.Add(Me.NewAudit)
        Me.Controls.Add(Me.AuditGrid)
        Me.ClientSize = New System.Drawing.Size(736, 328)
        Me.Text = "AuditsList"
        Me.Name = "AuditsList"
        CType(Me.AuditGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
