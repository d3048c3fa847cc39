Partial Public Class MarketingMenu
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
    Friend WithEvents Adverts As System.Windows.Forms.LinkLabel
    Friend WithEvents Label1 As System.Windows.Forms.Label
    Friend WithEvents Label2 As System.Windows.Forms.Label
    Friend WithEvents MailShot As System.Windows.Forms.LinkLabel
    <System.Diagnostics.DebuggerStepThrough()> Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.Adverts = New System.Windows.Forms.LinkLabel
        Me.Label1 = New System.Windows.Forms.Label
        Me.Label2 = New System.Windows.Forms.Label
        Me.MailShot = New System.Windows.Forms.LinkLabel
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.SteelBlue
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(750, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Marketing Menu"
        '
        'Adverts
        '
        Me.Adverts.Location = New System.Drawing.Point(40, 72)
        Me.Adverts.Name = "Adverts"
        Me.Adverts.Size = New System.Drawing.Size(64, 16)
        Me.Adverts.TabIndex = 1
        Me.Adverts.TabStop = True
        Me.Adverts.Text = "Promotions"
        '
        'Label1
        '
        Me.Label1.Location = New System.Drawing.Point(16, 72)
        Me.Label1.Name = "Label1"
        Me.Label1.Size = New System.Drawing.Size(48, 16)
        Me.Label1.TabIndex = 2
        Me.Label1.Text = "See"
        '
        'Label2
        '
        Me.Label2.Location = New System.Drawing.Point(96, 72)
        Me.Label2.Name = "Label2"
        Me.Label2.Size = New System.Drawing.Size(376, 16)
        Me.Label2.TabIndex = 3
        Me.Label2.Text = "for infomation on adverts, their status and usage records"
        '
        'MailShot
        '
        Me.MailShot.Location = New System.Drawing.Point(16, 112)
        Me.MailShot.Name = "MailShot"
        Me.MailShot.Size = New System.Drawing.Size(320, 16)
        Me.MailShot.TabIndex = 4
        Me.MailShot.TabStop = True
        Me.MailShot.Text = "Click here to create a mail shot from your existing client data"
        '
        'MarketingMenu
        '
        Me.Controls.Add(Me.MailShot)
        Me.Controls.Add(Me.Label2)
        Me.Controls.Add(Me.Adverts)
        Me.Controls.Add(Me.Label1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "MarketingMenu"
        Me.ResumeLayout(False)

    End Sub

End Class
