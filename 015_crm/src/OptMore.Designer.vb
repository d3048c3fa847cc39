Partial Class OptMore
    Inherits crm.OptionYesNo

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    Friend WithEvents btnCommits As System.Windows.Forms.Button
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    Private components As System.ComponentModel.IContainer

    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.btnCommits = New System.Windows.Forms.Button()
        Me.SuspendLayout()
        '
        'btnCommits
        '
        Me.btnCommits.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.btnCommits.Enabled = False
        Me.btnCommits.FlatStyle = System.Windows.Forms.FlatStyle.System
        Me.btnCommits.Location = New System.Drawing.Point(118, 0)
        Me.btnCommits.Name = "btnCommits"
        Me.btnCommits.Size = New System.Drawing.Size(64, 16)
        Me.btnCommits.TabIndex = 78
        Me.btnCommits.Text = "More"
        '
        'OptMore
        '
        Me.Controls.Add(Me.btnCommits)
        Me.Name = "OptMore"
        Me.Size = New System.Drawing.Size(184, 16)
        Me.Controls.SetChildIndex(Me.btnCommits, 0)
        Me.ResumeLayout(False)

    End Sub

End Class
