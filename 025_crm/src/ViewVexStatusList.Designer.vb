<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewVexStatusList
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
        Dim DataGridViewCellStyle8 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.dgv = New System.Windows.Forms.DataGridView
        Me.bs = New System.Windows.Forms.BindingSource(Me.components)
        Me.ds = New crmDBA.VExDataSet
        Me.pnlData = New System.Windows.Forms.Panel
        Me.btnCloseData = New System.Windows.Forms.Button
        Me.pnlDataCaption = New System.Windows.Forms.Label
        Me.rtxData = New System.Windows.Forms.RichTextBox
        Me.mnuStripList = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ViewXMLReceivedToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ViewErrorMessageToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.ReceivedDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Comments = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Address = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Client = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Advisor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CaseReferenceDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CallbackIDDataGridViewTextBoxColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ErrorMessageLength = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.pnlData.SuspendLayout()
        Me.mnuStripList.SuspendLayout()
        Me.SuspendLayout()
        '
        'dgv
        '
        Me.dgv.AllowUserToAddRows = False
        Me.dgv.AllowUserToDeleteRows = False
        Me.dgv.AllowUserToResizeRows = False
        DataGridViewCellStyle8.BackColor = System.Drawing.Color.GhostWhite
        Me.dgv.AlternatingRowsDefaultCellStyle = DataGridViewCellStyle8
        Me.dgv.AutoGenerateColumns = False
        Me.dgv.BackgroundColor = System.Drawing.Color.Lavender
        Me.dgv.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.dgv.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ReceivedDataGridViewTextBoxColumn, Me.Comments, Me.Address, Me.Client, Me.Advisor, Me.CaseReferenceDataGridViewTextBoxColumn, Me.CallbackIDDataGridViewTextBoxColumn, Me.ErrorMessageLength})
        Me.dgv.DataSource = Me.bs
        Me.dgv.Dock = System.Windows.Forms.DockStyle.Fill
        Me.dgv.Location = New System.Drawing.Point(0, 0)
        Me.dgv.MultiSelect = False
        Me.dgv.Name = "dgv"
        Me.dgv.ReadOnly = True
        Me.dgv.RowHeadersVisible = False
        Me.dgv.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.dgv.Size = New System.Drawing.Size(1018, 444)
        Me.dgv.TabIndex = 5
        '
        'bs
        '
        Me.bs.DataMember = "VExCallback"
        Me.bs.DataSource = Me.ds
        '
        'ds
        '
        Me.ds.DataSetName = "VExDataSet"
        Me.ds.SchemaSerializationMode = System.Data.SchemaSerializationMode.IncludeSchema
        '
        'pnlData
        '
        Me.pnlData.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.pnlData.Controls.Add(Me.btnCloseData)
        Me.pnlData.Controls.Add(Me.pnlDataCaption)
        Me.pnlData.Controls.Add(Me.rtxData)
        Me.pnlData.Location = New System.Drawing.Point(66, 275)
        Me.pnlData.Name = "pnlData"
        Me.pnlData.Size = New System.Drawing.Size(258, 116)
        Me.pnlData.TabIndex = 7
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
        'mnuStripList
        '
        Me.mnuStripList.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ViewXMLReceivedToolStripMenuItem, Me.ViewErrorMessageToolStripMenuItem})
        Me.mnuStripList.Name = "mnuStripList"
        Me.mnuStripList.Size = New System.Drawing.Size(169, 48)
        '
        'ViewXMLReceivedToolStripMenuItem
        '
        Me.ViewXMLReceivedToolStripMenuItem.Name = "ViewXMLReceivedToolStripMenuItem"
        Me.ViewXMLReceivedToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ViewXMLReceivedToolStripMenuItem.Text = "View XML Received"
        '
        'ViewErrorMessageToolStripMenuItem
        '
        Me.ViewErrorMessageToolStripMenuItem.Name = "ViewErrorMessageToolStripMenuItem"
        Me.ViewErrorMessageToolStripMenuItem.Size = New System.Drawing.Size(168, 22)
        Me.ViewErrorMessageToolStripMenuItem.Text = "View Error Message"
        '
        'ReceivedDataGridViewTextBoxColumn
        '
        Me.ReceivedDataGridViewTextBoxColumn.DataPropertyName = "Received"
        Me.ReceivedDataGridViewTextBoxColumn.HeaderText = "Received"
        Me.ReceivedDataGridViewTextBoxColumn.Name = "ReceivedDataGridViewTextBoxColumn"
        Me.ReceivedDataGridViewTextBoxColumn.ReadOnly = True
        '
        'Comments
        '
        Me.Comments.DataPropertyName = "Comments"
        Me.Comments.HeaderText = "Status"
        Me.Comments.Name = "Comments"
        Me.Comments.ReadOnly = True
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
        Me.CaseReferenceDataGridViewTextBoxColumn.HeaderText = "Case Ref"
        Me.CaseReferenceDataGridViewTextBoxColumn.Name = "CaseReferenceDataGridViewTextBoxColumn"
        Me.CaseReferenceDataGridViewTextBoxColumn.ReadOnly = True
        '
        'CallbackIDDataGridViewTextBoxColumn
        '
        Me.CallbackIDDataGridViewTextBoxColumn.DataPropertyName = "CallbackID"
        Me.CallbackIDDataGridViewTextBoxColumn.HeaderText = "Callback ID"
        Me.CallbackIDDataGridViewTextBoxColumn.Name = "CallbackIDDataGridViewTextBoxColumn"
        Me.CallbackIDDataGridViewTextBoxColumn.ReadOnly = True
        '
        'ErrorMessageLength
        '
        Me.ErrorMessageLength.DataPropertyName = "ErrorMessageLength"
        Me.ErrorMessageLength.HeaderText = "ErrorMessageLength"
        Me.ErrorMessageLength.Name = "ErrorMessageLength"
        Me.ErrorMessageLength.ReadOnly = True
        Me.ErrorMessageLength.Visible = False
        '
        'ViewVexStatusList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.pnlData)
        Me.Controls.Add(Me.dgv)
        Me.Name = "ViewVexStatusList"
        Me.Size = New System.Drawing.Size(1018, 444)
        CType(Me.dgv, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.bs, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.ds, System.ComponentModel.ISupportInitialize).EndInit()
        Me.pnlData.ResumeLayout(False)
        Me.mnuStripList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Private WithEvents dgv As System.Windows.Forms.DataGridView
    Private WithEvents bs As System.Windows.Forms.BindingSource
    Friend WithEvents ds As crmDBA.VExDataSet
    Friend WithEvents pnlData As System.Windows.Forms.Panel
    Friend WithEvents btnCloseData As System.Windows.Forms.Button
    Friend WithEvents pnlDataCaption As System.Windows.Forms.Label
    Friend WithEvents rtxData As System.Windows.Forms.RichTextBox
    Friend WithEvents mnuStripList As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents ViewXMLReceivedToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ViewErrorMessageToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ReceivedDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Comments As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Address As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Client As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Advisor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CaseReferenceDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CallbackIDDataGridViewTextBoxColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ErrorMessageLength As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
