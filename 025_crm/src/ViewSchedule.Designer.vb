<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewSchedule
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

    Friend WithEvents ScheduleGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colDescription As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colReport As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colFrequency As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNextRun As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEmailTo As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents btnDelete As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ScheduleGrid = New System.Windows.Forms.DataGridView
        Me.colDescription = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colReport = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colFrequency = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNextRun = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colEmailTo = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.btnDelete = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        CType(Me.ScheduleGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'ScheduleGrid
        '
        Me.ScheduleGrid.AllowUserToAddRows = False
        Me.ScheduleGrid.AllowUserToDeleteRows = False
        Me.ScheduleGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ScheduleGrid.AutoGenerateColumns = False
        Me.ScheduleGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.ScheduleGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colDescription, Me.colReport, Me.colFrequency, Me.colNextRun, Me.colEmailTo})
        Me.ScheduleGrid.Location = New System.Drawing.Point(8, 8)
        Me.ScheduleGrid.MultiSelect = False
        Me.ScheduleGrid.Name = "ScheduleGrid"
        Me.ScheduleGrid.ReadOnly = True
        Me.ScheduleGrid.RowHeadersVisible = False
        Me.ScheduleGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.ScheduleGrid.Size = New System.Drawing.Size(704, 312)
        Me.ScheduleGrid.TabIndex = 0
        '
        'colDescription
        '
        Me.colDescription.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colDescription.DataPropertyName = "Description"
        Me.colDescription.HeaderText = "Name"
        Me.colDescription.Name = "colDescription"
        '
        'colReport
        '
        Me.colReport.DataPropertyName = "ReportName"
        Me.colReport.HeaderText = "Report"
        Me.colReport.Name = "colReport"
        Me.colReport.Width = 160
        '
        'colFrequency
        '
        Me.colFrequency.DataPropertyName = "Frequency"
        Me.colFrequency.HeaderText = "Frequency"
        Me.colFrequency.Name = "colFrequency"
        Me.colFrequency.Width = 80
        '
        'colNextRun
        '
        Me.colNextRun.DataPropertyName = "NextRunDate"
        Me.colNextRun.HeaderText = "Next run"
        Me.colNextRun.Name = "colNextRun"
        Me.colNextRun.Width = 90
        '
        'colEmailTo
        '
        Me.colEmailTo.DataPropertyName = "EmailTo"
        Me.colEmailTo.HeaderText = "E-mail to"
        Me.colEmailTo.Name = "colEmailTo"
        Me.colEmailTo.Width = 160
        '
        'btnDelete
        '
        Me.btnDelete.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnDelete.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnDelete.Location = New System.Drawing.Point(512, 328)
        Me.btnDelete.Name = "btnDelete"
        Me.btnDelete.Size = New System.Drawing.Size(96, 24)
        Me.btnDelete.TabIndex = 1
        Me.btnDelete.Text = "Delete"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(616, 328)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(96, 24)
        Me.btnClose.TabIndex = 2
        Me.btnClose.Text = "Close"
        '
        'ViewSchedule
        '
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnDelete)
        Me.Controls.Add(Me.ScheduleGrid)
        Me.ClientSize = New System.Drawing.Size(720, 360)
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Scheduled Reports"
        Me.Name = "ViewSchedule"
        CType(Me.ScheduleGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
