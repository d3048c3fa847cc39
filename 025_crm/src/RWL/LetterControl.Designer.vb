Namespace RWL
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class LetterControl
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
        Me.components = New System.ComponentModel.Container
        Me.ParaText = New System.Windows.Forms.TextBox
        Me.Tree1 = New Infragistics.Win.UltraWinTree.UltraTree
        Me.ContextMenuMoveSection = New System.Windows.Forms.ContextMenuStrip(Me.components)
        Me.RemoveSectionToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoveUpToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.MoveDownToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyToCustomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.CopyAllParagraphsToCustomToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.RemoveAllParagraphsToolStripMenuItem = New System.Windows.Forms.ToolStripMenuItem
        Me.GroupBox1 = New System.Windows.Forms.GroupBox
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.PanelDescription = New System.Windows.Forms.Panel
        Me.DescriptionLabel = New System.Windows.Forms.Label
        CType(Me.Tree1, System.ComponentModel.ISupportInitialize).BeginInit()
        Me.ContextMenuMoveSection.SuspendLayout()
        Me.GroupBox1.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.PanelDescription.SuspendLayout()
        Me.SuspendLayout()
        '
        'ParaText
        '
        Me.ParaText.BorderStyle = System.Windows.Forms.BorderStyle.None
        Me.ParaText.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ParaText.Location = New System.Drawing.Point(3, 16)
        Me.ParaText.Multiline = True
        Me.ParaText.Name = "ParaText"
        Me.ParaText.ReadOnly = True
        Me.ParaText.ScrollBars = System.Windows.Forms.ScrollBars.Vertical
        Me.ParaText.Size = New System.Drawing.Size(579, 125)
        Me.ParaText.TabIndex = 6
        '
        'Tree1
        '
        Me.Tree1.ContextMenuStrip = Me.ContextMenuMoveSection
        Me.Tree1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Tree1.Location = New System.Drawing.Point(0, 17)
        Me.Tree1.Name = "Tree1"
        Me.Tree1.ShowRootLines = False
        Me.Tree1.Size = New System.Drawing.Size(585, 243)
        Me.Tree1.TabIndex = 5
        '
        'ContextMenuMoveSection
        '
        Me.ContextMenuMoveSection.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.RemoveSectionToolStripMenuItem, Me.MoveUpToolStripMenuItem, Me.MoveDownToolStripMenuItem, Me.CopyToCustomToolStripMenuItem, Me.CopyAllParagraphsToCustomToolStripMenuItem, Me.RemoveAllParagraphsToolStripMenuItem})
        Me.ContextMenuMoveSection.Name = "ContextMenu"
        Me.ContextMenuMoveSection.Size = New System.Drawing.Size(194, 158)
        '
        'RemoveSectionToolStripMenuItem
        '
        Me.RemoveSectionToolStripMenuItem.Name = "RemoveSectionToolStripMenuItem"
        Me.RemoveSectionToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.RemoveSectionToolStripMenuItem.Text = "Remove Section"
        Me.RemoveSectionToolStripMenuItem.Visible = False
        '
        'MoveUpToolStripMenuItem
        '
        Me.MoveUpToolStripMenuItem.Name = "MoveUpToolStripMenuItem"
        Me.MoveUpToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.MoveUpToolStripMenuItem.Text = "Move Section Up"
        Me.MoveUpToolStripMenuItem.Visible = False
        '
        'MoveDownToolStripMenuItem
        '
        Me.MoveDownToolStripMenuItem.Name = "MoveDownToolStripMenuItem"
        Me.MoveDownToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.MoveDownToolStripMenuItem.Text = "Move Section Down"
        Me.MoveDownToolStripMenuItem.Visible = False
        '
        'CopyToCustomToolStripMenuItem
        '
        Me.CopyToCustomToolStripMenuItem.Name = "CopyToCustomToolStripMenuItem"
        Me.CopyToCustomToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CopyToCustomToolStripMenuItem.Text = "Copy To Custom"
        Me.CopyToCustomToolStripMenuItem.Visible = False
        '
        'CopyAllParagraphsToCustomToolStripMenuItem
        '
        Me.CopyAllParagraphsToCustomToolStripMenuItem.Name = "CopyAllParagraphsToCustomToolStripMenuItem"
        Me.CopyAllParagraphsToCustomToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.CopyAllParagraphsToCustomToolStripMenuItem.Text = "Copy All To Custom"
        '
        'RemoveAllParagraphsToolStripMenuItem
        '
        Me.RemoveAllParagraphsToolStripMenuItem.Name = "RemoveAllParagraphsToolStripMenuItem"
        Me.RemoveAllParagraphsToolStripMenuItem.Size = New System.Drawing.Size(193, 22)
        Me.RemoveAllParagraphsToolStripMenuItem.Text = "Remove All From Custom"
        Me.RemoveAllParagraphsToolStripMenuItem.Visible = False
        '
        'GroupBox1
        '
        Me.GroupBox1.Controls.Add(Me.ParaText)
        Me.GroupBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.GroupBox1.Location = New System.Drawing.Point(0, 0)
        Me.GroupBox1.Name = "GroupBox1"
        Me.GroupBox1.Size = New System.Drawing.Size(585, 144)
        Me.GroupBox1.TabIndex = 8
        Me.GroupBox1.TabStop = False
        Me.GroupBox1.Text = "Paragraph Text"
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.SplitContainer1.Location = New System.Drawing.Point(0, 0)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.Tree1)
        Me.SplitContainer1.Panel1.Controls.Add(Me.PanelDescription)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.GroupBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(585, 408)
        Me.SplitContainer1.SplitterDistance = 260
        Me.SplitContainer1.TabIndex = 9
        '
        'PanelDescription
        '
        Me.PanelDescription.Controls.Add(Me.DescriptionLabel)
        Me.PanelDescription.Dock = System.Windows.Forms.DockStyle.Top
        Me.PanelDescription.Location = New System.Drawing.Point(0, 0)
        Me.PanelDescription.Name = "PanelDescription"
        Me.PanelDescription.Size = New System.Drawing.Size(585, 17)
        Me.PanelDescription.TabIndex = 7
        Me.PanelDescription.Visible = False
        '
        'DescriptionLabel
        '
        Me.DescriptionLabel.AutoSize = True
        Me.DescriptionLabel.Dock = System.Windows.Forms.DockStyle.Top
        Me.DescriptionLabel.Location = New System.Drawing.Point(0, 0)
        Me.DescriptionLabel.Name = "DescriptionLabel"
        Me.DescriptionLabel.Size = New System.Drawing.Size(39, 13)
        Me.DescriptionLabel.TabIndex = 6
        Me.DescriptionLabel.Text = "Label1"
        '
        'LetterControl
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.SplitContainer1)
        Me.Name = "LetterControl"
        Me.Size = New System.Drawing.Size(585, 408)
        CType(Me.Tree1, System.ComponentModel.ISupportInitialize).EndInit()
        Me.ContextMenuMoveSection.ResumeLayout(False)
        Me.GroupBox1.ResumeLayout(False)
        Me.GroupBox1.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.ResumeLayout(False)
        Me.PanelDescription.ResumeLayout(False)
        Me.PanelDescription.PerformLayout()
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents ContextMenuMoveSection As System.Windows.Forms.ContextMenuStrip
    Friend WithEvents MoveUpToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents MoveDownToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents CopyToCustomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Private WithEvents ParaText As System.Windows.Forms.TextBox
    Private WithEvents Tree1 As Infragistics.Win.UltraWinTree.UltraTree
    Friend WithEvents RemoveSectionToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents GroupBox1 As System.Windows.Forms.GroupBox
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents DescriptionLabel As System.Windows.Forms.Label
    Friend WithEvents PanelDescription As System.Windows.Forms.Panel
    Friend WithEvents CopyAllParagraphsToCustomToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem
    Friend WithEvents RemoveAllParagraphsToolStripMenuItem As System.Windows.Forms.ToolStripMenuItem

End Class
End Namespace
