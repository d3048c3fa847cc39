<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportControl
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
        Dim NameLabel As System.Windows.Forms.Label
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportControl))
        Me.ButtonSortAdd = New System.Windows.Forms.Button
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.SortOrderComboBox = New System.Windows.Forms.ComboBox
        Me.GroupBoxReportFields = New System.Windows.Forms.GroupBox
        Me.ButtonSearch = New System.Windows.Forms.Button
        Me.ButtonFieldInfo = New System.Windows.Forms.Button
        Me.Button4 = New System.Windows.Forms.Button
        Me.AvaliableFieldsListBox = New System.Windows.Forms.ListBox
        Me.AvaliableFieldsMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.AddToSelectedFieldsListToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.Search = New System.Windows.Forms.ToolStripMenuItem
        Me.DisplayFieldInfoToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.AvaliableFieldsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox4 = New System.Windows.Forms.GroupBox
        Me.ComboBoxAdvancedFiltersValues = New System.Windows.Forms.ComboBox
        Me.ComboBoxAdvancedfilters = New System.Windows.Forms.ComboBox
        Me.ListBoxFilters = New System.Windows.Forms.ListBox
        Me.ReportBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.Label1 = New System.Windows.Forms.Label
        Me.DateTimePicker2 = New System.Windows.Forms.DateTimePicker
        Me.DateTimePicker1 = New System.Windows.Forms.DateTimePicker
        Me.ComboBoxTop30 = New System.Windows.Forms.ComboBox
        Me.NameLabel3 = New System.Windows.Forms.Label
        Me.ButtonFilterAdd = New System.Windows.Forms.Button
        Me.ComboBoxOperator = New System.Windows.Forms.ComboBox
        Me.ComboBoxlogicaloperator = New System.Windows.Forms.ComboBox
        Me.Buttonfilterremove = New System.Windows.Forms.Button
        Me.SortTypesListBox = New System.Windows.Forms.ListBox
        Me.SortTypesBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBoxSortBy = New System.Windows.Forms.GroupBox
        Me.NameLabel2 = New System.Windows.Forms.Label
        Me.SortOrderRemove = New System.Windows.Forms.Button
        Me._ContextMenu = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.MenuItemShowall = New System.Windows.Forms.ToolStripMenuItem
        Me.DeselectAllMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.SortSelectFieldsAsc = New System.Windows.Forms.Button
        Me.SortSelectedFieldsDesc = New System.Windows.Forms.Button
        Me.Button5 = New System.Windows.Forms.Button
        Me.SelectedFieldsListBox = New System.Windows.Forms.ListBox
        Me.SelectedFieldsBindingSource = New System.Windows.Forms.BindingSource(Me.components)
        Me.GroupBox3 = New System.Windows.Forms.GroupBox
        Me.CheckBoxSaveAsMarketingReport = New System.Windows.Forms.CheckBox
        Me.ButtonSql = New System.Windows.Forms.Button
        Me.NameTextBox = New System.Windows.Forms.TextBox
        Me.ButtonSave = New System.Windows.Forms.Button
        Me.ButtonRun = New System.Windows.Forms.Button
        NameLabel = New System.Windows.Forms.Label
        Me.GroupBoxReportFields.SuspendLayout()
        Me.AvaliableFieldsMenu.SuspendLayout()
        CType(Me.AvaliableFieldsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox4.SuspendLayout()
        CType(Me.ReportBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.SortTypesBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBoxSortBy.SuspendLayout()
        Me._ContextMenu.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        CType(Me.SelectedFieldsBindingSource, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.GroupBox3.SuspendLayout()
        Me.SuspendLayout()
        '
        'NameLabel
        '
        NameLabel.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        NameLabel.AutoSize = True
        NameLabel.Location = New System.Drawing.Point(6, 23)
        NameLabel.Name = "NameLabel"
        NameLabel.Size = New System.Drawing.Size(38, 13)
        NameLabel.TabIndex = 9
        NameLabel.Text = "Name:"
        '
        'ButtonSortAdd
        '
        Me.ButtonSortAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSortAdd.Enabled = False
        Me.ButtonSortAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSortAdd.ImageIndex = 0
        Me.ButtonSortAdd.ImageList = Me.ImageList1
        Me.ButtonSortAdd.Location = New System.Drawing.Point(653, 12)
        Me.ButtonSortAdd.Name = "ButtonSortAdd"
        Me.ButtonSortAdd.Size = New System.Drawing.Size(59, 26)
        Me.ButtonSortAdd.TabIndex = 10
        Me.ButtonSortAdd.Text = "Add "
        Me.ButtonSortAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonSortAdd.UseVisualStyleBackColor = True
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "add_16.png")
        Me.ImageList1.Images.SetKeyName(1, "del_16.png")
        Me.ImageList1.Images.SetKeyName(2, "go_16.png")
        Me.ImageList1.Images.SetKeyName(3, "save_16.png")
        Me.ImageList1.Images.SetKeyName(4, "play_16.png")
        Me.ImageList1.Images.SetKeyName(5, "ref_16.png")
        Me.ImageList1.Images.SetKeyName(6, "up_16.gif")
        Me.ImageList1.Images.SetKeyName(7, "down_16.gif")
        '
        'SortOrderComboBox
        '
        Me.SortOrderComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.SortOrderComboBox.FormattingEnabled = True
        Me.SortOrderComboBox.Location = New System.Drawing.Point(6, 19)
        Me.SortOrderComboBox.Name = "SortOrderComboBox"
        Me.SortOrderComboBox.Size = New System.Drawing.Size(121, 21)
        Me.SortOrderComboBox.TabIndex = 9
        '
        'GroupBoxReportFields
        '
        Me.GroupBoxReportFields.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxReportFields.Controls.Add(Me.ButtonSearch)
        Me.GroupBoxReportFields.Controls.Add(Me.ButtonFieldInfo)
        Me.GroupBoxReportFields.Controls.Add(Me.Button4)
        Me.GroupBoxReportFields.Controls.Add(Me.AvaliableFieldsListBox)
        Me.GroupBoxReportFields.Location = New System.Drawing.Point(3, 0)
        Me.GroupBoxReportFields.Name = "GroupBoxReportFields"
        Me.GroupBoxReportFields.RightToLeft = System.Windows.Forms.RightToLeft.No
        Me.GroupBoxReportFields.Size = New System.Drawing.Size(268, 731)
        Me.GroupBoxReportFields.TabIndex = 0
        Me.GroupBoxReportFields.TabStop = False
        Me.GroupBoxReportFields.Text = "Available Fields"
        '
        'ButtonSearch
        '
        Me.ButtonSearch.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSearch.Location = New System.Drawing.Point(69, 699)
        Me.ButtonSearch.Name = "ButtonSearch"
        Me.ButtonSearch.Size = New System.Drawing.Size(57, 26)
        Me.ButtonSearch.TabIndex = 13
        Me.ButtonSearch.Text = "Search "
        Me.ButtonSearch.UseVisualStyleBackColor = True
        '
        'ButtonFieldInfo
        '
        Me.ButtonFieldInfo.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonFieldInfo.Location = New System.Drawing.Point(147, 699)
        Me.ButtonFieldInfo.Name = "ButtonFieldInfo"
        Me.ButtonFieldInfo.Size = New System.Drawing.Size(115, 26)
        Me.ButtonFieldInfo.TabIndex = 12
        Me.ButtonFieldInfo.Text = "Display Field Info "
        Me.ButtonFieldInfo.UseVisualStyleBackColor = True
        '
        'Button4
        '
        Me.Button4.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button4.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button4.ImageIndex = 0
        Me.Button4.ImageList = Me.ImageList1
        Me.Button4.Location = New System.Drawing.Point(3, 699)
        Me.Button4.Name = "Button4"
        Me.Button4.Size = New System.Drawing.Size(57, 26)
        Me.Button4.TabIndex = 11
        Me.Button4.Text = "Add "
        Me.Button4.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button4.UseVisualStyleBackColor = True
        '
        'AvaliableFieldsListBox
        '
        Me.AvaliableFieldsListBox.AllowDrop = True
        Me.AvaliableFieldsListBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AvaliableFieldsListBox.ContextMenuStrip = Me.AvaliableFieldsMenu
        Me.AvaliableFieldsListBox.DataSource = Me.AvaliableFieldsBindingSource
        Me.AvaliableFieldsListBox.DisplayMember = "Name"
        Me.AvaliableFieldsListBox.Location = New System.Drawing.Point(3, 16)
        Me.AvaliableFieldsListBox.Name = "AvaliableFieldsListBox"
        Me.AvaliableFieldsListBox.SelectionMode = System.Windows.Forms.SelectionMode.MultiExtended
        Me.AvaliableFieldsListBox.Size = New System.Drawing.Size(259, 680)
        Me.AvaliableFieldsListBox.TabIndex = 2
        Me.AvaliableFieldsListBox.ValueMember = "Name"
        '
        'AvaliableFieldsMenu
        '
        Me.AvaliableFieldsMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.AddToSelectedFieldsListToolStripMenuItem, Me.Search, Me.DisplayFieldInfoToolStripMenuItem})
        Me.AvaliableFieldsMenu.Name = "AvaliableFieldsMenu"
        Me.AvaliableFieldsMenu.Size = New System.Drawing.Size(177, 70)
        '
        'AddToSelectedFieldsListToolStripMenuItem
        '
        Me.AddToSelectedFieldsListToolStripMenuItem.Name = "AddToSelectedFieldsListToolStripMenuItem"
        Me.AddToSelectedFieldsListToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.AddToSelectedFieldsListToolStripMenuItem.Text = "Add to Output Fields "
        '
        'Search
        '
        Me.Search.Name = "Search"
        Me.Search.Size = New System.Drawing.Size(176, 22)
        Me.Search.Text = "Search"
        '
        'DisplayFieldInfoToolStripMenuItem
        '
        Me.DisplayFieldInfoToolStripMenuItem.Name = "DisplayFieldInfoToolStripMenuItem"
        Me.DisplayFieldInfoToolStripMenuItem.Size = New System.Drawing.Size(176, 22)
        Me.DisplayFieldInfoToolStripMenuItem.Text = "Display Field Info"
        '
        'AvaliableFieldsBindingSource
        '
        Me.AvaliableFieldsBindingSource.AllowNew = False
        Me.AvaliableFieldsBindingSource.DataSource = GetType(KeyReporting.Field)
        '
        'GroupBox4
        '
        Me.GroupBox4.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox4.Controls.Add(Me.ComboBoxAdvancedFiltersValues)
        Me.GroupBox4.Controls.Add(Me.ComboBoxAdvancedfilters)
        Me.GroupBox4.Controls.Add(Me.ListBoxFilters)
        Me.GroupBox4.Controls.Add(Me.Label1)
        Me.GroupBox4.Controls.Add(Me.DateTimePicker2)
        Me.GroupBox4.Controls.Add(Me.DateTimePicker1)
        Me.GroupBox4.Controls.Add(Me.ComboBoxTop30)
        Me.GroupBox4.Controls.Add(Me.NameLabel3)
        Me.GroupBox4.Controls.Add(Me.ButtonFilterAdd)
        Me.GroupBox4.Controls.Add(Me.ComboBoxOperator)
        Me.GroupBox4.Controls.Add(Me.ComboBoxlogicaloperator)
        Me.GroupBox4.Controls.Add(Me.Buttonfilterremove)
        Me.GroupBox4.Location = New System.Drawing.Point(277, 576)
        Me.GroupBox4.Name = "GroupBox4"
        Me.GroupBox4.Size = New System.Drawing.Size(720, 261)
        Me.GroupBox4.TabIndex = 8
        Me.GroupBox4.TabStop = False
        Me.GroupBox4.Text = "Filters  "
        '
        'ComboBoxAdvancedFiltersValues
        '
        Me.ComboBoxAdvancedFiltersValues.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAdvancedFiltersValues.FormattingEnabled = True
        Me.ComboBoxAdvancedFiltersValues.Location = New System.Drawing.Point(6, 48)
        Me.ComboBoxAdvancedFiltersValues.Name = "ComboBoxAdvancedFiltersValues"
        Me.ComboBoxAdvancedFiltersValues.Size = New System.Drawing.Size(75, 21)
        Me.ComboBoxAdvancedFiltersValues.TabIndex = 14
        Me.ComboBoxAdvancedFiltersValues.Visible = False
        '
        'ComboBoxAdvancedfilters
        '
        Me.ComboBoxAdvancedfilters.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxAdvancedfilters.FormattingEnabled = True
        Me.ComboBoxAdvancedfilters.Location = New System.Drawing.Point(136, 49)
        Me.ComboBoxAdvancedfilters.Name = "ComboBoxAdvancedfilters"
        Me.ComboBoxAdvancedfilters.Size = New System.Drawing.Size(90, 21)
        Me.ComboBoxAdvancedfilters.TabIndex = 13
        Me.ComboBoxAdvancedfilters.Visible = False
        '
        'ListBoxFilters
        '
        Me.ListBoxFilters.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ListBoxFilters.DataSource = Me.ReportBindingSource
        Me.ListBoxFilters.DisplayMember = "Filters"
        Me.ListBoxFilters.Location = New System.Drawing.Point(6, 75)
        Me.ListBoxFilters.Name = "ListBoxFilters"
        Me.ListBoxFilters.Size = New System.Drawing.Size(709, 147)
        Me.ListBoxFilters.TabIndex = 12
        '
        'ReportBindingSource
        '
        Me.ReportBindingSource.DataSource = GetType(KeyReporting.Report)
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(133, 52)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(28, 13)
        Me.Label1.TabIndex = 12
        Me.Label1.Text = "and "
        Me.Label1.Visible = False
        '
        'DateTimePicker2
        '
        Me.DateTimePicker2.Location = New System.Drawing.Point(161, 48)
        Me.DateTimePicker2.Name = "DateTimePicker2"
        Me.DateTimePicker2.Size = New System.Drawing.Size(120, 20)
        Me.DateTimePicker2.TabIndex = 11
        Me.DateTimePicker2.Visible = False
        '
        'DateTimePicker1
        '
        Me.DateTimePicker1.Location = New System.Drawing.Point(6, 48)
        Me.DateTimePicker1.Name = "DateTimePicker1"
        Me.DateTimePicker1.Size = New System.Drawing.Size(124, 20)
        Me.DateTimePicker1.TabIndex = 10
        Me.DateTimePicker1.Visible = False
        '
        'ComboBoxTop30
        '
        Me.ComboBoxTop30.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxTop30.FormattingEnabled = True
        Me.ComboBoxTop30.Location = New System.Drawing.Point(6, 48)
        Me.ComboBoxTop30.Name = "ComboBoxTop30"
        Me.ComboBoxTop30.Size = New System.Drawing.Size(570, 21)
        Me.ComboBoxTop30.TabIndex = 9
        '
        'NameLabel3
        '
        Me.NameLabel3.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameLabel3.Location = New System.Drawing.Point(84, 21)
        Me.NameLabel3.Name = "NameLabel3"
        Me.NameLabel3.Size = New System.Drawing.Size(455, 19)
        Me.NameLabel3.TabIndex = 8
        Me.NameLabel3.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'ButtonFilterAdd
        '
        Me.ButtonFilterAdd.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonFilterAdd.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonFilterAdd.ImageIndex = 0
        Me.ButtonFilterAdd.ImageList = Me.ImageList1
        Me.ButtonFilterAdd.Location = New System.Drawing.Point(654, 45)
        Me.ButtonFilterAdd.Name = "ButtonFilterAdd"
        Me.ButtonFilterAdd.Size = New System.Drawing.Size(59, 26)
        Me.ButtonFilterAdd.TabIndex = 7
        Me.ButtonFilterAdd.Text = "Add"
        Me.ButtonFilterAdd.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonFilterAdd.UseVisualStyleBackColor = True
        '
        'ComboBoxOperator
        '
        Me.ComboBoxOperator.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComboBoxOperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxOperator.FormattingEnabled = True
        Me.ComboBoxOperator.Location = New System.Drawing.Point(549, 21)
        Me.ComboBoxOperator.Name = "ComboBoxOperator"
        Me.ComboBoxOperator.Size = New System.Drawing.Size(151, 21)
        Me.ComboBoxOperator.TabIndex = 5
        '
        'ComboBoxlogicaloperator
        '
        Me.ComboBoxlogicaloperator.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ComboBoxlogicaloperator.FormattingEnabled = True
        Me.ComboBoxlogicaloperator.Location = New System.Drawing.Point(6, 20)
        Me.ComboBoxlogicaloperator.Name = "ComboBoxlogicaloperator"
        Me.ComboBoxlogicaloperator.Size = New System.Drawing.Size(59, 21)
        Me.ComboBoxlogicaloperator.TabIndex = 2
        '
        'Buttonfilterremove
        '
        Me.Buttonfilterremove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Buttonfilterremove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Buttonfilterremove.ImageIndex = 1
        Me.Buttonfilterremove.ImageList = Me.ImageList1
        Me.Buttonfilterremove.Location = New System.Drawing.Point(7, 229)
        Me.Buttonfilterremove.Name = "Buttonfilterremove"
        Me.Buttonfilterremove.Size = New System.Drawing.Size(75, 26)
        Me.Buttonfilterremove.TabIndex = 1
        Me.Buttonfilterremove.Text = "Remove"
        Me.Buttonfilterremove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Buttonfilterremove.UseVisualStyleBackColor = True
        '
        'SortTypesListBox
        '
        Me.SortTypesListBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SortTypesListBox.DataSource = Me.SortTypesBindingSource
        Me.SortTypesListBox.DisplayMember = "DisplayString"
        Me.SortTypesListBox.Location = New System.Drawing.Point(6, 46)
        Me.SortTypesListBox.Name = "SortTypesListBox"
        Me.SortTypesListBox.Size = New System.Drawing.Size(707, 56)
        Me.SortTypesListBox.TabIndex = 8
        '
        'SortTypesBindingSource
        '
        Me.SortTypesBindingSource.DataMember = "SortTypes"
        Me.SortTypesBindingSource.DataSource = Me.ReportBindingSource
        '
        'GroupBoxSortBy
        '
        Me.GroupBoxSortBy.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBoxSortBy.Controls.Add(Me.NameLabel2)
        Me.GroupBoxSortBy.Controls.Add(Me.SortOrderRemove)
        Me.GroupBoxSortBy.Controls.Add(Me.ButtonSortAdd)
        Me.GroupBoxSortBy.Controls.Add(Me.SortTypesListBox)
        Me.GroupBoxSortBy.Controls.Add(Me.SortOrderComboBox)
        Me.GroupBoxSortBy.Location = New System.Drawing.Point(277, 438)
        Me.GroupBoxSortBy.Name = "GroupBoxSortBy"
        Me.GroupBoxSortBy.Size = New System.Drawing.Size(718, 138)
        Me.GroupBoxSortBy.TabIndex = 9
        Me.GroupBoxSortBy.TabStop = False
        Me.GroupBoxSortBy.Text = "Sort Order"
        '
        'NameLabel2
        '
        Me.NameLabel2.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameLabel2.Location = New System.Drawing.Point(133, 19)
        Me.NameLabel2.Name = "NameLabel2"
        Me.NameLabel2.Size = New System.Drawing.Size(514, 19)
        Me.NameLabel2.TabIndex = 11
        Me.NameLabel2.TextAlign = System.Drawing.ContentAlignment.MiddleCenter
        '
        'SortOrderRemove
        '
        Me.SortOrderRemove.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SortOrderRemove.Enabled = False
        Me.SortOrderRemove.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.SortOrderRemove.ImageIndex = 1
        Me.SortOrderRemove.ImageList = Me.ImageList1
        Me.SortOrderRemove.Location = New System.Drawing.Point(6, 109)
        Me.SortOrderRemove.Name = "SortOrderRemove"
        Me.SortOrderRemove.Size = New System.Drawing.Size(75, 26)
        Me.SortOrderRemove.TabIndex = 9
        Me.SortOrderRemove.Text = "Remove"
        Me.SortOrderRemove.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.SortOrderRemove.UseVisualStyleBackColor = True
        '
        '_ContextMenu
        '
        Me._ContextMenu.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.MenuItemShowall, Me.DeselectAllMenuItem})
        Me._ContextMenu.Name = "ContextMenu"
        Me._ContextMenu.Size = New System.Drawing.Size(160, 48)
        '
        'MenuItemShowall
        '
        Me.MenuItemShowall.Name = "MenuItemShowall"
        Me.MenuItemShowall.Size = New System.Drawing.Size(159, 22)
        Me.MenuItemShowall.Text = "Select All Fields"
        '
        'DeselectAllMenuItem
        '
        Me.DeselectAllMenuItem.Name = "DeselectAllMenuItem"
        Me.DeselectAllMenuItem.Size = New System.Drawing.Size(159, 22)
        Me.DeselectAllMenuItem.Text = "Deselect All Fields"
        '
        'GroupBox1
        '
        Me.GroupBox1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.GroupBox1.Controls.Add(Me.SortSelectFieldsAsc)
        Me.GroupBox1.Controls.Add(Me.SortSelectedFieldsDesc)
        Me.GroupBox1.Controls.Add(Me.Button5)
        Me.GroupBox1.Controls.Add(Me.SelectedFieldsListBox)
        Me.GroupBox1.Location = New System.Drawing.Point(277, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(718, 438)
        Me.GroupBox1.TabIndex = 10
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Output Fields"
        '
        'SortSelectFieldsAsc
        '
        Me.SortSelectFieldsAsc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SortSelectFieldsAsc.ImageIndex = 6
        Me.SortSelectFieldsAsc.ImageList = Me.ImageList1
        Me.SortSelectFieldsAsc.Location = New System.Drawing.Point(656, 406)
        Me.SortSelectFieldsAsc.Name = "SortSelectFieldsAsc"
        Me.SortSelectFieldsAsc.Size = New System.Drawing.Size(28, 26)
        Me.SortSelectFieldsAsc.TabIndex = 12
        Me.SortSelectFieldsAsc.UseVisualStyleBackColor = True
        '
        'SortSelectedFieldsDesc
        '
        Me.SortSelectedFieldsDesc.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SortSelectedFieldsDesc.ImageIndex = 7
        Me.SortSelectedFieldsDesc.ImageList = Me.ImageList1
        Me.SortSelectedFieldsDesc.Location = New System.Drawing.Point(684, 406)
        Me.SortSelectedFieldsDesc.Name = "SortSelectedFieldsDesc"
        Me.SortSelectedFieldsDesc.Size = New System.Drawing.Size(28, 26)
        Me.SortSelectedFieldsDesc.TabIndex = 11
        Me.SortSelectedFieldsDesc.UseVisualStyleBackColor = True
        '
        'Button5
        '
        Me.Button5.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Button5.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.Button5.ImageIndex = 1
        Me.Button5.ImageList = Me.ImageList1
        Me.Button5.Location = New System.Drawing.Point(6, 406)
        Me.Button5.Name = "Button5"
        Me.Button5.Size = New System.Drawing.Size(75, 26)
        Me.Button5.TabIndex = 10
        Me.Button5.Text = "Remove"
        Me.Button5.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.Button5.UseVisualStyleBackColor = True
        '
        'SelectedFieldsListBox
        '
        Me.SelectedFieldsListBox.AllowDrop = True
        Me.SelectedFieldsListBox.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SelectedFieldsListBox.ColumnWidth = 230
        Me.SelectedFieldsListBox.ContextMenuStrip = Me._ContextMenu
        Me.SelectedFieldsListBox.DataSource = Me.SelectedFieldsBindingSource
        Me.SelectedFieldsListBox.DisplayMember = "Name"
        Me.SelectedFieldsListBox.Location = New System.Drawing.Point(6, 16)
        Me.SelectedFieldsListBox.MultiColumn = True
        Me.SelectedFieldsListBox.Name = "SelectedFieldsListBox"
        Me.SelectedFieldsListBox.Size = New System.Drawing.Size(706, 368)
        Me.SelectedFieldsListBox.TabIndex = 3
        Me.SelectedFieldsListBox.ValueMember = "Name"
        '
        'SelectedFieldsBindingSource
        '
        Me.SelectedFieldsBindingSource.DataSource = GetType(KeyReporting.Field)
        '
        'GroupBox3
        '
        Me.GroupBox3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.GroupBox3.Controls.Add(Me.CheckBoxSaveAsMarketingReport)
        Me.GroupBox3.Controls.Add(Me.ButtonSql)
        Me.GroupBox3.Controls.Add(NameLabel)
        Me.GroupBox3.Controls.Add(Me.NameTextBox)
        Me.GroupBox3.Controls.Add(Me.ButtonSave)
        Me.GroupBox3.Controls.Add(Me.ButtonRun)
        Me.GroupBox3.Location = New System.Drawing.Point(3, 731)
        Me.GroupBox3.Name = "GroupBox3"
        Me.GroupBox3.Size = New System.Drawing.Size(268, 106)
        Me.GroupBox3.TabIndex = 11
        Me.GroupBox3.TabStop = False
        Me.GroupBox3.Text = "Report"
        '
        'CheckBoxSaveAsMarketingReport
        '
        Me.CheckBoxSaveAsMarketingReport.AutoSize = True
        Me.CheckBoxSaveAsMarketingReport.Location = New System.Drawing.Point(97, 22)
        Me.CheckBoxSaveAsMarketingReport.Name = "CheckBoxSaveAsMarketingReport"
        Me.CheckBoxSaveAsMarketingReport.Size = New System.Drawing.Size(150, 17)
        Me.CheckBoxSaveAsMarketingReport.TabIndex = 12
        Me.CheckBoxSaveAsMarketingReport.Text = "Save as Marketing Report"
        Me.CheckBoxSaveAsMarketingReport.UseVisualStyleBackColor = True
        '
        'ButtonSql
        '
        Me.ButtonSql.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonSql.Enabled = False
        Me.ButtonSql.Location = New System.Drawing.Point(190, 74)
        Me.ButtonSql.Name = "ButtonSql"
        Me.ButtonSql.Size = New System.Drawing.Size(72, 26)
        Me.ButtonSql.TabIndex = 11
        Me.ButtonSql.Text = "View Sql"
        Me.ButtonSql.UseVisualStyleBackColor = True
        '
        'NameTextBox
        '
        Me.NameTextBox.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NameTextBox.Location = New System.Drawing.Point(6, 47)
        Me.NameTextBox.Name = "NameTextBox"
        Me.NameTextBox.Size = New System.Drawing.Size(256, 20)
        Me.NameTextBox.TabIndex = 10
        '
        'ButtonSave
        '
        Me.ButtonSave.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonSave.Enabled = False
        Me.ButtonSave.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonSave.ImageIndex = 3
        Me.ButtonSave.ImageList = Me.ImageList1
        Me.ButtonSave.Location = New System.Drawing.Point(6, 74)
        Me.ButtonSave.Name = "ButtonSave"
        Me.ButtonSave.Size = New System.Drawing.Size(57, 26)
        Me.ButtonSave.TabIndex = 9
        Me.ButtonSave.Text = "Save"
        Me.ButtonSave.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonSave.UseVisualStyleBackColor = True
        '
        'ButtonRun
        '
        Me.ButtonRun.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonRun.Enabled = False
        Me.ButtonRun.ImageAlign = System.Drawing.ContentAlignment.MiddleLeft
        Me.ButtonRun.ImageIndex = 4
        Me.ButtonRun.ImageList = Me.ImageList1
        Me.ButtonRun.Location = New System.Drawing.Point(69, 74)
        Me.ButtonRun.Name = "ButtonRun"
        Me.ButtonRun.Size = New System.Drawing.Size(53, 26)
        Me.ButtonRun.TabIndex = 8
        Me.ButtonRun.Text = "Run"
        Me.ButtonRun.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        Me.ButtonRun.UseVisualStyleBackColor = True
        '
        'ReportControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.GroupBoxReportFields)
        Me.Controls.Add(Me.GroupBox1)
        Me.Controls.Add(Me.GroupBox3)
        Me.Controls.Add(Me.GroupBox4)
        Me.Controls.Add(Me.GroupBoxSortBy)
        Me.Name = "ReportControl"
        Me.Size = New System.Drawing.Size(1000, 840)
        Me.GroupBoxReportFields.ResumeLayout(False)
        Me.AvaliableFieldsMenu.ResumeLayout(False)
        CType(Me.AvaliableFieldsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox4.ResumeLayout(False)
        Me.GroupBox4.PerformLayout()
        CType(Me.ReportBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.SortTypesBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBoxSortBy.ResumeLayout(False)
        Me._ContextMenu.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        CType(Me.SelectedFieldsBindingSource, System.ComponentModel.ISupportInitialize).EndInit()
        Me.GroupBox3.ResumeLayout(False)
        Me.GroupBox3.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents GroupBoxReportFields As System.Windows.Forms.GroupBox
    Friend WithEvents GroupBox4 As System.Windows.Forms.GroupBox
    Friend WithEvents SortTypesListBox As System.Windows.Forms.ListBox
    Friend WithEvents GroupBoxSortBy As System.Windows.Forms.GroupBox
    Friend WithEvents SortOrderComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonSortAdd As System.Windows.Forms.Button
    Friend WithEvents Buttonfilterremove As System.Windows.Forms.Button
    Friend WithEvents SortOrderRemove As System.Windows.Forms.Button
    Friend WithEvents ButtonFilterAdd As System.Windows.Forms.Button
    Friend WithEvents ComboBoxOperator As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxlogicaloperator As System.Windows.Forms.ComboBox
    Friend WithEvents NameLabel2 As System.Windows.Forms.Label
    Friend WithEvents NameLabel3 As System.Windows.Forms.Label
    Friend WithEvents ComboBoxTop30 As System.Windows.Forms.ComboBox
    Friend WithEvents _ContextMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents DateTimePicker1 As System.Windows.Forms.DateTimePicker
    Friend WithEvents DateTimePicker2 As System.Windows.Forms.DateTimePicker
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents AvaliableFieldsListBox As System.Windows.Forms.ListBox
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SelectedFieldsListBox As System.Windows.Forms.ListBox
    Friend WithEvents Button4 As System.Windows.Forms.Button
    Friend WithEvents Button5 As System.Windows.Forms.Button
    Friend WithEvents ListBoxFilters As System.Windows.Forms.ListBox
    Private WithEvents MenuItemShowall As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents DeselectAllMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox3 As System.Windows.Forms.GroupBox
    Friend WithEvents NameTextBox As System.Windows.Forms.TextBox
    Friend WithEvents ButtonSave As System.Windows.Forms.Button
    Friend WithEvents ButtonRun As System.Windows.Forms.Button
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Private WithEvents AvaliableFieldsBindingSource As System.Windows.Forms.BindingSource
    Private WithEvents SelectedFieldsBindingSource As System.Windows.Forms.BindingSource
    Private WithEvents ReportBindingSource As System.Windows.Forms.BindingSource
    Private WithEvents SortTypesBindingSource As System.Windows.Forms.BindingSource
    Friend WithEvents ButtonSql As System.Windows.Forms.Button
    Friend WithEvents ComboBoxAdvancedFiltersValues As System.Windows.Forms.ComboBox
    Friend WithEvents ComboBoxAdvancedfilters As System.Windows.Forms.ComboBox
    Friend WithEvents ButtonFieldInfo As System.Windows.Forms.Button
    Friend WithEvents ButtonSearch As System.Windows.Forms.Button
    Friend WithEvents AvaliableFieldsMenu As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents Search As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents DisplayFieldInfoToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents AddToSelectedFieldsListToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CheckBoxSaveAsMarketingReport As System.Windows.Forms.CheckBox
    Friend WithEvents SortSelectFieldsAsc As System.Windows.Forms.Button
    Friend WithEvents SortSelectedFieldsDesc As System.Windows.Forms.Button
End Class
