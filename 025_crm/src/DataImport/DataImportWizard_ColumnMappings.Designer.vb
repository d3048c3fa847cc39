Namespace DataImport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportWizard_ColumnMappings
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
    Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
    Dim Label2 As System.Windows.Forms.Label
    Dim Label1 As System.Windows.Forms.Label
    Me.Label3 = New System.Windows.Forms.Label
    Me.Label4 = New System.Windows.Forms.Label
    Me.ColumnMappingsView = New System.Windows.Forms.DataGridView
    Me.ColumnMappingsView_SourceColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.ColumnMappingsView_DestinationColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.ColumnMappingsView_DestinationColumnType = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.ColumnMappingsView_DestinationColumnNullable = New System.Windows.Forms.DataGridViewCheckBoxColumn
    Me.ColumnMappingsView_DestinationColumnSize = New System.Windows.Forms.DataGridViewTextBoxColumn
    Me.Cancel = New System.Windows.Forms.Button
    Me.Ok = New System.Windows.Forms.Button
    Me.Label5 = New System.Windows.Forms.Label
    Me.SourceColumnAttributes = New System.Windows.Forms.Label
    Me.DestinationColumnNames = New System.Windows.Forms.ComboBox
    Me.SearchDestinationColumnNames = New System.Windows.Forms.ListBox
    Label2 = New System.Windows.Forms.Label
    Label1 = New System.Windows.Forms.Label
    CType(Me.ColumnMappingsView, System.ComponentModel.ISupportInitialize).BeginInit()
    Me.SuspendLayout()
    '
    'Label2
    '
    Label2.AutoSize = True
    Label2.Location = New System.Drawing.Point(12, 31)
    Label2.Name = "Label2"
    Label2.Size = New System.Drawing.Size(63, 13)
    Label2.TabIndex = 19
    Label2.Text = "Destination:"
    '
    'Label1
    '
    Label1.AutoSize = True
    Label1.Location = New System.Drawing.Point(12, 9)
    Label1.Name = "Label1"
    Label1.Size = New System.Drawing.Size(44, 13)
    Label1.TabIndex = 18
    Label1.Text = "Source:"
    '
    'Label3
    '
    Me.Label3.AutoSize = True
    Me.Label3.Location = New System.Drawing.Point(145, 31)
    Me.Label3.Name = "Label3"
    Me.Label3.Size = New System.Drawing.Size(39, 13)
    Me.Label3.TabIndex = 21
    Me.Label3.Text = "Label3"
    '
    'Label4
    '
    Me.Label4.AutoSize = True
    Me.Label4.Location = New System.Drawing.Point(145, 9)
    Me.Label4.Name = "Label4"
    Me.Label4.Size = New System.Drawing.Size(39, 13)
    Me.Label4.TabIndex = 20
    Me.Label4.Text = "Label4"
    '
    'ColumnMappingsView
    '
    Me.ColumnMappingsView.AllowUserToAddRows = False
    Me.ColumnMappingsView.AllowUserToDeleteRows = False
    Me.ColumnMappingsView.AllowUserToResizeColumns = False
    Me.ColumnMappingsView.AllowUserToResizeRows = False
    Me.ColumnMappingsView.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                Or System.Windows.Forms.AnchorStyles.Left) _
                Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
    Me.ColumnMappingsView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
    Me.ColumnMappingsView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
    Me.ColumnMappingsView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnMappingsView_SourceColumnName, Me.ColumnMappingsView_DestinationColumnName, Me.ColumnMappingsView_DestinationColumnType, Me.ColumnMappingsView_DestinationColumnNullable, Me.ColumnMappingsView_DestinationColumnSize})
    Me.ColumnMappingsView.Location = New System.Drawing.Point(12, 59)
    Me.ColumnMappingsView.MultiSelect = False
    Me.ColumnMappingsView.Name = "ColumnMappingsView"
    Me.ColumnMappingsView.RowHeadersVisible = False
    Me.ColumnMappingsView.Size = New System.Drawing.Size(768, 432)
    Me.ColumnMappingsView.TabIndex = 17
    '
    'ColumnMappingsView_SourceColumnName
    '
    Me.ColumnMappingsView_SourceColumnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.ColumnMappingsView_SourceColumnName.DataPropertyName = "SourceColumnName"
    Me.ColumnMappingsView_SourceColumnName.FillWeight = 90.0!
    Me.ColumnMappingsView_SourceColumnName.HeaderText = "Source"
    Me.ColumnMappingsView_SourceColumnName.Name = "ColumnMappingsView_SourceColumnName"
    Me.ColumnMappingsView_SourceColumnName.ReadOnly = True
    Me.ColumnMappingsView_SourceColumnName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.ColumnMappingsView_SourceColumnName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'ColumnMappingsView_DestinationColumnName
    '
    Me.ColumnMappingsView_DestinationColumnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
    Me.ColumnMappingsView_DestinationColumnName.DataPropertyName = "DestinationVirtualColumnName"
    DataGridViewCellStyle1.NullValue = "<ignore>"
    Me.ColumnMappingsView_DestinationColumnName.DefaultCellStyle = DataGridViewCellStyle1
    Me.ColumnMappingsView_DestinationColumnName.FillWeight = 90.0!
    Me.ColumnMappingsView_DestinationColumnName.HeaderText = "Destination"
    Me.ColumnMappingsView_DestinationColumnName.Name = "ColumnMappingsView_DestinationColumnName"
    Me.ColumnMappingsView_DestinationColumnName.ReadOnly = True
    Me.ColumnMappingsView_DestinationColumnName.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.ColumnMappingsView_DestinationColumnName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    '
    'ColumnMappingsView_DestinationColumnType
    '
    Me.ColumnMappingsView_DestinationColumnType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ColumnMappingsView_DestinationColumnType.DataPropertyName = "DestinationDataType"
    Me.ColumnMappingsView_DestinationColumnType.HeaderText = "Type"
    Me.ColumnMappingsView_DestinationColumnType.MinimumWidth = 90
    Me.ColumnMappingsView_DestinationColumnType.Name = "ColumnMappingsView_DestinationColumnType"
    Me.ColumnMappingsView_DestinationColumnType.ReadOnly = True
    Me.ColumnMappingsView_DestinationColumnType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.ColumnMappingsView_DestinationColumnType.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.ColumnMappingsView_DestinationColumnType.Width = 90
    '
    'ColumnMappingsView_DestinationColumnNullable
    '
    Me.ColumnMappingsView_DestinationColumnNullable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ColumnMappingsView_DestinationColumnNullable.DataPropertyName = "DestinationNullableAsObject"
    Me.ColumnMappingsView_DestinationColumnNullable.HeaderText = "Nullable"
    Me.ColumnMappingsView_DestinationColumnNullable.MinimumWidth = 50
    Me.ColumnMappingsView_DestinationColumnNullable.Name = "ColumnMappingsView_DestinationColumnNullable"
    Me.ColumnMappingsView_DestinationColumnNullable.ReadOnly = True
    Me.ColumnMappingsView_DestinationColumnNullable.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.ColumnMappingsView_DestinationColumnNullable.Width = 50
    '
    'ColumnMappingsView_DestinationColumnSize
    '
    Me.ColumnMappingsView_DestinationColumnSize.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
    Me.ColumnMappingsView_DestinationColumnSize.DataPropertyName = "DestinationMaxLengthAsObject"
    Me.ColumnMappingsView_DestinationColumnSize.HeaderText = "Size"
    Me.ColumnMappingsView_DestinationColumnSize.MinimumWidth = 80
    Me.ColumnMappingsView_DestinationColumnSize.Name = "ColumnMappingsView_DestinationColumnSize"
    Me.ColumnMappingsView_DestinationColumnSize.ReadOnly = True
    Me.ColumnMappingsView_DestinationColumnSize.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
    Me.ColumnMappingsView_DestinationColumnSize.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
    Me.ColumnMappingsView_DestinationColumnSize.Width = 80
    '
    'Cancel
    '
    Me.Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
    Me.Cancel.Location = New System.Drawing.Point(705, 531)
    Me.Cancel.Name = "Cancel"
    Me.Cancel.Size = New System.Drawing.Size(75, 23)
    Me.Cancel.TabIndex = 23
    Me.Cancel.Text = "Cancel"
    Me.Cancel.UseVisualStyleBackColor = True
    '
    'Ok
    '
    Me.Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
    Me.Ok.DialogResult = System.Windows.Forms.DialogResult.OK
    Me.Ok.Location = New System.Drawing.Point(624, 531)
    Me.Ok.Name = "OK"
    Me.Ok.Size = New System.Drawing.Size(75, 23)
    Me.Ok.TabIndex = 22
    Me.Ok.Text = "OK"
    Me.Ok.UseVisualStyleBackColor = True
    '
    'Label5
    '
    Me.Label5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.Label5.AutoSize = True
    Me.Label5.Location = New System.Drawing.Point(9, 507)
    Me.Label5.Name = "Label5"
    Me.Label5.Size = New System.Drawing.Size(82, 13)
    Me.Label5.TabIndex = 32
    Me.Label5.Text = "Source Column:"
    '
    'SourceColumnAttributes
    '
    Me.SourceColumnAttributes.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
    Me.SourceColumnAttributes.AutoSize = True
    Me.SourceColumnAttributes.Location = New System.Drawing.Point(116, 507)
    Me.SourceColumnAttributes.Name = "SourceColumnAttributes"
    Me.SourceColumnAttributes.Size = New System.Drawing.Size(120, 13)
    Me.SourceColumnAttributes.TabIndex = 33
    Me.SourceColumnAttributes.Text = "SourceColumnAttributes"
    '
    'DestinationColumnNames
    '
    Me.DestinationColumnNames.FormattingEnabled = True
    Me.DestinationColumnNames.Location = New System.Drawing.Point(473, 9)
    Me.DestinationColumnNames.Name = "DestinationColumnNames"
    Me.DestinationColumnNames.Size = New System.Drawing.Size(121, 21)
    Me.DestinationColumnNames.Sorted = True
    Me.DestinationColumnNames.TabIndex = 34
    Me.DestinationColumnNames.Visible = False
    '
    'SearchDestinationColumnNames
    '
    Me.SearchDestinationColumnNames.FormattingEnabled = True
    Me.SearchDestinationColumnNames.IntegralHeight = False
    Me.SearchDestinationColumnNames.Location = New System.Drawing.Point(473, 31)
    Me.SearchDestinationColumnNames.Margin = New System.Windows.Forms.Padding(2)
    Me.SearchDestinationColumnNames.Name = "SearchDestinationColumnNames"
    Me.SearchDestinationColumnNames.Size = New System.Drawing.Size(120, 106)
    Me.SearchDestinationColumnNames.TabIndex = 35
    Me.SearchDestinationColumnNames.Visible = False
    '
    'DataImportWizard_ColumnMappings
    '
    Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
    Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
    Me.CancelButton = Me.Cancel
    Me.ClientSize = New System.Drawing.Size(792, 566)
    Me.Controls.Add(Me.SearchDestinationColumnNames)
    Me.Controls.Add(Me.DestinationColumnNames)
    Me.Controls.Add(Me.ColumnMappingsView)
    Me.Controls.Add(Me.SourceColumnAttributes)
    Me.Controls.Add(Me.Label5)
    Me.Controls.Add(Me.Cancel)
    Me.Controls.Add(Me.Ok)
    Me.Controls.Add(Me.Label3)
    Me.Controls.Add(Me.Label4)
    Me.Controls.Add(Label2)
    Me.Controls.Add(Label1)
    Me.MinimizeBox = False
    Me.MinimumSize = New System.Drawing.Size(614, 466)
    Me.Name = "DataImportWizard_ColumnMappings"
    Me.ShowInTaskbar = False
    Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
    Me.Text = "Column Mappings"
    CType(Me.ColumnMappingsView, System.ComponentModel.ISupportInitialize).EndInit()
    Me.ResumeLayout(False)
    Me.PerformLayout()

  End Sub
  Private WithEvents Label3 As System.Windows.Forms.Label
  Private WithEvents Label4 As System.Windows.Forms.Label
  Private WithEvents ColumnMappingsView As System.Windows.Forms.DataGridView
  Private WithEvents Cancel As System.Windows.Forms.Button
  Private WithEvents Ok As System.Windows.Forms.Button
  Friend WithEvents Label5 As System.Windows.Forms.Label
  Friend WithEvents SourceColumnAttributes As System.Windows.Forms.Label
  Private WithEvents DestinationColumnNames As System.Windows.Forms.ComboBox
  Friend WithEvents ColumnMappingsView_SourceColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ColumnMappingsView_DestinationColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ColumnMappingsView_DestinationColumnType As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents ColumnMappingsView_DestinationColumnNullable As System.Windows.Forms.DataGridViewCheckBoxColumn
  Friend WithEvents ColumnMappingsView_DestinationColumnSize As System.Windows.Forms.DataGridViewTextBoxColumn
  Friend WithEvents SearchDestinationColumnNames As System.Windows.Forms.ListBox
End Class
End Namespace
