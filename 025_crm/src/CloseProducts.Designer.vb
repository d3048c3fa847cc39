<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CloseProducts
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
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(CloseProducts))
        Me.Label1 = New System.Windows.Forms.Label()
        Me.ProductsView = New System.Windows.Forms.DataGridView()
        Me.ProductsView_ClientRef = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductsView_ID = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductsView_Select = New System.Windows.Forms.DataGridViewCheckBoxColumn()
        Me.ProductsView_Created_Date = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductsView_Provider = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductsView_InitialRate = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductsView_BasisSubType = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductsView_Description_Short = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.ProductsView_Status = New System.Windows.Forms.DataGridViewTextBoxColumn()
        Me.Ok = New System.Windows.Forms.Button()
        Me.Reason = New System.Windows.Forms.TextBox()
        Me.Label2 = New System.Windows.Forms.Label()
        Me.ProductsView_StatusList = New System.Windows.Forms.ComboBox()
        Me.Cancel = New System.Windows.Forms.Button()
        Me.SelectAll = New System.Windows.Forms.Button()
        Me.DeselectAll = New System.Windows.Forms.Button()
        Me.Status = New System.Windows.Forms.ComboBox()
        Me.Label3 = New System.Windows.Forms.Label()
        CType(Me.ProductsView, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(12, 9)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(275, 13)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please select the quotes which have now been rejected:"
        '
        'ProductsView
        '
        Me.ProductsView.AllowUserToAddRows = False
        Me.ProductsView.AllowUserToDeleteRows = False
        Me.ProductsView.AllowUserToResizeColumns = False
        Me.ProductsView.AllowUserToResizeRows = False
        Me.ProductsView.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ProductsView.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ProductsView.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ProductsView_ClientRef, Me.ProductsView_ID, Me.ProductsView_Select, Me.ProductsView_Created_Date, Me.ProductsView_Provider, Me.ProductsView_InitialRate, Me.ProductsView_BasisSubType, Me.ProductsView_Description_Short, Me.ProductsView_Status})
        Me.ProductsView.Location = New System.Drawing.Point(15, 29)
        Me.ProductsView.MultiSelect = False
        Me.ProductsView.Name = "ProductsView"
        Me.ProductsView.RowHeadersVisible = False
        Me.ProductsView.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ProductsView.Size = New System.Drawing.Size(695, 276)
        Me.ProductsView.TabIndex = 1
        '
        'ProductsView_ClientRef
        '
        Me.ProductsView_ClientRef.DataPropertyName = "ClientRef"
        Me.ProductsView_ClientRef.Frozen = True
        Me.ProductsView_ClientRef.HeaderText = ""
        Me.ProductsView_ClientRef.Name = "ProductsView_ClientRef"
        Me.ProductsView_ClientRef.Visible = False
        '
        'ProductsView_ID
        '
        Me.ProductsView_ID.DataPropertyName = "ID"
        Me.ProductsView_ID.Frozen = True
        Me.ProductsView_ID.HeaderText = ""
        Me.ProductsView_ID.Name = "ProductsView_ID"
        Me.ProductsView_ID.Visible = False
        '
        'ProductsView_Select
        '
        Me.ProductsView_Select.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ProductsView_Select.Frozen = True
        Me.ProductsView_Select.HeaderText = ""
        Me.ProductsView_Select.MinimumWidth = 25
        Me.ProductsView_Select.Name = "ProductsView_Select"
        Me.ProductsView_Select.Width = 25
        '
        'ProductsView_Created_Date
        '
        Me.ProductsView_Created_Date.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductsView_Created_Date.DataPropertyName = "Created_Date"
        Me.ProductsView_Created_Date.FillWeight = 106.2606!
        Me.ProductsView_Created_Date.HeaderText = "Date/Time"
        Me.ProductsView_Created_Date.Name = "ProductsView_Created_Date"
        '
        'ProductsView_Provider
        '
        Me.ProductsView_Provider.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductsView_Provider.DataPropertyName = "Provider"
        Me.ProductsView_Provider.FillWeight = 106.2606!
        Me.ProductsView_Provider.HeaderText = "Provider"
        Me.ProductsView_Provider.Name = "ProductsView_Provider"
        '
        'ProductsView_InitialRate
        '
        Me.ProductsView_InitialRate.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.None
        Me.ProductsView_InitialRate.DataPropertyName = "CurrentRate"
        Me.ProductsView_InitialRate.HeaderText = "Initial Rate"
        Me.ProductsView_InitialRate.Name = "ProductsView_InitialRate"
        Me.ProductsView_InitialRate.Width = 80
        '
        'ProductsView_BasisSubType
        '
        Me.ProductsView_BasisSubType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductsView_BasisSubType.DataPropertyName = "Basis"
        Me.ProductsView_BasisSubType.HeaderText = "Basis"
        Me.ProductsView_BasisSubType.Name = "ProductsView_BasisSubType"
        '
        'ProductsView_Description_Short
        '
        Me.ProductsView_Description_Short.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductsView_Description_Short.DataPropertyName = "Description_Short"
        Me.ProductsView_Description_Short.HeaderText = "Description"
        Me.ProductsView_Description_Short.Name = "ProductsView_Description_Short"
        '
        'ProductsView_Status
        '
        Me.ProductsView_Status.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.ProductsView_Status.DataPropertyName = "Status"
        Me.ProductsView_Status.FillWeight = 106.2606!
        Me.ProductsView_Status.HeaderText = "Status"
        Me.ProductsView_Status.Name = "ProductsView_Status"
        '
        'Ok
        '
        Me.Ok.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Ok.Enabled = False
        Me.Ok.Location = New System.Drawing.Point(554, 416)
        Me.Ok.Name = "Ok"
        Me.Ok.Size = New System.Drawing.Size(75, 23)
        Me.Ok.TabIndex = 2
        Me.Ok.Text = "OK"
        Me.Ok.UseVisualStyleBackColor = True
        '
        'Reason
        '
        Me.Reason.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Reason.Location = New System.Drawing.Point(65, 348)
        Me.Reason.MaxLength = 255
        Me.Reason.Multiline = True
        Me.Reason.Name = "Reason"
        Me.Reason.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.Reason.Size = New System.Drawing.Size(645, 34)
        Me.Reason.TabIndex = 3
        '
        'Label2
        '
        Me.Label2.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label2.AutoSize = True
        Me.Label2.Location = New System.Drawing.Point(12, 348)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(47, 13)
        Me.Label2.TabIndex = 4
        Me.Label2.Text = "Reason:"
        '
        'ProductsView_StatusList
        '
        Me.ProductsView_StatusList.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.ProductsView_StatusList.FormattingEnabled = True
        Me.ProductsView_StatusList.Location = New System.Drawing.Point(586, 59)
        Me.ProductsView_StatusList.Name = "ProductsView_StatusList"
        Me.ProductsView_StatusList.Size = New System.Drawing.Size(121, 21)
        Me.ProductsView_StatusList.TabIndex = 5
        Me.ProductsView_StatusList.Visible = False
        '
        'Cancel
        '
        Me.Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel.Location = New System.Drawing.Point(635, 416)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 6
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'SelectAll
        '
        Me.SelectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.SelectAll.Location = New System.Drawing.Point(15, 416)
        Me.SelectAll.Name = "SelectAll"
        Me.SelectAll.Size = New System.Drawing.Size(88, 23)
        Me.SelectAll.TabIndex = 7
        Me.SelectAll.Text = "Select All"
        Me.SelectAll.UseVisualStyleBackColor = True
        '
        'DeselectAll
        '
        Me.DeselectAll.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.DeselectAll.Location = New System.Drawing.Point(109, 416)
        Me.DeselectAll.Name = "DeselectAll"
        Me.DeselectAll.Size = New System.Drawing.Size(88, 23)
        Me.DeselectAll.TabIndex = 8
        Me.DeselectAll.Text = "Deselect All"
        Me.DeselectAll.UseVisualStyleBackColor = True
        '
        'Status
        '
        Me.Status.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Status.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.Status.FormattingEnabled = True
        Me.Status.Location = New System.Drawing.Point(65, 321)
        Me.Status.Name = "Status"
        Me.Status.Size = New System.Drawing.Size(132, 21)
        Me.Status.TabIndex = 9
        '
        'Label3
        '
        Me.Label3.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.Label3.AutoSize = True
        Me.Label3.Location = New System.Drawing.Point(12, 321)
        Me.Label3.Name = "Label3"
        Me.Label3.Size = New System.Drawing.Size(40, 13)
        Me.Label3.TabIndex = 10
        Me.Label3.Text = "Status:"
        '
        'CloseProducts
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel
        Me.ClientSize = New System.Drawing.Size(722, 451)
        Me.Controls.Add(Me.Label3)
        Me.Controls.Add(Me.Status)
        Me.Controls.Add(Me.DeselectAll)
        Me.Controls.Add(Me.SelectAll)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.ProductsView_StatusList)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Reason)
        Me.Controls.Add(Me.Ok)
        Me.Controls.Add(Me.ProductsView)
        Me.Controls.Add(Me.Label1)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.MinimumSize = New System.Drawing.Size(730, 485)
        Me.Name = "CloseProducts"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Close Products"
        CType(Me.ProductsView, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ProductsView As System.Windows.Forms.DataGridView
    Friend WithEvents Ok As System.Windows.Forms.Button
    Friend WithEvents Reason As System.Windows.Forms.TextBox
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents ProductsView_StatusList As System.Windows.Forms.ComboBox
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents SelectAll As System.Windows.Forms.Button
    Friend WithEvents DeselectAll As System.Windows.Forms.Button
    Friend WithEvents Status As System.Windows.Forms.ComboBox
    Friend WithEvents Label3 As System.Windows.Forms.Label
    Friend WithEvents ProductsView_ClientRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductsView_ID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductsView_Select As System.Windows.Forms.DataGridViewCheckBoxColumn
    Friend WithEvents ProductsView_Created_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductsView_Provider As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductsView_InitialRate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductsView_BasisSubType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductsView_Description_Short As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents ProductsView_Status As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
