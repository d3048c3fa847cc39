<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSourcingSystemProviderList
    Inherits System.Windows.Forms.UserControl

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.dv = New System.Data.DataView
        Me.ds = New crmDBA.dsCorporate
        Me.mnuStripList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ToolStripMenuItem1 = New System.Windows.Forms.ToolStripSeparator
        Me.mnuFind = New System.Windows.Forms.ToolStripMenuItem
        Me.SourcingSystemDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SourcingProviderDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SourcingProviderCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CorporateProviderDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CorporateProviderCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CorporateProviderActive = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.dv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuStripList.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeColumns = False
        Me.dgv.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.GhostWhite
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.AutoGenerateColumns = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle2.Alignment = System.Windows.Forms.DataGridViewContentAlignment.MiddleLeft
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(129, Byte), Integer))
        DataGridViewCellStyle2.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        DataGridViewCellStyle2.ForeColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle2.SelectionBackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(110, Byte), Integer), CType(CType(129, Byte), Integer))
        DataGridViewCellStyle2.SelectionForeColor = System.Drawing.Color.Lavender
        DataGridViewCellStyle2.WrapMode = System.Windows.Forms.DataGridViewTriState.[True]
        Me.dgv.ColumnHeadersDefaultCellStyle = DataGridViewCellStyle2
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SourcingSystemDescription, Me.SourcingProviderDescription, Me.SourcingProviderCode, Me.CorporateProviderDescription, Me.CorporateProviderCode, Me.CorporateProviderActive, Me.ID})
        Me.dgv.DataSource = Me.bs
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(880, 153)
        Me.dgv.TabIndex = 3
        '
        'bs
        '
        Me.bs.DataSource = Me.dv
        '
        'dv
        '
        Me.dv.Table = Me.ds.SourcingSystemProvider
        '
        'ds
        '
        Me.ds.DataSetName = "dsCorporate"
        Me.ds.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'mnuStripList
        '
        Me.mnuStripList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuDelete, Me.mnuEdit, Me.ToolStripMenuItem1, Me.mnuFind})
        Me.mnuStripList.Name = "mnuStripList"
        Me.mnuStripList.Size = New System.Drawing.Size(133, 98)
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.mnuNew.Size = New System.Drawing.Size(132, 22)
        Me.mnuNew.Text = "New"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuDelete.Size = New System.Drawing.Size(132, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'mnuEdit
        '
        Me.mnuEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(132, 22)
        Me.mnuEdit.Text = "Edit"
        '
        'ToolStripMenuItem1
        '
        Me.ToolStripMenuItem1.Name = "ToolStripMenuItem1"
        Me.ToolStripMenuItem1.Size = New System.Drawing.Size(129, 6)
        '
        'mnuFind
        '
        Me.mnuFind.Name = "mnuFind"
        Me.mnuFind.ShortcutKeys = CType((System.Windows.Forms.Keys.Control Or System.Windows.Forms.Keys.F), System.Windows.Forms.Keys)
        Me.mnuFind.Size = New System.Drawing.Size(132, 22)
        Me.mnuFind.Text = "Find"
        '
        'SourcingSystemDescription
        '
        Me.SourcingSystemDescription.DataPropertyName = "SourcingSystemDescription"
        Me.SourcingSystemDescription.HeaderText = "Source Tool (S/T)"
        Me.SourcingSystemDescription.Name = "SourcingSystemDescription"
        Me.SourcingSystemDescription.ReadOnly = True
        Me.SourcingSystemDescription.Width = 140
        '
        'SourcingProviderDescription
        '
        Me.SourcingProviderDescription.DataPropertyName = "SourcingProviderDescription"
        Me.SourcingProviderDescription.HeaderText = "S/T Provider Description"
        Me.SourcingProviderDescription.Name = "SourcingProviderDescription"
        Me.SourcingProviderDescription.ReadOnly = True
        Me.SourcingProviderDescription.Width = 180
        '
        'SourcingProviderCode
        '
        Me.SourcingProviderCode.DataPropertyName = "SourcingProviderCode"
        Me.SourcingProviderCode.HeaderText = "S/T Provider Code"
        Me.SourcingProviderCode.Name = "SourcingProviderCode"
        Me.SourcingProviderCode.ReadOnly = True
        Me.SourcingProviderCode.Width = 140
        '
        'CorporateProviderDescription
        '
        Me.CorporateProviderDescription.DataPropertyName = "CorporateProviderDescription"
        Me.CorporateProviderDescription.HeaderText = "Our Provider"
        Me.CorporateProviderDescription.Name = "CorporateProviderDescription"
        Me.CorporateProviderDescription.ReadOnly = True
        Me.CorporateProviderDescription.Width = 180
        '
        'CorporateProviderCode
        '
        Me.CorporateProviderCode.DataPropertyName = "CorporateProviderCode"
        Me.CorporateProviderCode.HeaderText = "Our Code"
        Me.CorporateProviderCode.Name = "CorporateProviderCode"
        Me.CorporateProviderCode.ReadOnly = True
        Me.CorporateProviderCode.Width = 120
        '
        'CorporateProviderActive
        '
        Me.CorporateProviderActive.DataPropertyName = "CorporateProviderActive"
        Me.CorporateProviderActive.HeaderText = "Active"
        Me.CorporateProviderActive.Name = "CorporateProviderActive"
        Me.CorporateProviderActive.ReadOnly = True
        Me.CorporateProviderActive.Width = 70
        '
        'ID
        '
        Me.ID.DataPropertyName = "ID"
        Me.ID.HeaderText = "ID"
        Me.ID.Name = "ID"
        Me.ID.ReadOnly = True
        Me.ID.Visible = False
        '
        'ViewSourcingSystemProviderList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.dgv)
        Me.Name = "ViewSourcingSystemProviderList"
        Me.Size = New System.Drawing.Size(880, 153)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.dv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuStripList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents dgv As System.Windows.Forms.DataGridView
    Private WithEvents bs As System.Windows.Forms.BindingSource
    Private WithEvents ds As crmDBA.dsCorporate
    Friend WithEvents dv As System.Data.DataView
    Friend WithEvents CorporateProviderCodeTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuStripList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItem1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuFind As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents SourcingSystemDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SourcingProviderDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SourcingProviderCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CorporateProviderDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CorporateProviderCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CorporateProviderActive As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ID As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
