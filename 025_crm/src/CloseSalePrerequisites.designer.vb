<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CloseSalePrerequisites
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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ProductGrid = New System.Windows.Forms.DataGridView
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Basis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Provider = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Holder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Application_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Effective_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Edit = New System.Windows.Forms.DataGridViewButtonColumn
        Me.CancelButton = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        CType(Me.ProductGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProductGrid
        '
        Me.ProductGrid.AllowUserToAddRows = False
        Me.ProductGrid.AllowUserToDeleteRows = False
        Me.ProductGrid.AllowUserToResizeColumns = False
        Me.ProductGrid.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ProductGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ID, Me.Type, Me.Basis, Me.Status, Me.Provider, Me.Holder, Me.Application_Date, Me.Effective_Date, Me.Edit})
        Me.ProductGrid.EditMode = System.Windows.Forms.DataGridViewEditMode.EditProgrammatically
        Me.ProductGrid.Location = New System.Drawing.Point(12, 25)
        Me.ProductGrid.Name = "ProductGrid"
        Me.ProductGrid.RowHeadersVisible = False
        Me.ProductGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ProductGrid.Size = New System.Drawing.Size(781, 305)
        Me.ProductGrid.TabIndex = 0
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ProductId"
        Me.ID.Name = "ID"
        Me.ID.Visible = False
        Me.ID.Width = 5
        '
        'Type
        '
        Me.Type.DataPropertyName = "Type"
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.Width = 70
        '
        'Basis
        '
        Me.Basis.DataPropertyName = "Basis"
        Me.Basis.HeaderText = "Sub Type"
        Me.Basis.Name = "Basis"
        Me.Basis.Width = 80
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.Status.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.Status.Width = 120
        '
        'Provider
        '
        Me.Provider.DataPropertyName = "Provider"
        Me.Provider.HeaderText = "Provider"
        Me.Provider.Name = "Provider"
        Me.Provider.ReadOnly = True
        Me.Provider.Width = 140
        '
        'Holder
        '
        Me.Holder.DataPropertyName = "Holder"
        Me.Holder.HeaderText = "Holder"
        Me.Holder.Name = "Holder"
        Me.Holder.Width = 140
        '
        'Application_Date
        '
        Me.Application_Date.DataPropertyName = "Application_Date"
        Me.Application_Date.HeaderText = "App Date"
        Me.Application_Date.Name = "Application_Date"
        Me.Application_Date.ReadOnly = True
        Me.Application_Date.Width = 80
        '
        'Effective_Date
        '
        Me.Effective_Date.DataPropertyName = "Effective_Date"
        Me.Effective_Date.HeaderText = "Start Date"
        Me.Effective_Date.Name = "Effective_Date"
        Me.Effective_Date.ReadOnly = True
        Me.Effective_Date.Width = 80
        '
        'Edit
        '
        Me.Edit.HeaderText = "Edit"
        Me.Edit.Name = "Edit"
        Me.Edit.Text = "Edit"
        Me.Edit.UseColumnTextForButtonValue = True
        Me.Edit.Width = 50
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(718, 338)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 1
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(327, 13)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "The following products need to be closed in order to close this sale :"
        '
        'CloseSalePrerequisites
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(805, 367)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.CancelButton)
        Me.Controls.Add(Me.ProductGrid)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "CloseSalePrerequisites"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Close Sale"
        CType(Me.ProductGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents ProductGrid As System.Windows.Forms.DataGridView
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Basis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Provider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Holder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Application_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Effective_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Edit As System.Windows.Forms.DataGridViewButtonColumn
End Class
