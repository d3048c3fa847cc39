<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class TidyProviders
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
    Friend WithEvents lstProviders As System.Windows.Forms.ListBox
    Friend WithEvents lblcboCorrectName As System.Windows.Forms.Label
    Friend WithEvents cboCorrectName As System.Windows.Forms.ComboBox
    Friend WithEvents btnRename As System.Windows.Forms.Button
    Friend WithEvents btnClose As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.lblInfo = New System.Windows.Forms.Label
        Me.lstProviders = New System.Windows.Forms.ListBox
        Me.lblcboCorrectName = New System.Windows.Forms.Label
        Me.cboCorrectName = New System.Windows.Forms.ComboBox
        Me.btnRename = New System.Windows.Forms.Button
        Me.btnClose = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'lblInfo
        '
        Me.lblInfo.Location = New System.Drawing.Point(12, 12)
        Me.lblInfo.Name = "lblInfo"
        Me.lblInfo.Size = New System.Drawing.Size(400, 32)
        Me.lblInfo.TabIndex = 0
        Me.lblInfo.Text = "Pick a provider name that is wrong and the name it should be. Every case and commission is changed, and the name is changed on every later save too."
        '
        'lstProviders
        '
        Me.lstProviders.Location = New System.Drawing.Point(12, 48)
        Me.lstProviders.Name = "lstProviders"
        Me.lstProviders.Size = New System.Drawing.Size(400, 200)
        Me.lstProviders.TabIndex = 1
        Me.lstProviders.Sorted = True
        '
        'lblcboCorrectName
        '
        Me.lblcboCorrectName.Location = New System.Drawing.Point(12, 259)
        Me.lblcboCorrectName.Name = "lblcboCorrectName"
        Me.lblcboCorrectName.Size = New System.Drawing.Size(112, 16)
        Me.lblcboCorrectName.TabIndex = 2
        Me.lblcboCorrectName.Text = "Correct name"
        '
        'cboCorrectName
        '
        Me.cboCorrectName.Location = New System.Drawing.Point(132, 256)
        Me.cboCorrectName.Name = "cboCorrectName"
        Me.cboCorrectName.Size = New System.Drawing.Size(280, 21)
        Me.cboCorrectName.TabIndex = 3
        Me.cboCorrectName.Sorted = True
        '
        'btnRename
        '
        Me.btnRename.Location = New System.Drawing.Point(316, 284)
        Me.btnRename.Name = "btnRename"
        Me.btnRename.Size = New System.Drawing.Size(96, 24)
        Me.btnRename.TabIndex = 4
        Me.btnRename.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnRename.Text = "Rename"
        '
        'btnClose
        '
        Me.btnClose.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnClose.DialogResult = System.Windows.Forms.DialogResult.Cancel
        Me.btnClose.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnClose.Location = New System.Drawing.Point(341, 320)
        Me.btnClose.Name = "btnClose"
        Me.btnClose.Size = New System.Drawing.Size(75, 24)
        Me.btnClose.TabIndex = 5
        Me.btnClose.Text = "Close"
        '
        'TidyProviders
        '
        Me.Controls.Add(Me.btnClose)
        Me.Controls.Add(Me.btnRename)
        Me.Controls.Add(Me.cboCorrectName)
        Me.Controls.Add(Me.lblcboCorrectName)
        Me.Controls.Add(Me.lstProviders)
        Me.Controls.Add(Me.lblInfo)
        Me.ClientSize = New System.Drawing.Size(424, 352)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Tidy Provider Names"
        Me.Name = "TidyProviders"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
