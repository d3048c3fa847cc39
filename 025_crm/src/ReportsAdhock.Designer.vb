<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ReportsAdhock
    Inherits BaseScreen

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

    Friend WithEvents Header1 As crm.Header
    Friend WithEvents ReportControl1 As crmReports.ReportControl
    Private WithEvents ReportSelector1 As crmReports.ReportSelector

    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.ReportSelector1 = New crmReports.ReportSelector
        Me.ReportControl1 = New crmReports.ReportControl
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.BackColor = System.Drawing.Color.SteelBlue
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(1252, 48)
        Me.Header1.TabIndex = 1
        Me.Header1.Title = "Header"
        '
        'ReportSelector1
        '
        Me.ReportSelector1.Anchor = CType(((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left), System.Windows.Forms.AnchorStyles)
        Me.ReportSelector1.AutoSize = True
        Me.ReportSelector1.Location = New System.Drawing.Point(3, 54)
        Me.ReportSelector1.MinimumSize = New System.Drawing.Size(110, 240)
        Me.ReportSelector1.Name = "ReportSelector1"
        Me.ReportSelector1.Size = New System.Drawing.Size(212, 646)
        Me.ReportSelector1.TabIndex = 2
        '
        'ReportControl1
        '
        Me.ReportControl1.Anchor = CType((((System.Windows.Forms.AnchorStyles.Top Or System.Windows.Forms.AnchorStyles.Bottom) _
                    Or System.Windows.Forms.AnchorStyles.Left) _
                    Or System.Windows.Forms.AnchorStyles.Right), System.Windows.Forms.AnchorStyles)
        Me.ReportControl1.Location = New System.Drawing.Point(222, 55)
        Me.ReportControl1.Name = "ReportControl1"
        Me.ReportControl1.SelectedReport = Nothing
        Me.ReportControl1.Size = New System.Drawing.Size(1027, 645)
        Me.ReportControl1.TabIndex = 3
        '
        'ReportsAdhock
        '
        Me.AutoScaleDimensions = New System.Drawing.SizeF(6.0!, 13.0!)
        Me.AutoScaleMode = System.Windows.Forms.AutoScaleMode.Font
        Me.Controls.Add(Me.ReportControl1)
        Me.Controls.Add(Me.ReportSelector1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "ReportsAdhock"
        Me.Size = New System.Drawing.Size(1252, 704)
        Me.ResumeLayout(False)
        Me.PerformLayout()

    End Sub
End Class
