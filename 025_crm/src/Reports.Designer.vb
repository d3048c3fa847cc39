Partial Class Reports
    Inherits BaseScreen

    Public Sub New()
        MyBase.New()

        'This call is required by the Windows Form Designer.
        InitializeComponent()

    End Sub

    'Form overrides dispose to clean up the component list.
    Protected Overloads Overrides Sub Dispose(ByVal disposing As Boolean)
        If disposing AndAlso components IsNot Nothing Then
            components.Dispose()
        End If
        MyBase.Dispose(disposing)
    End Sub

    'Required by the Windows Form Designer
    Private components As System.ComponentModel.IContainer

    Friend WithEvents Header1 As crm.Header
    Friend WithEvents Compliance As System.Windows.Forms.LinkLabel
    Friend WithEvents Business As System.Windows.Forms.LinkLabel
    Friend WithEvents AddHockreportslb As System.Windows.Forms.LinkLabel
    Friend WithEvents pnlReportMenu As System.Windows.Forms.Panel
    Friend WithEvents pnlReportMenuDock As System.Windows.Forms.Panel
    Friend WithEvents Commission As System.Windows.Forms.LinkLabel

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Compliance = New System.Windows.Forms.LinkLabel
        Me.Business = New System.Windows.Forms.LinkLabel
        Me.Commission = New System.Windows.Forms.LinkLabel
        Me.AddHockreportslb = New System.Windows.Forms.LinkLabel
        Me.pnlReportMenu = New System.Windows.Forms.Panel
        Me.pnlReportMenuDock = New System.Windows.Forms.Panel
        Me.Header1 = New crm.Header
        Me.pnlReportMenu.SuspendLayout()
        Me.pnlReportMenuDock.SuspendLayout()
        Me.SuspendLayout()
        '
        'Compliance
        '
        Me.Compliance.Dock = System.Windows.Forms.DockStyle.Top
        Me.Compliance.Location = New System.Drawing.Point(0, 48)
        Me.Compliance.Name = "Compliance"
        Me.Compliance.Size = New System.Drawing.Size(367, 48)
        Me.Compliance.TabIndex = 0
        Me.Compliance.TabStop = True
        Me.Compliance.Text = "Compliance Reports"
        '
        'Business
        '
        Me.Business.Dock = System.Windows.Forms.DockStyle.Top
        Me.Business.Location = New System.Drawing.Point(0, 0)
        Me.Business.Name = "Business"
        Me.Business.Size = New System.Drawing.Size(367, 48)
        Me.Business.TabIndex = 2
        Me.Business.TabStop = True
        Me.Business.Text = "Business Reports"
        '
        'Commission
        '
        Me.Commission.Dock = System.Windows.Forms.DockStyle.Top
        Me.Commission.Location = New System.Drawing.Point(0, 144)
        Me.Commission.Name = "Commission"
        Me.Commission.Size = New System.Drawing.Size(367, 49)
        Me.Commission.TabIndex = 3
        Me.Commission.TabStop = True
        Me.Commission.Text = "Commission Reports"
        '
        'AddHockreportslb
        '
        Me.AddHockreportslb.Dock = System.Windows.Forms.DockStyle.Top
        Me.AddHockreportslb.Location = New System.Drawing.Point(0, 96)
        Me.AddHockreportslb.Name = "AddHockreportslb"
        Me.AddHockreportslb.Size = New System.Drawing.Size(367, 48)
        Me.AddHockreportslb.TabIndex = 4
        Me.AddHockreportslb.TabStop = True
        Me.AddHockreportslb.Text = "Ad-hoc Reports"
        '
        'pnlReportMenu
        '
        Me.pnlReportMenu.Controls.Add(Me.pnlReportMenuDock)
        Me.pnlReportMenu.Location = New System.Drawing.Point(165, 135)
        Me.pnlReportMenu.Name = "pnlReportMenu"
        Me.pnlReportMenu.Size = New System.Drawing.Size(367, 325)
        Me.pnlReportMenu.TabIndex = 5
        '
        'pnlReportMenuDock
        '
        Me.pnlReportMenuDock.Controls.Add(Me.Commission)
        Me.pnlReportMenuDock.Controls.Add(Me.AddHockreportslb)
        Me.pnlReportMenuDock.Controls.Add(Me.Compliance)
        Me.pnlReportMenuDock.Controls.Add(Me.Business)
        Me.pnlReportMenuDock.Dock = System.Windows.Forms.DockStyle.Top
        Me.pnlReportMenuDock.Location = New System.Drawing.Point(0, 0)
        Me.pnlReportMenuDock.Name = "pnlReportMenuDock"
        Me.pnlReportMenuDock.Size = New System.Drawing.Size(367, 322)
        Me.pnlReportMenuDock.TabIndex = 0
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.FromArgb(CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer), CType(CType(0, Byte), Integer))
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(758, 48)
        Me.Header1.TabIndex = 1
        Me.Header1.Title = "Reports Menu"
        '
        'Reports
        '
        Me.Controls.Add(Me.pnlReportMenu)
        Me.Controls.Add(Me.Header1)
        Me.Name = "Reports"
        Me.pnlReportMenu.ResumeLayout(False)
        Me.pnlReportMenuDock.ResumeLayout(False)
        Me.ResumeLayout(False)

    End Sub

End Class
