<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSalesInfoList
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing AndAlso components IsNot Nothing Then
                ' The client's sales table outlives this list: the list stops listening to it, as
                ' a disposed BindingSource does not under Mono (a later deleted sale would reach
                ' this disposed grid and stop the live list from moving on).
                RemoveHandler bs.CurrentChanged, AddressOf bs_CurrentChanged
                bs.DataSource = Nothing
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle()
        Me.dgv = New System.Windows.Forms.DataGridView()
        Me.colCreatedDate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colFactFindTypeDescription = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colClientRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.colUID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ds = New crmDBA.ClientDataSet()
        Me.mnuStripList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuReOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuClose = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuCopy = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem()
        Me.mnuOpen = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripSeparator1 = New System.Windows.Forms.ToolStripSeparator()
        Me.mnuDescription = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem()
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuStripList.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.GhostWhite
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.AutoGenerateColumns = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Lavender
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colCreatedDate, Me.colDescription, Me.colFactFindTypeDescription, Me.colStatus, Me.colClientRef, Me.colUID})
        Me.dgv.DataSource = Me.bs
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(706, 73)
        Me.dgv.TabIndex = 4
        Me.ToolTip1.SetToolTip(Me.dgv, "Select a sale using the cursor keys or a left mouse click." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "Right click to di" & _
                "splay a menu of available actions or use" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "the array of sa" & _
                "le buttons below.")
        '
        'colCreatedDate
        '
        Me.colCreatedDate.DataPropertyName = "Created_Date"
        Me.colCreatedDate.HeaderText = "Date Created"
        Me.colCreatedDate.Name = "colCreatedDate"
        Me.colCreatedDate.ReadOnly = True
        '
        'colDescription
        '
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.HeaderText = "Description"
        Me.colDescription.Name = "colDescription"
        Me.colDescription.ReadOnly = True
        Me.colDescription.Width = 295
        '
        'colFactFindTypeDescription
        '
        Me.colFactFindTypeDescription.DataPropertyName = "FactFindTypeDescription"
        Me.colFactFindTypeDescription.HeaderText = "Type"
        Me.colFactFindTypeDescription.Name = "colFactFindTypeDescription"
        Me.colFactFindTypeDescription.ReadOnly = True
        Me.colFactFindTypeDescription.Width = 200
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.ReadOnly = True
        '
        'colClientRef
        '
        Me.colClientRef.DataPropertyName = "ClientRef"
        Me.colClientRef.HeaderText = "ClientRef"
        Me.colClientRef.Name = "colClientRef"
        Me.colClientRef.ReadOnly = True
        Me.colClientRef.Visible = False
        '
        'colUID
        '
        Me.colUID.DataPropertyName = "UID"
        Me.colUID.HeaderText = "UID"
        Me.colUID.Name = "colUID"
        Me.colUID.ReadOnly = True
        Me.colUID.Visible = False
        '
        'bs
        '
        Me.bs.DataMember = "SalesInfo"
        Me.bs.DataSource = Me.ds
        '
        'ds
        '
        Me.ds.DataSetName = "ClientData"
        Me.ds.Locale = New System.Globalization.CultureInfo("en-US")
        Me.ds.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'mnuStripList
        '
        Me.mnuStripList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.mnuReOpen, Me.mnuClose, Me.mnuCopy, Me.mnuNew, Me.mnuOpen, Me.mnuDelete, Me.ToolStripSeparator1, Me.mnuDescription})
        Me.mnuStripList.Name = "mnuStripList"
        Me.mnuStripList.Size = New System.Drawing.Size(158, 186)
        '
        'mnuReOpen
        '
        Me.mnuReOpen.Enabled = False
        Me.mnuReOpen.Name = "mnuReOpen"
        Me.mnuReOpen.Size = New System.Drawing.Size(157, 22)
        Me.mnuReOpen.Text = "Re-Open"
        '
        'mnuClose
        '
        Me.mnuClose.Enabled = False
        Me.mnuClose.Name = "mnuClose"
        Me.mnuClose.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.mnuClose.Size = New System.Drawing.Size(157, 22)
        Me.mnuClose.Text = "Close"
        '
        'mnuCopy
        '
        Me.mnuCopy.Enabled = False
        Me.mnuCopy.Name = "mnuCopy"
        Me.mnuCopy.Size = New System.Drawing.Size(157, 22)
        Me.mnuCopy.Text = "Copy"
        '
        'mnuNew
        '
        Me.mnuNew.Enabled = False
        Me.mnuNew.Name = "mnuNew"
        Me.mnuNew.ShortcutKeys = System.Windows.Forms.Keys.Insert
        Me.mnuNew.ShowShortcutKeys = False
        Me.mnuNew.Size = New System.Drawing.Size(157, 22)
        Me.mnuNew.Text = "New"
        '
        'mnuOpen
        '
        Me.mnuOpen.Enabled = False
        Me.mnuOpen.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuOpen.Name = "mnuOpen"
        Me.mnuOpen.Size = New System.Drawing.Size(157, 22)
        Me.mnuOpen.Text = "Open"
        '
        'ToolStripSeparator1
        '
        Me.ToolStripSeparator1.Name = "ToolStripSeparator1"
        Me.ToolStripSeparator1.Size = New System.Drawing.Size(154, 6)
        '
        'mnuDescription
        '
        Me.mnuDescription.Enabled = False
        Me.mnuDescription.Name = "mnuDescription"
        Me.mnuDescription.Size = New System.Drawing.Size(157, 22)
        Me.mnuDescription.Text = "Description"
        '
        'mnuDelete
        '
        Me.mnuDelete.Enabled = False
        Me.mnuDelete.Name = "mnuDelete"
        Me.mnuDelete.ShortcutKeys = CType((System.Windows.Forms.Keys.Shift Or System.Windows.Forms.Keys.Delete), System.Windows.Forms.Keys)
        Me.mnuDelete.Size = New System.Drawing.Size(157, 22)
        Me.mnuDelete.Text = "Delete"
        '
        'ViewSalesInfoList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgv)
        Me.Name = "ViewSalesInfoList"
        Me.Size = New System.Drawing.Size(706, 73)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuStripList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents ds As crmDBA.ClientDataSet
    Private WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuClose As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuCopy As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripSeparator1 As System.Windows.Forms.ToolStripSeparator
    Friend WithEvents mnuDescription As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents mnuStripList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuReOpen As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents colCreatedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFactFindTypeDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colClientRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem

End Class
