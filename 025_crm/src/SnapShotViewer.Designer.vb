<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class SnapShotViewer
    Inherits System.Windows.Forms.Form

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

    Friend WithEvents SnapshotPanel As System.Windows.Forms.Panel
    Friend WithEvents SaveButton As System.Windows.Forms.Button
    Friend WithEvents EditButton As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.SnapshotPanel = New System.Windows.Forms.Panel()
        Me.SaveButton = New System.Windows.Forms.Button()
        Me.EditButton = New System.Windows.Forms.Button()
        Me.SnapshotPanel.SuspendLayout()
        Me.SuspendLayout()
        '
        'SnapshotPanel
        '
        Me.SnapshotPanel.Controls.Add(Me.SaveButton)
        Me.SnapshotPanel.Controls.Add(Me.EditButton)
        Me.SnapshotPanel.Location = New System.Drawing.Point(425, 680)
        Me.SnapshotPanel.Name = "SnapshotPanel"
        Me.SnapshotPanel.Size = New System.Drawing.Size(197, 30)
        Me.SnapshotPanel.TabIndex = 10
        '
        'SaveButton
        '
        Me.SaveButton.AutoSize = True
        Me.SaveButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.SaveButton.Enabled = False
        Me.SaveButton.Location = New System.Drawing.Point(103, 4)
        Me.SaveButton.Name = "SaveButton"
        Me.SaveButton.Size = New System.Drawing.Size(90, 23)
        Me.SaveButton.TabIndex = 4
        Me.SaveButton.Text = "Save Snapshot"
        Me.SaveButton.UseVisualStyleBackColor = True
        '
        'EditButton
        '
        Me.EditButton.AutoSize = True
        Me.EditButton.AutoSizeMode = System.Windows.Forms.AutoSizeMode.GrowAndShrink
        Me.EditButton.Location = New System.Drawing.Point(6, 4)
        Me.EditButton.Name = "EditButton"
        Me.EditButton.Size = New System.Drawing.Size(83, 23)
        Me.EditButton.TabIndex = 3
        Me.EditButton.Text = "Edit Snapshot"
        Me.EditButton.UseVisualStyleBackColor = True
        '
        'SnapShotViewer
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(853, 733)
        Me.Controls.Add(Me.SnapshotPanel)
        Me.Name = "SnapShotViewer"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "SnapShotViewer"
        Me.WindowState = System.Windows.Forms.FormWindowState.Maximized
        Me.SnapshotPanel.ResumeLayout(False)
        Me.SnapshotPanel.PerformLayout()
        Me.ResumeLayout(False)

    End Sub

End Class
