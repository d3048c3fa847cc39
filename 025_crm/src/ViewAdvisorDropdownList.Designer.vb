<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ViewAdvisorDropdownList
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
        Me.lblAdvisor = New System.Windows.Forms.Label()
        Me.cboAdvisor = New System.Windows.Forms.ComboBox()
        Me.SuspendLayout()
        '
        'lblAdvisor
        '
        Me.lblAdvisor.Location = New System.Drawing.Point(0, 0)
        Me.lblAdvisor.Name = "lblAdvisor"
        Me.lblAdvisor.Size = New System.Drawing.Size(136, 16)
        Me.lblAdvisor.TabIndex = 0
        Me.lblAdvisor.Text = "Advisor"
        '
        'cboAdvisor
        '
        Me.cboAdvisor.Anchor = CType((System.Windows.Forms.AnchorStyles.Left Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.cboAdvisor.DropDownStyle = System.Windows.Forms.ComboBoxStyle.DropDownList
        Me.cboAdvisor.FormattingEnabled = True
        Me.cboAdvisor.Location = New System.Drawing.Point(142, 0)
        Me.cboAdvisor.Name = "cboAdvisor"
        Me.cboAdvisor.Size = New System.Drawing.Size(187, 21)
        Me.cboAdvisor.TabIndex = 1
        '
        'ViewAdvisorDropdownList
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.lblAdvisor)
        Me.Controls.Add(Me.cboAdvisor)
        Me.Name = "ViewAdvisorDropdownList"
        Me.Size = New System.Drawing.Size(329, 21)
        Me.ResumeLayout(False)

    End Sub
    Protected WithEvents cboAdvisor As System.Windows.Forms.ComboBox
    Protected WithEvents lblAdvisor As System.Windows.Forms.Label

End Class
