<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TrainingAndCompetence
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

    Friend WithEvents EventsGrid As System.Windows.Forms.DataGridView
    Friend WithEvents colEventDate As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colEventType As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colCPD As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents colNotes As System.Windows.Forms.DataGridViewTextBoxColumn
    Friend WithEvents NewEvent As System.Windows.Forms.Button
    Friend WithEvents OpenEvent As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.EventsGrid = New System.Windows.Forms.DataGridView
        Me.colEventDate = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colEventType = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colCPD = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.colNotes = New System.Windows.Forms.DataGridViewTextBoxColumn
        Me.NewEvent = New System.Windows.Forms.Button
        Me.OpenEvent = New System.Windows.Forms.Button
        CType(Me.EventsGrid, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.SuspendLayout()
        '
        'EventsGrid
        '
        Me.EventsGrid.AllowUserToAddRows = False
        Me.EventsGrid.AllowUserToDeleteRows = False
        Me.EventsGrid.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.EventsGrid.AutoGenerateColumns = False
        Me.EventsGrid.BackgroundColor = System.Drawing.SystemColors.Window
        Me.EventsGrid.Columns.AddRange(New System.Windows.Forms.DataGridViewColumn() {Me.colEventDate, Me.colEventType, Me.colCPD, Me.colNotes})
        Me.EventsGrid.Location = New System.Drawing.Point(8, 8)
        Me.EventsGrid.MultiSelect = False
        Me.EventsGrid.Name = "EventsGrid"
        Me.EventsGrid.ReadOnly = True
        Me.EventsGrid.RowHeadersVisible = False
        Me.EventsGrid.SelectionMode = System.Windows.Forms.DataGridViewSelectionMode.FullRowSelect
        Me.EventsGrid.Size = New System.Drawing.Size(548, 279)
        Me.EventsGrid.TabIndex = 0
        '
        'colEventDate
        '
        Me.colEventDate.DataPropertyName = "Event_Date"
        Me.colEventDate.HeaderText = "Date"
        Me.colEventDate.Name = "colEventDate"
        Me.colEventDate.Width = 90
        '
        'colEventType
        '
        Me.colEventType.AutoSizeMode = System.Windows.Forms.DataGridViewAutoSizeColumnMode.Fill
        Me.colEventType.DataPropertyName = "Event_Type"
        Me.colEventType.HeaderText = "Event"
        Me.colEventType.Name = "colEventType"
        '
        'colCPD
        '
        Me.colCPD.DataPropertyName = "CPD_hours"
        Me.colCPD.HeaderText = "CPD Hours"
        Me.colCPD.Name = "colCPD"
        Me.colCPD.Width = 70
        '
        'colNotes
        '
        Me.colNotes.DataPropertyName = "Notes"
        Me.colNotes.HeaderText = "Notes"
        Me.colNotes.Name = "colNotes"
        Me.colNotes.Width = 160
        '
        'NewEvent
        '
        Me.NewEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NewEvent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.NewEvent.Location = New System.Drawing.Point(356, 295)
        Me.NewEvent.Name = "NewEvent"
        Me.NewEvent.Size = New System.Drawing.Size(96, 24)
        Me.NewEvent.TabIndex = 1
        Me.NewEvent.Text = "New"
        '
        'OpenEvent
        '
        Me.OpenEvent.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.OpenEvent.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.OpenEvent.Location = New System.Drawing.Point(460, 295)
        Me.OpenEvent.Name = "OpenEvent"
        Me.OpenEvent.Size = New System.Drawing.Size(96, 24)
        Me.OpenEvent.TabIndex = 2
        Me.OpenEvent.Text = "Open"
        '
        'TrainingAndCompetence
        '
        Me.Controls.Add(Me.OpenEvent)
        Me.Controls.Add(Me.NewEvent)
        Me.Controls.Add(Me.EventsGrid)
        Me.ClientSize = New System.Drawing.Size(564, 327)
        Me.Text = "TrainingAndCompetence"
        Me.Name = "TrainingAndCompetence"
        CType(Me.EventsGrid, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ResumeLayout(False)

    End Sub

End Class
