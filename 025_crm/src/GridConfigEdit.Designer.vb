<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class GridConfigEdit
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

    Friend WithEvents lblInfo As System.Windows.Forms.Label
    Friend WithEvents lstGrids As System.Windows.Forms.ListBox
    Friend WithEvents btnCustomise As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lstGrids = New System.Windows.Forms.ListBox
        Me.btnCustomise = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(360, 32)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Pick a grid and customise its columns. The layout becomes the default of every user."
        '
        'lstGrids
        '
        Me.lstGrids.Location = New System.Drawing.Point(12, 48)
        Me.lstGrids.Name = "lstGrids"
        Me.lstGrids.Size = New System.Drawing.Size(360, 160)
        Me.lstGrids.TabIndex = 1
        '
        'btnCustomise
        '
        Me.btnCustomise.Location = New System.Drawing.Point(12, 216)
        Me.btnCustomise.Name = "btnCustomise"
        Me.btnCustomise.Size = New System.Drawing.Size(120, 24)
        Me.btnCustomise.TabIndex = 2
        Me.btnCustomise.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCustomise.Text = "Customise..."
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(301, 248)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 3
        Me.btnClose.Text = "Close"
        '
        'GridConfigEdit
        '
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnCustomise)
        Me.Controls.Add(Me.lstGrids)
        Me.Controls.Add(Me.lblInfo)
        Me.ClientSize = New System.Drawing.Size(384, 280)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Customise Data Grids"
        Me.Name = "GridConfigEdit"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
