<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SystemAuditData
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
        Me.Label1 = New System.Windows.Forms.Label
        Me.AuditGridView = New System.Windows.Forms.DataGridView
        Me.Close = New System.Windows.Forms.Button
        Me.Label2 = New System.Windows.Forms.Label
        Me.AmountOfRecords = New System.Windows.Forms.ComboBox
        Me.Search = New System.Windows.Forms.Button
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.DateEnding = New crm.DateLookup
        Me.Amending_User = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.ItemChanged = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Field = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OriginalValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NewValue = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.RecordState = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.CreatedDateTime = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.AuditGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(316, 25)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(90, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Period of records:"
        '
        'AuditGridView
        '
        Me.AuditGridView.AllowUserToAddRows = False
        Me.AuditGridView.AllowUserToDeleteRows = False
        Me.AuditGridView.AllowUserToResizeRows = False
        Me.AuditGridView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AuditGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AuditGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.Amending_User, Me.Type, Me.ItemChanged, Me.Field, Me.OriginalValue, Me.NewValue, Me.RecordState, Me.CreatedDateTime})
        Me.AuditGridView.Location = New System.Drawing.Point(12, 12)
        Me.AuditGridView.MultiSelect = False
        Me.AuditGridView.Name = "AuditGridView"
        Me.AuditGridView.ReadOnly = True
        Me.AuditGridView.RowHeadersVisible = False
        Me.AuditGridView.Size = New System.Drawing.Size(848, 417)
        Me.AuditGridView.TabIndex = 0
        '
        'Close
        '
        Me.Close.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Close.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Close.Location = New System.Drawing.Point(788, 543)
        Me.Close.Name = "Close"
        Me.Close.Size = New System.Drawing.Size(75, 23)
        Me.Close.TabIndex = 2
        Me.Close.Text = "Close"
        Me.Close.UseVisualStyleBackColor = True
        '
        'Label2
        '
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 25)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(92, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Date records end:"
        '
        'AmountOfRecords
        '
        Me.AmountOfRecords.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AmountOfRecords.FormattingEnabled = True
        Me.AmountOfRecords.Items.AddRange(New Object() {"3 months", "6 months", "9 months"})
        Me.AmountOfRecords.Location = New System.Drawing.Point(412, 25)
        Me.AmountOfRecords.Name = "AmountOfRecords"
        Me.AmountOfRecords.Size = New System.Drawing.Size(94, 21)
        Me.AmountOfRecords.TabIndex = 1
        '
        'Search
        '
        Me.Search.Location = New System.Drawing.Point(15, 55)
        Me.Search.Name = "Search"
        Me.Search.Size = New System.Drawing.Size(75, 23)
        Me.Search.TabIndex = 2
        Me.Search.Text = "Search"
        Me.Search.UseVisualStyleBackColor = True
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.Label1)
        Me.GroupBox1.Controls.Add(Me.DateEnding)
        Me.GroupBox1.Controls.Add(Me.Label2)
        Me.GroupBox1.Controls.Add(Me.Search)
        Me.GroupBox1.Controls.Add(Me.AmountOfRecords)
        Me.GroupBox1.Location = New System.Drawing.Point(12, 435)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(848, 92)
        Me.GroupBox1.TabIndex = 1
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Filter Criteria"
        '
        'DateEnding
        '
        Me.DateEnding.BackColor = System.Drawing.Color.Transparent
        Me.DateEnding.DateString = ""
        Me.DateEnding.DisplayTime = False
        Me.DateEnding.DontAllowFutureDates = False
        Me.DateEnding.FutureDate = False
        Me.DateEnding.Location = New System.Drawing.Point(110, 25)
        Me.DateEnding.Name = "DateEnding"
        Me.DateEnding.NotMoreThan12MonthsAgo = False
        Me.DateEnding.Size = New System.Drawing.Size(200, 24)
        Me.DateEnding.TabIndex = 0
        '
        'Amending_User
        '
        Me.Amending_User.DataPropertyName = "Amending_User"
        Me.Amending_User.HeaderText = "Amended By"
        Me.Amending_User.Name = "Amending_User"
        Me.Amending_User.ReadOnly = True
        '
        'Type
        '
        Me.Type.DataPropertyName = "Type"
        Me.Type.HeaderText = "Type"
        Me.Type.Name = "Type"
        Me.Type.ReadOnly = True
        '
        'ItemChanged
        '
        Me.ItemChanged.DataPropertyName = "ItemChanged"
        Me.ItemChanged.HeaderText = "Item Changed"
        Me.ItemChanged.Name = "ItemChanged"
        Me.ItemChanged.ReadOnly = True
        '
        'Field
        '
        Me.Field.DataPropertyName = "Field"
        Me.Field.HeaderText = "Field"
        Me.Field.Name = "Field"
        Me.Field.ReadOnly = True
        '
        'OriginalValue
        '
        Me.OriginalValue.DataPropertyName = "OriginalValue"
        Me.OriginalValue.HeaderText = "Original Value"
        Me.OriginalValue.Name = "OriginalValue"
        Me.OriginalValue.ReadOnly = True
        '
        'NewValue
        '
        Me.NewValue.DataPropertyName = "NewValue"
        Me.NewValue.HeaderText = "New Value"
        Me.NewValue.Name = "NewValue"
        Me.NewValue.ReadOnly = True
        '
        'RecordState
        '
        Me.RecordState.DataPropertyName = "RecordState"
        Me.RecordState.HeaderText = "State"
        Me.RecordState.Name = "RecordState"
        Me.RecordState.ReadOnly = True
        '
        'CreatedDateTime
        '
        Me.CreatedDateTime.DataPropertyName = "CreatedDateTime"
        Me.CreatedDateTime.HeaderText = "Date"
        Me.CreatedDateTime.Name = "CreatedDateTime"
        Me.CreatedDateTime.ReadOnly = True
        '
        'SystemAuditData
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Close
        Me.ClientSize = New System.Drawing.Size(875, 578)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.Close)
        Me.Controls.Add(Me.AuditGridView)
        Me.MinimizeBox = False
        Me.Name = "SystemAuditData"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "System Audit Data"
        CType(Me.AuditGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AuditGridView As System.Windows.Forms.DataGridView
    Friend WithEvents Close As System.Windows.Forms.Button
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents AmountOfRecords As System.Windows.Forms.ComboBox
    Friend WithEvents Search As System.Windows.Forms.Button
    Friend WithEvents DateEnding As crm.DateLookup
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents Amending_User As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ItemChanged As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Field As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OriginalValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewValue As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents RecordState As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents CreatedDateTime As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
