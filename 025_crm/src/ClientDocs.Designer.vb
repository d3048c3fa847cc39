<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientDocs
    Inherits BaseScreen

    'Form overrides dispose to clean up the component list.
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents DocView As crm.DocView
    Friend WithEvents ClientSummary1 As crm.ClientSummary
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents pnlSale As System.Windows.Forms.Panel
    Friend WithEvents ViewSalesInfoDropdownList1 As crm.ViewSalesInfoDropdownList
    Friend WithEvents CreateDocBox1 As CreateDocBox

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ClientSummary1 = New crm.ClientSummary
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.pnlSale = New System.Windows.Forms.Panel
        Me.DocView = New crm.DocView
        Me.ViewSalesInfoDropdownList1 = New crm.ViewSalesInfoDropdownList
        Me.CreateDocBox1 = New crm.CreateDocBox
        Me.Panel1.SuspendLayout()
        Me.pnlSale.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientSummary1
        '
        Me.ClientSummary1.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSummary1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientSummary1.Location = New System.Drawing.Point(0, 0)
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.Size = New System.Drawing.Size(750, 64)
        Me.ClientSummary1.TabIndex = 1
        '
        'Panel1
        '
        Me.Panel1.Controls.Add(Me.DocView)
        Me.Panel1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel1.Location = New System.Drawing.Point(0, 89)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(750, 440)
        Me.Panel1.TabIndex = 3
        '
        'pnlSale
        '
        Me.pnlSale.Controls.Add(Me.ViewSalesInfoDropdownList1)
        Me.pnlSale.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlSale.Location = New System.Drawing.Point(0, 64)
        Me.pnlSale.Name = "pnlSale"
        Me.pnlSale.Size = New System.Drawing.Size(750, 25)
        Me.pnlSale.TabIndex = 47
        '
        'DocView
        '
        Me.DocView.AdvisorRef = Nothing
        Me.DocView.AllowDrop = True
        Me.DocView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.DocView.GridTitle = "All Documents relating to this client"
        Me.DocView.Location = New System.Drawing.Point(12, 13)
        Me.DocView.Name = "DocView"
        Me.DocView.Size = New System.Drawing.Size(724, 412)
        Me.DocView.TabIndex = 0
        Me.DocView.TaskID = Nothing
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
        Me.ViewSalesInfoDropdownList1.TabIndex = 41
        '
        'CreateDocBox1
        '
        Me.CreateDocBox1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.CreateDocBox1.Location = New System.Drawing.Point(0, 534)
        Me.CreateDocBox1.Name = "CreateDocBox1"
        Me.CreateDocBox1.Size = New System.Drawing.Size(640, 72)
        Me.CreateDocBox1.TabIndex = 2
        '
        'ClientDocs
        '
        Me.Controls.Add(Me.Panel1)
        Me.Controls.Add(Me.pnlSale)
        Me.Controls.Add(Me.CreateDocBox1)
        Me.Controls.Add(Me.ClientSummary1)
        Me.Name = "ClientDocs"
        Me.Size = New System.Drawing.Size(750, 616)
        Me.Panel1.ResumeLayout(False)
        Me.pnlSale.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
