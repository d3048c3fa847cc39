<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSalesPipelineFilter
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
        Me.gbxSalesFilter = New System.Windows.Forms.GroupBox
        Me.ViewBranchDropdownList1 = New ViewBranchDropdownList
        Me.ViewAdvisorDropdownList1 = New ViewAdvisorDropdownList
        Me.MonthsCheckBox = New System.Windows.Forms.CheckBox
        Me.MonthsComboBox = New System.Windows.Forms.ComboBox
        Me.MonthsLabel = New System.Windows.Forms.Label
        Me.gbxSalesFilter.SuspendLayout()
        Me.SuspendLayout()
        '
        'gbxSalesFilter
        '
        Me.gbxSalesFilter.Controls.Add(Me.ViewBranchDropdownList1)
        Me.gbxSalesFilter.Controls.Add(Me.ViewAdvisorDropdownList1)
        Me.gbxSalesFilter.Location = New System.Drawing.Point(0, 0)
        Me.gbxSalesFilter.Name = "gbxSalesFilter"
        Me.gbxSalesFilter.Size = New System.Drawing.Size(365, 77)
        Me.gbxSalesFilter.TabIndex = 0
        Me.gbxSalesFilter.TabStop = False
        Me.gbxSalesFilter.Text = "Filter sales by"
        '
        'ViewBranchDropdownList1
        '
        Me.ViewBranchDropdownList1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewBranchDropdownList1.Location = New System.Drawing.Point(6, 46)
        Me.ViewBranchDropdownList1.Name = "ViewBranchDropdownList1"
        Me.ViewBranchDropdownList1.ReadOnly = False
        Me.ViewBranchDropdownList1.SelectedBranch = ""
        Me.ViewBranchDropdownList1.Size = New System.Drawing.Size(349, 22)
        Me.ViewBranchDropdownList1.TabIndex = 1
        '
        'ViewAdvisorDropdownList1
        '
        Me.ViewAdvisorDropdownList1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ViewAdvisorDropdownList1.Location = New System.Drawing.Point(6, 19)
        Me.ViewAdvisorDropdownList1.Name = "ViewAdvisorDropdownList1"
        Me.ViewAdvisorDropdownList1.ReadOnly = False
        Me.ViewAdvisorDropdownList1.SelectedAdvisor = ""
        Me.ViewAdvisorDropdownList1.Size = New System.Drawing.Size(347, 21)
        Me.ViewAdvisorDropdownList1.TabIndex = 0
        '
        'MonthsCheckBox
        '
        Me.MonthsCheckBox.AutoSize = True
        Me.MonthsCheckBox.Location = New System.Drawing.Point(384, 22)
        Me.MonthsCheckBox.Name = "MonthsCheckBox"
        Me.MonthsCheckBox.Size = New System.Drawing.Size(128, 17)
        Me.MonthsCheckBox.TabIndex = 1
        Me.MonthsCheckBox.Text = "Filter sales older than "
        Me.MonthsCheckBox.UseVisualStyleBackColor = True
        '
        'MonthsComboBox
        '
        Me.MonthsComboBox.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.MonthsComboBox.FormattingEnabled = True
        Me.MonthsComboBox.Items.AddRange(New Object() {"3", "6", "9", "12"})
        Me.MonthsComboBox.Location = New System.Drawing.Point(524, 20)
        Me.MonthsComboBox.Name = "MonthsComboBox"
        Me.MonthsComboBox.Size = New System.Drawing.Size(44, 21)
        Me.MonthsComboBox.TabIndex = 2
        '
        'MonthsLabel
        '
        Me.MonthsLabel.AutoSize = True
        Me.MonthsLabel.Location = New System.Drawing.Point(571, 24)
        Me.MonthsLabel.Name = "MonthsLabel"
        Me.MonthsLabel.Size = New System.Drawing.Size(41, 13)
        Me.MonthsLabel.TabIndex = 3
        Me.MonthsLabel.Text = "months"
        '
        'ViewSalesPipelineFilter
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.MonthsLabel)
        Me.Controls.Add(Me.MonthsComboBox)
        Me.Controls.Add(Me.MonthsCheckBox)
        Me.Controls.Add(Me.gbxSalesFilter)
        Me.Name = "ViewSalesPipelineFilter"
        Me.Size = New System.Drawing.Size(618, 77)
        Me.gbxSalesFilter.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents gbxSalesFilter As System.Windows.Forms.GroupBox
    Protected WithEvents ViewAdvisorDropdownList1 As crm.ViewAdvisorDropdownList
    Protected WithEvents ViewBranchDropdownList1 As crm.ViewBranchDropdownList
    Friend WithEvents MonthsCheckBox As System.Windows.Forms.CheckBox
    Friend WithEvents MonthsComboBox As System.Windows.Forms.ComboBox
    Friend WithEvents MonthsLabel As System.Windows.Forms.Label

End Class
