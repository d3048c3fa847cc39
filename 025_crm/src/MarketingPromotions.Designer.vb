Partial Public Class MarketingPromotions
    Inherits crm.BaseScreen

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
    Friend WithEvents Header1 As crm.Header
    Friend WithEvents Templates1 As crm.Templates
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.Templates1 = New crm.Templates
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.SteelBlue
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(750, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Financial Promotions"
        '
        'Templates1
        '
        Me.Templates1.Adverts = False
        Me.Templates1.Location = New System.Drawing.Point(8, 56)
        Me.Templates1.Name = "Templates1"
        Me.Templates1.Size = New System.Drawing.Size(736, 360)
        Me.Templates1.TabIndex = 1
        '
        'MarketingPromotions
        '
        Me.Controls.AddRange(New System.Windows.Forms.Control() {Me.Templates1, Me.Header1})
        Me.Name = "MarketingPromotions"
        Me.ResumeLayout(False)

    End Sub

End Class
