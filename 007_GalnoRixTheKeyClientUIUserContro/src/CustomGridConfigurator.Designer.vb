<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CustomGridConfigurator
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CustomGridConfigurator))
        Dim DataGridViewCellStyle1 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle2 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle3 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle4 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle5 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Dim DataGridViewCellStyle6 As System.Windows.Forms.DataGridViewCellStyle = New System.Windows.Forms.DataGridViewCellStyle
        Me.ConfigurationGroupBox = New System.Windows.Forms.GroupBox
        Me.IdValueLabel = New System.Windows.Forms.Label
        Me.NameValueLabel = New System.Windows.Forms.Label
        Me.NameLabel = New System.Windows.Forms.Label
        Me.IdLabel = New System.Windows.Forms.Label
        Me.AllControlsFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.ColumnSelectionPanel1 = New System.Windows.Forms.Panel
        Me.MoveDownButton = New System.Windows.Forms.Button
        Me.ButtonImagesImageList = New System.Windows.Forms.ImageList(Me.components)
        Me.MoveUpButton = New System.Windows.Forms.Button
        Me.RemoveAllButton = New System.Windows.Forms.Button
        Me.ButtonImagesImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.AddAllButton = New System.Windows.Forms.Button
        Me.RemoveSelectedButton = New System.Windows.Forms.Button
        Me.AddSelectedButton = New System.Windows.Forms.Button
        Me.SelectedColumnsListBox = New System.Windows.Forms.ListBox
        Me.AvailableColumnsListBox = New System.Windows.Forms.ListBox
        Me.SelectedColumnsLabel = New System.Windows.Forms.Label
        Me.AvailableColumnsLabel = New System.Windows.Forms.Label
        Me.ColumnSelectionPanel2 = New System.Windows.Forms.Panel
        Me.ColumnDetailsLabel = New System.Windows.Forms.Label
        Me.ColumnHeadingsAndFormatDataGridView = New System.Windows.Forms.DataGridView
        Me.ColumnName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.HeadingColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.TypeColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.FormatColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.AlignmentColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.WidthColumn = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SortedColumn = New System.Windows.Forms.DataGridViewComboBoxColumn
        Me.DisplayOrder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.SaveCancelButtonsPanel = New System.Windows.Forms.Panel
        Me.RestoreButton = New System.Windows.Forms.Button
        Me.SaveButton = New System.Windows.Forms.Button
        Me.CancelButton = New System.Windows.Forms.Button
        Me.ButtonToolTip = New System.Windows.Forms.ToolTip(Me.components)
        Me.ConfigurationGroupBox.SuspendLayout()
        Me.AllControlsFlowLayoutPanel.SuspendLayout()
        Me.ColumnSelectionPanel1.SuspendLayout()
        Me.ColumnSelectionPanel2.SuspendLayout()
        CType(Me.ColumnHeadingsAndFormatDataGridView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SaveCancelButtonsPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ConfigurationGroupBox
        '
        Me.ConfigurationGroupBox.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.ConfigurationGroupBox.Controls.Add(Me.IdValueLabel)
        Me.ConfigurationGroupBox.Controls.Add(Me.NameValueLabel)
        Me.ConfigurationGroupBox.Controls.Add(Me.NameLabel)
        Me.ConfigurationGroupBox.Controls.Add(Me.IdLabel)
        Me.ConfigurationGroupBox.Location = New System.Drawing.Point(12, 3)
        Me.ConfigurationGroupBox.Name = "ConfigurationGroupBox"
        Me.ConfigurationGroupBox.Size = New System.Drawing.Size(720, 42)
        Me.ConfigurationGroupBox.TabIndex = 0
        Me.ConfigurationGroupBox.TabStop = False
        Me.ConfigurationGroupBox.Text = "Configuration Details"
        '
        'IdValueLabel
        '
        Me.IdValueLabel.AutoSize = True
        Me.IdValueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdValueLabel.Location = New System.Drawing.Point(97, 20)
        Me.IdValueLabel.Name = "IdValueLabel"
        Me.IdValueLabel.Size = New System.Drawing.Size(13, 13)
        Me.IdValueLabel.TabIndex = 0
        Me.IdValueLabel.Text = "1"
        '
        'NameValueLabel
        '
        Me.NameValueLabel.AutoSize = True
        Me.NameValueLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameValueLabel.Location = New System.Drawing.Point(489, 20)
        Me.NameValueLabel.Name = "NameValueLabel"
        Me.NameValueLabel.Size = New System.Drawing.Size(99, 13)
        Me.NameValueLabel.TabIndex = 0
        Me.NameValueLabel.Text = "Client_ClientSearch"
        '
        'NameLabel
        '
        Me.NameLabel.AutoSize = True
        Me.NameLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.NameLabel.Location = New System.Drawing.Point(382, 20)
        Me.NameLabel.Name = "NameLabel"
        Me.NameLabel.Size = New System.Drawing.Size(101, 13)
        Me.NameLabel.TabIndex = 0
        Me.NameLabel.Text = "Configuration name:"
        '
        'IdLabel
        '
        Me.IdLabel.AutoSize = True
        Me.IdLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.IdLabel.Location = New System.Drawing.Point(8, 20)
        Me.IdLabel.Name = "IdLabel"
        Me.IdLabel.Size = New System.Drawing.Size(83, 13)
        Me.IdLabel.TabIndex = 0
        Me.IdLabel.Text = "Configuration id:"
        '
        'AllControlsFlowLayoutPanel
        '
        Me.AllControlsFlowLayoutPanel.Controls.Add(Me.ColumnSelectionPanel1)
        Me.AllControlsFlowLayoutPanel.Controls.Add(Me.ColumnSelectionPanel2)
        Me.AllControlsFlowLayoutPanel.Controls.Add(Me.SaveCancelButtonsPanel)
        Me.AllControlsFlowLayoutPanel.FlowDirection = System.Windows.Forms.FlowDirection.TopDown
        Me.AllControlsFlowLayoutPanel.Location = New System.Drawing.Point(12, 48)
        Me.AllControlsFlowLayoutPanel.Name = "AllControlsFlowLayoutPanel"
        Me.AllControlsFlowLayoutPanel.Size = New System.Drawing.Size(720, 563)
        Me.AllControlsFlowLayoutPanel.TabIndex = 1
        '
        'ColumnSelectionPanel1
        '
        Me.ColumnSelectionPanel1.Controls.Add(Me.MoveDownButton)
        Me.ColumnSelectionPanel1.Controls.Add(Me.MoveUpButton)
        Me.ColumnSelectionPanel1.Controls.Add(Me.RemoveAllButton)
        Me.ColumnSelectionPanel1.Controls.Add(Me.AddAllButton)
        Me.ColumnSelectionPanel1.Controls.Add(Me.RemoveSelectedButton)
        Me.ColumnSelectionPanel1.Controls.Add(Me.AddSelectedButton)
        Me.ColumnSelectionPanel1.Controls.Add(Me.SelectedColumnsListBox)
        Me.ColumnSelectionPanel1.Controls.Add(Me.AvailableColumnsListBox)
        Me.ColumnSelectionPanel1.Controls.Add(Me.SelectedColumnsLabel)
        Me.ColumnSelectionPanel1.Controls.Add(Me.AvailableColumnsLabel)
        Me.ColumnSelectionPanel1.Location = New System.Drawing.Point(3, 3)
        Me.ColumnSelectionPanel1.Name = "ColumnSelectionPanel1"
        Me.ColumnSelectionPanel1.Size = New System.Drawing.Size(717, 227)
        Me.ColumnSelectionPanel1.TabIndex = 0
        '
        'MoveDownButton
        '
        Me.MoveDownButton.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MoveDownButton.ImageKey = "Down.GIF"
        Me.MoveDownButton.ImageList = Me.ButtonImagesImageList
        Me.MoveDownButton.Location = New System.Drawing.Point(669, 118)
        Me.MoveDownButton.Name = "MoveDownButton"
        Me.MoveDownButton.Size = New System.Drawing.Size(40, 25)
        Me.MoveDownButton.TabIndex = 7
        Me.ButtonToolTip.SetToolTip(Me.MoveDownButton, "Move down")
        Me.MoveDownButton.UseVisualStyleBackColor = False
        '
        'ButtonImagesImageList
        '
        Me.ButtonImagesImageList.ImageStream = CType(resources.GetObject("ButtonImagesImageList.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ButtonImagesImageList.TransparentColor = System.Drawing.Color.Transparent
        Me.ButtonImagesImageList.Images.SetKeyName(0, "Down.GIF")
        Me.ButtonImagesImageList.Images.SetKeyName(1, "Left.GIF")
        Me.ButtonImagesImageList.Images.SetKeyName(2, "Right.GIF")
        Me.ButtonImagesImageList.Images.SetKeyName(3, "Up.gif")
        '
        'MoveUpButton
        '
        Me.MoveUpButton.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.MoveUpButton.ImageKey = "Up.gif"
        Me.MoveUpButton.ImageList = Me.ButtonImagesImageList
        Me.MoveUpButton.Location = New System.Drawing.Point(669, 89)
        Me.MoveUpButton.Name = "MoveUpButton"
        Me.MoveUpButton.Size = New System.Drawing.Size(40, 25)
        Me.MoveUpButton.TabIndex = 6
        Me.ButtonToolTip.SetToolTip(Me.MoveUpButton, "Move up")
        Me.MoveUpButton.UseVisualStyleBackColor = False
        '
        'RemoveAllButton
        '
        Me.RemoveAllButton.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.RemoveAllButton.ImageKey = "Left1.GIF"
        Me.RemoveAllButton.ImageList = Me.ButtonImagesImageList1
        Me.RemoveAllButton.Location = New System.Drawing.Point(337, 118)
        Me.RemoveAllButton.Name = "RemoveAllButton"
        Me.RemoveAllButton.Size = New System.Drawing.Size(40, 25)
        Me.RemoveAllButton.TabIndex = 4
        Me.ButtonToolTip.SetToolTip(Me.RemoveAllButton, "Remove all")
        Me.RemoveAllButton.UseVisualStyleBackColor = False
        '
        'ButtonImagesImageList1
        '
        Me.ButtonImagesImageList1.ImageStream = CType(resources.GetObject("ButtonImagesImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ButtonImagesImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ButtonImagesImageList1.Images.SetKeyName(0, "Right1.GIF")
        Me.ButtonImagesImageList1.Images.SetKeyName(1, "Left1.GIF")
        '
        'AddAllButton
        '
        Me.AddAllButton.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AddAllButton.ImageKey = "Right1.GIF"
        Me.AddAllButton.ImageList = Me.ButtonImagesImageList1
        Me.AddAllButton.Location = New System.Drawing.Point(291, 118)
        Me.AddAllButton.Name = "AddAllButton"
        Me.AddAllButton.Size = New System.Drawing.Size(40, 25)
        Me.AddAllButton.TabIndex = 3
        Me.ButtonToolTip.SetToolTip(Me.AddAllButton, "Add all")
        Me.AddAllButton.UseVisualStyleBackColor = False
        '
        'RemoveSelectedButton
        '
        Me.RemoveSelectedButton.AutoSize = True
        Me.RemoveSelectedButton.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.RemoveSelectedButton.ImageKey = "Left.GIF"
        Me.RemoveSelectedButton.ImageList = Me.ButtonImagesImageList
        Me.RemoveSelectedButton.Location = New System.Drawing.Point(337, 89)
        Me.RemoveSelectedButton.Name = "RemoveSelectedButton"
        Me.RemoveSelectedButton.Size = New System.Drawing.Size(40, 25)
        Me.RemoveSelectedButton.TabIndex = 2
        Me.ButtonToolTip.SetToolTip(Me.RemoveSelectedButton, "Remove selected")
        Me.RemoveSelectedButton.UseVisualStyleBackColor = False
        '
        'AddSelectedButton
        '
        Me.AddSelectedButton.AutoSize = True
        Me.AddSelectedButton.BackColor = System.Drawing.SystemColors.ActiveCaptionText
        Me.AddSelectedButton.ImageKey = "Right.GIF"
        Me.AddSelectedButton.ImageList = Me.ButtonImagesImageList
        Me.AddSelectedButton.Location = New System.Drawing.Point(291, 89)
        Me.AddSelectedButton.Name = "AddSelectedButton"
        Me.AddSelectedButton.Size = New System.Drawing.Size(40, 25)
        Me.AddSelectedButton.TabIndex = 1
        Me.ButtonToolTip.SetToolTip(Me.AddSelectedButton, "Add selected")
        Me.AddSelectedButton.UseVisualStyleBackColor = False
        '
        'SelectedColumnsListBox
        '
        Me.SelectedColumnsListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedColumnsListBox.FormattingEnabled = True
        Me.SelectedColumnsListBox.Items.AddRange(New Object() {"<columnname5> Heading5", "<columnname6> Heading6", "<columnname7> Heading7", "<columnname8> Heading8"})
        Me.SelectedColumnsListBox.Location = New System.Drawing.Point(382, 20)
        Me.SelectedColumnsListBox.Name = "SelectedColumnsListBox"
        Me.SelectedColumnsListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.SelectedColumnsListBox.Size = New System.Drawing.Size(281, 199)
        Me.SelectedColumnsListBox.TabIndex = 5
        Me.ButtonToolTip.SetToolTip(Me.SelectedColumnsListBox, "Selected columns (Heading <column name>)")
        '
        'AvailableColumnsListBox
        '
        Me.AvailableColumnsListBox.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvailableColumnsListBox.FormattingEnabled = True
        Me.AvailableColumnsListBox.Items.AddRange(New Object() {"<columnname1> Heading1", "<columnname2> Heading2", "<columnname3> Heading3", "<columnname4> Heading4"})
        Me.AvailableColumnsListBox.Location = New System.Drawing.Point(5, 20)
        Me.AvailableColumnsListBox.Name = "AvailableColumnsListBox"
        Me.AvailableColumnsListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.AvailableColumnsListBox.Size = New System.Drawing.Size(281, 199)
        Me.AvailableColumnsListBox.TabIndex = 0
        Me.ButtonToolTip.SetToolTip(Me.AvailableColumnsListBox, "Available columns (Heading <column name>)")
        '
        'SelectedColumnsLabel
        '
        Me.SelectedColumnsLabel.AutoSize = True
        Me.SelectedColumnsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.SelectedColumnsLabel.Location = New System.Drawing.Point(379, 6)
        Me.SelectedColumnsLabel.Name = "SelectedColumnsLabel"
        Me.SelectedColumnsLabel.Size = New System.Drawing.Size(218, 13)
        Me.SelectedColumnsLabel.TabIndex = 4
        Me.SelectedColumnsLabel.Text = "Selected columns (Heading <column name>)"
        '
        'AvailableColumnsLabel
        '
        Me.AvailableColumnsLabel.AutoSize = True
        Me.AvailableColumnsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.AvailableColumnsLabel.Location = New System.Drawing.Point(3, 6)
        Me.AvailableColumnsLabel.Name = "AvailableColumnsLabel"
        Me.AvailableColumnsLabel.Size = New System.Drawing.Size(219, 13)
        Me.AvailableColumnsLabel.TabIndex = 5
        Me.AvailableColumnsLabel.Text = "Available columns (Heading <column name>)"
        '
        'ColumnSelectionPanel2
        '
        Me.ColumnSelectionPanel2.Controls.Add(Me.ColumnDetailsLabel)
        Me.ColumnSelectionPanel2.Controls.Add(Me.ColumnHeadingsAndFormatDataGridView)
        Me.ColumnSelectionPanel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.ColumnSelectionPanel2.Location = New System.Drawing.Point(3, 236)
        Me.ColumnSelectionPanel2.Name = "ColumnSelectionPanel2"
        Me.ColumnSelectionPanel2.Size = New System.Drawing.Size(717, 281)
        Me.ColumnSelectionPanel2.TabIndex = 1
        '
        'ColumnDetailsLabel
        '
        Me.ColumnDetailsLabel.AutoSize = True
        Me.ColumnDetailsLabel.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Regular, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.ColumnDetailsLabel.Location = New System.Drawing.Point(3, -1)
        Me.ColumnDetailsLabel.Name = "ColumnDetailsLabel"
        Me.ColumnDetailsLabel.Size = New System.Drawing.Size(119, 13)
        Me.ColumnDetailsLabel.TabIndex = 1
        Me.ColumnDetailsLabel.Text = "Selected column details"
        '
        'ColumnHeadingsAndFormatDataGridView
        '
        Me.ColumnHeadingsAndFormatDataGridView.AllowUserToAddRows = False
        Me.ColumnHeadingsAndFormatDataGridView.AllowUserToDeleteRows = False
        Me.ColumnHeadingsAndFormatDataGridView.AutoSizeColumnsMode = System.Windows.Forms.DataGridViewAutoSizeColumnsMode.Fill
        Me.ColumnHeadingsAndFormatDataGridView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ColumnHeadingsAndFormatDataGridView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ColumnName, Me.HeadingColumn, Me.TypeColumn, Me.FormatColumn, Me.AlignmentColumn, Me.WidthColumn, Me.SortedColumn, Me.DisplayOrder})
        Me.ColumnHeadingsAndFormatDataGridView.EditMode = System.Windows.Forms.DataGridViewEditMode.EditOnEnter
        Me.ColumnHeadingsAndFormatDataGridView.Location = New System.Drawing.Point(6, 17)
        Me.ColumnHeadingsAndFormatDataGridView.MultiSelect = False
        Me.ColumnHeadingsAndFormatDataGridView.Name = "ColumnHeadingsAndFormatDataGridView"
        Me.ColumnHeadingsAndFormatDataGridView.Size = New System.Drawing.Size(706, 256)
        Me.ColumnHeadingsAndFormatDataGridView.TabIndex = 0
        '
        'ColumnName
        '
        Me.ColumnName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ColumnName.DataPropertyName = "ColumnName"
        Me.ColumnName.HeaderText = "Column Name"
        Me.ColumnName.Name = "ColumnName"
        Me.ColumnName.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.ColumnName.Visible = False
        Me.ColumnName.Width = 10
        '
        'HeadingColumn
        '
        Me.HeadingColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.HeadingColumn.DataPropertyName = "Heading"
        DataGridViewCellStyle1.BackColor = System.Drawing.Color.White
        Me.HeadingColumn.DefaultCellStyle = DataGridViewCellStyle1
        Me.HeadingColumn.HeaderText = "Heading"
        Me.HeadingColumn.MaxInputLength = 100
        Me.HeadingColumn.Name = "HeadingColumn"
        Me.HeadingColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.HeadingColumn.ToolTipText = "Click to edit column heading"
        Me.HeadingColumn.Width = 245
        '
        'TypeColumn
        '
        Me.TypeColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.TypeColumn.DataPropertyName = "Type"
        DataGridViewCellStyle2.BackColor = System.Drawing.Color.White
        Me.TypeColumn.DefaultCellStyle = DataGridViewCellStyle2
        Me.TypeColumn.DisplayStyle = System.Windows.Forms.DataGridViewComboBoxDisplayStyle.Nothing
        Me.TypeColumn.HeaderText = "Type"
        Me.TypeColumn.Name = "TypeColumn"
        Me.TypeColumn.ReadOnly = True
        Me.TypeColumn.ToolTipText = "Column type"
        Me.TypeColumn.Width = 75
        '
        'FormatColumn
        '
        Me.FormatColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.FormatColumn.DataPropertyName = "Format"
        DataGridViewCellStyle3.BackColor = System.Drawing.Color.White
        Me.FormatColumn.DefaultCellStyle = DataGridViewCellStyle3
        Me.FormatColumn.HeaderText = "Format"
        Me.FormatColumn.Name = "FormatColumn"
        Me.FormatColumn.ToolTipText = "Choose column format"
        Me.FormatColumn.Width = 95
        '
        'AlignmentColumn
        '
        Me.AlignmentColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AlignmentColumn.DataPropertyName = "Alignment"
        DataGridViewCellStyle4.BackColor = System.Drawing.Color.White
        Me.AlignmentColumn.DefaultCellStyle = DataGridViewCellStyle4
        Me.AlignmentColumn.HeaderText = "Alignment"
        Me.AlignmentColumn.Name = "AlignmentColumn"
        Me.AlignmentColumn.ToolTipText = "Choose column alignment"
        Me.AlignmentColumn.Width = 75
        '
        'WidthColumn
        '
        Me.WidthColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.WidthColumn.DataPropertyName = "Width"
        DataGridViewCellStyle5.BackColor = System.Drawing.Color.White
        Me.WidthColumn.DefaultCellStyle = DataGridViewCellStyle5
        Me.WidthColumn.HeaderText = "Width"
        Me.WidthColumn.MaxInputLength = 3
        Me.WidthColumn.Name = "WidthColumn"
        Me.WidthColumn.SortMode = System.Windows.Forms.DataGridViewColumnSortMode.NotSortable
        Me.WidthColumn.ToolTipText = "Click to edit column width"
        Me.WidthColumn.Width = 50
        '
        'SortedColumn
        '
        Me.SortedColumn.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.SortedColumn.DataPropertyName = "Sorted"
        DataGridViewCellStyle6.BackColor = System.Drawing.Color.White
        Me.SortedColumn.DefaultCellStyle = DataGridViewCellStyle6
        Me.SortedColumn.HeaderText = "Sorting"
        Me.SortedColumn.Name = "SortedColumn"
        Me.SortedColumn.Resizable = System.Windows.Forms.DataGridViewTriState.[True]
        Me.SortedColumn.ToolTipText = "Choose column sorting"
        '
        'DisplayOrder
        '
        Me.DisplayOrder.DataPropertyName = "DisplayOrder"
        Me.DisplayOrder.HeaderText = "Display Order"
        Me.DisplayOrder.Name = "DisplayOrder"
        Me.DisplayOrder.Visible = False
        '
        'SaveCancelButtonsPanel
        '
        Me.SaveCancelButtonsPanel.Controls.Add(Me.RestoreButton)
        Me.SaveCancelButtonsPanel.Controls.Add(Me.SaveButton)
        Me.SaveCancelButtonsPanel.Controls.Add(Me.CancelButton)
        Me.SaveCancelButtonsPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.SaveCancelButtonsPanel.Location = New System.Drawing.Point(3, 523)
        Me.SaveCancelButtonsPanel.Name = "SaveCancelButtonsPanel"
        Me.SaveCancelButtonsPanel.Size = New System.Drawing.Size(717, 36)
        Me.SaveCancelButtonsPanel.TabIndex = 2
        '
        'RestoreButton
        '
        Me.RestoreButton.AutoSize = True
        Me.RestoreButton.Location = New System.Drawing.Point(8, 4)
        Me.RestoreButton.Name = "RestoreButton"
        Me.RestoreButton.Size = New System.Drawing.Size(153, 25)
        Me.RestoreButton.TabIndex = 0
        Me.RestoreButton.Text = "Restore default configuration"
        Me.RestoreButton.UseVisualStyleBackColor = True
        '
        'SaveButton
        '
        Me.SaveButton.Location = New System.Drawing.Point(277, 5)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(75, 23)
        Me.SaveButton.TabIndex = 1
        Me.SaveButton.Text = "Save"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'CancelButton
        '
        Me.CancelButton.Location = New System.Drawing.Point(360, 5)
        Me.CancelButton.Name = "CancelButton"
        Me.CancelButton.Size = New System.Drawing.Size(75, 23)
        Me.CancelButton.TabIndex = 2
        Me.CancelButton.Text = "Cancel"
        Me.CancelButton.UseVisualStyleBackColor = True
        '
        'CustomGridConfigurator
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.SystemColors.Control
        Me.ClientSize = New System.Drawing.Size(742, 614)
        Me.Controls.Add(Me.AllControlsFlowLayoutPanel)
        Me.Controls.Add(Me.ConfigurationGroupBox)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedToolWindow
        Me.MaximizeBox = False
        Me.Name = "CustomGridConfigurator"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Grid Configuration"
        Me.ConfigurationGroupBox.ResumeLayout(False)
        Me.ConfigurationGroupBox.PerformLayout()
        Me.AllControlsFlowLayoutPanel.ResumeLayout(False)
        Me.ColumnSelectionPanel1.ResumeLayout(False)
        Me.ColumnSelectionPanel1.PerformLayout()
        Me.ColumnSelectionPanel2.ResumeLayout(False)
        Me.ColumnSelectionPanel2.PerformLayout()
        CType(Me.ColumnHeadingsAndFormatDataGridView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.SaveCancelButtonsPanel.ResumeLayout(False)
        Me.SaveCancelButtonsPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ConfigurationGroupBox As System.Windows.Forms.GroupBox
    Friend WithEvents IdValueLabel As System.Windows.Forms.Label
    Friend WithEvents NameValueLabel As System.Windows.Forms.Label
    Friend WithEvents NameLabel As System.Windows.Forms.Label
    Friend WithEvents IdLabel As System.Windows.Forms.Label
    Friend WithEvents AllControlsFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel
    Friend WithEvents ColumnSelectionPanel1 As System.Windows.Forms.Panel
    Friend WithEvents MoveDownButton As System.Windows.Forms.Button
    Friend WithEvents MoveUpButton As System.Windows.Forms.Button
    Friend WithEvents RemoveAllButton As System.Windows.Forms.Button
    Friend WithEvents AddAllButton As System.Windows.Forms.Button
    Friend WithEvents RemoveSelectedButton As System.Windows.Forms.Button
    Friend WithEvents AddSelectedButton As System.Windows.Forms.Button
    Friend WithEvents SelectedColumnsListBox As System.Windows.Forms.ListBox
    Friend WithEvents AvailableColumnsListBox As System.Windows.Forms.ListBox
    Friend WithEvents SelectedColumnsLabel As System.Windows.Forms.Label
    Friend WithEvents AvailableColumnsLabel As System.Windows.Forms.Label
    Friend WithEvents ColumnSelectionPanel2 As System.Windows.Forms.Panel
    Friend WithEvents ColumnHeadingsAndFormatDataGridView As System.Windows.Forms.DataGridView
    Friend WithEvents SaveCancelButtonsPanel As System.Windows.Forms.Panel
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents CancelButton As System.Windows.Forms.Button
    Friend WithEvents ColumnDetailsLabel As System.Windows.Forms.Label
    Friend WithEvents ButtonImagesImageList As System.Windows.Forms.ImageList
    Friend WithEvents ButtonImagesImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ButtonToolTip As System.Windows.Forms.ToolTip
    Friend WithEvents RestoreButton As System.Windows.Forms.Button
    Friend WithEvents ColumnName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents HeadingColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents TypeColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents FormatColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents AlignmentColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents WidthColumn As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents SortedColumn As System.Windows.Forms.DataGridViewComboBoxColumn
    Friend WithEvents DisplayOrder As System.Windows.Forms.DataGridViewTextBoxColumn

End Class
