<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientFactFindSelector
    Inherits crm.BaseScreen

    'Form overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.components = New System.ComponentModel.Container
        Me.ClientSummary1 = New crm.ClientSummary
        Me.Label1 = New System.Windows.Forms.Label
        Me.cmdNext = New System.Windows.Forms.Button
        Me.ToolTip1 = New System.Windows.Forms.ToolTip(Me.components)
        Me.NotesPanel = New System.Windows.Forms.Panel
        Me.FFNotes = New crm.Notes
        Me.DividerPanel = New System.Windows.Forms.Panel
        Me.FFSelectorPanel = New System.Windows.Forms.Panel
        Me.ViewSalesInfoList1 = New crm.ViewSalesInfoList
        Me.ViewSalesInfoDetail1 = New crm.ViewSalesInfoDetail
        Me.ViewSalesActionStrip1 = New crm.ViewSalesActionStrip
        Me.NotesPanel.SuspendLayout()
        Me.FFSelectorPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'ClientSummary1
        '
        Me.ClientSummary1.BackColor = System.Drawing.Color.SteelBlue
        Me.ClientSummary1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientSummary1.Location = New System.Drawing.Point(0, 0)
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.Size = New System.Drawing.Size(748, 58)
        Me.ClientSummary1.TabIndex = 0
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(12, 6)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(243, 16)
        Me.Label1.TabIndex = 0
        Me.Label1.Text = "Please select the required sale record"
        '
        'cmdNext
        '
        Me.cmdNext.BackColor = System.Drawing.Color.LightCyan
        Me.cmdNext.ForeColor = System.Drawing.SystemColors.ControlText
        Me.cmdNext.Location = New System.Drawing.Point(650, 420)
        Me.cmdNext.Name = "cmdNext"
        Me.cmdNext.Size = New System.Drawing.Size(80, 24)
        Me.cmdNext.TabIndex = 3
        Me.cmdNext.Text = "Next >>"
        Me.cmdNext.UseVisualStyleBackColor = False
        '
        'NotesPanel
        '
        Me.NotesPanel.Controls.Add(Me.FFNotes)
        Me.NotesPanel.Location = New System.Drawing.Point(0, 507)
        Me.NotesPanel.Name = "NotesPanel"
        Me.NotesPanel.Size = New System.Drawing.Size(748, 197)
        Me.NotesPanel.TabIndex = 5
        '
        'FFNotes
        '
        Me.FFNotes.AllowFilteringWhenReadOnly = False
        Me.FFNotes.Dock = System.Windows.Forms.DockStyle.Fill
        Me.FFNotes.Location = New System.Drawing.Point(0, 0)
        Me.FFNotes.Name = "FFNotes"
        Me.FFNotes.NotesContext = crm.Notes.NotesContextEnum.Enquiry
        Me.FFNotes.Size = New System.Drawing.Size(748, 197)
        Me.FFNotes.TabIndex = 0
        '
        'DividerPanel
        '
        Me.DividerPanel.BackColor = System.Drawing.SystemColors.ControlLight
        Me.DividerPanel.BorderStyle = System.Windows.Forms.BorderStyle.FixedSingle
        Me.DividerPanel.Location = New System.Drawing.Point(5, 508)
        Me.DividerPanel.Margin = New System.Windows.Forms.Padding(0)
        Me.DividerPanel.Name = "DividerPanel"
        Me.DividerPanel.Size = New System.Drawing.Size(739, 1)
        Me.DividerPanel.TabIndex = 2
        '
        'FFSelectorPanel
        '
        Me.FFSelectorPanel.Controls.Add(Me.Label1)
        Me.FFSelectorPanel.Controls.Add(Me.ViewSalesInfoList1)
        Me.FFSelectorPanel.Controls.Add(Me.cmdNext)
        Me.FFSelectorPanel.Controls.Add(Me.ViewSalesInfoDetail1)
        Me.FFSelectorPanel.Controls.Add(Me.ViewSalesActionStrip1)
        Me.FFSelectorPanel.Dock = System.Windows.Forms.DockStyle.Top
        Me.FFSelectorPanel.Location = New System.Drawing.Point(0, 58)
        Me.FFSelectorPanel.Name = "FFSelectorPanel"
        Me.FFSelectorPanel.Size = New System.Drawing.Size(748, 447)
        Me.FFSelectorPanel.TabIndex = 1
        '
        'ViewSalesInfoList1
        '
        Me.ViewSalesInfoList1.Data = Nothing
        Me.ViewSalesInfoList1.Location = New System.Drawing.Point(13, 22)
        Me.ViewSalesInfoList1.Name = "ViewSalesInfoList1"
        Me.ViewSalesInfoList1.SelectedRow = Nothing
        Me.ViewSalesInfoList1.Size = New System.Drawing.Size(717, 196)
        Me.ViewSalesInfoList1.TabIndex = 0
        '
        'ViewSalesInfoDetail1
        '
        Me.ViewSalesInfoDetail1.CreateReasonWhyLetterEnabled = False
        Me.ViewSalesInfoDetail1.Data = Nothing
        Me.ViewSalesInfoDetail1.Location = New System.Drawing.Point(13, 250)
        Me.ViewSalesInfoDetail1.Name = "ViewSalesInfoDetail1"
        Me.ViewSalesInfoDetail1.ReadOnly = False
        Me.ViewSalesInfoDetail1.Size = New System.Drawing.Size(717, 195)
        Me.ViewSalesInfoDetail1.TabIndex = 2
        '
        'ViewSalesActionStrip1
        '
        Me.ViewSalesActionStrip1.DeleteVisible = True
        Me.ViewSalesActionStrip1.Location = New System.Drawing.Point(174, 224)
        Me.ViewSalesActionStrip1.Name = "ViewSalesActionStrip1"
        Me.ViewSalesActionStrip1.Size = New System.Drawing.Size(556, 30)
        Me.ViewSalesActionStrip1.TabIndex = 1
        '
        'ClientFactFindSelector
        '
        Me.Controls.Add(Me.DividerPanel)
        Me.Controls.Add(Me.FFSelectorPanel)
        Me.Controls.Add(Me.NotesPanel)
        Me.Controls.Add(Me.ClientSummary1)
        Me.Name = "ClientFactFindSelector"
        Me.Size = New System.Drawing.Size(748, 706)
        Me.NotesPanel.ResumeLayout(False)
        Me.FFSelectorPanel.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ClientSummary1 As crm.ClientSummary
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents ViewSalesInfoList1 As crm.ViewSalesInfoList
    Friend WithEvents ViewSalesInfoDetail1 As crm.ViewSalesInfoDetail
    Friend WithEvents ViewSalesActionStrip1 As crm.ViewSalesActionStrip
    Friend WithEvents cmdNext As System.Windows.Forms.Button
    Friend WithEvents ToolTip1 As System.Windows.Forms.ToolTip
    Friend WithEvents NotesPanel As System.Windows.Forms.Panel
    Friend WithEvents FFSelectorPanel As System.Windows.Forms.Panel
    Friend WithEvents FFNotes As crm.Notes
    Friend WithEvents DividerPanel As System.Windows.Forms.Panel
End Class
