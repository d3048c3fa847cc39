Partial Class FrmAdvert

    'Form overrides dispose to clean up the component list.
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
    Friend WithEvents PictureAdvert As System.Windows.Forms.PictureBox
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Dim resources As System.Resources.ResourceManager = New System.Resources.ResourceManager(GetType(FrmAdvert))
        Me.PictureAdvert = New System.Windows.Forms.PictureBox
        Me.SuspendLayout()
        '
        'PictureAdvert
        '
        Me.PictureAdvert.Location = New System.Drawing.Point(0, 0)
        Me.PictureAdvert.Name = "PictureAdvert"
        Me.PictureAdvert.SizeMode = System.Windows.Forms.PictureBoxSizeMode.AutoSize
        Me.PictureAdvert.TabIndex = 1
        Me.PictureAdvert.TabStop = False
        '
        'FrmAdvert
        '
        Me.AutoScaleBaseSize = New System.Drawing.Size(5, 13)
        Me.ClientSize = New System.Drawing.Size(952, 572)
        Me.Controls.Add(Me.PictureAdvert)
        Me.Icon = CType(resources.GetObject("$this.Icon"), System.Drawing.Icon)
        Me.MaximizeBox = False
        Me.MinimizeBox = False
        Me.Name = "FrmAdvert"
        Me.StartPosition = System.Windows.Forms.FormStartPosition.CenterScreen
        Me.Text = "The key "
        Me.ResumeLayout(False)

    End Sub

End Class
