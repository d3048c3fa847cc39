<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportSelector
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
        Me.components = New System.ComponentModel.Container()
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(ReportSelector))
        Me.GroupBox2 = New System.Windows.Forms.GroupBox()
        Me.TreeViewReportLists = New System.Windows.Forms.TreeView()
        Me.ContextMenuStrip1 = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.ToolStripMenuItemRefresh = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemExpandAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemCollapseAll = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemDelete = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemCopyToMarketingReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemCopyToSavedReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemMoveToMarketingReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.ToolStripMenuItemMoveToSavedReports = New System.Windows.Forms.ToolStripMenuItem()
        Me.ImageList1 = New System.Windows.Forms.ImageList(Me.components)
        Me.ToolStripReportList = New System.Windows.Forms.ToolStripStatusLabel()
        Me.ToolStripReport = New System.Windows.Forms.ToolStripStatusLabel()
        Me.StatusStrip1 = New System.Windows.Forms.StatusStrip()
        Me.GroupBox2.SuspendLayout()
        Me.ContextMenuStrip1.SuspendLayout()
        Me.StatusStrip1.SuspendLayout()
        Me.SuspendLayout()
        '
        'GroupBox2
        '
        Me.GroupBox2.Controls.Add(Me.TreeViewReportLists)
        Me.GroupBox2.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox2.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox2.Name = "GroupBox2"
        Me.GroupBox2.Size = New System.Drawing.Size(314, 553)
        Me.GroupBox2.TabIndex = 11
        Me.GroupBox2.TabStop = False
        Me.GroupBox2.Text = "Reports "
        '
        'TreeViewReportLists
        '
        Me.TreeViewReportLists.ContextMenuStrip = Me.ContextMenuStrip1
        Me.TreeViewReportLists.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeViewReportLists.ImageIndex = 0
        Me.TreeViewReportLists.ImageList = Me.ImageList1
        Me.TreeViewReportLists.Location = New System.Drawing.Point(3, 16)
        Me.TreeViewReportLists.Name = "TreeViewReportLists"
        Me.TreeViewReportLists.SelectedImageIndex = 0
        Me.TreeViewReportLists.Size = New System.Drawing.Size(308, 534)
        Me.TreeViewReportLists.TabIndex = 0
        '
        'ContextMenuStrip1
        '
        Me.ContextMenuStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripMenuItemRefresh, Me.ToolStripMenuItemExpandAll, Me.ToolStripMenuItemCollapseAll, Me.ToolStripMenuItemDelete, Me.ToolStripMenuItemCopyToMarketingReports, Me.ToolStripMenuItemCopyToSavedReports, Me.ToolStripMenuItemMoveToMarketingReports, Me.ToolStripMenuItemMoveToSavedReports})
        Me.ContextMenuStrip1.Name = "ContextMenuStrip1"
        Me.ContextMenuStrip1.Size = New System.Drawing.Size(205, 180)
        '
        'ToolStripMenuItemRefresh
        '
        Me.ToolStripMenuItemRefresh.Name = "ToolStripMenuItemRefresh"
        Me.ToolStripMenuItemRefresh.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItemRefresh.Text = "Refresh"
        '
        'ToolStripMenuItemExpandAll
        '
        Me.ToolStripMenuItemExpandAll.Name = "ToolStripMenuItemExpandAll"
        Me.ToolStripMenuItemExpandAll.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItemExpandAll.Text = "Expand All"
        '
        'ToolStripMenuItemCollapseAll
        '
        Me.ToolStripMenuItemCollapseAll.Name = "ToolStripMenuItemCollapseAll"
        Me.ToolStripMenuItemCollapseAll.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItemCollapseAll.Text = "Collapse All"
        '
        'ToolStripMenuItemDelete
        '
        Me.ToolStripMenuItemDelete.Name = "ToolStripMenuItemDelete"
        Me.ToolStripMenuItemDelete.ShortcutKeys = System.Windows.Forms.Keys.Delete
        Me.ToolStripMenuItemDelete.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItemDelete.Text = "Delete"
        Me.ToolStripMenuItemDelete.Visible = False
        '
        'ToolStripMenuItemCopyToMarketingReports
        '
        Me.ToolStripMenuItemCopyToMarketingReports.Name = "ToolStripMenuItemCopyToMarketingReports"
        Me.ToolStripMenuItemCopyToMarketingReports.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItemCopyToMarketingReports.Text = "Copy to Marketing Reports"
        '
        'ToolStripMenuItemCopyToSavedReports
        '
        Me.ToolStripMenuItemCopyToSavedReports.Name = "ToolStripMenuItemCopyToSavedReports"
        Me.ToolStripMenuItemCopyToSavedReports.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItemCopyToSavedReports.Text = "Copy to Saved Reports"
        '
        'ToolStripMenuItemMoveToMarketingReports
        '
        Me.ToolStripMenuItemMoveToMarketingReports.Name = "ToolStripMenuItemMoveToMarketingReports"
        Me.ToolStripMenuItemMoveToMarketingReports.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItemMoveToMarketingReports.Text = "Move to Marketing Reports"
        '
        'ToolStripMenuItemMoveToSavedReports
        '
        Me.ToolStripMenuItemMoveToSavedReports.Name = "ToolStripMenuItemMoveToSavedReports"
        Me.ToolStripMenuItemMoveToSavedReports.Size = New System.Drawing.Size(204, 22)
        Me.ToolStripMenuItemMoveToSavedReports.Text = "Move to Saved Reports"
        '
        'ImageList1
        '
        Me.ImageList1.ImageStream = CType(resources.GetObject("ImageList1.ImageStream"), System.Windows.Forms.ImageListStreamer)
        Me.ImageList1.TransparentColor = System.Drawing.Color.Transparent
        Me.ImageList1.Images.SetKeyName(0, "foldr_24.png")
        Me.ImageList1.Images.SetKeyName(1, "docs_16.png")
        Me.ImageList1.Images.SetKeyName(2, "del_16.png")
        '
        'ToolStripReportList
        '
        Me.ToolStripReportList.Name = "ToolStripReportList"
        Me.ToolStripReportList.Size = New System.Drawing.Size(19, 17)
        Me.ToolStripReportList.Text = "..."
        '
        'ToolStripReport
        '
        Me.ToolStripReport.Name = "ToolStripReport"
        Me.ToolStripReport.Size = New System.Drawing.Size(19, 17)
        Me.ToolStripReport.Text = "..."
        '
        'StatusStrip1
        '
        Me.StatusStrip1.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripReportList, Me.ToolStripReport})
        Me.StatusStrip1.Location = New System.Drawing.Point(0, 553)
        Me.StatusStrip1.Name = "StatusStrip1"
        Me.StatusStrip1.RenderMode = System.Windows.Forms.ToolStripRenderMode.Professional
        Me.StatusStrip1.Size = New System.Drawing.Size(314, 22)
        Me.StatusStrip1.SizingGrip = False
        Me.StatusStrip1.TabIndex = 10
        Me.StatusStrip1.Text = "StatusStrip1"
        '
        'ReportSelector
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.AutoSize = True
        Me.Controls.Add(Me.GroupBox2)
        Me.Controls.Add(Me.StatusStrip1)
        Me.MinimumSize = New System.Drawing.Size(110, 240)
        Me.Name = "ReportSelector"
        Me.Size = New System.Drawing.Size(314, 575)
        Me.GroupBox2.ResumeLayout(False)
        Me.ContextMenuStrip1.ResumeLayout(False)
        Me.StatusStrip1.ResumeLayout(False)
        Me.StatusStrip1.PerformLayout()
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Private WithEvents TreeViewReportLists As System.Windows.Forms.TreeView
    Private WithEvents GroupBox2 As System.Windows.Forms.GroupBox
    Private WithEvents StatusStrip1 As System.Windows.Forms.StatusStrip
    Private WithEvents ContextMenuStrip1 As System.Windows.Forms.ContextMenuStrip
    Private WithEvents ToolStripMenuItemRefresh As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItemExpandAll As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItemCollapseAll As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripMenuItemDelete As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ToolStripReportList As System.Windows.Forms.ToolStripStatusLabel
    Private WithEvents ToolStripReport As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ImageList1 As System.Windows.Forms.ImageList
    Friend WithEvents ToolStripMenuItemCopyToMarketingReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemCopyToSavedReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMoveToMarketingReports As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents ToolStripMenuItemMoveToSavedReports As System.Windows.Forms.ToolStripMenuItem
End Class
