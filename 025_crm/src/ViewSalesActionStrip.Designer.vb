<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSalesActionStrip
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
        Me.btnCopy = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.btnOpen = New System.Windows.Forms.Button
        Me.btnNew = New System.Windows.Forms.Button
        Me.btnReOpen = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.btnDelete = New System.Windows.Forms.Button
        Me.SaleActionsFlowLayoutPanel = New System.Windows.Forms.FlowLayoutPanel
        Me.SaleActionsFlowLayoutPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'btnCopy
        '
        Me.btnCopy.Enabled = False
        Me.btnCopy.Location = New System.Drawing.Point(284, 3)
        Me.btnCopy.Name = "btnCopy"
        Me.btnCopy.Size = New System.Drawing.Size(86, 23)
        Me.btnCopy.TabIndex = 3
        Me.btnCopy.Text = "Copy Sale"
        Me.ToolTip1.SetToolTip(Me.btnCopy, "Creates a new sale by copying the property details" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "of the selected sale." & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10))
        Me.btnCopy.UseVisualStyleBackColor = True
        '
        'btnClose
        '
        Me.btnClose.Enabled = False
        Me.btnClose.Location = New System.Drawing.Point(192, 3)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(86, 23)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close Sale"
        Me.ToolTip1.SetToolTip(Me.btnClose, "Sets the status of the selected sale to CLOSED" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "if all new business pro" & _
                "ducts are CLOSED.")
        Me.btnClose.UseVisualStyleBackColor = True
        '
        'btnOpen
        '
        Me.btnOpen.Enabled = False
        Me.btnOpen.Location = New System.Drawing.Point(468, 3)
        Me.btnOpen.Name = "btnOpen"
        Me.btnOpen.Size = New System.Drawing.Size(86, 23)
        Me.btnOpen.TabIndex = 5
        Me.btnOpen.Text = "Open Sale"
        Me.ToolTip1.SetToolTip(Me.btnOpen, "Displays the Fact Find for the selected sale.")
        Me.btnOpen.UseVisualStyleBackColor = True
        '
        'btnNew
        '
        Me.btnNew.Enabled = False
        Me.btnNew.Location = New System.Drawing.Point(376, 3)
        Me.btnNew.Name = "btnNew"
        Me.btnNew.Size = New System.Drawing.Size(86, 23)
        Me.btnNew.TabIndex = 4
        Me.btnNew.Text = "New Sale"
        Me.ToolTip1.SetToolTip(Me.btnNew, "Creates a new sale, allowing details for another new mortgage" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "to be entered in the Fact" & _
                " Find along with new preferences and insurances.")
        Me.btnNew.UseVisualStyleBackColor = True
        '
        'btnReOpen
        '
        Me.btnReOpen.Enabled = False
        Me.btnReOpen.Location = New System.Drawing.Point(100, 3)
        Me.btnReOpen.Name = "btnReOpen"
        Me.btnReOpen.Size = New System.Drawing.Size(86, 23)
        Me.btnReOpen.TabIndex = 1
        Me.btnReOpen.Text = "Re-Open Sale"
        Me.ToolTip1.SetToolTip(Me.btnReOpen, "Changes the status of the selected sale to OPEN" & Global.Microsoft.VisualBasic.ChrW(13) & Global.Microsoft.VisualBasic.ChrW(10) & "then displays the Fact Find.")
        Me.btnReOpen.UseVisualStyleBackColor = True
        '
        'btnDelete
        '
        Me.btnDelete.Enabled = False
        Me.btnDelete.Location = New System.Drawing.Point(8, 3)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(86, 23)
        Me.btnDelete.TabIndex = 0
        Me.btnDelete.Text = "Delete Sale"
        Me.ToolTip1.SetToolTip(Me.btnDelete, "Delete the sale")
        Me.btnDelete.UseVisualStyleBackColor = True
        '
        'SaleActionsFlowLayoutPanel
        '
        Me.SaleActionsFlowLayoutPanel.Controls.Add(Me.btnOpen)
        Me.SaleActionsFlowLayoutPanel.Controls.Add(Me.btnNew)
        Me.SaleActionsFlowLayoutPanel.Controls.Add(Me.btnCopy)
        Me.SaleActionsFlowLayoutPanel.Controls.Add(Me.btnClose)
        Me.SaleActionsFlowLayoutPanel.Controls.Add(Me.btnReOpen)
        Me.SaleActionsFlowLayoutPanel.Controls.Add(Me.btnDelete)
        Me.SaleActionsFlowLayoutPanel.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SaleActionsFlowLayoutPanel.FlowDirection = System.Windows.Forms.FlowDirection.RightToLeft
        Me.SaleActionsFlowLayoutPanel.Location = New System.Drawing.Point(3, -1)
        Me.SaleActionsFlowLayoutPanel.Name = "SaleActionsFlowLayoutPanel"
        Me.SaleActionsFlowLayoutPanel.Size = New System.Drawing.Size(557, 28)
        Me.SaleActionsFlowLayoutPanel.TabIndex = 0
        '
        'ViewSalesActionStrip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.SaleActionsFlowLayoutPanel)
        Me.Name = "ViewSalesActionStrip"
        Me.Size = New System.Drawing.Size(563, 29)
        Me.SaleActionsFlowLayoutPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents btnCopy As System.Windows.Forms.Button
    Protected WithEvents btnClose As System.Windows.Forms.Button
    Protected WithEvents btnOpen As System.Windows.Forms.Button
    Protected WithEvents btnNew As System.Windows.Forms.Button
    Protected WithEvents btnReOpen As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Protected WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents SaleActionsFlowLayoutPanel As System.Windows.Forms.FlowLayoutPanel

End Class
