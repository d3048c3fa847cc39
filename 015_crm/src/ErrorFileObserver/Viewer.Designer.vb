Namespace ErrorFileObserver
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class Viewer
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
        Me.components = New System.ComponentModel.Container
        Dim resources As System.ComponentModel.ComponentResourceManager = New System.ComponentModel.ComponentResourceManager(GetType(Viewer))
        Me.Cancel_Button = New System.Windows.Forms.Button
        Me.TreeView1 = New System.Windows.Forms.TreeView
        Me.ButtonClearFile = New System.Windows.Forms.Button
        Me.StatusStripErrorFileWatcher = New System.Windows.Forms.StatusStrip
        Me.ToolStripStatusFP = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolStripStatusErrorFilePath = New System.Windows.Forms.ToolStripStatusLabel
        Me.ToolTipErrorFileWatcher = New System.Windows.Forms.ToolTip(Me.components)
        Me.SplitContainer1 = New System.Windows.Forms.SplitContainer
        Me.TextBox1 = New System.Windows.Forms.TextBox
        Me.StatusStripErrorFileWatcher.SuspendLayout()
        Me.SplitContainer1.Panel1.SuspendLayout()
        Me.SplitContainer1.Panel2.SuspendLayout()
        Me.SplitContainer1.SuspendLayout()
        Me.SuspendLayout()
        '
        'Cancel_Button
        '
        Me.Cancel_Button.Anchor = System.Windows.Forms.AnchorStyles.None
        Me.Cancel_Button.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.Cancel_Button.Location = New System.Drawing.Point(532, 597)
        Me.Cancel_Button.Name = "Cancel_Button"
        Me.Cancel_Button.Size = New System.Drawing.Size(67, 23)
        Me.Cancel_Button.TabIndex = 1
        Me.Cancel_Button.Text = "Close"
        '
        'TreeView1
        '
        Me.TreeView1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TreeView1.Location = New System.Drawing.Point(0, 0)
        Me.TreeView1.Name = "TreeView1"
        Me.TreeView1.ShowNodeToolTips = True
        Me.TreeView1.Size = New System.Drawing.Size(587, 408)
        Me.TreeView1.TabIndex = 1
        Me.ToolTipErrorFileWatcher.SetToolTip(Me.TreeView1, "      ")
        '
        'ButtonClearFile
        '
        Me.ButtonClearFile.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ButtonClearFile.Location = New System.Drawing.Point(13, 597)
        Me.ButtonClearFile.Name = "ButtonClearFile"
        Me.ButtonClearFile.Size = New System.Drawing.Size(93, 23)
        Me.ButtonClearFile.TabIndex = 2
        Me.ButtonClearFile.Text = "Clear Error File"
        Me.ButtonClearFile.UseVisualStyleBackColor = True
        '
        'StatusStripErrorFileWatcher
        '
        Me.StatusStripErrorFileWatcher.Items.AddRange(New System.Windows.Forms.ToolStripItem() {Me.ToolStripStatusFP, Me.ToolStripStatusErrorFilePath})
        Me.StatusStripErrorFileWatcher.Location = New System.Drawing.Point(0, 626)
        Me.StatusStripErrorFileWatcher.Name = "StatusStripErrorFileWatcher"
        Me.StatusStripErrorFileWatcher.Size = New System.Drawing.Size(611, 22)
        Me.StatusStripErrorFileWatcher.TabIndex = 3
        Me.StatusStripErrorFileWatcher.Text = "StatusStrip1"
        '
        'ToolStripStatusFP
        '
        Me.ToolStripStatusFP.Name = "ToolStripStatusFP"
        Me.ToolStripStatusFP.Size = New System.Drawing.Size(74, 17)
        Me.ToolStripStatusFP.Text = "Errorfile Path:"
        '
        'ToolStripStatusErrorFilePath
        '
        Me.ToolStripStatusErrorFilePath.Name = "ToolStripStatusErrorFilePath"
        Me.ToolStripStatusErrorFilePath.Size = New System.Drawing.Size(21, 17)
        Me.ToolStripStatusErrorFilePath.Text = "file"
        '
        'ToolTipErrorFileWatcher
        '
        Me.ToolTipErrorFileWatcher.Active = False
        Me.ToolTipErrorFileWatcher.IsBalloon = True
        '
        'SplitContainer1
        '
        Me.SplitContainer1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.SplitContainer1.Location = New System.Drawing.Point(12, 12)
        Me.SplitContainer1.Name = "SplitContainer1"
        Me.SplitContainer1.Orientation = System.Windows.Forms.Orientation.Horizontal
        '
        'SplitContainer1.Panel1
        '
        Me.SplitContainer1.Panel1.Controls.Add(Me.TreeView1)
        '
        'SplitContainer1.Panel2
        '
        Me.SplitContainer1.Panel2.Controls.Add(Me.TextBox1)
        Me.SplitContainer1.Size = New System.Drawing.Size(587, 576)
        Me.SplitContainer1.SplitterDistance = 408
        Me.SplitContainer1.TabIndex = 4
        '
        'TextBox1
        '
        Me.TextBox1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.TextBox1.Location = New System.Drawing.Point(0, 0)
        Me.TextBox1.Multiline = True
        Me.TextBox1.Name = "TextBox1"
        Me.TextBox1.ReadOnly = True
        Me.TextBox1.ScrollBars = System.Windows.Forms.ScrollBars.Both
        Me.TextBox1.Size = New System.Drawing.Size(587, 164)
        Me.TextBox1.TabIndex = 0
        '
        'Viewer
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.CancelButton = Me.Cancel_Button
        Me.ClientSize = New System.Drawing.Size(611, 648)
        Me.Controls.Add(Me.Cancel_Button)
        Me.Controls.Add(Me.SplitContainer1)
        Me.Controls.Add(Me.StatusStripErrorFileWatcher)
        Me.Controls.Add(Me.ButtonClearFile)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MinimumSize = New System.Drawing.Size(346, 192)
        Me.Name = "Viewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "Error File Observer"
        Me.StatusStripErrorFileWatcher.ResumeLayout(False)
        Me.StatusStripErrorFileWatcher.PerformLayout()
        Me.SplitContainer1.Panel1.ResumeLayout(False)
        Me.SplitContainer1.Panel2.ResumeLayout(False)
        Me.SplitContainer1.Panel2.PerformLayout()
        Me.SplitContainer1.ResumeLayout(False)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents Cancel_Button As System.Windows.Forms.Button
    Friend WithEvents TreeView1 As System.Windows.Forms.TreeView
    Friend WithEvents ButtonClearFile As System.Windows.Forms.Button
    Friend WithEvents StatusStripErrorFileWatcher As System.Windows.Forms.StatusStrip
    Friend WithEvents ToolStripStatusFP As System.Windows.Forms.ToolStripStatusLabel
    Friend WithEvents ToolStripStatusErrorFilePath As System.Windows.Forms.ToolStripStatusLabel
    Public WithEvents ToolTipErrorFileWatcher As System.Windows.Forms.ToolTip
    Friend WithEvents SplitContainer1 As System.Windows.Forms.SplitContainer
    Friend WithEvents TextBox1 As System.Windows.Forms.TextBox
End Class
End Namespace
