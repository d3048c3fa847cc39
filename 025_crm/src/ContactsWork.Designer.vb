<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactsWork
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents WorkGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBasis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProvider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHolder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApplied As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnOpen As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.WorkGrid = New System.Windows.Forms.DataGridView
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBasis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProvider = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHolder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colApplied = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.WorkGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'WorkGrid
        '
        Me.WorkGrid.AllowUserToAddRows = False
        Me.WorkGrid.AllowUserToDeleteRows = False
        Me.WorkGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.WorkGrid.AutoGenerateColumns = False
        Me.WorkGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.WorkGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colType, Me.colBasis, Me.colProvider, Me.colStatus, Me.colHolder, Me.colApplied})
        Me.WorkGrid.Location = New System.Drawing.Point(8, 8)
        Me.WorkGrid.MultiSelect = False
        Me.WorkGrid.Name = "WorkGrid"
        Me.WorkGrid.ReadOnly = True
        Me.WorkGrid.RowHeadersVisible = False
        Me.WorkGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.WorkGrid.Size = New System.Drawing.Size(704, 352)
        Me.WorkGrid.TabIndex = 0
        '
        'colType
        '
        Me.colType.DataPropertyName = "Type"
        Me.colType.HeaderText = "Product"
        Me.colType.Name = "colType"
        Me.colType.Width = 90
        '
        'colBasis
        '
        Me.colBasis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colBasis.DataPropertyName = "Basis"
        Me.colBasis.HeaderText = "Type"
        Me.colBasis.Name = "colBasis"
        '
        'colProvider
        '
        Me.colProvider.DataPropertyName = "Provider"
        Me.colProvider.HeaderText = "Provider"
        Me.colProvider.Name = "colProvider"
        Me.colProvider.Width = 130
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Width = 110
        '
        'colHolder
        '
        Me.colHolder.DataPropertyName = "Holder"
        Me.colHolder.HeaderText = "Holder"
        Me.colHolder.Name = "colHolder"
        Me.colHolder.Width = 110
        '
        'colApplied
        '
        Me.colApplied.DataPropertyName = "Application_Date"
        Me.colApplied.HeaderText = "Applied"
        Me.colApplied.Name = "colApplied"
        Me.colApplied.Width = 80
        '
        'btnOpen
        '
        Me.btnOpen.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnOpen.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnOpen.Location = New System.Drawing.Point(512, 368)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(96, 24)
        Me.btnOpen.TabIndex = 1
        Me.btnOpen.Text = "Open Case"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(616, 368)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 24)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'ContactsWork
        '
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnOpen)
        Me.Controls.Add(Me.WorkGrid)
        Me.ClientSize = New System.Drawing.Size(720, 400)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Introduced Business In Progress"
        Me.Name = "ContactsWork"
        CType(Me.WorkGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
