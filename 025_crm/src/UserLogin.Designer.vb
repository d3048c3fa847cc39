<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class UserLogin
    Inherits System.Windows.Forms.UserControl

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
        Me.OpenLogin = New System.Windows.Forms.Button
        Me.NewLogin = New System.Windows.Forms.Button
        Me.LoginsGrid = New System.Windows.Forms.DataGrid
        Me.LoginsTableStyle = New System.Windows.Forms.DataGridTableStyle
        Me.DataGridTextBoxColumn5 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn6 = New System.Windows.Forms.DataGridTextBoxColumn
        Me.DataGridTextBoxColumn8 = New System.Windows.Forms.DataGridTextBoxColumn
        CType(Me.LoginsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'OpenLogin
        '
        Me.OpenLogin.Location = New System.Drawing.Point(360, 288)
        Me.OpenLogin.Name = "OpenLogin"
        Me.OpenLogin.Size = New System.Drawing.Size(88, 24)
        Me.OpenLogin.TabIndex = 1
        Me.OpenLogin.Text = "Open"
        '
        'NewLogin
        '
        Me.NewLogin.Location = New System.Drawing.Point(456, 288)
        Me.NewLogin.Name = "NewLogin"
        Me.NewLogin.Size = New System.Drawing.Size(88, 24)
        Me.NewLogin.TabIndex = 2
        Me.NewLogin.Text = "New"
        '
        'LoginsGrid
        '
        Me.LoginsGrid.CaptionVisible = False
        Me.LoginsGrid.DataMember = ""
        Me.LoginsGrid.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.LoginsGrid.Location = New System.Drawing.Point(0, 0)
        Me.LoginsGrid.Name = "LoginsGrid"
        Me.LoginsGrid.ReadOnly = True
        Me.LoginsGrid.Size = New System.Drawing.Size(552, 272)
        Me.LoginsGrid.TabIndex = 0
        Me.LoginsGrid.TableStyles.AddRange(New System.Windows.Forms.DataGridTableStyle() {Me.LoginsTableStyle})
        '
        'LoginsTableStyle
        '
        Me.LoginsTableStyle.DataGrid = Me.LoginsGrid
        Me.LoginsTableStyle.GridColumnStyles.AddRange(New System.Windows.Forms.DataGridColumnStyle() {Me.DataGridTextBoxColumn5, Me.DataGridTextBoxColumn6, Me.DataGridTextBoxColumn8})
        Me.LoginsTableStyle.HeaderForeColor = System.Drawing.SystemColors.ControlText
        Me.LoginsTableStyle.MappingName = "UserLogins"
        Me.LoginsTableStyle.RowHeadersVisible = False
        '
        'DataGridTextBoxColumn5
        '
        Me.DataGridTextBoxColumn5.Format = ""
        Me.DataGridTextBoxColumn5.FormatInfo = Nothing
        Me.DataGridTextBoxColumn5.HeaderText = "Account Name"
        Me.DataGridTextBoxColumn5.MappingName = "AccountName"
        Me.DataGridTextBoxColumn5.Width = 99
        '
        'DataGridTextBoxColumn6
        '
        Me.DataGridTextBoxColumn6.Format = ""
        Me.DataGridTextBoxColumn6.FormatInfo = Nothing
        Me.DataGridTextBoxColumn6.HeaderText = "User Name"
        Me.DataGridTextBoxColumn6.MappingName = "UserName"
        Me.DataGridTextBoxColumn6.Width = 105
        '
        'DataGridTextBoxColumn8
        '
        Me.DataGridTextBoxColumn8.Format = ""
        Me.DataGridTextBoxColumn8.FormatInfo = Nothing
        Me.DataGridTextBoxColumn8.HeaderText = "Notes"
        Me.DataGridTextBoxColumn8.MappingName = "Notes"
        Me.DataGridTextBoxColumn8.NullText = ""
        Me.DataGridTextBoxColumn8.Width = 200
        '
        'UserLogin
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Inherit
        Me.Controls.Add(Me.OpenLogin)
        Me.Controls.Add(Me.NewLogin)
        Me.Controls.Add(Me.LoginsGrid)
        Me.Name = "UserLogin"
        Me.Size = New System.Drawing.Size(557, 318)
        CType(Me.LoginsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents OpenLogin As System.Windows.Forms.Button
    Friend WithEvents NewLogin As System.Windows.Forms.Button
    Friend WithEvents LoginsGrid As System.Windows.Forms.DataGrid
    Friend WithEvents LoginsTableStyle As System.Windows.Forms.DataGridTableStyle
    Friend WithEvents DataGridTextBoxColumn5 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn6 As System.Windows.Forms.DataGridTextBoxColumn
    Friend WithEvents DataGridTextBoxColumn8 As System.Windows.Forms.DataGridTextBoxColumn

End Class
