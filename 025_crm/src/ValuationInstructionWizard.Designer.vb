<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ValuationInstructionWizard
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
        Me.Panel2 = New System.Windows.Forms.Panel()
        Me.HeaderLabel = New System.Windows.Forms.Label()
        Me.tabWizardHost = New System.Windows.Forms.TabControl()
        Me.TabPage1 = New System.Windows.Forms.TabPage()
        Me.InstructionApplicant = New crm.ViewWizardPage_InstructionApplicant()
        Me.TabPage2 = New System.Windows.Forms.TabPage()
        Me.InstructionProperty = New crm.ViewWizardPage_InstructionProperty()
        Me.ButtonStrip = New crm.DataImportWizardButtonStrip()
        Me.Panel2.SuspendLayout()
        Me.tabWizardHost.SuspendLayout()
        Me.TabPage1.SuspendLayout()
        Me.TabPage2.SuspendLayout()
        Me.SuspendLayout()
        '
        'Panel2
        '
        Me.Panel2.BackColor = System.Drawing.Color.SteelBlue
        Me.Panel2.Controls.Add(Me.HeaderLabel)
        Me.Panel2.Dock = System.Windows.Forms.DockStyle.Top
        Me.Panel2.Location = New System.Drawing.Point(0, 0)
        Me.Panel2.Name = "Panel2"
        Me.Panel2.Size = New System.Drawing.Size(719, 54)
        Me.Panel2.TabIndex = 10
        '
        'HeaderLabel
        '
        Me.HeaderLabel.AutoSize = True
        Me.HeaderLabel.Font = New System.Drawing.Font("Arial", 10.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.HeaderLabel.ForeColor = System.Drawing.Color.White
        Me.HeaderLabel.Location = New System.Drawing.Point(12, 18)
        Me.HeaderLabel.Name = "HeaderLabel"
        Me.HeaderLabel.Size = New System.Drawing.Size(54, 16)
        Me.HeaderLabel.TabIndex = 0
        Me.HeaderLabel.Text = "Valuation Instruction"
        '
        'tabWizardHost
        '
        Me.tabWizardHost.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right, System.Windows.Forms.AnchorStyles)
        Me.tabWizardHost.Controls.Add(Me.TabPage1)
        Me.tabWizardHost.Controls.Add(Me.TabPage2)
        Me.tabWizardHost.Location = New System.Drawing.Point(8, 58)
        Me.tabWizardHost.Name = "tabWizardHost"
        Me.tabWizardHost.SelectedIndex = 0
        Me.tabWizardHost.Size = New System.Drawing.Size(703, 368)
        Me.tabWizardHost.TabIndex = 11
        '
        'TabPage1
        '
        Me.TabPage1.Controls.Add(Me.InstructionApplicant)
        Me.TabPage1.Location = New System.Drawing.Point(4, 22)
        Me.TabPage1.Name = "TabPage1"
        Me.TabPage1.Size = New System.Drawing.Size(695, 342)
        Me.TabPage1.TabIndex = 0
        Me.TabPage1.Text = "Applicant"
        '
        'InstructionApplicant
        '
        Me.InstructionApplicant.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InstructionApplicant.Name = "InstructionApplicant"
        Me.InstructionApplicant.TabIndex = 0
        '
        'TabPage2
        '
        Me.TabPage2.Controls.Add(Me.InstructionProperty)
        Me.TabPage2.Location = New System.Drawing.Point(4, 22)
        Me.TabPage2.Name = "TabPage2"
        Me.TabPage2.Size = New System.Drawing.Size(695, 342)
        Me.TabPage2.TabIndex = 1
        Me.TabPage2.Text = "Property"
        '
        'InstructionProperty
        '
        Me.InstructionProperty.Dock = System.Windows.Forms.DockStyle.Fill
        Me.InstructionProperty.Name = "InstructionProperty"
        Me.InstructionProperty.TabIndex = 0
        '
        'ButtonStrip
        '
        Me.ButtonStrip.Anchor = CType((System.Windows.Forms.AnchorStyles.Bottom Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ButtonStrip.Location = New System.Drawing.Point(390, 432)
        Me.ButtonStrip.Name = "ButtonStrip"
        Me.ButtonStrip.TabIndex = 12
        '
        'ValuationInstructionWizard
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.ClientSize = New System.Drawing.Size(719, 466)
        Me.Controls.Add(Me.ButtonStrip)
        Me.Controls.Add(Me.tabWizardHost)
        Me.Controls.Add(Me.Panel2)
        Me.FormBorderStyle = System.Windows.Forms.FormBorderStyle.FixedDialog
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "ValuationInstructionWizard"
        Me.ShowInTaskbar = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Valuation Instruction"
        Me.Panel2.ResumeLayout(False)
        Me.Panel2.PerformLayout()
        Me.tabWizardHost.ResumeLayout(False)
        Me.TabPage1.ResumeLayout(False)
        Me.TabPage2.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Panel2 As System.Windows.Forms.Panel
    Friend WithEvents HeaderLabel As System.Windows.Forms.Label
    Friend WithEvents tabWizardHost As System.Windows.Forms.TabControl
    Friend WithEvents TabPage1 As System.Windows.Forms.TabPage
    Friend WithEvents InstructionApplicant As crm.ViewWizardPage_InstructionApplicant
    Friend WithEvents TabPage2 As System.Windows.Forms.TabPage
    Friend WithEvents InstructionProperty As crm.ViewWizardPage_InstructionProperty
    Friend WithEvents ButtonStrip As crm.DataImportWizardButtonStrip
End Class
