<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class DataImportWizardButtonStrip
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
        Me.Cancel = New System.Windows.Forms.Button
        Me.NextStep = New System.Windows.Forms.Button
        Me.Finish = New System.Windows.Forms.Button
        Me.Back = New System.Windows.Forms.Button
        Me.SuspendLayout()
        '
        'Cancel
        '
        Me.Cancel.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Cancel.Location = New System.Drawing.Point(243, 0)
        Me.Cancel.Name = "Cancel"
        Me.Cancel.Size = New System.Drawing.Size(75, 23)
        Me.Cancel.TabIndex = 3
        Me.Cancel.Text = "Cancel"
        Me.Cancel.UseVisualStyleBackColor = True
        '
        'NextStep
        '
        Me.NextStep.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.NextStep.Location = New System.Drawing.Point(81, 0)
        Me.NextStep.Name = "NextStep"
        Me.NextStep.Size = New System.Drawing.Size(75, 23)
        Me.NextStep.TabIndex = 1
        Me.NextStep.Text = "Next >"
        Me.NextStep.UseVisualStyleBackColor = True
        '
        'Finish
        '
        Me.Finish.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Finish.Location = New System.Drawing.Point(162, 0)
        Me.Finish.Name = "Finish"
        Me.Finish.Size = New System.Drawing.Size(75, 23)
        Me.Finish.TabIndex = 2
        Me.Finish.Text = "Finish"
        Me.Finish.UseVisualStyleBackColor = True
        '
        'Back
        '
        Me.Back.Anchor = CType((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.Back.Location = New System.Drawing.Point(0, 0)
        Me.Back.Name = "Back"
        Me.Back.Size = New System.Drawing.Size(75, 23)
        Me.Back.TabIndex = 0
        Me.Back.Text = "< Back"
        Me.Back.UseVisualStyleBackColor = True
        '
        'DataImportWizardButtonStrip
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.Back)
        Me.Controls.Add(Me.Finish)
        Me.Controls.Add(Me.Cancel)
        Me.Controls.Add(Me.NextStep)
        Me.Name = "DataImportWizardButtonStrip"
        Me.Size = New System.Drawing.Size(318, 24)
        Me.ResumeLayout(False)

    End Sub
    Friend WithEvents Cancel As System.Windows.Forms.Button
    Friend WithEvents NextStep As System.Windows.Forms.Button
    Friend WithEvents Finish As System.Windows.Forms.Button
    Friend WithEvents Back As System.Windows.Forms.Button

End Class
