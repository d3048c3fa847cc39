Partial Class ClientList
    Inherits System.Windows.Forms.Form

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Public WithEvents DataGrid1 As System.Windows.Forms.DataGrid
    Friend WithEvents DataGridTextBoxColumn1 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridBoolColumn1 As System.Windows.Forms.DataGridBoolColumn
    Friend WithEvents DataGridTextBoxColumn2 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Button1 As System.Windows.Forms.Button
    Friend WithEvents DataGridTextBoxColumn3 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn4 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents Button2 As System.Windows.Forms.Button
    Public WithEvents BtnImportAll As System.Windows.Forms.Button
    Public WithEvents LabelHeading As System.Windows.Forms.Label
    Friend WithEvents TrigoldDataGridTableStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents MBLDataGridTableStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn7 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents SyncDataGridTableStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn
    Private WithEvents DataGridBoolColumn3 As System.Windows.Forms.DataGridBoolColumn
    Friend WithEvents DataGridTextBoxColumn9 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn10 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn11 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents SelectAll As System.Windows.Forms.Button
    Friend WithEvents UnSelectAll As System.Windows.Forms.Button
    Friend WithEvents DataGridBoolColumn2 As System.Windows.Forms.DataGridBoolColumn
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.DataGrid1 = New System.Windows.Forms.DataGrid
        Me.TrigoldDataGridTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn1 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridBoolColumn1 = New System.Windows.Forms.DataGridBoolColumn
        Me.DataGridTextBoxColumn2 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn3 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn4 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.MBLDataGridTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridBoolColumn2 = New System.Windows.Forms.DataGridBoolColumn
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn7 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.SyncDataGridTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridBoolColumn3 = New System.Windows.Forms.DataGridBoolColumn
        Me.DataGridTextBoxColumn9 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn10 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn11 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.Button1 = New System.Windows.Forms.Button
        Me.Button2 = New System.Windows.Forms.Button
        Me.BtnImportAll = New System.Windows.Forms.Button
        Me.LabelHeading = New System.Windows.Forms.Label
        Me.SelectAll = New System.Windows.Forms.Button
        Me.UnSelectAll = New System.Windows.Forms.Button
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'DataGrid1
        '
        Me.DataGrid1.DataMember = ""
        Me.DataGrid1.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.DataGrid1.Location = New System.Drawing.Point(8, 24)
        Me.DataGrid1.Name = "DataGrid1"
        Me.DataGrid1.Size = New System.Drawing.Size(488, 256)
        Me.DataGrid1.TabIndex = 0
        Me.DataGrid1.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.TrigoldDataGridTableStyle, Me.MBLDataGridTableStyle, Me.SyncDataGridTableStyle})
        '
        'TrigoldDataGridTableStyle
        '
        Me.TrigoldDataGridTableStyle.DataGrid = Me.DataGrid1
        Me.TrigoldDataGridTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn1, Me.DataGridBoolColumn1, Me.DataGridTextBoxColumn2, Me.DataGridTextBoxColumn3, Me.DataGridTextBoxColumn4})
        Me.TrigoldDataGridTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.TrigoldDataGridTableStyle.MappingName = "Trigold"
        Me.TrigoldDataGridTableStyle.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn1
        '
        Me.DataGridTextBoxColumn1.Format = ""
        Me.DataGridTextBoxColumn1.FormatInfo = Nothing
        Me.DataGridTextBoxColumn1.HeaderText = "case"
        Me.DataGridTextBoxColumn1.MappingName = "case"
        Me.DataGridTextBoxColumn1.Width = 0
        '
        'DataGridBoolColumn1
        '
        Me.DataGridBoolColumn1.AllowNull = False
        Me.DataGridBoolColumn1.HeaderText = "Import"
        Me.DataGridBoolColumn1.MappingName = "Import"
        Me.DataGridBoolColumn1.NullText = ""
        Me.DataGridBoolColumn1.NullValue = CType("false", Object)
        Me.DataGridBoolColumn1.Width = 60
        '
        'DataGridTextBoxColumn2
        '
        Me.DataGridTextBoxColumn2.Format = ""
        Me.DataGridTextBoxColumn2.FormatInfo = Nothing
        Me.DataGridTextBoxColumn2.HeaderText = "Ref"
        Me.DataGridTextBoxColumn2.MappingName = "Ref"
        Me.DataGridTextBoxColumn2.ReadOnly = True
        Me.DataGridTextBoxColumn2.Width = 75
        '
        'DataGridTextBoxColumn3
        '
        Me.DataGridTextBoxColumn3.Format = ""
        Me.DataGridTextBoxColumn3.FormatInfo = Nothing
        Me.DataGridTextBoxColumn3.HeaderText = "Created"
        Me.DataGridTextBoxColumn3.MappingName = "Date"
        Me.DataGridTextBoxColumn3.ReadOnly = True
        Me.DataGridTextBoxColumn3.Width = 105
        '
        'DataGridTextBoxColumn4
        '
        Me.DataGridTextBoxColumn4.Format = ""
        Me.DataGridTextBoxColumn4.FormatInfo = Nothing
        Me.DataGridTextBoxColumn4.HeaderText = "Surname"
        Me.DataGridTextBoxColumn4.MappingName = "surname1"
        Me.DataGridTextBoxColumn4.NullText = ""
        Me.DataGridTextBoxColumn4.ReadOnly = True
        Me.DataGridTextBoxColumn4.Width = 75
        '
        'MBLDataGridTableStyle
        '
        Me.MBLDataGridTableStyle.DataGrid = Me.DataGrid1
        Me.MBLDataGridTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn5, Me.DataGridBoolColumn2, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn7})
        Me.MBLDataGridTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.MBLDataGridTableStyle.MappingName = "MBL"
        Me.MBLDataGridTableStyle.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.MappingName = "Client_ID"
        Me.DataGridTextBoxColumn5.Width = 0
        '
        'DataGridBoolColumn2
        '
        Me.DataGridBoolColumn2.HeaderText = "Import"
        Me.DataGridBoolColumn2.MappingName = "Import"
        Me.DataGridBoolColumn2.NullText = ""
        Me.DataGridBoolColumn2.Width = 75
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "Client"
        Me.DataGridTextBoxColumn6.MappingName = "LongName (Client)"
        Me.DataGridTextBoxColumn6.Width = 200
        '
        'DataGridTextBoxColumn7
        '
        Me.DataGridTextBoxColumn7.Format = ""
        Me.DataGridTextBoxColumn7.FormatInfo = Nothing
        Me.DataGridTextBoxColumn7.HeaderText = "DOB"
        Me.DataGridTextBoxColumn7.MappingName = "DOB (Client)#"
        Me.DataGridTextBoxColumn7.Width = 75
        '
        'SyncDataGridTableStyle
        '
        Me.SyncDataGridTableStyle.DataGrid = Me.DataGrid1
        Me.SyncDataGridTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn8, Me.DataGridBoolColumn3, Me.DataGridTextBoxColumn9, Me.DataGridTextBoxColumn10, Me.DataGridTextBoxColumn11})
        Me.SyncDataGridTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.SyncDataGridTableStyle.MappingName = "Sync"
        Me.SyncDataGridTableStyle.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Format = ""
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "ClientRef"
        Me.DataGridTextBoxColumn8.MappingName = "ClientRef"
        Me.DataGridTextBoxColumn8.ReadOnly = True
        Me.DataGridTextBoxColumn8.Width = 0
        '
        'DataGridBoolColumn3
        '
        Me.DataGridBoolColumn3.Alignment = System.Windows.Forms.HorizontalAlignment.Center
        Me.DataGridBoolColumn3.AllowNull = False
        Me.DataGridBoolColumn3.HeaderText = "Offline"
        Me.DataGridBoolColumn3.MappingName = "LockedOffline"
        Me.DataGridBoolColumn3.NullValue = CType("0", Object)
        Me.DataGridBoolColumn3.Width = 75
        '
        'DataGridTextBoxColumn9
        '
        Me.DataGridTextBoxColumn9.Format = ""
        Me.DataGridTextBoxColumn9.FormatInfo = Nothing
        Me.DataGridTextBoxColumn9.HeaderText = "FirstName"
        Me.DataGridTextBoxColumn9.MappingName = "FirstName_1"
        Me.DataGridTextBoxColumn9.Width = 75
        '
        'DataGridTextBoxColumn10
        '
        Me.DataGridTextBoxColumn10.Format = ""
        Me.DataGridTextBoxColumn10.FormatInfo = Nothing
        Me.DataGridTextBoxColumn10.HeaderText = "Surname"
        Me.DataGridTextBoxColumn10.MappingName = "Surname_1"
        Me.DataGridTextBoxColumn10.Width = 75
        '
        'DataGridTextBoxColumn11
        '
        Me.DataGridTextBoxColumn11.Format = ""
        Me.DataGridTextBoxColumn11.FormatInfo = Nothing
        Me.DataGridTextBoxColumn11.HeaderText = "Last Modified"
        Me.DataGridTextBoxColumn11.MappingName = "Last_Modified_Date"
        Me.DataGridTextBoxColumn11.Width = 99
        '
        'Button1
        '
        Me.Button1.DialogResult = System.Windows.Forms.DialogResult.OK
        Me.Button1.Location = New System.Drawing.Point(310, 288)
        Me.Button1.Name = "Button1"
        Me.Button1.Size = New System.Drawing.Size(88, 24)
        Me.Button1.TabIndex = 1
        Me.Button1.Text = "OK"
        '
        'Button2
        '
        Me.Button2.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Button2.Location = New System.Drawing.Point(404, 288)
        Me.Button2.Name = "Button2"
        Me.Button2.Size = New System.Drawing.Size(88, 24)
        Me.Button2.TabIndex = 2
        Me.Button2.Text = "Cancel"
        '
        'BtnImportAll
        '
        Me.BtnImportAll.DialogResult = System.Windows.Forms.DialogResult.Yes
        Me.BtnImportAll.Location = New System.Drawing.Point(8, 288)
        Me.BtnImportAll.Name = "BtnImportAll"
        Me.BtnImportAll.Size = New System.Drawing.Size(120, 24)
        Me.BtnImportAll.TabIndex = 3
        Me.BtnImportAll.Text = "Import All"
        '
        'LabelHeading
        '
        Me.LabelHeading.Location = New System.Drawing.Point(8, 8)
        Me.LabelHeading.Name = "LabelHeading"
        Me.LabelHeading.Size = New System.Drawing.Size(484, 24)
        Me.LabelHeading.TabIndex = 4
        Me.LabelHeading.Text = "Please tick the clients you wish to import"
        '
        'SelectAll
        '
        Me.SelectAll.Location = New System.Drawing.Point(8, 289)
        Me.SelectAll.Name = "SelectAll"
        Me.SelectAll.Size = New System.Drawing.Size(96, 23)
        Me.SelectAll.TabIndex = 5
        Me.SelectAll.Text = "Select All"
        Me.SelectAll.UseVisualStyleBackColor = True
        '
        'UnSelectAll
        '
        Me.UnSelectAll.Location = New System.Drawing.Point(110, 289)
        Me.UnSelectAll.Name = "UnSelectAll"
        Me.UnSelectAll.Size = New System.Drawing.Size(96, 23)
        Me.UnSelectAll.TabIndex = 6
        Me.UnSelectAll.Text = "De-Select All"
        Me.UnSelectAll.UseVisualStyleBackColor = True
        '
        'ClientList
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(504, 317)
        Me.Controls.Add(Me.UnSelectAll)
        Me.Controls.Add(Me.SelectAll)
        Me.Controls.Add(Me.DataGrid1)
        Me.Controls.Add(Me.LabelHeading)
        Me.Controls.Add(Me.BtnImportAll)
        Me.Controls.Add(Me.Button2)
        Me.Controls.Add(Me.Button1)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ClientList"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "ClientList"
        CType(Me.DataGrid1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
