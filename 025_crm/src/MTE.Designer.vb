<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class MTE
    Inherits System.Windows.Forms.UserControl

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

    Friend WithEvents FormsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colFormType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFormName As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colApplication As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colTransmission As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colLender As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colUpdated As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents OpenForm1 As System.Windows.Forms.Button
    Friend WithEvents TrackAll1 As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.FormsGrid = New System.Windows.Forms.DataGridView
        Me.colFormType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFormName = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colApplication = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colTransmission = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colLender = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colUpdated = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.OpenForm1 = New System.Windows.Forms.Button
        Me.TrackAll1 = New System.Windows.Forms.Button
        CType(Me.FormsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'FormsGrid
        '
        Me.FormsGrid.AllowUserToAddRows = False
        Me.FormsGrid.AllowUserToDeleteRows = False
        Me.FormsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.FormsGrid.AutoGenerateColumns = False
        Me.FormsGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.FormsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colFormType, Me.colFormName, Me.colApplication, Me.colTransmission, Me.colLender, Me.colUpdated})
        Me.FormsGrid.Location = New System.Drawing.Point(8, 8)
        Me.FormsGrid.MultiSelect = False
        Me.FormsGrid.Name = "FormsGrid"
        Me.FormsGrid.ReadOnly = True
        Me.FormsGrid.RowHeadersVisible = False
        Me.FormsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.FormsGrid.Size = New System.Drawing.Size(668, 247)
        Me.FormsGrid.TabIndex = 0
        '
        'colFormType
        '
        Me.colFormType.DataPropertyName = "FormType"
        Me.colFormType.HeaderText = "Form"
        Me.colFormType.Name = "colFormType"
        Me.colFormType.Width = 60
        '
        'colFormName
        '
        Me.colFormName.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colFormName.DataPropertyName = "FormName"
        Me.colFormName.HeaderText = "Name"
        Me.colFormName.Name = "colFormName"
        '
        'colApplication
        '
        Me.colApplication.DataPropertyName = "ApplicationStatus"
        Me.colApplication.HeaderText = "Application"
        Me.colApplication.Name = "colApplication"
        Me.colApplication.Width = 100
        '
        'colTransmission
        '
        Me.colTransmission.DataPropertyName = "TransmissionStatus"
        Me.colTransmission.HeaderText = "Transmission"
        Me.colTransmission.Name = "colTransmission"
        Me.colTransmission.Width = 100
        '
        'colLender
        '
        Me.colLender.DataPropertyName = "LenderStatus"
        Me.colLender.HeaderText = "Lender"
        Me.colLender.Name = "colLender"
        Me.colLender.Width = 100
        '
        'colUpdated
        '
        Me.colUpdated.DataPropertyName = "Last_Updated"
        Me.colUpdated.HeaderText = "Updated"
        Me.colUpdated.Name = "colUpdated"
        Me.colUpdated.Width = 90
        '
        'OpenForm1
        '
        Me.OpenForm1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenForm1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenForm1.Location = New System.Drawing.Point(476, 263)
        Me.OpenForm1.Name = "OpenForm1"
        Me.OpenForm1.Size = New System.Drawing.Size(96, 24)
        Me.OpenForm1.TabIndex = 1
        Me.OpenForm1.Text = "Open Form"
        '
        'TrackAll1
        '
        Me.TrackAll1.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.TrackAll1.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.TrackAll1.Location = New System.Drawing.Point(580, 263)
        Me.TrackAll1.Name = "TrackAll1"
        Me.TrackAll1.Size = New System.Drawing.Size(96, 24)
        Me.TrackAll1.TabIndex = 2
        Me.TrackAll1.Text = "Track All"
        '
        'MTE
        '
        Me.Controls.Add(Me.TrackAll1)
        Me.Controls.Add(Me.OpenForm1)
        Me.Controls.Add(Me.FormsGrid)
        Me.ClientSize = New System.Drawing.Size(684, 295)
        Me.Text = "MTE"
        Me.Name = "MTE"
        CType(Me.FormsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
