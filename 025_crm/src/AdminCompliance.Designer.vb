<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminCompliance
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
    Friend WithEvents TabFirms As System.Windows.Forms.TabPage
    Friend WithEvents TabAudits As System.Windows.Forms.TabPage
    Friend WithEvents FirmsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colBranch As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCompanyName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReference As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFSA As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLastAudit As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewFirm As System.Windows.Forms.Button
    Friend WithEvents OpenFirm As System.Windows.Forms.Button
    Friend WithEvents DeleteFirm As System.Windows.Forms.Button
    Friend WithEvents OpenAudits As crm.AuditsList
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabFirms = New System.Windows.Forms.TabPage
        Me.TabAudits = New System.Windows.Forms.TabPage
        Me.FirmsGrid = New System.Windows.Forms.DataGridView
        Me.colBranch = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCompanyName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReference = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFSA = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLastAudit = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NewFirm = New System.Windows.Forms.Button
        Me.OpenFirm = New System.Windows.Forms.Button
        Me.DeleteFirm = New System.Windows.Forms.Button
        Me.OpenAudits = New crm.AuditsList
        Me.TabControl1.SuspendLayout()
        Me.TabFirms.SuspendLayout()
        Me.TabAudits.SuspendLayout()
        CType(Me.FirmsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Administration - Compliance"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabFirms)
        Me.TabControl1.Controls.Add(Me.TabAudits)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(850, 552)
        Me.TabControl1.TabIndex = 1
        '
        'TabFirms
        '
        Me.TabFirms.Controls.Add(Me.DeleteFirm)
        Me.TabFirms.Controls.Add(Me.OpenFirm)
        Me.TabFirms.Controls.Add(Me.NewFirm)
        Me.TabFirms.Controls.Add(Me.FirmsGrid)
        Me.TabFirms.Name = "TabFirms"
        Me.TabFirms.Size = New System.Drawing.Size(842, 526)
        Me.TabFirms.TabIndex = 0
        Me.TabFirms.Text = "Firms"
        '
        'FirmsGrid
        '
        Me.FirmsGrid.AllowUserToAddRows = False
        Me.FirmsGrid.AllowUserToDeleteRows = False
        Me.FirmsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FirmsGrid.AutoGenerateColumns = False
        Me.FirmsGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.FirmsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colBranch, Me.colCompanyName, Me.colReference, Me.colFSA, Me.colLastAudit})
        Me.FirmsGrid.Location = New System.Drawing.Point(8, 8)
        Me.FirmsGrid.MultiSelect = False
        Me.FirmsGrid.Name = "FirmsGrid"
        Me.FirmsGrid.ReadOnly = True
        Me.FirmsGrid.RowHeadersVisible = False
        Me.FirmsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FirmsGrid.Size = New System.Drawing.Size(722, 510)
        Me.FirmsGrid.TabIndex = 0
        '
        'colBranch
        '
        Me.colBranch.DataPropertyName = "Branch"
        Me.colBranch.HeaderText = "Branch/Team"
        Me.colBranch.Name = "colBranch"
        Me.colBranch.Width = 110
        '
        'colCompanyName
        '
        Me.colCompanyName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colCompanyName.DataPropertyName = "CompanyName"
        Me.colCompanyName.HeaderText = "Company"
        Me.colCompanyName.Name = "colCompanyName"
        '
        'colReference
        '
        Me.colReference.DataPropertyName = "Reference"
        Me.colReference.HeaderText = "Reference"
        Me.colReference.Name = "colReference"
        Me.colReference.Width = 110
        '
        'colFSA
        '
        Me.colFSA.DataPropertyName = "FSANumber"
        Me.colFSA.HeaderText = "FSA Number"
        Me.colFSA.Name = "colFSA"
        Me.colFSA.Width = 90
        '
        'colLastAudit
        '
        Me.colLastAudit.DataPropertyName = "LastAuditDate"
        Me.colLastAudit.HeaderText = "Last Audit"
        Me.colLastAudit.Name = "colLastAudit"
        Me.colLastAudit.Width = 90
        '
        'NewFirm
        '
        Me.NewFirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewFirm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewFirm.Location = New System.Drawing.Point(738, 8)
        Me.NewFirm.Name = "NewFirm"
        Me.NewFirm.Size = New System.Drawing.Size(96, 24)
        Me.NewFirm.TabIndex = 1
        Me.NewFirm.Text = "New Firm"
        '
        'OpenFirm
        '
        Me.OpenFirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenFirm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenFirm.Location = New System.Drawing.Point(738, 40)
        Me.OpenFirm.Name = "OpenFirm"
        Me.OpenFirm.Size = New System.Drawing.Size(96, 24)
        Me.OpenFirm.TabIndex = 2
        Me.OpenFirm.Text = "Open"
        '
        'DeleteFirm
        '
        Me.DeleteFirm.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteFirm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteFirm.Location = New System.Drawing.Point(738, 72)
        Me.DeleteFirm.Name = "DeleteFirm"
        Me.DeleteFirm.Size = New System.Drawing.Size(96, 24)
        Me.DeleteFirm.TabIndex = 3
        Me.DeleteFirm.Text = "Delete"
        '
        'TabAudits
        '
        Me.TabAudits.Controls.Add(Me.OpenAudits)
        Me.TabAudits.Name = "TabAudits"
        Me.TabAudits.Size = New System.Drawing.Size(842, 526)
        Me.TabAudits.TabIndex = 1
        Me.TabAudits.Text = "Open Audits"
        '
        'OpenAudits
        '
        Me.OpenAudits.Dock = System.Windows.Forms.DockStyle.Fill
        Me.OpenAudits.Name = "OpenAudits"
        Me.OpenAudits.TabIndex = 0
        '
        'AdminCompliance
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "AdminCompliance"
        Me.Size = New System.Drawing.Size(850, 600)
        Me.TabControl1.ResumeLayout(False)
        Me.TabFirms.ResumeLayout(False)
        Me.TabAudits.ResumeLayout(False)
        CType(Me.FirmsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
