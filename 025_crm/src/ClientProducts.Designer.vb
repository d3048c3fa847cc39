<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientProducts
    Inherits BaseScreen

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents ClientSummary1 As crm.ClientSummary
    Friend WithEvents pnlSale As System.Windows.Forms.Panel
    Friend WithEvents ViewSalesInfoDropdownList1 As crm.ViewSalesInfoDropdownList
    Friend WithEvents ProductList1 As crm.ProductList
    Friend WithEvents btnQuay As System.Windows.Forms.Button
    Friend WithEvents btnEnForm As System.Windows.Forms.Button
    Friend WithEvents MonthlyCosts As System.Windows.Forms.Button
    Friend WithEvents pnlProductList As System.Windows.Forms.Panel
    Friend WithEvents pnpPadding As System.Windows.Forms.Panel
    Friend WithEvents chkShowActive As System.Windows.Forms.CheckBox

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ClientSummary1 = New crm.ClientSummary
        Me.chkShowActive = New System.Windows.Forms.CheckBox
        Me.pnlSale = New System.Windows.Forms.Panel
        Me.pnpPadding = New System.Windows.Forms.Panel
        Me.ViewSalesInfoDropdownList1 = New crm.ViewSalesInfoDropdownList
        Me.ProductList1 = New crm.ProductList
        Me.btnQuay = New System.Windows.Forms.Button
        Me.btnEnForm = New System.Windows.Forms.Button
        Me.MonthlyCosts = New System.Windows.Forms.Button
        Me.pnlProductList = New System.Windows.Forms.Panel
        Me.pnlSale.SuspendLayout()
        Me.pnlProductList.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientSummary1
        '
        Me.ClientSummary1.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSummary1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientSummary1.Location = New System.Drawing.Point(0, 0)
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.Size = New System.Drawing.Size(864, 64)
        Me.ClientSummary1.TabIndex = 0
        '
        'chkShowActive
        '
        Me.chkShowActive.Dock = System.Windows.Forms.DockStyle.Left
        Me.chkShowActive.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.chkShowActive.Location = New System.Drawing.Point(264, 0)
        Me.chkShowActive.Name = "chkShowActive"
        Me.chkShowActive.Size = New System.Drawing.Size(214, 25)
        Me.chkShowActive.TabIndex = 1
        Me.chkShowActive.Text = "Show only pipeline new business"
        '
        'pnlSale
        '
        Me.pnlSale.Controls.Add(Me.chkShowActive)
        Me.pnlSale.Controls.Add(Me.pnpPadding)
        Me.pnlSale.Controls.Add(Me.ViewSalesInfoDropdownList1)
        Me.pnlSale.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSale.Location = New System.Drawing.Point(0, 64)
        Me.pnlSale.Name = "pnlSale"
        Me.pnlSale.Size = New System.Drawing.Size(864, 25)
        Me.pnlSale.TabIndex = 1
        '
        'pnpPadding
        '
        Me.pnpPadding.Dock = System.Windows.Forms.DockStyle.Left
        Me.pnpPadding.Location = New System.Drawing.Point(253, 0)
        Me.pnpPadding.Name = "pnpPadding"
        Me.pnpPadding.Size = New System.Drawing.Size(11, 25)
        Me.pnpPadding.TabIndex = 48
        '
        'ViewSalesInfoDropdownList1
        '
        Me.ViewSalesInfoDropdownList1.Data = Nothing
        Me.ViewSalesInfoDropdownList1.Dock = System.Windows.Forms.DockStyle.Left
        Me.ViewSalesInfoDropdownList1.Location = New System.Drawing.Point(0, 0)
        Me.ViewSalesInfoDropdownList1.Name = "ViewSalesInfoDropdownList1"
        Me.ViewSalesInfoDropdownList1.ReadOnly = False
        Me.ViewSalesInfoDropdownList1.SelectedRow = Nothing
        Me.ViewSalesInfoDropdownList1.ShowOptionForAll = True
        Me.ViewSalesInfoDropdownList1.Size = New System.Drawing.Size(253, 25)
        Me.ViewSalesInfoDropdownList1.TabIndex = 0
        '
        'ProductList1
        '
        Me.ProductList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProductList1.LanvalorFactFindType = crm.FactFindNew.Lanvalor.FactFindType.NotKnown
        Me.ProductList1.InsuranceMode = False
        Me.ProductList1.Location = New System.Drawing.Point(12, 14)
        Me.ProductList1.Name = "ProductList1"
        Me.ProductList1.ShowAll = True
        Me.ProductList1.ShowAllCurrent = False
        Me.ProductList1.Size = New System.Drawing.Size(837, 357)
        Me.ProductList1.TabIndex = 0
        '
        'btnQuay
        '
        Me.btnQuay.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnQuay.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnQuay.Location = New System.Drawing.Point(8, 480)
        Me.btnQuay.Name = "btnQuay"
        Me.btnQuay.Size = New System.Drawing.Size(128, 24)
        Me.btnQuay.TabIndex = 6
        Me.btnQuay.Text = "Transfer data to CCD"
        Me.btnQuay.Visible = False
        '
        'btnEnForm
        '
        Me.btnEnForm.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnEnForm.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnEnForm.Location = New System.Drawing.Point(144, 480)
        Me.btnEnForm.Name = "btnEnForm"
        Me.btnEnForm.Size = New System.Drawing.Size(144, 24)
        Me.btnEnForm.TabIndex = 4
        Me.btnEnForm.Text = "Transfer data to EnForms"
        Me.btnEnForm.Visible = False
        '
        'MonthlyCosts
        '
        Me.MonthlyCosts.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.MonthlyCosts.Location = New System.Drawing.Point(8, 481)
        Me.MonthlyCosts.Name = "MonthlyCosts"
        Me.MonthlyCosts.Size = New System.Drawing.Size(180, 23)
        Me.MonthlyCosts.TabIndex = 3
        Me.MonthlyCosts.Text = "Monthly Costs Summary"
        Me.MonthlyCosts.UseVisualStyleBackColor = True
        '
        'pnlProductList
        '
        Me.pnlProductList.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.pnlProductList.Controls.Add(Me.ProductList1)
        Me.pnlProductList.Location = New System.Drawing.Point(0, 89)
        Me.pnlProductList.Name = "pnlProductList"
        Me.pnlProductList.Size = New System.Drawing.Size(864, 385)
        Me.pnlProductList.TabIndex = 2
        '
        'ClientProducts
        '
        Me.Controls.Add(Me.MonthlyCosts)
        Me.Controls.Add(Me.btnEnForm)
        Me.Controls.Add(Me.pnlProductList)
        Me.Controls.Add(Me.pnlSale)
        Me.Controls.Add(Me.btnQuay)
        Me.Controls.Add(Me.ClientSummary1)
        Me.Name = "ClientProducts"
        Me.Size = New System.Drawing.Size(864, 515)
        Me.pnlSale.ResumeLayout(False)
        Me.pnlProductList.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
End Class
