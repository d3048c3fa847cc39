<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class AdminComplaints
    Inherits BaseScreen

    'UserControl overrides dispose to clean up the component list.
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
    Friend WithEvents Complaint1 As crm.Complaint
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.Complaint1 = New crm.Complaint
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.TabIndex = 0
        Me.Header1.Title = "Administration - Complaints"
        '
        'Complaint1
        '
        Me.Complaint1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.Complaint1.Name = "Complaint1"
        Me.Complaint1.TabIndex = 1
        '
        'AdminComplaints
        '
        Me.Controls.Add(Me.Complaint1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "AdminComplaints"
        Me.Size = New System.Drawing.Size(850, 600)
        Me.ResumeLayout(False)

    End Sub

End Class
