<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ContactSelect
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

    Friend WithEvents ContactSelection1 As crm.ContactSelection
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.ContactSelection1 = New crm.ContactSelection
        Me.SuspendLayout()
        '
        'ContactSelection1
        '
        Me.ContactSelection1.Location = New System.Drawing.Point(0, 0)
        Me.ContactSelection1.Name = "ContactSelection1"
        Me.ContactSelection1.Size = New System.Drawing.Size(834, 560)
        Me.ContactSelection1.TabIndex = 0
        Me.ContactSelection1.Dock = System.Windows.Forms.DockStyle.Fill
        '
        'ContactSelect
        '
        Me.Controls.Add(Me.ContactSelection1)
        Me.ClientSize = New System.Drawing.Size(834, 560)
                Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterParent
        Me.Text = "Select Contact"
        Me.Name = "ContactSelect"
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub

End Class
