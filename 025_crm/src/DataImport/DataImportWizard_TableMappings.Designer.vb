Namespace DataImport
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportWizard_TableMappings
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
		Me.Preview = New System.Windows.Forms.Button()
		Me.TableMappingsView = New System.Windows.Forms.DataGridView()
		Me.TableMappingsView_UseTableMapping = New System.Windows.Forms.DataGridViewCheckBoxColumn()
		Me.TableMappingsView_SourceTable = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TableMappingsView_DestinationTable = New System.Windows.Forms.DataGridViewTextBoxColumn()
		Me.TableMappingsView_Mapping = New System.Windows.Forms.DataGridViewButtonColumn()
		Me.SelectAll = New System.Windows.Forms.Button()
		Me.UnSelectAll = New System.Windows.Forms.Button()
		Me.DestinationTableNames = New System.Windows.Forms.ComboBox()
		CType(Me.TableMappingsView, System.ComponentModel.ISupportInitialize).BeginInit()
		Me.SuspendLayout()
		'
		'Preview
		'
		Me.Preview.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.Preview.Location = New System.Drawing.Point(409, 235)
		Me.Preview.Name = "Preview"
		Me.Preview.Size = New System.Drawing.Size(96, 23)
		Me.Preview.TabIndex = 27
		Me.Preview.Text = "Preview"
		Me.Preview.UseVisualStyleBackColor = True
		'
		'TableMappingsView
		'
		Me.TableMappingsView.AllowUserToAddRows = False
		Me.TableMappingsView.AllowUserToDeleteRows = False
		Me.TableMappingsView.AllowUserToResizeColumns = False
		Me.TableMappingsView.AllowUserToResizeRows = False
		Me.TableMappingsView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
					Or System.Windows.Forms.AnchorStyles.Left) _
					Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
		Me.TableMappingsView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
		Me.TableMappingsView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
		Me.TableMappingsView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.TableMappingsView_UseTableMapping, Me.TableMappingsView_SourceTable, Me.TableMappingsView_DestinationTable, Me.TableMappingsView_Mapping})
		Me.TableMappingsView.Location = New System.Drawing.Point(3, 3)
		Me.TableMappingsView.MultiSelect = False
		Me.TableMappingsView.Name = "TableMappingsView"
		Me.TableMappingsView.RowHeadersVisible = False
		Me.TableMappingsView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
		Me.TableMappingsView.Size = New System.Drawing.Size(502, 227)
		Me.TableMappingsView.TabIndex = 24
		'
		'TableMappingsView_UseTableMapping
		'
		Me.TableMappingsView_UseTableMapping.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
		Me.TableMappingsView_UseTableMapping.DataPropertyName = "UseTableMapping"
		Me.TableMappingsView_UseTableMapping.FillWeight = 10.0!
		Me.TableMappingsView_UseTableMapping.Frozen = True
		Me.TableMappingsView_UseTableMapping.HeaderText = ""
		Me.TableMappingsView_UseTableMapping.MinimumWidth = 25
		Me.TableMappingsView_UseTableMapping.Name = "TableMappingsView_UseTableMapping"
		Me.TableMappingsView_UseTableMapping.ReadOnly = True
		Me.TableMappingsView_UseTableMapping.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.TableMappingsView_UseTableMapping.Width = 25
		'
		'TableMappingsView_SourceTable
		'
		Me.TableMappingsView_SourceTable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.TableMappingsView_SourceTable.DataPropertyName = "SourceTableName"
		Me.TableMappingsView_SourceTable.FillWeight = 60.0!
		Me.TableMappingsView_SourceTable.HeaderText = "Source"
		Me.TableMappingsView_SourceTable.Name = "TableMappingsView_SourceTable"
		Me.TableMappingsView_SourceTable.ReadOnly = True
		Me.TableMappingsView_SourceTable.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.TableMappingsView_SourceTable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'TableMappingsView_DestinationTable
		'
		Me.TableMappingsView_DestinationTable.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
		Me.TableMappingsView_DestinationTable.DataPropertyName = "DestinationVirtualTableName"
		Me.TableMappingsView_DestinationTable.FillWeight = 40.0!
		Me.TableMappingsView_DestinationTable.HeaderText = "Destination"
		Me.TableMappingsView_DestinationTable.Name = "TableMappingsView_DestinationTable"
		Me.TableMappingsView_DestinationTable.ReadOnly = True
		Me.TableMappingsView_DestinationTable.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.TableMappingsView_DestinationTable.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
		'
		'TableMappingsView_Mapping
		'
		Me.TableMappingsView_Mapping.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
		Me.TableMappingsView_Mapping.FillWeight = 20.0!
		Me.TableMappingsView_Mapping.HeaderText = "Mapping"
		Me.TableMappingsView_Mapping.MinimumWidth = 80
		Me.TableMappingsView_Mapping.Name = "TableMappingsView_Mapping"
		Me.TableMappingsView_Mapping.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
		Me.TableMappingsView_Mapping.Text = "Edit"
		Me.TableMappingsView_Mapping.UseColumnTextForButtonValue = True
		Me.TableMappingsView_Mapping.Width = 80
		'
		'SelectAll
		'
		Me.SelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.SelectAll.Location = New System.Drawing.Point(3, 235)
		Me.SelectAll.Name = "SelectAll"
		Me.SelectAll.Size = New System.Drawing.Size(100, 23)
		Me.SelectAll.TabIndex = 28
		Me.SelectAll.Text = "Select All"
		Me.SelectAll.UseVisualStyleBackColor = True
		'
		'UnSelectAll
		'
		Me.UnSelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
		Me.UnSelectAll.Location = New System.Drawing.Point(109, 235)
		Me.UnSelectAll.Name = "UnSelectAll"
		Me.UnSelectAll.RightToLeft = System.Windows.Forms.RightToLeft.Yes
		Me.UnSelectAll.Size = New System.Drawing.Size(100, 23)
		Me.UnSelectAll.TabIndex = 29
		Me.UnSelectAll.Text = "Deselect All"
		Me.UnSelectAll.UseVisualStyleBackColor = True
		'
		'DestinationTableNames
		'
		Me.DestinationTableNames.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
		Me.DestinationTableNames.FormattingEnabled = True
		Me.DestinationTableNames.Location = New System.Drawing.Point(374, 34)
		Me.DestinationTableNames.Name = "DestinationTableNames"
		Me.DestinationTableNames.Size = New System.Drawing.Size(121, 21)
		Me.DestinationTableNames.Sorted = True
		Me.DestinationTableNames.TabIndex = 35
		Me.DestinationTableNames.Visible = False
		'
		'DataImportWizard_TableMappings
		'
		Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
		Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
		Me.Controls.Add(Me.DestinationTableNames)
		Me.Controls.Add(Me.UnSelectAll)
		Me.Controls.Add(Me.SelectAll)
		Me.Controls.Add(Me.Preview)
		Me.Controls.Add(Me.TableMappingsView)
		Me.Name = "DataImportWizard_TableMappings"
		Me.Size = New System.Drawing.Size(508, 261)
		CType(Me.TableMappingsView, System.ComponentModel.ISupportInitialize).EndInit()
		Me.ResumeLayout(False)

	End Sub
	Friend WithEvents Preview As System.Windows.Forms.Button
	Friend WithEvents TableMappingsView As System.Windows.Forms.DataGridView
	Friend WithEvents SelectAll As System.Windows.Forms.Button
	Friend WithEvents UnSelectAll As System.Windows.Forms.Button
	Private WithEvents DestinationTableNames As System.Windows.Forms.ComboBox
    Friend WithEvents TableMappingsView_UseTableMapping As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents TableMappingsView_SourceTable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableMappingsView_DestinationTable As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TableMappingsView_Mapping As System.Windows.Forms.DataGridViewButtonColumn
End Class
End Namespace
