Partial Class MaterialFacts

    'UserControl overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing Then
            If Not (components Is Nothing) Then
                components.Dispose()
            End If
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.
    'Do not modify it using the code editor.
    Friend WithEvents Label22 As System.Windows.Forms.Label
    Friend WithEvents OptMore As OptMore
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Label22 = New System.Windows.Forms.Label
        Me.OptMore = New OptMore
        Me.SuspendLayout()
        '
        'Label22
        '
        Me.Label22.Location = New System.Drawing.Point(0, 0)
        Me.Label22.Name = "Label22"
        Me.Label22.Size = New System.Drawing.Size(304, 32)
        Me.Label22.TabIndex = 75
        Me.Label22.Text = "Are there any material facts that should be disclosed relating to any medical co" & _
        "nditions, claims history etc? "
        '
        'OptMore
        '
        Me.OptMore.BackColor = System.Drawing.Color.Transparent
        Me.OptMore.Location = New System.Drawing.Point(310, 0)
        Me.OptMore.Name = "OptMore"
        Me.OptMore.NotesDescription = "Life/CIC Material Facts"
        Me.OptMore.NotesRef = "LifeMFacts"
        Me.OptMore.Size = New System.Drawing.Size(184, 16)
        Me.OptMore.TabIndex = 76
        '
        'MaterialFacts
        '
        Me.Controls.Add(Me.OptMore)
        Me.Controls.Add(Me.Label22)
        Me.Name = "MaterialFacts"
        Me.Size = New System.Drawing.Size(520, 32)
        Me.ResumeLayout(False)

    End Sub

End Class
