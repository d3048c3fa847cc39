<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Complaint
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub
    Friend WithEvents NewItem As System.Windows.Forms.Button

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer
    Friend WithEvents Panel1 As System.Windows.Forms.Panel
    Friend WithEvents OpenItem As System.Windows.Forms.Button
    Friend WithEvents DeleteItem As System.Windows.Forms.Button

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.NewItem = New System.Windows.Forms.Button
        Me.Panel1 = New System.Windows.Forms.Panel
        Me.DeleteItem = New System.Windows.Forms.Button
        Me.OpenItem = New System.Windows.Forms.Button
        Me.Label1 = New System.Windows.Forms.Label
        Me.FilterComplaint = New System.Windows.Forms.ComboBox
        Me.ComGrid1 = New System.Windows.Forms.DataGridView
        Me.ComGrid_ClientRef = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.UID = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Salutation = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Last_Modified_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Details = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Status = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Created_Date = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Branch = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.Panel1.SuspendLayout()
        CType(Me.ComGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'NewItem
        '
        Me.NewItem.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.NewItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewItem.Location = New System.Drawing.Point(440, 16)
        Me.NewItem.Name = "NewItem"
        Me.NewItem.Size = New System.Drawing.Size(104, 24)
        Me.NewItem.TabIndex = 1
        Me.NewItem.Text = "Add New"
        Me.NewItem.Visible = False
        '
        'Panel1
        '
        Me.Panel1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Panel1.Controls.Add(Me.DeleteItem)
        Me.Panel1.Controls.Add(Me.OpenItem)
        Me.Panel1.Controls.Add(Me.NewItem)
        Me.Panel1.Location = New System.Drawing.Point(0, 344)
        Me.Panel1.Name = "Panel1"
        Me.Panel1.Size = New System.Drawing.Size(672, 48)
        Me.Panel1.TabIndex = 2
        '
        'DeleteItem
        '
        Me.DeleteItem.Location = New System.Drawing.Point(3, 16)
        Me.DeleteItem.Name = "DeleteItem"
        Me.DeleteItem.Size = New System.Drawing.Size(104, 24)
        Me.DeleteItem.TabIndex = 3
        Me.DeleteItem.Text = "Delete"
        Me.DeleteItem.UseVisualStyleBackColor = True
        '
        'OpenItem
        '
        Me.OpenItem.Anchor = System.Windows.Forms.AnchorStyles.Right
        Me.OpenItem.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenItem.Location = New System.Drawing.Point(552, 16)
        Me.OpenItem.Name = "OpenItem"
        Me.OpenItem.Size = New System.Drawing.Size(104, 24)
        Me.OpenItem.TabIndex = 2
        Me.OpenItem.Text = "Open"
        '
        'Label1
        '
        Me.Label1.AutoSize = True
        Me.Label1.Location = New System.Drawing.Point(1, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(111, 13)
        Me.Label1.TabIndex = 3
        Me.Label1.Text = "Filter Complaint Status"
        '
        'FilterComplaint
        '
        Me.FilterComplaint.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.FilterComplaint.FormattingEnabled = True
        Me.FilterComplaint.Items.AddRange(New Object() {"All", "Open", "Closed"})
        Me.FilterComplaint.Location = New System.Drawing.Point(118, 3)
        Me.FilterComplaint.Name = "FilterComplaint"
        Me.FilterComplaint.Size = New System.Drawing.Size(153, 21)
        Me.FilterComplaint.TabIndex = 4
        '
        'ComGrid1
        '
        Me.ComGrid1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ComGrid1.ColumnHeadersHeightSizeMode = System.Windows.Forms.DataGridViewColumnHeadersHeightSizeMode.AutoSize
        Me.ComGrid1.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.ComGrid_ClientRef, Me.UID, Me.Salutation, Me.Last_Modified_Date, Me.Details, Me.Status, Me.Created_Date, Me.Branch})
        Me.ComGrid1.Location = New System.Drawing.Point(0, 35)
        Me.ComGrid1.Name = "ComGrid1"
        Me.ComGrid1.RowHeadersVisible = False
        Me.ComGrid1.Size = New System.Drawing.Size(672, 308)
        Me.ComGrid1.TabIndex = 4
        '
        'ComGrid_ClientRef
        '
        Me.ComGrid_ClientRef.DataPropertyName = "ClientRef"
        Me.ComGrid_ClientRef.HeaderText = "ClientRef"
        Me.ComGrid_ClientRef.Name = "ComGrid_ClientRef"
        Me.ComGrid_ClientRef.Visible = False
        '
        'UID
        '
        Me.UID.DataPropertyName = "UID"
        Me.UID.HeaderText = "UID"
        Me.UID.Name = "UID"
        Me.UID.Visible = False
        '
        'Salutation
        '
        Me.Salutation.DataPropertyName = "Salutation"
        Me.Salutation.HeaderText = "Client"
        Me.Salutation.Name = "Salutation"
        '
        'Last_Modified_Date
        '
        Me.Last_Modified_Date.DataPropertyName = "Last_Modified_Date"
        Me.Last_Modified_Date.HeaderText = "Last Modified"
        Me.Last_Modified_Date.Name = "Last_Modified_Date"
        '
        'Details
        '
        Me.Details.DataPropertyName = "Details"
        Me.Details.HeaderText = "Details"
        Me.Details.Name = "Details"
        Me.Details.Width = 290
        '
        'Status
        '
        Me.Status.DataPropertyName = "Status"
        Me.Status.HeaderText = "Status"
        Me.Status.Name = "Status"
        Me.Status.Width = 75
        '
        'Created_Date
        '
        Me.Created_Date.DataPropertyName = "Created_Date"
        Me.Created_Date.HeaderText = "Created"
        Me.Created_Date.Name = "Created_Date"
        '
        'Branch
        '
        Me.Branch.DataPropertyName = "Users.Branch"
        Me.Branch.HeaderText = "Branch"
        Me.Branch.Name = "Branch"
        Me.Branch.Visible = False
        '
        'Complaint
        '
        Me.Controls.Add(Me.ComGrid1)
        Me.Controls.Add(Me.FilterComplaint)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Panel1)
        Me.Name = "Complaint"
        Me.Size = New System.Drawing.Size(688, 392)
        Me.Panel1.ResumeLayout(False)
        CType(Me.ComGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents FilterComplaint As System.Windows.Forms.ComboBox
    Friend WithEvents ComGrid1 As System.Windows.Forms.DataGridView
    Friend WithEvents ComGrid_ClientRef As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents UID As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Salutation As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Last_Modified_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Details As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Status As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Created_Date As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents Branch As System.Windows.Forms.DataGridViewTextBoxColumn
End Class
