<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewVexValuationInstructionList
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
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.mnuStripList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewXMLSentToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewErrorMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.pnlData = New System.Windows.Forms.Panel
        Me.btnCloseData = New System.Windows.Forms.Button
        Me.pnlDataCaption = New System.Windows.Forms.Label
        Me.rtxData = New System.Windows.Forms.RichTextBox
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ds = New crmDBA.VExDataSet
        Me.SentDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Client = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Advisor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CaseReferenceDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreatedDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.LastUpdated = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Sender = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ClientRefDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.IDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.mnuStripList.SuspendLayout()
        Me.pnlData.SuspendLayout()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).BeginInit()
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
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.SentDataGridViewTextBoxColumn, Me.Address, Me.Client, Me.Advisor, Me.CaseReferenceDataGridViewTextBoxColumn, Me.CreatedDate, Me.LastUpdated, Me.Sender, Me.ClientRefDataGridViewTextBoxColumn, Me.IDDataGridViewTextBoxColumn})
        Me.dgv.DataSource = Me.bs
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(909, 361)
        Me.dgv.TabIndex = 4
        '
        'mnuStripList
        '
        Me.mnuStripList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewXMLSentToolStripMenuItem, Me.ViewErrorMessageToolStripMenuItem})
        Me.mnuStripList.Name = "mnuStripList"
        Me.mnuStripList.Size = New System.Drawing.Size(169, 48)
        '
        'ViewXMLSentToolStripMenuItem
        '
        Me.ViewXMLSentToolStripMenuItem.Name = "ViewXMLSentToolStripMenuItem"
        Me.ViewXMLSentToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ViewXMLSentToolStripMenuItem.Text = "View XML Sent"
        '
        'ViewErrorMessageToolStripMenuItem
        '
        Me.ViewErrorMessageToolStripMenuItem.Name = "ViewErrorMessageToolStripMenuItem"
        Me.ViewErrorMessageToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ViewErrorMessageToolStripMenuItem.Text = "View Error Message"
        '
        'pnlData
        '
        Me.pnlData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlData.Controls.Add(Me.btnCloseData)
        Me.pnlData.Controls.Add(Me.pnlDataCaption)
        Me.pnlData.Controls.Add(Me.rtxData)
        Me.pnlData.Location = New System.Drawing.Point(61, 202)
        Me.pnlData.Name = "pnlData"
        Me.pnlData.Size = New System.Drawing.Size(258, 116)
        Me.pnlData.TabIndex = 8
        Me.pnlData.Visible = False
        '
        'btnCloseData
        '
        Me.btnCloseData.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCloseData.BackColor = System.Drawing.SystemColors.ControlDark
        Me.btnCloseData.FlatStyle = System.Windows.Forms.FlatStyle.Flat
        Me.btnCloseData.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.btnCloseData.ForeColor = System.Drawing.SystemColors.ControlText
        Me.btnCloseData.Location = New System.Drawing.Point(233, -1)
        Me.btnCloseData.Name = "btnCloseData"
        Me.btnCloseData.Size = New System.Drawing.Size(24, 23)
        Me.btnCloseData.TabIndex = 0
        Me.btnCloseData.Text = "X"
        Me.btnCloseData.UseVisualStyleBackColor = False
        '
        'pnlDataCaption
        '
        Me.pnlDataCaption.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlDataCaption.BackColor = System.Drawing.SystemColors.ActiveCaption
        Me.pnlDataCaption.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlDataCaption.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.pnlDataCaption.ForeColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.pnlDataCaption.Location = New System.Drawing.Point(-1, -1)
        Me.pnlDataCaption.Name = "pnlDataCaption"
        Me.pnlDataCaption.Size = New System.Drawing.Size(258, 23)
        Me.pnlDataCaption.TabIndex = 8
        Me.pnlDataCaption.Text = "Data"
        Me.pnlDataCaption.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'rtxData
        '
        Me.rtxData.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.rtxData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.rtxData.Location = New System.Drawing.Point(-1, 22)
        Me.rtxData.Name = "rtxData"
        Me.rtxData.Size = New System.Drawing.Size(258, 90)
        Me.rtxData.TabIndex = 7
        Me.rtxData.Text = ""
        '
        'bs
        '
        Me.bs.DataMember = "VExValuationInstruction"
        Me.bs.DataSource = Me.ds
        '
        'ds
        '
        Me.ds.DataSetName = "VExDataSet"
        Me.ds.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'SentDataGridViewTextBoxColumn
        '
        Me.SentDataGridViewTextBoxColumn.DataPropertyName = "Sent"
        Me.SentDataGridViewTextBoxColumn.HeaderText = "Sent"
        Me.SentDataGridViewTextBoxColumn.Name = "SentDataGridViewTextBoxColumn"
        Me.SentDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Address
        '
        Me.Address.DataPropertyName = "Address"
        Me.Address.HeaderText = "Address"
        Me.Address.Name = "Address"
        Me.Address.ReadOnly = True
        Me.Address.Width = 150
        '
        'Client
        '
        Me.Client.DataPropertyName = "Client"
        Me.Client.HeaderText = "Client"
        Me.Client.Name = "Client"
        Me.Client.ReadOnly = True
        Me.Client.Width = 150
        '
        'Advisor
        '
        Me.Advisor.DataPropertyName = "Advisor"
        Me.Advisor.HeaderText = "Advisor"
        Me.Advisor.Name = "Advisor"
        Me.Advisor.ReadOnly = True
        Me.Advisor.Width = 120
        '
        'CaseReferenceDataGridViewTextBoxColumn
        '
        Me.CaseReferenceDataGridViewTextBoxColumn.DataPropertyName = "CaseReference"
        Me.CaseReferenceDataGridViewTextBoxColumn.HeaderText = "CaseReference"
        Me.CaseReferenceDataGridViewTextBoxColumn.Name = "CaseReferenceDataGridViewTextBoxColumn"
        Me.CaseReferenceDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CreatedDate
        '
        Me.CreatedDate.DataPropertyName = "Created"
        Me.CreatedDate.HeaderText = "Created"
        Me.CreatedDate.Name = "Created"
        Me.CreatedDate.ReadOnly = True
        '
        'LastUpdated
        '
        Me.LastUpdated.DataPropertyName = "LastUpdated"
        Me.LastUpdated.HeaderText = "Last Updated"
        Me.LastUpdated.Name = "LastUpdated"
        Me.LastUpdated.ReadOnly = True
        '
        'Sender
        '
        Me.Sender.DataPropertyName = "Sender"
        Me.Sender.HeaderText = "Sender"
        Me.Sender.Name = "Sender"
        Me.Sender.ReadOnly = True
        Me.Sender.Width = 120
        '
        'ClientRefDataGridViewTextBoxColumn
        '
        Me.ClientRefDataGridViewTextBoxColumn.DataPropertyName = "ClientRef"
        Me.ClientRefDataGridViewTextBoxColumn.HeaderText = "ClientRef"
        Me.ClientRefDataGridViewTextBoxColumn.Name = "ClientRefDataGridViewTextBoxColumn"
        Me.ClientRefDataGridViewTextBoxColumn.ReadOnly = True
        Me.ClientRefDataGridViewTextBoxColumn.Visible = False
        '
        'IDDataGridViewTextBoxColumn
        '
        Me.IDDataGridViewTextBoxColumn.DataPropertyName = "ID"
        Me.IDDataGridViewTextBoxColumn.HeaderText = "ID"
        Me.IDDataGridViewTextBoxColumn.Name = "IDDataGridViewTextBoxColumn"
        Me.IDDataGridViewTextBoxColumn.ReadOnly = True
        Me.IDDataGridViewTextBoxColumn.Visible = False
        '
        'ViewVexValuationInstructionList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlData)
        Me.Controls.Add(Me.dgv)
        Me.Name = "ViewVexValuationInstructionList"
        Me.Size = New System.Drawing.Size(909, 361)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        Me.mnuStripList.ResumeLayout(False)
        Me.pnlData.ResumeLayout(False)
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents dgv As System.Windows.Forms.DataGridView
    Friend WithEvents ds As crmDBA.VExDataSet
    Friend WithEvents XmlDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SentByUserDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatedByUserDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErrorMessageDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastUpdatedDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Private WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents mnuStripList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewXMLSentToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewErrorMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents pnlData As System.Windows.Forms.Panel
    Friend WithEvents btnCloseData As System.Windows.Forms.Button
    Friend WithEvents pnlDataCaption As System.Windows.Forms.Label
    Friend WithEvents rtxData As System.Windows.Forms.RichTextBox
    Friend WithEvents SentDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Client As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Advisor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaseReferenceDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatedDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents LastUpdated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Sender As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ClientRefDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents IDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
