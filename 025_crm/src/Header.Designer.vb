Partial Class Header
    Inherits System.Windows.Forms.UserControl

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
    Friend WithEvents TitleText As System.Windows.Forms.Label
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.TitleText = New System.Windows.Forms.Label
        Me.SuspendLayout()
        '
        'TitleText
        '
        Me.TitleText.Font = New System.Drawing.Font("Arial", 12.0!, System.Drawing.FontStyle.Bold, System.Drawing.GraphicsUnit.Point, CType(0, Byte))
        Me.TitleText.ForeColor = System.Drawing.Color.White
        Me.TitleText.Location = New System.Drawing.Point(16, 8)
        Me.TitleText.Name = "TitleText"
        Me.TitleText.Size = New System.Drawing.Size(704, 32)
        Me.TitleText.TabIndex = 4
        Me.TitleText.Text = "Header"
        Me.TitleText.TextAlign = System.Drawing.ContentAlignment.MiddleLeft
        '
        'Header
        '
        Me.BackColor = System.Drawing.Color.SteelBlue
        Me.Controls.Add(Me.TitleText)
        Me.Name = "Header"
        Me.Size = New System.Drawing.Size(960, 48)
        Me.ResumeLayout(False)

    End Sub

End Class
