<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientFunds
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

    Friend WithEvents FundsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colFundRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFundName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUnits As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colPrice As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewFund As System.Windows.Forms.Button
    Friend WithEvents OpenFund As System.Windows.Forms.Button
    Friend WithEvents DeleteFund As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FundsGrid = New System.Windows.Forms.DataGridView
        Me.colFundRef = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFundName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUnits = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colPrice = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NewFund = New System.Windows.Forms.Button
        Me.OpenFund = New System.Windows.Forms.Button
        Me.DeleteFund = New System.Windows.Forms.Button
        CType(Me.FundsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FundsGrid
        '
        Me.FundsGrid.AllowUserToAddRows = False
        Me.FundsGrid.AllowUserToDeleteRows = False
        Me.FundsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FundsGrid.AutoGenerateColumns = False
        Me.FundsGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.FundsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFundRef, Me.colFundName, Me.colUnits, Me.colPrice})
        Me.FundsGrid.Location = New System.Drawing.Point(8, 8)
        Me.FundsGrid.MultiSelect = False
        Me.FundsGrid.Name = "FundsGrid"
        Me.FundsGrid.ReadOnly = True
        Me.FundsGrid.RowHeadersVisible = False
        Me.FundsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FundsGrid.Size = New System.Drawing.Size(632, 224)
        Me.FundsGrid.TabIndex = 0
        '
        'colFundRef
        '
        Me.colFundRef.DataPropertyName = "FundRef"
        Me.colFundRef.HeaderText = "Ref"
        Me.colFundRef.Name = "colFundRef"
        Me.colFundRef.Width = 90
        '
        'colFundName
        '
        Me.colFundName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFundName.DataPropertyName = "FundName"
        Me.colFundName.HeaderText = "Fund"
        Me.colFundName.Name = "colFundName"
        '
        'colUnits
        '
        Me.colUnits.DataPropertyName = "Units"
        Me.colUnits.HeaderText = "Units"
        Me.colUnits.Name = "colUnits"
        Me.colUnits.Width = 80
        '
        'colPrice
        '
        Me.colPrice.DataPropertyName = "Price"
        Me.colPrice.HeaderText = "Price"
        Me.colPrice.Name = "colPrice"
        Me.colPrice.Width = 80
        '
        'NewFund
        '
        Me.NewFund.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewFund.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewFund.Location = New System.Drawing.Point(336, 240)
        Me.NewFund.Name = "NewFund"
        Me.NewFund.Size = New System.Drawing.Size(96, 24)
        Me.NewFund.TabIndex = 1
        Me.NewFund.Text = "New Fund"
        '
        'OpenFund
        '
        Me.OpenFund.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenFund.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenFund.Location = New System.Drawing.Point(440, 240)
        Me.OpenFund.Name = "OpenFund"
        Me.OpenFund.Size = New System.Drawing.Size(96, 24)
        Me.OpenFund.TabIndex = 2
        Me.OpenFund.Text = "Open"
        '
        'DeleteFund
        '
        Me.DeleteFund.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DeleteFund.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.DeleteFund.Location = New System.Drawing.Point(544, 240)
        Me.DeleteFund.Name = "DeleteFund"
        Me.DeleteFund.Size = New System.Drawing.Size(96, 24)
        Me.DeleteFund.TabIndex = 3
        Me.DeleteFund.Text = "Delete"
        '
        'ClientFunds
        '
        Me.Controls.Add(Me.DeleteFund)
        Me.Controls.Add(Me.OpenFund)
        Me.Controls.Add(Me.NewFund)
        Me.Controls.Add(Me.FundsGrid)
        Me.ClientSize = New System.Drawing.Size(648, 272)
        Me.Text = "ClientFunds"
        Me.Name = "ClientFunds"
        CType(Me.FundsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
