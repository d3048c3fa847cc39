<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewContactHistoryList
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
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ds = New crmDBA.ClientDataSet
        Me.mnuStripList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.mnuNew = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuDelete = New System.Windows.Forms.ToolStripMenuItem
        Me.mnuEdit = New System.Windows.Forms.ToolStripMenuItem
        Me.ContactDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContactTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContactType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContactPurpose = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContactDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContactClientRef = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContactHasContactTime = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ContactNextMeetingDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ContactHasNextMeetingTime = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.ContactHistoryUID = New System.Windows.Forms.DataGridViewTextBoxColumn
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
        Me.dgv.AllowUserToResizeColumns = False
        Me.dgv.AllowUserToResizeRows = False
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.GhostWhite
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle1
        Me.dgv.AutoGenerateColumns = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Lavender
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ContactDate, Me.ContactTime, Me.ContactType, Me.ContactPurpose, Me.ContactDateTime, Me.ContactClientRef, Me.ContactHasContactTime, Me.ContactNextMeetingDateTime, Me.ContactHasNextMeetingTime, Me.ContactHistoryUID})
        Me.dgv.DataSource = Me.bs
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(757, 395)
        Me.dgv.TabIndex = 3
        '
        'bs
        '
        Me.bs.DataMember = "ContactHistory"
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
        Me.mnuDelete.Visible = False
        '
        'mnuEdit
        '
        Me.mnuEdit.Font = New System.Drawing.Font("Tahoma", 8.25!, System.Drawing.FontStyle.Bold)
        Me.mnuEdit.Name = "mnuEdit"
        Me.mnuEdit.Size = New System.Drawing.Size(127, 22)
        Me.mnuEdit.Text = "Edit"
        '
        'ContactDate
        '
        Me.ContactDate.DataPropertyName = "ContactDateTime"
        DataGridViewCellStyle2.Format = "d"
        DataGridViewCellStyle2.NullValue = Nothing
        Me.ContactDate.DefaultCellStyle = DataGridViewCellStyle2
        Me.ContactDate.HeaderText = "Date"
        Me.ContactDate.Name = "ContactDate"
        Me.ContactDate.ReadOnly = True
        Me.ContactDate.Width = 80
        '
        'ContactTime
        '
        Me.ContactTime.DataPropertyName = "ContactDateTime"
        DataGridViewCellStyle3.Format = "t"
        DataGridViewCellStyle3.NullValue = Nothing
        Me.ContactTime.DefaultCellStyle = DataGridViewCellStyle3
        Me.ContactTime.HeaderText = "Time"
        Me.ContactTime.Name = "ContactTime"
        Me.ContactTime.ReadOnly = True
        Me.ContactTime.Width = 60
        '
        'ContactType
        '
        Me.ContactType.DataPropertyName = "ContactType"
        Me.ContactType.HeaderText = "Contact Type"
        Me.ContactType.Name = "ContactType"
        Me.ContactType.ReadOnly = True
        Me.ContactType.Width = 150
        '
        'ContactPurpose
        '
        Me.ContactPurpose.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ContactPurpose.DataPropertyName = "Purpose"
        Me.ContactPurpose.HeaderText = "Purpose"
        Me.ContactPurpose.Name = "ContactPurpose"
        Me.ContactPurpose.ReadOnly = True
        '
        'ContactDateTime
        '
        Me.ContactDateTime.DataPropertyName = "ContactDateTime"
        Me.ContactDateTime.HeaderText = "DateTime"
        Me.ContactDateTime.Name = "ContactDateTime"
        Me.ContactDateTime.ReadOnly = True
        Me.ContactDateTime.Visible = False
        '
        'ContactClientRef
        '
        Me.ContactClientRef.DataPropertyName = "ClientRef"
        Me.ContactClientRef.HeaderText = "ClientRef"
        Me.ContactClientRef.Name = "ContactClientRef"
        Me.ContactClientRef.ReadOnly = True
        Me.ContactClientRef.Visible = False
        '
        'ContactHasContactTime
        '
        Me.ContactHasContactTime.DataPropertyName = "HasContactTime"
        Me.ContactHasContactTime.HeaderText = "HasContactTime"
        Me.ContactHasContactTime.Name = "ContactHasContactTime"
        Me.ContactHasContactTime.ReadOnly = True
        Me.ContactHasContactTime.Visible = False
        '
        'ContactNextMeetingDateTime
        '
        Me.ContactNextMeetingDateTime.DataPropertyName = "NextMeetingDateTime"
        Me.ContactNextMeetingDateTime.HeaderText = "NextMeetingDateTime"
        Me.ContactNextMeetingDateTime.Name = "ContactNextMeetingDateTime"
        Me.ContactNextMeetingDateTime.ReadOnly = True
        Me.ContactNextMeetingDateTime.Visible = False
        '
        'ContactHasNextMeetingTime
        '
        Me.ContactHasNextMeetingTime.DataPropertyName = "HasNextMeetingTime"
        Me.ContactHasNextMeetingTime.HeaderText = "HasNextMeetingTime"
        Me.ContactHasNextMeetingTime.Name = "ContactHasNextMeetingTime"
        Me.ContactHasNextMeetingTime.ReadOnly = True
        Me.ContactHasNextMeetingTime.Visible = False
        '
        'ContactHistoryUID
        '
        Me.ContactHistoryUID.DataPropertyName = "UID"
        Me.ContactHistoryUID.HeaderText = "UID"
        Me.ContactHistoryUID.Name = "ContactHistoryUID"
        Me.ContactHistoryUID.ReadOnly = True
        Me.ContactHistoryUID.Visible = False
        '
        'ViewContactHistoryList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.dgv)
        Me.Name = "ViewContactHistoryList"
        Me.Size = New System.Drawing.Size(757, 395)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuStripList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents dgv As System.Windows.Forms.DataGridView
    Private WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents mnuStripList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents mnuNew As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuDelete As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents mnuEdit As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ds As crmDBA.ClientDataSet
    Friend WithEvents ContactContactTypeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactMeetingOutcomeID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactPurpose As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactClientRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactHasContactTime As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ContactNextMeetingDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ContactHasNextMeetingTime As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ContactHistoryUID As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
