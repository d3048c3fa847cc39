Namespace RWL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AssociateProductsWithRWL
    Inherits System.Windows.Forms.Form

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

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(AssociateProductsWithRWL))
        Me.AssociateProductsView = New System.Windows.Forms.DataGridView
        Me.AssociateProductsView_ID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssociateProductsView_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn
        Me.AssociateProductsView_Type = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssociateProductsView_BasisSubType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssociateProductsView_Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssociateProductsView_Provider = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssociateProductsView_Holder = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssociateProductsView_Application_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssociateProductsView_Effective_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.AssociateProductsView_RWLProductType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Label1 = New System.Windows.Forms.Label
        Me.Ok = New System.Windows.Forms.Button
        Me.Cancel = New System.Windows.Forms.Button
        Me.DeselectAll = New System.Windows.Forms.Button
        Me.SelectAll = New System.Windows.Forms.Button
        Me.AssociateProductsView_RWLProductTypeList = New System.Windows.Forms.ComboBox
        CType(Me.AssociateProductsView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'AssociateProductsView
        '
        Me.AssociateProductsView.AllowUserToAddRows = False
        Me.AssociateProductsView.AllowUserToDeleteRows = False
        Me.AssociateProductsView.AllowUserToResizeRows = False
        Me.AssociateProductsView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.AssociateProductsView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.AssociateProductsView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.AssociateProductsView_ID, Me.AssociateProductsView_Select, Me.AssociateProductsView_Type, Me.AssociateProductsView_BasisSubType, Me.AssociateProductsView_Status, Me.AssociateProductsView_Provider, Me.AssociateProductsView_Holder, Me.AssociateProductsView_Application_Date, Me.AssociateProductsView_Effective_Date, Me.AssociateProductsView_RWLProductType})
        Me.AssociateProductsView.Location = New System.Drawing.Point(15, 29)
        Me.AssociateProductsView.MultiSelect = False
        Me.AssociateProductsView.Name = "AssociateProductsView"
        Me.AssociateProductsView.RowHeadersVisible = False
        Me.AssociateProductsView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.AssociateProductsView.Size = New System.Drawing.Size(895, 367)
        Me.AssociateProductsView.TabIndex = 0
        '
        'AssociateProductsView_ID
        '
        Me.AssociateProductsView_ID.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AssociateProductsView_ID.DataPropertyName = "ID"
        Me.AssociateProductsView_ID.Frozen = True
        Me.AssociateProductsView_ID.HeaderText = "ID"
        Me.AssociateProductsView_ID.Name = "AssociateProductsView_ID"
        Me.AssociateProductsView_ID.Visible = False
        '
        'AssociateProductsView_Select
        '
        Me.AssociateProductsView_Select.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AssociateProductsView_Select.Frozen = True
        Me.AssociateProductsView_Select.HeaderText = ""
        Me.AssociateProductsView_Select.MinimumWidth = 25
        Me.AssociateProductsView_Select.Name = "AssociateProductsView_Select"
        Me.AssociateProductsView_Select.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        Me.AssociateProductsView_Select.Width = 25
        '
        'AssociateProductsView_Type
        '
        Me.AssociateProductsView_Type.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AssociateProductsView_Type.DataPropertyName = "Type"
        Me.AssociateProductsView_Type.HeaderText = "Type"
        Me.AssociateProductsView_Type.Name = "AssociateProductsView_Type"
        Me.AssociateProductsView_Type.Width = 80
        '
        'AssociateProductsView_BasisSubType
        '
        Me.AssociateProductsView_BasisSubType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AssociateProductsView_BasisSubType.DataPropertyName = "Basis"
        Me.AssociateProductsView_BasisSubType.HeaderText = "Sub Type"
        Me.AssociateProductsView_BasisSubType.Name = "AssociateProductsView_BasisSubType"
        '
        'AssociateProductsView_Status
        '
        Me.AssociateProductsView_Status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AssociateProductsView_Status.DataPropertyName = "Status"
        Me.AssociateProductsView_Status.HeaderText = "Status"
        Me.AssociateProductsView_Status.Name = "AssociateProductsView_Status"
        '
        'AssociateProductsView_Provider
        '
        Me.AssociateProductsView_Provider.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.AssociateProductsView_Provider.DataPropertyName = "Provider"
        Me.AssociateProductsView_Provider.HeaderText = "Provider"
        Me.AssociateProductsView_Provider.Name = "AssociateProductsView_Provider"
        '
        'AssociateProductsView_Holder
        '
        Me.AssociateProductsView_Holder.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.AssociateProductsView_Holder.DataPropertyName = "Holder"
        Me.AssociateProductsView_Holder.HeaderText = "Holder"
        Me.AssociateProductsView_Holder.Name = "AssociateProductsView_Holder"
        '
        'AssociateProductsView_Application_Date
        '
        Me.AssociateProductsView_Application_Date.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AssociateProductsView_Application_Date.DataPropertyName = "Application_Date"
        Me.AssociateProductsView_Application_Date.HeaderText = "App Date"
        Me.AssociateProductsView_Application_Date.Name = "AssociateProductsView_Application_Date"
        Me.AssociateProductsView_Application_Date.Width = 90
        '
        'AssociateProductsView_Effective_Date
        '
        Me.AssociateProductsView_Effective_Date.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.AssociateProductsView_Effective_Date.DataPropertyName = "Effective_Date"
        Me.AssociateProductsView_Effective_Date.HeaderText = "Start Date"
        Me.AssociateProductsView_Effective_Date.Name = "AssociateProductsView_Effective_Date"
        Me.AssociateProductsView_Effective_Date.Width = 90
        '
        'AssociateProductsView_RWLProductType
        '
        Me.AssociateProductsView_RWLProductType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.AssociateProductsView_RWLProductType.HeaderText = "RWL Product Type"
        Me.AssociateProductsView_RWLProductType.Name = "AssociateProductsView_RWLProductType"
        Me.AssociateProductsView_RWLProductType.Resizable = System.Windows.Forms.DataGridViewTriState.[False]
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.ForeColor = System.Drawing.Color.Red
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(447, 13)
        Me.Label1.TabIndex = 1
        Me.Label1.Text = "Please select from the following product(s) you wish to associate with the Reason" & _
            " Why Letter:"
        '
        'Ok
        '
        Me.Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ok.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Ok.Enabled = False
        Me.Ok.Location = New System.Drawing.Point(754, 415)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(75, 23)
        Me.Ok.TabIndex = 3
        Me.Ok.Text = "OK"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Cancel
        '
        Me.Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(835, 415)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 4
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'DeselectAll
        '
        Me.DeselectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeselectAll.Location = New System.Drawing.Point(109, 415)
        Me.DeselectAll.Name = "DeselectAll"
        Me.DeselectAll.Size = New System.Drawing.Size(88, 23)
        Me.DeselectAll.TabIndex = 2
        Me.DeselectAll.Text = "Deselect All"
        Me.DeselectAll.UseVisualStyleBackColor = True
        '
        'SelectAll
        '
        Me.SelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SelectAll.Location = New System.Drawing.Point(15, 415)
        Me.SelectAll.Name = "SelectAll"
        Me.SelectAll.Size = New System.Drawing.Size(88, 23)
        Me.SelectAll.TabIndex = 1
        Me.SelectAll.Text = "Select All"
        Me.SelectAll.UseVisualStyleBackColor = True
        '
        'AssociateProductsView_RWLProductTypeList
        '
        Me.AssociateProductsView_RWLProductTypeList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.AssociateProductsView_RWLProductTypeList.FormattingEnabled = True
        Me.AssociateProductsView_RWLProductTypeList.Location = New System.Drawing.Point(687, 85)
        Me.AssociateProductsView_RWLProductTypeList.Name = "AssociateProductsView_RWLProductTypeList"
        Me.AssociateProductsView_RWLProductTypeList.Size = New System.Drawing.Size(121, 21)
        Me.AssociateProductsView_RWLProductTypeList.TabIndex = 11
        '
        'AssociateProductsWithRWL
        '
        Me.AcceptButton = Me.Ok
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(922, 450)
        Me.Controls.Add(Me.AssociateProductsView_RWLProductTypeList)
        Me.Controls.Add(Me.DeselectAll)
        Me.Controls.Add(Me.SelectAll)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.AssociateProductsView)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(661, 382)
        Me.Name = "AssociateProductsWithRWL"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Create Reason Why Letter: "
        CType(Me.AssociateProductsView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents AssociateProductsView As System.Windows.Forms.DataGridView
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents DeselectAll As System.Windows.Forms.Button
    Friend WithEvents SelectAll As System.Windows.Forms.Button
    Friend WithEvents AssociateProductsView_RWLProductTypeList As System.Windows.Forms.ComboBox
    Friend WithEvents AssociateProductsView_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociateProductsView_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents AssociateProductsView_Type As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociateProductsView_BasisSubType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociateProductsView_Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociateProductsView_Provider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociateProductsView_Holder As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociateProductsView_Application_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociateProductsView_Effective_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents AssociateProductsView_RWLProductType As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
End Namespace
