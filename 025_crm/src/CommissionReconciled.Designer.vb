<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CommissionReconciled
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
    Friend WithEvents lblMonth As System.Windows.Forms.Label
    Friend WithEvents cboMonth As System.Windows.Forms.ComboBox
    Friend WithEvents lblYear As System.Windows.Forms.Label
    Friend WithEvents numYear As System.Windows.Forms.NumericUpDown
    Friend WithEvents lblBranch As System.Windows.Forms.Label
    Friend WithEvents cboBranch As System.Windows.Forms.ComboBox
    Friend WithEvents btnShow As System.Windows.Forms.Button
    Friend WithEvents btnExport As System.Windows.Forms.Button
    Friend WithEvents lblTotal As System.Windows.Forms.Label
    Friend WithEvents txtTotal As System.Windows.Forms.TextBox
    Friend WithEvents colDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReconciled As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colProvider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReference As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colAmount As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colMethod As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.ReceiptsGrid = New System.Windows.Forms.DataGridView
        Me.lblMonth = New System.Windows.Forms.Label
        Me.cboMonth = New System.Windows.Forms.ComboBox
        Me.lblYear = New System.Windows.Forms.Label
        Me.numYear = New System.Windows.Forms.NumericUpDown
        Me.lblBranch = New System.Windows.Forms.Label
        Me.cboBranch = New System.Windows.Forms.ComboBox
        Me.btnShow = New System.Windows.Forms.Button
        Me.btnExport = New System.Windows.Forms.Button
        Me.lblTotal = New System.Windows.Forms.Label
        Me.txtTotal = New System.Windows.Forms.TextBox
        Me.colDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReconciled = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colProvider = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReference = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colAmount = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colMethod = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn
        CType(Me.ReceiptsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.Title = "Commission - Reconciled Receipts"
        '
        'lblMonth
        '
        Me.lblMonth.Location = New System.Drawing.Point(16, 63)
        Me.lblMonth.Name = "lblMonth"
        Me.lblMonth.Size = New System.Drawing.Size(48, 16)
        Me.lblMonth.Text = "Month"
        '
        'cboMonth
        '
        Me.cboMonth.Location = New System.Drawing.Point(64, 60)
        Me.cboMonth.Name = "cboMonth"
        Me.cboMonth.Size = New System.Drawing.Size(120, 21)
        Me.cboMonth.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'lblYear
        '
        Me.lblYear.Location = New System.Drawing.Point(200, 63)
        Me.lblYear.Name = "lblYear"
        Me.lblYear.Size = New System.Drawing.Size(40, 16)
        Me.lblYear.Text = "Year"
        '
        'numYear
        '
        Me.numYear.Location = New System.Drawing.Point(240, 60)
        Me.numYear.Name = "numYear"
        Me.numYear.Size = New System.Drawing.Size(64, 20)
        Me.numYear.Maximum = New Decimal(New Integer() {2100, 0, 0, 0})
        Me.numYear.Minimum = New Decimal(New Integer() {1990, 0, 0, 0})
        Me.numYear.Value = New Decimal(New Integer() {2000, 0, 0, 0})
        '
        'lblBranch
        '
        Me.lblBranch.Location = New System.Drawing.Point(320, 63)
        Me.lblBranch.Name = "lblBranch"
        Me.lblBranch.Size = New System.Drawing.Size(80, 16)
        Me.lblBranch.Text = "Branch/Team"
        '
        'cboBranch
        '
        Me.cboBranch.Location = New System.Drawing.Point(400, 60)
        Me.cboBranch.Name = "cboBranch"
        Me.cboBranch.Size = New System.Drawing.Size(150, 21)
        Me.cboBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        '
        'btnShow
        '
        Me.btnShow.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnShow.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnShow.Location = New System.Drawing.Point(568, 58)
        Me.btnShow.Name = "btnShow"
        Me.btnShow.Size = New System.Drawing.Size(96, 24)
        Me.btnShow.Text = "Show"
        '
        'btnExport
        '
        Me.btnExport.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnExport.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnExport.Location = New System.Drawing.Point(738, 58)
        Me.btnExport.Name = "btnExport"
        Me.btnExport.Size = New System.Drawing.Size(96, 24)
        Me.btnExport.Text = "Export"
        '
        'ReceiptsGrid
        '
        Me.ReceiptsGrid.AllowUserToAddRows = False
        Me.ReceiptsGrid.AllowUserToDeleteRows = False
        Me.ReceiptsGrid.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReceiptsGrid.AutoGenerateColumns = False
        Me.ReceiptsGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ReceiptsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDate, Me.colReconciled, Me.colProvider, Me.colReference, Me.colAmount, Me.colMethod, Me.colNotes})
        Me.ReceiptsGrid.Location = New System.Drawing.Point(16, 92)
        Me.ReceiptsGrid.MultiSelect = False
        Me.ReceiptsGrid.Name = "ReceiptsGrid"
        Me.ReceiptsGrid.ReadOnly = True
        Me.ReceiptsGrid.RowHeadersVisible = False
        Me.ReceiptsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ReceiptsGrid.Size = New System.Drawing.Size(818, 464)
        '
        'colDate
        '
        Me.colDate.DataPropertyName = "Date_Recieved"
        Me.colDate.HeaderText = "Received"
        Me.colDate.Name = "colDate"
        Me.colDate.Width = 80
        '
        'colReconciled
        '
        Me.colReconciled.DataPropertyName = "Date_Reconciled"
        Me.colReconciled.HeaderText = "Reconciled"
        Me.colReconciled.Name = "colReconciled"
        Me.colReconciled.Width = 80
        '
        'colProvider
        '
        Me.colProvider.DataPropertyName = "Provider"
        Me.colProvider.HeaderText = "Provider"
        Me.colProvider.Name = "colProvider"
        Me.colProvider.Width = 150
        '
        'colReference
        '
        Me.colReference.DataPropertyName = "Reference"
        Me.colReference.HeaderText = "Reference"
        Me.colReference.Name = "colReference"
        Me.colReference.Width = 110
        '
        'colAmount
        '
        Me.colAmount.DataPropertyName = "Amount_Recieved"
        Me.colAmount.HeaderText = "Amount"
        Me.colAmount.Name = "colAmount"
        Me.colAmount.Width = 90
        '
        'colMethod
        '
        Me.colMethod.DataPropertyName = "Paid_Method"
        Me.colMethod.HeaderText = "Method"
        Me.colMethod.Name = "colMethod"
        Me.colMethod.Width = 80
        '
        'colNotes
        '
        Me.colNotes.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colNotes.DataPropertyName = "Notes"
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        '
        'lblTotal
        '
        Me.lblTotal.Location = New System.Drawing.Point(560, 567)
        Me.lblTotal.Name = "lblTotal"
        Me.lblTotal.Size = New System.Drawing.Size(160, 16)
        Me.lblTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.lblTotal.Text = "Total received"
        Me.lblTotal.TextAlign = System.Drawing.ContentAlignment.MiddleRight
        '
        'txtTotal
        '
        Me.txtTotal.Location = New System.Drawing.Point(724, 564)
        Me.txtTotal.Name = "txtTotal"
        Me.txtTotal.Size = New System.Drawing.Size(110, 20)
        Me.txtTotal.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.txtTotal.ReadOnly = True
        Me.txtTotal.TextAlign = System.Windows.Forms.HorizontalAlignment.Right
        '
        'CommissionReconciled
        '
        Me.Controls.Add(Me.txtTotal)
        Me.Controls.Add(Me.lblTotal)
        Me.Controls.Add(Me.btnExport)
        Me.Controls.Add(Me.btnShow)
        Me.Controls.Add(Me.cboBranch)
        Me.Controls.Add(Me.lblBranch)
        Me.Controls.Add(Me.numYear)
        Me.Controls.Add(Me.lblYear)
        Me.Controls.Add(Me.cboMonth)
        Me.Controls.Add(Me.lblMonth)
        Me.Controls.Add(Me.ReceiptsGrid)
        Me.Controls.Add(Me.Header1)
        Me.Name = "CommissionReconciled"
        Me.Size = New System.Drawing.Size(850, 600)
        CType(Me.ReceiptsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        CType(Me.numYear, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
