<Global.Microsoft.VisualBasic.CompilerServices.DesignerGenerated()> _
Partial Class ClientOverview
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
    Friend WithEvents ProductList1 As crm.ProductList
    Friend WithEvents ViewTaskListAdmin1 As crm.ViewTaskListAdmin
    Friend WithEvents ClientSummary1 As crm.ClientSummary
    'NOTE: The following procedure is required by the Windows Form Designer
    'It can be modified using the Windows Form Designer.  
    'Do not modify it using the code editor.
    <System.Diagnostics.DebuggerStepThrough()> _
    Private Sub InitializeComponent()
        Me.Header1 = New crm.Header
        Me.ProductList1 = New crm.ProductList
        Me.ViewTaskListAdmin1 = New crm.ViewTaskListAdmin
        Me.ClientSummary1 = New crm.ClientSummary
        Me.SuspendLayout()
        '
        'Header1
        '
        Me.Header1.Dock = System.Windows.Forms.DockStyle.Top
        Me.Header1.Location = New System.Drawing.Point(0, 0)
        Me.Header1.Name = "Header1"
        Me.Header1.Size = New System.Drawing.Size(850, 48)
        Me.Header1.Title = "Client Overview"
        '
        'ProductList1
        '
        Me.ProductList1.Dock = System.Windows.Forms.DockStyle.Fill
        Me.ProductList1.Name = "ProductList1"
        Me.ProductList1.TabIndex = 1
        '
        'ViewTaskListAdmin1
        '
        Me.ViewTaskListAdmin1.Dock = System.Windows.Forms.DockStyle.Bottom
        Me.ViewTaskListAdmin1.Name = "ViewTaskListAdmin1"
        Me.ViewTaskListAdmin1.TabIndex = 2
        Me.ViewTaskListAdmin1.Size = New System.Drawing.Size(850, 200)
        '
        'ClientSummary1
        '
        Me.ClientSummary1.Dock = System.Windows.Forms.DockStyle.Top
        Me.ClientSummary1.Name = "ClientSummary1"
        Me.ClientSummary1.TabIndex = 3
        Me.ClientSummary1.Size = New System.Drawing.Size(850, 64)
        Me.ProductList1.ShowAll = True
        '
        'ClientOverview
        '
        Me.Controls.Add(Me.ProductList1)
        Me.Controls.Add(Me.ViewTaskListAdmin1)
        Me.Controls.Add(Me.ClientSummary1)
        Me.Controls.Add(Me.Header1)
        Me.Name = "ClientOverview"
        Me.Size = New System.Drawing.Size(850, 600)
        Me.ResumeLayout(False)

    End Sub

End Class
