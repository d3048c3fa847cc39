<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSalesPipelineAdmin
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
        Me.btnOpenSale = New System.Windows.Forms.Button()
        Me.ViewSalesPipelineFilter1 = New crm.ViewSalesPipelineFilter()
        Me.ViewSalesPipelineList1 = New crm.ViewSalesPipelineList()
        Me.SuspendLayout()
        '
        'btnOpenSale
        '
        Me.btnOpenSale.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.btnOpenSale.Location = New System.Drawing.Point(6, 516)
        Me.btnOpenSale.Name = "btnOpenSale"
        Me.btnOpenSale.Size = New System.Drawing.Size(80, 23)
        Me.btnOpenSale.TabIndex = 2
        Me.btnOpenSale.Text = "Open Sale"
        Me.btnOpenSale.UseVisualStyleBackColor = True
        '
        'ViewSalesPipelineFilter1
        '
        Me.ViewSalesPipelineFilter1.Location = New System.Drawing.Point(6, 4)
        Me.ViewSalesPipelineFilter1.Name = "ViewSalesPipelineFilter1"
        Me.ViewSalesPipelineFilter1.SelectedAdvisor = ""
        Me.ViewSalesPipelineFilter1.SelectedBranch = ""
        Me.ViewSalesPipelineFilter1.Size = New System.Drawing.Size(609, 77)
        Me.ViewSalesPipelineFilter1.TabIndex = 0
        '
        'ViewSalesPipelineList1
        '
        Me.ViewSalesPipelineList1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewSalesPipelineList1.Data = Nothing
        Me.ViewSalesPipelineList1.Location = New System.Drawing.Point(6, 92)
        Me.ViewSalesPipelineList1.Name = "ViewSalesPipelineList1"
        Me.ViewSalesPipelineList1.SelectedRow = Nothing
        Me.ViewSalesPipelineList1.Size = New System.Drawing.Size(1031, 409)
        Me.ViewSalesPipelineList1.TabIndex = 1
        '
        'ViewSalesPipelineAdmin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.btnOpenSale)
        Me.Controls.Add(Me.ViewSalesPipelineFilter1)
        Me.Controls.Add(Me.ViewSalesPipelineList1)
        Me.Name = "ViewSalesPipelineAdmin"
        Me.Size = New System.Drawing.Size(1044, 559)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ViewSalesPipelineList1 As crm.ViewSalesPipelineList
    Friend WithEvents ViewSalesPipelineFilter1 As crm.ViewSalesPipelineFilter
    Friend WithEvents btnOpenSale As System.Windows.Forms.Button

End Class
