<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class OptionYesNoDontKnow
    Inherits crm.OptionYesNo

    'UserControl overrides dispose to clean up the component list.
    <System.Diagnostics.DebuggerNonUserCode()> _
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        Try
            If disposing Then
                If Not (components Is Nothing) Then
                    components.Dispose()
                End If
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
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.optDontKnow = New System.Windows.Forms.RadioButton()
        Me.SuspendLayout()
        '
        'optDontKnow
        '
        Me.optDontKnow.AutoSize = True
        Me.optDontKnow.Location = New System.Drawing.Point(106, 0)
        Me.optDontKnow.Name = "optDontKnow"
        Me.optDontKnow.Size = New System.Drawing.Size(80, 17)
        Me.optDontKnow.TabIndex = 2
        Me.optDontKnow.TabStop = True
        Me.optDontKnow.Text = "Don't Know"
        Me.optDontKnow.UseVisualStyleBackColor = True
        '
        'OptionYesNoDontKnow
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.BackColor = System.Drawing.Color.Transparent
        Me.Controls.Add(Me.optDontKnow)
        Me.Name = "OptionYesNoDontKnow"
        Me.Size = New System.Drawing.Size(188, 18)
        Me.Controls.SetChildIndex(Me.cboYes, 0)
        Me.Controls.SetChildIndex(Me.cboNo, 0)
        Me.Controls.SetChildIndex(Me.optDontKnow, 0)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
    Friend WithEvents optDontKnow As System.Windows.Forms.RadioButton

End Class
