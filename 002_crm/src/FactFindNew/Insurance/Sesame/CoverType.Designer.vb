Namespace FactFindNew.Insurance.Sesame
<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class CoverType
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
        Me.rbtAnnualIncome = New System.Windows.Forms.RadioButton()
        Me.rbtLumpSum = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'rbtAnnualIncome
        '
        Me.rbtAnnualIncome.AutoSize = True
        Me.rbtAnnualIncome.Location = New System.Drawing.Point(76, 0)
        Me.rbtAnnualIncome.Name = "rbtAnnualIncome"
        Me.rbtAnnualIncome.Size = New System.Drawing.Size(96, 17)
        Me.rbtAnnualIncome.TabIndex = 1
        Me.rbtAnnualIncome.TabStop = True
        Me.rbtAnnualIncome.Text = "Annual Income"
        Me.rbtAnnualIncome.UseVisualStyleBackColor = True
        '
        'rbtLumpSum
        '
        Me.rbtLumpSum.AutoSize = True
        Me.rbtLumpSum.Location = New System.Drawing.Point(0, 0)
        Me.rbtLumpSum.Name = "rbtLumpSum"
        Me.rbtLumpSum.Size = New System.Drawing.Size(75, 17)
        Me.rbtLumpSum.TabIndex = 0
        Me.rbtLumpSum.TabStop = True
        Me.rbtLumpSum.Text = "Lump Sum"
        Me.rbtLumpSum.UseVisualStyleBackColor = True
        '
        'CoverType
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.rbtAnnualIncome)
        Me.Controls.Add(Me.rbtLumpSum)
        Me.Name = "CoverType"
        Me.Size = New System.Drawing.Size(172, 17)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents rbtAnnualIncome As System.Windows.Forms.RadioButton
    Friend WithEvents rbtLumpSum As System.Windows.Forms.RadioButton

End Class
End Namespace
