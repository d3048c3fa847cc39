<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CorporateMaintenance
    Inherits BaseScreen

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

    Friend WithEvents Header1 As crm.Header
    Friend WithEvents TabControl1 As System.Windows.Forms.TabControl
    Friend WithEvents TabProviders As System.Windows.Forms.TabPage
    Friend WithEvents TabProducts As System.Windows.Forms.TabPage
    Friend WithEvents ProviderList As crm.ViewCorporateProviderList
    Friend WithEvents lblMappings As System.Windows.Forms.Label
    Friend WithEvents MappingList As crm.ViewSourcingSystemProviderList
    Friend WithEvents PanelProviderButtons As System.Windows.Forms.Panel
    Friend WithEvents ProductGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colProductCode As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProductGI As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colProductRepayment As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colProductActive As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents PanelProductButtons As System.Windows.Forms.Panel
    Friend WithEvents NewProvider As System.Windows.Forms.Button
    Friend WithEvents EditProvider As System.Windows.Forms.Button
    Friend WithEvents DeleteProvider As System.Windows.Forms.Button
    Friend WithEvents NewMapping As System.Windows.Forms.Button
    Friend WithEvents EditMapping As System.Windows.Forms.Button
    Friend WithEvents DeleteMapping As System.Windows.Forms.Button
    Friend WithEvents NewProduct As System.Windows.Forms.Button
    Friend WithEvents EditProduct As System.Windows.Forms.Button
    Friend WithEvents DeleteProduct As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.TabControl1 = New System.Windows.Forms.TabControl
        Me.TabProviders = New System.Windows.Forms.TabPage
        Me.TabProducts = New System.Windows.Forms.TabPage
        Me.ProviderList = New crm.ViewCorporateProviderList
        Me.lblMappings = New System.Windows.Forms.Label
        Me.MappingList = New crm.ViewSourcingSystemProviderList
        Me.PanelProviderButtons = New System.Windows.Forms.Panel
        Me.ProductGrid = New System.Windows.Forms.DataGridView
        Me.colProductCode = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProductGI = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colProductRepayment = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colProductActive = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.PanelProductButtons = New System.Windows.Forms.Panel
        Me.NewProvider = New System.Windows.Forms.Button
        Me.EditProvider = New System.Windows.Forms.Button
        Me.DeleteProvider = New System.Windows.Forms.Button
        Me.NewMapping = New System.Windows.Forms.Button
        Me.EditMapping = New System.Windows.Forms.Button
        Me.DeleteMapping = New System.Windows.Forms.Button
        Me.NewProduct = New System.Windows.Forms.Button
        Me.EditProduct = New System.Windows.Forms.Button
        Me.DeleteProduct = New System.Windows.Forms.Button
        Me.TabControl1.SuspendLayout()
        Me.TabProviders.SuspendLayout()
        Me.TabProducts.SuspendLayout()
        Me.PanelProviderButtons.SuspendLayout()
        Me.PanelProductButtons.SuspendLayout()
        CType(Me.ProductGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Setup - Corporate Maintenance"
        '
        'TabControl1
        '
        Me.TabControl1.Controls.Add(Me.TabProviders)
        Me.TabControl1.Controls.Add(Me.TabProducts)
        Me.TabControl1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TabControl1.Name = "TabControl1"
        Me.TabControl1.SelectedIndex = 0
        Me.TabControl1.Size = New System.Drawing.Size(850, 552)
        Me.TabControl1.TabIndex = 1
        '
        'TabProviders
        '
        Me.TabProviders.Controls.Add(Me.ProviderList)
        Me.TabProviders.Controls.Add(Me.lblMappings)
        Me.TabProviders.Controls.Add(Me.MappingList)
        Me.TabProviders.Controls.Add(Me.PanelProviderButtons)
        Me.TabProviders.Name = "TabProviders"
        Me.TabProviders.Padding = New System.Windows.Forms.Padding(4)
        Me.TabProviders.Size = New System.Drawing.Size(842, 526)
        Me.TabProviders.TabIndex = 0
        Me.TabProviders.Text = "Providers"
        '
        'ProviderList
        '
        Me.ProviderList.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProviderList.Name = "ProviderList"
        Me.ProviderList.TabIndex = 0
        '
        'lblMappings
        '
        Me.lblMappings.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.lblMappings.Name = "lblMappings"
        Me.lblMappings.Size = New System.Drawing.Size(834, 20)
        Me.lblMappings.TabIndex = 1
        Me.lblMappings.Text = "Sourcing system provider mappings"
        Me.lblMappings.TextAlign = System.Drawing.ContentAlignment.BottomLeft
        '
        'MappingList
        '
        Me.MappingList.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.MappingList.Name = "MappingList"
        Me.MappingList.Size = New System.Drawing.Size(834, 180)
        Me.MappingList.TabIndex = 2
        '
        'PanelProviderButtons
        '
        Me.PanelProviderButtons.Controls.Add(Me.NewProvider)
        Me.PanelProviderButtons.Controls.Add(Me.EditProvider)
        Me.PanelProviderButtons.Controls.Add(Me.DeleteProvider)
        Me.PanelProviderButtons.Controls.Add(Me.NewMapping)
        Me.PanelProviderButtons.Controls.Add(Me.EditMapping)
        Me.PanelProviderButtons.Controls.Add(Me.DeleteMapping)
        Me.PanelProviderButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelProviderButtons.Name = "PanelProviderButtons"
        Me.PanelProviderButtons.Size = New System.Drawing.Size(842, 36)
        Me.PanelProviderButtons.TabIndex = 9
        '
        'TabProducts
        '
        Me.TabProducts.Controls.Add(Me.ProductGrid)
        Me.TabProducts.Controls.Add(Me.PanelProductButtons)
        Me.TabProducts.Name = "TabProducts"
        Me.TabProducts.Padding = New System.Windows.Forms.Padding(4)
        Me.TabProducts.Size = New System.Drawing.Size(842, 526)
        Me.TabProducts.TabIndex = 1
        Me.TabProducts.Text = "Products"
        '
        'ProductGrid
        '
        Me.ProductGrid.AllowUserToAddRows = False
        Me.ProductGrid.AllowUserToDeleteRows = False
        Me.ProductGrid.AutoGenerateColumns = False
        Me.ProductGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ProductGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colProductCode, Me.colProductDescription, Me.colProductGI, Me.colProductRepayment, Me.colProductActive})
        Me.ProductGrid.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProductGrid.MultiSelect = False
        Me.ProductGrid.Name = "ProductGrid"
        Me.ProductGrid.ReadOnly = True
        Me.ProductGrid.RowHeadersVisible = False
        Me.ProductGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ProductGrid.TabIndex = 0
        '
        'colProductCode
        '
        Me.colProductCode.DataPropertyName = "Code"
        Me.colProductCode.HeaderText = "Code"
        Me.colProductCode.Name = "colProductCode"
        Me.colProductCode.Width = 120
        '
        'colProductDescription
        '
        Me.colProductDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colProductDescription.DataPropertyName = "Description"
        Me.colProductDescription.HeaderText = "Description"
        Me.colProductDescription.Name = "colProductDescription"
        '
        'colProductGI
        '
        Me.colProductGI.DataPropertyName = "GIProduct"
        Me.colProductGI.HeaderText = "GI Product"
        Me.colProductGI.Name = "colProductGI"
        Me.colProductGI.Width = 80
        '
        'colProductRepayment
        '
        Me.colProductRepayment.DataPropertyName = "RepaymentType"
        Me.colProductRepayment.HeaderText = "Repayment Type"
        Me.colProductRepayment.Name = "colProductRepayment"
        Me.colProductRepayment.Width = 100
        '
        'colProductActive
        '
        Me.colProductActive.DataPropertyName = "Active"
        Me.colProductActive.HeaderText = "Active"
        Me.colProductActive.Name = "colProductActive"
        Me.colProductActive.Width = 60
        '
        'PanelProductButtons
        '
        Me.PanelProductButtons.Controls.Add(Me.NewProduct)
        Me.PanelProductButtons.Controls.Add(Me.EditProduct)
        Me.PanelProductButtons.Controls.Add(Me.DeleteProduct)
        Me.PanelProductButtons.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.PanelProductButtons.Name = "PanelProductButtons"
        Me.PanelProductButtons.Size = New System.Drawing.Size(842, 36)
        Me.PanelProductButtons.TabIndex = 9
        '
        'NewProvider
        '
        Me.NewProvider.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewProvider.Location = New System.Drawing.Point(8, 6)
        Me.NewProvider.Name = "NewProvider"
        Me.NewProvider.Size = New System.Drawing.Size(96, 24)
        Me.NewProvider.TabIndex = 0
        Me.NewProvider.Text = "New Provider"
        '
        'EditProvider
        '
        Me.EditProvider.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.EditProvider.Location = New System.Drawing.Point(112, 6)
        Me.EditProvider.Name = "EditProvider"
        Me.EditProvider.Size = New System.Drawing.Size(96, 24)
        Me.EditProvider.TabIndex = 1
        Me.EditProvider.Text = "Edit Provider"
        '
        'DeleteProvider
        '
        Me.DeleteProvider.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteProvider.Location = New System.Drawing.Point(216, 6)
        Me.DeleteProvider.Name = "DeleteProvider"
        Me.DeleteProvider.Size = New System.Drawing.Size(96, 24)
        Me.DeleteProvider.TabIndex = 2
        Me.DeleteProvider.Text = "Delete Provider"
        '
        'NewMapping
        '
        Me.NewMapping.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewMapping.Location = New System.Drawing.Point(320, 6)
        Me.NewMapping.Name = "NewMapping"
        Me.NewMapping.Size = New System.Drawing.Size(96, 24)
        Me.NewMapping.TabIndex = 3
        Me.NewMapping.Text = "New Mapping"
        '
        'EditMapping
        '
        Me.EditMapping.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.EditMapping.Location = New System.Drawing.Point(424, 6)
        Me.EditMapping.Name = "EditMapping"
        Me.EditMapping.Size = New System.Drawing.Size(96, 24)
        Me.EditMapping.TabIndex = 4
        Me.EditMapping.Text = "Edit Mapping"
        '
        'DeleteMapping
        '
        Me.DeleteMapping.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteMapping.Location = New System.Drawing.Point(528, 6)
        Me.DeleteMapping.Name = "DeleteMapping"
        Me.DeleteMapping.Size = New System.Drawing.Size(96, 24)
        Me.DeleteMapping.TabIndex = 5
        Me.DeleteMapping.Text = "Delete Mapping"
        '
        'NewProduct
        '
        Me.NewProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewProduct.Location = New System.Drawing.Point(8, 6)
        Me.NewProduct.Name = "NewProduct"
        Me.NewProduct.Size = New System.Drawing.Size(96, 24)
        Me.NewProduct.TabIndex = 0
        Me.NewProduct.Text = "New Product"
        '
        'EditProduct
        '
        Me.EditProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.EditProduct.Location = New System.Drawing.Point(112, 6)
        Me.EditProduct.Name = "EditProduct"
        Me.EditProduct.Size = New System.Drawing.Size(96, 24)
        Me.EditProduct.TabIndex = 1
        Me.EditProduct.Text = "Edit Product"
        '
        'DeleteProduct
        '
        Me.DeleteProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteProduct.Location = New System.Drawing.Point(216, 6)
        Me.DeleteProduct.Name = "DeleteProduct"
        Me.DeleteProduct.Size = New System.Drawing.Size(96, 24)
        Me.DeleteProduct.TabIndex = 2
        Me.DeleteProduct.Text = "Delete Product"
        '
        'CorporateMaintenance
        '
        Me.Controls.Add(Me.TabControl1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "CorporateMaintenance"
        Me.Size = New System.Drawing.Size(850, 600)
        Me.TabControl1.ResumeLayout(False)
        Me.TabProviders.ResumeLayout(False)
        Me.TabProducts.ResumeLayout(False)
        Me.PanelProviderButtons.ResumeLayout(False)
        Me.PanelProductButtons.ResumeLayout(False)
        CType(Me.ProductGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
