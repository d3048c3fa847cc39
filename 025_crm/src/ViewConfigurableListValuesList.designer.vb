<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewConfigurableListValuesList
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
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Dim chAlternatingRowsDefaultCellStyle As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.ItemValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.DisplaySequence = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RecordStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ConfigurableValueUID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ds = New crmDBA.UserData
        Me.mnuStripList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.tmrStartDragDrop = New System.Windows.Forms.Timer(Me.components)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuStripList.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.AllowDrop = True
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeColumns = False
        Me.dgv.AllowUserToResizeRows = False
        chAlternatingRowsDefaultCellStyle.BackColor = System.Drawing.Color.GhostWhite
        Me.dgv.AlternatingRowsDefaultCellStyle = chAlternatingRowsDefaultCellStyle
        Me.dgv.AutoGenerateColumns = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Lavender
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ItemValue, Me.DisplaySequence, Me.RecordStatus, Me.ConfigurableValueUID})
        Me.dgv.DataSource = Me.bs
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(410, 239)
        Me.dgv.TabIndex = 4
        '
        'ItemValue
        '
        Me.ItemValue.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ItemValue.DataPropertyName = "ItemValue"
        Me.ItemValue.HeaderText = "Display Values"
        Me.ItemValue.Name = "ItemValue"
        Me.ItemValue.ReadOnly = True
        '
        'DisplaySequence
        '
        Me.DisplaySequence.DataPropertyName = "DisplaySequence"
        DataGridViewCellStyle2.Format = "N0"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.DisplaySequence.DefaultCellStyle = DataGridViewCellStyle2
        Me.DisplaySequence.HeaderText = "Order"
        Me.DisplaySequence.Name = "DisplaySequence"
        Me.DisplaySequence.ReadOnly = True
        Me.DisplaySequence.Visible = False
        Me.DisplaySequence.Width = 60
        '
        'RecordStatus
        '
        Me.RecordStatus.DataPropertyName = "Status"
        Me.RecordStatus.HeaderText = "Status"
        Me.RecordStatus.Name = "RecordStatus"
        Me.RecordStatus.ReadOnly = True
        Me.RecordStatus.Visible = False
        '
        'ConfigurableValueUID
        '
        Me.ConfigurableValueUID.DataPropertyName = "UID"
        Me.ConfigurableValueUID.HeaderText = "UID"
        Me.ConfigurableValueUID.Name = "ConfigurableValueUID"
        Me.ConfigurableValueUID.ReadOnly = True
        Me.ConfigurableValueUID.Visible = False
        '
        'bs
        '
        Me.bs.DataMember = "Lists"
        Me.bs.DataSource = Me.ds
        '
        'ds
        '
        Me.ds.DataSetName = "UserData"
        Me.ds.Locale = New System.Globalization.CultureInfo("en-US")
        Me.ds.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'mnuStripList
        '
        Me.mnuStripList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuNew, Me.mnuDelete, Me.mnuEdit})
        Me.mnuStripList.Name = "mnuStripList"
        Me.mnuStripList.Size = New System.Drawing.Size(128, 70)
        '
        'mnuNew
        '
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.mnuNew.Size = New System.Drawing.Size(127, 22)
        Me.mnuNew.Text = "New"
        '
        'mnuDelete
        '
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuDelete.Size = New System.Drawing.Size(127, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'mnuEdit
        '
        Me.mnuEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(127, 22)
        Me.mnuEdit.Text = "Edit"
        '
        'tmrStartDragDrop
        '
        Me.tmrStartDragDrop.Interval = 250
        '
        'ViewConfigurableListValuesList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgv)
        Me.Name = "ViewConfigurableListValuesList"
        Me.Size = New System.Drawing.Size(410, 239)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuStripList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents bs As System.Windows.Forms.BindingSource
    Private WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents mnuStripList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ds As crmDBA.UserData
    Friend WithEvents ItemValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents DisplaySequence As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecordStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ConfigurableValueUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents tmrStartDragDrop As System.Windows.Forms.Timer

End Class
