<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ProductList
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents ProductGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colBasis As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProvider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colStatus As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colHolder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAppDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReview As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewProduct As System.Windows.Forms.Button
    Friend WithEvents OpenProduct As System.Windows.Forms.Button
    Friend WithEvents DeleteProduct As System.Windows.Forms.Button
    Friend WithEvents NewProductMenu As System.Windows.Forms.ContextMenuStrip
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ProductGrid = New System.Windows.Forms.DataGridView
        Me.colType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colBasis = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProvider = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colStatus = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colHolder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAppDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReview = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NewProduct = New System.Windows.Forms.Button
        Me.OpenProduct = New System.Windows.Forms.Button
        Me.DeleteProduct = New System.Windows.Forms.Button
        Me.NewProductMenu = New System.Windows.Forms.ContextMenuStrip
        CType(Me.ProductGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ProductGrid
        '
        Me.ProductGrid.AllowUserToAddRows = False
        Me.ProductGrid.AllowUserToDeleteRows = False
        Me.ProductGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProductGrid.AutoGenerateColumns = False
        Me.ProductGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ProductGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colType, Me.colBasis, Me.colProvider, Me.colStatus, Me.colHolder, Me.colAppDate, Me.colReview})
        Me.ProductGrid.Location = New System.Drawing.Point(8, 8)
        Me.ProductGrid.MultiSelect = False
        Me.ProductGrid.Name = "ProductGrid"
        Me.ProductGrid.ReadOnly = True
        Me.ProductGrid.RowHeadersVisible = False
        Me.ProductGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ProductGrid.Size = New System.Drawing.Size(736, 280)
        Me.ProductGrid.TabIndex = 0
        '
        'colType
        '
        Me.colType.DataPropertyName = "Type"
        Me.colType.HeaderText = "Product"
        Me.colType.Name = "colType"
        Me.colType.Width = 90
        '
        'colBasis
        '
        Me.colBasis.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colBasis.DataPropertyName = "Basis"
        Me.colBasis.HeaderText = "Type"
        Me.colBasis.Name = "colBasis"
        '
        'colProvider
        '
        Me.colProvider.DataPropertyName = "Provider"
        Me.colProvider.HeaderText = "Provider"
        Me.colProvider.Name = "colProvider"
        Me.colProvider.Width = 130
        '
        'colStatus
        '
        Me.colStatus.DataPropertyName = "Status"
        Me.colStatus.HeaderText = "Status"
        Me.colStatus.Name = "colStatus"
        Me.colStatus.Width = 110
        '
        'colHolder
        '
        Me.colHolder.DataPropertyName = "Holder"
        Me.colHolder.HeaderText = "Holder"
        Me.colHolder.Name = "colHolder"
        Me.colHolder.Width = 90
        '
        'colAppDate
        '
        Me.colAppDate.DataPropertyName = "Application_Date"
        Me.colAppDate.HeaderText = "Applied"
        Me.colAppDate.Name = "colAppDate"
        Me.colAppDate.Width = 80
        '
        'colReview
        '
        Me.colReview.DataPropertyName = "Next_Review_Date"
        Me.colReview.HeaderText = "Review"
        Me.colReview.Name = "colReview"
        Me.colReview.Width = 80
        '
        'NewProduct
        '
        Me.NewProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewProduct.Location = New System.Drawing.Point(440, 296)
        Me.NewProduct.Name = "NewProduct"
        Me.NewProduct.Size = New System.Drawing.Size(96, 24)
        Me.NewProduct.TabIndex = 1
        Me.NewProduct.Text = "New"
        '
        'OpenProduct
        '
        Me.OpenProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenProduct.Location = New System.Drawing.Point(544, 296)
        Me.OpenProduct.Name = "OpenProduct"
        Me.OpenProduct.Size = New System.Drawing.Size(96, 24)
        Me.OpenProduct.TabIndex = 2
        Me.OpenProduct.Text = "Open"
        '
        'DeleteProduct
        '
        Me.DeleteProduct.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteProduct.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteProduct.Location = New System.Drawing.Point(648, 296)
        Me.DeleteProduct.Name = "DeleteProduct"
        Me.DeleteProduct.Size = New System.Drawing.Size(96, 24)
        Me.DeleteProduct.TabIndex = 3
        Me.DeleteProduct.Text = "Delete"
        '
        'NewProductMenu
        '
        Me.NewProductMenu.Name = "NewProductMenu"
        '
        'ProductList
        '
        Me.Controls.Add(Me.DeleteProduct)
        Me.Controls.Add(Me.OpenProduct)
        Me.Controls.Add(Me.NewProduct)
        Me.Controls.Add(Me.ProductGrid)
        Me.ClientSize = New System.Drawing.Size(752, 328)
        Me.Text = "ProductList"
        Me.Name = "ProductList"
        CType(Me.ProductGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
