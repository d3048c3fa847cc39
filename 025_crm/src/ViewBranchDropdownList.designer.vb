<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewBranchDropdownList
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
        Me.cboBranch = New System.Windows.Forms.ComboBox()
        Me.lblBranchTeam = New System.Windows.Forms.Label()
        Me.SuspendLayout()
        '
        'cboBranch
        '
        Me.cboBranch.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboBranch.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboBranch.FormattingEnabled = True
        Me.cboBranch.Location = New System.Drawing.Point(142, 0)
        Me.cboBranch.Name = "cboBranch"
        Me.cboBranch.Size = New System.Drawing.Size(187, 21)
        Me.cboBranch.TabIndex = 1
        '
        'lblBranchTeam
        '
        Me.lblBranchTeam.Location = New System.Drawing.Point(0, 0)
        Me.lblBranchTeam.Name = "lblBranchTeam"
        Me.lblBranchTeam.Size = New System.Drawing.Size(136, 16)
        Me.lblBranchTeam.TabIndex = 0
        Me.lblBranchTeam.Text = "Branch/Team"
        '
        'ViewBranchDropdownList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblBranchTeam)
        Me.Controls.Add(Me.cboBranch)
        Me.Name = "ViewBranchDropdownList"
        Me.Size = New System.Drawing.Size(331, 22)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents cboBranch As System.Windows.Forms.ComboBox
    Protected WithEvents lblBranchTeam As System.Windows.Forms.Label

End Class
