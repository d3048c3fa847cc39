<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommissionReceipts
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
    Friend WithEvents ReceiptsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents AllocationsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents DueGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProvider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReference As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMethod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCleared As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colError As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAllocClient As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAllocAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAllocUpdate As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents colDueSurname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDueFirstname As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDueType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDueDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDueDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDueAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colDueAdvisor As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewReceipt As System.Windows.Forms.Button
    Friend WithEvents DeleteReceipt As System.Windows.Forms.Button
    Friend WithEvents ReconcileReceipt As System.Windows.Forms.Button
    Friend WithEvents EditAllocation As System.Windows.Forms.Button
    Friend WithEvents SundryAllocation As System.Windows.Forms.Button
    Friend WithEvents DeleteAllocation As System.Windows.Forms.Button
    Friend WithEvents Allocate As System.Windows.Forms.Button
    Friend WithEvents PaySingle As System.Windows.Forms.Button
    Friend WithEvents lblReceipts As System.Windows.Forms.Label
    Friend WithEvents lblAllocations As System.Windows.Forms.Label
    Friend WithEvents lblDue As System.Windows.Forms.Label
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.ReceiptsGrid = New System.Windows.Forms.DataGridView
        Me.AllocationsGrid = New System.Windows.Forms.DataGridView
        Me.DueGrid = New System.Windows.Forms.DataGridView
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProvider = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReference = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMethod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCleared = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colError = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAllocClient = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAllocAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAllocUpdate = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.colDueSurname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDueFirstname = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDueType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDueDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDueDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDueAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colDueAdvisor = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NewReceipt = New System.Windows.Forms.Button
        Me.DeleteReceipt = New System.Windows.Forms.Button
        Me.ReconcileReceipt = New System.Windows.Forms.Button
        Me.EditAllocation = New System.Windows.Forms.Button
        Me.SundryAllocation = New System.Windows.Forms.Button
        Me.DeleteAllocation = New System.Windows.Forms.Button
        Me.Allocate = New System.Windows.Forms.Button
        Me.PaySingle = New System.Windows.Forms.Button
        Me.lblReceipts = New System.Windows.Forms.Label
        Me.lblAllocations = New System.Windows.Forms.Label
        Me.lblDue = New System.Windows.Forms.Label
        CType(Me.ReceiptsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.AllocationsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.DueGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.Title = "Commission - Receipts"
        '
        'ReceiptsGrid
        '
        Me.ReceiptsGrid.AllowUserToAddRows = False
        Me.ReceiptsGrid.AllowUserToDeleteRows = False
        Me.ReceiptsGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReceiptsGrid.AutoGenerateColumns = False
        Me.ReceiptsGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ReceiptsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDate, Me.colProvider, Me.colReference, Me.colAmount, Me.colMethod, Me.colCleared, Me.colError, Me.colNotes})
        Me.ReceiptsGrid.Location = New System.Drawing.Point(16, 72)
        Me.ReceiptsGrid.MultiSelect = False
        Me.ReceiptsGrid.Name = "ReceiptsGrid"
        Me.ReceiptsGrid.ReadOnly = False
        Me.ReceiptsGrid.RowHeadersVisible = False
        Me.ReceiptsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ReceiptsGrid.Size = New System.Drawing.Size(714, 152)
        '
        'colDate
        '
        Me.colDate.DataPropertyName = "Date_Recieved"
        Me.colDate.HeaderText = "Received"
        Me.colDate.Name = "colDate"
        Me.colDate.Width = 80
        '
        'colProvider
        '
        Me.colProvider.DataPropertyName = "Provider"
        Me.colProvider.HeaderText = "Provider"
        Me.colProvider.Name = "colProvider"
        Me.colProvider.Width = 130
        '
        'colReference
        '
        Me.colReference.DataPropertyName = "Reference"
        Me.colReference.HeaderText = "Reference"
        Me.colReference.Name = "colReference"
        Me.colReference.Width = 100
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount_Recieved"
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Width = 80
        '
        'colMethod
        '
        Me.colMethod.DataPropertyName = "Paid_Method"
        Me.colMethod.HeaderText = "Method"
        Me.colMethod.Name = "colMethod"
        Me.colMethod.Width = 70
        '
        'colCleared
        '
        Me.colCleared.DataPropertyName = "Cleared"
        Me.colCleared.HeaderText = "Cleared"
        Me.colCleared.Name = "colCleared"
        Me.colCleared.Width = 50
        '
        'colError
        '
        Me.colError.DataPropertyName = "Received_In_Error"
        Me.colError.HeaderText = "In Error"
        Me.colError.Name = "colError"
        Me.colError.Width = 50
        '
        'colNotes
        '
        Me.colNotes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNotes.DataPropertyName = "Notes"
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        '
        'AllocationsGrid
        '
        Me.AllocationsGrid.AllowUserToAddRows = False
        Me.AllocationsGrid.AllowUserToDeleteRows = False
        Me.AllocationsGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AllocationsGrid.AutoGenerateColumns = False
        Me.AllocationsGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.AllocationsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colAllocClient, Me.colAllocAmount, Me.colAllocUpdate})
        Me.AllocationsGrid.Location = New System.Drawing.Point(16, 252)
        Me.AllocationsGrid.MultiSelect = False
        Me.AllocationsGrid.Name = "AllocationsGrid"
        Me.AllocationsGrid.ReadOnly = True
        Me.AllocationsGrid.RowHeadersVisible = False
        Me.AllocationsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AllocationsGrid.Size = New System.Drawing.Size(714, 92)
        '
        'colAllocClient
        '
        Me.colAllocClient.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colAllocClient.DataPropertyName = "Client"
        Me.colAllocClient.HeaderText = "Client"
        Me.colAllocClient.Name = "colAllocClient"
        '
        'colAllocAmount
        '
        Me.colAllocAmount.DataPropertyName = "Amount"
        Me.colAllocAmount.HeaderText = "Amount"
        Me.colAllocAmount.Name = "colAllocAmount"
        Me.colAllocAmount.Width = 90
        '
        'colAllocUpdate
        '
        Me.colAllocUpdate.DataPropertyName = "UpdateDueAmount"
        Me.colAllocUpdate.HeaderText = "Update Due"
        Me.colAllocUpdate.Name = "colAllocUpdate"
        Me.colAllocUpdate.Width = 80
        '
        'DueGrid
        '
        Me.DueGrid.AllowUserToAddRows = False
        Me.DueGrid.AllowUserToDeleteRows = False
        Me.DueGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DueGrid.AutoGenerateColumns = False
        Me.DueGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.DueGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDueSurname, Me.colDueFirstname, Me.colDueType, Me.colDueDescription, Me.colDueDate, Me.colDueAmount, Me.colDueAdvisor})
        Me.DueGrid.Location = New System.Drawing.Point(16, 372)
        Me.DueGrid.MultiSelect = False
        Me.DueGrid.Name = "DueGrid"
        Me.DueGrid.ReadOnly = True
        Me.DueGrid.RowHeadersVisible = False
        Me.DueGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.DueGrid.Size = New System.Drawing.Size(714, 216)
        '
        'colDueSurname
        '
        Me.colDueSurname.DataPropertyName = "Surname_1"
        Me.colDueSurname.HeaderText = "Surname"
        Me.colDueSurname.Name = "colDueSurname"
        Me.colDueSurname.Width = 120
        '
        'colDueFirstname
        '
        Me.colDueFirstname.DataPropertyName = "FirstName_1"
        Me.colDueFirstname.HeaderText = "First Name"
        Me.colDueFirstname.Name = "colDueFirstname"
        Me.colDueFirstname.Width = 100
        '
        'colDueType
        '
        Me.colDueType.DataPropertyName = "Type"
        Me.colDueType.HeaderText = "Product"
        Me.colDueType.Name = "colDueType"
        Me.colDueType.Width = 90
        '
        'colDueDescription
        '
        Me.colDueDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDueDescription.DataPropertyName = "Description"
        Me.colDueDescription.HeaderText = "Description"
        Me.colDueDescription.Name = "colDueDescription"
        '
        'colDueDate
        '
        Me.colDueDate.DataPropertyName = "Due_Date"
        Me.colDueDate.HeaderText = "Due"
        Me.colDueDate.Name = "colDueDate"
        Me.colDueDate.Width = 80
        '
        'colDueAmount
        '
        Me.colDueAmount.DataPropertyName = "Due_Amount"
        Me.colDueAmount.HeaderText = "Amount Due"
        Me.colDueAmount.Name = "colDueAmount"
        Me.colDueAmount.Width = 80
        '
        'colDueAdvisor
        '
        Me.colDueAdvisor.DataPropertyName = "Advisor"
        Me.colDueAdvisor.HeaderText = "Advisor"
        Me.colDueAdvisor.Name = "colDueAdvisor"
        Me.colDueAdvisor.Width = 100
        '
        'NewReceipt
        '
        Me.NewReceipt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewReceipt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewReceipt.Location = New System.Drawing.Point(738, 72)
        Me.NewReceipt.Name = "NewReceipt"
        Me.NewReceipt.Size = New System.Drawing.Size(104, 24)
        Me.NewReceipt.Text = "New Receipt"
        '
        'DeleteReceipt
        '
        Me.DeleteReceipt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteReceipt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteReceipt.Location = New System.Drawing.Point(738, 100)
        Me.DeleteReceipt.Name = "DeleteReceipt"
        Me.DeleteReceipt.Size = New System.Drawing.Size(104, 24)
        Me.DeleteReceipt.Text = "Delete Receipt"
        '
        'ReconcileReceipt
        '
        Me.ReconcileReceipt.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReconcileReceipt.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.ReconcileReceipt.Location = New System.Drawing.Point(738, 128)
        Me.ReconcileReceipt.Name = "ReconcileReceipt"
        Me.ReconcileReceipt.Size = New System.Drawing.Size(104, 24)
        Me.ReconcileReceipt.Text = "Reconcile"
        '
        'EditAllocation
        '
        Me.EditAllocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EditAllocation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.EditAllocation.Location = New System.Drawing.Point(738, 252)
        Me.EditAllocation.Name = "EditAllocation"
        Me.EditAllocation.Size = New System.Drawing.Size(104, 24)
        Me.EditAllocation.Text = "Edit Allocation"
        '
        'SundryAllocation
        '
        Me.SundryAllocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SundryAllocation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.SundryAllocation.Location = New System.Drawing.Point(738, 280)
        Me.SundryAllocation.Name = "SundryAllocation"
        Me.SundryAllocation.Size = New System.Drawing.Size(104, 24)
        Me.SundryAllocation.Text = "Sundry Allocation"
        '
        'DeleteAllocation
        '
        Me.DeleteAllocation.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteAllocation.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteAllocation.Location = New System.Drawing.Point(738, 308)
        Me.DeleteAllocation.Name = "DeleteAllocation"
        Me.DeleteAllocation.Size = New System.Drawing.Size(104, 24)
        Me.DeleteAllocation.Text = "Delete Allocation"
        '
        'Allocate
        '
        Me.Allocate.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Allocate.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.Allocate.Location = New System.Drawing.Point(738, 372)
        Me.Allocate.Name = "Allocate"
        Me.Allocate.Size = New System.Drawing.Size(104, 24)
        Me.Allocate.Text = "Allocate"
        '
        'PaySingle
        '
        Me.PaySingle.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.PaySingle.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.PaySingle.Location = New System.Drawing.Point(738, 400)
        Me.PaySingle.Name = "PaySingle"
        Me.PaySingle.Size = New System.Drawing.Size(104, 24)
        Me.PaySingle.Text = "Pay Single Item"
        '
        'lblReceipts
        '
        Me.lblReceipts.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblReceipts.Location = New System.Drawing.Point(16, 52)
        Me.lblReceipts.Name = "lblReceipts"
        Me.lblReceipts.Size = New System.Drawing.Size(400, 16)
        Me.lblReceipts.Text = "Receipts not yet reconciled"
        '
        'lblAllocations
        '
        Me.lblAllocations.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblAllocations.Location = New System.Drawing.Point(16, 232)
        Me.lblAllocations.Name = "lblAllocations"
        Me.lblAllocations.Size = New System.Drawing.Size(400, 16)
        Me.lblAllocations.Text = "Allocations of the selected receipt"
        '
        'lblDue
        '
        Me.lblDue.Font = New System.Drawing.Font("Microsoft Sans Serif", 8.25!, System.Drawing.FontStyle.Bold)
        Me.lblDue.Location = New System.Drawing.Point(16, 352)
        Me.lblDue.Name = "lblDue"
        Me.lblDue.Size = New System.Drawing.Size(400, 16)
        Me.lblDue.Text = "Commission due from the receipt's provider"
        '
        'CommissionReceipts
        '
        Me.Controls.Add(Me.NewReceipt)
        Me.Controls.Add(Me.DeleteReceipt)
        Me.Controls.Add(Me.ReconcileReceipt)
        Me.Controls.Add(Me.EditAllocation)
        Me.Controls.Add(Me.SundryAllocation)
        Me.Controls.Add(Me.DeleteAllocation)
        Me.Controls.Add(Me.Allocate)
        Me.Controls.Add(Me.PaySingle)
        Me.Controls.Add(Me.lblReceipts)
        Me.Controls.Add(Me.lblAllocations)
        Me.Controls.Add(Me.lblDue)
        Me.Controls.Add(Me.ReceiptsGrid)
        Me.Controls.Add(Me.AllocationsGrid)
        Me.Controls.Add(Me.DueGrid)
        Me.Controls.Add(Me.Header1)
        Me.Name = "CommissionReceipts"
        Me.Size = New System.Drawing.Size(850, 600)
        CType(Me.ReceiptsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.AllocationsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.DueGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
